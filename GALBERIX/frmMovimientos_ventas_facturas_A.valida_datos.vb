' Validates an A-type sales invoice or credit note on this form before it is saved, and returns
' False with a message at the first check that fails. VALIDA_DATOS runs its checks in a fixed
' order: items, then customer identity and IVA condition, document type, address, associated
' vouchers, an optional AFIP lookup of the CUIT, discount and issuer CBU. It then opens the tax,
' payment and current-account dialogs, and calls TOTALIZA to recompute totals after each change.
' Along the way it writes form-level state that saving relies on: PORCENTAJE_RECARGO_CTACTE,
' SUMA_IMPORTE_CONTADO, IMPORTE_PAGADO, IMPORTE_OTROS_CREDITOS and FECHA.
' ValidaDatosImpresoraFiscal is a separate check that rejects items without a positive net price
' before fiscal printing.
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla
Imports System.Data.SqlClient

Partial Public Class frmMovimientos_ventas_facturas_A
    Inherits Form

#Region "CONSISTENCIAS DE DATOS"
    ''' <summary>
    ''' Each check exits at its first failure, so later steps may assume the earlier ones passed.
    ''' Besides validating, the method shows modal dialogs and changes the surcharge and totals, so
    ''' each call can prompt the user again and recompute the surcharge.
    ''' </summary>
    Private Function VALIDA_DATOS() As Boolean
        'Verifica el ingreso de items
        If dsMovimientos_ventas_factura.ITEMS.Count = 0 Then
            oMessageBox.MostrarError("No incluyó Items de venta.", "Emitir comprobante de venta.", "Haga click en Agregr item.", Nothing)
            VALIDA_DATOS = False
            Exit Function
        End If

        'Verifica el numero de cliente
        If opCliente_registrado.Checked = True Then
            Dim NumeroCliente As Integer

            ' TryParse rejects blank or non-numeric text, so EXISTE and the SELECT_ lookups below
            ' only ever get a parsed customer number.
            If Not Integer.TryParse(txtNumero_cliente.Text, NumeroCliente) Then
                MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_cliente.Focus()
                VALIDA_DATOS = False
                Exit Function
            End If
            If oTABLA_CLIENTES.EXISTE(NumeroCliente) = False Then
                MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_cliente.Focus()
                VALIDA_DATOS = False
                Exit Function
            End If

            'Asignación de tipo documento y CUIT
            txtTipo_documento.SelectedValue = oTABLA_CLIENTES.SELECT_TIPO_DOCUMENTO(NumeroCliente)
            ' For a registered customer, the document type and number are overwritten from the
            ' customer table, so the CUIT checks further down validate the stored number and not
            ' what was typed.
            txtNumero_documento.Text = oTABLA_CLIENTES.SELECT_NUMERO_DOCUMENTO(NumeroCliente)
            ' Only customers whose stored IVA condition is Monotributo or Responsable inscripto
            ' pass. The condition is read from the table twice, once for each comparison.
            If oTABLA_CLIENTES.SELECT_CONDICION_IVA(NumeroCliente) <> TiposCondicionIVAClientesENUM.Monotributo And oTABLA_CLIENTES.SELECT_CONDICION_IVA(NumeroCliente) <> TiposCondicionIVAClientesENUM.Responsable_inscripto Then
                MessageBox.Show("La condición en IVA del cliente no es Responsable Inscripto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_cliente.Focus()
                VALIDA_DATOS = False
                Exit Function
            End If
        Else
            'Si el cliente eventual
            If txtTipo_documento.SelectedValue Is Nothing Then
                ' For an eventual customer, a document type must be chosen before it is cast to
                ' Int16 below; casting Nothing would give 0.
                oMessageBox.MostrarError("Tipo de documento inválido.", "Validación de datos previo a grabar.", "Seleccione el tipo de documento.", Nothing)
                txtTipo_documento.Focus()
                VALIDA_DATOS = False
                Exit Function
            End If
            ' Type 99 skips the duplicate lookup. For any other type, a number already on file
            ' blocks the eventual sale, and the message gives the matching registered customer
            ' number so the user can switch to Registrado.
            If CType(txtTipo_documento.SelectedValue, Int16) <> 99 Then
                If oTABLA_CLIENTES.EXISTE_DOCUMENTO(CType(txtTipo_documento.SelectedValue, Int16), txtNumero_documento.Text) Then
                    MessageBox.Show("El número de documento indicado corresponde al cliente registrado Número " & oTABLA_CLIENTES.SELECT_NUMERO(CType(txtTipo_documento.SelectedValue, Int16), txtNumero_documento.Text) & ". Cambie el tipo de cliente a Registrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    VALIDA_DATOS = False
                    Exit Function
                End If
            End If
        End If

        ' The chosen IVA condition limits which document type codes are accepted. The listed
        ' responsible categories require type 1, and consumidor final rejects types 1 and 2. Any
        ' other condition passes this block unchanged.
        Select Case CType(txtTipo_condicion_iva.SelectedValue, TiposCondicionIVAClientesENUM)
            Case TiposCondicionIVAClientesENUM.Responsable_inscripto,
                 TiposCondicionIVAClientesENUM.IVA_No_Inscripto,
                 TiposCondicionIVAClientesENUM.IVA_Liberado,
                 TiposCondicionIVAClientesENUM.Monotributo,
                 TiposCondicionIVAClientesENUM.No_Alcanzado,
                 TiposCondicionIVAClientesENUM.Exento_IVA
                If CType(txtTipo_documento.SelectedValue, Int16) <> 1 Then
                    oMessageBox.MostrarError("Tipo de documento incompatible para responsable en IVA.", "Grabar cliente.", "", Nothing)
                    VALIDA_DATOS = False
                    Exit Function
                End If
            Case Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.Consumidor_final
                If (CType(txtTipo_documento.SelectedValue, Int16) = 1 Or CType(txtTipo_documento.SelectedValue, Int16) = 2) Then
                    oMessageBox.MostrarError("Tipo de documento incompatible para consumidor final.", "Grabar cliente.", "", Nothing)
                    VALIDA_DATOS = False
                    Exit Function
                End If
        End Select

        'Validación de cliente eventual en cuenta corriente
        If opCliente_eventual.Checked = True And CType(txtTipo_condicion_venta.SelectedValue, Byte) = TiposCondicionVentaENUM.CuentaCorriente Then
            ' A sale to an eventual customer may not use CuentaCorriente. This is checked before
            ' the condition of sale is tested for Nothing further down.
            MessageBox.Show("No puede emitir facturas en cuenta corriente a clientes eventuales.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_condicion_venta.Focus()
            VALIDA_DATOS = False
            Exit Function
        End If


        'Verifica las condiciones frente al IVA
        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione la condición frente al IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_condicion_iva.Focus()
            VALIDA_DATOS = False
            Exit Function
        Else
            ' Whatever the Select above allowed, only Responsable inscripto and Monotributo get
            ' past this point for this voucher.
            If CType(txtTipo_condicion_iva.SelectedValue, Byte) <> TiposCondicionIVAClientesENUM.Responsable_inscripto And CType(txtTipo_condicion_iva.SelectedValue, Byte) <> TiposCondicionIVAClientesENUM.Monotributo Then
                MessageBox.Show("Condición frente al IVA no admitido en este comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtTipo_condicion_iva.Focus()
                VALIDA_DATOS = False
                Exit Function
            End If
        End If

        'Nombre
        If txtNombre.Text = "" Then
            MessageBox.Show("Indique el nombre.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre.Focus()
            VALIDA_DATOS = False
            Exit Function
        End If

        'Domicilio y Provincia
        If mDB.CuitValido(txtNumero_documento.Text) = False Then
            ' The document number is validated as a CUIT for both registered and eventual
            ' customers, after any overwrite from the customer table.
            MessageBox.Show("CUIT inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_documento.Focus()
            VALIDA_DATOS = False
            Exit Function
        End If
        ' The address counts as present if any one of street, number, floor or apartment has
        ' non-blank text after trimming.
        If (txtCalle.Text.Trim & txtNumero_casa.Text.Trim & txtPiso.Text.Trim & txtDpto.Text.Trim) = "" Then
            oMessageBox.MostrarError("Indique calle, casa, piso y/o dpto.", "Emitir comprobantes A.", "", Nothing)
            txtCalle.Focus()
            VALIDA_DATOS = False
            Exit Function
        End If
        If txtLocalidad.Text.Trim = "" Then
            oMessageBox.MostrarError("Indique la localidad en el domicilio.", "Emitir comprobantes A.", "", Nothing)
            txtLocalidad.Focus()
            VALIDA_DATOS = False
            Exit Function
        End If
        If txtCodigo_provincia.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Seleccione la provincia del cliente.", "Emitir comprobantes A.", "", Nothing)
            txtCodigo_provincia.Focus()
            VALIDA_DATOS = False
            Exit Function
        End If

        'Tipo de condicion de venta
        If txtTipo_condicion_venta.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione la condición de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_condicion_venta.Focus()
            VALIDA_DATOS = False
            Exit Function
        End If

        'Comprobantes asociados si es nota de crédito
        If oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) < 0 Then
            ' A negative sign from the voucher type marks a credit note, which needs at least one
            ' row in the associated vouchers table.
            If dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count = 0 Then
                oMessageBox.MostrarError("Toda nota de crédito debe tener comprobantes asociados.", "Validación de datos en emisión de Facturas A.", "Utilice el botón Comprobantes asociados para referenciar una factura.", Nothing)
                VALIDA_DATOS = False
                Exit Function
            End If
        End If

        'Valida CUIT validando por servidor AFIP
        Dim TipoValidacion As TiposValidacionDOCUMENTOS_AFIP = oConfiguracionLocalEmpresa.TIPO_VALIDACION_DOCUMENTOS_AFIP
        ' With NO_VALIDAR configured, the user still chooses. Yes turns on the AFIP lookup for
        ' this call only, No continues without it, and Cancel ends validation as failed.
        If TipoValidacion = TiposValidacionDOCUMENTOS_AFIP.NO_VALIDAR Then
            Dim Ret As DialogResult = MessageBox.Show("Desea validar la CUIT consultando el servidor de AFIP?", "ATENCION", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If Ret = DialogResult.Yes Then
                TipoValidacion = TiposValidacionDOCUMENTOS_AFIP.VALIDAR_AFIP
            ElseIf Ret = DialogResult.Cancel Then
                VALIDA_DATOS = False
                Exit Function
            End If
        End If
        If TipoValidacion = TiposValidacionDOCUMENTOS_AFIP.VALIDAR_AFIP Then
            'Consulta al servidor público de AFIP
            Try
                ' Only an estadoClave of ACTIVO passes. Any exception during the lookup, including
                ' a response without datosGenerales, is caught below and fails validation.
                If oWSPadronA5.ObtenerDatos(txtNumero_documento.Text()).datosGenerales.estadoClave = "ACTIVO" Then
                    MessageBox.Show("El servidor de AFIP reportó que la CUIT es correcta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    oMessageBox.MostrarError("El servidor AFIP indicó que no está Activo.", "ObtenerDatosContribuyente de objeto oServidorPublicoAFIP", "", Nothing)
                    VALIDA_DATOS = False
                    Exit Function
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion(ex.Message, "ObtenerDatosContribuyente de objeto oServidorPublicoAFIP", ex, "Verifique sus conexiones a Internet")
                VALIDA_DATOS = False
                Exit Function
            End Try
        End If


        'Verifica los porcentajes de descuento
        Dim PorcentajeDescuento As Decimal
        ' TryParse uses the current culture. Negative percentages are not refused here; only
        ' values above 100 are.
        If Not Decimal.TryParse(txtPorcentaje_descuento.Text, PorcentajeDescuento) Then
            oMessageBox.MostrarError("Porcentaje de descuento inválido.", "Nuevo comprobante.", "", Nothing)
            txtPorcentaje_descuento.Focus()
            VALIDA_DATOS = False
            Exit Function
        End If
        If PorcentajeDescuento > 100 Then
            oMessageBox.MostrarError("El porcentaje de descuento no puede ser mayor que 100.", "Nuevo comprobante.", "", Nothing)
            txtPorcentaje_descuento.Focus()
            VALIDA_DATOS = False
            Exit Function
        End If

        'CBU del emisor
        If (PARAMETRO_TIPO_COMPROBANTE = TiposComprobanteENUM.FACTURA_CREDITO_VENTA_CREDITO_FISCAL_A Or PARAMETRO_TIPO_COMPROBANTE = TiposComprobanteENUM.FACTURA_CREDITO_VENTA_CREDITO_FISCAL_B Or PARAMETRO_TIPO_COMPROBANTE = TiposComprobanteENUM.FACTURA_CREDITO_VENTA_CREDITO_FISCAL_C) Then
            ' The three credit invoice types (A, B and C) need a CBU stored for the issuing CUIT,
            ' and an empty string fails.
            Dim CBUEmisor As String = oTABLA_CUITS.SELECT_NUMERO_CBU(mDB.REGISTRO_CUIT)
            If CBUEmisor = "" Then
                oMessageBox.MostrarError("El tipo de comprobante " & oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(PARAMETRO_TIPO_COMPROBANTE) & " requiere la CBU del emisor.", "MOVIMIENTOS > FACTURACIÓN > Grabar.", "", Nothing)
                VALIDA_DATOS = False
                Exit Function
            End If
        End If

        'Solo admite facturas de crédito como comprobante asociado
        If PARAMETRO_TIPO_COMPROBANTE = TiposComprobanteENUM.FACTURA_CREDITO_VENTA_CREDITO_FISCAL_C Then
            ' A type C credit invoice must reference exactly one document, and that document must
            ' exist in sales invoices.
            If dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Count > 1 Then
                oMessageBox.MostrarError("No puede emitir Notas de crédito de más de una factura de crédito.", "MOVIMIENTOS > FACTURACION.", "", Nothing)
                VALIDA_DATOS = False
                Exit Function
            ElseIf dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Count = 0 Then
                oMessageBox.MostrarError("Toda nota de crédito debe tener comprobantes asociados.", "Validación de datos en emisión de Facturas A.", "Utilice el botón Comprobantes asociados para referenciar una factura.", Nothing)
                VALIDA_DATOS = False
                Exit Function
            End If
            ' The count was just checked to be exactly one, so Item(0) is the only associated row.
            ' Its TIPO, NUMERO1 and NUMERO2 must match an existing sales invoice.
            Dim ResultadoDND = dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Item(0)
            If Not oVENTAS_FACTURAS.EXISTE(ResultadoDND.TIPO, ResultadoDND.NUMERO1, ResultadoDND.NUMERO2) Then
                oMessageBox.MostrarError("El comprobantes no se encuentra. Es necesario para establecer el estado de rechazo o aceptación en el cual está dicho documento.", "MOVIMIENTOS > FACTURACION.", "", Nothing)
                VALIDA_DATOS = False
                Exit Function
            End If
        End If

        'Aplica descuento impuestos
        If CType(txtTipo_condicion_iva.SelectedValue, Byte) <> TiposCondicionIVAClientesENUM.Consumidor_final Then
            ' For customers other than consumidor final, the sales profile decides whether the tax
            ' dialog opens and whether it allows taxes to be edited. The dialog works on the tax
            ' dataset held by the tax calculation object, so TOTALIZA is run after acceptance to
            ' pick up any changes.
            If oTABLA_PERFILES_VENTA.MOSTRAR_DIALOGO_IMPUESTOS(PARAMETRO_REGISTRO_PERFIL_VENTAS) = True Then
                'Invoca al ventana de descuento en impuestos
                With frmMovimientos_ventas_facturas_dialogo_impuestos
                    .PARAMETRO_TOOLSTRIP_VISIBLE = oTABLA_PERFILES_VENTA.ADMITIR_MODIFICAR_IMPUESTOS(PARAMETRO_REGISTRO_PERFIL_VENTAS)
                    .PARAMETRO_DATASET_VENTAS_FACTURAS_IMPUESTOS = oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos
                    .ShowDialog()
                    ' The function's own return value holds the dialog outcome, and CANCELADO is
                    ' read before Dispose releases the form.
                    If .CANCELADO = True Then
                        VALIDA_DATOS = False
                    Else
                        VALIDA_DATOS = True
                    End If
                    .Dispose()
                    If VALIDA_DATOS = False Then
                        VALIDA_DATOS = False
                        Exit Function
                    Else
                        ' If the totals cannot be recomputed after the tax changes, validation
                        ' fails.
                        If TOTALIZA() = False Then
                            VALIDA_DATOS = False
                            Exit Function
                        End If
                    End If
                End With
            End If
        End If

        'Averigua si es Factura y pide el tipo de pago
        If oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) > 0 Then
            ' A positive sign marks an invoice. The surcharge is reset first so that a value left
            ' by an earlier call is not carried into the totals computed below.
            PORCENTAJE_RECARGO_CTACTE = 0
            If CType(txtTipo_condicion_venta.SelectedValue, Byte) = TiposCondicionVentaENUM.Contado Then
                If Decimal.Parse(txtImporte_total.Text) <> 0 Then 'Si es el total es cero, no hay nada que cobrar, por lo tanto pasa por alto el cobro
                    If MostrarDialogoPago() = False Then
                        VALIDA_DATOS = False
                        Exit Function
                    End If

                    ' On an invoice, the cash collected is debit minus credit over the treasury
                    ' imputation rows in dsASIENTOS_TESORERIA after the dialog. For example, debit
                    ' rows of 500 and 300 with no credit give 800.
                    SUMA_IMPORTE_CONTADO = 0
                    For Each FilaDND As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES
                        SUMA_IMPORTE_CONTADO = SUMA_IMPORTE_CONTADO + FilaDND.IMPORTE_DEBE - FilaDND.IMPORTE_HABER
                    Next
                Else
                    SUMA_IMPORTE_CONTADO = 0
                End If
            Else
                SUMA_IMPORTE_CONTADO = 0
            End If
            IMPORTE_PAGADO = SUMA_IMPORTE_CONTADO

            ' Any unpaid remainder has to go to the customer's current account. This is allowed
            ' only when the customer's account type is ILIMITADA or LIMITE.
            If Decimal.Parse(txtImporte_total.Text) - IMPORTE_PAGADO <> 0 Then
                If oTABLA_CLIENTES.SELECT_TIPO_CUENTA_CORRIENTE(Integer.Parse(txtNumero_cliente.Text)) = TiposCuentaCorrienteENUM.ILIMITADA OrElse oTABLA_CLIENTES.SELECT_TIPO_CUENTA_CORRIENTE(Integer.Parse(txtNumero_cliente.Text)) = TiposCuentaCorrienteENUM.LIMITE Then
                    'Calcula el recargo por venta en ctacte
                    Dim RECARGO As Decimal = (oTABLA_CLIENTES.SELECT_PORCENTAJE_RECARGO_CTACTE(Integer.Parse(txtNumero_cliente.Text)) * (SUMA_IMPORTE_TOTAL - IMPORTE_PAGADO)) / SUMA_IMPORTE_TOTAL

                    ' The customer's surcharge rate is scaled by the unpaid share of the total.
                    ' For example, a rate of 10, a total of 1000 and 400 paid give RECARGO = 10 ×
                    ' 600 / 1000 = 6 percent.
                    PORCENTAJE_RECARGO_CTACTE = RECARGO

                    'Calculo el total del comprobante incluyendo el último descuento
                    TOTALIZA()
                    ' TOTALIZA first runs with the surcharge to capture the surcharged total. It
                    ' then runs again with zero, so the form totals stay without surcharge until
                    ' the account dialog is accepted.
                    Dim TOTAL_DE_LA_FACTURA As Decimal = SUMA_IMPORTE_TOTAL

                    PORCENTAJE_RECARGO_CTACTE = 0
                    TOTALIZA()

                    ' A credit limit of zero skips the limit check. Otherwise, the balance plus
                    ' the new total minus what was paid must not exceed the limit. For example,
                    ' limit 5000, balance 4200, total 1200 and paid 200 give 5200, which is
                    ' rejected with 800 of credit remaining.
                    If oTABLA_CLIENTES.SELECT_IMPORTE_CREDITO(Integer.Parse(txtNumero_cliente.Text)) <> 0 Then
                        Try
                            If (oTABLA_CLIENTES.SELECT_CTACTE_SALDO(Integer.Parse(txtNumero_cliente.Text), Nothing, Nothing, True, True, CByte(txtTipo_moneda.Text))) + TOTAL_DE_LA_FACTURA - IMPORTE_PAGADO > oTABLA_CLIENTES.SELECT_IMPORTE_CREDITO(Integer.Parse(txtNumero_cliente.Text)) Then
                                Dim CREDITO_REMANENTE As Decimal
                                ' The remaining credit shown is floored at zero when the balance
                                ' already exceeds the limit.
                                If oTABLA_CLIENTES.SELECT_IMPORTE_CREDITO(Integer.Parse(txtNumero_cliente.Text)) - (oTABLA_CLIENTES.SELECT_CTACTE_SALDO(Integer.Parse(txtNumero_cliente.Text), Nothing, Nothing, True, True, CByte(txtTipo_moneda.Text))) >= 0 Then
                                    CREDITO_REMANENTE = oTABLA_CLIENTES.SELECT_IMPORTE_CREDITO(Integer.Parse(txtNumero_cliente.Text)) - (oTABLA_CLIENTES.SELECT_CTACTE_SALDO(Integer.Parse(txtNumero_cliente.Text), Nothing, Nothing, True, True, CByte(txtTipo_moneda.Text)))
                                Else
                                    CREDITO_REMANENTE = 0
                                End If
                                oMessageBox.MostrarError("Superó el crédito remanente de $ " & Format(CREDITO_REMANENTE, "###,###,##0.00") & vbCrLf, "MOVIMIENTOS > PUNTO DE VENTA > Pagos.", "", Nothing)
                                VALIDA_DATOS = False
                                Exit Function
                            End If
                        Catch ex As Exception
                            ' If the balance cannot be read, the user decides. Answering No fails
                            ' validation, and any other answer continues without the limit check.
                            If oMessageBox.MostrarPregunta("No se pudo obtener el estado de la cuenta corriente del servidor central." & vbCrLf & ex.Message, "MOVIMIENTOS > PUNTO DE VENTA > Ventana de pagos", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
                                VALIDA_DATOS = False
                                Exit Function
                            End If
                        End Try
                    End If


                    'Controla el Pago en cuenta corriente
                    With frmMovimientos_tesoreria_cobros_ctacte
                        ' The account dialog gets the surcharged total and the amount already
                        ' paid. The surcharge legend is set only when the surcharge is positive.
                        .PARAMETRO_IMPORTE_TOTAL = TOTAL_DE_LA_FACTURA
                        .PARAMETRO_IMPORTE_PAGOS = IMPORTE_PAGADO
                        If RECARGO > 0 Then
                            .PARAMETRO_LEYENDA_RECARGO = "Incluye un recargo por pago en ctacte de " & Format(RECARGO, "###,###,##0.00") & " %"
                        End If
                        .ShowDialog()
                        If .CANCELADO = True Then
                            VALIDA_DATOS = False
                        Else
                            VALIDA_DATOS = True
                        End If
                        .Dispose()
                        If VALIDA_DATOS = False Then
                            VALIDA_DATOS = False
                            Exit Function
                        End If
                        ' The surcharge is applied and the totals recomputed only after the dialog
                        ' is accepted, so the totals left on the form include it.
                        PORCENTAJE_RECARGO_CTACTE = RECARGO
                        TOTALIZA()
                    End With
                Else
                    oMessageBox.MostrarError("La venta en cuenta corriente no está habilitada en el cliente seleccionado.", "MOVIMIENTOS > PUNTOS DE VENTA > Valida datos", "", Nothing)
                    VALIDA_DATOS = False
                    Exit Function
                End If
            Else
                ' The invoice is fully paid, so no surcharge applies and totals are recomputed
                ' without one.
                PORCENTAJE_RECARGO_CTACTE = 0
                TOTALIZA()
            End If
        Else
            ' This is the credit note branch. Cash here is credit minus debit over the same
            ' imputation rows, so amounts recorded on the credit side count as positive.
            PORCENTAJE_RECARGO_CTACTE = 0
            If CType(txtTipo_condicion_venta.SelectedValue, Byte) = TiposCondicionVentaENUM.Contado Then
                If Decimal.Parse(txtImporte_total.Text) <> 0 Then 'Si es el total es cero, no hay nada que cobrar, por lo tanto pasa por alto el cobro
                    If MostrarDialogoPago() = False Then
                        VALIDA_DATOS = False
                        Exit Function
                    End If

                    SUMA_IMPORTE_CONTADO = 0
                    For Each FilaDND As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES
                        SUMA_IMPORTE_CONTADO = SUMA_IMPORTE_CONTADO + FilaDND.IMPORTE_HABER - FilaDND.IMPORTE_DEBE
                    Next
                Else
                    SUMA_IMPORTE_CONTADO = 0
                End If
                IMPORTE_PAGADO = SUMA_IMPORTE_CONTADO
            Else
                SUMA_IMPORTE_CONTADO = 0
                'Verifica el importe pagado si es una nota de crédito con referencia de la factura
                If PARAMETRO_REGISTRO_FACTURA_NC <> Integer.MinValue Then
                    ' The original invoice is read from the SQL Server connection when the local
                    ' number is 0 or the invoice is flagged as archived. Otherwise, IMPORTE_PAGADO
                    ' stays 0.
                    If mDB.P_NUMERO_LOCAL = 0 Or oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(PARAMETRO_NUMERO_LOCAL_NC, PARAMETRO_REGISTRO_FACTURA_NC) Then
                        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            CN.Open()
                            Using CM As New SqlClient.SqlCommand("SELECT IMPORTE_TOTAL, IMPORTE_PAGADO, IMPORTE_OTROS_CREDITOS FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", CN)
                                CM.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                                CM.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL_NC)
                                CM.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_FACTURA_NC)
                                Dim RecFac As SqlClient.SqlDataReader
                                RecFac = CM.ExecuteReader
                                RecFac.Read()
                                'Esto verifica que la suma a cancelar de la nota de crédito sumado a los otros creditos asociados no supere al saldo a pagar del comprobante origen
                                Dim Total As Decimal
                                Dim Pagado As Decimal
                                Dim Saldo As Decimal
                                Total = RecFac.Item("IMPORTE_TOTAL")
                                Pagado = RecFac.Item("IMPORTE_PAGADO")
                                IMPORTE_OTROS_CREDITOS = RecFac.Item("IMPORTE_OTROS_CREDITOS")
                                ' The amount the credit note applies is capped at the invoice's
                                ' open balance. For example, total 1000, paid 300 and other
                                ' credits 200 give a balance of 500. A note of 800 gives 800 − 200
                                ' = 600, which is above 500, so IMPORTE_PAGADO = 500.
                                Saldo = Total - Pagado - IMPORTE_OTROS_CREDITOS
                                If SUMA_IMPORTE_TOTAL - IMPORTE_OTROS_CREDITOS <= Saldo Then
                                    IMPORTE_PAGADO = SUMA_IMPORTE_TOTAL - IMPORTE_OTROS_CREDITOS
                                Else
                                    IMPORTE_PAGADO = Saldo
                                End If
                                ' The reader is closed inside the Using blocks, before the command
                                ' and connection are disposed.
                                RecFac.Close()
                            End Using
                        End Using
                    Else
                        IMPORTE_PAGADO = 0 'Esto sera cuando la nota de crédito corresponde a una factura que aún no fue archivada en el servidor central
                    End If
                Else
                    IMPORTE_PAGADO = 0
                End If
            End If
        End If


        ' On a cash sale, any difference between the total and the cash summed above switches the
        ' condition of sale to CuentaCorriente. The user is told, and validation still succeeds.
        If CType(txtTipo_condicion_venta.SelectedValue, Byte) = TiposCondicionVentaENUM.Contado Then
            If Decimal.Parse(txtImporte_total.Text) - SUMA_IMPORTE_CONTADO <> 0 Then
                txtTipo_condicion_venta.SelectedValue = CInt(TiposCondicionVentaENUM.CuentaCorriente)
                oMessageBox.MostrarInformacion("La condición de venta fue cambiada a Cuenta Corriente.", "MOVIMIENTOS > VENTAS > FACTURACION > FACTURA A")
            End If
        End If

        ' FECHA is set to today only when every check has passed.
        FECHA = Date.Today()

        VALIDA_DATOS = True
    End Function
    ''' <summary>
    ''' Returns False at the first item whose net price is zero or negative. It first moves bsITEMS
    ''' to that item's RENGLON and makes the net price cell current, so the user lands on the value
    ''' to correct.
    ''' </summary>
    Public Function ValidaDatosImpresoraFiscal() As Boolean
        'Verifica los importes en cero
        For Each FilaDND As DataSetMovimientos_ventas_facturas.ITEMSRow In dsMovimientos_ventas_factura.ITEMS
            If CType(FilaDND.PRECIO_NETO, Decimal) <= 0 Then
                bsITEMS.Position = bsITEMS.Find("RENGLON", FilaDND.RENGLON)
                dg.CurrentCell = dg.CurrentRow.Cells(dgcPrecio_neto.Name)
                oMessageBox.MostrarError("Los precios en cero no se admiten en Controladores fiscales.", "Imprimir factura.", "Corregir el precio.", Nothing)
                Return False
            End If
        Next

        Return True
    End Function
#End Region

End Class
