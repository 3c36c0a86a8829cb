' Shows a per-supplier summary of weighbridge tickets and the selected supplier's tickets. On
' load, each supplier row in ds gets the sum of IMPORTE_TOTAL from the caller's SQL_TIQUES_BASCULA
' query, and a closing TOTAL row is added. dg1 is then bound to the supplier rows. Entering a
' supplier row refills dg2 with that supplier's tickets. Both public fields must be set before the
' form is shown.
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mCONSTANTES
Public Class frmListados_movimientos_compras_tiques_bascula_proveedores
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must be a complete SELECT, set by the caller. Every query here wraps it as a derived table,
    ''' so it has to expose IMPORTE_TOTAL, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, FECHA, NUMERO_BASCULA
    ''' and NUMERO_TIQUE.
    ''' </summary>
    Public SQL_TIQUES_BASCULA As String
    ''' <summary>
    ''' Comes from the caller with PROVEEDORES already filled; Load overwrites each IMPORTE_TOTAL
    ''' and appends the TOTAL row.
    ''' </summary>
    Public ds As DataSetListados_movimientos_compras_tiques_bascula

    Private Sub frmListados_movimientos_compras_tiques_bascula_proveedores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim total As Decimal = 0
        For Each row As DataSetListados_movimientos_compras_tiques_bascula.PROVEEDORESRow In ds.PROVEEDORES.Rows
            Dim total_global As Decimal
            ' Only producer type 1 is summed. The supplier number is passed as a parameter, while
            ' the base query is concatenated as text.
            Dim sql As String = "SELECT SUM(IMPORTE_TOTAL) FROM (" & Me.SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & 1 & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
            Using con As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                con.Open()
                Using cmd As New SqlClient.SqlCommand(sql, con)
                    cmd.Parameters.AddWithValue("@NUMERO_PROVEEDOR", row.NUMERO)
                    Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    If dr.Read Then
                        ' SUM returns NULL when no ticket matches, so that case and an empty
                        ' result both give 0.
                        If Not dr.Item(0) Is DBNull.Value Then
                            total_global = CDec(dr.Item(0))
                        Else
                            total_global = 0
                        End If
                    Else
                        total_global = 0
                    End If
                    dr.Close()
                End Using
            End Using
            row.IMPORTE_TOTAL = total_global
            ' Running sum for the TOTAL row; for example, suppliers at 100 and 250 give 350.
            total += total_global
        Next
        Dim total_row As DataSetListados_movimientos_compras_tiques_bascula.PROVEEDORESRow = Me.ds.PROVEEDORES.NewPROVEEDORESRow
        total_row.NOMBRE = "TOTAL"
        total_row.IMPORTE_TOTAL = total
        Me.ds.PROVEEDORES.AddPROVEEDORESRow(total_row)

        Me.dg1.AutoGenerateColumns = False
        Me.dg1.DataSource = Me.ds.PROVEEDORES
        For Each column As DataGridViewColumn In dg1.Columns
            ' Sorting is turned off so TOTAL stays last, where the colouring below and RowEnter
            ' expect it.
            column.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Next

        Me.dg1.Rows(Me.dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        Me.dg1.Rows(Me.dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        Me.dg1.CurrentCell = Me.dg1.Rows(0).Cells(0)

        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & Me.dg2.Rows.Count
    End Sub

    Private Sub frmListados_movimientos_compras_tiques_bascula_proveedores_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        If Me.dg1.Rows.Count() > 1 Then
            ' The last row is TOTAL, which has no tickets, so dg2 is cleared for it and when the
            ' grid holds only that row.
            If e.RowIndex < Me.dg1.Rows.Count - 1 Then
                Dim dt As New DataTable
                Dim sql As String = "SELECT * FROM (" & Me.SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
                Using da As New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' Lists every ticket of the supplier, with no TIPO_PRODUCTOR filter.
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", Me.dg1.Rows(e.RowIndex).Cells("dgc1Numero_proveedor").Value.ToString)
                    da.Fill(dt)
                    Dim bs As New BindingSource
                    bs.DataSource = dt
                    ' Orders the tickets in memory by date, then scale, then ticket number.
                    bs.Sort = "FECHA, NUMERO_BASCULA, NUMERO_TIQUE"

                    Me.dg2.AutoGenerateColumns = False
                    Me.dg2.DataSource = bs
                End Using
            Else
                Me.dg2.AutoGenerateColumns = False
                Me.dg2.DataSource = Nothing
            End If
        Else
            Me.dg2.AutoGenerateColumns = False
            Me.dg2.DataSource = Nothing
        End If
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & Me.dg2.Rows.Count
    End Sub

End Class
