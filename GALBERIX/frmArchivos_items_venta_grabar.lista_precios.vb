' Event handlers for the sale item edit form: they filter keystrokes in the text boxes, look up
' and create item families, tidy barcodes, and edit the per-list price grid. The grid dgPrecios
' shows the TABLA_ITEMS_VENTA_PRECIOS table of dstArchivos_items_venta, where prices are stored as
' formatted strings. The net and final price of a row are kept consistent through
' mDB.CALCULA_PRECIO_FINAL and CALCULA_PRECIO_NETO, using the selected IVA type and the four tax
' values held in the form's text boxes. Child dialogs follow one pattern: preload the fields, call
' ShowDialog, read the fields back only when CANCELADO is false, then Dispose.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmArchivos_items_venta_grabar
    Inherits System.Windows.Forms.Form

    Private Sub txtTipo_porcentaje_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_porcentaje_iva.KeyPress
        ' Same numeric filter as the sale item type box; the IVA type is a combo whose
        ' SelectedValue drives every price calculation below.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.EsNumerico)
    End Sub

    ''' <summary>
    ''' Opens the family search; a result of 0 is treated as nothing chosen, and the fields are left
    ''' untouched.
    ''' </summary>
    Private Sub cmdBuscarRubro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarRubro.Click
        Dim codigo As Integer

        codigo = oBuscar_familia_items.Buscar()
        If codigo <> 0 Then
            txtCodigo_familia.Text = codigo.ToString
            txtDescripcion_familia.Text = oTABLA_FAMILIAS_ITEMS.SELECT_DESCRIPCION(codigo)
            ' Focusing the code box and sending TAB moves focus on to the next control, so the
            ' family code box's LostFocus handler runs and looks up the description again.
            txtCodigo_familia.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtCodigo_familia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo_familia.KeyDown
        ' F3 in the family code box opens the same search as the button.
        If e.KeyCode = Keys.F3 Then
            cmdBuscarRubro_Click(sender, e)
        End If
    End Sub

    Private Sub txtCodigo_familia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_familia.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.EsEntero)
    End Sub

    Private Sub txtCodigo_familia_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_familia.LostFocus
        Dim codigo As Short

        ' Only codes that parse as a Short (up to 32767) trigger a lookup; empty or non-numeric
        ' text leaves the old description showing.
        If Short.TryParse(txtCodigo_familia.Text, codigo) Then
            txtDescripcion_familia.Text = oTABLA_FAMILIAS_ITEMS.SELECT_DESCRIPCION(codigo)
        End If
    End Sub

    Private Sub txtCodigo_barras_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_barras.GotFocus
        txtCodigo_barras.SelectAll()
    End Sub

    Private Sub txtCodigo_barras_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo_barras.KeyDown
        ' Ctrl+F1 replaces the barcode with one built by GenerarCodigoBarrasPropio from the item's
        ' own code in txtCodigo.
        If e.Control AndAlso e.KeyCode = Keys.F1 Then
            txtCodigo_barras.Text = GenerarCodigoBarrasPropio(txtCodigo.Text)
        End If
    End Sub

    Private Sub txtCodigo_barras_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_barras.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.EsEntero)
    End Sub

    Private Sub cmdNuevo_familia_items_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo_familia_items.Click
        ' The family form is used as its default instance; its code box must hold an integer when
        ' it is accepted, because Integer.Parse is applied to it.
        With frmArchivos_familias_grabar
            .ShowDialog()
            If Not .cancelado Then
                txtCodigo_familia.Text = .txtCodigo.Text
                txtDescripcion_familia.Text = oTABLA_FAMILIAS_ITEMS.SELECT_DESCRIPCION(Integer.Parse(.txtCodigo.Text))
            End If
            ' Disposing after reading the fields means the next use of the default instance gets a
            ' fresh form.
            .Dispose()
        End With
    End Sub

    Private Sub txtUnidad_medida_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnidad_medida.GotFocus
        txtUnidad_medida.SelectAll()
    End Sub

    Private Sub txtUnidad_medida_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUnidad_medida.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.EsTexto)
    End Sub

    Private Sub txtMarca_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMarca.GotFocus
        txtMarca.SelectAll()
    End Sub

    Private Sub txtMarca_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMarca.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.EsTexto)
    End Sub

    Private Sub txtTipo_item_venta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_item_venta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.EsNumerico)
    End Sub

    Private Sub dgPrecios_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgPrecios.CellBeginEdit
        Dim valor As String
        Dim cantidad As String

        ' Before editing a price or quantity cell, the thousands separator is stripped from the
        ' displayed text so the editor starts with a plain number; for example, if
        ' SeparadorMillares is ",", "1,234.50" becomes "1234.50".
        If dgPrecios.Columns(e.ColumnIndex).DataPropertyName = "PRECIO_NETO" Or dgPrecios.Columns(e.ColumnIndex).DataPropertyName = "PRECIO_FINAL" Then

            valor = Replace(dgPrecios.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString, SeparadorMillares, "")
            dgPrecios.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = valor

        ElseIf dgPrecios.Columns(e.ColumnIndex).DataPropertyName = "CANTIDAD" Then

            cantidad = Replace(dgPrecios.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString, SeparadorMillares, "")
            dgPrecios.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = cantidad

        End If
    End Sub

    Private Sub dg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgPrecios.KeyDown
        ' Delete clears only a net or final price cell of the current row, setting it to DBNull;
        ' Delete in any other column does nothing here.
        If e.KeyCode = Keys.Delete Then
            If Not dgPrecios.CurrentRow Is Nothing Then
                If dgPrecios.Columns(dgPrecios.CurrentCell.ColumnIndex).DataPropertyName = "PRECIO_NETO" Then
                    dgPrecios.CurrentRow.Cells(dgcPrecio_neto.Name).Value = DBNull.Value
                ElseIf dgPrecios.Columns(dgPrecios.CurrentCell.ColumnIndex).DataPropertyName = "PRECIO_FINAL" Then
                    dgPrecios.CurrentRow.Cells(dgcPrecio_final.Name).Value = DBNull.Value
                End If
            End If
        End If
    End Sub

    Private Sub dg_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgPrecios.CellValidating
        Dim precio As Decimal
        Dim cantidad As Decimal

        ' Checks run only while the cell is being edited, and only once an IVA type is selected;
        ' with no IVA type, any text passes this step.
        If dgPrecios.Rows(e.RowIndex).Cells(e.ColumnIndex).IsInEditMode Then
            If Not txtTipo_porcentaje_iva.SelectedValue Is Nothing Then
                If dgPrecios.Columns(e.ColumnIndex).DataPropertyName = "PRECIO_NETO" Or dgPrecios.Columns(e.ColumnIndex).DataPropertyName = "PRECIO_FINAL" Then
                    ' An empty price is allowed and stored as DBNull, so a price can be left
                    ' undefined.
                    If e.FormattedValue.ToString = "" Then
                        dgPrecios.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = DBNull.Value
                    Else
                        ' A typed "." is swapped for the Windows decimal separator before parsing,
                        ' so both the dot and the regional separator are accepted; setting Cancel
                        ' keeps the user in the cell until the text parses.
                        If Not Decimal.TryParse(Replace(e.FormattedValue.ToString, ".", SeparadorDecimalWindows), precio) Then
                            oMessageBox.MostrarError("Precio incorrecto.", "Valida celda.")
                            e.Cancel = True
                        End If
                    End If
                ElseIf dgPrecios.Columns(e.ColumnIndex).DataPropertyName = "CANTIDAD" Then
                    ' Quantities follow the same rules as prices: empty becomes DBNull, and
                    ' otherwise the text must parse as a Decimal after the dot swap.
                    If e.FormattedValue.ToString = "" Then
                        dgPrecios.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = DBNull.Value
                    Else
                        If Not Decimal.TryParse(Replace(e.FormattedValue.ToString, ".", SeparadorDecimalWindows), cantidad) Then
                            oMessageBox.MostrarError("Cantidad incorrecta.", "Valida celda.")
                            e.Cancel = True
                        End If
                    End If
                End If

            End If
        End If
    End Sub

    Private Sub dg_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgPrecios.CellValidated
        Dim entrada As String
        Dim precio As Decimal
        Dim porcentaje_iva As Decimal
        Dim porcentaje_impuesto_interno As Decimal
        Dim impuesto_interno_fijo As Decimal
        Dim impuesto_culturales_yo_no_gana As Decimal
        Dim impuesto_turistico_hotelero As Decimal
        Dim precio_final As Decimal
        Dim precio_neto As Decimal

        ' Runs after CellValidating has accepted the text, so the parse below only fails for empty
        ' input, which is skipped.
        If dgPrecios.Rows(e.RowIndex).Cells(e.ColumnIndex).IsInEditMode Then
            If dgPrecios.Columns(e.ColumnIndex).DataPropertyName = "PRECIO_NETO" Or dgPrecios.Columns(e.ColumnIndex).DataPropertyName = "PRECIO_FINAL" Then

                entrada = Replace(dgPrecios.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString, ".", SeparadorDecimalWindows)
                If Decimal.TryParse(entrada, precio) Then

                    ' The entered price is truncated, not rounded, to DECIMALES_PRECIO places;
                    ' with 2 places, 12.3456 becomes Fix(1234.56) / 100 = 12.34, which is shown in
                    ' FORMATO_PRECIO and kept in precio for the calculation.
                    dgPrecios.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Fix(Decimal.Parse(entrada) * (10 ^ mVariablesGlobales.DECIMALES_PRECIO)) / (10 ^ mVariablesGlobales.DECIMALES_PRECIO), FORMATO_PRECIO)
                    precio = Fix(Decimal.Parse(entrada) * (10 ^ mVariablesGlobales.DECIMALES_PRECIO)) / (10 ^ mVariablesGlobales.DECIMALES_PRECIO)

                    '(PARAMETROS DE CALCULO DEL PRECIO)
                    porcentaje_iva = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(CByte(txtTipo_porcentaje_iva.SelectedValue))
                    porcentaje_impuesto_interno = Decimal.Parse(txtPorcentaje_impuesto_interno.Text)
                    impuesto_interno_fijo = Decimal.Parse(txtImpuesto_interno_fijo.Text)
                    impuesto_culturales_yo_no_gana = Decimal.Parse(txtImpuesto_clygn.Text)
                    impuesto_turistico_hotelero = Decimal.Parse(txtImpuesto_th.Text)

                    ' Editing the net price recomputes the final price, and editing the final
                    ' price recomputes the net price; both results are rounded with Redondeo and
                    ' written to the current row's other price cell.
                    If dgPrecios.Columns(e.ColumnIndex).DataPropertyName = "PRECIO_NETO" Then

                        'VALOR DEL PRECIO DE LA COLUMNA PRECIO NETO
                        precio_final = Redondeo(mDB.CALCULA_PRECIO_FINAL(precio, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno_fijo, impuesto_culturales_yo_no_gana, impuesto_turistico_hotelero), mVariablesGlobales.DECIMALES_PRECIO)
                        dgPrecios.CurrentRow.Cells(dgcPrecio_final.Name).Value = Format(precio_final, FORMATO_PRECIO)

                    ElseIf dgPrecios.Columns(e.ColumnIndex).DataPropertyName = "PRECIO_FINAL" Then

                        'VALOR DEL PRECIO DE LA COLUMNA PRECIO FINAL
                        precio_neto = Redondeo(mDB.CALCULA_PRECIO_NETO(precio, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno_fijo, impuesto_culturales_yo_no_gana, impuesto_turistico_hotelero), mVariablesGlobales.DECIMALES_PRECIO)
                        dgPrecios.CurrentRow.Cells(dgcPrecio_neto.Name).Value = Format(precio_neto, FORMATO_PRECIO)

                    End If
                End If

            End If
        End If
    End Sub

    Private Sub dg_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgPrecios.RowValidating
        Dim precio_neto As Decimal
        Dim precio_final As Decimal

        ' Row checks run only when the row has uncommitted edits; each non-empty price must parse
        ' as a Decimal as displayed, with no dot swap.
        If dgPrecios.IsCurrentRowDirty Then
            'PRECIO NETO
            If dgPrecios.Rows(e.RowIndex).Cells(dgcPrecio_neto.Name).FormattedValue.ToString <> "" Then
                If Not Decimal.TryParse(dgPrecios.Rows(e.RowIndex).Cells(dgcPrecio_neto.Name).FormattedValue.ToString, precio_neto) Then
                    e.Cancel = True
                    oMessageBox.MostrarError("Precio inválido.")
                    ' Leaving at the first bad price shows a single message even when both prices
                    ' are invalid.
                    Exit Sub
                End If
            End If
            'PRECIO FINAL
            If dgPrecios.Rows(e.RowIndex).Cells(dgcPrecio_final.Name).FormattedValue.ToString <> "" Then
                If Not Decimal.TryParse(dgPrecios.Rows(e.RowIndex).Cells(dgcPrecio_final.Name).FormattedValue.ToString, precio_final) Then
                    e.Cancel = True
                    oMessageBox.MostrarError("Precio inválido.")
                End If
            End If

        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' The form hides instead of closing, so a caller can still read CANCELADO and the fields
        ' after ShowDialog returns, which is the pattern used with this form's own child dialogs.
        CANCELADO = True
        Hide()
    End Sub

    Private Sub cmdModificar_impuesto_interno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModificar_impuesto_interno.Click
        ' The internal, fixed, clygn and th tax values are edited together in one dialog and
        ' copied back only when it is accepted.
        With frmArchivos_items_venta_grabar_impuesto_interno
            'PASO DE VALORES
            .txtPorcentaje_impuesto_interno.Text = txtPorcentaje_impuesto_interno.Text
            .txtImpuesto_interno_fijo.Text = txtImpuesto_interno_fijo.Text
            .txtImporte_impuesto_clygn.Text = txtImpuesto_clygn.Text
            .txtImporte_impuesto_th.Text = txtImpuesto_th.Text
            .ShowDialog()
            If Not .CANCELADO Then
                txtPorcentaje_impuesto_interno.Text = .txtPorcentaje_impuesto_interno.Text
                txtImpuesto_interno_fijo.Text = .txtImpuesto_interno_fijo.Text
                txtImpuesto_clygn.Text = .txtImporte_impuesto_clygn.Text
                txtImpuesto_th.Text = .txtImporte_impuesto_th.Text
                ' Final prices depend on these taxes, so every row's final price is rebuilt from
                ' its net price to keep the grid consistent.
                RecalculaPreciosFinales()
            End If
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds PRECIO_FINAL from PRECIO_NETO for each row of the price table, using the current
    ''' IVA type and the four tax boxes; rows without a net price keep whatever final price they
    ''' had.
    ''' </summary>
    Private Sub RecalculaPreciosFinales()
        Dim precio_neto As Decimal
        Dim porcentaje_iva As Decimal
        Dim porcentaje_impuesto_interno As Decimal
        Dim impuesto_interno_fijo As Decimal
        Dim impuesto_culturales_yo_no_gana As Decimal
        Dim impuesto_turistico_hotelero As Decimal

        For Each dr As DataSetArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOSRow In dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS
            If Not dr("precio_neto") Is DBNull.Value Then
                precio_neto = dr("precio_neto")
                ' The parameters are read again on each pass, but they do not change inside the
                ' loop; any row with a net price needs an IVA type selected and numeric tax boxes.
                porcentaje_iva = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(CByte(txtTipo_porcentaje_iva.SelectedValue))
                porcentaje_impuesto_interno = Decimal.Parse(txtPorcentaje_impuesto_interno.Text)
                impuesto_interno_fijo = Decimal.Parse(txtImpuesto_interno_fijo.Text)
                impuesto_culturales_yo_no_gana = Decimal.Parse(txtImpuesto_clygn.Text)
                impuesto_turistico_hotelero = Decimal.Parse(txtImpuesto_th.Text)

                'NUEVO PRECIO FINAL
                dr.PRECIO_FINAL = Format(Redondeo(mDB.CALCULA_PRECIO_FINAL(precio_neto, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno_fijo, impuesto_culturales_yo_no_gana, impuesto_turistico_hotelero), mVariablesGlobales.DECIMALES_PRECIO), FORMATO_PRECIO)
            End If
        Next
    End Sub

    Private Sub txtCodigo_barras_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_barras.LostFocus
        Dim codigo As Long

        ' The barcode is trimmed first, so a value made only of spaces counts as empty and is left
        ' empty.
        txtCodigo_barras.Text = txtCodigo_barras.Text.Trim
        If txtCodigo_barras.Text <> "" Then
            ' A barcode type of 0 skips any normalisation; only the EAN type is reformatted.
            If CByte(txtTipo_codigo_barra.SelectedValue) <> 0 Then
                If CByte(txtTipo_codigo_barra.SelectedValue) = TiposCodigoBarrasENUM.EAN Then
                    ' For EAN, a value that fits a Long is rewritten from the parsed number, which
                    ' drops leading zeros: "0012345" becomes "12345". Text that does not parse is
                    ' kept as typed.
                    If Long.TryParse(txtCodigo_barras.Text, codigo) Then
                        txtCodigo_barras.Text = codigo.ToString.Trim
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub txtMarca_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMarca.LostFocus
        txtMarca.Text = txtMarca.Text.Trim
    End Sub

    ''' <summary>
    ''' Lets the user type a new net price and its date for the selected price row, then derives the
    ''' final price from it.
    ''' </summary>
    Private Sub ModificarPrecioNetoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarPrecioNetoToolStripButton.Click
        Dim porcentaje_impuesto_interno As Decimal
        Dim impuesto_interno_fijo As Decimal
        Dim impuesto_cultural_clygn As Decimal
        Dim impuesto_turistico_hotelero As Decimal
        Dim codigo As Integer
        Dim dr As DataSetArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOSRow
        Dim precio_venta As Decimal
        Dim fecha_precio_venta As Date

        If Not dgPrecios.CurrentRow Is Nothing Then

            'NO CONTINUA SI NO ESTA DEFINIDO EL PORCENTAJE DEL IMPUESTO INTERNO
            If Not Decimal.TryParse(txtPorcentaje_impuesto_interno.Text, porcentaje_impuesto_interno) Then
                oMessageBox.MostrarError("No puede modificar el precio antes de indicar el impuesto iterno.", "ARCHIVOS > ITEMS > Mofificar precio de venta")
                Exit Sub
            End If

            'NO CONTINUA SI NO ESTA DEFINIDO EL IMPORTE DEL IMPUESTO INTERNO
            If Not Decimal.TryParse(txtImpuesto_interno_fijo.Text, impuesto_interno_fijo) Then
                oMessageBox.MostrarError("No puede modificar el precio antes de indicar el impuesto iterno.", "ARCHIVOS > ITEMS > Mofificar precio de venta")
                txtImpuesto_interno_fijo.Focus()
                Exit Sub
            End If

            'NO CONTINUA SI NO ESTA DEFINIDO EL PORCENTAJE IMPUESTO A LOS GRANOS (CLYGN)
            If Not Decimal.TryParse(txtImpuesto_clygn.Text, impuesto_cultural_clygn) Then
                oMessageBox.MostrarError("No puede modificar el precio antes de indicar el impuesto iterno.", "ARCHIVOS > ITEMS > Mofificar precio de venta")
                Exit Sub
            End If

            'NO CONTINUA SI NO ESTA DEFINIDO EL PORCENTAJE IMPUESTO TURISTICO Y HOTELERO (TH)
            If Not Decimal.TryParse(txtImpuesto_th.Text, impuesto_turistico_hotelero) Then
                oMessageBox.MostrarError("No puede modificar el precio antes de indicar el impuesto iterno.", "ARCHIVOS > ITEMS > Mofificar precio de venta")
                Exit Sub
            End If

            'NO CONTINUA SI NO ESTA DEFINIDO EL PORCENTAJE DE IVA
            If txtTipo_porcentaje_iva.SelectedValue Is Nothing Then
                oMessageBox.MostrarError("No puede modificar el precio antes de indicar el porcentaje de IVA.", "ARCHIVOS > ITEMS > Mofificar precio de venta")
                Exit Sub
            End If

            'CODIGO DE LA FILA
            codigo = dgPrecios.CurrentRow.Cells(dgcCodigo.Name).Value
            dr = dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS.FindByCODIGO(codigo)

            'PRECIO DE VENTA ACTUAL Y SU FECHA
            If Not dr.IsPRECIO_NETONull Then
                precio_venta = Decimal.Parse(dr.PRECIO_NETO)
            Else
                ' Decimal.MinValue marks "no current net price", so the dialog's price box is left
                ' as it is rather than filled.
                precio_venta = Decimal.MinValue
            End If
            ' When FECHA is null, fecha_precio_venta keeps its default value, which equals
            ' Nothing, so the date box is not filled either.
            If Not dr.IsFECHANull Then
                fecha_precio_venta = Date.Parse(dr.FECHA)
            End If

            'MUESTRA VENTANA DE MODIFICACION DE PRECIOS DE VENTA
            With frmArchivos_items_ventas_grabar_precio_venta
                If precio_venta <> Decimal.MinValue Then
                    ' The format "0.00##" shows between 2 and 4 decimals: 12.5 shows as "12.50"
                    ' and 12.34567 as "12.3457".
                    .txtPrecio.Text = Format(precio_venta, "0.00##")
                End If
                If fecha_precio_venta <> Nothing Then
                    .txtFecha.Text = Format(fecha_precio_venta, "dd/MM/yyyy")
                End If
                .ShowDialog()
                If Not .CANCELADO Then

                    ' The accepted dialog must hold a parseable price and date, since
                    ' Decimal.Parse and Date.Parse throw otherwise.
                    precio_venta = Decimal.Parse(.txtPrecio.Text)
                    fecha_precio_venta = Date.Parse(.txtFecha.Text)

                    'MUESTRA EL PRECIO NETO Y FECHA
                    dr.PRECIO_NETO = Format(Redondeo(precio_venta, mVariablesGlobales.DECIMALES_PRECIO), "0.00##")
                    dr.FECHA = Format(fecha_precio_venta, "dd/MM/yyyy")

                    'MUESTRA EL PRECIO FINAL
                    Dim porcentaje_iva As Decimal = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(CByte(txtTipo_porcentaje_iva.SelectedValue))
                    ' The final price comes from the new net price, the selected IVA percentage
                    ' and the four tax values checked at the start.
                    Dim precio_final As Decimal = Redondeo(mDB.CALCULA_PRECIO_FINAL(precio_venta, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno_fijo, impuesto_cultural_clygn, impuesto_turistico_hotelero), mVariablesGlobales.DECIMALES_PRECIO)
                    dr.PRECIO_FINAL = Format(Redondeo(precio_final, mVariablesGlobales.DECIMALES_PRECIO), "0.00##")
                End If
                .Dispose()
            End With
        End If
    End Sub

    ''' <summary>
    ''' The counterpart of the net price button: the user types a final price and date, and the net
    ''' price is derived from them.
    ''' </summary>
    Private Sub ModificarPrecioFinalToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarPrecioFinalToolStripButton1.Click
        Dim porcentaje_impuesto_interno As Decimal
        Dim impuesto_interno_fijo As Decimal
        Dim codigo As Integer
        Dim dr As DataSetArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOSRow
        Dim precio_venta As Decimal
        Dim fecha_precio_venta As Date

        If Not dgPrecios.CurrentRow Is Nothing Then

            'NO CONTINUA SI NO ESTA DEFINIDO EL PORCENTAJE DEL IMPUESTO INTERNO
            If Not Decimal.TryParse(txtPorcentaje_impuesto_interno.Text, porcentaje_impuesto_interno) Then
                oMessageBox.MostrarError("No puede modificar el precio antes de indicar el impuesto iterno.", "ARCHIVOS > ITEMS > Mofificar precio de venta")
                Exit Sub
            End If

            'NO CONTINUA SI NO ESTA DEFINIDO EL IMPORTE DEL IMPUESTO INTERNO
            If Not Decimal.TryParse(txtImpuesto_interno_fijo.Text, impuesto_interno_fijo) Then
                oMessageBox.MostrarError("No puede modificar el precio antes de indicar el impuesto iterno.", "ARCHIVOS > ITEMS > Mofificar precio de venta")
                Exit Sub
            End If

            'NO CONTINUA SI NO ESTA DEFINIDO EL PORCENTAJE DE IVA
            If txtTipo_porcentaje_iva.SelectedValue Is Nothing Then
                oMessageBox.MostrarError("No puede modificar el precio antes de indicar el porcentaje de IVA.", "ARCHIVOS > ITEMS > Mofificar precio de venta")
                Exit Sub
            End If

            'CODIGO DE LA FILA
            codigo = dgPrecios.CurrentRow.Cells(dgcCodigo.Name).Value
            dr = dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS.FindByCODIGO(codigo)

            'PRECIO DE VENTA ACTUAL Y SU FECHA
            If Not dr.IsNull("PRECIO_FINAL") Then
                ' The current final price preloads the dialog; a null value uses the same
                ' Decimal.MinValue marker as the net price handler.
                precio_venta = Decimal.Parse(dr.PRECIO_FINAL)
            Else
                precio_venta = Decimal.MinValue
            End If
            If Not dr.IsFECHANull Then
                fecha_precio_venta = Date.Parse(dr.FECHA)
            End If

            'MUESTRA VENTANA DE MODIFICACION DE PRECIOS DE VENTA
            With frmArchivos_items_ventas_grabar_precio_venta
                If precio_venta <> Decimal.MinValue Then
                    .txtPrecio.Text = Format(precio_venta, "0.00##")
                End If
                If fecha_precio_venta <> Nothing Then
                    .txtFecha.Text = Format(fecha_precio_venta, "dd/MM/yyyy")
                End If
                .ShowDialog()
                If Not .CANCELADO Then

                    precio_venta = Decimal.Parse(.txtPrecio.Text)
                    fecha_precio_venta = Date.Parse(.txtFecha.Text)

                    'MUESTRA EL PRECIO FINAL Y SU FECHA
                    dr.PRECIO_FINAL = Format(Redondeo(precio_venta, mVariablesGlobales.DECIMALES_PRECIO), "0.00##")
                    dr.FECHA = Format(fecha_precio_venta, "dd/MM/yyyy")

                    'MUESTRA EL PRECIO NETO
                    Dim porcentaje_iva As Decimal = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(CByte(txtTipo_porcentaje_iva.SelectedValue))
                    Dim precio_neto As Decimal
                    ' The net price is derived backwards from the final price, with the same tax
                    ' inputs that forward calculations use.
                    precio_neto = mDB.CALCULA_PRECIO_NETO(precio_venta, porcentaje_iva, porcentaje_impuesto_interno, Decimal.Parse(txtImpuesto_interno_fijo.Text), Decimal.Parse(txtImpuesto_clygn.Text), Decimal.Parse(txtImpuesto_th.Text))
                    ' The derived net price is stored in FORMATO_PRECIO, while the final price
                    ' above uses "0.00##".
                    dr.PRECIO_NETO = Format(Redondeo(precio_neto, mVariablesGlobales.DECIMALES_PRECIO), FORMATO_PRECIO)
                End If
                .Dispose()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Edits the price update type and the profit and differential percentages of the selected
    ''' price row in a separate dialog.
    ''' </summary>
    Private Sub ModificarPorcentajeUtilidadesToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarPorcentajeUtilidadesToolStripButton1.Click
        Dim codigo As Integer
        Dim dr As DataSetArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOSRow
        Dim porcentaje_utilidades As Single
        Dim porcentaje_diferencial As Single

        If Not dgPrecios.CurrentRow Is Nothing Then
            'CODIGO DE LA FILA
            codigo = dgPrecios.CurrentRow.Cells(dgcCodigo.Name).Value

            'OBTIENE REGISTRO
            dr = dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS.FindByCODIGO(codigo)

            'OBTIENE PORCENTAJE DE UTILIDADES DEL REGISTRO
            If dr.PORCENTAJE_UTILIDADES IsNot String.Empty Then
                porcentaje_utilidades = Single.Parse(dr.PORCENTAJE_UTILIDADES)
            Else
                porcentaje_utilidades = Single.MinValue
            End If
            If dr.PORCENTAJE_DIFERENCIAL IsNot String.Empty Then
                porcentaje_diferencial = Single.Parse(dr.PORCENTAJE_DIFERENCIAL)
            Else
                porcentaje_diferencial = Single.MinValue
            End If

            'MUESTRA VENTANA DE MODIFICACION DE PORCENTAJE DE UTILIDADES
            With frmArchivos_items_ventas_grabar_porcentaje_utilidades
                ' Rows without an update type open with no selection in the dialog's combo.
                If Not dr.IsTIPO_ACTUALIZACION_PRECIONull Then
                    .txtTipo_actualizacion_precio_venta.SelectedValue = dr.TIPO_ACTUALIZACION_PRECIO
                Else
                    .txtTipo_actualizacion_precio_venta.SelectedIndex = -1
                End If
                If porcentaje_utilidades <> Single.MinValue Then
                    .txtPorcentaje_utilidades.Text = Format(porcentaje_utilidades, "0.000##")
                End If
                If porcentaje_diferencial <> Single.MinValue Then
                    .txtPorcentaje_diferencial.Text = Format(porcentaje_diferencial, "0.000##")
                End If
                .ShowDialog()
                If Not .CANCELADO Then

                    ' Both the update type code and its display text are stored, so the grid can
                    ' show the description without a lookup.
                    dr.TIPO_ACTUALIZACION_PRECIO = CByte(.txtTipo_actualizacion_precio_venta.SelectedValue)
                    dr.DESCRIPCION_TIPO_ACTUALIZACION_PRECIO = .txtTipo_actualizacion_precio_venta.Text

                    'PRECIO DE VENTA
                    If .txtPorcentaje_utilidades.Text <> "" Then
                        porcentaje_utilidades = Single.Parse(.txtPorcentaje_utilidades.Text)
                        ' Percentages are rounded to 5 places and shown with 3 to 5 decimals: 25
                        ' becomes "25.000" and 12.345678 becomes "12.34568".
                        dr.PORCENTAJE_UTILIDADES = Format(Redondeo(porcentaje_utilidades, 5), "0.000##")
                    Else
                        porcentaje_utilidades = Single.MinValue
                        ' Clearing a percentage in the dialog stores an empty string, and that
                        ' empty string is the value the check above treats as absent next time.
                        dr.PORCENTAJE_UTILIDADES = String.Empty
                    End If
                    If .txtPorcentaje_diferencial.Text <> "" Then
                        porcentaje_diferencial = Single.Parse(.txtPorcentaje_diferencial.Text)
                        dr.PORCENTAJE_DIFERENCIAL = Format(Redondeo(porcentaje_diferencial, 5), "0.000##")
                    Else
                        porcentaje_diferencial = Single.MinValue
                        dr.PORCENTAJE_DIFERENCIAL = String.Empty
                    End If
                End If
                .Dispose()
            End With
        End If
    End Sub

    Private Sub BorrarPrecioToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarPrecioToolStripButton.Click
        Dim dr As DataSetArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOSRow
        Dim drNueva As DataSetArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOSRow
        Dim codigo As Integer

        If Not dgPrecios.CurrentRow Is Nothing Then
            ' The default button is No; any answer other than No goes ahead.
            If MessageBox.Show("Ha escogido borrar el precio de venta." + vbCrLf + vbCrLf + "Continúa?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.No Then

                'CODIGO DE LA FILA
                codigo = dgPrecios.CurrentRow.Cells(dgcCodigo.Name).Value
                dr = dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS.FindByCODIGO(codigo)

                'CREA NUEVO REGISTRO
                drNueva = dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS.NewTABLA_ITEMS_VENTA_PRECIOSRow()

                'MUEVE DATOS DEL REGISTRO VIEJO AL NUEVO
                drNueva.CODIGO = dr.CODIGO
                drNueva.DESCRIPCION = dr.DESCRIPCION

                'BORRA REGISTRO VIEJO
                dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS.RemoveTABLA_ITEMS_VENTA_PRECIOSRow(dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS.FindByCODIGO(dr.CODIGO))

                'AGREGA REGISTRO NUEVO
                dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS.AddTABLA_ITEMS_VENTA_PRECIOSRow(drNueva)
            End If
        End If
    End Sub

End Class
