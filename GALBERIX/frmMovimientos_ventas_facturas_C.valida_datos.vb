' Validates the sales-invoice form before a voucher is issued and prepares the payment figures the
' rest of the class uses. VALIDA_DATOS runs its checks in order and stops at the first failure,
' showing a message and returning False. Along the way it can overwrite the document fields from
' the client record, ask AFIP about a CUIT, open the payment and current-account dialogs, and set
' the shared fields PORCENTAJE_RECARGO_CTACTE, SUMA_IMPORTE_CONTADO, IMPORTE_PAGADO,
' IMPORTE_OTROS_CREDITOS and FECHA. ValidaDatosImpresoraFiscal is a separate check that rejects
' item prices a fiscal printer cannot accept.
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
Imports Fenix_Datos_GT.DataSetVENTAS_FACTURAS
Imports Fenix_Datos_GT.GT_Interface
Imports Fenix_Datos_GT.mTiposGeneral
Imports Gma.QrCodeNet.Encoding
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Datos_GT
Imports ZenlaNix

Partial Public Class frmMovimientos_ventas_facturas_C
    Inherits Form
    ''' <summary>
    ''' Returns True only after every check has passed. A False return can still leave shared fields
    ''' changed, because some fields are written before later checks fail.
    ''' </summary>
    Private Function VALIDA_DATOS() As Boolean

        If dsMovimientos_ventas_facturas.ITEMS.Rows.Count = 0 Then
            oMessageBox.MostrarError("No incluyó Items de venta.", "Emitir comprobante de venta.", "Haga click en Agregr item.")
            Return False
        End If

        If txtNombre.Text = "" Then
            MessageBox.Show("Indique el nombre.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre.Focus()
            Return False
        End If

        If IsNothing(txtTipo_documento.SelectedValue) Then
            MessageBox.Show("Seleccione el tipo de documento.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_documento.Focus()
            Return False
        End If

        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione la condición frente al IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_condicion_iva.Focus()
            Return False
        End If

        ' Any IVA condition other than consumer final requires a name other than "CONSUMIDOR
        ' FINAL", a document number, an address, a locality, a province and a CUIT document type.
        If Not CType(txtTipo_condicion_iva.SelectedValue, Byte) = CType(TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL, Byte) Then

            If txtNombre.Text = "CONSUMIDOR FINAL" Then
                MessageBox.Show("Si indica consumidor final no puede asignar una condición diferente frente al IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtTipo_condicion_iva.Focus()
                Return False
            End If

            If Me.txtNumero_documento.Text = "" Then
                MessageBox.Show("Falta el número de documento.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtTipo_condicion_iva.Focus()
                Return False
            End If

            ' The four address parts are trimmed and joined, so this fails only when street,
            ' number, floor and apartment are all blank. Any one of them is enough to pass.
            If Me.txtCalle.Text.Trim & Me.txtNumero_casa.Text.Trim & Me.txtPiso.Text.Trim & Me.txtDpto.Text.Trim = "" Then
                oMessageBox.MostrarError("Indique el domicilio del cliente.", "Emitir comprobantes B.")
                Me.txtCalle.Focus()
                Return False
            End If

            If Me.txtLocalidad.Text.Trim = "" Then
                MessageBox.Show("Seleccione la localidad de residencia del cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtLocalidad.Focus()
                Return False
            End If

            ' The check tests for a DBNull.Value selection in the provincia combo.
            If Me.txtCodigo_provincia.SelectedValue Is DBNull.Value Then
                MessageBox.Show("Seleccione la provincia de residencia del cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtCodigo_provincia.Focus()
                Return False
            End If

            ' The Then branch is empty on purpose: only a ClaveUnicaTributaria document passes,
            ' and every other type falls to the error.
            If CType(txtTipo_documento.SelectedValue, Short) = TiposDocumentoIdentidadENUM.ClaveUnicaTributaria Then
            Else
                oMessageBox.MostrarError("Tipo de documento incompatible para responsables en IVA.", "Grabar cliente.")
                Return False
            End If

        End If

        If CType(Me.txtTipo_condicion_iva.SelectedValue, Byte) = CType(TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL, Byte) AndAlso CType(txtTipo_documento.SelectedValue, Short) = TiposDocumentoIdentidadENUM.ClaveUnicaTributaria Or CType(txtTipo_documento.SelectedValue, Short) = TiposDocumentoIdentidadENUM.ClaveUnicaEstableProvisoria Then

            oMessageBox.MostrarError("Tipo de documento incompatible para consumidor final.", "Grabar cliente.")
            Return False

        End If

        If IsNothing(Me.txtTipo_condicion_venta.SelectedValue) Then
            MessageBox.Show("Seleccione la condición de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtTipo_condicion_venta.Focus()
            Return False
        End If

        Dim NUMERO_CLIENTE As Integer

        ' For a registered client, the number must parse and exist. The client's stored document
        ' type and number then replace whatever was typed. The IVA and document checks above ran
        ' on the typed values, while the checks below see the stored ones.
        If Me.opCliente_registrado.Checked = True Then

            If Not Integer.TryParse(Me.txtNumero_cliente.Text, NUMERO_CLIENTE) Then
                MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNumero_cliente.Focus()
                Return False
            End If

            If Not oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) Then
                MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNumero_cliente.Focus()
                Return False
            End If

            Me.txtTipo_documento.SelectedValue = oTABLA_CLIENTES.SELECT_TIPO_DOCUMENTO(NUMERO_CLIENTE)
            Me.txtNumero_documento.Text = oTABLA_CLIENTES.SELECT_NUMERO_DOCUMENTO(NUMERO_CLIENTE)

        Else
            ' For an eventual client with an identified document, the document must not already
            ' belong to a registered client. Otherwise the message names the matching client
            ' number.
            If CType(Me.txtTipo_documento.SelectedValue, Short) = TiposDocumentoIdentidadENUM.NoIdentificado Then
            Else
                If oTABLA_CLIENTES.EXISTE_DOCUMENTO(CType(Me.txtTipo_documento.SelectedValue, Short), Me.txtNumero_documento.Text) = True Then
                    MessageBox.Show("El número de documento indicado corresponde al cliente registrado Número " & oTABLA_CLIENTES.SELECT_NUMERO(CType(Me.txtTipo_documento.SelectedValue, Short), Me.txtNumero_documento.Text) & ". Cambie el tipo de cliente a Registrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If
        End If

        ' Eventual clients may not use condition of sale 2. Because the non-short-circuit And is
        ' used, the condition-of-sale cast runs even when the eventual option is not checked.
        If Me.opCliente_eventual.Checked = True And CType(txtTipo_condicion_venta.SelectedValue, Byte) = 2 Then
            MessageBox.Show("No puede emitir facturas en cuenta corriente a clientes eventuales.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtTipo_condicion_venta.Focus()
            Return False
        End If

        ' A NoIdentificado document type must come with an empty number.
        If CType(txtTipo_documento.SelectedValue, Short) = TiposDocumentoIdentidadENUM.NoIdentificado And Me.txtNumero_documento.Text <> "" Then
            MessageBox.Show("Indicó el número de documento y al mismo tiempo estableción el tipo de documento SIN IDENTIFICAR.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        ' A negative sign from SELECT_SIGNO marks a crediting voucher, and such a voucher needs at
        ' least one associated voucher in dsVENTAS_FACTURAS.
        If oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) < 0 AndAlso dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count = 0 Then
            oMessageBox.MostrarError("Toda nota de crédito debe tener comprobantes asociados.", "Validación de datos en emisión de Facturas C.", "Utilice el botón Comprobantes asociados para referenciar una factura.")
            Return False
        End If

        ' Repeats the document-type rule for each IVA condition: every listed responsible or
        ' exempt condition needs a CUIT, and consumer final may not use CUIT or
        ' ClaveUnicaEstableProvisoria.
        Select Case CType(Me.txtTipo_condicion_iva.SelectedValue, TiposCondicionIVAClientesENUM)
            Case TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO, TiposCondicionIVAClientesENUM.RESPONSABLE_MONOTRIBUTO, TiposCondicionIVAClientesENUM.EXENTO,
                        TiposCondicionIVAClientesENUM.NO_RESPONSABLE, TiposCondicionIVAClientesENUM.NO_RESPONSABLE_EXENTO, TiposCondicionIVAClientesENUM.NO_CATEGORIZADO

                If CType(txtTipo_documento.SelectedValue, Short) = TiposDocumentoIdentidadENUM.ClaveUnicaTributaria Then
                Else
                    oMessageBox.MostrarError("Tipo de documento incompatible para responsable inscripto.", "Grabar cliente.")
                    Return False
                End If

            Case TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL
                If CType(txtTipo_documento.SelectedValue, Short) = TiposDocumentoIdentidadENUM.ClaveUnicaTributaria Or CType(txtTipo_documento.SelectedValue, Short) = TiposDocumentoIdentidadENUM.ClaveUnicaEstableProvisoria Then
                    oMessageBox.MostrarError("Tipo de documento incompatible para consumidor final.", "Grabar cliente.")
                    Return False
                End If
        End Select

        ' CUIT validation follows the local company setting. In prompt mode, Yes switches to an
        ' AFIP query, No skips the query, and Cancel aborts validation.
        If CType(txtTipo_documento.SelectedValue, Short) = TiposDocumentoIdentidadENUM.ClaveUnicaTributaria Then
            Dim tipoValidacion As TiposValidacionDOCUMENTOS_AFIP = ZenlaNix.oConfiguracionLocalEmpresa.TIPO_VALIDACION_DOCUMENTOS_AFIP
            If tipoValidacion = TiposValidacionDOCUMENTOS_AFIP.PEDIR_AL_OPERADOR_EN_EL_MOMENTO_DE_VALIDAR Then
                Dim resp As DialogResult = MessageBox.Show("Desea validar la CUIT consultando el servidor de AFIP?", "ATENCION", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                If resp = System.Windows.Forms.DialogResult.Yes Then
                    tipoValidacion = TiposValidacionDOCUMENTOS_AFIP.CONSULTANDO_A_LA_AFIP
                Else
                    If resp = System.Windows.Forms.DialogResult.Cancel Then Return False
                End If
            End If
            If tipoValidacion = TiposValidacionDOCUMENTOS_AFIP.CONSULTANDO_A_LA_AFIP Then
                Try
                    ' Only an estadoClave of "ACTIVO" passes. Any exception raised by the padrón
                    ' query, such as a network failure, also rejects the voucher.
                    If oWSPadronA5.ObtenerDatos(txtNumero_documento.Text).datosGenerales.estadoClave = "ACTIVO" Then
                        MessageBox.Show("El servidor de AFIP reportó que la CUIT es correcta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        oMessageBox.MostrarError("El servidor AFIP indicó que no está Activo.", "ObtenerDatosContribuyente de objeto oServidorPublicoAFIP")
                        Return False
                    End If
                Catch ex As Exception
                    oMessageBox.MostrarExepcion(ex.Message, "ObtenerDatosContribuyente de objeto oServidorPublicoAFIP", ex, "Verifique sus conexiones a Internet")
                    Return False
                End Try
            End If
        End If

        Dim porcentaje_descuento As Decimal
        ' The text is parsed with Decimal.TryParse. An unparsable value or a value above 100 stops
        ' validation and puts focus back on the field.
        If Not Decimal.TryParse(txtPorcentaje_descuento.Text, porcentaje_descuento) Then
            oMessageBox.MostrarError("Porcentaje de descuento inválido.", "Nuevo comprobante.")
            txtPorcentaje_descuento.Focus()
            Return False
        Else
            If porcentaje_descuento > 100 Then
                oMessageBox.MostrarError("El porcentaje de descuento no puede ser mayor que 100.", "Nuevo comprobante.")
                txtPorcentaje_descuento.Focus()
                Return False
            End If
        End If

        ' Voucher types 114, 115 and 116 cannot be issued unless the issuing CUIT has a CBU stored
        ' in oTABLA_CUITS.
        If (PARAMETRO_TIPO_COMPROBANTE = 114 Or PARAMETRO_TIPO_COMPROBANTE = 115 Or PARAMETRO_TIPO_COMPROBANTE = 116) AndAlso oTABLA_CUITS.SELECT_NUMERO_CBU(mDB.REGISTRO_CUIT) = "" Then
            oMessageBox.MostrarError("El tipo de comprobante " & oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(PARAMETRO_TIPO_COMPROBANTE) & " requiere la CBU del emisor.", "MOVIMIENTOS > FACTURACIÓN > Grabar.", "")
            Return False
        End If

        ' Verifica que la factura asociada se encuentre en la DB.
        If PARAMETRO_TIPO_COMPROBANTE = 116 Then
            ' Type 116 accepts a single associated voucher. The check at the crediting-voucher
            ' step already guarantees at least one, so row (0) exists here.
            If dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Count > 1 Then
                oMessageBox.MostrarError("No puede emitir Notas de crédito de más de una factura de crédito.", "MOVIMIENTOS > FACTURACION.")
                Return False
            End If
            With dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS(0)
                If Not oVENTAS_FACTURAS.EXISTE(.TIPO, .NUMERO1, .NUMERO2) Then
                    oMessageBox.MostrarError("El comprobantes no se encuentra. Es necesario para establecer el estado de rechazo o aceptación en el cual está dicho documento.", "MOVIMIENTOS > FACTURACION.")
                    Return False
                End If
            End With
        End If

        ' A positive sign means a charging voucher, handled in this branch. A zero or negative
        ' sign goes to the Else branch, which computes how much of a credit is applied.
        If oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) > 0 Then

            PORCENTAJE_RECARGO_CTACTE = 0
            ' For a cash sale with a nonzero total, the payment dialog must be accepted. The cash
            ' amount is then the sum of DEBE minus HABER over the treasury imputations it filled.
            If CType(Me.txtTipo_condicion_venta.SelectedValue, Byte) = TiposCondicionVentaENUM.CONTADO Then
                If Decimal.Parse(Me.txtImporte_total.Text) <> Decimal.Zero Then
                    If MostrarDialogoPago() = False Then Return False
                    SUMA_IMPORTE_CONTADO = 0
                    For Each ROW As ASIENTOS_TESORERIA_IMPUTACIONESRow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES
                        SUMA_IMPORTE_CONTADO += ROW.IMPORTE_DEBE - ROW.IMPORTE_HABER
                    Next
                Else
                    SUMA_IMPORTE_CONTADO = 0
                End If
            Else
                SUMA_IMPORTE_CONTADO = 0
            End If
            ' IMPORTE_PAGADO is zero for a non-cash sale or a zero total, so the whole total
            ' counts as unpaid below.
            IMPORTE_PAGADO = SUMA_IMPORTE_CONTADO

            ' Any unpaid remainder must go to the client's current account, which needs an
            ' ILIMITADA or LIMITE account type.
            If CType(Decimal.Parse(Me.txtImporte_total.Text) - SUMA_IMPORTE_CONTADO, Decimal) <> Decimal.Zero Then

                ' Integer.Parse here requires a numeric client number. Only a client with a current
                ' account (ILIMITADA or LIMITE) may carry an unpaid remainder.
                If oTABLA_CLIENTES.SELECT_TIPO_CUENTA_CORRIENTE(Integer.Parse(Me.txtNumero_cliente.Text)) = TiposCuentaCorrienteENUM.ILIMITADA OrElse oTABLA_CLIENTES.SELECT_TIPO_CUENTA_CORRIENTE(Integer.Parse(Me.txtNumero_cliente.Text)) = TiposCuentaCorrienteENUM.LIMITE Then

                    ' 1) Calculo el porcentaje de recargo
                    Dim PORCENTAJE_RECARGO As Decimal = (oTABLA_CLIENTES.SELECT_PORCENTAJE_RECARGO_CTACTE(Integer.Parse(Me.txtNumero_cliente.Text)) * (SUMA_IMPORTE_TOTAL - IMPORTE_PAGADO)) / SUMA_IMPORTE_TOTAL
                    ' TOTALIZA runs with the surcharge set, so SUMA_IMPORTE_TOTAL holds the
                    ' surcharged total, which is captured next. It then runs again with zero, so
                    ' the totals stay unsurcharged while the credit check and dialog run and if
                    ' they abort.
                    PORCENTAJE_RECARGO_CTACTE = PORCENTAJE_RECARGO
                    TOTALIZA()

                    ' 2) Obtengo el total de la factura incluyendo el PORCENTAJE_RECARGO_CTACTE.
                    Dim TOTAL_FACTURA As Decimal = SUMA_IMPORTE_TOTAL
                    PORCENTAJE_RECARGO_CTACTE = 0
                    TOTALIZA()

                    ' Si el cliente tiene un crédito habilitado controla que no se exceda de su importe disponible
                    If oTABLA_CLIENTES.SELECT_IMPORTE_CREDITO(Integer.Parse(Me.txtNumero_cliente.Text)) <> 0 Then

                        Try
                            ' The projected balance is the current account balance plus the new
                            ' total minus the amount paid, and it may not exceed the credit line.
                            ' With credit 5000, balance 4000, total 1500 and 400 paid, 4000 + 1100
                            ' − 5000 = 100 > 0, so the sale is rejected and the message shows 1000
                            ' available.
                            If (oTABLA_CLIENTES.SELECT_CTACTE_SALDO(Integer.Parse(Me.txtNumero_cliente.Text), , , True, True, CByte(txtTipo_moneda.Text)) + TOTAL_FACTURA - IMPORTE_PAGADO) - oTABLA_CLIENTES.SELECT_IMPORTE_CREDITO(Integer.Parse(Me.txtNumero_cliente.Text)) > 0 Then
                                Dim IMPORTE_DISPONIBLE As Decimal
                                ' The available amount shown is floored at zero when the balance
                                ' already exceeds the credit line.
                                If oTABLA_CLIENTES.SELECT_IMPORTE_CREDITO(Integer.Parse(Me.txtNumero_cliente.Text)) - oTABLA_CLIENTES.SELECT_CTACTE_SALDO(Integer.Parse(Me.txtNumero_cliente.Text), , , True, True, CByte(txtTipo_moneda.Text)) >= 0 Then
                                    IMPORTE_DISPONIBLE = oTABLA_CLIENTES.SELECT_IMPORTE_CREDITO(Integer.Parse(Me.txtNumero_cliente.Text)) - oTABLA_CLIENTES.SELECT_CTACTE_SALDO(Integer.Parse(Me.txtNumero_cliente.Text), , , True, True, CByte(txtTipo_moneda.Text))
                                Else
                                    IMPORTE_DISPONIBLE = 0
                                End If
                                oMessageBox.MostrarError("Superó el crédito remanente de $ " & Format(IMPORTE_DISPONIBLE, "###,###,##0.00") & vbNewLine, "MOVIMIENTOS > PUNTO DE VENTA > Pagos.")
                                Return False
                            End If
                        Catch ex As Exception

                            ' If the balance cannot be read, the operator chooses: No aborts, and
                            ' any other answer continues without the credit check.
                            If oMessageBox.MostrarPregunta("No se pudo obtener el estado de la cuenta corriente del servidor central." & vbNewLine & ex.Message, "MOVIMIENTOS > PUNTO DE VENTA > Ventana de pagos", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                                Return False
                            End If

                        End Try

                    End If

                    With frmMovimientos_tesoreria_cobros_ctacte
                        ' The current-account dialog gets the surcharged total and the amount
                        ' already paid. The surcharge legend is set only when the surcharge is
                        ' positive.
                        .PARAMETRO_IMPORTE_TOTAL = TOTAL_FACTURA
                        .PARAMETRO_IMPORTE_PAGOS = IMPORTE_PAGADO
                        If PORCENTAJE_RECARGO > 0 Then
                            .PARAMETRO_LEYENDA_RECARGO = "Incluye un recargo por pago en ctacte de " & Format(PORCENTAJE_RECARGO, "###,###,##0.00") & " %"
                        End If
                        .ShowDialog()
                        Dim CANCELADO_CTACTE As Boolean
                        ' CANCELADO_CTACTE ends True when the dialog reports it was not cancelled,
                        ' and only then does validation continue. The flag is read before Dispose
                        ' because the dialog's fields are not used afterwards.
                        If .CANCELADO = False Then
                            CANCELADO_CTACTE = True
                        Else
                            CANCELADO_CTACTE = False
                        End If
                        .Dispose()
                        If CANCELADO_CTACTE = False Then
                            Return False
                        End If
                    End With

                    ' The surcharge is applied for good only once the current-account dialog is
                    ' accepted, and TOTALIZA recomputes the totals with it.
                    PORCENTAJE_RECARGO_CTACTE = PORCENTAJE_RECARGO
                    TOTALIZA()
                Else
                    oMessageBox.MostrarError("La venta en cuenta corriente no está habilitada en el cliente seleccionado.", "MOVIMIENTOS > PUNTOS DE VENTA > Valida datos")
                    Return False
                End If

            Else
                ' When the payments cover the whole total, no surcharge applies and the totals are
                ' recomputed without one.
                PORCENTAJE_RECARGO_CTACTE = 0
                TOTALIZA()
            End If

        Else
            PORCENTAJE_RECARGO_CTACTE = 0
            ' For a crediting voucher sold in cash, the sign is reversed: HABER minus DEBE, so
            ' money given back to the client counts as a positive amount paid.
            If CType(Me.txtTipo_condicion_venta.SelectedValue, Byte) = TiposCondicionVentaENUM.CONTADO Then
                If Decimal.Parse(Me.txtImporte_total.Text) <> Decimal.Zero Then
                    If MostrarDialogoPago() = False Then Return False
                    SUMA_IMPORTE_CONTADO = 0
                    For Each ROW As ASIENTOS_TESORERIA_IMPUTACIONESRow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES
                        SUMA_IMPORTE_CONTADO += ROW.IMPORTE_HABER - ROW.IMPORTE_DEBE
                    Next
                Else
                    SUMA_IMPORTE_CONTADO = 0
                End If
                IMPORTE_PAGADO = SUMA_IMPORTE_CONTADO
            Else
                ' Integer.MinValue in PARAMETRO_REGISTRO_FACTURA_NC means no original invoice is
                ' linked, and IMPORTE_PAGADO stays 0.
                If PARAMETRO_REGISTRO_FACTURA_NC <> Integer.MinValue Then
                    ' The original invoice is read from the central SQL Server only when the local
                    ' number is 0 or the invoice carries the archive flag. In every other case the
                    ' applied amount is 0.
                    If mDB.P_NUMERO_LOCAL = 0 Or oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(Me.PARAMETRO_NUMERO_LOCAL_NC, Me.PARAMETRO_REGISTRO_FACTURA_NC) = True Then
                        If PARAMETRO_REGISTRO_FACTURA_NC <> Integer.MinValue Then
                            Using Cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                                Cn.Open()
                                ' The invoice query is wrapped as a subquery built for
                                ' dollars-to-pesos conversion, and the CUIT, local and record are
                                ' passed as parameters.
                                Using CMD As New SqlCommand("SELECT IMPORTE_TOTAL, IMPORTE_PAGADO, IMPORTE_OTROS_CREDITOS FROM (" & oVENTAS_FACTURAS.SQL(TiposConversionMonetariaENUM.DOLARES_ESTADOUNIDENSES_A_PESOS) & ") AS VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", Cn)
                                    CMD.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                                    CMD.Parameters.AddWithValue("@NUMERO_LOCAL", Me.PARAMETRO_NUMERO_LOCAL_NC)
                                    CMD.Parameters.AddWithValue("@REGISTRO", Me.PARAMETRO_REGISTRO_FACTURA_NC)
                                    Dim DR As SqlDataReader = CMD.ExecuteReader
                                    DR.Read()
                                    Dim IMPORTE_TOTAL_ORIGINAL As Decimal = DR("IMPORTE_TOTAL")
                                    Dim IMPORTE_PAGADO_ACTUAL_ORIGINAL As Decimal = DR("IMPORTE_PAGADO")
                                    ' IMPORTE_OTROS_CREDITOS is a class field, not a local, so the
                                    ' value read here stays available after validation.
                                    IMPORTE_OTROS_CREDITOS = DR("IMPORTE_OTROS_CREDITOS")
                                    ' The credit applied is capped at what the original invoice
                                    ' still owes. With an original total of 1000, 300 paid and 200
                                    ' other credits, 500 is still owed. A credit of 400 applies
                                    ' 400 − 200 = 200, while a credit of 800 would give 600 and is
                                    ' capped at 500.
                                    Dim DIFERENCIA_PAGO_FACTURA_ORIGINAL As Decimal = IMPORTE_TOTAL_ORIGINAL - IMPORTE_PAGADO_ACTUAL_ORIGINAL - IMPORTE_OTROS_CREDITOS
                                    If SUMA_IMPORTE_TOTAL - IMPORTE_OTROS_CREDITOS <= DIFERENCIA_PAGO_FACTURA_ORIGINAL Then
                                        IMPORTE_PAGADO = SUMA_IMPORTE_TOTAL - IMPORTE_OTROS_CREDITOS
                                    Else
                                        IMPORTE_PAGADO = DIFERENCIA_PAGO_FACTURA_ORIGINAL
                                    End If
                                    DR.Close()
                                End Using
                            End Using
                        Else
                            IMPORTE_PAGADO = 0
                        End If
                    Else
                        IMPORTE_PAGADO = 0
                    End If
                Else
                    IMPORTE_PAGADO = 0
                End If
            End If
        End If

        ' FECHA is set to today's date only when every check has passed.
        FECHA = Date.Today

        Return True

    End Function


    ''' <summary>
    ''' Rejects the first item whose price is zero or negative. The binding source is moved to that
    ''' item's RENGLON and the price cell of the current grid row is selected, so the operator lands
    ''' on the value to fix.
    ''' </summary>
    Public Function ValidaDatosImpresoraFiscal() As Boolean
        For Each rowItem As DataSetMovimientos_ventas_facturas_C.ITEMSRow In dsMovimientos_ventas_facturas.ITEMS.Rows
            If CType(rowItem.PRECIO, Decimal) <= Decimal.Zero Then
                bsITEMS.Position = bsITEMS.Find("RENGLON", rowItem.RENGLON)
                dg.CurrentCell = dg.CurrentRow.Cells("dgcPrecio")
                oMessageBox.MostrarError("Los precios en cero no se admiten en Controladores fiscales.", "Imprimir factura.", "Corregir el precio.")
                Return False
            End If
        Next
        Return True
    End Function


End Class
