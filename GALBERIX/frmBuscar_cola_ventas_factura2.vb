''' <summary>
''' Shows the rows the caller bound to dg and hands back the chosen one. Aceptar, F12 and a
''' double-click on a data row all go through cmdAceptar_Click, which copies the row's values and
''' sets CANCELADO to False. The form hides instead of closing, so those fields stay readable after
''' ShowDialog.
''' </summary>
Public Class frmBuscar_cola_ventas_factura2

    Public CANCELADO As Boolean = True
    Public NUMERO_LOCAL As Byte
    Public REGISTRO As Integer

    ' The caller fills dg with the rows found and reads the chosen one's NUMERO_LOCAL and REGISTRO after ShowDialog.

    Private Sub frmBuscar_cola_ventas_factura2_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        lblRegistros.Text = "REGISTROS: " & dg.Rows.Count
        dg.Focus()
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If dg.CurrentRow Is Nothing Then Exit Sub
        Dim fila As DataRowView = CType(dg.CurrentRow.DataBoundItem, DataRowView)
        ' Sources without a NUMERO_LOCAL column leave the field at whatever value it already had.
        If fila.Row.Table.Columns.Contains("NUMERO_LOCAL") Then NUMERO_LOCAL = CByte(fila("NUMERO_LOCAL"))
        REGISTRO = CInt(fila("REGISTRO"))
        CANCELADO = False
        Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Hide()
    End Sub

    Private Sub frmBuscar_cola_ventas_factura2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

    Private Sub dg_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg.CellDoubleClick
        ' RowIndex is -1 on the header row, so double-clicking a header picks nothing.
        If e.RowIndex >= 0 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
