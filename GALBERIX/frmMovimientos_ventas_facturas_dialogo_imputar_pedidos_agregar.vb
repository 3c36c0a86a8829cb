' Dialog that lists checkable item lines in a list view and returns the checked ones as imputation
' rows. The count of checked lines in the status bar is refreshed on load, after mark-all and
' mark-none, and on every single check change. Accept, by button or F12, builds a fresh table from
' the checked lines, clears cancelado and hides the form. Cancel sets cancelado and hides the
' form. The caller reads both public fields after the form is hidden.
Imports Fenix_Datos_GT.mDB
Public Class frmMovimientos_ventas_facturas_dialogo_imputar_pedidos_agregar

    Public RETORNO_DATATABLE_IMPUTACIONES_PEDIDOS As DataSetMovimientos_ventas_facturas_dialogo_imputar_pedidos_agregar.IMPUTACIONES_PEDIDOSDataTable
    ''' <summary>
    ''' Starts True, so a caller sees the dialog as cancelled unless accept has run.
    ''' </summary>
    Public cancelado As Boolean = True

    Private Sub frmMovimientos_ventas_facturas_dialogo_imputar_pedidos_agregar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub
    Private Sub frmMovimientos_ventas_facturas_dialogo_imputar_pedidos2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Totaliza()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        ' Hiding rather than closing keeps the form and its public fields readable by the caller.
        Me.Hide()
    End Sub

    Private Sub MarcarTodosToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarcarTodosToolStripButton.Click
        For Each i As ListViewItem In lv.Items
            i.Checked = True
        Next
        Totaliza()
    End Sub

    Private Sub SeleccionarNingunoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarNingunoToolStripButton.Click
        For Each i As ListViewItem In lv.Items
            i.Checked = False
        Next
        Totaliza()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' A new table on each accept replaces any earlier result instead of adding to it.
        RETORNO_DATATABLE_IMPUTACIONES_PEDIDOS = New DataSetMovimientos_ventas_facturas_dialogo_imputar_pedidos_agregar.IMPUTACIONES_PEDIDOSDataTable
        For Each i As ListViewItem In lv.CheckedItems
            Dim row As DataSetMovimientos_ventas_facturas_dialogo_imputar_pedidos_agregar.IMPUTACIONES_PEDIDOSRow = RETORNO_DATATABLE_IMPUTACIONES_PEDIDOS.NewIMPUTACIONES_PEDIDOSRow
            row.NUMERO_LOCAL = P_NUMERO_LOCAL
            row.NUMERO_LOCAL_PEDIDO = 0
            ' Parse throws on non-numeric cell text, which aborts accept before cancelado is
            ' cleared.
            row.REGISTRO_PEDIDO = Integer.Parse(i.SubItems(lvcRegistro.Index).Text)
            row.RENGLON_PEDIDO = Short.Parse(i.SubItems(lvcRenglon.Index).Text)
            row.CANTIDAD = Decimal.Parse(i.SubItems(lvcCantidad.Index).Text)
            row.TIPO_ITEM_STOCK = i.SubItems(lvcTipo_item_stock.Index).Text
            RETORNO_DATATABLE_IMPUTACIONES_PEDIDOS.Rows.Add(row)
        Next
        cancelado = False
        Me.Hide()
    End Sub
    Private Sub Totaliza()
        ' With three lines checked, the label shows "3".
        TotalMarcadosToolStripStatusLabel.Text = CStr(lv.CheckedItems.Count)
    End Sub

    Private Sub lv_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lv.ItemChecked
        Totaliza()
    End Sub
  
End Class
