' Brings reception imputations into the purchase invoice being edited, keeps an AFIP voucher code
' box and the voucher type combo in step, adds items by the supplier's own item code, and edits
' the invoice's taxes. Procesar_imputaciones_recepcion rebuilds the reception-imputed ITEMS lines
' and the dtImputaciones_recepcion_A link table from the selected reception lines, recomputes
' their amounts, then calls TOTALIZA. The AFIP code box and the combo update each other through
' their LostFocus and SelectedIndexChanged handlers. Item and tax changes go through modal forms
' and share the form-level RENGLON counter and TOTALIZA with the import path.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_compras_facturas_A
    Inherits System.Windows.Forms.Form


    Private Sub Procesar_imputaciones_recepcion(ByVal dtImputaciones_recepcion As DataSetMovimientos_compras_facturas_imputar_recepcion.IMPUTACIONES_RECEPCIONDataTable)

        ' The link table is rebuilt from scratch, and rows of imputation type 3 are deleted below,
        ' so calling this again replaces the earlier import instead of appending to it.
        dtImputaciones_recepcion_A.Rows.Clear()

        'remover en la grilla aquellos items seleccionados por la imputacion que cargo
        For Each RAux_del As DataSetMovimientos_compras_facturas_A.ITEMSRow In dsMovimientos_compras_facturas_A.ITEMS.Select()
            If RAux_del.TIPO_IMPUTACION = 3 Then
                RAux_del.Delete()
            End If
        Next
        ' After Delete the rows stay in the table marked Deleted; accepting here removes them, so
        ' the direct loop over ITEMS further down never reads a deleted row, which would throw. It
        ' also marks every other pending change in ITEMS as accepted.
        dsMovimientos_compras_facturas_A.ITEMS.AcceptChanges()

        For Each dtImputaciones_recepcion_row In dtImputaciones_recepcion
            'SI ya existe el ITEM, que sume cantidad
            Dim drITEMS_eliminar_del As DataSetMovimientos_compras_facturas_A.ITEMSRow = Nothing
            Dim renglon_item As Short
            ' Looks for an existing reception-imputed line with the same code, so several
            ' reception lines for one item are merged into a single invoice line.
            Dim rows() As DataRow = dsMovimientos_compras_facturas_A.ITEMS.Select("CODIGO = '" & dtImputaciones_recepcion_row.CODIGO & "'AND TIPO_IMPUTACION = " & mTiposGeneral.TiposImputacionFacturaCompraENUM.IMPUTACON_RECEPCION)
            If rows.Length > 0 Then
                ' Reuses the first match and its RENGLON; its price stays as it was and only the
                ' quantity grows below.
                drITEMS_eliminar_del = rows(0)
                renglon_item = drITEMS_eliminar_del.RENGLON
            Else
                'Si no existe el item que lo agregue
                RENGLON += 1
                drITEMS_eliminar_del = dsMovimientos_compras_facturas_A.ITEMS.NewITEMSRow
                drITEMS_eliminar_del.TIPO_IMPUTACION = mTiposGeneral.TiposImputacionFacturaCompraENUM.IMPUTACON_RECEPCION
                drITEMS_eliminar_del.TIPO_CONCEPTO = mTiposGeneral.TiposConceptosCompraENUM.ITEM_CON_CODIGO
                ' Only the first character of the concept description is kept for the grid.
                drITEMS_eliminar_del.DESCRIPCION_TIPO_CONCEPTO = Fenix_Datos_GT.oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(drITEMS_eliminar_del.TIPO_CONCEPTO).Substring(0, 1)
                drITEMS_eliminar_del.RENGLON = RENGLON
                drITEMS_eliminar_del.CODIGO = dtImputaciones_recepcion_row.CODIGO
                drITEMS_eliminar_del.DESCRIPCION = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(dtImputaciones_recepcion_row.CODIGO)
                drITEMS_eliminar_del.UNIDAD_MEDIDA = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(dtImputaciones_recepcion_row.CODIGO)
                drITEMS_eliminar_del.UNIDAD_MEDIDA_COMPRA = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA_COMPRA(dtImputaciones_recepcion_row.CODIGO)
                drITEMS_eliminar_del.COEFICIENTE_UNIDAD_MEDIDA = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_COEFICIENTE_UNIDAD_MEDIDA(dtImputaciones_recepcion_row.CODIGO)
                drITEMS_eliminar_del.CODIGO_ITEM_PROVEEDOR = ""
                ' Starts at zero because the quantity is added after both branches, so a new line
                ' ends up with exactly the first imputation's quantity.
                drITEMS_eliminar_del.CANTIDAD = 0
                ' The price comes from the first reception line seen for this code; later lines
                ' with the same code do not change it.
                drITEMS_eliminar_del.PRECIO = dtImputaciones_recepcion_row.PRECIO
                drITEMS_eliminar_del.IMPORTE_GRAVADO = 0
                drITEMS_eliminar_del.IMPORTE_EXENTO = 0
                drITEMS_eliminar_del.IMPORTE_NO_GRAVADO = 0
                drITEMS_eliminar_del.IMPORTE_IVA = 0
                drITEMS_eliminar_del.IMPORTE_IVA_COMPUTABLE = 0
                drITEMS_eliminar_del.TIPO_PORCENTAJE_IVA = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_TIPO_PORCENTAJE_IVA(dtImputaciones_recepcion_row.CODIGO)
                drITEMS_eliminar_del.PORCENTAJE_IVA = Fenix_Datos_GT.oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(drITEMS_eliminar_del.TIPO_PORCENTAJE_IVA)
                dsMovimientos_compras_facturas_A.ITEMS.AddITEMSRow(drITEMS_eliminar_del)
                renglon_item = RENGLON
            End If
            ' Example: reception lines for one code with quantities 2 and 5 give one invoice line
            ' with quantity 7 and two imputation rows.
            drITEMS_eliminar_del.CANTIDAD += dtImputaciones_recepcion_row.CANTIDAD

            'Agregar la imputacion a la tabla de aplicacion
            Dim r As DataSetMovimientos_compras_facturas_A.IMPUTACIONES_RECEPCIONRow = dtImputaciones_recepcion_A.NewIMPUTACIONES_RECEPCIONRow
            ' Both merged imputation rows point to the same invoice line through this RENGLON,
            ' which the recompute loop below uses to find imported lines.
            r.RENGLON = renglon_item
            r.REGISTRO_RECEPCION = dtImputaciones_recepcion_row.REGISTRO_RECEPCION
            r.RENGLON_RECEPCION = dtImputaciones_recepcion_row.RENGLON_RECEPCION
            r.CANTIDAD = dtImputaciones_recepcion_row.CANTIDAD
            r.PRECIO = dtImputaciones_recepcion_row.PRECIO
            dtImputaciones_recepcion_A.AddIMPUTACIONES_RECEPCIONRow(r)
        Next

        ' Only the imported lines are recomputed here. For example, price 12.40 ×
        ' quantity 3 gives a total of 37.20, and at 21% the VAT is 7.812, rounded to 7.81.
        For Each dtITEMS_row As DataSetMovimientos_compras_facturas_A.ITEMSRow In dsMovimientos_compras_facturas_A.ITEMS
            ' Lines added by hand have no imputation row and keep the amounts set by the item
            ' dialog.
            If dtImputaciones_recepcion_A.Select("RENGLON = " & dtITEMS_row.RENGLON).Length = 0 Then Continue For
            dtITEMS_row.IMPORTE_TOTAL = Redondeo(dtITEMS_row.PRECIO * dtITEMS_row.CANTIDAD, 2)
            ' Each branch puts the whole total into exactly one of gravado, exento or no gravado;
            ' PORCENTAJE_IVA_NINGUNO counts as gravado but with zero VAT. For example, an exempt
            ' line with total 37.20 gets IMPORTE_EXENTO 37.20 and IMPORTE_IVA 0.
            Select Case dtITEMS_row.TIPO_PORCENTAJE_IVA
                Case mTiposGeneral.TiposPorcentajeIvaENUM.PORCENTAJE_IVA_21,
                mTiposGeneral.TiposPorcentajeIvaENUM.PORCENTAJE_IVA_10,
                mTiposGeneral.TiposPorcentajeIvaENUM.PORCENTAJE_IVA_27,
                mTiposGeneral.TiposPorcentajeIvaENUM.PORCENTAJE_IVA_5_MONOTRIBUTISTAS
                    dtITEMS_row.IMPORTE_GRAVADO = dtITEMS_row.IMPORTE_TOTAL
                    dtITEMS_row.IMPORTE_EXENTO = 0
                    dtITEMS_row.IMPORTE_NO_GRAVADO = 0
                    dtITEMS_row.IMPORTE_IVA = Redondeo(dtITEMS_row.IMPORTE_GRAVADO * dtITEMS_row.PORCENTAJE_IVA / 100, 2)
                Case mTiposGeneral.TiposPorcentajeIvaENUM.PORCENTAJE_IVA_0_EXENTO
                    dtITEMS_row.IMPORTE_GRAVADO = 0
                    dtITEMS_row.IMPORTE_EXENTO = dtITEMS_row.IMPORTE_TOTAL
                    dtITEMS_row.IMPORTE_NO_GRAVADO = 0
                    dtITEMS_row.IMPORTE_IVA = 0
                Case mTiposGeneral.TiposPorcentajeIvaENUM.PORCENTAJE_IVA_0_NO_GRAVADO
                    dtITEMS_row.IMPORTE_GRAVADO = 0
                    dtITEMS_row.IMPORTE_EXENTO = 0
                    dtITEMS_row.IMPORTE_NO_GRAVADO = dtITEMS_row.IMPORTE_TOTAL
                    dtITEMS_row.IMPORTE_IVA = 0
                Case mTiposGeneral.TiposPorcentajeIvaENUM.PORCENTAJE_IVA_NINGUNO
                    dtITEMS_row.IMPORTE_GRAVADO = dtITEMS_row.IMPORTE_TOTAL
                    dtITEMS_row.IMPORTE_EXENTO = 0
                    dtITEMS_row.IMPORTE_NO_GRAVADO = 0
                    dtITEMS_row.IMPORTE_IVA = 0
            End Select
            ' For imported lines the full VAT is taken as computable.
            dtITEMS_row.IMPORTE_IVA_COMPUTABLE = dtITEMS_row.IMPORTE_IVA
        Next

        ' Called once, after every imported line has its amounts.
        TOTALIZA()

        MessageBox.Show("Se han incluído todos los ítems de los remitos seleccionados." & vbNewLine & vbNewLine &
                        "Al grabar este registro, todos los remitos incluídos serán marcados como facturados.",
                        "ATENCION",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)

        ' Moves focus on to the next control once the message is closed.
        SendKeys.Send("{TAB}")

    End Sub

    Private Sub txtCodigo_regimen_percepcion_iva_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo_regimen_percepcion_iva.GotFocus
        txtCodigo_regimen_percepcion_iva.SelectAll()
    End Sub

    Private Sub cmdBuscarTipoComprobante_Click(sender As Object, e As EventArgs) Handles cmdBuscarTipoComprobante.Click
        ' A result of 0 leaves the combo unchanged and only returns focus to the AFIP code box.
        If oBuscarTiposComprobante.Buscar = 0 Then
            txtTipo_comprobante_afip.Focus()
            Exit Sub
        End If
        ' Setting the combo fires its SelectedIndexChanged handler, which writes the matching AFIP
        ' code back into the box.
        txtTipo_comprobante.SelectedValue = oBuscarTiposComprobante.TIPO
        txtTipo_comprobante_afip.Focus()
    End Sub

    Private Sub txtTipo_comprobante_afip_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_comprobante_afip.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SIN_ESPACIOS)
    End Sub

    Private Sub txtTipo_comprobante_afip_LostFocus(sender As Object, e As EventArgs) Handles txtTipo_comprobante_afip.LostFocus
        ' Text that does not parse as a Short leaves the combo as it was.
        txtTipo_comprobante_afip.Text = txtTipo_comprobante_afip.Text.Trim
        If txtTipo_comprobante_afip.Text <> "" Then
            Dim tipo_afip_aux As Int16 = 0
            If Int16.TryParse(txtTipo_comprobante_afip.Text, tipo_afip_aux) Then
                If oTIPOS_COMPROBANTE.EXISTE_TIPO_AFIP(tipo_afip_aux) = False Then
                    ' Clearing the selection fires SelectedIndexChanged with no value, which
                    ' empties the AFIP code box as well.
                    txtTipo_comprobante.SelectedIndex = -1
                    Exit Sub
                Else
                    ' The combo is driven by the form's own type; its change handler then rewrites
                    ' the box with the stored AFIP code.
                    txtTipo_comprobante.SelectedValue = oTIPOS_COMPROBANTE.SELECT_TIPO(tipo_afip_aux)
                End If
            End If
        End If
    End Sub

    Private Sub txtTipo_comprobante_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtTipo_comprobante.SelectedIndexChanged
        If txtTipo_comprobante.SelectedValue Is Nothing Then
            txtTipo_comprobante_afip.Text = ""
            Exit Sub
        End If
        ' Short.MinValue (-32768) is handled as a type with no AFIP code, which leaves the box
        ' empty.
        If oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(CShort(txtTipo_comprobante.SelectedValue)) <> -32768 Then
            txtTipo_comprobante_afip.Text = oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(CShort(txtTipo_comprobante.SelectedValue)).ToString
        Else
            txtTipo_comprobante_afip.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Filters key presses on the voucher type combo in NORMAL mode.
    ''' </summary>
    Private Sub txtDescripcion_tipo_afip_comprobante_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_comprobante.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NORMAL)
    End Sub

    Private Sub CodigoItemProveedorToolStripButton1_Click(sender As Object, e As EventArgs) Handles CodigoItemProveedorToolStripButton1.Click
        Dim numero_proveedor_aux As Integer
        ' The supplier number is checked for format and then for existence before any dialog
        ' opens.
        If Int32.TryParse(txtNumero_proveedor.Text, numero_proveedor_aux) = False Then
            oMessageBox.MostrarError("Número de proveedor inválido.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > Agregar por código de item de proveedor", "", Nothing)
            Exit Sub
        End If
        If oTABLA_PROVEEDORES.EXISTE(numero_proveedor_aux) = False Then
            oMessageBox.MostrarError("Número de proveedor inexistente.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > Agregar por código de item de proveedor", "", Nothing)
            Exit Sub
        End If
        Dim codigo_item_aux As String
        With frmMovimientos_compras_facturas_item_codigo_proveedor
            .PARAMETRO_NUMERO_PROVEEDOR = numero_proveedor_aux
            .ShowDialog()
            If .CANCELADO = False Then
                ' The supplier's item code typed in the dialog is translated into the internal
                ' item code for this supplier.
                codigo_item_aux = oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.SELECT_CODIGO_POR_PROVEEDOR_Y_CODIGO_ITEM_PROVEEDOR(numero_proveedor_aux, .txtCodigo_item_proveedor.Text)
            Else
                codigo_item_aux = ""
            End If
            ' Disposing the default form instance makes its next use start from a fresh form.
            .Dispose()
        End With
        ' Cancelling leaves the code empty, and an empty code adds nothing.
        If codigo_item_aux <> "" Then
            ' When delivery control is by purchase reception, items can only come in through
            ' reception imputation, so the item is refused after the code was found.
            If PARAMETRO_TIPO_CONTROL_ENTREGA = mTiposGeneral.TiposControlEntregaFacturaCompraENUM.POR_ENTREGA_DE_COMPRAS Then
                oMessageBox.MostrarError("No puede ingresar Items de venta porque el tipo de control de entrega es por Recepción de compra.",
                                         "MOVIMIENTOS > COMPRAS > Comprobantes de compra",
                                         "Ingrese todos los Items por Imputación de recepción.",
                                         Nothing)
                Exit Sub
            End If
            With frmMovimientos_compras_facturas_A_item_venta
                .PARAMETRO_NUMERO_PROVEEDOR = numero_proveedor_aux
                .txtCodigo.Text = codigo_item_aux
                .ShowDialog()
                If .cancelado = False Then
                    Dim RAux_ins As DataSetMovimientos_compras_facturas_A.ITEMSRow = dsMovimientos_compras_facturas_A.ITEMS.NewITEMSRow
                    ' The line number is taken only after the item dialog is confirmed, so a
                    ' cancelled dialog uses no number.
                    RENGLON += 1
                    RAux_ins.RENGLON = RENGLON
                    RAux_ins.TIPO_CONCEPTO = mTiposGeneral.TiposConceptosCompraENUM.ITEM_CON_CODIGO
                    RAux_ins.DESCRIPCION_TIPO_CONCEPTO = Fenix_Datos_GT.oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(RAux_ins.TIPO_CONCEPTO).Substring(0, 1)
                    RAux_ins.CODIGO = .txtCodigo.Text
                    RAux_ins.DESCRIPCION = .txtDescripcion.Text
                    RAux_ins.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                    RAux_ins.UNIDAD_MEDIDA_COMPRA = .txtUnidad_medida_compra.Text
                    ' The coefficient is parsed from the dialog's text box.
                    RAux_ins.COEFICIENTE_UNIDAD_MEDIDA = Decimal.Parse(.txtCoeficiente_unidad_medida.Text)
                    RAux_ins.CODIGO_ITEM_PROVEEDOR = .txtCodigo_item_proveedor.Text
                    RAux_ins.CANTIDAD = .CANTIDAD
                    RAux_ins.PRECIO = .PRECIO
                    RAux_ins.IMPORTE_BONIFICACION = .IMPORTE_BONIFICACION
                    RAux_ins.TIPO_PORCENTAJE_IVA = CByte(.txtTipo_porcentaje_iva.SelectedValue)
                    RAux_ins.PORCENTAJE_IVA = .PORCENTAJE_IVA
                    RAux_ins.IMPORTE_GRAVADO = .IMPORTE_GRAVADO
                    RAux_ins.IMPORTE_EXENTO = .IMPORTE_EXENTO
                    RAux_ins.IMPORTE_NO_GRAVADO = .IMPORTE_NO_GRAVADO
                    RAux_ins.IMPORTE_IVA = .IMPORTE_IVA
                    RAux_ins.IMPORTE_IVA_COMPUTABLE = .IMPORTE_IVA_COMPUTABLE
                    ' The line total takes the dialog's subtotal.
                    RAux_ins.IMPORTE_TOTAL = .IMPORTE_SUBTOTAL
                    ' Marked as not imputed, so the reception lookup, which filters on
                    ' IMPUTACON_RECEPCION, never merges reception quantities into this line.
                    RAux_ins.TIPO_IMPUTACION = mTiposGeneral.TiposImputacionFacturaCompraENUM.SIN_IMPUTACION
                    RAux_ins.CANTIDAD_ANULADO = 0
                    RAux_ins.CANTIDAD_REMITIDO = 0
                    RAux_ins.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
                    dsMovimientos_compras_facturas_A.ITEMS.AddITEMSRow(RAux_ins)
                    ' Moves the grid's current row to the line just added.
                    bsMovimientos_compras_facturas_A.Position = bsMovimientos_compras_facturas_A.Find("RENGLON", RAux_ins.RENGLON)
                    TOTALIZA()
                End If
                .Dispose()
            End With
        End If

    End Sub

    Private Sub dg_GotFocus(sender As Object, e As EventArgs) Handles dg.GotFocus
        dg.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub dg_LostFocus(sender As Object, e As EventArgs) Handles dg.LostFocus
        dg.BorderStyle = BorderStyle.None
    End Sub

    Private Sub dg_KeyDown(sender As Object, e As KeyEventArgs) Handles dg.KeyDown
        If e.Control = False Then
            ' Insert without Ctrl opens the add-item flow; Handled stops the grid from treating
            ' the key itself.
            If e.KeyCode = Keys.Insert Then
                e.Handled = True
                AgregarItemVentaToolStripButton_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub ImpuestosToolStripButton1_Click(sender As Object, e As EventArgs) Handles ImpuestosToolStripButton1.Click

        With frmMovimientos_compras_facturas_tributos
            ' The dialog edits a fresh copy of the tax rows, so cancelling it leaves the form's
            ' tax table exactly as before.
            .PARAMETRO_COMPRAS_FACTURAS_IMPUESTOS = New DataSetMovimientos_compras_facturas_impuestos.COMPRAS_FACTURAS_IMPUESTOSDataTable
            For i = 0 To dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_IMPUESTOS.Count - 1
                .PARAMETRO_COMPRAS_FACTURAS_IMPUESTOS.ImportRow(dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_IMPUESTOS.Rows(i))
            Next i
            .ShowDialog()
            If .CANCELADO = False Then
                ' On confirm the form's table is emptied and refilled from the edited copy, then
                ' totals are recalculated.
                dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_IMPUESTOS.Clear()
                For i = 0 To .PARAMETRO_COMPRAS_FACTURAS_IMPUESTOS.Rows.Count - 1
                    dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_IMPUESTOS.ImportRow(.PARAMETRO_COMPRAS_FACTURAS_IMPUESTOS.Rows(i))
                Next i
                TOTALIZA()
            End If
            .Dispose()
        End With

    End Sub

End Class
