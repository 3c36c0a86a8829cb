' Validates the Factura B form before it is saved and prepares the totals and payment state the
' save needs. One Boolean function runs an ordered chain of checks: items, customer identity,
' document type against IVA condition, and registered versus eventual customer; then the optional
' AFIP CUIT lookup, discount, FCE rules, the tax dialog and the amount reminders. Along the way it
' may open the tax, payment and current-account dialogs, call TOTALIZA several times, and set the
' shared fields PORCENTAJE_RECARGO_CTACTE, SUMA_IMPORTE_CONTADO, IMPORTE_PAGADO,
' IMPORTE_OTROS_CREDITOS and FECHA. It can also switch the sale condition to current account. The
' first failing check shows a message, usually focuses the offending control, and returns False.
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Web.Services
Imports System.Windows.Forms

Imports Gma.QrCodeNet.Encoding
Imports Newtonsoft.Json

Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.DataSetVENTAS_FACTURAS
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
Imports Fenix_Datos_GT.DataSetSTOCK
Imports Fenix_Fecha_Licencia.mFechas

Imports ZenlaNix
Imports ZenlaNix.oConfiguracionLocalEmpresa
Imports ZenlaNix.oConfiguracionLocalEstacionTrabajo

Imports Fenix_Mensajes_Pantalla
Imports Fenix_Mensajes_Pantalla.oMessageBox

