' Handles the events of a purchase-invoice entry form: it formats and filters the number, date and
' amount boxes, and it adds, edits and removes the item lines held in the form's ITEMS table. Item
' lines are entered in modal sub-forms for sale items and for expense concepts. The code shows the
' sub-form, reads its fields only if it was not cancelled, copies them into an ITEMS row, then
' disposes it. New lines are numbered from the shared RENGLON counter, and TOTALIZA runs after
' every change to items or tax amounts. Edits and removals are refused for lines tied to purchase
' orders, to receptions, or to manual cost-center entries.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mTiposComprobante
Imports Fenix_Mensajes_Pantalla
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient

Partial Public Class frmMovimientos_compras_facturas_A
    Inherits System.Windows.Forms.Form

#Region "Controles varios"
    ''' <summary>
    ''' Selects the whole text on entry so the first keystroke replaces the old number instead of
    ''' appending to it.
    ''' </summary>
    Private Sub txtNumero1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero1.GotFocus
        txtNumero1.SelectAll()
    End Sub

    ''' <summary>
    ''' Keystrokes pass through the shared KeyPressed helper in its Numero mode, as the other
    ''' numeric boxes here do.
    ''' </summary>
    Private Sub txtNumero1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, KeyPressedENUM.Numero)
    End Sub

    ''' <summary>
    ''' Pads the first number part to five digits, for example "12" becomes "00012". Empty text or a
    ''' value above 32767 fails Int16.TryParse, and the text is then left as typed.
    ''' </summary>
    Private Sub txtNumero1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero1.LostFocus
        Dim numero As Int16
        If Int16.TryParse(txtNumero1.Text, numero) Then
            txtNumero1.Text = Format(numero, "00000")
        End If
    End Sub

    Private Sub txtNumero2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero2.GotFocus
        txtNumero2.SelectAll()
    End Sub

    Private Sub txtNumero2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, KeyPressedENUM.Numero)
    End Sub

    ''' <summary>
    ''' Pads the second number part to eight digits, for example "345" becomes "00000345". It uses
    ''' Long, so longer inputs still parse, and text that fails to parse stays unchanged.
    ''' </summary>
    Private Sub txtNumero2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero2.LostFocus
        Dim numero As Long
        If Long.TryParse(txtNumero2.Text, numero) Then
            txtNumero2.Text = Format(numero, "00000000")
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole date on entry so typing replaces it.
    ''' </summary>
    Private Sub txtFecha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha.GotFocus
        txtFecha.SelectAll()
    End Sub

    Private Sub txtFecha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha.KeyPress
        KeyPressed(e, KeyPressedENUM.Numero)
    End Sub

    ''' <summary>
    ''' The confirmation defaults to No (Button2), so pressing Enter keeps the form open. Any answer
    ''' other than No sets CANCELADO before closing, and that flag is what marks the close as a
    ''' cancellation.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        If MessageBox.Show("Está seguro que desea cancelar el comprobante?", "ATENCION", _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question, Windows.Forms.MessageBoxDefaultButton.Button2) <> System.Windows.Forms.DialogResult.No Then
            CANCELADO = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Copies the picked date into the text box as dd/MM/yyyy and focuses it. The TAB is then sent
    ''' so focus leaves the box the normal way and the next control gets the cursor.
    ''' </summary>
    Private Sub dtpFecha_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha.CloseUp
        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")
        txtFecha.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Does the same for the accounting date: it writes the pick as dd/MM/yyyy, focuses the box,
    ''' then tabs out of it.
    ''' </summary>
    Private Sub dtpFecha_contable_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha_contable.CloseUp
        txtFecha_contable.Text = Format(dtpFecha_contable.Value, "dd/MM/yyyy")
        txtFecha_contable.Focus()
        SendKeys.Send("{TAB}")
    End Sub

#End Region

#Region "DataGrid"

    ''' <summary>
    ''' The context-menu entries carry no logic of their own; each one forwards to its toolbar
    ''' button handler, so both paths share the same checks.
    ''' </summary>
    Private Sub AgregarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarItemVentaToolStripMenuItem.Click
        AgregarItemVentaToolStripButton_Click(sender, e)
    End Sub

    Private Sub ModificarImporteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarImporteToolStripMenuItem.Click
        ModificarToolStripButton_Click(sender, e)
    End Sub

    Private Sub BorrarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarToolStripMenuItem.Click
        QuitarToolStripButton_Click(sender, e)
    End Sub

#End Region

#Region "Opciones riquierto / registrado"

    ''' <summary>
    ''' When a registered provider is chosen, the number box and the search button are enabled, and
    ''' the number's LostFocus handler is re-run on the current text. When it is cleared, the number
    ''' is blanked and the handler re-runs with empty text before focus moves to the free-typed
    ''' name.
    ''' </summary>
    Private Sub opRegistrado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opProveedor_registrado.CheckedChanged
        If opProveedor_registrado.Checked Then
            txtNumero_proveedor.Enabled = True
            Me.cmdBuscarProveedor.Enabled = True
            txtNumero_proveedor_LostFocus(sender, e)

            txtNumero_proveedor.Focus()
        Else
            txtNumero_proveedor.Enabled = False
            cmdBuscarProveedor.Enabled = False
            txtNumero_proveedor.Text = ""
            txtNumero_proveedor_LostFocus(sender, e)

            txtNombre.Focus()
        End If
    End Sub

#End Region

#Region "Agregar Item de venta"

    ''' <summary>
    ''' Adds a sale-item line. For a registered provider it first checks that the number parses and
    ''' exists; a free-typed provider is passed as 0. The sub-form is opened only after these
    ''' checks.
    ''' </summary>
    Private Sub AgregarItemVentaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarItemVentaToolStripButton.Click
        Dim numero_proveedor As Integer

        If opProveedor_registrado.Checked Then
            If Not Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) Then
                oMessageBox.MostrarError("Número de proveedor inválido.", "MOVIMIENTOS > COMPRAS > COMPROBANTES A > Agregar Item de venta", "Ingrese un número de proveedor válido.", Nothing)
                txtNumero_proveedor.Focus() : Exit Sub
            End If
            ' A number that parses but is not in the providers table is also refused, and focus
            ' goes back to the number box for correction.
            If Not oTABLA_PROVEEDORES.EXISTE(numero_proveedor) Then
                oMessageBox.MostrarError("Número de proveedor inexistente.", "MOVIMIENTOS > COMPRAS > COMPROBANTES A > Agregar Item de venta", "", Nothing)
                txtNumero_proveedor.Focus() : Exit Sub
            End If
        Else
            numero_proveedor = 0
        End If

        ' When delivery control is by reception, sale items must arrive through reception
        ' imputation, so direct entry is blocked here. This test runs after the provider checks,
        ' so a bad provider number is reported first.
        If PARAMETRO_TIPO_CONTROL_ENTREGA = TiposControlEntregaFacturaCompraENUM.PorRecepcion Then
            oMessageBox.MostrarError("No puede ingresar Items de venta porque el tipo de control de entrega es por Recepción de compra.", "MOVIMIENTOS > COMPRAS > Comprobantes de compra", "Ingrese todos los Items por Imputación de recepción.", Nothing)
            Exit Sub
        End If

        ' This is the form's default instance. It is disposed at the end of the handler, so the
        ' next click starts from a fresh instance with empty fields.
        Dim oFormItemsVenta As frmMovimientos_compras_facturas_A_item_venta = frmMovimientos_compras_facturas_A_item_venta
        oFormItemsVenta.PARAMETRO_NUMERO_PROVEEDOR = numero_proveedor
        oFormItemsVenta.ShowDialog()
        ' The sub-form's fields and properties are still readable after ShowDialog returns, and
        ' everything is copied before Dispose.
        If Not oFormItemsVenta.cancelado Then
            Dim oItemsRow As DataSetMovimientos_compras_facturas_A.ITEMSRow = dsMovimientos_compras_facturas_A.ITEMS.NewITEMSRow
            RENGLON += 1
            oItemsRow.RENGLON = RENGLON
            oItemsRow.TIPO_CONCEPTO = 1
            ' Stores only the first character of the concept type's description. Substring(0, 1)
            ' would raise if that description came back empty.
            oItemsRow.DESCRIPCION_TIPO_CONCEPTO = oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(oItemsRow.TIPO_CONCEPTO).Substring(0, 1)
            oItemsRow.CODIGO = oFormItemsVenta.txtCodigo.Text
            oItemsRow.DESCRIPCION = oFormItemsVenta.txtDescripcion.Text
            oItemsRow.UNIDAD_MEDIDA = oFormItemsVenta.txtUnidad_medida.Text
            oItemsRow.UNIDAD_MEDIDA_COMPRA = oFormItemsVenta.txtUnidad_medida_compra.Text
            ' The coefficient converts purchase units to stock units, and Decimal.Parse raises if
            ' the sub-form left non-numeric text.
            oItemsRow.COEFICIENTE_UNIDAD_MEDIDA = Decimal.Parse(oFormItemsVenta.txtCoeficiente_unidad_medida.Text)
            oItemsRow.CODIGO_ITEM_PROVEEDOR = oFormItemsVenta.txtCodigo_item_proveedor.Text
            oItemsRow.CANTIDAD = oFormItemsVenta.CANTIDAD
            oItemsRow.PRECIO = oFormItemsVenta.PRECIO
            oItemsRow.IMPORTE_BONIFICACION = oFormItemsVenta.IMPORTE_BONIFICACION
            oItemsRow.TIPO_PORCENTAJE_IVA = CByte(oFormItemsVenta.txtTipo_porcentaje_iva.SelectedValue)
            oItemsRow.PORCENTAJE_IVA = oFormItemsVenta.PORCENTAJE_IVA
            oItemsRow.IMPORTE_GRAVADO = oFormItemsVenta.IMPORTE_GRAVADO
            oItemsRow.IMPORTE_EXENTO = oFormItemsVenta.IMPORTE_EXENTO
            oItemsRow.IMPORTE_NO_GRAVADO = oFormItemsVenta.IMPORTE_NO_GRAVADO
            oItemsRow.IMPORTE_IVA = oFormItemsVenta.IMPORTE_IVA
            oItemsRow.IMPORTE_IVA_COMPUTABLE = oFormItemsVenta.IMPORTE_IVA_COMPUTABLE
            ' The line total takes the sub-form's IMPORTE_SUBTOTAL.
            oItemsRow.IMPORTE_TOTAL = oFormItemsVenta.IMPORTE_SUBTOTAL
            ' Imputation type 1 is neither 2 nor 3, the two types that the edit and remove
            ' handlers refuse, so this line stays editable and removable.
            oItemsRow.TIPO_IMPUTACION = 1
            oItemsRow.CANTIDAD_ANULADO = 0
            oItemsRow.CANTIDAD_REMITIDO = 0
            oItemsRow.TIPO_ITEM_STOCK = oFormItemsVenta.TIPO_ITEM_STOCK
            dsMovimientos_compras_facturas_A.ITEMS.AddITEMSRow(oItemsRow)
            ' Moves the binding source to the new row by its RENGLON, so the grid highlights the
            ' line just added.
            bsMovimientos_compras_facturas_A.Position = bsMovimientos_compras_facturas_A.Find("RENGLON", oItemsRow.RENGLON)
            TOTALIZA()
        End If
        oFormItemsVenta.Dispose() : oFormItemsVenta = Nothing
    End Sub

