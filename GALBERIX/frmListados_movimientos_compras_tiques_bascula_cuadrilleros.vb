' Fills a grid with one summed amount per crew-leader row of a dataset the caller supplies, adds a
' TOTAL row at the end, and shows the matching tickets in a second grid whenever a row is entered.
' Callers must set SQL_TIQUES_BASCULA and ds before the form loads. Load and RowEnter both wrap
' that query as a derived table and filter it by TIPO_COSECHADOR = 1 and the crew leader's number.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mDB

Public Class frmListados_movimientos_compras_tiques_bascula_cuadrilleros
    ''' <summary>
    ''' Inner SELECT reused by both methods. It must expose IMPORTE_TOTAL, TIPO_COSECHADOR,
    ''' NUMERO_CUADRILLERO, FECHA, NUMERO_BASCULA and NUMERO_TIQUE.
    ''' </summary>
    Public SQL_TIQUES_BASCULA As String
    Public ds As DataSetListados_movimientos_compras_tiques_bascula

    Private Sub frmListados_movimientos_compras_tiques_bascula_proveedores_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim IMPORTE_TOTAL As Decimal = 0
        Dim IMPORTE_TOTAL_NUM As Decimal
        Dim dr As DataSetListados_movimientos_compras_tiques_bascula.CUADRILLEROSRow
        Dim SQL As String

        ' Runs one query and opens one connection per row, overwriting each row's IMPORTE_TOTAL
        ' with its sum.
        For Each Proveedores_Row As DataSetListados_movimientos_compras_tiques_bascula.CUADRILLEROSRow In ds.CUADRILLEROS.Rows

            SQL = "SELECT SUM(IMPORTE_TOTAL) " & _
                  "FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA " & _
                  "WHERE TIQUES_BASCULA.TIPO_COSECHADOR = " & 1 & " AND " & _
                        "TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO"

            Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using cm As New SqlCommand(SQL, cn)
                    Dim dr_sqlserver As SqlDataReader

                    cm.Parameters.AddWithValue("@NUMERO_CUADRILLERO", Proveedores_Row.NUMERO)
                    dr_sqlserver = cm.ExecuteReader()
                    If dr_sqlserver.Read Then
                        ' SUM yields NULL when no ticket matches, so that case becomes 0 instead
                        ' of reaching CDec.
                        If Not dr_sqlserver.Item(0) Is DBNull.Value Then
                            IMPORTE_TOTAL_NUM = CDec(dr_sqlserver.Item(0))
                        Else
                            IMPORTE_TOTAL_NUM = 0
                        End If
                    Else
                        IMPORTE_TOTAL_NUM = 0
                    End If
                    dr_sqlserver.Close()
                End Using
            End Using
            Proveedores_Row.IMPORTE_TOTAL = IMPORTE_TOTAL_NUM
            IMPORTE_TOTAL += IMPORTE_TOTAL_NUM
        Next
        ' The TOTAL row is added after the loop, so it is not summed itself. For example, rows of
        ' 100 and 50 give a TOTAL of 150.
        dr = ds.CUADRILLEROS.NewCUADRILLEROSRow
        dr.NOMBRE = "TOTAL"
        dr.IMPORTE_TOTAL = IMPORTE_TOTAL

        ds.CUADRILLEROS.AddCUADRILLEROSRow(dr)

        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.CUADRILLEROS

        ' Sorting is turned off so the TOTAL row stays last, where the colouring below expects it.
        For Each dg As DataGridViewColumn In dg1.Columns
            dg.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        dg1.CurrentCell = dg1.Rows.Item(0).Cells(0)
    End Sub

    Private Sub frmListados_movimientos_compras_tiques_bascula_proveedores_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub


    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' A single row means only TOTAL exists, so the detail grid is cleared.
        If dg1.Rows.Count > 1 Then


            ' The last row is TOTAL, which has no crew leader, so entering it clears dg2 instead
            ' of querying.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Dim SQL As String
                Dim BindingSource_Presupuestos As BindingSource


                Dim dt_Presupuestos As New DataTable

                SQL = "SELECT * " & _
                      "FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA " & _
                      "WHERE TIQUES_BASCULA.TIPO_COSECHADOR = " & 1 & " AND " & _
                            "TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO"

                Using da_Presupuestos As New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    ' Takes the crew leader's number from the entered row's dgc1Numero cell.
                    da_Presupuestos.SelectCommand.Parameters.AddWithValue("@NUMERO_CUADRILLERO", dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value)
                    da_Presupuestos.Fill(dt_Presupuestos)

                    BindingSource_Presupuestos = New BindingSource
                    BindingSource_Presupuestos.DataSource = dt_Presupuestos
                    ' The BindingSource sort orders tickets by date, then scale, then ticket
                    ' number.
                    BindingSource_Presupuestos.Sort = "FECHA, NUMERO_BASCULA, NUMERO_TIQUE"

                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = BindingSource_Presupuestos
                End Using


            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If

        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If
    End Sub
End Class
