' Saves a manual type A sales voucher. The handler checks the header fields in order and stops at
' the first failure, showing a message and usually moving focus to the control at fault. It then
' checks for duplicates and runs lookup dialogs for delivery control, warehouse, cash register,
' business unit and establishment. It collects payment and CAE or CAI data, then inserts or
' updates the voucher inside one SQL transaction. PARAMETRO_REGISTRO picks the path: zero means a
' new voucher, anything else means editing that register. Totals such as SUMA_IMPORTE_GRAVADO, the
' item rows in dsVENTAS_FACTURAS and the treasury rows in dsASIENTOS_TESORERIA are read from
' form-level state that this handler does not compute.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports System.Data.SqlClient
Imports Gma.QrCodeNet.Encoding


Partial Public Class frmMovimientos_ventas_facturas_manual_A
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' An early exit writes nothing to the database. Form fields already changed by then stay
    ''' changed: SUMA_IMPORTE_DESCUENTO, TIPO_CONTROL_ENTREGA, NUMERO_ALMACEN, NUMERO_CAJA,
    ''' SUMA_IMPORTE_CONTADO and possibly the sale condition combo. The next press of Save passes
    ''' those values back into the lookups.
    ''' </summary>
    Private Sub cmdGrabar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGrabar.Click

        Dim mFecha As Date
        ' Date.TryParse follows the current culture. mFecha later supplies the year for the
        ' duplicate checks, the license check and the INSERT date.
        If Date.TryParse(Me.txtFecha.Text, mFecha) = False Then
            MessageBox.Show("Fecha inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtFecha.Focus()
            Exit Sub
        End If

        Dim mNumero1 As Integer
        If Integer.TryParse(Me.txtNumero1.Text, mNumero1) = False Then
            MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtNumero1.Focus()
            Exit Sub
        End If

        ' The point of sale must exist in the points-of-sale table unless the voucher type is
        ' 1001. VB's And evaluates both operands, so EXISTE is called even for type 1001.
        If CShort(Me.txtTipo_comprobante.SelectedValue) <> 1001 And oTABLA_PUNTOS_VENTA.EXISTE(mNumero1) = False Then
            MessageBox.Show("El número de punto de venta no existe en la tabla de Puntos de Venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtNumero1.Focus()
            Exit Sub
        End If

        ' A point of sale whose emission form is not MANUAL only triggers a warning. The default
        ' button is No, so just pressing Enter cancels the save.
        If CShort(Me.txtTipo_comprobante.SelectedValue) <> 1001 And
            oTABLA_PUNTOS_VENTA.SELECT_TIPO_FORMA_EMISION_FACTURA(mNumero1) <> TiposFormaEmisionFacturaENUM.MANUAL Then
            If MessageBox.Show("El número de punto de venta no fue configurado para comprobantes manuales. Desea grabar de todas formas?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                Me.txtNumero1.Focus()
                Exit Sub
            End If
        End If

        Dim mNumero2 As Integer
        If Integer.TryParse(Me.txtNumero2.Text, mNumero2) = False Then
            MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtNumero2.Focus()
            Exit Sub
        End If

        If Me.txtTipo_comprobante.SelectedValue Is Nothing Then
            MessageBox.Show("Tipo de comprobante inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtTipo_comprobante.Focus()
            Exit Sub
        End If

        If Me.txtTipo_regimen.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione el régimen de facturación.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtTipo_regimen.Focus()
            Exit Sub
        End If

        ' Only an empty string is rejected, so a name made only of spaces passes.
        If Me.txtNombre.Text = "" Then
            MessageBox.Show("Indique el nombre.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtNombre.Focus()
            Exit Sub
        End If

        If IsNothing(Me.txtTipo_documento.SelectedValue) = True Then
            MessageBox.Show("Seleccione el tipo de documento.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtTipo_documento.Focus()
            Exit Sub
        End If

        ' Document type 99 is refused for A vouchers, as the message says.
        If CShort(Me.txtTipo_documento.SelectedValue) = 99 Then
            MessageBox.Show("Indique un tipo de documento válido para comprobantes 'A'.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If IsNothing(Me.txtTipo_condicion_iva.SelectedValue) = True Then
            MessageBox.Show("Seleccione la condición frente al IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtTipo_condicion_iva.Focus()
            Exit Sub
        End If

        If Me.txtCodigo_provincia.SelectedValue Is System.DBNull.Value Then
            MessageBox.Show("Seleccione la provincia del domicilio del cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtCodigo_provincia.Focus()
            Exit Sub
        End If

        If IsNothing(Me.txtTipo_condicion_venta.SelectedValue) = True Then
            MessageBox.Show("Seleccione la condición de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtTipo_condicion_venta.Focus()
            Exit Sub
        End If

        If IsNothing(Me.txtConcepto.SelectedValue) = True Then
            MessageBox.Show("Seleccione el concepto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtConcepto.Focus()
            Exit Sub
        End If

        If mDB.CuitValido(Me.txtNumero_documento.Text) = False Then
            MessageBox.Show("CUIT inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtNumero_documento.Focus()
            Exit Sub
        End If

        Dim mNumero_cliente As Integer
        ' For a registered customer, the customer number must parse and exist. The stored document
        ' type and number then overwrite the form fields. The customer's IVA condition is read
        ' from the customer table, not from the form combo, and must be Responsable Inscripto or
        ' Monotributo.
        If Me.opCliente_registrado.Checked = True Then
            If Integer.TryParse(Me.txtNumero_cliente.Text, mNumero_cliente) = False Then
                MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If oTABLA_CLIENTES.EXISTE(mNumero_cliente) = False Then
                MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                Me.txtTipo_documento.SelectedValue = oTABLA_CLIENTES.SELECT_TIPO_DOCUMENTO(mNumero_cliente)
                Me.txtNumero_documento.Text = oTABLA_CLIENTES.SELECT_NUMERO_DOCUMENTO(mNumero_cliente)
                If oTABLA_CLIENTES.SELECT_CONDICION_IVA(mNumero_cliente) <> TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO And
                        oTABLA_CLIENTES.SELECT_CONDICION_IVA(mNumero_cliente) <> TiposCondicionIVAClientesENUM.MONOTRIBUTO Then
                    MessageBox.Show("La condición en IVA del cliente no es Responsable Inscripto o Monotributo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.txtNumero_cliente.Focus()
                    Exit Sub
                End If
            End If
        Else
            ' Integer.MinValue is the "no customer" value sent to INSERT or UPDATE for an
            ' occasional customer. An occasional sale is refused if its document type and number
            ' already belong to a registered customer, and the message names that customer's
            ' number.
            mNumero_cliente = Integer.MinValue
            If CShort(Me.txtTipo_documento.SelectedValue) <> 99 Then
                If oTABLA_CLIENTES.EXISTE_DOCUMENTO(CShort(Me.txtTipo_documento.SelectedValue), Me.txtNumero_documento.Text) = True Then
                    MessageBox.Show("El número de documento indicado corresponde al cliente registrado Número " & oTABLA_CLIENTES.SELECT_NUMERO(CShort(Me.txtTipo_documento.SelectedValue), Me.txtNumero_documento.Text) & ". Cambie el tipo de cliente a Registrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else
                    mNumero_cliente = Integer.MinValue
                End If
            End If
        End If

        If Me.opClienteEventual.Checked = True And CByte(Me.txtTipo_condicion_venta.SelectedValue) = TiposCondicionVentaENUM.CorrienteDeCuenta Then
            MessageBox.Show("No puede emitir facturas en cuenta corriente a clientes eventuales.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtTipo_condicion_venta.Focus()
            Exit Sub
        End If


        If IsNothing(Me.txtConcepto.SelectedValue) = True Then
            MessageBox.Show("Seleccione el concepto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtConcepto.Focus()
            Exit Sub
        End If

        If CByte(Me.txtConcepto.SelectedValue) <> TiposConceptoFacturaVentaENUM.Productos Then
            If IsDate(Me.txtFecha_desde.Text) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtFecha_desde.Focus()
                Exit Sub
            End If

            If IsDate(Me.txtFecha_hasta.Text) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtFecha_hasta.Focus()
                Exit Sub
            End If

            If IsDate(Me.txtFecha_vencimiento_pago.Text) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtFecha_vencimiento_pago.Focus()
                Exit Sub
            End If
        End If

        ' The discount is parsed straight into the form field SUMA_IMPORTE_DESCUENTO. That value,
        ' rounded to two decimals, is what INSERT and UPDATE receive.
        If Decimal.TryParse(Me.txtImporte_descuento.Text, SUMA_IMPORTE_DESCUENTO) = False Then
            oMessageBox.MostrarError("Importe de descuento inválido.", "Grabar comprobante A", "", Nothing)
            Me.txtImporte_descuento.Focus()
            Exit Sub
        End If

        Dim mImporte_impuesto_internos As Decimal
        ' The values from this box and from txtImporte_impuesto_th are kept as locals. They are
        ' sent rounded to two decimals next to SUMA_IMPORTE_IMPUESTOS_INTERNOS.
        If Decimal.TryParse(Me.txtImporte_impuesto_iclygn.Text, mImporte_impuesto_internos) = False Then
            oMessageBox.MostrarError("Importe de descuento inválido.", "Grabar comprobante A", "", Nothing)
            Me.txtImporte_impuesto_iclygn.Focus()
            Exit Sub
        End If

        Dim mImporte_tasa_sanitaria As Decimal
        If Decimal.TryParse(Me.txtImporte_impuesto_th.Text, mImporte_tasa_sanitaria) = False Then
            oMessageBox.MostrarError("Importe de descuento inválido.", "Grabar comprobante A", "", Nothing)
            Me.txtImporte_impuesto_th.Focus()
            Exit Sub
        End If

        Dim mCodigo_provincia As Int16 = Me.txtCodigo_provincia.SelectedValue

        ' For a new voucher, a duplicate means the same voucher type, point of sale, number and
        ' year of mFecha already exist.
        If PARAMETRO_REGISTRO = 0 Then
            If oVENTAS_FACTURAS.EXISTE(Me.txtTipo_comprobante.SelectedValue,
                                             mNumero1,
                                             mNumero2,
                                             Year(mFecha)) = True Then
                oMessageBox.MostrarError("Factura existente.", "Grabar nueva factura manual de venta.", "", Nothing)
                Exit Sub
            End If
        Else
            ' When editing, the match is looked up by letter, point of sale, number and year. The
            ' local number is found by letter alone, while the register also uses the voucher
            ' type.
            Dim mNumeroLocal As Byte = oVENTAS_FACTURAS.SELECT_NUMERO_LOCAL(oTIPOS_COMPROBANTE.SELECT_LETRA(Me.txtTipo_comprobante.SelectedValue),
                                                                            mNumero1,
                                                                            mNumero2,
                                                                            Year(mFecha))

            ' A register of 0 means no voucher matched, so there is nothing to compare against the
            ' one being edited.
            Dim mRegistro As Integer = oVENTAS_FACTURAS.SELECT_REGISTRO(CType(CShort(Me.txtTipo_comprobante.SelectedValue), TiposComprobanteENUM),
                                                                        oTIPOS_COMPROBANTE.SELECT_LETRA(Me.txtTipo_comprobante.SelectedValue),
                                                                        mNumero1,
                                                                        mNumero2,
                                                                        Year(mFecha))
            If mRegistro <> 0 Then
                ' When editing, a match is rejected if either its local number or its register
                ' differs from the voucher being edited. Finding the edited voucher itself lets the
                ' save go on.
                If mNumeroLocal <> PARAMETRO_NUMERO_LOCAL Or mRegistro <> PARAMETRO_REGISTRO Then
                    oMessageBox.MostrarError("Factura existente.", "Modificar factura de venta.", "", Nothing)
                    Exit Sub
                End If
            End If
        End If

        ' Vouchers whose type letter is E cannot be saved from this form.
        If oTIPOS_COMPROBANTE.SELECT_LETRA(Me.txtTipo_comprobante.SelectedValue) = "E" Then
            oMessageBox.MostrarError("Tipo de comprobante no admitido en Comprobantes tipo A",
                                            "MOVIMIENTOS > VENTAS > FACTURACION > Factura manual", "", Nothing)
            Exit Sub
        End If

        ' Each lookup is given the current value. A result of 0 ends the save with no message, and
        ' otherwise the choice is stored in the form field.
        oBuscar_tipo_control_entrega_factura.Buscar(TIPO_CONTROL_ENTREGA)
        If oBuscar_tipo_control_entrega_factura.TIPO = 0 Then
            Exit Sub
        End If
        TIPO_CONTROL_ENTREGA = oBuscar_tipo_control_entrega_factura.TIPO

        ' Only stock control in a warehouse needs a warehouse number. In every other case
        ' NUMERO_ALMACEN is set to Int16.MinValue, which means "none".
        If TIPO_CONTROL_ENTREGA <> TiposControlEntregaFacturaVentaENUM.CONTROL_DE_STOCK_EN_ALMACEN Then
            NUMERO_ALMACEN = Int16.MinValue
        Else
            oBuscar_numero_almacen.Buscar(NUMERO_ALMACEN)
            If oBuscar_numero_almacen.NUMERO = 0 Then
                Exit Sub
            End If
            NUMERO_ALMACEN = oBuscar_numero_almacen.NUMERO
        End If

        ' The cash register lookup runs on every save, whatever the sale condition.
        oBuscar_numero_cajas.Buscar(False, NUMERO_CAJA)
        If oBuscar_numero_cajas.NUMERO = 0 Then
            Exit Sub
        End If

        NUMERO_CAJA = oBuscar_numero_cajas.NUMERO

        Dim mSigno As Int16

        ' A positive sign for the voucher type (invoices) sums debit minus credit of the treasury
        ' rows. Sign zero or negative takes the else branch and sums credit minus debit, so a
        ' credit note refunded through a 600 credit entry also gives 600 paid. The payment dialog
        ' opens only for cash sales with a non-zero total.
        If oTIPOS_COMPROBANTE.SELECT_SIGNO(Me.txtTipo_comprobante.SelectedValue) > 0 Then 'facturas

            If CByte(Me.txtTipo_condicion_venta.SelectedValue) = TiposCondicionVentaENUM.Contado Then

                If Decimal.Parse(Me.txtImporte_total.Text) <> 0 Then
                    ' If MostrarDialogoPago returns False, the save stops. Otherwise the dialog
                    ' leaves the payment lines in dsASIENTOS_TESORERIA, and that dataset is passed
                    ' to INSERT or UPDATE.
                    If MostrarDialogoPago() = False Then
                        Exit Sub
                    End If
                    ' The sum is reset before the loop because SUMA_IMPORTE_CONTADO is a form
                    ' field and may still hold a value from an earlier attempt.
                    SUMA_IMPORTE_CONTADO = 0
                    For Each oRow As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES
                        SUMA_IMPORTE_CONTADO += oRow.IMPORTE_DEBE - oRow.IMPORTE_HABER
                    Next
                Else
                    SUMA_IMPORTE_CONTADO = 0
                End If
            Else
                SUMA_IMPORTE_CONTADO = 0
            End If
            ' IMPORTE_PAGADO and SUMA_IMPORTE_CONTADO end up equal. Both are sent to the database.
            IMPORTE_PAGADO = SUMA_IMPORTE_CONTADO
        Else
            If CByte(Me.txtTipo_condicion_venta.SelectedValue) = TiposCondicionVentaENUM.Contado Then
                If Decimal.Parse(Me.txtImporte_total.Text) <> 0 Then
                    If MostrarDialogoPago() = False Then
                        Exit Sub
                    End If
                    SUMA_IMPORTE_CONTADO = 0
                    For Each oRow As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES
                        SUMA_IMPORTE_CONTADO += oRow.IMPORTE_HABER - oRow.IMPORTE_DEBE
                    Next
                Else
                    SUMA_IMPORTE_CONTADO = 0
                End If
            Else
                SUMA_IMPORTE_CONTADO = 0
            End If
            IMPORTE_PAGADO = SUMA_IMPORTE_CONTADO
        End If

        ' A cash sale must be covered exactly by the payment dialog. A total of 1000 with 600 paid
        ' leaves 400, and so does an overpayment, and either one switches the sale to current
        ' account before saving, or stops the save for an occasional customer.
        If CByte(Me.txtTipo_condicion_venta.SelectedValue) = TiposCondicionVentaENUM.Contado Then
            If Decimal.Parse(Me.txtImporte_total.Text) - SUMA_IMPORTE_CONTADO <> 0 Then
                If Me.opClienteEventual.Checked = True Then
                    MessageBox.Show("No puede emitir facturas en cuenta corriente a clientes eventuales.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.txtTipo_condicion_venta.Focus()
                    Exit Sub
                End If
                ' After the switch, SUMA_IMPORTE_CONTADO keeps the partial amount paid, and that
                ' amount is saved with the current-account sale. The combo's new value is read
                ' again by the INSERT and UPDATE casts.
                Me.txtTipo_condicion_venta.SelectedValue = CInt(TiposCondicionVentaENUM.CorrienteDeCuenta)
                oMessageBox.MostrarInformacion("La condición de venta fue cambiada a Cuenta Corriente.", "MOVIMIENTOS > VENTAS > FACTURACION > FACTURA A")
            End If
        End If

        ' The automatic online and offline regimes take the CAE and its expiry from a dialog. Any
        ' other regime takes the CAI and its expiry from the point-of-sale table. A Date of
        ' Nothing is the default Date value.
        Dim mCAE As String = ""
        Dim mFecha_vence_cae As Date = Nothing

        If CByte(Me.txtTipo_regimen.SelectedValue) = TiposRegimenFacturacionENUM.Automatica_Online Or (CByte(Me.txtTipo_regimen.SelectedValue) = TiposRegimenFacturacionENUM.Automatica_Offline) Then
            Dim mCancelado As Boolean = True
            With frmMovimientos_ventas_facturas_manual_dialogo_CAE
                ' When editing, the dialog is pre-filled with the stored CAE and, if one is set,
                ' its expiry date formatted as dd/MM/yyyy. Comparing with Nothing tests against
                ' the default Date value.
                If PARAMETRO_REGISTRO <> 0 Then
                    mFecha_vence_cae = oVENTAS_FACTURAS.SELECT_FECHA_VENCE_CAEI(PARAMETRO_NUMERO_LOCAL,
                                                                             PARAMETRO_REGISTRO)
                    If mFecha_vence_cae <> Nothing Then
                        .txtFecha_vencimiento_cae.Text = Format(oVENTAS_FACTURAS.SELECT_FECHA_VENCE_CAEI(PARAMETRO_NUMERO_LOCAL,
                                                                             PARAMETRO_REGISTRO), "dd/MM/yyyy")
                    End If
                    .txtNumero_cae.Text = oVENTAS_FACTURAS.SELECT_NUMERO_CAE(PARAMETRO_NUMERO_LOCAL,
                                                                             PARAMETRO_REGISTRO)
                End If
                ' The dialog is used through its default instance. Disposing it after reading
                ' cancelado and the text boxes means the next access creates a fresh form. If the
                ' dialog reports cancelado, the save stops.
                .ShowDialog()
                If .cancelado = False Then
                    mCancelado = False
                    mCAE = .txtNumero_cae.Text
                    ' An empty or unreadable expiry date is stored as Nothing and does not block
                    ' the save.
                    If IsDate(.txtFecha_vencimiento_cae.Text) Then
                        mFecha_vence_cae = Date.Parse(.txtFecha_vencimiento_cae.Text)
                    Else
                        mFecha_vence_cae = Nothing
                    End If
                End If
                .Dispose()
            End With
            If mCancelado = True Then
                Exit Sub
            End If
        Else
            mFecha_vence_cae = oTABLA_PUNTOS_VENTA.SELECT_FECHA_VENCE_CAI(mNumero1)
            mCAE = oTABLA_PUNTOS_VENTA.SELECT_CAI(mNumero1)
        End If

        ' Each item's activity code is refreshed from the items table for
        ' PARAMETRO_TIPO_ACTIVIDAD, so the rows handed to INSERT or UPDATE carry the current code
        ' and not whatever was loaded before.
        For Each oRow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS
            oRow.CODIGO_ACTIVIDAD = oTABLA_ITEMS_VENTA.SELECT_CODIGO_ACTIVIDAD(oRow.CODIGO, PARAMETRO_TIPO_ACTIVIDAD)
        Next

        mSigno = oTIPOS_COMPROBANTE.SELECT_SIGNO(Me.txtTipo_comprobante.SelectedValue)

        Dim mFecha_desde As Date
        Dim mFecha_hasta As Date
        Dim mFecha_vencimiento_pago As Date

        If CByte(Me.txtConcepto.SelectedValue) <> TiposConceptoFacturaVentaENUM.Productos Then
            mFecha_desde = Me.txtFecha_desde.Text
            mFecha_hasta = Date.Parse(Me.txtFecha_hasta.Text)
            mFecha_vencimiento_pago = Date.Parse(Me.txtFecha_vencimiento_pago.Text)
        Else
            mFecha_desde = Nothing
            mFecha_hasta = Nothing
            mFecha_vencimiento_pago = Nothing
        End If

        If CShort(Me.txtTipo_documento.SelectedValue) = 99 Then
            Me.txtNumero_documento.Text = ""
        End If

        Dim mNumero_vendedor As Integer
        ' With no seller chosen, Integer.MinValue is sent as the seller number.
        If Me.txtNumero_vendedor.SelectedValue Is System.DBNull.Value Then
            mNumero_vendedor = Integer.MinValue
        Else
            mNumero_vendedor = CInt(Me.txtNumero_vendedor.SelectedValue)
        End If

        ' Only a new voucher picks its business unit. A non-zero unit on the point of sale wins,
        ' and only otherwise is the lookup shown. An edit keeps the NUMERO_UNIDAD_NEGOCIO already
        ' held by the form.
        If PARAMETRO_REGISTRO = 0 Then
            If oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(mNumero1) <> 0 Then
                NUMERO_UNIDAD_NEGOCIO = oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(mNumero1)
            Else
                If oBuscar_numero_unidad_negocio.Buscar(NUMERO_UNIDAD_NEGOCIO) = 0 Then
                    Exit Sub
                End If
                NUMERO_UNIDAD_NEGOCIO = oBuscar_numero_unidad_negocio.NUMERO
            End If
        End If

        If PARAMETRO_REGISTRO = 0 Then
            ' For establishments, the point of sale marks "not set" with Int16.MinValue, not with
            ' 0 as it does for the business unit. So a point of sale with no establishment makes
            ' the lookup appear, and 0 from the lookup ends the save.
            If oTABLA_PUNTOS_VENTA.SELECT_NUMERO_ESTABLECIMIENTO(mNumero1) <> Int16.MinValue Then
                NUMERO_ESTABLECIMIENTO = oTABLA_PUNTOS_VENTA.SELECT_NUMERO_ESTABLECIMIENTO(mNumero1)
            Else
                If oBuscar_numero_establecimiento.Buscar(NUMERO_ESTABLECIMIENTO) = 0 Then
                    Exit Sub
                End If
                NUMERO_ESTABLECIMIENTO = oBuscar_numero_establecimiento.NUMERO
            End If
        End If


        ' The license is checked against the voucher date, and an expired result ends the save
        ' with no message here.
        If oDatosLicencia.LICENCIA_VENCIDA(mFecha) = True Then
            Exit Sub
        End If


        ' The header, the items in dsVENTAS_FACTURAS and the treasury rows in dsASIENTOS_TESORERIA
        ' all go through the same transaction. If INSERT or UPDATE throws, Commit is never
        ' reached. Disposing the connection at End Using then rolls back the open transaction, and
        ' the exception leaves the handler.
        Using oConnection As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            oConnection.Open()
            Dim oTransaction As SqlTransaction = oConnection.BeginTransaction

            If PARAMETRO_REGISTRO = 0 Then

                ' For a new voucher, the local number and the register returned by INSERT are
                ' stored in the PARAMETRO fields. From then on those fields identify the saved
                ' voucher, and any later save on this form takes the update branch.
                PARAMETRO_NUMERO_LOCAL = P_NUMERO_LOCAL
                PARAMETRO_REGISTRO = oVENTAS_FACTURAS.INSERT(oTransaction,
                                                            CType(CByte(Me.txtTipo_regimen.SelectedValue), TiposRegimenFacturacionENUM),
                                                            TiposFormaEmisionFacturaENUM.MANUAL,
                                                            mFecha,
                                                            Me.txtTipo_comprobante.SelectedValue,
                                                            oTIPOS_COMPROBANTE.SELECT_LETRA(Me.txtTipo_comprobante.SelectedValue),
                                                            mNumero1,
                                                            mNumero2,
                                                            mNumero2,
                                                            mNumero_cliente,
                                                            DirectCast(Me.txtTipo_condicion_iva.SelectedValue, TiposCondicionIVAClientesENUM),
                                                            Me.txtTipo_documento.SelectedValue,
                                                            Me.txtNumero_documento.Text,
                                                            Me.txtNombre.Text,
                                                            Me.txtCalle.Text,
                                                            Me.txtNumero_casa.Text,
                                                            Me.txtPiso.Text,
                                                            Me.txtDpto.Text,
                                                            Me.txtLocalidad.Text,
                                                            Me.txtCP.Text,
                                                            mCodigo_provincia,
                                                            "",
                                                            DirectCast(Me.txtTipo_condicion_venta.SelectedValue, TiposCondicionVentaENUM),
                                                            CType(CByte(Me.txtConcepto.SelectedValue), TiposConceptoFacturaVentaENUM),
                                                            mFecha_desde,
                                                            mFecha_hasta,
                                                            mFecha_vencimiento_pago,
                                                            0,
                                                            Redondeo(SUMA_IMPORTE_DESCUENTO, 2),
                                                            Redondeo(SUMA_IMPORTE_GRAVADO, 2),
                                                            Redondeo(SUMA_IMPORTE_EXENTO, 2),
                                                            Redondeo(SUMA_IMPORTE_NO_GRAVADO, 2),
                                                            Redondeo(SUMA_IMPORTE_IVA, 2),
                                                            Redondeo(SUMA_IMPORTE_IMPUESTOS_INTERNOS, 2),
                                                            Redondeo(mImporte_impuesto_internos, 2),
                                                            Redondeo(mImporte_tasa_sanitaria, 2),
                                                            0,
                                                            Redondeo(SUMA_IMPORTE_PERCEPCION_IVA, 2),
                                                            Redondeo(SUMA_IMPORTE_PERCEPCION_IIBB, 2),
                                                            Redondeo(SUMA_IMPORTE_PERCEPCION_MUNICIPAL, 2),
                                                            Redondeo(SUMA_IMPORTE_TASA_FORESTAL, 2),
                                                            Redondeo(SUMA_IMPORTE_OTROS_TRIBUTOS, 2),
                                                            Redondeo(SUMA_IMPORTE_TOTAL, 2),
                                                            SUMA_IMPORTE_CONTADO,
                                                            REDONDEO_CONTABLE, REDONDEO_FISCAL,
                                                            Me.txtDescripcion.Text,
                                                            mNumero_vendedor,
                                                            TIPO_CONTROL_ENTREGA,
                                                            NUMERO_ALMACEN,
                                                            mCAE, mFecha_vence_cae,
                                                            IMPORTE_PAGADO, IMPORTE_OTROS_CREDITOS,
                                                            NUMERO_CAJA, NUMERO_CIERRE_CAJA,
                                                            NUMERO_LOCAL_FACTURA_NC, REGISTRO_FACTURA_NC, Integer.MinValue,
                                                            1,
                                                            1,
                                                            Integer.MinValue,
                                                            NUMERO_UNIDAD_NEGOCIO,
                                                            NUMERO_ESTABLECIMIENTO,
                                                            Byte.Parse(Me.txtTipo_moneda.Text),
                                                            Decimal.Parse(Me.txtCotizacion_moneda.Text),
                                                            TiposCobranzaFacturaCreditoENUM.CANCELA_MISMO_PERIODO,
                                                            False, dsVENTAS_FACTURAS, Nothing,
                                                            dsASIENTOS_TESORERIA,
                                                            RetencionIVA,
                                                            Nothing, Application.ProductVersion)

            Else

                ' The update reads the date again with Date.Parse on the same text that produced
                ' mFecha. Unlike INSERT, it passes neither the credit-collection type nor the
                ' product version.
                oVENTAS_FACTURAS.UPDATE(oTransaction,
                                        PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO,
                                        CType(CByte(Me.txtTipo_regimen.SelectedValue), TiposRegimenFacturacionENUM),
                                        TiposFormaEmisionFacturaENUM.MANUAL,
                                        Date.Parse(Me.txtFecha.Text),
                                        Me.txtTipo_comprobante.SelectedValue,
                                        oTIPOS_COMPROBANTE.SELECT_LETRA(Me.txtTipo_comprobante.SelectedValue),
                                        mNumero1, mNumero2, mNumero_cliente,
                                        DirectCast(Me.txtTipo_condicion_iva.SelectedValue, TiposCondicionIVAClientesENUM),
                                        Me.txtTipo_documento.SelectedValue,
                                        Me.txtNumero_documento.Text,
                                        Me.txtNombre.Text,
                                        Me.txtCalle.Text,
                                        Me.txtNumero_casa.Text,
                                        Me.txtPiso.Text,
                                        Me.txtDpto.Text,
                                        Me.txtLocalidad.Text,
                                        Me.txtCP.Text,
                                        mCodigo_provincia,
                                        "",
                                        DirectCast(Me.txtTipo_condicion_venta.SelectedValue, TiposCondicionVentaENUM),
                                        CByte(Me.txtConcepto.SelectedValue),
                                        mFecha_desde,
                                        mFecha_hasta,
                                        mFecha_vencimiento_pago,
                                        0,
                                        Redondeo(SUMA_IMPORTE_DESCUENTO, 2),
                                        Redondeo(SUMA_IMPORTE_GRAVADO, 2),
                                        Redondeo(SUMA_IMPORTE_EXENTO, 2),
                                        Redondeo(SUMA_IMPORTE_NO_GRAVADO, 2),
                                        Redondeo(SUMA_IMPORTE_IVA, 2),
                                        Redondeo(SUMA_IMPORTE_IMPUESTOS_INTERNOS, 2),
                                        Redondeo(mImporte_impuesto_internos, 2),
                                        Redondeo(mImporte_tasa_sanitaria, 2),
                                        0,
                                        Redondeo(SUMA_IMPORTE_PERCEPCION_IVA, 2),
                                        Redondeo(SUMA_IMPORTE_PERCEPCION_IIBB, 2),
                                        Redondeo(SUMA_IMPORTE_PERCEPCION_MUNICIPAL, 2),
                                        Redondeo(SUMA_IMPORTE_TASA_FORESTAL, 2),
                                        Redondeo(SUMA_IMPORTE_OTROS_TRIBUTOS, 2),
                                        Redondeo(SUMA_IMPORTE_TOTAL, 2),
                                        SUMA_IMPORTE_CONTADO,
                                        REDONDEO_CONTABLE, REDONDEO_FISCAL,
                                        Me.txtDescripcion.Text,
                                        mNumero_vendedor,
                                        TIPO_CONTROL_ENTREGA,
                                        NUMERO_ALMACEN,
                                        mCAE, mFecha_vence_cae,
                                        IMPORTE_PAGADO, IMPORTE_OTROS_CREDITOS,
                                        NUMERO_CAJA, NUMERO_CIERRE_CAJA,
                                        NUMERO_LOCAL_FACTURA_NC, REGISTRO_FACTURA_NC, Integer.MinValue,
                                        1,
                                        1,
                                        PARAMETRO_REGISTRO,
                                        NUMERO_UNIDAD_NEGOCIO,
                                        NUMERO_ESTABLECIMIENTO,
                                        Byte.Parse(Me.txtTipo_moneda.Text),
                                        Decimal.Parse(Me.txtCotizacion_moneda.Text),
                                        False,
                                        dsVENTAS_FACTURAS, Nothing,
                                        dsASIENTOS_TESORERIA, RetencionIVA)

            End If

            ' This runs only when INSERT or UPDATE returns without throwing, so the voucher and
            ' all its related rows are saved together.
            oTransaction.Commit()

        End Using

        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Setting CANCELADO to False marks a successful save. Hide, unlike Close, keeps the form
        ' and its fields, including CANCELADO and PARAMETRO_REGISTRO, readable by the code that
        ' showed it.
        CANCELADO = False

        Me.Hide()

    End Sub


End Class
