''' <summary>
''' Lets the user check rows of a list view; on accept, it copies each checked row's order register,
''' line and quantity into a new data table that callers read after the form hides. The public flag
''' stays True unless accept finishes, which separates a confirmed selection from a cancel, and the
''' status label shows how many rows are checked.
''' </summary>
Public Class frmMovimientos_compras_recepcion_imputar_ordenes_compra_agregar
    ''' <summary>
    ''' Stays Nothing until accept runs, then holds only the most recent accepted selection.
    ''' </summary>
    Public DATATABLE_IMPUTACIONES_ORDENES_COMPRA As DataSetMovimientos_compras_recepcion_imputar_ordenes_compra_agrega.IMPUTACIONES_ORDENES_COMPRADataTable
    Public cancelado As Boolean = True

    Private Sub frmMovimientos_compras_recepcion_imputar_ordenes_compra_agregar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same path as the accept button.
        If (e.KeyCode = Keys.F12) Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub frmMovimientos_compras_recepcion_imputar_ordenes_compra_agregar_Load(sender As Object, e As EventArgs) Handles Me.Load
        Totaliza()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub MarcarTodosToolStripButton_Click(sender As Object, e As EventArgs) Handles MarcarTodosToolStripButton.Click
        For Each i As ListViewItem In lv.Items
            i.Checked = True
        Next

        Totaliza()
    End Sub

    Private Sub SeleccionarNingunoToolStripButton_Click(sender As Object, e As EventArgs) Handles SeleccionarNingunoToolStripButton.Click
        For Each i As ListViewItem In lv.Items
            i.Checked = False
        Next

        Totaliza()
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' A new table each time drops rows from any earlier accept.
        DATATABLE_IMPUTACIONES_ORDENES_COMPRA = New DataSetMovimientos_compras_recepcion_imputar_ordenes_compra_agrega.IMPUTACIONES_ORDENES_COMPRADataTable

        For Each i As ListViewItem In lv.CheckedItems
            Dim l As DataSetMovimientos_compras_recepcion_imputar_ordenes_compra_agrega.IMPUTACIONES_ORDENES_COMPRARow
            l = DATATABLE_IMPUTACIONES_ORDENES_COMPRA.NewIMPUTACIONES_ORDENES_COMPRARow

            ' The fixed column positions are subitem 1 for the register, 5 for the line and 11 for
            ' the quantity; Parse uses the current culture and throws on non-numeric text.
            l.REGISTRO_ORDEN_COMPRA = Integer.Parse(i.SubItems(1).Text)
            l.RENGLON_ORDEN_COMPRA = Short.Parse(i.SubItems(5).Text)
            l.CANTIDAD = Decimal.Parse(i.SubItems(11).Text)

            DATATABLE_IMPUTACIONES_ORDENES_COMPRA.AddIMPUTACIONES_ORDENES_COMPRARow(l)
        Next

        ' Reached only after every checked row parses, so a parse error leaves the flag unchanged
        ' and the form still shown.
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub Totaliza()
        TotalMarcadosToolStripStatusLabel.Text = lv.CheckedItems.Count.ToString
    End Sub
End Class
