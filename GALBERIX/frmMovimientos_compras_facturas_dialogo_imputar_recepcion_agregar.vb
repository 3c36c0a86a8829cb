''' <summary>
''' Lista los renglones de recepciones de compra aún no imputados (el que llama los carga en
''' PARAMETRO_DATATASET_IMPUTACIONES_RECEPCION) para marcar los que se imputan a la factura de compra
''' y, si hace falta, corregir la cantidad. PARAMETRO_TABLA_ITEMS_VENTA (CODIGO, DESCRIPCION) filtra
''' la lista por ítem. El que llama recorre las filas con CHECKED cuando cancelado queda en False.
''' </summary>
Public Class frmMovimientos_compras_facturas_dialogo_imputar_recepcion_agregar

    ''' <summary>
    ''' Load builds the item combo and binds the grid to the caller's table through bsRECEPCION, so
    ''' the combo filter, the mark buttons and the grid all read and change that one table. Each
    ''' change to a mark recomputes the count in the status bar. Aceptar hides the form only after
    ''' the grid's pending edit commits and the price parses.
    ''' </summary>
    Public cancelado As Boolean = True
    Public PARAMETRO_TABLA_ITEMS_VENTA As DataTable
    Public PARAMETRO_DATATASET_IMPUTACIONES_RECEPCION As New DataSetMovimientos_compras_facturas_dialogo_imputar_recepcion_agregar

    Private bsRECEPCION As New BindingSource

    Private Sub frmMovimientos_compras_facturas_dialogo_imputar_recepcion_agregar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cancelado = True

        Dim dtItems As New DataTable
        dtItems.Columns.Add("CODIGO", GetType(String))
        dtItems.Columns.Add("DESCRIPCION", GetType(String))
        ' The blank-code row goes first, so choosing it means no filter. Item rows show "code -
        ' description" but keep the bare code as their value.
        dtItems.Rows.Add("", "(Todos los ítems)")
        If PARAMETRO_TABLA_ITEMS_VENTA IsNot Nothing Then
            For Each fila As DataRow In PARAMETRO_TABLA_ITEMS_VENTA.Rows
                dtItems.Rows.Add(fila("CODIGO").ToString, fila("CODIGO").ToString & " - " & fila("DESCRIPCION").ToString)
            Next
        End If
        txtItem.ComboBox.DataSource = dtItems
        txtItem.ComboBox.ValueMember = "CODIGO"
        txtItem.ComboBox.DisplayMember = "DESCRIPCION"

        bsRECEPCION.DataSource = PARAMETRO_DATATASET_IMPUTACIONES_RECEPCION.IMPUTACIONES_RECEPCION
        dg.AutoGenerateColumns = False
        dg.DataSource = bsRECEPCION

        TOTALIZA()
    End Sub

    Private Sub txtItem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtItem.SelectedIndexChanged
        ' SelectedValue can arrive as the DataRowView itself while the DataSource is bound before
        ' ValueMember is set. That case and the blank code both clear the filter.
        If txtItem.ComboBox.SelectedValue Is Nothing OrElse TypeOf txtItem.ComboBox.SelectedValue Is DataRowView OrElse txtItem.ComboBox.SelectedValue.ToString = "" Then
            bsRECEPCION.RemoveFilter()
        Else
            ' Quotes in the code are doubled for the filter expression, so code O'B filters as
            ' CODIGO = 'O''B'.
            bsRECEPCION.Filter = "CODIGO = '" & txtItem.ComboBox.SelectedValue.ToString.Replace("'", "''") & "'"
        End If
    End Sub

    Private Sub MarcarTodosToolStripButton_Click(sender As Object, e As EventArgs) Handles MarcarTodosToolStripButton.Click
        Marcar(True)
    End Sub

    Private Sub SeleccionarNingunoToolStripButton_Click(sender As Object, e As EventArgs) Handles SeleccionarNingunoToolStripButton.Click
        Marcar(False)
    End Sub

    ''' <summary>Marca o desmarca los renglones que muestra el filtro.</summary>
    Private Sub Marcar(ByVal valor As Boolean)
        dg.EndEdit()
        ' Enumerating the BindingSource walks only the rows that pass the current filter, so rows
        ' hidden by the item filter keep their marks.
        For Each vista As DataRowView In bsRECEPCION
            vista("CHECKED") = valor
        Next
        TOTALIZA()
    End Sub

    Private Sub dg_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dg.CurrentCellDirtyStateChanged
        ' A checkbox edit is committed at once, so CellValueChanged fires on the click itself and
        ' the count updates without leaving the cell.
        If dg.IsCurrentCellDirty AndAlso dg.CurrentCell.OwningColumn Is dgcChecked Then dg.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub dg_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dg.CellValueChanged
        TOTALIZA()
    End Sub

    Private Sub dg_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dg.CellValidating
        If dg.Columns(e.ColumnIndex) Is dgcCantidad Then
            Dim cantidad As Decimal
            ' Setting Cancel keeps the focus in the cell until a number above zero is typed, so 0
            ' or text that does not parse is refused.
            If Not Decimal.TryParse(e.FormattedValue.ToString, cantidad) OrElse cantidad <= 0 Then
                MessageBox.Show("Cantidad inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' EndEdit returns False when the pending cell cannot be committed, for example when
        ' CellValidating cancels it, and that stops Aceptar here.
        If Not dg.EndEdit() Then Exit Sub
        ' The caller applies this one price to every checked line.
        Dim precio As Decimal
        If Not Decimal.TryParse(txtPrecio.Text, precio) Then
            oMessageBox.MostrarError("Precio inválido.", Me.Text, "", Nothing)
            txtPrecio.Focus()
            Exit Sub
        End If
        ' Pushes the current row's pending edit into the table before the caller reads it.
        bsRECEPCION.EndEdit()
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Only the cell being edited is undone, so marks already committed stay in the table.
        dg.CancelEdit()
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_compras_facturas_dialogo_imputar_recepcion_agregar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

    Private Sub TOTALIZA()
        Dim marcados As Integer = 0
        ' Counts over the whole table, not only the filtered view, so hidden marked rows still
        ' count. Deleted rows and null CHECKED cells are skipped before the typed property is
        ' read.
        For Each fila As DataSetMovimientos_compras_facturas_dialogo_imputar_recepcion_agregar.IMPUTACIONES_RECEPCIONRow In PARAMETRO_DATATASET_IMPUTACIONES_RECEPCION.IMPUTACIONES_RECEPCION
            If fila.RowState <> DataRowState.Deleted AndAlso Not IsDBNull(fila("CHECKED")) AndAlso fila.CHECKED Then marcados += 1
        Next
        TotalMarcadosToolStripStatusLabel.Text = marcados.ToString
    End Sub

End Class