Partial Public Class frmMovimientos_ventas_facturas_B
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after every check passes and FECHA is set. Any False return can still
    ''' leave totals, surcharge or payment fields changed by steps that ran before the failing one,
    ''' so callers should not treat False as "nothing changed".
    ''' </summary>
    Private Function VALIDA_DATOS() As Boolean
        ' The ElseIf chain stops at the first failure. Later branches cast SelectedValue directly,
        ' which is why the Nothing checks for document type and IVA condition come before any
        ' branch that casts them.
        If dsMovimientos_ventas_factura.ITEMS.Rows.Count = 0 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No incluyó Items de venta.", "Emitir comprobante de venta.", "Haga click en Agregr item.", Nothing)
            Return False
        ElseIf txtNombre.Text = "" Then
            MessageBox.Show("Indique el nombre.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            txtNombre.Focus()
            Return False
        ElseIf txtTipo_documento.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione el tipo de documento.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            txtTipo_documento.Focus()
            Return False
        ElseIf CType(txtTipo_documento.SelectedValue, Short) = 1 And Fenix_Datos_GT.mDB.CuitValido(txtNumero_documento.Text) = False Then
            MessageBox.Show("CUIT inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            txtNumero_documento.Focus()
            Return False
        ElseIf txtTipo_condicion_iva.SelectedValue Is Nothing Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Seleccione la condición frente al IVA.", "ATENCION", "MOVIMIENTOS > FACTURACION > FACTURAS B > Grabar", Nothing)
            txtTipo_condicion_iva.Focus()
            Return False
        ElseIf CType(txtTipo_condicion_iva.SelectedValue, Byte) <> TiposCondicionIvaReceptorENUM.CONSUMIDOR_FINAL And (txtCalle.Text.Trim & txtNumero_casa.Text.Trim & txtPiso.Text.Trim & txtDpto.Text.Trim) = "" Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Indique el domicilio del cliente.", "MOVIMIENTOS > FACTURACION > Nuevo > factura B", "", Nothing)
            txtCalle.Focus()
            Return False
        ElseIf CType(txtTipo_condicion_iva.SelectedValue, Byte) <> TiposCondicionIvaReceptorENUM.CONSUMIDOR_FINAL And txtNumero_documento.Text = "" Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Indique el número de documento.", "MOVIMIENTOS > FACTURACION > Nuevo > factura B", "", Nothing)
            txtCalle.Focus()
            Return False
        ElseIf CType(txtTipo_condicion_iva.SelectedValue, Byte) <> TiposCondicionIvaReceptorENUM.CONSUMIDOR_FINAL And txtCodigo_provincia.SelectedValue Is DBNull.Value Then
            MessageBox.Show("Seleccione la provincia de residencia del cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            txtCodigo_provincia.Focus()
            Return False
        ElseIf (CType(txtTipo_condicion_iva.SelectedValue, Byte) = TiposCondicionIvaReceptorENUM.RESPONSABLE_INSCRIPTO Or CType(txtTipo_condicion_iva.SelectedValue, Byte) = TiposCondicionIvaReceptorENUM.MONOTRIBUTISTA) And Not CType(txtTipo_documento.SelectedValue, Short) = TiposDocumentoIdentidadENUM.CUIT Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Tipo de documento incompatible en IVA.", "MOVIMIENTOS > FACTURACION > Nuevo > factura B", "", Nothing)
            Return False
        ElseIf CType(txtTipo_condicion_iva.SelectedValue, Byte) = TiposCondicionIvaReceptorENUM.CONSUMIDOR_FINAL And CType(txtTipo_documento.SelectedValue, Short) = TiposDocumentoIdentidadENUM.CUIT Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Tipo de documento incompatible para consumidor final.", "MOVIMIENTOS > FACTURACION > Nuevo > factura B", "", Nothing)
            Return False
        ElseIf txtTipo_condicion_venta.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione la condición de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            txtTipo_condicion_venta.Focus()
            Return False
        Else

            ' For a registered customer, the typed number must parse as an Integer and exist in
            ' the customers table. Both failures return the user to the number field.
            If opCliente_registrado.Checked Then
                Dim mCliente As Integer

                If Integer.TryParse(txtNumero_cliente.Text, mCliente) = False Then
                    MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    txtNumero_cliente.Focus()
                    Return False
                End If

                If oTABLA_CLIENTES.EXISTE(mCliente) = False Then
                    MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    txtNumero_cliente.Focus()
                    Return False
                End If

            Else
                ' For an eventual customer with an identified document, rejects a document that
                ' already belongs to a registered customer. The message shows that customer's
                ' number so the user can switch to Registrado.
                If CType(txtTipo_documento.SelectedValue, Short) <> TiposDocumentoIdentidadENUM.SIN_IDENTIFICAR And oTABLA_CLIENTES.EXISTE_DOCUMENTO(CType(txtTipo_documento.SelectedValue, Short), txtNumero_documento.Text) Then
                    MessageBox.Show("El número de documento indicado corresponde al cliente registrado Número " & oTABLA_CLIENTES.SELECT_NUMERO(CType(txtTipo_documento.SelectedValue, Short), txtNumero_documento.Text) & ". Cambie el tipo de cliente a Registrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    Return False
                End If

            End If

            ' Eventual customers cannot buy on current account. Later steps read current-account
            ' data by customer number.
            If opCliente_eventual.Checked And CType(txtTipo_condicion_venta.SelectedValue, Byte) = TiposCondicionVentaENUM.CUENTA_CORRIENTE Then
                MessageBox.Show("No puede emitir facturas en cuenta corriente a clientes eventuales.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                txtTipo_condicion_venta.Focus()
                Return False
            End If

            ' A SIN_IDENTIFICAR document type cannot carry a number. The remaining checks in this
            ' chain need the earlier customer checks to have passed.
            If CType(txtTipo_documento.SelectedValue, Short) = TiposDocumentoIdentidadENUM.SIN_IDENTIFICAR And txtNumero_documento.Text <> "" Then
                MessageBox.Show("Indicó el número de documento y al mismo tiempo estableción el tipo de documento SIN IDENTIFICAR.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Return False
            ElseIf Not PARAMETRO_TIPO_COMPROBANTE = TiposComprobanteENUM.FACTURA_C And CType(txtTipo_condicion_iva.SelectedValue, Byte) = TiposCondicionIvaReceptorENUM.RESPONSABLE_INSCRIPTO Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("La condición en iva no es válida para comprobantes tipo B.", "MOVIMIENTOS > FACTURACION > FACTURAS B > ValidaDatos", "", Nothing)
                txtTipo_condicion_iva.Focus()
                Return False

            ElseIf oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) < 0 AndAlso dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count = 0 Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Toda nota de crédito debe tener comprobantes asociados.", "MOVIMIENTOS > FACTURACION > Nuevo > factura B", "Utilice el botón Comprobantes asociados para referenciar una factura.", Nothing)
                Return False
            Else
                ' The AFIP lookup is only considered when the document type is CUIT.
                If CType(txtTipo_documento.SelectedValue, Short) = TiposDocumentoIdentidadENUM.CUIT Then

                    'Validación de la CUIT. Verificamos los formatos de CUIT registrado y pedimos un nuevo ingreso

                    Dim mValidacionCUIT As TiposValidacionDOCUMENTOS_AFIP
                    ' The validation mode comes from the local company configuration. When it is
                    ' NO_DETERMINADO the user is asked on every save. Yes switches to the AFIP
                    ' lookup; No leaves the mode undetermined, so no lookup runs; Cancel aborts
                    ' the whole validation.
                    mValidacionCUIT = oConfiguracionLocalEmpresa.TIPO_VALIDACION_DOCUMENTOS_AFIP
                    If mValidacionCUIT = TiposValidacionDOCUMENTOS_AFIP.NO_DETERMINADO Then
                        Select Case MessageBox.Show("Desea validar la CUIT consultando el servidor de AFIP?", "ATENCION", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                            Case System.Windows.Forms.DialogResult.Yes
                                mValidacionCUIT = TiposValidacionDOCUMENTOS_AFIP.AFIP
                            Case System.Windows.Forms.DialogResult.Cancel
                                Return False
                        End Select
                    End If

                    If mValidacionCUIT = TiposValidacionDOCUMENTOS_AFIP.AFIP Then
                        Try
                            ' Queries the AFIP registry service through oWSPadronA5. Only an
                            ' estadoClave of exactly "ACTIVO" passes; any other state returns
                            ' False.
                            If oWSPadronA5.ObtenerDatos(txtNumero_documento.Text).datosGenerales.estadoClave = "ACTIVO" Then
                                MessageBox.Show("El servidor de AFIP reportó que la CUIT es correcta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else
                                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El servidor AFIP indicó que no está Activo.", "ObtenerDatosContribuyente de objeto oServidorPublicoAFIP", "", Nothing)
                                Return False
                            End If

                        Catch ex As Exception
                            ' Any exception from the lookup, such as no connectivity, aborts
                            ' validation instead of letting the voucher through unchecked.
                            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion(ex.Message, "ObtenerDatosContribuyente de objeto oServidorPublicoAFIP", ex, "Verifique sus conexiones a Internet")
                            Return False
                        End Try
                    End If

                End If

                Dim porcentajeDescuento As Decimal
                ' The discount is parsed with the current culture. Only the upper bound of 100 is
                ' enforced here.
                If Decimal.TryParse(txtPorcentaje_descuento.Text, porcentajeDescuento) = False Then
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Porcentaje de descuento inválido.", "Nuevo comprobante.", "", Nothing)
                    txtPorcentaje_descuento.Focus()
                    Return False
                Else
                    If porcentajeDescuento > 100 Then
                        Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El porcentaje de descuento no puede ser mayor que 100.", "Nuevo comprobante.", "", Nothing)
                        txtPorcentaje_descuento.Focus()
                        Return False

                    ElseIf (PARAMETRO_TIPO_COMPROBANTE = TiposComprobanteENUM.FACTURA_CREDITO_ELETRONICA_FCE_A _
                                Or PARAMETRO_TIPO_COMPROBANTE = TiposComprobanteENUM.FACTURA_CREDITO_ELETRONICA_FCE_B _
                                Or PARAMETRO_TIPO_COMPROBANTE = TiposComprobanteENUM.FACTURA_CREDITO_ELETRONICA_FCE_C) _
                            AndAlso oTABLA_CUITS.SELECT_NUMERO_CBU(mDB.REGISTRO_CUIT) = "" Then

                        ' The three FCE voucher types need the issuer's CBU, read from the CUIT
                        ' table for the current REGISTRO_CUIT. An empty string is treated as
                        ' missing.
                        Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El tipo de comprobante " & oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(PARAMETRO_TIPO_COMPROBANTE) & " requiere la CBU del emisor.", "MOVIMIENTOS > FACTURACIÓN > Grabar.", "", Nothing)
                        Return False
                    End If

                    ' For FCE_C, more than one associated voucher is refused. A single associated
                    ' voucher must exist in VENTAS_FACTURAS, matched by its type and both number
                    ' parts.
                    If PARAMETRO_TIPO_COMPROBANTE = TiposComprobanteENUM.FACTURA_CREDITO_ELETRONICA_FCE_C Then
                        If Me.dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Count > 1 Then
                            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No puede emitir Notas de crédito de más de una factura de crédito.", "MOVIMIENTOS > FACTURACION.", "", Nothing)
                            Return False
                        ElseIf Me.dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Count = 1 Then
                            With Me.dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Item(0)
                                If oVENTAS_FACTURAS.EXISTE(.TIPO, .NUMERO1, .NUMERO2) = False Then
                                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El comprobantes no se encuentra. Es necesario para establecer el estado de rechazo o aceptación en el cual está dicho documento.", "MOVIMIENTOS > FACTURACION.", "", Nothing)
                                    Return False
                                End If
                            End With
                        End If
                    End If

                    ' The tax dialog opens only for receivers other than final consumers and only
                    ' when the sales profile asks for it. The profile also decides whether the
                    ' dialog's toolstrip is visible. The dialog works on the tax dataset of the
                    ' tax calculation object.
                    If (CType(txtTipo_condicion_iva.SelectedValue, Byte) <> TiposCondicionIvaReceptorENUM.CONSUMIDOR_FINAL) AndAlso oTABLA_PERFILES_VENTA.MOSTRAR_DIALOGO_IMPUESTOS(PARAMETRO_REGISTRO_PERFIL_VENTAS) Then
                        With frmMovimientos_ventas_facturas_dialogo_impuestos
                            .PARAMETRO_TOOLSTRIP_VISIBLE = oTABLA_PERFILES_VENTA.ADMITIR_MODIFICAR_IMPUESTOS(PARAMETRO_REGISTRO_PERFIL_VENTAS)
                            .PARAMETRO_DATASET_VENTAS_FACTURAS_IMPUESTOS = oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos
                            .ShowDialog()

                            Dim mCancelado As Boolean
                            ' Cancelling the dialog aborts validation. Accepting it recalculates
                            ' totals with the edited taxes.
                            If .CANCELADO Then
                                mCancelado = True
                            Else
                                TOTALIZA()
                                mCancelado = False
                            End If
                            ' The dialog is disposed before the early return so it is released on
                            ' both paths.
                            .Dispose()

                            If mCancelado Then
                                Return False
                            End If

                            ' TOTALIZA returns a Boolean, and a False result here stops
                            ' validation.
                            If TOTALIZA() = False Then
                                Return False
                            End If
                        End With
                    End If

                    ' For unidentified customers this only warns and never blocks. The card
                    ' maximum is compared first. If the total exceeds it, only the card reminder
                    ' is shown; otherwise the cash maximum is checked.
                    If CType(txtTipo_documento.SelectedValue, Short) = TiposDocumentoIdentidadENUM.SIN_IDENTIFICAR Then
                        If Decimal.Parse(txtImporte_total.Text) > oTABLA_CONSTANTES.SELECT_IMPORTE_MAXIMO_TARJETA() Then
                            Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("Recuerde que el monto máximimo para ventas con tarjeta sin identificar al cliente es de $ " & Format(oTABLA_CONSTANTES.SELECT_IMPORTE_MAXIMO_TARJETA(), "#,###,###,##0.00"), "MOVIMIENTOS > VENTAS > FACTURAS B")
                        ElseIf Decimal.Parse(txtImporte_total.Text) > oTABLA_CONSTANTES.SELECT_IMPORTE_MAXIMO_EFECTIVO() Then
                            Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("Recuerde que el monto máximimo para ventas en efectivo sin identificar al cliente es de $ " & Format(oTABLA_CONSTANTES.SELECT_IMPORTE_MAXIMO_EFECTIVO(), "#,###,###,##0.00"), "MOVIMIENTOS > VENTAS > FACTURAS B")
                        End If

                    End If

                    ' A positive sign covers invoices and debits. The ElseIf branches below handle
                    ' the other voucher types, including credit notes.
                    If oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) > 0 Then
                        ' The surcharge is reset so earlier attempts cannot leak into this
                        ' calculation.
                        PORCENTAJE_RECARGO_CTACTE = 0
                        If CType(txtTipo_condicion_venta.SelectedValue, Byte) = TiposCondicionVentaENUM.CONTADO Then
                            'Mostrar el diálogo de medios de pago
                            If Decimal.Parse(txtImporte_total.Text) <> 0 Then
                                ' A zero total skips the payment dialog. Otherwise a cancelled
                                ' payment dialog aborts. The payments the dialog records are read
                                ' back from the treasury imputation rows.
                                If MostrarDialogoPago() = False Then
                                    Return False
                                End If

                                SUMA_IMPORTE_CONTADO = 0
                                For Each renglon As ASIENTOS_TESORERIA_IMPUTACIONESRow In Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES
                                    ' On this path the cash amount is each imputation's debit
                                    ' minus its credit, summed over all rows.
                                    SUMA_IMPORTE_CONTADO += renglon.IMPORTE_DEBE - renglon.IMPORTE_HABER
                                Next

                            Else
                                SUMA_IMPORTE_CONTADO = 0
                            End If
                        Else
                            SUMA_IMPORTE_CONTADO = 0
                        End If

                        ' IMPORTE_PAGADO is the cash portion. Anything left unpaid must go to
                        ' current account.
                        IMPORTE_PAGADO = SUMA_IMPORTE_CONTADO

                        ' A non-zero remainder requires a customer whose current-account type is
                        ' ILIMITADA or LIMITE. Otherwise the error below is shown.
                        If Decimal.Parse(txtImporte_total.Text) - IMPORTE_PAGADO <> 0 Then

                            If oTABLA_CLIENTES.SELECT_TIPO_CUENTA_CORRIENTE(Integer.Parse(txtNumero_cliente.Text)) = TiposCuentaCorrienteENUM.ILIMITADA OrElse oTABLA_CLIENTES.SELECT_TIPO_CUENTA_CORRIENTE(Integer.Parse(txtNumero_cliente.Text)) = TiposCuentaCorrienteENUM.LIMITE Then
                                '1) 
                                Dim mPorcentajeRecargoCTACTE As Decimal = (oTABLA_CLIENTES.SELECT_PORCENTAJE_RECARGO_CTACTE(Integer.Parse(txtNumero_cliente.Text)) * (SUMA_IMPORTE_TOTAL - IMPORTE_PAGADO)) / SUMA_IMPORTE_TOTAL

                                ' The surcharge is scaled by the unpaid share. For example, a
                                ' customer rate of 10 with total 1000 and paid 400 gives 10 × 600
                                ' / 1000 = 6 %.
                                PORCENTAJE_RECARGO_CTACTE = mPorcentajeRecargoCTACTE
                                TOTALIZA()
                                ' The surcharged total is captured, and then the surcharge is
                                ' removed and totals are recalculated. The form stays unsurcharged
                                ' unless the current-account dialog is confirmed.
                                Dim mImporteTotal As Decimal = SUMA_IMPORTE_TOTAL

                                '2) 
                                PORCENTAJE_RECARGO_CTACTE = 0
                                TOTALIZA()

                                ' A credit limit of zero skips the limit check entirely.
                                If oTABLA_CLIENTES.SELECT_IMPORTE_CREDITO(Integer.Parse(txtNumero_cliente.Text)) <> 0 Then
                                    Try
                                        ' Fails when balance plus the new surcharged total minus
                                        ' the cash paid exceeds the limit. For example, limit
                                        ' 5000, balance 4000, total 1500 and paid 0 gives 5500 >
                                        ' 5000, which fails.
                                        If oTABLA_CLIENTES.SELECT_CTACTE_SALDO(Integer.Parse(txtNumero_cliente.Text), Nothing, Nothing, True, True,
                                                                               CType(CByte(txtTipo_moneda.Text), TiposMonedaENUM)) + mImporteTotal - IMPORTE_PAGADO > oTABLA_CLIENTES.SELECT_IMPORTE_CREDITO(Integer.Parse(txtNumero_cliente.Text)) _
                                            Then

                                            Dim mImporteRemanente As Decimal
                                            ' The remaining credit is limit minus balance, clamped
                                            ' at 0 when the balance already exceeds the limit.
                                            ' With the numbers above it is 1000.
                                            If oTABLA_CLIENTES.SELECT_IMPORTE_CREDITO(Integer.Parse(txtNumero_cliente.Text)) - oTABLA_CLIENTES.SELECT_CTACTE_SALDO(Integer.Parse(txtNumero_cliente.Text), Nothing, Nothing, True, True,
                                                                               CType(CByte(txtTipo_moneda.Text), TiposMonedaENUM)) >= 0 Then
                                                mImporteRemanente = oTABLA_CLIENTES.SELECT_IMPORTE_CREDITO(Integer.Parse(txtNumero_cliente.Text)) -
                                                                                oTABLA_CLIENTES.SELECT_CTACTE_SALDO(Integer.Parse(txtNumero_cliente.Text), Nothing, Nothing, True, True,
                                                                               CType(CByte(txtTipo_moneda.Text), TiposMonedaENUM))
                                            Else

                                                mImporteRemanente = 0
                                            End If

                                            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Superó el crédito remanente de $ " & Format(mImporteRemanente, "###,###,##0.00") & vbNewLine, "MOVIMIENTOS > PUNTO DE VENTA > Pagos.", "", Nothing)
                                            Return False
                                        End If

                                    Catch ex As Exception
                                        ' If the balance cannot be read, the user decides. No
                                        ' aborts; any other answer continues to the
                                        ' current-account dialog without the limit check.
                                        If Fenix_Mensajes_Pantalla.oMessageBox.MostrarPregunta("No se pudo obtener el estado de la cuenta corriente del servidor central." & vbNewLine & ex.Message, "MOVIMIENTOS > PUNTO DE VENTA > Ventana de pagos", System.Windows.Forms.MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
                                            Return False
                                        End If
                                    End Try

                                End If

                                With frmMovimientos_tesoreria_cobros_ctacte
                                    ' The collections dialog receives the surcharged total and the
                                    ' cash paid. The surcharge legend is set only when the rate is
                                    ' above zero.
                                    .PARAMETRO_IMPORTE_TOTAL = mImporteTotal
                                    .PARAMETRO_IMPORTE_PAGOS = IMPORTE_PAGADO
                                    If mPorcentajeRecargoCTACTE > 0 Then
                                        .PARAMETRO_LEYENDA_RECARGO = "Incluye un recargo por pago en ctacte de " & Format(mPorcentajeRecargoCTACTE, "###,###,##0.00") & " %"
                                    End If

                                    .ShowDialog()
                                    Dim mCancel As Boolean
                                    ' When the dialog reports CANCELADO, mCancel becomes False and
                                    ' the function returns False below. Otherwise the surcharge is
                                    ' reapplied and totals are recalculated.
                                    If .CANCELADO Then
                                        mCancel = False
                                    Else
                                        mCancel = True
                                    End If
                                    .Dispose()

                                    If mCancel = False Then
                                        Return False
                                    Else

                                        PORCENTAJE_RECARGO_CTACTE = mPorcentajeRecargoCTACTE
                                        TOTALIZA()

                                    End If

                                End With

                            Else

                                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("La venta en cuenta corriente no está habilitada en el cliente seleccionado.", "MOVIMIENTOS > PUNTOS DE VENTA > Valida datos", "", Nothing)
                                Return False
                            End If

                        Else

                            ' Fully paid vouchers carry no surcharge, so totals are recalculated
                            ' without it.
                            PORCENTAJE_RECARGO_CTACTE = 0
                            TOTALIZA()

                        End If

                    ElseIf CType(txtTipo_condicion_venta.SelectedValue, Byte) = TiposCondicionVentaENUM.CONTADO Then
                        'Mostrar el diálogo de medios de pago
                        If Decimal.Parse(txtImporte_total.Text) <> 0 Then
                            If MostrarDialogoPago() = False Then
                                Return False
                            End If

                            SUMA_IMPORTE_CONTADO = 0
                            For Each renglon As ASIENTOS_TESORERIA_IMPUTACIONESRow In Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES
                                ' On this branch the cash amount is credit minus debit summed over
                                ' the imputations, the reverse of the positive-sign branch.
                                SUMA_IMPORTE_CONTADO += renglon.IMPORTE_HABER - renglon.IMPORTE_DEBE
                            Next

                        Else
                            SUMA_IMPORTE_CONTADO = 0
                        End If

                        IMPORTE_PAGADO = SUMA_IMPORTE_CONTADO

                    Else
                        SUMA_IMPORTE_CONTADO = 0
                        ' Integer.MinValue in PARAMETRO_REGISTRO_FACTURA_NC means no referenced
                        ' invoice. In that case IMPORTE_PAGADO stays 0.
                        If PARAMETRO_REGISTRO_FACTURA_NC <> Integer.MinValue Then
                            ' The referenced invoice is read when P_NUMERO_LOCAL is 0 or the
                            ' invoice's archive flag is set. Otherwise IMPORTE_PAGADO is 0.
                            If P_NUMERO_LOCAL = 0 Or oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(PARAMETRO_NUMERO_LOCAL_NC, PARAMETRO_REGISTRO_FACTURA_NC) Then
                                ' Opens its own connection built with Integer.MinValue and reads
                                ' the invoice by company CUIT register, local number and register
                                ' through parameters.
                                Using mConx As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                                    mConx.Open()
                                    Using mCmd As New SqlClient.SqlCommand("SELECT IMPORTE_TOTAL, IMPORTE_PAGADO, IMPORTE_OTROS_CREDITOS FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", mConx)
                                        mCmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                                        mCmd.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL_NC)
                                        mCmd.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_FACTURA_NC)
                                        Dim mDR As SqlClient.SqlDataReader = mCmd.ExecuteReader
                                        mDR.Read()

                                        Dim mImporteTotal As Decimal = CDec(mDR("IMPORTE_TOTAL"))
                                        Dim mImportePagado As Decimal = CDec(mDR("IMPORTE_PAGADO"))
                                        Me.IMPORTE_OTROS_CREDITOS = CDec(mDR("IMPORTE_OTROS_CREDITOS"))

                                        ' The amount still to collect is total minus paid minus
                                        ' other credits. IMPORTE_PAGADO for this voucher is its
                                        ' total minus other credits, capped at that amount. For
                                        ' example, invoice 1000, paid 300 and other credits 100
                                        ' give 600 to collect. A note of 800 gives 700 > 600, so
                                        ' 600 is used; a note of 500 gives 400.
                                        Dim mImportePorCobrar As Decimal = mImporteTotal - mImportePagado - Me.IMPORTE_OTROS_CREDITOS
                                        If SUMA_IMPORTE_TOTAL - Me.IMPORTE_OTROS_CREDITOS <= mImportePorCobrar Then
                                            Me.IMPORTE_PAGADO = SUMA_IMPORTE_TOTAL - Me.IMPORTE_OTROS_CREDITOS
                                        Else
                                            Me.IMPORTE_PAGADO = mImportePorCobrar
                                        End If

                                        mDR.Close()
                                    End Using
                                End Using

                            Else
                                Me.IMPORTE_PAGADO = 0
                            End If

                        Else
                            Me.IMPORTE_PAGADO = 0

                        End If
                    End If

                    ' A cash sale whose payments do not cover the total is switched to current
                    ' account. For example, total 1000 with 700 paid switches the condition, and
                    ' the user is only informed.
                    If CType(txtTipo_condicion_venta.SelectedValue, Byte) = TiposCondicionVentaENUM.CONTADO AndAlso (Decimal.Parse(txtImporte_total.Text) - SUMA_IMPORTE_CONTADO <> 0) Then
                        txtTipo_condicion_venta.SelectedValue = CInt(TiposCondicionVentaENUM.CUENTA_CORRIENTE)
                        Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("La condición de venta fue cambiada a Cuenta Corriente.", "MOVIMIENTOS > VENTAS > FACTURACION > FACTURA C")
                    End If

                    ' FECHA is set to today only on success, right before returning True.
                    Me.FECHA = Date.Today
                    Return True

                End If

            End If
        End If
    End Function

End Class
