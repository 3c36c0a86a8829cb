' Manual sales-invoice form logic, covering customer entry, item lines, the global discount and
' the payment dialog. Items live in dtITEMS and are edited through the item dialog; after each
' change, TOTALIZA adds up the lines, spreads the discount over them and rebuilds
' dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS. Customer data comes from the registered-customer
' number, the customer search, the new-customer dialog or the AFIP padron lookup, and the
' opCliente_registrado toggle decides which fields are editable. TOTALIZA writes txtImporte_total,
' which MostrarDialogoPago later parses, so totals must be current before the payment dialog
' opens. Shared state includes renglon, PARAMETRO_CODIGO_LISTA_PRECIOS, IMPORTE_DESCUENTO,
' dsASIENTOS_TESORERIA and RetencionIVA.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_ventas_facturas_manual_C
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens either the collections dialog or the payments dialog for the current invoice, chosen
    ''' by the sign of the selected voucher type, and returns True only when the user accepts it. On
    ''' acceptance the treasury entries dataset (and, for collections, the VAT retention) are copied
    ''' back into this form's fields, so a second call starts from what the user already entered; on
    ''' cancel those fields keep their previous values.
    ''' </summary>
    Private Function MostrarDialogoPago() As Boolean

        MostrarDialogoPago = False

        ' A sign of 1 takes the collections branch; any other value returned by SELECT_SIGNO takes
        ' the payments branch.
        If oTIPOS_COMPROBANTE.SELECT_SIGNO(CShort(txtTipo_comprobante.SelectedValue)) = 1 Then

            With frmMovimientos_tesoreria_cobros
                .PARAMETRO_NUMERO_CAJA = NUMERO_CAJA
                .PARAMETRO_NOMBRE = txtNombre.Text
                .PARAMETRO_TIPO_MOVIMIENTO = Fenix_Datos_GT.mTiposGeneral.TiposMovimientosTesoreriaENUM.Venta_facturas
                .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = PARAMETRO_NUMERO_LOCAL
                .PARAMETRO_REGISTRO_MOVIMIENTO = PARAMETRO_REGISTRO
                ' txtImporte_total holds the text TOTALIZA formats with group separators, e.g.
                ' "1,234.50"; Decimal.Parse with the current culture reads that back, but it
                ' throws FormatException if the box holds text it cannot parse.
                .PARAMETRO_TOTAL_COMPROBANTE = Decimal.Parse(txtImporte_total.Text)
                .PARAMETRO_ADMITE_RETENCIONES = False
                .PARAMETRO_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
                .PARAMETRO_RETENCION_SUFRIDA_IVA = RetencionIVA
                ' Date.Parse uses the current culture, so the dd/MM/yyyy text written by
                ' dtpFecha_CloseUp is read correctly only under a day-first culture; invalid text
                ' throws.
                .PARAMETRO_FECHA = Date.Parse(txtFecha.Text)
                .ShowDialog()
                If Not .CANCELADO Then
                    dsASIENTOS_TESORERIA = .PARAMETRO_ASIENTOS_TESORERIA
                    RetencionIVA = .PARAMETRO_RETENCION_SUFRIDA_IVA
                    MostrarDialogoPago = True
                Else
                    MostrarDialogoPago = False
                End If
                ' The results are read above before disposing, because the dialog's properties
                ' must not be relied on after Dispose.
                .Dispose()
            End With

        Else

            With frmMovimientos_tesoreria_pagos
                ' Int32.MinValue is passed as the provider number, the same no-value marker this
                ' form receives from the customer search.
                .PARAMETRO_NUMERO_PROVEEDOR = Int32.MinValue
                .PARAMETRO_NUMERO_CAJA = NUMERO_CAJA
                .PARAMETRO_TIPO_MOVIMIENTO = Fenix_Datos_GT.mTiposGeneral.TiposMovimientosTesoreriaENUM.Venta_facturas
                .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = PARAMETRO_NUMERO_LOCAL
                .PARAMETRO_REGISTRO_MOVIMIENTO = PARAMETRO_REGISTRO
                ' Retentions are allowed only when the selected document type's value equals 1;
                ' CShort fails if nothing is selected.
                .PARAMETRO_ADMITE_RETENCIONES = (CShort(txtTipo_documento.SelectedValue) = 1)
                .PARAMETRO_TOTAL_COMPROBANTE = Decimal.Parse(txtImporte_total.Text)
                .PARAMETRO_DATASET_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
                .PARAMETRO_FECHA = Date.Parse(txtFecha.Text)
                .ShowDialog()
                If Not .CANCELADO Then
                    dsASIENTOS_TESORERIA = .PARAMETRO_DATASET_ASIENTOS_TESORERIA
                    MostrarDialogoPago = True
                Else
                    MostrarDialogoPago = False
                End If
                .Dispose()
            End With

        End If

    End Function

    Private Sub txtNumero1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero1.GotFocus

        txtNumero1.SelectAll()

    End Sub

    Private Sub txtNumero1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1.KeyPress

        KeyPressed(e, KeyPressedENUM.Numeric)

    End Sub

    ''' <summary>
    ''' Pads the first number part with zeros to five digits, e.g. "12" becomes "00012". Text that
    ''' does not parse as Int16 (empty, or above 32767) is left as typed.
    ''' </summary>
    Private Sub txtNumero1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero1.LostFocus

        'ACÁ VAN LAS FORMATEADORAS DE NUMEROS

        Dim Numero_int As Int16

        If Int16.TryParse(txtNumero1.Text, Numero_int) Then
            txtNumero1.Text = Format(Numero_int, "00000")
        End If

    End Sub
    Private Sub txtNumero2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero2.GotFocus

        txtNumero2.SelectAll()

    End Sub

    Private Sub txtNumero2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2.KeyPress

        KeyPressed(e, KeyPressedENUM.Numeric)

    End Sub

    ''' <summary>
    ''' Pads the second number part to eight digits, e.g. "345" becomes "00000345"; longer numbers
    ''' keep all their digits, since the format adds zeros but never cuts any.
    ''' </summary>
    Private Sub txtNumero2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero2.LostFocus

        'ACÁ VAN LAS FORMATEADORAS DE NUMEROS

        Dim Numero_int As Int64

        If Int64.TryParse(txtNumero2.Text, Numero_int) Then
            txtNumero2.Text = Format(Numero_int, "00000000")
        End If

    End Sub

    Private Sub txtFecha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha.GotFocus

        txtFecha.SelectAll()

    End Sub

    Private Sub txtFecha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha.KeyPress

        KeyPressed(e, KeyPressedENUM.Numeric)

    End Sub

    ''' <summary>
    ''' Anything other than a No answer sets CANCELADO and hides the form instead of closing it, so
    ''' the caller can still read CANCELADO afterwards.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        If MessageBox.Show("Está seguro que desea cancelar el comprobante?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.No Then
            CANCELADO = True
            Me.Hide()
        End If

    End Sub

    Private Sub dtpFecha_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFecha.CloseUp

        ' The picked date is written in the same dd/MM/yyyy text form that MostrarDialogoPago
        ' later parses.
        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")
        txtFecha.Focus()
        ' The focus and TAB move the cursor off txtFecha the same way a typed entry would, so the
        ' next field gets focus.
        SendKeys.Send("{TAB}")

    End Sub

    Private Sub AgregarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AgregarToolStripMenuItem.Click

        AgregarCodigoToolStripButton_Click(sender, e)

    End Sub

    Private Sub ModificarImporteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarImporteToolStripMenuItem.Click

        ModificarToolStripButton_Click(sender, e)

    End Sub

    Private Sub txtTipo_comprobante_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_comprobante.KeyPress

        KeyPressed(e, KeyPressedENUM.LimpiarListBox)

    End Sub

    Private Sub txtTipo_regimen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_regimen.KeyPress

        KeyPressed(e, KeyPressedENUM.LimpiarListBox)

    End Sub

    ''' <summary>
    ''' Switches between a registered customer, identified only by number, and a walk-in customer
    ''' typed by hand. Manual fields are disabled in the registered case, and
    ''' txtNumero_cliente_LostFocus runs at once to reload the data for whatever number is already
    ''' in the box.
    ''' </summary>
    Private Sub opClienteRegistrado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opCliente_registrado.CheckedChanged

        If opCliente_registrado.Checked Then
            txtTipo_documento.Enabled = False
            txtNumero_documento.Enabled = False
            txtNombre.Enabled = False
            txtTipo_condicion_iva.Enabled = False
            txtNumero_cliente.Enabled = True
            cmdBuscarCliente.Enabled = True
            txtNumero_cliente_LostFocus(sender, e)
            txtNumero_cliente.Focus()
        Else
            txtTipo_documento.Enabled = True
            txtNumero_documento.Enabled = True
            txtNombre.Enabled = True
            txtTipo_condicion_iva.Enabled = True
            txtNumero_cliente.Enabled = False
            cmdBuscarCliente.Enabled = False
            'CLIENTE INEXISTENTE
            txtNumero_cliente.Text = ""
            'CARGAR A MANO
            txtTipo_documento.SelectedIndex = -1
            txtNumero_documento.Text = ""
            txtNombre.Text = ""
            txtTipo_condicion_iva.SelectedValue = CInt(Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.No_categorizado)
            txtCondicion_venta.SelectedValue = CInt(Fenix_Datos_GT.mTiposGeneral.TiposCondicionVentaENUM.INDEFINIDO)
            txtCalle.Text = ""
            txtNumero_casa.Text = ""
            txtPiso.Text = ""
            txtDpto.Text = ""
            txtLocalidad.Text = ""
            txtCP.Text = ""
            txtCodigo_provincia.SelectedIndex = -1
            txtNombre.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The type check skips the cases where SelectedValue is not an Int16, such as Nothing after
    ''' SelectedIndex = -1 or during data binding; then the document-number box keeps its current
    ''' state. A final-consumer document type disables the number box, and any other type enables
    ''' it.
    ''' </summary>
    Private Sub txtTipo_documento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTipo_documento.SelectedIndexChanged

        If TypeOf txtTipo_documento.SelectedValue Is Int16 Then
            If CShort(txtTipo_documento.SelectedValue) <> TiposDocumentoENUM.Consumidor_final Then
                txtNumero_documento.Enabled = True
            Else
                txtNumero_documento.Enabled = False
            End If
        End If

    End Sub

    Private Sub AgregarCodigoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub QuitarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub txtNumero_casa_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_casa.GotFocus

        txtNumero_casa.SelectAll()

    End Sub

    Private Sub txtNumero_casa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_casa.KeyPress

        KeyPressed(e, KeyPressedENUM.Numeric_symbols)

    End Sub

    Private Sub txtPiso_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPiso.GotFocus

        txtPiso.SelectAll()

    End Sub

    Private Sub txtPiso_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiso.KeyPress

        KeyPressed(e, KeyPressedENUM.Numeric_symbols)

    End Sub

    Private Sub txtDpto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDpto.GotFocus

        txtDpto.SelectAll()

    End Sub

    Private Sub txtDpto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDpto.KeyPress

        KeyPressed(e, KeyPressedENUM.Numeric_symbols)

    End Sub

    Private Sub txtCodigo_provincia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_provincia.KeyPress

        KeyPressed(e, KeyPressedENUM.LimpiarListBox)

    End Sub

    Private Sub txtNumero_vendedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_vendedor.KeyPress

        KeyPressed(e, KeyPressedENUM.LimpiarListBox)

    End Sub

    ''' <summary>
    ''' Recomputes subtotal, discount and total from dtITEMS and rebuilds the invoice item table
    ''' from scratch. Each line gets a share of the global discount in proportion to its amount, and
    ''' all tax fields are forced to zero, so the taxed amount is just line total minus its discount
    ''' share. It must run after every change to dtITEMS or the discount, otherwise
    ''' VENTAS_FACTURAS_ITEMS and the total shown go stale.
    ''' </summary>
    Private Sub TOTALIZA()

        ' When parsing fails, TryParse has already set IMPORTE_DESCUENTO to zero, but the method
        ' exits before touching the totals or the item table.
        If Not Decimal.TryParse(txtImporte_descuento.Text, IMPORTE_DESCUENTO) Then
            oMessageBox.MostrarError("Importe descuento inválido.", "Factura manual.", "", Nothing)
            Exit Sub
        End If

        IMPORTE_DESCUENTO = Redondeo(IMPORTE_DESCUENTO, 2)
        importe_subtotal = 0

        Dim rItem As DataSetMovimientos_ventas_facturas_C.ITEMSRow

        ' The subtotal is the plain sum of each line's IMPORTE_TOTAL; the discount is not yet
        ' applied.
        For Each rItem In dtITEMS.Rows

            importe_subtotal += rItem.IMPORTE_TOTAL

        Next

        'BORRA EL DS DE ITEMS NECESARIO PARA LA FACTURA ELECTRONICA
        'PARA LUEGO VOLVER A CARGAR DESDE LA GRILLA
        'ESTE DESCUENTO NO FIGURA COMO ITEM SINO COMO UN DESCUENTO GLOBAL
        dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows.Clear()

        Dim p As Integer
        For p = 0 To dtITEMS.Rows.Count - 1
            rItem = dtITEMS.Rows(p)
            Dim rFactura_item As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.NewVENTAS_FACTURAS_ITEMSRow
            rFactura_item.RENGLON = rItem.RENGLON
            rFactura_item.CODIGO = rItem.CODIGO
            rFactura_item.DESCRIPCION = rItem.DESCRIPCION
            rFactura_item.TIPO_UNIDAD_MEDIDA = rItem.TIPO_UNIDAD_MEDIDA
            rFactura_item.UNIDAD_MEDIDA = rItem.UNIDAD_MEDIDA
            ' CANTIDAD, PRECIO and PORCENTAJE_BONIFICACION are stored as formatted text in
            ' dtITEMS, so they are parsed back to Decimal here with the current culture.
            rFactura_item.CANTIDAD = Decimal.Parse(rItem.CANTIDAD)
            rFactura_item.PRECIO = Decimal.Parse(rItem.PRECIO)
            rFactura_item.PRECIO_NETO = Decimal.Parse(rItem.PRECIO)
            rFactura_item.PRECIO_TABLA_ITEMS = Decimal.Parse(rItem.PRECIO)
            rFactura_item.PORCENTAJE_BONIFICACION = Decimal.Parse(rItem.PORCENTAJE_BONIFICACION)
            rFactura_item.IMPORTE_TOTAL = rItem.IMPORTE_TOTAL
            'PRORRATEA EL IMPORTE DE DESCUENTO
            If importe_subtotal <> 0 Then
                rFactura_item.IMPORTE_DESCUENTO = Redondeo(rItem.IMPORTE_TOTAL * (IMPORTE_DESCUENTO / importe_subtotal), 2)
            Else
                rFactura_item.IMPORTE_DESCUENTO = 0
            End If
            rFactura_item.TIPO_PORCENTAJE_IVA = mTiposGeneral.TiposPorcentajesIVAENUM.TASA_0
            rFactura_item.PORCENTAJE_IVA = 0
            rFactura_item.PORCENTAJE_IMPUESTO_INTERNO = 0
            rFactura_item.IMPUESTO_INTERNO_FIJO = False
            rFactura_item.IMPORTE_IMPUESTO_ICLYGN = 0
            rFactura_item.IMPORTE_IMPUESTO_TH = 0
            rFactura_item.IMPUESTO_ICLYGN = 0
            rFactura_item.IMPUESTO_TH = 0
            rFactura_item.IMPORTE_BONIFICACION = rItem.IMPORTE_BONIFICACION
            'NO USÁ EL CAMPO CENTRALIZA DE ACÁ, POR
            'LO TANTO EL IMPORTE GRAVADO ES SIMPRE IGUAL AL
            'IMPORTE_TOTAL_CON_DESCUENTO
            rFactura_item.IMPORTE_GRAVADO = rFactura_item.IMPORTE_TOTAL - rFactura_item.IMPORTE_DESCUENTO
            rFactura_item.IMPORTE_EXENTO = 0
            rFactura_item.IMPORTE_NO_GRAVADO = 0
            rFactura_item.IMPORTE_IVA = 0
            rFactura_item.IMPORTE_IMPUESTOS_INTERNOS = 0
            rFactura_item.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO = 0
            rFactura_item.CANTIDAD_REMITIDO = rItem.CANTIDAD_REMITIDO
            rFactura_item.CANTIDAD_ANULADO = 0
            ' Activity code, purchase price, cost date and package value are looked up per item
            ' code from the item table, not taken from the grid row.
            rFactura_item.CODIGO_ACTIVIDAD = oTABLA_ITEMS_VENTA.SELECT_CODIGO_ACTIVIDAD(rItem.CODIGO, PARAMETRO_TIPO_ACTIVIDAD)
            rFactura_item.PRECIO_COMPRA = oTABLA_ITEMS_VENTA.SELECT_PRECIO_COMPRA(rItem.CODIGO, Nothing)
            Dim FechaPrecioCompraExistente As DateTime = oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(rItem.CODIGO, Nothing)
            ' A DateTime.MinValue cost date means the item has no recorded cost date, and that
            ' marker is stored unchanged.
            If oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(rItem.CODIGO, Nothing) <> DateTime.MinValue Then
                rFactura_item.FECHA_PRECIO_COMPRA = FechaPrecioCompraExistente
            Else
                rFactura_item.FECHA_PRECIO_COMPRA = DateTime.MinValue
            End If
            rFactura_item.BULTO = oTABLA_ITEMS_VENTA.SELECT_BULTO(rItem.CODIGO)
            rFactura_item.NUMERO_LOTE = rItem.NUMERO_LOTE
            rFactura_item.TIPO_ITEM_STOCK = rItem.TIPO_ITEM_STOCK
            rFactura_item.CODIGO_LISTA_PRECIOS = rItem.CODIGO_LISTA_PRECIOS
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.AddVENTAS_FACTURAS_ITEMSRow(rFactura_item)
        Next

        ' The total is subtotal minus discount, e.g. 100 - 10 = 90. All three boxes are rewritten
        ' with the current culture's separators, e.g. 1234.5 shows as "1,234.50".
        importe_total = importe_subtotal - IMPORTE_DESCUENTO

        txtImporte_subtotal.Text = Format(importe_subtotal, "###,###,##0.00")
        txtImporte_descuento.Text = Format(IMPORTE_DESCUENTO, "###,###,##0.00")
        txtImporte_total.Text = Format(importe_total, "###,###,##0.00")

    End Sub

    ''' <summary>
    ''' After a new customer is saved, its number is placed in the customer box, and the TAB moves
    ''' focus on so that box's lost-focus handling runs for the new number.
    ''' </summary>
    Private Sub cmdNuevo_cliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo_cliente.Click

        With frmArchivos_clientes_grabar
            .ShowDialog()
            If Not .CANCELADO Then
                txtNumero_cliente.Text = .txtNumero.Text
                txtNumero_cliente.Focus()
                SendKeys.Send("{TAB}")
            End If
            .Dispose()
        End With

    End Sub

    Private Sub txtImporte_descuento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_descuento.GotFocus

        txtImporte_descuento.SelectAll()

    End Sub

    Private Sub txtImporte_descuento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_descuento.KeyPress

        KeyPressed(e, KeyPressedENUM.Price)

    End Sub

    ''' <summary>
    ''' Invalid or empty discount text is turned into 0.00 before totalizing, so the parse inside
    ''' TOTALIZA succeeds when called from here.
    ''' </summary>
    Private Sub txtImporte_descuento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_descuento.LostFocus

        'TOTALIZA LA TABLA DE ITEMS

        Dim Importe_aux As Decimal

        If Not Decimal.TryParse(txtImporte_descuento.Text, Importe_aux) Then
            Importe_aux = 0
        End If

        txtImporte_descuento.Text = Format(Importe_aux, "###,###,##0.00")

        TOTALIZA()

    End Sub

    ''' <summary>
    ''' The customer search returns Int32.MinValue when nothing is chosen, and then the form is left
    ''' unchanged.
    ''' </summary>
    Private Sub PadrónDeClientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PadrónDeClientesToolStripMenuItem.Click

        Dim Numero_de_cliente As Int32

        Numero_de_cliente = oBuscar_cliente.Buscar

        If Numero_de_cliente <> Int32.MinValue Then
            ' Checking the option runs the registered-customer branch, which reloads the old
            ' number. The chosen number is then written and its lost-focus handler is called
            ' again, so the new customer's data is loaded last.
            opCliente_registrado.Checked = True
            txtNumero_cliente.Text = Numero_de_cliente.ToString
            txtNumero_cliente_LostFocus(sender, e)
            dg.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Same flow as the customer search, but the number comes from the customer just created in the
    ''' new-customer dialog.
    ''' </summary>
    Private Sub AgregarClienteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarClienteToolStripMenuItem.Click

        With frmArchivos_clientes_grabar
            .ShowDialog()
            If Not .CANCELADO Then
                opCliente_registrado.Checked = True
                txtNumero_cliente.Text = .txtNumero.Text
                txtNumero_cliente_LostFocus(sender, e)
                dg.Focus()
            End If
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Fills a walk-in customer from an AFIP padron lookup, truncating to the lengths the form
    ''' uses: name 40, street 20, locality 40.
    ''' </summary>
    Private Sub DesdeServidorAFIPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesdeServidorAFIPToolStripMenuItem.Click

        With frmBuscar_WS_PadronA5
            .ShowDialog()
            If Not .CANCELADO Then

                ' This option is set before any field is written, because switching away from a
                ' registered customer clears the name, document and address fields.
                opClienteEventual.Checked = True

                Dim Persona As FE.WSPadronA5.personaReturn = .PERSONA5

                ' If the record has no razonSocial, the name is built from surname and first name;
                ' Left returns shorter strings unchanged.
                txtNombre.Text = Microsoft.VisualBasic.Left(If(Persona.datosGenerales.razonSocial, Persona.datosGenerales.apellido & " " & Persona.datosGenerales.nombre), 40)
                txtNumero_documento.Text = Persona.datosGenerales.idPersona.ToString
                txtTipo_documento.SelectedValue = Fenix_Datos_GT.mTiposGeneral.TiposDocumentoENUM.CUIT
                Dim Domicilio_fiscal As FE.WSPadronA5.domicilio = Persona.datosGenerales.domicilioFiscal
                txtCalle.Text = Microsoft.VisualBasic.Left(Domicilio_fiscal.direccion, 20)
                txtLocalidad.Text = Microsoft.VisualBasic.Left(Domicilio_fiscal.localidad, 40)
                txtCP.Text = Domicilio_fiscal.codPostal
                ' The service's province id is mapped to this application's province code through
                ' oTIPOS_PROVINCIA.
                txtCodigo_provincia.SelectedValue = oTIPOS_PROVINCIA.SELECT_CODIGO(Domicilio_fiscal.idProvincia)

            End If
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' The dialog edits a copy of the associated-voucher table, so cancelling leaves the invoice's
    ''' own table untouched. On accept, the table is cleared and each returned row is imported,
    ''' which replaces the previous set entirely.
    ''' </summary>
    Private Sub AsociarComprobantesToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsociarComprobantesToolStripButton1.Click

        With frmMovimientos_ventas_facturas_dialogo_comprobantes_asociados1
            Dim dtComprobantes_asociados As DataTable = CType(dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Copy, DataTable)
            .VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS = dtComprobantes_asociados
            .ShowDialog()
            If Not .cancelado Then
                dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Clear()
                For Each rComprobantes_asociados As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow In .VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS
                    dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.ImportRow(rComprobantes_asociados)
                Next
            End If
            .Dispose()
        End With

        ' The button caption shows the current count, e.g. "Asociar comprobantes (2)", or the
        ' ellipsis form when none are associated.
        If dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count > 0 Then
            AsociarComprobantesToolStripButton1.Text = "Asociar comprobantes (" & dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count.ToString.Trim & ")"
        Else
            AsociarComprobantesToolStripButton1.Text = "Asociar comprobantes ..."
        End If

    End Sub

    ''' <summary>
    ''' Adds an item line. A registered customer's number must parse and exist, while a walk-in
    ''' customer is sent to the item dialog as 0.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarToolStripButton1.Click

        Dim Numero_cliente As Int32

        If opCliente_registrado.Checked Then

            If Not Int32.TryParse(txtNumero_cliente.Text, Numero_cliente) Then
                MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                If Not oTABLA_CLIENTES.EXISTE(Numero_cliente) Then
                    MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

        Else

            Numero_cliente = 0

        End If

        'BUSCA AUTOMÁTICAMENTE LA LISTA DE PRECIOS
        'SI NO LA ENCONTRO A MANO
        If PARAMETRO_CODIGO_LISTA_PRECIOS = 0 Then
            PARAMETRO_CODIGO_LISTA_PRECIOS = oBuscar_listas_precio.Buscar(Int32.MinValue)
            If PARAMETRO_CODIGO_LISTA_PRECIOS = 0 Then
                Exit Sub
            Else
                txtCodigoListaPreciosToolStripStatusLabel6.Text = PARAMETRO_CODIGO_LISTA_PRECIOS.ToString
            End If
        End If

        With frmMovimientos_ventas_facturas_items_C
            .PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.Electronica_a_consumidores_finales_con_monotributo_sin_item_stock
            .PARAMETRO_NUMERO_CLIENTE = Numero_cliente
            .PARAMETRO_CODIGO_LISTA_PRECIOS = Me.PARAMETRO_CODIGO_LISTA_PRECIOS
            .PARAMETRO_PERFIL_VENTA = Int32.MinValue
            .ShowDialog()
            If Not .CANCELADO Then
                ' renglon grows only when a line is accepted, and this method never lowers it, so
                ' each line gets a new RENGLON that FindByRENGLON can locate later.
                renglon += 1
                Dim rItem As DataSetMovimientos_ventas_facturas_C.ITEMSRow
                rItem = dtITEMS.NewITEMSRow
                'LLENA EL RENGLON DE ITEM
                rItem.RENGLON = renglon
                rItem.CODIGO = .txtCodigo.Text
                rItem.DESCRIPCION = .txtDescripcion.Text
                rItem.TIPO_UNIDAD_MEDIDA = Int16.Parse(.txtTipo_unidad_medida.Text)
                rItem.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                ' Quantity, price and discount percentage are kept as the dialog's text; TOTALIZA
                ' parses them back to Decimal.
                rItem.CANTIDAD = .txtCantidad.Text
                rItem.PRECIO = .txtPrecio.Text
                rItem.PORCENTAJE_BONIFICACION = .txtPorcentaje_bonificacion.Text
                rItem.IMPORTE_BONIFICACION = Decimal.Parse(.txtImporte_bonificacion.Text)
                rItem.IMPORTE_TOTAL = Decimal.Parse(.txtImporte_total.Text)
                rItem.CANTIDAD_REMITIDO = 0
                rItem.NUMERO_LOTE = ""
                'EL TIPO DE ITEM STOCK PUEDE SER TICKET o NO
                rItem.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
                rItem.CODIGO_LISTA_PRECIOS = 0
                'AGREGA EL RENGLÓN A LA GRILLA
                dtITEMS.Rows.Add(rItem)
                'TOTALIZA LA TABLA DE ITEMS
                TOTALIZA()
            End If
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Edits the selected grid line in place through the same item dialog. The grid's renglon cell
    ''' is used to find the dtITEMS row, and the same customer checks as for adding apply.
    ''' </summary>
    Private Sub ModificarToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton2.Click

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un renglón.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            Dim Renglon_corr As Int16 = CShort(dg.CurrentRow.Cells(dgcRenglon.Name).Value)
            Dim rItem As DataSetMovimientos_ventas_facturas_C.ITEMSRow
            rItem = dtITEMS.FindByRENGLON(Renglon_corr)

            Dim Numero_cliente As Int32

            If opCliente_registrado.Checked Then

                If Not Int32.TryParse(txtNumero_cliente.Text, Numero_cliente) Then
                    MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else
                    If Not oTABLA_CLIENTES.EXISTE(Numero_cliente) Then
                        MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End If

            Else

                Numero_cliente = 0

            End If

            With frmMovimientos_ventas_facturas_items_C
                .CANTIDAD_REMITIDO = rItem.CANTIDAD_REMITIDO
                .PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.Electronica_a_consumidores_finales_con_monotributo_sin_item_stock
                .PARAMETRO_PERFIL_VENTA = Int32.MinValue
                .PARAMETRO_NUMERO_CLIENTE = Numero_cliente
                .PARAMETRO_CODIGO_LISTA_PRECIOS = Me.PARAMETRO_CODIGO_LISTA_PRECIOS
                ' The item code and item search are locked, so an edit changes amounts and details
                ' but never which item the line refers to.
                .txtCodigo.Enabled = False
                .cmdBuscar_item_venta.Enabled = False
                'CARGA LA VENTANA DE ITEMS CON LOS DATOS DEL ITEM EXISTENTE
                .txtCodigo.Text = rItem.CODIGO
                .txtDescripcion.Text = rItem.DESCRIPCION
                .txtTipo_unidad_medida.Text = rItem.TIPO_UNIDAD_MEDIDA.ToString
                .txtUnidad_medida.Text = rItem.UNIDAD_MEDIDA
                ' The dialog is preloaded with the row's current values; CANTIDAD and PRECIO use
                ' the form's shared formats, so they read the same as newly added lines.
                .txtCantidad.Text = Format(rItem.CANTIDAD, FORMATO_CANTIDAD)
                .txtPrecio.Text = Format(rItem.PRECIO, FORMATO_PRECIO)
                .txtPorcentaje_bonificacion.Text = Format(rItem.PORCENTAJE_BONIFICACION, "###,###,##0.00")
                .txtImporte_bonificacion.Text = Format(rItem.IMPORTE_BONIFICACION, "###,###,##0.00")
                .txtImporte_total.Text = Format(rItem.IMPORTE_TOTAL, "###,###,##0.00")
                .txtNumero_lote.Text = rItem.NUMERO_LOTE
                .TIPO_ITEM_STOCK = rItem.TIPO_ITEM_STOCK
                .ShowDialog()
                If Not .CANCELADO Then
                    rItem.CODIGO = .txtCodigo.Text
                    rItem.DESCRIPCION = .txtDescripcion.Text
                    rItem.TIPO_UNIDAD_MEDIDA = Int16.Parse(.txtTipo_unidad_medida.Text)
                    rItem.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                    ' On accept, the values come from the dialog's computed properties rather than
                    ' its text boxes and are stored back as formatted text. Because the row is
                    ' changed in place, the grid shows the edit and TOTALIZA rebuilds the invoice
                    ' items from it.
                    rItem.CANTIDAD = Format(.CANTIDAD, FORMATO_CANTIDAD)
                    rItem.PRECIO = Format(.PRECIO, FORMATO_PRECIO)
                    rItem.PORCENTAJE_BONIFICACION = Format(.PORCENTAJE_BONIFICACION, "###,###,##0.00")
                    rItem.IMPORTE_BONIFICACION = .IMPORTE_BONIFICACION
                    rItem.IMPORTE_TOTAL = .IMPORTE_TOTAL
                    rItem.NUMERO_LOTE = .txtNumero_lote.Text
                    'EL TIPO DE ITEM STOCK PUEDE SER TICKET o NO
                    rItem.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
                    'TOTALIZA LA TABLA DE ITEMS
                    TOTALIZA()
                End If
                .Dispose()
            End With

        End If

    End Sub

End Class
