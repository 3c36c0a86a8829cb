' Shows one summary line per weighbridge in the caller-filled ds.BASCULAS grid, with a detail grid
' of that weighbridge's tickets. The caller must set SQL_TIQUES_BASCULA and ds before the form
' loads. Both the per-row totals and the detail list wrap that SQL as a derived table filtered by
' NUMERO_BASCULA. On load, each row gets its summed IMPORTE_TOTAL, then a final TOTAL row is
' added. Entering a grid row then refreshes dg2.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mCONSTANTES
Public Class frmListados_movimientos_compras_tiques_bascula_numero_bascula
    ''' <summary>
    ''' Used as a subquery, so its columns must include NUMERO_BASCULA, IMPORTE_TOTAL, FECHA and
    ''' NUMERO_TIQUE.
    ''' </summary>
    Public SQL_TIQUES_BASCULA As String
    Public ds As DataSetListados_movimientos_compras_tiques_bascula

    Private Sub frmListados_movimientos_compras_tiques_bascula_chacras_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim TOTAL As Decimal = 0
        ' Opens one connection and runs one query per weighbridge row.
        For Each dsr2 As DataSetListados_movimientos_compras_tiques_bascula.BASCULASRow In ds.BASCULAS
            Dim SG As Decimal
            Dim SQL2 As String = "SELECT SUM(IMPORTE_TOTAL) FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.NUMERO_BASCULA = @NUMERO_BASCULA"
            Using cn As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using cms As New SqlCommand(SQL2, cn)
                    cms.Parameters.AddWithValue("@NUMERO_BASCULA", dsr2.NUMERO)
                    Dim rd As SqlDataReader = cms.ExecuteReader()
                    If rd.Read Then
                        ' SUM returns NULL when no tickets match, so such a weighbridge shows 0.
                        If Not rd.Item(0) Is DBNull.Value Then SG = rd.Item(0) Else SG = 0
                    Else
                        SG = 0
                    End If
                    rd.Close()
                End Using
            End Using
            ' Writes the sum back into the caller's dataset row, and adds it to the grand total.
            dsr2.IMPORTE_TOTAL = SG
            TOTAL += SG
        Next

        'TOTAL
        Dim dsr As DataSetListados_movimientos_compras_tiques_bascula.BASCULASRow = ds.BASCULAS.NewBASCULASRow
        dsr.DESCRIPCION = "TOTAL"
        dsr.IMPORTE_TOTAL = TOTAL
        ' Added after the loop so it is always the last row, which the last-row colouring and
        ' RowEnter rely on.
        ds.BASCULAS.AddBASCULASRow(dsr)

        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.BASCULAS

        For Each col As DataGridViewColumn In dg1.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL
        ' The TOTAL row guarantees Rows(0) exists even when ds.BASCULAS was empty.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count

    End Sub
    Private Sub frmListados_movimientos_compras_tiques_bascula_proveedores_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub dg1_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' With only the TOTAL row present, there is no weighbridge to show details for.
        If dg1.Rows.Count > 1 Then

            ' The last row is TOTAL, so entering it clears dg2 instead of querying.
            If e.RowIndex < dg1.Rows.Count - 1 Then

                Dim dt As New DataTable
                Dim SQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.NUMERO_BASCULA = @NUMERO_BASCULA"

                Using da1 As New SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da1.SelectCommand.Parameters.AddWithValue("@NUMERO_BASCULA", dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value.ToString())
                    da1.Fill(dt)

                    Dim bs As New BindingSource
                    bs.DataSource = dt
                    ' Sorting is done in memory on the filled table, not by the query.
                    bs.Sort = "FECHA, NUMERO_BASCULA, NUMERO_TIQUE"

                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = bs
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
