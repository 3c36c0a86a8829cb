' Shows purchase totals per raw material and the weighbridge tickets behind each one. The caller
' must set SQL_TIQUES_BASCULA and ds before the form loads. SQL_TIQUES_BASCULA is wrapped as a
' subquery, so it must yield CODIGO_MATERIA_PRIMA, IMPORTE_TOTAL, FECHA, NUMERO_BASCULA and
' NUMERO_TIQUE. On load, each material row gets its summed amount and a TOTAL row is appended.
' Entering a material row in dg1 loads its tickets into dg2.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient

Public Class frmListados_movimientos_compras_tiques_bascula_materia_prima

    Public SQL_TIQUES_BASCULA As String
    Public ds As DataSetListados_movimientos_compras_tiques_bascula

    Private Sub frmListados_movimientos_compras_tiques_bascula_proveedores_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim IMPORTE_TOTAL As Decimal = 0

        For Each dr As DataSetListados_movimientos_compras_tiques_bascula.MATERIA_PRIMARow In ds.MATERIA_PRIMA.Rows
            ' Each material runs its own query and opens its own connection.
            Dim CONSULTA As String = "SELECT SUM(IMPORTE_TOTAL) FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = @CODIGO"
            Using con As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                con.Open()
                Using command As New SqlClient.SqlCommand(CONSULTA, con)
                    command.Parameters.AddWithValue("@CODIGO", dr.CODIGO)
                    Dim reader As SqlDataReader = command.ExecuteReader
                    Dim sales As Decimal
                    ' A material with no matching tickets makes SUM return NULL, so it is stored
                    ' as 0 rather than failing the conversion.
                    If (reader.Read()) Then
                        If (Not (reader(0) Is System.DBNull.Value)) Then
                            sales = reader(0)
                        Else
                            sales = 0
                        End If
                    Else
                        sales = 0
                    End If
                    reader.Close()
                    dr.IMPORTE_TOTAL = sales
                    IMPORTE_TOTAL = IMPORTE_TOTAL + sales
                End Using
            End Using
        Next

        ' The TOTAL row is added after the loop, so it is never summed into itself.
        Dim drtotal As DataSetListados_movimientos_compras_tiques_bascula.MATERIA_PRIMARow = ds.MATERIA_PRIMA.NewMATERIA_PRIMARow
        drtotal.CODIGO = "TOTAL"
        drtotal.IMPORTE_TOTAL = IMPORTE_TOTAL


        ds.MATERIA_PRIMA.AddMATERIA_PRIMARow(drtotal)

        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.MATERIA_PRIMA

        ' Sorting is disabled so the TOTAL row stays last, where the colouring below and the
        ' RowEnter check expect it.
        For Each _col As DataGridViewColumn In dg1.Columns
            _col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        ' Row 0 always exists because the TOTAL row was just added.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count
    End Sub


    Private Sub frmListados_movimientos_compras_tiques_bascula_proveedores_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

   
    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' Only a real material row loads tickets. With 3 materials plus TOTAL there are 4 rows,
        ' and entering index 3 clears dg2.
        If dg1.Rows.Count > 1 Then
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Dim dt As New DataTable
                Dim consulta As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = @CODIGO"
                Using da As New SqlClient.SqlDataAdapter(consulta, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO", dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value.ToString)
                    da.Fill(dt)
                    Dim BS As New BindingSource
                    BS.DataSource = dt

                    ' Tickets are listed by date, then weighbridge number, then ticket number.
                    BS.Sort = "FECHA, NUMERO_BASCULA, NUMERO_TIQUE"
                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = BS
                    RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count
                End Using
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
                RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count
                Exit Sub
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If
    End Sub

End Class
