' Shows a list of chacra producers with the summed amount of their weighbridge tickets, and the
' tickets of the selected producer. The caller must fill ds and SQL_TIQUES_BASCULA before the form
' loads. On load, each CHACRAS row gets its total from one query per producer, and a TOTAL row is
' added at the end. Moving to a row in dg1 runs the same base query again for that producer and
' binds the result to dg2.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mFechas
Imports Fenix_Datos_GT.mCadenas
Imports Fenix_Datos_GT.mNumeros
Imports Fenix_Datos_GT.mFomularios
Imports Fenix_Datos_GT.mRutinas
Imports Fenix_Datos_GT.mListados
Imports Fenix_Datos_GT.mFicheros
Imports Fenix_Datos_GT.mListView

Public Class frmListados_movimientos_compras_tiques_bascula_chacras

    ''' <summary>
    ''' Base ticket query. It is wrapped as a subquery in both methods and filtered by producer type
    ''' and supplier number, so it must return TIPO_PRODUCTOR, NUMERO_PROVEEDOR and IMPORTE_TOTAL.
    ''' </summary>
    Public SQL_TIQUES_BASCULA As String
    ''' <summary>
    ''' Producer rows supplied by the caller. Load writes IMPORTE_TOTAL into each row and adds the
    ''' TOTAL row to the same table.
    ''' </summary>
    Public ds As DataSetListados_movimientos_compras_tiques_bascula

#Region "load_frmListados_ventas_por_cliente"

    Private Sub frmListados_movimientos_compras_tiques_bascula_chacras_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Añadir el total
        Dim importe_total As Decimal = 0
        Dim dt1_cliente_row2 As DataSetListados_movimientos_compras_tiques_bascula.CHACRASRow
        For Each dt1_cliente_row As DataSetListados_movimientos_compras_tiques_bascula.CHACRASRow In ds.CHACRAS.Rows

            Dim importe As Decimal

            'Recuperar cantidad
            Dim SQL2 As String
            ' Only the supplier number goes in as a parameter. The chacra type value is put into
            ' the text, and so is the base query.
            SQL2 = "SELECT SUM(IMPORTE_TOTAL) FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & CStr(ListadoTiposProductores.Chacra) & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
            Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
                cn.Open()
                Using cm As New SqlCommand(SQL2, cn)
                    cm.Parameters.AddWithValue("@NUMERO_PROVEEDOR", dt1_cliente_row.NUMERO)
                    Dim dr As SqlDataReader = cm.ExecuteReader
                    If dr.Read Then
                        ' SUM gives NULL when a producer has no matching tickets, so that
                        ' producer's amount becomes 0.
                        If Not dr.Item(0) Is DBNull.Value Then
                            importe = dr.Item(0)
                        Else
                            importe = 0
                        End If
                    Else
                        importe = 0
                    End If
                    dr.Close()
                End Using
            End Using

            dt1_cliente_row.IMPORTE_TOTAL = importe
            ' For example, amounts of 100 and 250.5 give a TOTAL row of 350.5.
            importe_total = importe_total + importe

        Next

        ' The TOTAL row is added after the loop, so it is the last row of the table.
        dt1_cliente_row2 = ds.CHACRAS.NewCHACRASRow()
        dt1_cliente_row2.NOMBRE = "TOTAL"
        dt1_cliente_row2.IMPORTE_TOTAL = importe_total
        ds.CHACRAS.AddCHACRASRow(dt1_cliente_row2)

        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.CHACRAS
        Dim column1 As DataGridViewColumn
        ' Sorting is turned off so the TOTAL row stays last, where the colouring below and the
        ' check in dg1_RowEnter expect it.
        For Each column1 In dg1.Columns
            column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Next
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL
        ' With an empty ds.CHACRAS, row 0 is the TOTAL row itself.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count

    End Sub

    Private Sub frmListados_movimientos_compras_tiques_bascula_proveedores_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If (e.KeyCode = System.Windows.Forms.Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' With only one row, that row is the TOTAL row, so there is no producer whose tickets can
        ' be shown.
        If dg1.Rows.Count > 1 Then

            ' The last row is the TOTAL row, which has no tickets of its own. Entering it clears
            ' dg2.
            If e.RowIndex < dg1.Rows.Count - 1 Then

                Dim dt As DataTable = New DataTable
                Dim sSQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & CStr(ListadoTiposProductores.Chacra) & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
                Using da As New SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value)
                    da.Fill(dt)
                    Dim bs As New BindingSource
                    bs.DataSource = dt
                    ' Tickets are shown in order of date, then scale number, then ticket number.
                    bs.Sort = "FECHA, NUMERO_BASCULA, NUMERO_TIQUE"
                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = bs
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

        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count

    End Sub

#End Region

End Class