#End Region

#Region "Modificar ítem"

    ''' <summary>
    ''' Edits the selected line after a chain of guards. The guards reject no selection,
    ''' purchase-order lines, lines imputed to receptions, and lines with manual cost-center
    ''' entries. A line with an empty code is silently ignored.
    ''' </summary>
    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click
        Dim numero_renglon As Int16, oItemRow As DataSetMovimientos_compras_facturas_A.ITEMSRow
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un renglón.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        End If

        ' The line is found by the RENGLON value read from the grid cell, not by the grid
        ' position, so sorting the grid does not pick the wrong row.
        numero_renglon = CShort(dg.CurrentRow.Cells(dgcRenglon.Name).Value)
        oItemRow = dsMovimientos_compras_facturas_A.ITEMS.FindByRENGLON(numero_renglon)

        If oItemRow.TIPO_IMPUTACION = 2 Then
            oMessageBox.MostrarError("No se admite la modificación directa de un concepto de gasto de órdenes de compra.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > Modificar ítem de gasto.", "", Nothing)
            Exit Sub
        End If

        ' Any row in the reception-imputation table with this RENGLON blocks the edit. Such lines
        ' are changed only through the reception imputation button.
        If dtImputaciones_recepcion_A.Select("RENGLON = " & dg.CurrentRow.Cells(dgcRenglon.Name).Value.ToString).Count > 0 Then
            oMessageBox.MostrarError("No puede modificar un Item que imputa comprobante de recepción. Modifique a traves del botón Imputar recepción.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > Modificar", "", Nothing)
            Exit Sub
        End If


        ' The cost-center lookup runs only when the row has a cost-entry register; a null register
        ' skips it.
        If Not oItemRow.IsREGISTRO_ASIENTOS_COSTOS_CONCEPTOSNull AndAlso oASIENTOS_COSTOS_DESTINOS.EXISTE_TIPO_MOVIMIENTO_MANUAL(P_NUMERO_LOCAL, oItemRow.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS) Then
            oMessageBox.MostrarError("Se hallaron imputaciones por centros de costo.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > Modificar concepto de gasto", "Si aún desea realizar esta operación antes deberá eliminar los registros por centro de costo vinculados.", Nothing)
            Exit Sub
        End If

        If oItemRow.CODIGO = "" Then Exit Sub
        ' Each concept type opens its own sub-form, pre-filled from the row. A type that matches
        ' neither case does nothing.
        Select Case oItemRow.TIPO_CONCEPTO
            Case TiposConceptoCompraENUM.ITEM_DE_VENTA
                Dim oFormItemsVenta As frmMovimientos_compras_facturas_A_item_venta = frmMovimientos_compras_facturas_A_item_venta
                oFormItemsVenta.txtCodigo.Text = oItemRow.CODIGO
                oFormItemsVenta.txtDescripcion.Text = oItemRow.DESCRIPCION
                oFormItemsVenta.txtUnidad_medida_compra.Text = oItemRow.UNIDAD_MEDIDA_COMPRA
                oFormItemsVenta.txtUnidad_medida.Text = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(oItemRow.CODIGO, Nothing)
                oFormItemsVenta.txtCoeficiente_unidad_medida.Text = oItemRow.COEFICIENTE_UNIDAD_MEDIDA.ToString
                oFormItemsVenta.txtCodigo_item_proveedor.Text = oItemRow.CODIGO_ITEM_PROVEEDOR
                ' Shows the quantity in stock units as quantity times coefficient. For example, 3
                ' boxes with a coefficient of 12 show 36.
                oFormItemsVenta.txtCantidad_ingresada_stock.Text = CStr(oItemRow.CANTIDAD * oItemRow.COEFICIENTE_UNIDAD_MEDIDA)
                oFormItemsVenta.txtCantidad.Text = oItemRow.CANTIDAD.ToString
                oFormItemsVenta.txtPrecio.Text = Format(oItemRow.PRECIO, "###,###,##0.0000")
                oFormItemsVenta.txtImporte_bonificacion.Text = Format(oItemRow.IMPORTE_BONIFICACION, "###,###,##0.00")
                ' Recovers the bonus percentage as bonus over price times 100. For example, a
                ' price of 200 with a bonus of 30 gives 15.00, and a zero price gives 0 instead of
                ' dividing by zero.
                oFormItemsVenta.txtPorcentaje_bonificacion.Text = Format(If(oItemRow.PRECIO = 0D, 0D, (oItemRow.IMPORTE_BONIFICACION / oItemRow.PRECIO) * 100), "###,###,##0.00")
                oFormItemsVenta.txtTipo_porcentaje_iva.SelectedValue = oItemRow.TIPO_PORCENTAJE_IVA
                oFormItemsVenta.txtImporte_iva.Text = Format(oItemRow.IMPORTE_IVA, "###,###,##0.00")
                oFormItemsVenta.txtImporte_iva_computable.Text = Format(oItemRow.IMPORTE_IVA_COMPUTABLE, "###,###,##0.00")
                oFormItemsVenta.txtImporte_neto.Text = Format(oItemRow.IMPORTE_TOTAL, "###,###,##0.00")
                ' The code box is disabled so an edit can change amounts but not which item the
                ' line refers to.
                oFormItemsVenta.txtCodigo.Enabled = False
                oFormItemsVenta.ShowDialog()
                If Not oFormItemsVenta.cancelado Then
                    oItemRow.CODIGO = oFormItemsVenta.txtCodigo.Text
                    oItemRow.DESCRIPCION = oFormItemsVenta.txtDescripcion.Text
                    oItemRow.UNIDAD_MEDIDA = oFormItemsVenta.txtUnidad_medida.Text
                    oItemRow.UNIDAD_MEDIDA_COMPRA = oFormItemsVenta.txtUnidad_medida_compra.Text
                    ' The coefficient is recomputed from the two edited quantities. For example,
                    ' 36 stock units over 3 purchased gives 12; a quantity of zero would make this
                    ' division raise.
                    oItemRow.COEFICIENTE_UNIDAD_MEDIDA = Decimal.Parse(oFormItemsVenta.txtCantidad_ingresada_stock.Text) / Decimal.Parse(oFormItemsVenta.txtCantidad.Text)
                    oItemRow.CODIGO_ITEM_PROVEEDOR = oFormItemsVenta.txtCodigo_item_proveedor.Text
                    oItemRow.CANTIDAD = oFormItemsVenta.CANTIDAD
                    oItemRow.PRECIO = oFormItemsVenta.PRECIO
                    oItemRow.IMPORTE_BONIFICACION = oFormItemsVenta.IMPORTE_BONIFICACION
                    oItemRow.TIPO_PORCENTAJE_IVA = CByte(oFormItemsVenta.txtTipo_porcentaje_iva.SelectedValue)
                    oItemRow.PORCENTAJE_IVA = oFormItemsVenta.PORCENTAJE_IVA
                    oItemRow.IMPORTE_GRAVADO = oFormItemsVenta.IMPORTE_GRAVADO
                    oItemRow.IMPORTE_EXENTO = oFormItemsVenta.IMPORTE_EXENTO
                    oItemRow.IMPORTE_NO_GRAVADO = oFormItemsVenta.IMPORTE_NO_GRAVADO
                    oItemRow.IMPORTE_IVA = oFormItemsVenta.IMPORTE_IVA
                    oItemRow.IMPORTE_IVA_COMPUTABLE = oFormItemsVenta.IMPORTE_IVA_COMPUTABLE
                    oItemRow.IMPORTE_TOTAL = oFormItemsVenta.IMPORTE_SUBTOTAL
                    oItemRow.TIPO_ITEM_STOCK = oFormItemsVenta.TIPO_ITEM_STOCK
                    TOTALIZA()
                End If
                oFormItemsVenta.Dispose() : oFormItemsVenta = Nothing
            ' Expense lines use one unit for both unit columns. They have a fixed coefficient of
            ' 1, no bonus and no stock item type, the same values the add-expense handler writes.
            Case TiposConceptoCompraENUM.CONCEPTO_DE_GASTO
                Dim oFormItemsGasto As frmMovimientos_compras_facturas_A_item_gasto = frmMovimientos_compras_facturas_A_item_gasto
                oFormItemsGasto.txtCodigo.Text = oItemRow.CODIGO
                oFormItemsGasto.txtDescripcion.Text = oItemRow.DESCRIPCION
                oFormItemsGasto.txtUnidad_medida.Text = oItemRow.UNIDAD_MEDIDA_COMPRA
                oFormItemsGasto.txtCantidad.Text = Format(oItemRow.CANTIDAD, FORMATO_CANTIDAD)
                ' Shows at least two and up to six decimals, so 12.5 appears as 12.50 and 1.234567
                ' keeps all six digits.
                oFormItemsGasto.txtPrecio.Text = Format(oItemRow.PRECIO, "#,###,###,##0.00####")
                oFormItemsGasto.txtTipo_porcentaje_iva.SelectedValue = oItemRow.TIPO_PORCENTAJE_IVA
                oFormItemsGasto.txtImporte_iva.Text = Format(oItemRow.IMPORTE_IVA, "###,###,##0.00")
                oFormItemsGasto.txtImporte_iva_computable.Text = Format(oItemRow.IMPORTE_IVA_COMPUTABLE, "###,###,##0.00")
                oFormItemsGasto.txtImporte_neto.Text = Format(oItemRow.IMPORTE_TOTAL, "###,###,##0.00")
                oFormItemsGasto.ShowDialog()
                If Not oFormItemsGasto.CANCELADO Then
                    oItemRow.CODIGO = oFormItemsGasto.txtCodigo.Text
                    oItemRow.DESCRIPCION = oFormItemsGasto.txtDescripcion.Text
                    oItemRow.UNIDAD_MEDIDA = oFormItemsGasto.txtUnidad_medida.Text
                    oItemRow.UNIDAD_MEDIDA_COMPRA = oFormItemsGasto.txtUnidad_medida.Text
                    oItemRow.COEFICIENTE_UNIDAD_MEDIDA = 1
                    oItemRow.CANTIDAD = oFormItemsGasto.CANTIDAD
                    oItemRow.PRECIO = oFormItemsGasto.PRECIO
                    oItemRow.IMPORTE_BONIFICACION = 0
                    oItemRow.TIPO_PORCENTAJE_IVA = CByte(oFormItemsGasto.txtTipo_porcentaje_iva.SelectedValue)
                    oItemRow.PORCENTAJE_IVA = oFormItemsGasto.PORCENTAJE_IVA
                    oItemRow.IMPORTE_GRAVADO = oFormItemsGasto.IMPORTE_GRAVADO
                    oItemRow.IMPORTE_EXENTO = oFormItemsGasto.IMPORTE_EXENTO
                    oItemRow.IMPORTE_NO_GRAVADO = oFormItemsGasto.IMPORTE_NO_GRAVADO
                    oItemRow.IMPORTE_IVA = oFormItemsGasto.IMPORTE_IVA
                    oItemRow.IMPORTE_IVA_COMPUTABLE = oFormItemsGasto.IMPORTE_IVA_COMPUTABLE
                    oItemRow.IMPORTE_TOTAL = oFormItemsGasto.IMPORTE_SUBTOTAL
                    oItemRow.TIPO_ITEM_STOCK = ""
                    TOTALIZA()
                End If
                oFormItemsGasto.Dispose() : oFormItemsGasto = Nothing
        End Select
    End Sub

#End Region

#Region "Quitar ítem"

    ''' <summary>
    ''' Removes the selected line unless it belongs to a purchase order (type 2) or a reception
    ''' (type 3), or has manual cost-center entries. The three tests run in that order, and the
    ''' first one that applies decides the message.
    ''' </summary>
    Private Sub QuitarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarToolStripButton.Click
        If Not dg.CurrentRow Is Nothing Then
            Dim oItemRow As DataSetMovimientos_compras_facturas_A.ITEMSRow = dsMovimientos_compras_facturas_A.ITEMS.FindByRENGLON(CShort(dg.CurrentRow.Cells(dgcRenglon.Name).Value))
            If oItemRow.TIPO_IMPUTACION = 2 Then
                oMessageBox.MostrarError("No se puede hacer una eliminación directa de un item de órden de compra.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > Quitar", "Si desea eliminar el renglón se sugiere hacerlo cliqueando en Ordenes de compra.", Nothing) : Exit Sub
            ElseIf oItemRow.TIPO_IMPUTACION = 3 Then
                oMessageBox.MostrarError("No se puede hacer una eliminación directa de un item de recepción.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > Quitar", "Si desea eliminar el renglón se sugiere hacerlo cliqueando en Ordenes de compra.", Nothing) : Exit Sub
            ElseIf Not oItemRow.IsREGISTRO_ASIENTOS_COSTOS_CONCEPTOSNull AndAlso oASIENTOS_COSTOS_DESTINOS.EXISTE_TIPO_MOVIMIENTO_MANUAL(P_NUMERO_LOCAL, oItemRow.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS) Then
                oMessageBox.MostrarError("Se hallaron imputaciones por centro de costos.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > Quitar concepto de gasto", "Si aún desea realizar esta operación antes deberá eliminar los asientos de costo vinculados existentes.", Nothing) : Exit Sub
            End If

            ' Removing the grid row deletes the bound ITEMS row through the binding, so TOTALIZA
            ' then sums without it. Its RENGLON number is not reused.
            dg.Rows.Remove(dg.CurrentRow)
            TOTALIZA()
        End If
    End Sub

