' Handles the checkout, customer-mode and electronic authorization (CAE) steps of the sales
' invoice form. The payment dialog picks a collections or a payments treasury form by the voucher
' type's sign, hands it the invoice total and the shared treasury-entries dataset, and takes the
' edited dataset back only when the user confirms. Delivery-note imputation rebuilds the in-memory
' item grid and the invoice-to-delivery-note link table from a selection, then recomputes line
' totals and calls TOTALIZA. The CAE button validates the invoice and gathers the concept, the
' dates and, for credit invoices, the collection type and due date. It then passes the form's
' fields and accumulated SUMA_ totals to SOLICITAR_CAE and hides the form on success. The radio
' buttons switch between a registered customer looked up by number and an eventual customer typed
' in by hand, and the grid blocks edits on lines linked to delivery notes.
Imports Fenix_Hardware_Finger_Print.MODULO_DIGITALPER_G_A
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Generador_Listados.oSeleccion
Imports Fenix_Generador_Listados.oOrden

Partial Public Class frmMovimientos_ventas_facturas_A
    Inherits System.Windows.Forms.Form

    '*-----------------------------------------------------------------
    '* FUNCION PARA MOSTRAR PANTALLA DE OTROS CREDITOS / CON O DATOS PRIVIAMENTE INCARGADOS
    '*  BLOQUE MOSTRAR DIALOGO PAGOS BANCOS
    '*-----------------------------------------------------------------
    Private Function MostrarDialogoPago() As Boolean
        ' lCancelado ends True only when the dialog's CANCELADO is False, that is, when the user
        ' confirmed, and False when the dialog was cancelled; that value is what the function
        ' returns.
        Dim lCancelado As Boolean = False


        ' The voucher type's sign picks the dialog: a sign of 1 opens the collections form, with
        ' the customer name and the IVA retention, and any other value opens the payments form
        ' with no supplier.
        If oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) = 1 Then

            ' The dialog is reached through its default form instance, so disposing it after the
            ' results are read makes the next call start with a fresh form.
            With frmMovimientos_tesoreria_cobros
                .PARAMETRO_NOMBRE = txtNombre.Text
                .PARAMETRO_NUMERO_CAJA = PARAMETRO_NUMERO_CAJA
                .PARAMETRO_TIPO_MOVIMIENTO = mTiposGeneral.TiposMovimientosTesoreriaENUM.ventas
                .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = mDB.P_NUMERO_LOCAL
                .PARAMETRO_REGISTRO_MOVIMIENTO = 0
                ' Decimal.Parse uses the current culture, so the total text must be in the format
                ' the form writes it in; a blank or non-numeric total throws before the dialog
                ' opens.
                .PARAMETRO_TOTAL_COMPROBANTE = Decimal.Parse(txtImporte_total.Text)
                .PARAMETRO_ADMITE_RETENCIONES = False
                ' The treasury-entries dataset is passed in again on each visit, so entries loaded
                ' earlier reach the dialog; it is read back below only on confirmation, and a
                ' cancelled dialog leaves the form's copy as it was.
                .PARAMETRO_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
                .PARAMETRO_RETENCION_SUFRIDA_IVA = RetencionIVA
                .PARAMETRO_FECHA = FECHA
                .ShowDialog()
                '-----------------------------
                If .CANCELADO = False Then
                    '--------------
                    dsASIENTOS_TESORERIA = .PARAMETRO_ASIENTOS_TESORERIA
                    ' The IVA retention taken from the collections dialog is kept in RetencionIVA,
                    ' which is later passed to SOLICITAR_CAE.
                    RetencionIVA = .PARAMETRO_RETENCION_SUFRIDA_IVA
                    lCancelado = True
                Else
                    lCancelado = False
                End If
                .Dispose()

            End With

        Else

            With frmMovimientos_tesoreria_pagos
                ' Integer.MinValue serves as the form's no-value marker: here it means no
                ' supplier, and the same marker stands for an eventual customer when the CAE is
                ' requested.
                .PARAMETRO_NUMERO_PROVEEDOR = Integer.MinValue
                .PARAMETRO_NUMERO_CAJA = PARAMETRO_NUMERO_CAJA
                .PARAMETRO_TIPO_MOVIMIENTO = mTiposGeneral.TiposMovimientosTesoreriaENUM.ventas
                .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = mDB.P_NUMERO_LOCAL
                .PARAMETRO_REGISTRO_MOVIMIENTO = 0
                .PARAMETRO_ADMITE_RETENCIONES = False
                .PARAMETRO_TOTAL_COMPROBANTE = Decimal.Parse(txtImporte_total.Text)
                ' Unlike the collections branch, no IVA retention is exchanged with the payments
                ' dialog, so RetencionIVA keeps its previous value on this path.
                .PARAMETRO_DATASET_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
                .PARAMETRO_FECHA = FECHA
                .ShowDialog()
                '-----------------------------
                If .CANCELADO = False Then
                    '--------------
                    dsASIENTOS_TESORERIA = .PARAMETRO_DATASET_ASIENTOS_TESORERIA
                    lCancelado = True
                Else
                    lCancelado = False
                End If
                .Dispose()
            End With

        End If

        Return lCancelado

    End Function


    '*---------------------------------------------------------------------------
    '* EVENTO AL CAMBIAR A OPCION DE CLIENTE REGISTRADO
    '*---------------------------------------------------------------------------
    Private Sub opClienteRegistrado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opCliente_registrado.CheckedChanged
        ' The handler also fires when this option is being unchecked; only the change to checked
        ' acts.
        If opCliente_registrado.Checked Then
            '*----------------------------------------------------------
            '*-- INHABILITO LOS DATOS CONTROLADOS DE UN CLIENTE EVENTUAL
            '*----------------------------------------------------------
            txtTipo_documento.Enabled = False
            txtNumero_documento.Enabled = False
            txtNombre.Enabled = False
            txtTipo_condicion_iva.Enabled = False

            '*----------------------------------------------------------
            '*-- HABILITO LOS DATOS DE UN CLIENTE REGISTRADO
            '*----------------------------------------------------------
            txtNumero_cliente.Enabled = True
            cmdBuscarCliente.Enabled = True
            cmdNuevo_cliente.Enabled = True

            '*------------------------------------------------------------------------------------
            '*- DISPARO PROCESO ITEMS DE LA FACTURA EN FUNCION DEL CLIENTE (TIP COND IVA )
            '*------------------------------------------------------------------------------------
            txtNumero_cliente_LostFocus(sender, e)

            ' The LostFocus handler of the client number is called by hand just above, because
            ' switching the option does not itself take focus away from that box. Focus then goes
            ' to the number so the user can type or change it straight away.
            txtNumero_cliente.Focus()
        End If

    End Sub


    Private Sub txtTipo_documento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTipo_documento.SelectedIndexChanged
        ' The document number follows the document type only for an eventual customer; for a
        ' registered customer the box keeps the state the registered-mode handler gave it.
        If Not opCliente_registrado.Checked Then
            ' The TypeOf test skips the change while no Short value is selected, for example when
            ' SelectedValue is Nothing, so CShort only runs on a real type code.
            If TypeOf txtTipo_documento.SelectedValue Is Short Then
                ' Any type other than Sin_Tipo_de_Documento needs a number, so the box is enabled;
                ' with no document type it is disabled, and the CAE request later blanks whatever
                ' text it holds.
                If CShort(txtTipo_documento.SelectedValue) <> mTiposGeneral.TiposDocumentoENUM.Sin_Tipo_de_Documento Then
                    txtNumero_documento.Enabled = True
                Else
                    txtNumero_documento.Enabled = False
                End If
            End If
        End If

    End Sub


    '*---------------------------------------------------------------------------
    '* EVENTOS CONTROL VALIDACIONES DE DATOS DEL CLIENTE 
    '*---------------------------------------------------------------------------
    Private Sub txtNumero_casa_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_casa.GotFocus
        ' Selecting all on entry makes typing replace the house number instead of appending to it;
        ' the floor, apartment and street boxes use the same pattern.
        txtNumero_casa.SelectAll()

    End Sub

    Private Sub txtNumero_casa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_casa.KeyPress
        ' The keystroke is passed to KeyPressed in the soloLetrasNumeros mode, the same mode used
        ' by the other address boxes and by the description.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.soloLetrasNumeros)
    End Sub

    Private Sub txtPiso_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPiso.GotFocus
        txtPiso.SelectAll()
    End Sub

    Private Sub txtPiso_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiso.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.soloLetrasNumeros)
    End Sub

    Private Sub txtDpto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDpto.GotFocus
        txtDpto.SelectAll()
    End Sub

    Private Sub txtDpto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDpto.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.soloLetrasNumeros)
    End Sub

    Private Sub txtCodigo_provincia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_provincia.KeyPress
        ' The province box uses the soloNumeros mode, as does the price-list code box further
        ' down.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.soloNumeros)
    End Sub

    Private Sub txtTipo_condicion_iva_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTipo_condicion_iva.SelectedIndexChanged

        If txtTipo_condicion_iva.DisplayMember <> "" Then
            Dim lTipo_condicion_iva_cliente As Object = txtTipo_condicion_iva.SelectedValue
        End If
    End Sub

    '*-----------------------------------------------------------
    '* PROCESO DE IMPUTACION DE REMITOS, 1ERO ACTUALIZA CANTIDAD
    '* ELIMINO RENGLONES CON CANTIDAD EN CERO Y
    '* AGREGO LOS NUEVOS RENGLONES Y SUS REMITOS LAS CANTIDADES
    '* SUMA SI UN RECNGLON CONTENIENDO UN CODIGO SE REPITE
    '* PUDIENDO VENIR DE DISTITNA PROCEDENCIA
    '*-----------------------------------------------------------
    Private Sub PROCESA_IMPUTACION_REMITOS(ByVal dtIMPUTACIONES_REMITOS As DataSetMovimientos_ventas_facturas_imputar_remitos.IMPUTACIONES_REMITOSDataTable)
        ' Holds the grid line number that each new link row is tied to, taken either from an
        ' existing item with the same code or from the line created for it.
        Dim iRenglon As Short

        '*---------------------------------------------------------------------------------------
        '* EXCLUYO LOS REMITOS QUE SE HAN INCLUIDO AUNQUE SOLO CON CANTIDADES PARCIALIZADAS
        '* LA EXCLUSION DEL CURSOR ES AL FINAL POR EL CASO EN QUE SE CANCELE EL ALTA A MITAD
        '* DE LA IMPUTACION DE REMITOS, EN ESE CASO SE RESTAURA EL CURSOR CON LA EXCLUSION DE
        '* ESTA IMPUTACION
        '*---------------------------------------------------------------------------------------

        '* RESTAURO CANTIDADES DE ITEMS PREVIOS AGREGADOS A LA FACTURA
        '*---------------------------------------------------------------------------------------

        For Each oVENTAS_FACTURAS_REMITOS As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS
            'busco item en tabla memoria 
            Dim oITEM As DataSetMovimientos_ventas_facturas.ITEMSRow = dsMovimientos_ventas_factura.ITEMS.Select("RENGLON = '" & oVENTAS_FACTURAS_REMITOS.RENGLON.ToString & "'")(0)
            ' Takes back the quantity that each earlier imputation added to its line; for example,
            ' an item at 10 with 4 imputed from a delivery note drops to 6. Select(...)(0)
            ' requires a line with that RENGLON to exist, because indexing an empty result throws.
            oITEM.CANTIDAD = decimal.Parse(oITEM.CANTIDAD) - oVENTAS_FACTURAS_REMITOS.CANTIDAD

        Next

        '---------------------------------------------------------------------------------------
        '* ELIMINO RENGLONES DE ITEMS QUE QUEDARON CON CANTIDAD EN CERO (SI NO EXISTIESE API)
        '* PORQUE PUEDE SER QUE QUEDEN REMITOS FACTURADOS QUE NO SE HAYAN INCLUIDOS EN LA FACTURACION
        '* ACTUAL 
        '*---------------------------------------------------------------------------------------
        For Each oVENTAS_FACTURAS_REMITOS As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS
            ' A second pass over the same link rows removes every line whose quantity has reached
            ' 0. Such a line came only from delivery notes: a line with all 4 units imputed ends
            ' at 0 and is removed, while the 6-unit line stays with its hand-entered quantity.
            Dim oITEMS() As DataSetMovimientos_ventas_facturas.ITEMSRow = dsMovimientos_ventas_factura.ITEMS.Select("RENGLON = '" & oVENTAS_FACTURAS_REMITOS.RENGLON.ToString & "'")
            ' The Length test is needed because one line can carry several link rows, and once a
            ' zero line has been removed, later link rows for the same RENGLON find nothing.
            If oITEMS.Length > 0 Then
                Dim oITEM As DataSetMovimientos_ventas_facturas.ITEMSRow = oITEMS(0)
                'verifico solo cantidades
                If decimal.Parse(oITEM("CANTIDAD").ToString) = 0 Then
                    'elimino el item porque puede permanecer faturado un remito de otra imputacion 
                    'aunque no se ha modificado la cantidad
                    dsMovimientos_ventas_factura.ITEMS.RemoveITEMSRow(oITEM)
                End If

            End If
        Next
        '*---------------------------------------------------------------------------------------
        '* AVERIGUO CUALES SON REMITOS ACTUALMENTE FACTURADOS NO IMPUTADOS
        '*---------------------------------------------------------------------------------------
        dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Rows.Clear()


        '*---------------------------------------------------------------------------------------
        '* GRABO CANTIDADES DE ITEMS DE REMITOS IMPUTADOS Y GRABO CURSOR DE IMPUTACIONES
        '*---------------------------------------------------------------------------------------
        For Each oIMPUTACIONES_REMITOSRow As DataSetMovimientos_ventas_facturas_imputar_remitos.IMPUTACIONES_REMITOSRow In dtIMPUTACIONES_REMITOS
            ' The link table was emptied just above, so after this loop it holds exactly one row
            ' for each selected imputation row, each matched to a grid line by item code rather
            ' than by delivery note.
            Dim oITEM As DataSetMovimientos_ventas_facturas.ITEMSRow = Nothing

            ' Matching by CODIGO merges quantities. A code already on the invoice, typed by hand
            ' or added by an earlier row of this same loop, gets the new quantity added to its
            ' first matching line instead of a second line, so two notes with 3 and 2 units of one
            ' code give one line of 5.
            Dim oITEMS() As System.Data.DataRow = dsMovimientos_ventas_factura.ITEMS.Select("CODIGO = '" & oIMPUTACIONES_REMITOSRow.CODIGO & "'")

            If oITEMS.Length > 0 Then

                oITEM = oITEMS(0)
                ' An existing line keeps its number, so the link row points at it.
                iRenglon = oITEM.RENGLON
            Else
                'Aki calculo el numero de renglon 
                Dim lTipoPorcentajeIVA As mTiposGeneral.TiposPorcentajeIvaENUM = mDB.DeterminarTipoPorcentajeIVADcto567Inscriptos(CByte(txtTipo_condicion_iva.SelectedValue), TIPO_BENEFICIO_DCTO_567_2019, oIMPUTACIONES_REMITOSRow.CODIGO)

                ' A new line takes the next value of the form's shared renglon counter, so line
                ' numbers stay unique across manual entry and imputation. Its IVA type, computed
                ' just above, comes from the customer's IVA condition,
                ' TIPO_BENEFICIO_DCTO_567_2019 and the item code.
                renglon += 1
                oITEM = dsMovimientos_ventas_factura.ITEMS.NewITEMSRow
                oITEM.RENGLON = renglon
                oITEM.CODIGO = oIMPUTACIONES_REMITOSRow.CODIGO
                oITEM.DESCRIPCION = oIMPUTACIONES_REMITOSRow.DESCRIPCION
                ' Unit type, taxes and price are looked up in the item and price tables by code;
                ' only the description, unit of measure and stock item type are copied from the
                ' delivery note row.
                oITEM.TIPO_UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_TIPO_UNIDAD_MEDIDA(oIMPUTACIONES_REMITOSRow.CODIGO)
                oITEM.UNIDAD_MEDIDA = oIMPUTACIONES_REMITOSRow.UNIDAD_MEDIDA
                oITEM.TIPO_PORCENTAJE_IVA = lTipoPorcentajeIVA
                oITEM.PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(lTipoPorcentajeIVA)
                oITEM.PORCENTAJE_IMPUESTO_INTERNO = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(oITEM.CODIGO)
                oITEM.IMPUESTO_INTERNO_FIJO = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(oITEM.CODIGO)
                oITEM.IMPUESTO_ICLYGN = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(oITEM.CODIGO)
                oITEM.IMPUESTO_TH = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(oITEM.CODIGO)
                ' The quantity starts as a formatted 0, so the addition below works the same way
                ' for new and existing lines.
                oITEM.CANTIDAD = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_CANTIDAD))
                ' The net price is the selected list's price rounded to DECIMALES_PRECIO and
                ' formatted with that many decimals; PRECIO_TABLA_ITEMS stores the same list price
                ' without that rounding.
                oITEM.PRECIO_NETO = Format(Redondeo(oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(oIMPUTACIONES_REMITOSRow.CODIGO, txtCodigo_lista_precios.SelectedValue), mVariablesGlobales.DECIMALES_PRECIO), mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_PRECIO))
                oITEM.PORCENTAJE_BONIFICACION = Format(0, "###,###,##0.00")
                oITEM.IMPORTE_BONIFICACION_NETO = Format(0, "###,###,##0.00")
                ' Discounts start at zero, no quantity is marked as already delivered and no lot
                ' is set, so the line total below is simply price times quantity.
                oITEM.CANTIDAD_REMITIDO = 0
                oITEM.NUMERO_LOTE = ""
                oITEM.CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue
                oITEM.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(oIMPUTACIONES_REMITOSRow.CODIGO, txtCodigo_lista_precios.SelectedValue)
                oITEM.TIPO_ITEM_STOCK = oIMPUTACIONES_REMITOSRow.TIPO_ITEM_STOCK

                ' The row is added while its quantity is still 0; the addition below then updates
                ' it in place, as it does for an existing line.
                dsMovimientos_ventas_factura.ITEMS.AddITEMSRow(oITEM)
                iRenglon = renglon
            End If
            ' CANTIDAD is kept as text, so it is parsed, summed with the imputed quantity and
            ' written back; for example, 6 plus 3 gives 9.
            oITEM.CANTIDAD = decimal.Parse(oITEM.CANTIDAD) + oIMPUTACIONES_REMITOSRow.CANTIDAD

            ' Each imputation row yields one link row recording the grid line, the delivery note's
            ' local, record and line numbers, and the quantity imputed. dg_CellBeginEdit checks
            ' this table to lock lines, and the next call subtracts these quantities again.
            Dim oVENTAS_FACTURAS_REMITOSRow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.NewVENTAS_FACTURAS_REMITOSRow
            oVENTAS_FACTURAS_REMITOSRow.RENGLON = iRenglon
            oVENTAS_FACTURAS_REMITOSRow.NUMERO_LOCAL_REMITO = oIMPUTACIONES_REMITOSRow.NUMERO_LOCAL_REMITO
            oVENTAS_FACTURAS_REMITOSRow.REGISTRO_REMITO = oIMPUTACIONES_REMITOSRow.REGISTRO_REMITO
            oVENTAS_FACTURAS_REMITOSRow.RENGLON_REMITO = oIMPUTACIONES_REMITOSRow.RENGLON_REMITO
            oVENTAS_FACTURAS_REMITOSRow.CANTIDAD = oIMPUTACIONES_REMITOSRow.CANTIDAD

            dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.AddVENTAS_FACTURAS_REMITOSRow(oVENTAS_FACTURAS_REMITOSRow)
        Next

        ' Every line is recomputed, not only the touched ones: a price of 12.50 times a quantity
        ' of 9 gives 112.50, formatted with thousands separators and two decimals.
        For Each oITEMS As DataSetMovimientos_ventas_facturas.ITEMSRow In dsMovimientos_ventas_factura.ITEMS
            '*------------------------------------------------------------------------------------
            '* CALCULO EL IMPORTE TOTAL NETO DE CADA ITEM PARA REFLEJAR DESDE BASE DE DATOS EN 
            '* MASCARA GRILLA ITEMS
            '*------------------------------------------------------------------------------------
            oITEMS.IMPORTE_TOTAL_NETO = Format(decimal.Parse(oITEMS.PRECIO_NETO) * decimal.Parse(oITEMS.CANTIDAD), "###,###,##0.00")
        Next

        '--------------------------------------------------------------------
        '* ACTUALIZO ITEMS DESPUES DE AGREGAR LOS NUEVOS A LA GRILLA ITEMS 
        '* DESPUES DE GRABAR SE ACTUALIZARA EL ESTADO DE FACTURACION DE
        '* DE LOS REMITOS IMPUTADOS
        '*--------------------------------------------------------------------
        TOTALIZA()

        ' The notice is shown after TOTALIZA has refreshed the totals; nothing is written to the
        ' database here, and the link rows stay in dsVENTAS_FACTURAS for the later save.
        MessageBox.Show("Se han incluído todos los ítems de los remitos seleccionados." & vbCrLf & vbCrLf & "Al grabar este registro, todos los remitos incluídos serán marcados como facturados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Sending TAB moves focus on to the next control once the message box closes.
        SendKeys.Send("{TAB}")
    End Sub



    '*----------------------------------------------------------------------------------------
    '* BLOQUE SOLICITAR COMPROBAR CAE
    '*----------------------------------------------------------------------------------------
    Private Sub cmdSolicitarCAE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSolicitarCAE.Click

        '*---------------------------------------------------------------------------------------
        '* VALIDACIONES GRABACION SIN ERRORES DE LA FACTURA, SIN GRABAR FACTURA
        '*---------------------------------------------------------------------------------------
        If VALIDA_DATOS() = False Then Exit Sub

        '*------------------------------------------------------------------------------
        '* MUESTRO PANTALLA LISTADO DE TIPOS DE PRODUCTO QUE SE ENVIAN AL SERVICIO FE
        '* PARA EVITAR CONSULTA AL SERVICIO DE PRIMER USO
        '*------------------------------------------------------------------------------
        If oConfiguracionLocalEmpresa.TIPO_CONCEPTO_FACTURA_VENTA = mTiposGeneral.TiposConceptoFacturaVentaENUM.solamente_productos Then
            ' Companies that sell products only skip the concept dialog; the service period and
            ' due dates are reset to Nothing, so no dates from an earlier attempt are sent.
            TIPO_CONCEPTO_FE = mTiposGeneral.TiposConceptoFacturaVentaENUM.solamente_productos
            FECHA_DESDE = Nothing
            FECHA_HASTA = Nothing
            FECHA_VENCE = Nothing
        Else
            ' Otherwise the concept dialog opens with the current values. A False result, the
            ' cancel path, aborts the request before anything else runs; on acceptance the
            ' dialog's concept and three dates replace the form's.
            If Not oMovimientos_ventas_facturas_electronicas_tipo_producto.Mostrar(TIPO_CONCEPTO_FE, FECHA_DESDE, FECHA_HASTA, FECHA_VENCE) Then
                Exit Sub
            Else
                TIPO_CONCEPTO_FE = oMovimientos_ventas_facturas_electronicas_tipo_producto.TIPO_CONCEPTO_FE
                FECHA_DESDE = oMovimientos_ventas_facturas_electronicas_tipo_producto.FECHA_DESDE
                FECHA_HASTA = oMovimientos_ventas_facturas_electronicas_tipo_producto.FECHA_HASTA
                FECHA_VENCE = oMovimientos_ventas_facturas_electronicas_tipo_producto.FECHA_VENCE
            End If
        End If


        ' A registered customer is identified by the number in the client box, which must parse as
        ' an integer; an eventual customer is sent as Integer.MinValue, together with the name,
        ' document and address typed on the form.
        Dim iNumero_cliente As Integer
        If opCliente_registrado.Checked Then
            iNumero_cliente = Integer.Parse(txtNumero_cliente.Text)
        Else
            iNumero_cliente = Integer.MinValue
        End If
        '*-------------------------------------------------
        '* CONTROLO CODIGO DE PROVINCIA, AUNQUE NO 
        '* PERMITO EL VALOR CERO, POR SI LO PERMITE EL FORM
        '*-------------------------------------------------
        Dim iCodigo_Provincia As Short = CShort(txtCodigo_provincia.SelectedValue)
        ' With no province selected, SelectedValue is Nothing and the CShort above yields 0. A
        ' document type of Sin_Tipo_de_Documento blanks any number left in the box so that it is
        ' not sent.
        If CShort(txtTipo_documento.SelectedValue) = mTiposGeneral.TiposDocumentoENUM.Sin_Tipo_de_Documento Then txtNumero_documento.Text = ""

        '*------------------------------------------------------------------------------
        '* COMO ES FACTURA CON CAE VENTA, EL TIPO DE COBRANZA DEBE SER CONTADO SI O SI
        '*------------------------------------------------------------------------------
        Dim lTipo_cobranza As mTiposGeneral.TiposCondicionVentaENUM
        ' The collection condition depends on the cash actually covered. With a total of 1000 and
        ' 600 paid in cash, the difference of 400 sends con_saldo_en_cuenta_corriente; with all
        ' 1000 paid, the condition chosen in the combo is used.
        If Decimal.Parse(txtImporte_total.Text) - SUMA_IMPORTE_CONTADO <> 0 Then
            lTipo_cobranza = mTiposGeneral.TiposCondicionVentaENUM.con_saldo_en_cuenta_corriente
        Else
            lTipo_cobranza = CByte(txtTipo_condicion_venta.SelectedValue)
        End If

        '*------------------------------------------------------------------------------
        '* SOLICITO TIPO COBRANZA FACTURA DE CREDITO
        '*------------------------------------------------------------------------------
        Dim lTipoCobranzaFacturaCredito As mTiposGeneral.TiposCobranzaFacturaCreditoENUM = Nothing

        ' Only the three electronic credit invoice types, A, B and C, go through the two extra
        ' dialogs; for any other type the collection type stays at its default value.
        If PARAMETRO_TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.FACTURAS_DE_CREDITO_ELEC_A Or PARAMETRO_TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.FACTURAS_DE_CREDITO_ELEC_B Or PARAMETRO_TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.FACTURAS_DE_CREDITO_ELEC_C Then

            '-------------------------
            Dim lCancelado As Boolean = False

            ' The collection-type dialog's cancelado flag is carried into lCancelado, and a cancel
            ' exits before the due-date dialog opens.
            With frmMovimientos_ventas_facturas_mostrar_fe_tipo_conbranza_factura_credito
                .ShowDialog()
                If .cancelado = False Then
                    '-----------------------------------------------------------------------
                    lCancelado = False
                    lTipoCobranzaFacturaCredito = .TIPO_COBRANZA_FACTURA_CREDITO
                Else
                    lCancelado = True
                End If
                .Dispose()
            End With

            If lCancelado Then Exit Sub

            With frmMovimientos_ventas_facturas_fecha_vencimiento_factura_credito
                ' A due date already known, from the concept dialog or an earlier attempt,
                ' pre-fills the box as dd/MM/yyyy; a date still at its default (Nothing) leaves
                ' the box as it is.
                If FECHA_VENCE <> Nothing Then
                    .txtFecha.Text = Format(FECHA_VENCE, "dd/MM/yyyy")
                End If
                .ShowDialog()
                If .CANCELADO = False Then
                    '----------------------------------------------------------------------------------
                    lCancelado = False
                    ' The confirmed text is parsed with DateTime.Parse under the current culture
                    ' and replaces FECHA_VENCE.
                    FECHA_VENCE = DateTime.Parse(.txtFecha.Text)
                Else
                    lCancelado = True
                End If
                .Dispose()
            End With

            If lCancelado Then Exit Sub


        End If



        '*------------------------------------------------------------------------------
        '*  PROCESO LA SOLICITUD DE CAE
        '*------------------------------------------------------------------------------

        Dim lCompro As Boolean = oMovimientos_ventas_fe.SOLICITAR_CAE(PARAMETRO_TIPO_COMPROBANTE _
                                                                      , PARAMETRO_PUNTO_VENTA, iNumero_cliente, txtNombre.Text _
                                                                      , CType(txtTipo_condicion_iva.SelectedValue, mTiposGeneral.TiposCondicionIVAClientesENUM), CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text _
                                                                      , txtCalle.Text, txtNumero_casa.Text, txtPiso.Text, txtDpto.Text, txtLocalidad.Text _
                                                                      , txtCP.Text, iCodigo_Provincia, txtMail.Text _
                                                                      , lTipo_cobranza, TIPO_CONCEPTO_FE _
                                                                      , FECHA_DESDE, FECHA_HASTA _
                                                                      , FECHA_VENCE _
                                                                      , Decimal.Parse(txtPorcentaje_descuento.Text) _
                                                                      , SUMA_IMPORTE_DESCUENTO _
                                                                      , Redondeo(SUMA_IMPORTE_GRAVADO, 2) _
                                                                      , Redondeo(SUMA_IMPORTE_EXENTO, 2) _
                                                                      , Redondeo(SUMA_IMPORTE_NO_GRAVADO, 2) _
                                                                      , Redondeo(SUMA_IMPORTE_IVA, 2) _
                                                                      , SUMA_IMPORTE_IMPUESTOS_INTERNOS _
                                                                      , SUMA_IMPORTE_IMPUESTO_ICLYGN _
                                                                      , SUMA_IMPORTE_IMPUESTO_TH _
                                                                      , 0 _
                                                                      , SUMA_IMPORTE_PERCEPCION_IVA _
                                                                      , SUMA_IMPORTE_PERCEPCION_IIBB _
                                                                      , SUMA_IMPORTE_PERCEPCION_MUNICIPAL _
                                                                      , SUMA_IMPORTE_TASA_FORESTAL _
                                                                      , SUMA_IMPORTE_OTROS_TRIBUTOS _
                                                                      , SUMA_IMPORTE_TOTAL _
                                                                      , SUMA_IMPORTE_CONTADO _
                                                                      , REDONDEO_CONTABLE _
                                                                      , txtDescripcion.Text _
                                                                      , PARAMETRO_NUMERO_VENDEDOR _
                                                                      , PARAMETRO_TIPO_CONTROL_ENTREGA _
                                                                      , PARAMETRO_NUMERO_ALMACEN _
                                                                      , IMPORTE_PAGADO _
                                                                      , IMPORTE_OTROS_CREDITOS _
                                                                      , PARAMETRO_NUMERO_CAJA _
                                                                      , oTABLA_CAJAS.SELECT_NUMERO_CIERRE(PARAMETRO_NUMERO_CAJA) _
                                                                      , PARAMETRO_NUMERO_LOCAL_NC _
                                                                      , PARAMETRO_REGISTRO_FACTURA_NC _
                                                                      , PARAMETRO_REGISTRO_PRESUPUESTO _
                                                                      , PARAMETRO_NUMERO_UNIDAD_NEGOCIO _
                                                                      , PARAMETRO_NUMERO_ESTABLECIMIENTO _
                                                                      , Byte.Parse(txtTipo_moneda.Text) _
                                                                      , Decimal.Parse(txtCotizacion_moneda.Text) _
                                                                      , lTipoCobranzaFacturaCredito _
                                                                      , dsVENTAS_FACTURAS _
                                                                      , dsASIENTOS_TESORERIA _
                                                                      , RetencionIVA _
                                                                      , Not oConfiguracionLocal.MOSTRAR_OBSERVACIONES_CAE _
                                             )

        ' SOLICITAR_CAE, called just above, receives the customer data, the gravado, exento, no
        ' gravado and IVA amounts rounded to 2 decimals, the other SUMA_ totals as accumulated,
        ' the invoice and treasury datasets with their delivery-note links, and the negation of
        ' MOSTRAR_OBSERVACIONES_CAE. The cursor is set back to default whatever the outcome.
        Me.Cursor = Cursors.Default
        ' The runtime-error flag is checked before the returned result and takes precedence: the
        ' automatic-load panel is hidden, HabilitarControles(False) runs, and the form stays open.
        If oMovimientos_ventas_fe.RUNTIMEERRORSolicitandoCAE Then
            'vuelve a habilitar panel para reintento
            PanelCargaAutomatico.Visible = False
            HabilitarControles(False)

        Else


            ' A False result without a runtime error leaves the form unchanged, and no message is
            ' shown here.
            If lCompro Then
                ' The saved record number held by the service object is used to read back NUMERO2,
                ' the voucher number assigned to the invoice.
                REGISTRO_VENTAS_FACTURAS_GRABADO = oMovimientos_ventas_fe.REGISTRO
                NUMERO2 = oVENTAS_FACTURAS.SELECT_NUMERO2(mDB.P_NUMERO_LOCAL, REGISTRO_VENTAS_FACTURAS_GRABADO)
                '-------------------
                '* PANTALLA DE INFORMACION DE LA FACTURA GENERADA 
                With frmMovimientos_ventas_facturas_mostrar_fe_generado
                    .PARAMETRO_NUMERO_LOCAL = mDB.P_NUMERO_LOCAL
                    .PARAMETRO_REGISTRO = REGISTRO_VENTAS_FACTURAS_GRABADO
                    .txtTipo.Text = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(PARAMETRO_TIPO_COMPROBANTE)
                    ' The point of sale and the number are zero-padded to 5 and 8 digits; for
                    ' example, 3 and 152 become 00003 and 00000152.
                    .txtNumero_punto_venta.Text = Format(PARAMETRO_PUNTO_VENTA, "00000")
                    .txtNumero_comprobante.Text = Format(NUMERO2, "00000000")
                    .ShowDialog()
                    .Dispose()
                    ' CANCELADO is cleared only after an authorized invoice, and the form is then
                    ' hidden rather than closed, so its fields and
                    ' REGISTRO_VENTAS_FACTURAS_GRABADO stay readable.
                    CANCELADO = False
                End With
                Me.Hide()
            End If
        End If


    End Sub

    '*-----------------------------------------------------------------------------------
    '* PASO EL CONTADOR DEL CAMPO DESCRIPCION DE LA FACTURA A LA BARRA DE ESTADO
    '* A MEDIDA QUE SE TIPEA O BORRA 
    '*-----------------------------------------------------------------------------------
    Private Sub txtDescripcion_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress

        ' This handler only passes the keystroke to KeyPressed in the letters-and-digits mode used
        ' by the address boxes.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.soloLetrasNumeros)
    End Sub

    '*---------------------------------------------------------------------------------
    '* PROCESO QUE HABILITA CONTROLES DESPUES DE LA SOLICITUD DE CAE
    '*---------------------------------------------------------------------------------
    Private Sub HabilitarControles(ByVal flag As Boolean)
        ' One flag switches the customer identity and address boxes, the sale condition, the
        ' description, and the grid's modify and remove buttons together. The client number, IVA
        ' condition, house number, floor, apartment and province boxes are not touched.
        txtTipo_documento.Enabled = flag
        txtNumero_documento.Enabled = flag
        cmdBuscarCliente.Enabled = flag
        txtNombre.Enabled = flag
        txtCalle.Enabled = flag
        txtLocalidad.Enabled = flag
        txtCP.Enabled = flag
        txtTipo_condicion_venta.Enabled = flag
        txtDescripcion.Enabled = flag
        ModificarToolStripButton.Enabled = flag
        QuitarToolStripButton.Enabled = flag
    End Sub


    '*------------------------------------------------------
    '* CONTROL VALIDACION ENTRADA A LOS DISTINTOS CONTROLES
    '* DE LA FACTURA A CONTADO
    '*------------------------------------------------------
    Private Sub txtCalle_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCalle.GotFocus
        txtCalle.SelectAll()
    End Sub

    Private Sub txtCalle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCalle.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.soloLetrasNumeros)
    End Sub

    Private Sub txtCodigo_lista_precios_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_lista_precios.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.soloNumeros)
    End Sub

    '*------------------------------------------------------------
    '* METODO PARA ALTA CLIENTE EVENTUAL A PEDIDO DEL USUARIO (VERSION BOTON)
    '*------------------------------------------------------------
    Private Sub cmdNuevo_cliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo_cliente.Click
        ' The button reuses the menu item's handler, so both paths add a customer in the same way.
        AgregarClienteToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub opClienteEventual_CheckedChanged(sender As Object, e As EventArgs) Handles opCliente_eventual.CheckedChanged
        ' Switching to an eventual customer enables the hand-entry fields and clears the customer
        ' boxes listed below, so values from a previously loaded registered customer are not
        ' carried over in them.
        If opCliente_eventual.Checked Then
            txtTipo_documento.Enabled = True
            txtNumero_documento.Enabled = True
            txtNombre.Enabled = True
            txtTipo_condicion_iva.Enabled = True
            '-----------------------------------
            '* INHABILITO BOTONES Y CONTROLES
            '* PARA UN CLIENTE REGISTRADO
            '-----------------------------------
            txtNumero_cliente.Enabled = False
            cmdBuscarCliente.Enabled = False
            cmdNuevo_cliente.Enabled = False
            '----------------------------------
            '* PONGO EN BLANCO LOS CONTROLES PARA EL ALTA DE UN CLIENTE EVENTUAL
            '----------------------------------
            txtNumero_cliente.Text = ""
            txtNombre.Text = ""
            txtNumero_documento.Text = ""
            ' The IVA condition is cleared and then set to Consumidor_final, together with DU as
            ' the document type and de_contado as the sale condition, as defaults for a walk-in
            ' sale.
            txtTipo_condicion_iva.SelectedIndex = -1
            txtTipo_condicion_venta.SelectedValue = CInt(mTiposGeneral.TiposCondicionVentaENUM.de_contado)
            txtCalle.Text = ""
            txtNumero_casa.Text = ""
            txtPiso.Text = ""
            txtDpto.Text = ""
            txtLocalidad.Text = ""
            txtCP.Text = ""
            txtCodigo_provincia.SelectedIndex = -1

            txtTipo_condicion_iva.SelectedValue = CInt(mTiposGeneral.TiposCondicionIVAClientesENUM.Consumidor_final)
            txtTipo_documento.SelectedValue = mTiposGeneral.TiposDocumentoENUM.DU ' DU (DNI)

            '-------------------------------------------------------------------------------------
            '* RECUPERO LA LISTA DE PRECIOS RECIBIDA POR PARAMETRO
            '-------------------------------------------------------------------------------------
            If PARAMETRO_CODIGO_LISTA_PRECIOS <> Integer.MinValue Then
                txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS
            Else
                txtCodigo_lista_precios.SelectedIndex = -1
            End If

            txtPorcentaje_descuento.Text = Format(0, "###,###,##0.00")
            txtNombre.Focus()
            ' The account summary in the status bar relates to a registered customer and is
            ' blanked.
            ResumenCuentaToolStripStatusLabel2.Text = ""
        End If

    End Sub

    '*-----------------------------------------------
    '* CONTROLES VALIDACION ACTUALIZACION GRILLA
    '* DE ITEMS
    '*-----------------------------------------------
    Private Sub dg_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dg.CellBeginEdit
        ' A price list must be selected before any cell can be edited; otherwise the edit is
        ' cancelled and focus moves to the list box.
        If txtCodigo_lista_precios.SelectedValue Is Nothing Then
            MessageBox.Show("Debe indicar la lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            txtCodigo_lista_precios.Focus()
        Else
            ' Lines with at least one delivery-note link row are locked, because their quantity is
            ' managed by PROCESA_IMPUTACION_REMITOS, which subtracts it and adds it back; a hand
            ' edit would throw that arithmetic off.
            If dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Select("RENGLON = " & dg.Rows(e.RowIndex).Cells(dgcRenglon.Name).Value.ToString()).Count > 0 Then
                MessageBox.Show("Los Items imputados a remitos solo pueden cambiarse a traves del botón Imputar remitos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            Else
                ' The main toolbar is disabled while a cell on an unlinked line is being edited.
                ToolStrip1.Enabled = False
            End If
        End If

    End Sub


End Class
