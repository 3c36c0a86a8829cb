' Manages the item grid, the voucher type, the tax dialog, the currency and the price list of a
' manual type B sales invoice form. Adding and modifying items both open the items_final dialog
' loaded with customer, IVA condition and price list data, copy the dialog's fields into a row of
' dtITEMS when it is accepted, and then call TOTALIZA to recompute totals. Removing a row first
' checks remito imputations in both directions. The form fields PARAMETRO_CODIGO_LISTA_PRECIOS and
' renglon carry state between calls, and the AFIP type box and the voucher type combo keep each
' other in sync.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.Module2
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_ventas_facturas_manual_B
    Inherits System.Windows.Forms.Form

    'CONTADOR RENGLON DE ITEMS

    Private Sub AgregarItemVentaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarItemVentaToolStripButton.Click
        'NUMERO DE CLIENTE...
        Dim NUMERO_CLIENTE As Integer

        ' A registered customer must have a numeric number that exists in the customer table;
        ' otherwise the customer number sent to the dialog is 0.
        If opCliente_registrado.Checked = True Then
            If Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE) = False Then
                MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) = False Then
                MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            NUMERO_CLIENTE = 0
        End If

        'TIPO COMPROBANTE
        If txtTipo_comprobante.SelectedValue Is Nothing = True Then
            ' A voucher type is required here because the dialog's letter is derived from it
            ' further down.
            oMessageBox.MostrarError("Indique el tipo de comprobante.", "MOVIMIENTOS > VENTAS > COMPROBANTE MANUAL B", "", Nothing)
            Exit Sub
        End If

        'lista precios
        If PARAMETRO_CODIGO_LISTA_PRECIOS = 0 Then

            ' When no price list has been chosen yet, the search opens on the first add; a result
            ' of 0 means nothing was picked, so the add is abandoned. The chosen code stays in the
            ' form field, so later adds do not ask again.
            PARAMETRO_CODIGO_LISTA_PRECIOS = oBuscar_listas_precio.Buscar(Integer.MinValue)
            If PARAMETRO_CODIGO_LISTA_PRECIOS = 0 Then Exit Sub

            txtCodigoListaPreciosToolStripStatusLabel6.Text = PARAMETRO_CODIGO_LISTA_PRECIOS.ToString
        End If

        ' The dialog is used through its default instance: parameters are set before ShowDialog,
        ' and disposing it at the end makes the next use start from a fresh form.
        With frmMovimientos_ventas_facturas_items_final
            .PARAMETRO_NUEVO = True
            .PARAMETRO_TIPO_FORMA_EMISION = Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM.Manual_terminal
            .PARAMETRO_NUMERO_CLIENTE = NUMERO_CLIENTE
            .PARAMETRO_REGISTRO_PERFIL_VENTA = Integer.MinValue
            .PARAMETRO_TIPO_CONDICION_IVA = CType(txtTipo_condicion_iva.SelectedValue, Byte)
            .PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019 = Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019.No_beneficiario
            ' The letter comes from the selected voucher type, so changing the type before an add
            ' changes the letter the dialog works with.
            .PARAMETRO_LETRA = oTIPOS_COMPROBANTE.SELECT_LETRA(CShort(txtTipo_comprobante.SelectedValue))
            .PARAMETRO_CODIGO_LISTA_PRECIOS = PARAMETRO_CODIGO_LISTA_PRECIOS
            .ShowDialog()
            If .CANCELADO = False Then
                ' The form-level counter advances only on acceptance and is never decremented, so
                ' row numbers are not reused: with rows 1, 2 and 3, removing 2 and adding again
                ' gives row 4.
                renglon += 1

                'agrego renglon al item
                Dim row As DataSetMovimientos_ventas_facturas_manual_B.ITEMSRow = Me.dtITEMS.NewITEMSRow
                row.RENGLON = renglon
                row.CODIGO = .txtCodigo.Text
                row.DESCRIPCION = .txtDescripcion.Text
                ' These Parse calls assume the dialog leaves its text boxes holding valid numbers;
                ' any other text throws here.
                row.TIPO_UNIDAD_MEDIDA = Short.Parse(.txtTipo_unidad_medida.Text)
                row.UNIDAD_MEDIDA = .txtUnidad_medida.Text

                row.TIPO_PORCENTAJE_IVA = Byte.Parse(.txtTipo_porcentaje_iva.Text)
                row.PORCENTAJE_IVA = Decimal.Parse(.txtPorcentaje_iva.Text)
                ' Tax values are read from the sales item table by code, not from the dialog, so
                ' they reflect the stored item data.
                row.PORCENTAJE_IMPUESTO_INTERNO = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(.txtCodigo.Text)
                row.IMPUESTO_INTERNO_FIJO = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(.txtCodigo.Text)
                row.IMPUESTO_ICLYGN = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(.txtCodigo.Text)
                row.IMPUESTO_TH = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(.txtCodigo.Text)

                row.CANTIDAD = Decimal.Parse(.txtCantidad.Text)
                row.PRECIO_NETO = .PRECIO_NETO
                row.PRECIO = Decimal.Parse(.txtPrecio_final.Text)
                row.PORCENTAJE_BONIFICACION = Decimal.Parse(.txtPorcentaje_bonificacion.Text)
                row.IMPORTE_BONIFICACION = Decimal.Parse(.txtImporte_bonificacion.Text)
                ' New rows start with nothing remitted, no lot number, and the price list that is
                ' current at the moment of the add.
                row.CANTIDAD_REMITIDO = Decimal.Zero
                row.NUMERO_LOTE = ""
                row.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
                row.CODIGO_LISTA_PRECIOS = PARAMETRO_CODIGO_LISTA_PRECIOS

                Me.dtITEMS.AddITEMSRow(row)

                ' Moves the binding source onto the new row, so the grid selects what was just
                ' added.
                Me.bsITEMS.Position = Me.bsITEMS.Find("RENGLON", Me.renglon)

                TOTALIZA()


            End If

            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Editing needs a selected grid row. The row is located by its RENGLON key, and the dialog is
    ''' filled from the stored values.
    ''' </summary>
    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click
        If dg.CurrentRow Is Nothing = True Then
            MessageBox.Show("Seleccione un renglón.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' This local renglon shadows the form's counter; it holds the selected row's number and is
        ' used only as a lookup key.
        Dim renglon As Short = dg.CurrentRow.Cells(dgcRenglon.Name).Value
        Dim oITEM As DataSetMovimientos_ventas_facturas_manual_B.ITEMSRow = dtITEMS.FindByRENGLON(renglon)

        'NUMERO DE CLIENTE...
        Dim NUMERO_CLIENTE As Integer

        If opCliente_registrado.Checked = True Then
            If Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE) = False Then
                MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) = False Then
                MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            NUMERO_CLIENTE = 0
        End If

        With frmMovimientos_ventas_facturas_items_final
            .PARAMETRO_NUEVO = False

            ' The row's remitted quantity is passed to the dialog together with the same customer,
            ' price list and IVA data used when adding.
            .PARAMETRO_CANTIDAD_REMITIDO = oITEM.CANTIDAD_REMITIDO
            .PARAMETRO_TIPO_FORMA_EMISION = Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM.Manual_terminal
            .PARAMETRO_NUMERO_CLIENTE = NUMERO_CLIENTE
            .PARAMETRO_CODIGO_LISTA_PRECIOS = PARAMETRO_CODIGO_LISTA_PRECIOS
            .PARAMETRO_REGISTRO_PERFIL_VENTA = Integer.MinValue
            .PARAMETRO_TIPO_CONDICION_IVA = CType(txtTipo_condicion_iva.SelectedValue, Byte)
            .PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019 = Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019.No_beneficiario

            .txtCodigo.Text = oITEM.CODIGO
            .txtDescripcion.Text = oITEM.DESCRIPCION
            .txtTipo_unidad_medida.Text = oITEM.TIPO_UNIDAD_MEDIDA.ToString
            .txtTipo_porcentaje_iva.Text = oITEM.TIPO_PORCENTAJE_IVA.ToString
            .txtDescripcion_tipo_porcentaje_iva.Text = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(oITEM.TIPO_PORCENTAJE_IVA)
            .txtPorcentaje_iva.Text = oITEM.PORCENTAJE_IVA.ToString()
            ' Quantity and price use the global display formats, and the discount fields use two
            ' decimals, so the dialog shows the same formatting it will parse back.
            .txtCantidad.Text = Format(oITEM.CANTIDAD, mVariablesGlobales.FORMATO_CANTIDAD)
            .txtPrecio_final.Text = Format(oITEM.PRECIO, mVariablesGlobales.FORMATO_PRECIO)
            .txtPorcentaje_bonificacion.Text = Format(oITEM.PORCENTAJE_BONIFICACION, "###,###,##0.00")
            .txtImporte_bonificacion.Text = Format(oITEM.IMPORTE_BONIFICACION, "###,###,##0.00")
            .txtImpuesto_interno_fijo.Text = oITEM.IMPUESTO_INTERNO_FIJO.ToString()
            .txtImpuesto_iclygn.Text = oITEM.IMPUESTO_ICLYGN.ToString()
            .txtImpuesto_th.Text = oITEM.IMPUESTO_TH.ToString()
            .txtPorcentaje_impuesto_interno.Text = oITEM.PORCENTAJE_IMPUESTO_INTERNO.ToString()
            .txtNumero_lote.Text = oITEM.NUMERO_LOTE
            .TIPO_ITEM_STOCK = oITEM.TIPO_ITEM_STOCK


            .ShowDialog()
            ' On acceptance the existing row is overwritten in place; its RENGLON,
            ' CANTIDAD_REMITIDO and CODIGO_LISTA_PRECIOS keep their previous values.
            If .CANCELADO = False Then
                'modifica
                oITEM.CODIGO = .txtCodigo.Text
                oITEM.DESCRIPCION = .txtDescripcion.Text
                oITEM.TIPO_UNIDAD_MEDIDA = Short.Parse(.txtTipo_unidad_medida.Text)
                oITEM.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                oITEM.TIPO_PORCENTAJE_IVA = Byte.Parse(.txtTipo_porcentaje_iva.Text)
                oITEM.PORCENTAJE_IVA = Decimal.Parse(.txtPorcentaje_iva.Text)

                ' Taxes are looked up again because the item code may have been changed in the
                ' dialog.
                oITEM.PORCENTAJE_IMPUESTO_INTERNO = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(.txtCodigo.Text)
                oITEM.IMPUESTO_INTERNO_FIJO = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(.txtCodigo.Text)
                oITEM.IMPUESTO_ICLYGN = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(.txtCodigo.Text)
                oITEM.IMPUESTO_TH = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(.txtCodigo.Text)

                oITEM.CANTIDAD = Decimal.Parse(.txtCantidad.Text)
                oITEM.PRECIO_NETO = .PRECIO_NETO
                oITEM.PRECIO = Decimal.Parse(.txtPrecio_final.Text)
                oITEM.PORCENTAJE_BONIFICACION = Decimal.Parse(.txtPorcentaje_bonificacion.Text)
                oITEM.IMPORTE_BONIFICACION = Decimal.Parse(.txtImporte_bonificacion.Text)
                oITEM.NUMERO_LOTE = .txtNumero_lote.Text
                oITEM.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK

                TOTALIZA()
            End If

            .Dispose()
        End With

    End Sub
    ''' <summary>
    ''' Nothing happens when no grid row is selected.
    ''' </summary>
    Private Sub QuitarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarToolStripButton1.Click
        If dg.CurrentRow Is Nothing = False Then
            Dim renglon As Short = dg.CurrentRow.Cells(dgcRenglon.Name).Value
            ' Picks the first row whose RENGLON matches the selected grid row.
            Dim oITEM As DataSetMovimientos_ventas_facturas_manual_B.ITEMSRow = dtITEMS.Select("RENGLON = '" & renglon.ToString & "'")(0)

            'busca imputaciones de remitos...
            If oVENTAS_REMITOS_FACTURAS.SELECT_COUNT_REGISTRO_FACTURA_RENGLON_FACTURA(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, renglon) > 0 Then
                ' Removal is blocked when any remito of this invoice (local number and register)
                ' imputes this row; a count of 1 or more stops the operation.
                oMessageBox.MostrarError("No puede realizarse la operación porque uno o más remitos imputan este renglón.", "Quitar renglón de factura.", "Elimine todas las imputaciones de remitos a este renglón (rectificar imputación de facturas en el módulo Remitos).", Nothing)
                Exit Sub
            End If
            ' The reverse direction is also checked: this invoice row must not impute any remito.
            If oVENTAS_FACTURAS_REMITOS.COUNT_VENTAS_FACTURAS_REMITOS(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, renglon) > 0 Then
                oMessageBox.MostrarError("No puede realizarse la operación porque el renglón imputa uno o más remitos.", "Quitar renglón de factura.", "Elimine todas las imputaciones del renglón a los remitos (rectificar imputación de remitos en el módulo Facturación).", Nothing)
                Exit Sub
            End If

            ' The row is removed only after both checks pass, and totals are then recomputed.
            dtITEMS.Rows.Remove(oITEM)

            TOTALIZA()
        End If
    End Sub

    ''' <summary>
    ''' The tax dataset object is handed to the dialog, which works on it directly; totals are
    ''' recomputed only when the dialog is not cancelled.
    ''' </summary>
    Private Sub ImpuestosToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpuestosToolStripButton1.Click
        With frmMovimientos_ventas_facturas_dialogo_impuestos
            .PARAMETRO_TOOLSTRIP_VISIBLE = True
            .PARAMETRO_DATASET_VENTAS_FACTURAS_IMPUESTOS = dsMovimientos_ventas_facturas_impuestos
            .ShowDialog()

            If .CANCELADO = False Then
                TOTALIZA()
            End If

            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Returns the sign stored for the selected voucher type.
    ''' </summary>
    Private Function signo_comprobante() As Integer
        Return oTIPOS_COMPROBANTE.SELECT_SIGNO(CShort(txtTipo_comprobante.SelectedValue))
    End Function

    ' Tipo Comprobante Manual
    Private Sub txtTipo_comprobante_afip_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtTipo_comprobante_afip.KeyPress
        ' Restricts typing in the AFIP type box to digits.
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Solo_numeros)
    End Sub

    ''' <summary>
    ''' On leaving the AFIP box, an empty value leaves the combo unchanged, text that does not fit a
    ''' Short (for example 99999) clears the selection, a known AFIP code selects the matching
    ''' internal type, and an unknown code leaves the current selection as it was.
    ''' </summary>
    Private Sub txtTipo_comprobante_afip_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtTipo_comprobante_afip.LostFocus
        txtTipo_comprobante_afip.Text = txtTipo_comprobante_afip.Text.Trim

        If txtTipo_comprobante_afip.Text <> "" Then
            Dim tipo_afip As Short
            If Short.TryParse(txtTipo_comprobante_afip.Text, tipo_afip) = False Then
                txtTipo_comprobante.SelectedIndex = -1
                Exit Sub
            End If

            If oTIPOS_COMPROBANTE.EXISTE_TIPO_AFIP(tipo_afip) Then
                txtTipo_comprobante.SelectedValue = oTIPOS_COMPROBANTE.SELECT_TIPO(tipo_afip)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the AFIP box in step with the combo. Short.MinValue from SELECT_TIPO_AFIP means the
    ''' type has no AFIP code, so the box is cleared. Setting SelectedValue in the LostFocus handler
    ''' raises this event as well.
    ''' </summary>
    Private Sub txtTipo_comprobante_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTipo_comprobante.SelectedIndexChanged
        If txtTipo_comprobante.SelectedValue Is Nothing = True Then
            txtTipo_comprobante_afip.Text = ""
            Exit Sub
        End If

        If oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(CShort(txtTipo_comprobante.SelectedValue)) <> Short.MinValue Then
            txtTipo_comprobante_afip.Text = oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(CShort(txtTipo_comprobante.SelectedValue)).ToString
        Else
            txtTipo_comprobante_afip.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' The AFIP box is filled through the combo's change event; focus then returns to the combo.
    ''' </summary>
    Private Sub cmdBuscarTipoComprobante_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBuscarTipoComprobante.Click
        If oBuscarTiposComprobante.Buscar Then
            txtTipo_comprobante.SelectedValue = oBuscarTiposComprobante.TIPO
            txtTipo_comprobante.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Returns one more than the highest RENGLON in the tax table: rows 1, 3 and 2 give 4, and an
    ''' empty table gives 1.
    ''' </summary>
    Private Function CaluclaRenglonImpuestos() As Short
        Dim oRet As Short = 0

        For Each oRow As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow In dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS
            If oRet < oRow.RENGLON Then oRet = oRow.RENGLON
        Next

        Return CType(oRet + 1, Short)
    End Function

    'MONEDA EXTRANJERA
    Private Sub TipoMonedaExtranjeraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipoMonedaExtranjeraToolStripMenuItem.Click
        ' A result of Ninguno from the currency search means nothing was chosen, and the current
        ' currency is left unchanged.
        Dim moneda As Fenix_Datos_GT.mTiposGeneral.TiposMonedaENUM = oBuscar_tipos_moneda.Buscar(True, Fenix_Datos_GT.mTiposGeneral.TiposMonedaENUM.Ninguno)

        If moneda <> Fenix_Datos_GT.mTiposGeneral.TiposMonedaENUM.Ninguno Then
            ' The local currency keeps a quotation of 1 without prompting.
            Dim cotizacion As Decimal = 1
            If moneda <> Fenix_Datos_GT.mVariablesGlobales.MONEDA_LOCAL Then
                Dim cotizacion_s As String = CStr(oTIPOS_MONEDA.SELECT_COTIZACION(moneda))

                ' The stored quotation is offered as the default; clearing the box or cancelling
                ' gives an empty string, which aborts without changing anything.
                cotizacion_s = InputBox("Ingrese la cotización por " & vbCrLf & oTIPOS_MONEDA.SELECT_DESCRIPCION(moneda), "", cotizacion_s)

                If cotizacion_s = "" Then Exit Sub

                If Decimal.TryParse(cotizacion_s, cotizacion) = False Then
                    oMessageBox.MostrarError("Importe inválido.", "MOVIMIENTOS > VENTAS > FACTURACION > Moneda", "", Nothing)
                    Exit Sub
                End If
            End If

            ' The three boxes are written only after every check passes, so an aborted choice
            ' leaves the previous currency intact.
            txtTipo_moneda.Text = CByte(moneda).ToString
            txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(moneda)
            ' Four decimals are shown, so a quotation of 1234.5 becomes 1234.5000.
            txtCotizacion_moneda.Text = Format(cotizacion, "0.0000")
        End If
    End Sub

    Private Sub MonedaLocalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonedaLocalToolStripMenuItem.Click
        txtTipo_moneda.Text = CByte(mVariablesGlobales.MONEDA_LOCAL).ToString
        txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(mVariablesGlobales.MONEDA_LOCAL)
        ' Choosing the local currency resets the quotation to 1 without prompting.
        txtCotizacion_moneda.Text = Format(1, "0.0000")
    End Sub
    ''' <summary>
    ''' Lets the user change the price list at any time; a result of 0 keeps the current one. Rows
    ''' already added keep the CODIGO_LISTA_PRECIOS they were given.
    ''' </summary>
    Private Sub ListaPreciosToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ListaPreciosToolStripButton1.Click

        Dim codigo As Integer = oBuscar_listas_precio.Buscar(Integer.MinValue)

        If codigo <> 0 Then
            PARAMETRO_CODIGO_LISTA_PRECIOS = codigo
            txtCodigoListaPreciosToolStripStatusLabel6.Text = PARAMETRO_CODIGO_LISTA_PRECIOS.ToString
        End If

    End Sub


End Class