#End Region

#Region "Agregar concepto de gasto"

    ''' <summary>
    ''' Filters the keystrokes of the voucher-type box through KeyPressed in its Letra mode.
    ''' </summary>
    Private Sub txtTipo_comprobante_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.Letra)
    End Sub

    ''' <summary>
    ''' Adds an expense-concept line. It validates the provider like the sale-item path, but has no
    ''' delivery-control check, so expenses can be entered even when control is by reception.
    ''' </summary>
    Private Sub AgregarItemGastosToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarItemGastosToolStripButton1.Click
        Dim numero_proveedor As Integer

        If opProveedor_registrado.Checked Then
            If Not Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) Then
                oMessageBox.MostrarError("Número de proveedor inválido.", "MOVIMIENTOS > COMPRAS > COMPROBANTES A > Agregar concepto de gasto", "Ingrese un número de proveedor válido.", Nothing) : Exit Sub
            End If
            If Not oTABLA_PROVEEDORES.EXISTE(numero_proveedor) Then
                oMessageBox.MostrarError("Número de proveedor inexistente.", "MOVIMIENTOS > COMPRAS > COMPROBANTES A > Agregar concepto de gasto", "", Nothing) : txtNumero_proveedor.Focus() : Exit Sub
            End If
        Else
            numero_proveedor = 0
        End If

        Dim oFormItemsGasto As frmMovimientos_compras_facturas_A_item_gasto = frmMovimientos_compras_facturas_A_item_gasto
        oFormItemsGasto.PARAMETRO_NUMERO_PROVEEDOR = numero_proveedor
        oFormItemsGasto.ShowDialog()
        If Not oFormItemsGasto.CANCELADO Then
            Dim oItemsRow As DataSetMovimientos_compras_facturas_A.ITEMSRow = dsMovimientos_compras_facturas_A.ITEMS.NewITEMSRow
            RENGLON += 1 : oItemsRow.RENGLON = RENGLON
            ' Concept type 2 with imputation type 1 marks a directly entered expense line, which
            ' the edit handler routes to the expense sub-form.
            oItemsRow.TIPO_CONCEPTO = 2
            oItemsRow.DESCRIPCION_TIPO_CONCEPTO = oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(oItemsRow.TIPO_CONCEPTO).Substring(0, 1)
            oItemsRow.CODIGO = oFormItemsGasto.txtCodigo.Text
            oItemsRow.DESCRIPCION = oFormItemsGasto.txtDescripcion.Text
            ' The single unit fills both unit columns and the coefficient is 1, so the quantity in
            ' stock units equals the purchased quantity.
            oItemsRow.UNIDAD_MEDIDA = oFormItemsGasto.txtUnidad_medida.Text
            oItemsRow.UNIDAD_MEDIDA_COMPRA = oFormItemsGasto.txtUnidad_medida.Text
            oItemsRow.COEFICIENTE_UNIDAD_MEDIDA = 1
            oItemsRow.CANTIDAD = oFormItemsGasto.CANTIDAD
            oItemsRow.PRECIO = oFormItemsGasto.PRECIO
            oItemsRow.IMPORTE_BONIFICACION = 0
            oItemsRow.TIPO_PORCENTAJE_IVA = CByte(oFormItemsGasto.txtTipo_porcentaje_iva.SelectedValue)
            oItemsRow.PORCENTAJE_IVA = oFormItemsGasto.PORCENTAJE_IVA
            oItemsRow.IMPORTE_GRAVADO = oFormItemsGasto.IMPORTE_GRAVADO
            oItemsRow.IMPORTE_EXENTO = oFormItemsGasto.IMPORTE_EXENTO
            oItemsRow.IMPORTE_NO_GRAVADO = oFormItemsGasto.IMPORTE_NO_GRAVADO
            oItemsRow.IMPORTE_IVA = oFormItemsGasto.IMPORTE_IVA
            oItemsRow.IMPORTE_IVA_COMPUTABLE = oFormItemsGasto.IMPORTE_IVA_COMPUTABLE
            oItemsRow.IMPORTE_TOTAL = oFormItemsGasto.IMPORTE_SUBTOTAL
            oItemsRow.TIPO_IMPUTACION = 1
            oItemsRow.CANTIDAD_ANULADO = 0
            oItemsRow.CANTIDAD_REMITIDO = 0
            oItemsRow.TIPO_ITEM_STOCK = ""
            ' Adds the row to the ITEMS table, then positions the grid on it, as the sale-item
            ' path does.
            dsMovimientos_compras_facturas_A.ITEMS.Rows.Add(oItemsRow)
            bsMovimientos_compras_facturas_A.Position = bsMovimientos_compras_facturas_A.Find("RENGLON", oItemsRow.RENGLON)
            TOTALIZA()
        End If
        oFormItemsGasto.Dispose() : oFormItemsGasto = Nothing
    End Sub

    Private Sub AgregarConceptoGastoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarConceptoGastoToolStripMenuItem1.Click
        AgregarItemGastosToolStripButton1_Click(sender, e)
    End Sub

#End Region

#Region "Percepciones e impuestos"

    ''' <summary>
    ''' This handler and the two below it act on the internal-taxes box despite their names.
    ''' </summary>
    Private Sub txtImporte_no_gravado_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_impuestos_internos.GotFocus
        txtImporte_impuestos_internos.SelectAll()
    End Sub

    Private Sub txtImporte_percepcion_nacional_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_percepcion_nacional.GotFocus
        txtImporte_percepcion_nacional.SelectAll()
    End Sub

    Private Sub txtImporte_no_gravado_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_impuestos_internos.KeyPress
        KeyPressed(e, KeyPressedENUM.Pesos)
    End Sub

    Private Sub txtImporte_percepcion_nacional_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_percepcion_nacional.KeyPress
        KeyPressed(e, KeyPressedENUM.Pesos)
    End Sub

    Private Sub txtImporte_percepcion_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.Pesos)
    End Sub

    Private Sub txtImporte_pago_a_cuenta_iva_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_pago_a_cuenta_iva.GotFocus
        txtImporte_pago_a_cuenta_iva.SelectAll()
    End Sub

    ''' <summary>
    ''' Reformats the amount with thousands separators and two decimals, using the current culture.
    ''' For example, with a dot decimal separator, "1234.5" becomes "1,234.50". Totals are
    ''' recomputed only when the text parses, so empty or invalid text leaves both the text and the
    ''' totals unchanged.
    ''' </summary>
    Private Sub txtImporte_no_gravado_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_impuestos_internos.LostFocus
        Dim Importe As Decimal

        If Decimal.TryParse(txtImporte_impuestos_internos.Text, Importe) Then
            txtImporte_impuestos_internos.Text = Format(Importe, "###,###,##0.00")
            TOTALIZA()
        End If
    End Sub

    Private Sub txtImporte_pago_a_cuenta_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_pago_a_cuenta_iva.KeyPress
        KeyPressed(e, KeyPressedENUM.Pesos)
    End Sub

    ''' <summary>
    ''' Handles the payment-on-account amount the same way: it reformats valid input to two
    ''' decimals, then recomputes the totals.
    ''' </summary>
    Private Sub txtImporte_pago_a_cuenta_iva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_pago_a_cuenta_iva.LostFocus
        Dim Importe As Decimal

        If Decimal.TryParse(txtImporte_pago_a_cuenta_iva.Text, Importe) Then
            txtImporte_pago_a_cuenta_iva.Text = Format(Importe, "###,###,##0.00")
            TOTALIZA()
        End If
    End Sub

    ''' <summary>
    ''' Reformats the national perception amount to two decimals and recalculates totals only when
    ''' the text parses.
    ''' </summary>
    Private Sub txtImporte_percepcion_nacional_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_percepcion_nacional.LostFocus
        Dim Importe As Decimal

        If Decimal.TryParse(txtImporte_percepcion_nacional.Text, Importe) Then
            txtImporte_percepcion_nacional.Text = Format(Importe, "###,###,##0.00")
            TOTALIZA()
        End If
    End Sub

    ''' <summary>
    ''' Reformats the gross-income perception amount and recalculates totals, following the same
    ''' parse-then-TOTALIZA pattern.
    ''' </summary>
    Private Sub txtImporte_percepcion_iibb_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Importe As Decimal

        If Decimal.TryParse(txtImporte_percepcion_iibb.Text, Importe) Then
            txtImporte_percepcion_iibb.Text = Format(Importe, "###,###,##0.00")
            TOTALIZA()
        End If
    End Sub

    ''' <summary>
    ''' Reformats the VAT perception amount and recalculates totals, again only when the text
    ''' parses.
    ''' </summary>
    Private Sub txtImporte_percepcion_iva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Importe As Decimal

        If Decimal.TryParse(txtImporte_percepcion_iva.Text, Importe) Then
            txtImporte_percepcion_iva.Text = Format(Importe, "###,###,##0.00")
            TOTALIZA()
        End If
    End Sub

    ''' <summary>
    ''' Reformats the municipal perception amount and recalculates totals on valid input.
    ''' </summary>
    Private Sub txtImporte_percepcion_municipal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Importe As Decimal

        If Decimal.TryParse(txtImporte_percepcion_municipal.Text, Importe) Then
            txtImporte_percepcion_municipal.Text = Format(Importe, "###,###,##0.00")
            TOTALIZA()
        End If
    End Sub

#End Region

#Region "Importaciones"

    Private Sub txtCodigo_destinacion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_destinacion.GotFocus
        txtCodigo_destinacion.SelectAll()
    End Sub

    Private Sub txtCodigo_destinacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_destinacion.KeyPress
        KeyPressed(e, KeyPressedENUM.Codigo)
    End Sub

    ''' <summary>
    ''' Selects only the first two characters, the day part of dd/MM/yyyy, so typing overwrites the
    ''' day and leaves month and year in place.
    ''' </summary>
    Private Sub txtFecha_contable_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_contable.GotFocus
        txtFecha_contable.SelectionStart = 0
        txtFecha_contable.SelectionLength = 2
    End Sub

    Private Sub txtFecha_contable_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_contable.KeyPress
        KeyPressed(e, KeyPressedENUM.Numero)
    End Sub

    ''' <summary>
    ''' Customs type, jurisdiction and the other code boxes differ only in the KeyPressed mode they
    ''' pass: Letra, Codigo or Numero.
    ''' </summary>
    Private Sub txtTipo_aduana_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_aduana.KeyPress
        KeyPressed(e, KeyPressedENUM.Letra)
    End Sub

    Private Sub txtNumero_despacho_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_despacho.GotFocus
        txtNumero_despacho.SelectAll()
    End Sub

    Private Sub txtNumero_despacho_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_despacho.KeyPress
        KeyPressed(e, KeyPressedENUM.Codigo)
    End Sub

#End Region

#Region "Jurisdiccion IIBB"


    Private Sub txtCodigo_jurisdiccion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_jurisdiccion.KeyPress
        KeyPressed(e, KeyPressedENUM.Letra)
    End Sub

    Private Sub txtNumero_insciibb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_insciibb.GotFocus
        txtNumero_insciibb.SelectAll()
    End Sub

    Private Sub txtNumero_insciibb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_insciibb.KeyPress
        KeyPressed(e, KeyPressedENUM.Codigo)
    End Sub

#End Region

#Region "Regimen de percepcion IVA"


    Private Sub txtCodigo_regimen_percepcion_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_regimen_percepcion_iva.KeyPress
        KeyPressed(e, KeyPressedENUM.Numero)
    End Sub

#End Region

#Region "Nuevo proveedor"

    ''' <summary>
    ''' Opens the provider-save form. If it was not cancelled, the form switches to a registered
    ''' provider, which fires the option handler, and loads the new number. It then focuses the
    ''' number box and sends TAB, so leaving the box runs its own handling on the new number.
    ''' </summary>
    Private Sub cmdNuevo_proveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo_proveedor.Click
        Dim oFrm As frmArchivos_proveedores_grabar

        oFrm = frmArchivos_proveedores_grabar
        oFrm.ShowDialog()
        If Not oFrm.CANCELADO Then
            opProveedor_registrado.Checked = True
            txtNumero_proveedor.Text = oFrm.txtNumero.Text
            txtNumero_proveedor.Focus()
            SendKeys.Send("{TAB}")
        End If
        oFrm.Dispose() : oFrm = Nothing

    End Sub

#End Region

End Class
