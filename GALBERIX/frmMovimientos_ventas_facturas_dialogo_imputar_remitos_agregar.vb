''' <summary>
''' Lets the user tick rows in a list of delivery-note lines and hands the ticked ones back to the
''' caller as a typed table. The caller reads cancelado and RETORNO_DATATABLE_IMPUTACIONES_REMITOS
''' after the form hides. Accept, whether by button or F12, rebuilds that table from the checked
''' rows and clears cancelado. The mark-all and mark-none buttons and form load refresh the
''' checked-row counter.
''' </summary>
Public Class frmMovimientos_ventas_facturas_dialogo_imputar_remitos_agregar
    Public RETORNO_DATATABLE_IMPUTACIONES_REMITOS As DataSetMovimientos_ventas_facturas_dialogo_imputar_remitos_agregar.IMPUTACIONES_REMITOSDataTable
    ''' <summary>
    ''' Starts as True, so any exit other than accept reads as cancelled.
    ''' </summary>
    Public cancelado As Boolean = True

    Private Sub frmMovimientos_ventas_facturas_dialogo_imputar_remitos_agregar_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 runs the same accept path as the button.
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_imputar_remitos2_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        TOTALIZA()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        ' Hiding rather than closing keeps the fields readable, and the returned table keeps
        ' whatever it held before.
        Me.Hide()
    End Sub

    Private Sub MarcarTodosToolStripButton_Click(sender As Object, e As System.EventArgs) Handles MarcarTodosToolStripButton.Click
        For Each i As ListViewItem In lv.Items
            i.Checked = True
        Next
        TOTALIZA()
    End Sub

    Private Sub SeleccionarNingunoToolStripButton_Click(sender As Object, e As System.EventArgs) Handles SeleccionarNingunoToolStripButton.Click
        For Each i As ListViewItem In lv.Items
            i.Checked = False
        Next
        TOTALIZA()
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As System.EventArgs) Handles cmdAceptar.Click
        ' A new table on each accept, so rows from an earlier accept never carry over.
        RETORNO_DATATABLE_IMPUTACIONES_REMITOS = New DataSetMovimientos_ventas_facturas_dialogo_imputar_remitos_agregar.IMPUTACIONES_REMITOSDataTable
        For Each i As ListViewItem In lv.CheckedItems
            Dim drr As DataSetMovimientos_ventas_facturas_dialogo_imputar_remitos_agregar.IMPUTACIONES_REMITOSRow
            drr = RETORNO_DATATABLE_IMPUTACIONES_REMITOS.NewIMPUTACIONES_REMITOSRow
            ' Each column's text is parsed to its row type, so text like "300" for the Byte column
            ' throws before cancelado is cleared.
            drr.NUMERO_LOCAL_REMITO = Byte.Parse(i.SubItems(lvcNumero_local.Index).Text)
            drr.REGISTRO_REMITO = Integer.Parse(i.SubItems(lvcRegistro.Index).Text)
            drr.RENGLON_REMITO = Short.Parse(i.SubItems(lvcRenglon.Index).Text)
            drr.CANTIDAD = Decimal.Parse(i.SubItems(lvcCantidad.Index).Text)
            drr.TIPO_ITEM_STOCK = i.SubItems(lvcTipo_item_stock.Index).Text
            RETORNO_DATATABLE_IMPUTACIONES_REMITOS.Rows.Add(drr)
        Next
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub TOTALIZA()
        ' Shows only how many rows are checked, for example "3" when 3 of 10 are ticked.
        TotalMarcadosToolStripStatusLabel.Text = lv.CheckedItems.Count.ToString
    End Sub

End Class
