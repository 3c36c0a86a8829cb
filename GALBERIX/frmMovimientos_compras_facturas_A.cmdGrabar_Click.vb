' Checks and saves a type A purchase invoice when the save button is clicked, inserting a new one
' when PARAMETRO_REGISTRO is 0 and otherwise updating the invoice with that record number. The
' handler first checks the header fields, the accounting period, the supplier, the tax amounts and
' duplicates, returning at the first failure. It then gathers the due date, CAE data, an optional
' cost centre and broker data through modal dialogs. The grid rows of
' dsMovimientos_compras_facturas_A are copied into a fresh DataSetCOMPRAS_FACTURAS and written in
' one SQL Server transaction. Unattended price updates and a result message follow, and the form
' then hides itself.
Imports Fenix_Datos_GT

Imports Fenix_Mensajes_Pantalla.oMessageBox

Partial Public Class frmMovimientos_compras_facturas_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is written to the database until every check and dialog below has passed. A failed
    ''' check shows a message, usually moves focus to the offending control and returns. Cancelling
    ''' a dialog returns without any message.
    ''' </summary>
    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click
        Dim FECHA_COMPROBANTE As Date
        ' The parsed FECHA_COMPROBANTE is used later for the date-order rule, the duplicate lookup
        ' by year and the licence check. The due-date check re-reads txtFecha.Text, which can only
        ' be parsed because this check passed.
        If Date.TryParse(txtFecha.Text, FECHA_COMPROBANTE) = False Then
            MessageBox.Show("Fecha inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha.Focus()
            Return
        End If

        ' The first part of the invoice number is range-checked further down. Both parts must be
        ' whole numbers, because the INSERT and UPDATE calls parse the text boxes again with
        ' Integer.Parse.
        Dim NUMERO_COMPROBANTE1 As Integer
        If Integer.TryParse(txtNumero1.Text, NUMERO_COMPROBANTE1) = False Then
            MessageBox.Show("Número de comprobante inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero1.Focus()
            Return
        End If

        Dim NUMERO_COMPROBANTE2 As Integer
        If Integer.TryParse(txtNumero2.Text, NUMERO_COMPROBANTE2) = False Then
            MessageBox.Show("Número de comprobante inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero2.Focus()
            Return
        End If

        ' The combo lists are read through SelectedValue. A Nothing here means no row is selected,
        ' and the CShort and CByte conversions below rely on these checks having passed first.
        If txtTipo_comprobante.SelectedValue Is Nothing Then
            MessageBox.Show("Tipo de comprobante inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_comprobante.Focus()
            Return
        End If

        If txtNombre.Text = "" Then
            MessageBox.Show("Indique el nombre o razón social.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre.Focus()
            Return
        End If

        If txtTipo_documento.SelectedValue Is Nothing Then
            MostrarError("Tipo de documento inválido.", "Grabar en Facturas de compra A.", "Seleccione el tipo de documento.", Nothing)
            txtTipo_documento.Focus()
            Return
        End If

        ' Only document type 1 has its number validated with mDB.CuitValido. Any other document
        ' type skips this check.
        If CShort(txtTipo_documento.SelectedValue) = 1 Then
            If mDB.CuitValido(txtNumero_documento.Text) = False Then
                MessageBox.Show("Cuit inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_documento.Focus()
                Return
            End If
        End If

        If txtCondicion_iva.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione la condición frente al IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCondicion_iva.Focus()
            Return
        End If

        If txtCodigo_jurisdiccion.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione la jurisdicción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_jurisdiccion.Focus()
            Return
        End If

        If IsNothing(txtCondicion_venta.SelectedValue) Then
            MessageBox.Show("Seleccione la condición de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCondicion_venta.Focus()
            Return
        End If

        Dim FECHA_CONTABLE As Date
        If Date.TryParse(txtFecha_contable.Text, FECHA_CONTABLE) = False Then
            MostrarError("Fecha inválida.", "MOVIMIENTOS > COMPRAS > FACTURAS A > Grabar", "", Nothing)
            txtFecha_contable.Focus()
            Return
        End If

        ' SELECT_FECHA_CONTABLE returns the open period as text. An empty string disables the
        ' closed-period check entirely.
        If oTABLA_CUITS.SELECT_FECHA_CONTABLE(mDB.REGISTRO_CUIT) <> "" Then
            ' Characters 3 to 6 of the period text are joined with characters 0 and 1, which turns
            ' a value shaped MM/yyyy into yyyyMM. That string is compared as text with the
            ' accounting date formatted the same way. Both strings have six digits, so a month
            ' earlier than the open period sorts lower and is rejected.
            If Format(Date.Parse(txtFecha_contable.Text), "yyyyMM") < oTABLA_CUITS.SELECT_FECHA_CONTABLE(mDB.REGISTRO_CUIT).Substring(3, 4) & oTABLA_CUITS.SELECT_FECHA_CONTABLE(mDB.REGISTRO_CUIT).Substring(0, 2) Then
                MostrarError("El período indicado como fecha contable está cerrado. El período activado es: " & oTABLA_CUITS.SELECT_FECHA_CONTABLE(mDB.REGISTRO_CUIT), "MOVIMIENTOS > COMPRAS > FACTURAS A > Grabar", "", Nothing)
                txtFecha_contable.Focus()
                Return
            End If
        End If


        Dim NUMERO_PROVEEDOR As Integer
        ' For a registered supplier, the number must parse and must exist in the supplier table.
        If opProveedor_registrado.Checked = True Then
            If Integer.TryParse(txtNumero_proveedor.Text, NUMERO_PROVEEDOR) = False Then
                MessageBox.Show("Número de proveedor incorrecto.", "ATENCION",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            If oTABLA_PROVEEDORES.EXISTE(NUMERO_PROVEEDOR) = False Then
                MessageBox.Show("Número de proveedor inexistente.", "ATENCION",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            ' The document number is replaced by the one stored for the supplier. That stored
            ' number is what the duplicate lookup and the save use.
            txtNumero_documento.Text = oTABLA_PROVEEDORES.SELECT_NUMERO_DOCUMENTO(
                NUMERO_PROVEEDOR)
        Else
            ' An eventual supplier has no supplier number, so Integer.MinValue is passed in its
            ' place to the save calls.
            NUMERO_PROVEEDOR = Integer.MinValue
            ' An eventual supplier whose document type and number already belong to a registered
            ' supplier is refused. The message tells the user which supplier number matched.
            If oTABLA_PROVEEDORES.EXISTE_DOCUMENTO(
                CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text) = True Then
                MessageBox.Show("El número de documento indicado corresponde al proveedor registrado Número " & oTABLA_PROVEEDORES.SELECT_NUMERO(
                                    CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text) & ". Cambie el tipo de proveedor a Registrado.",
                                "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            NUMERO_PROVEEDOR = Integer.MinValue
        End If

        ' Sale condition value 2 is the case that needs a due date further down. For eventual
        ' suppliers it is refused outright. SelectedValue was already checked for Nothing, so
        ' CByte cannot receive Nothing here.
        If opProveedorEventual.Checked And CByte(txtCondicion_venta.SelectedValue) = 2 Then
            MessageBox.Show("No puede cargar facturas en cuenta corriente a proveedores eventuales.",
                "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCondicion_venta.Focus()
            Return
        End If

        ' Each tax amount must parse as a Decimal, so an empty box stops the save until a number
        ' such as 0 is typed. The parsed values are passed straight to INSERT or UPDATE.
        Dim IMPORTE_IMPUESTOS_INTERNOS As Decimal
        If Decimal.TryParse(txtImporte_impuestos_internos.Text,
            IMPORTE_IMPUESTOS_INTERNOS) = False Then
            MessageBox.Show("Importe no válido.",
            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte_impuestos_internos.Focus()
            Return
        End If

        Dim IMPORTE_IVA_ICLYGN As Decimal
        If Decimal.TryParse(txtImporte_impuesto_iclygn.Text,
            IMPORTE_IVA_ICLYGN) = False Then
            MessageBox.Show("Importe no válido.",
            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte_impuesto_iclygn.Focus()
            Return
        End If

        Dim IMPORTE_TH As Decimal
        If Decimal.TryParse(txtImporte_impuesto_th.Text,
            IMPORTE_TH) = False Then
            MessageBox.Show("Importe no válido.",
            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte_impuesto_th.Focus()
            Return
        End If

        Dim IMPORTE_PERCEPCION_IVA As Decimal
        If Decimal.TryParse(txtImporte_percepcion_iva.Text,
            IMPORTE_PERCEPCION_IVA) = False Then
            MessageBox.Show("Importe no válido.",
            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte_percepcion_iva.Focus()
            Return
        End If

        ' There are four cases. A nonzero perception with no code asks whether to continue. A
        ' nonzero perception with a code requires the code to parse. A zero perception with a code
        ' requires it to parse and then asks whether to continue. A zero perception with no code
        ' uses Short.MinValue.
        Dim CODIGO_REGIMEN_PERCEPCION_IVA As Short
        If IMPORTE_PERCEPCION_IVA <> 0 Then
            If txtCodigo_regimen_percepcion_iva.Text = "" Then
                ' Only an explicit No aborts the save. Any other answer continues without a code.
                If MostrarErrorReintentoSiNo("Hay percepción de IVA pero no estableció el código de percepción y no podrá generar un archivo TXT del régimen de información." & vbNewLine &
                 "Ignorar y continuar?",
                  "MOVIMIENTOS > COMPRAS > FACTURAS > Comprobantes",
                   MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                    txtCodigo_regimen_percepcion_iva.Focus()
                    Return
                End If
            Else
                If Short.TryParse(txtCodigo_regimen_percepcion_iva.Text, CODIGO_REGIMEN_PERCEPCION_IVA) = False Then
                    MostrarError("Código de percepción de IVA inválido.",
                        "MOVIMIENTOS > COMPRAS > FACTURAS > Comprobantes", "", Nothing)
                    txtCodigo_regimen_percepcion_iva.Focus()
                    Return
                End If
            End If
        Else
            If txtCodigo_regimen_percepcion_iva.Text <> "" Then
                If Short.TryParse(txtCodigo_regimen_percepcion_iva.Text, CODIGO_REGIMEN_PERCEPCION_IVA) = False Then
                    MostrarError("Código de percepción de IVA inválido.",
                        "MOVIMIENTOS > COMPRAS > FACTURAS > Comprobantes", "", Nothing)
                    txtCodigo_regimen_percepcion_iva.Focus()
                    Return
                End If
                ' The code has already parsed at this point. The question only warns that the
                ' amount is zero.
                If MostrarErrorReintentoSiNo("Estableció un código de percepción de IVA pero no indicó los montos en Impuestos." & vbNewLine &
                 "Ignorar y continuar?",
                  "MOVIMIENTOS > COMPRAS > FACTURAS > Comprobantes",
                   MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                    txtCodigo_regimen_percepcion_iva.Focus()
                    Return
                End If
            Else
                CODIGO_REGIMEN_PERCEPCION_IVA = Short.MinValue
            End If
        End If

        ' The final code is taken again from the text. Every path that reaches here with non-empty
        ' text has already passed Short.TryParse, so Short.Parse cannot fail. For example, an
        ' amount of 12.50 with an empty code, where the user answered to continue, ends as
        ' Short.MinValue.
        If txtCodigo_regimen_percepcion_iva.Text <> "" Then
            CODIGO_REGIMEN_PERCEPCION_IVA = Short.Parse(txtCodigo_regimen_percepcion_iva.Text)
        Else
            CODIGO_REGIMEN_PERCEPCION_IVA = Short.MinValue
        End If

        Dim IMPORTE_PERCEPCION_NACIONAL As Decimal
        If Decimal.TryParse(txtImporte_percepcion_nacional.Text,
            IMPORTE_PERCEPCION_NACIONAL) = False Then
            MessageBox.Show("Importe no válido.",
            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte_percepcion_nacional.Focus()
            Return
        End If

        Dim IMPORTE_PERCEPCION_IIBB As Decimal
        If Decimal.TryParse(txtImporte_percepcion_iibb.Text,
            IMPORTE_PERCEPCION_IIBB) = False Then
            MessageBox.Show("Importe no válido.",
            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte_percepcion_iibb.Focus()
            Return
        End If

        Dim IMPORTE_PERCEPCION_MUNICIPAL As Decimal
        If Decimal.TryParse(txtImporte_percepcion_municipal.Text,
            IMPORTE_PERCEPCION_MUNICIPAL) = False Then
            MessageBox.Show("Importe no válido.",
            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte_percepcion_municipal.Focus()
            Return
        End If

        Dim IMPORTE_PAGO_A_CUENTA_IVA As Decimal
        If Decimal.TryParse(txtImporte_pago_a_cuenta_iva.Text,
            IMPORTE_PAGO_A_CUENTA_IVA) = False Then
            MessageBox.Show("Importe no válido.",
            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte_pago_a_cuenta_iva.Focus()
            Return
        End If

        Dim IMPORTE_OTROS_TRIBUTOS As Decimal
        If Decimal.TryParse(txtImporte_otros_tributos.Text,
            IMPORTE_OTROS_TRIBUTOS) = False Then
            MessageBox.Show("Importe no válido.",
            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte_otros_tributos.Focus()
            Return
        End If

        ' Receipt type 1001 is exempt from this date-order rule and from the point-of-sale check
        ' below. For every other type, an invoice date later than the accounting date is refused.
        If CShort(txtTipo_comprobante.SelectedValue) <> 1001 Then
            If FECHA_COMPROBANTE > FECHA_CONTABLE Then
                MostrarError("La fecha del comprobante no puede ser posterior a la fecha contable.",
                    "MOVIMIENTOS > COMPRAS > FACTURAS > Grabar", "", Nothing)
                txtFecha_contable.Focus()
                Return
            End If
        End If


        If CShort(txtTipo_comprobante.SelectedValue) <> 1001 Then
            ' Any first number outside 1 to 99997 asks for confirmation. For example, 0 or 99998
            ' triggers the question, while 5 passes silently. Answering No aborts the save.
            If Not (NUMERO_COMPROBANTE1 > 0 And NUMERO_COMPROBANTE1 < 99998) Then
                If MostrarPregunta("El número de punto de venta es cero y será rechazado en libro IVA digital !!!" & vbNewLine & vbNewLine &
                                   "Ignorar y continuar?",
                                   "MOVIMIENTOS > COMPRAS > FACTURAS > ITEMS > Aceptar",
                                   MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Return
                End If
            End If
        End If

        ' A new invoice is refused when EXISTE finds the same document type and number, receipt
        ' type, both number parts and year.
        If PARAMETRO_REGISTRO = 0 Then
            If oCOMPRAS_FACTURAS.EXISTE(
                    CShort(txtTipo_documento.SelectedValue),
                    txtNumero_documento.Text,
                    CShort(txtTipo_comprobante.SelectedValue),
                    NUMERO_COMPROBANTE1, NUMERO_COMPROBANTE2, Year(FECHA_COMPROBANTE)) = True Then
                txtNumero1.Focus()
                MostrarError("Factura existente.", "Grabar nueva factura A.", "", Nothing)
                Return
            End If
        Else
            ' On edit, the lookup passes the receipt letter instead of the type. It returns the
            ' matching record number, or 0 when there is none. Matching the invoice being edited
            ' is allowed. For example, when editing record 57, a result of 57 passes and a result
            ' of 60 is refused.
            Dim REGISTRO_COMPROBANTE As Integer = oCOMPRAS_FACTURAS.SELECT_REGISTRO(
                        CShort(txtTipo_documento.SelectedValue),
                        txtNumero_documento.Text,
                         oTIPOS_COMPROBANTE.SELECT_LETRA(CShort(txtTipo_comprobante.SelectedValue)),
                        NUMERO_COMPROBANTE1, NUMERO_COMPROBANTE2, Year(FECHA_COMPROBANTE))
            If REGISTRO_COMPROBANTE <> 0 Then
                If REGISTRO_COMPROBANTE <> PARAMETRO_REGISTRO Then
                    txtNumero1.Focus()
                    MostrarError("Factura existente.", "Modificar factura A.", "", Nothing)
                    Return
                End If
            End If
        End If


        If PARAMETRO_REGISTRO <> 0 Then
            ' Once payment orders reference this invoice, its stored total must equal the new
            ' total times the receipt type's sign. For example, with sign -1 and 100.00 entered,
            ' the stored total must be -100.00, or the save is refused.
            If oORDENES_PAGO.SELECT_COUNT_REGISTRO_FACTURA(PARAMETRO_REGISTRO) > 0 Then
                If oCOMPRAS_FACTURAS.SELECT_IMPORTE_TOTAL(PARAMETRO_REGISTRO) <>
                     oTIPOS_COMPROBANTE.SELECT_SIGNO(CInt(txtTipo_comprobante.SelectedValue)) * Decimal.Parse(txtImporte_total.Text) Then
                    MostrarError("El importe total de $ " & Format(oCOMPRAS_FACTURAS.SELECT_IMPORTE_TOTAL(PARAMETRO_REGISTRO), "0.00") &
                                 " no puede cambiar debido a que se encontraron los pagos.",
                                 "MOVIMIENTOS > COMPRAS > FACTURAS > Grabar", "", Nothing)
                    Return
                End If
            End If
        End If

        ' Only sale condition 2 asks for a due date. Every other condition clears FECHA_VENCE so
        ' that no due date is saved.
        If CByte(txtCondicion_venta.SelectedValue) = 2 Then
            ' The dialog is used through its default instance and disposed afterwards, so each
            ' save opens a fresh dialog.
            With frmMovimientos_compras_facturas_fecha_vence
                ' FECHA_VENCE is a form field. A due date kept from before pre-fills the dialog,
                ' and Nothing is the empty Date value.
                If FECHA_VENCE <> Nothing Then
                    .txtFecha_vence.Text = Format(FECHA_VENCE, "dd/MM/yyyy")
                End If
                .ShowDialog()
                If .CANCELADO = False Then
                    ' The string "  /  /" is the text of the dialog's masked box when left blank.
                    ' A blank due date is allowed and saved as Nothing.
                    If .txtFecha_vence.Text <> "  /  /" Then
                        If Date.Parse(.txtFecha_vence.Text) < Date.Parse(txtFecha.Text) Then
                            MostrarError("La fecha de vencimiento es anterior a la fecha del comprobante.",
                                         "MOVIMIENTOS > COMPROBANTES DE COMPRA > Grabar", "", Nothing)
                            Return
                        End If
                    End If

                    If .txtFecha_vence.Text <> "  /  /" Then
                        FECHA_VENCE = Date.Parse(.txtFecha_vence.Text)
                    Else
                        FECHA_VENCE = Nothing
                    End If
                    ' CANCELADO is a form field. It is set here and checked right after the With
                    ' block, because the Return inside it cannot tell a cancel apart from a
                    ' refused due date.
                    CANCELADO = False
                Else
                    CANCELADO = True
                End If
                .Dispose()
            End With

            If CANCELADO = True Then
                Return
            End If
        Else
            FECHA_VENCE = Nothing
        End If

        ' CAE is read as text from the dialog with no format check. The expiry date becomes
        ' Nothing, the Date minimum, when its text is not a date.
        Dim CAE As String = ""
        Dim FECHA_VENCIMIENTO_CAE As Date = Nothing
        Dim PREGUNTAR_CAE As Boolean = True
        With frmMovimientos_ventas_facturas_manual_dialogo_CAE
            ' On edit, the stored CAE number and expiry pre-fill the dialog. The expiry is only
            ' shown when one was stored.
            If PARAMETRO_REGISTRO <> 0 Then
                FECHA_VENCIMIENTO_CAE = oCOMPRAS_FACTURAS.SELECT_FECHA_VENCE_CAEI(PARAMETRO_REGISTRO)
                If FECHA_VENCIMIENTO_CAE <> Nothing Then
                    .txtFecha_vencimiento_cae.Text = Format(oCOMPRAS_FACTURAS.SELECT_FECHA_VENCE_CAEI(PARAMETRO_REGISTRO), "dd/MM/yyyy")
                End If
                .txtNumero_cae.Text = oCOMPRAS_FACTURAS.SELECT_NUMERO_CAE(PARAMETRO_REGISTRO)
            End If
            .ShowDialog()
            ' PREGUNTAR_CAE stays True when this dialog is cancelled. All the remaining work sits
            ' inside the If on PREGUNTAR_CAE = False, so cancelling here ends the save with
            ' nothing written and no message.
            If .cancelado = False Then
                PREGUNTAR_CAE = False
                CAE = .txtNumero_cae.Text
                If IsDate(.txtFecha_vencimiento_cae.Text) Then
                    FECHA_VENCIMIENTO_CAE = Date.Parse(.txtFecha_vencimiento_cae.Text)
                Else
                    FECHA_VENCIMIENTO_CAE = Nothing
                End If
            End If
            .Dispose()
        End With


        If PREGUNTAR_CAE = False Then
            ' A cost-centre destination is asked for only on new invoices, when both company
            ' settings are on and at least one grid item has TIPO_CONCEPTO 2. Every other case
            ' leaves REGISTRO_CENTRO_COSTO at Integer.MinValue, which skips the destination insert
            ' after the save.
            If PARAMETRO_REGISTRO = 0 Then
                If oTABLA_CUITS.SELECT_HABILITAR_REGISTRO_COSTOS(mDB.REGISTRO_CUIT) = True And
                    oTABLA_CUITS.SELECT_SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA(mDB.REGISTRO_CUIT) = True Then
                    If dsMovimientos_compras_facturas_A.ITEMS.Select("TIPO_CONCEPTO = " & CByte(2)).Count > 0 Then
                        Dim CANCELO As Boolean
                        With frmMovimientos_remitos_destino_grabar
                            .ShowDialog()
                            If .CANCELADO = False Then
                                CANCELO = False
                                ' Accepting the dialog with an empty cost-centre code is allowed
                                ' and records no destination.
                                If .txtCodigo_centro_costos.Text <> "" Then
                                    REGISTRO_CENTRO_COSTO = oTABLA_CENTROS_COSTO.SELECT_REGISTRO(.txtCodigo_centro_costos.Text)
                                Else
                                    REGISTRO_CENTRO_COSTO = Integer.MinValue
                                End If
                            Else
                                CANCELO = True
                            End If
                            .Dispose()
                        End With
                        If CANCELO = True Then
                            Return
                        End If
                    Else
                        REGISTRO_CENTRO_COSTO = Integer.MinValue
                    End If
                Else
                    REGISTRO_CENTRO_COSTO = Integer.MinValue
                End If
            Else
                REGISTRO_CENTRO_COSTO = Integer.MinValue
            End If

            ' The broker dialog opens only for the five AFIP receipt codes listed. The AFIP code
            ' comes from the receipt type table, not from the combo value itself.
            Dim COD_AFIP_COMPROBANTE As Short = oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(CShort(txtTipo_comprobante.SelectedValue))
            If COD_AFIP_COMPROBANTE = 33 Or COD_AFIP_COMPROBANTE = 58 Or COD_AFIP_COMPROBANTE = 59 Or
                   COD_AFIP_COMPROBANTE = 60 Or COD_AFIP_COMPROBANTE = 63 Then
                With frmMovimientos_compras_comprobantes_datos_corredor

                    ' The broker fields are form fields, so values from a previous save on this
                    ' form pre-fill the dialog.
                    .txtCUIT_Corredor.Text = CUIT_CORREDOR
                    .txtDenominacion_corredor.Text = DENOMINACION_CORREDOR
                    .txtIMPORTE_IVA_Comision.Text = Format(IMPORTE_IVA_COMISION, "###,###,##0.00")
                    .ShowDialog()
                    Dim CANCELAR As Boolean
                    If .CANCELADO = False Then
                        CANCELAR = False
                        ' The commission IVA is parsed back from text formatted with group
                        ' separators. Decimal.Parse's default number style accepts those
                        ' separators.
                        IMPORTE_IVA_COMISION = Decimal.Parse(.txtIMPORTE_IVA_Comision.Text)
                        ' A broker is kept only when both its CUIT and its name are given.
                        ' Otherwise the company's own CUIT and the first 30 characters of its name
                        ' are stored.
                        If .txtCUIT_Corredor.Text <> "" And .txtDenominacion_corredor.Text <> "" Then
                            DENOMINACION_CORREDOR = .txtDenominacion_corredor.Text
                            CUIT_CORREDOR = .txtCUIT_Corredor.Text
                        Else
                            DENOMINACION_CORREDOR = Strings.Left(oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT), 30)
                            CUIT_CORREDOR = oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
                        End If
                    Else
                        CANCELAR = True
                    End If
                    .Dispose()
                    If CANCELAR = True Then
                        Return
                    End If
                End With
            End If

            Dim IMPORTE_IVA As Decimal = Decimal.Parse(txtImporte_iva.Text)
            Dim IMPORTE_IVA_COMPUTABLE As Decimal = Decimal.Parse(txtImporte_iva_computable.Text)
            ' OrElse makes the question appear only when IVA and computable IVA differ. Only a No
            ' answer skips the save.
            If IMPORTE_IVA = IMPORTE_IVA_COMPUTABLE OrElse
                MostrarPregunta("El importe IVA y el importe computable IVA son distintos!!!" & vbNewLine & vbNewLine &
                                   "Ignorar y continuar?",
                                   "MOVIMIENTOS > COMPRAS > FACTURAS > ITEMS > Aceptar",
                                   MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.No Then

                ' On edit, the paid amount box is refreshed from the stored paid amount times the
                ' sign of the stored receipt type. The save then parses this box back.
                If PARAMETRO_REGISTRO <> 0 Then
                    Dim SIGNO_tipo_comprobante_Pagado As Integer

                    SIGNO_tipo_comprobante_Pagado = oTIPOS_COMPROBANTE.SELECT_SIGNO(oCOMPRAS_FACTURAS.SELECT_TIPO_COMPROBANTE(PARAMETRO_REGISTRO))
                    txtImporte_pagado.Text = Format(SIGNO_tipo_comprobante_Pagado * oCOMPRAS_FACTURAS.SELECT_IMPORTE_PAGADO(PARAMETRO_REGISTRO), "###,###,##0.00")
                End If

                Dim SIGNO_tipo_comprobante As Integer

                SIGNO_tipo_comprobante = oTIPOS_COMPROBANTE.SELECT_SIGNO(CShort(txtTipo_comprobante.SelectedValue))

                Dim CODIGO_ADUANA_COMPRA As Short

                ' A DBNull customs selection becomes Short.MinValue. A Nothing selection is not
                ' DBNull, so it is converted to 0 instead.
                If txtTipo_aduana.SelectedValue IsNot System.DBNull.Value Then
                    CODIGO_ADUANA_COMPRA = txtTipo_aduana.SelectedValue
                Else
                    CODIGO_ADUANA_COMPRA = Short.MinValue
                End If

                ' The data layer receives this new DataSet rather than the grid's own. Only the
                ' rows copied below reach INSERT or UPDATE.
                Dim dsMovimientos_compras_facturas_A_Add As New DataSetCOMPRAS_FACTURAS
                Dim drItems As DataSetCOMPRAS_FACTURAS.COMPRAS_FACTURAS_ITEMSRow
                Dim drImputaciones As DataSetCOMPRAS_FACTURAS.COMPRAS_FACTURAS_RECEPCIONRow

                ' Item rows are copied field by field. The supplier item code and the package flag
                ' come from the row or the item table only for TIPO_CONCEPTO 1, and otherwise get
                ' an empty string and False. The cost-entry link is copied only when it is not
                ' null.
                For Each dr As DataSetMovimientos_compras_facturas_A.ITEMSRow In dsMovimientos_compras_facturas_A.ITEMS
                    drItems = dsMovimientos_compras_facturas_A_Add.COMPRAS_FACTURAS_ITEMS.NewCOMPRAS_FACTURAS_ITEMSRow
                    drItems.RENGLON = dr.RENGLON
                    drItems.TIPO_CONCEPTO = dr.TIPO_CONCEPTO
                    drItems.CODIGO = dr.CODIGO
                    drItems.DESCRIPCION = dr.DESCRIPCION
                    drItems.UNIDAD_MEDIDA = dr.UNIDAD_MEDIDA
                    drItems.UNIDAD_MEDIDA_COMPRA = dr.UNIDAD_MEDIDA_COMPRA
                    drItems.COEFICIENTE_UNIDAD_MEDIDA = dr.COEFICIENTE_UNIDAD_MEDIDA
                    If dr.TIPO_CONCEPTO = 1 Then
                        drItems.CODIGO_ITEM_PROVEEDOR = dr.CODIGO_ITEM_PROVEEDOR
                    Else
                        drItems.CODIGO_ITEM_PROVEEDOR = ""
                    End If
                    drItems.CANTIDAD = dr.CANTIDAD
                    drItems.PRECIO = dr.PRECIO
                    drItems.IMPORTE_BONIFICACION = dr.IMPORTE_BONIFICACION
                    drItems.TIPO_PORCENTAJE_IVA = dr.TIPO_PORCENTAJE_IVA
                    drItems.PORCENTAJE_IVA = dr.PORCENTAJE_IVA
                    drItems.IMPORTE_GRAVADO = dr.IMPORTE_GRAVADO
                    drItems.IMPORTE_EXENTO = dr.IMPORTE_EXENTO
                    drItems.IMPORTE_NO_GRAVADO = dr.IMPORTE_NO_GRAVADO

                    drItems.IMPORTE_IVA = dr.IMPORTE_IVA
                    drItems.IMPORTE_IVA_COMPUTABLE = dr.IMPORTE_IVA_COMPUTABLE
                    drItems.IMPORTE_TOTAL = dr.IMPORTE_TOTAL
                    drItems.TIPO_IMPUTACION = dr.TIPO_IMPUTACION

                    If drItems.TIPO_CONCEPTO = 1 Then
                        drItems.BULTO = oTABLA_ITEMS_VENTA.SELECT_BULTO(dr.CODIGO)
                    Else
                        drItems.BULTO = False
                    End If
                    If dr.IsREGISTRO_ASIENTOS_COSTOS_CONCEPTOSNull = False Then
                        drItems.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS = dr.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS
                    End If
                    drItems.CANTIDAD_ANULADO = dr.CANTIDAD_ANULADO
                    drItems.CANTIDAD_REMITIDO = dr.CANTIDAD_REMITIDO
                    drItems.TIPO_ITEM_STOCK = dr.TIPO_ITEM_STOCK
                    dsMovimientos_compras_facturas_A_Add.COMPRAS_FACTURAS_ITEMS.AddCOMPRAS_FACTURAS_ITEMSRow(drItems)
                Next

                ' The tax, purchase-order and purchase-order item tables share their layout with
                ' the target, so ImportRow copies their rows as they are.
                For Each dr As Data.DataRow In dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_IMPUESTOS
                    dsMovimientos_compras_facturas_A_Add.COMPRAS_FACTURAS_IMPUESTOS.ImportRow(dr)
                Next

                For Each dr As Data.DataRow In dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_ORDENES_COMPRA
                    dsMovimientos_compras_facturas_A_Add.COMPRAS_FACTURAS_ORDENES_COMPRA.ImportRow(dr)
                Next

                For Each dr As Data.DataRow In dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS
                    dsMovimientos_compras_facturas_A_Add.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.ImportRow(dr)
                Next

                ' The reception allocations come from dtImputaciones_recepcion_A, not from the
                ' grid DataSet. Only the four allocation columns are copied.
                For Each dr As DataSetMovimientos_compras_facturas_A.IMPUTACIONES_RECEPCIONRow In dtImputaciones_recepcion_A
                    drImputaciones = dsMovimientos_compras_facturas_A_Add.COMPRAS_FACTURAS_RECEPCION.NewCOMPRAS_FACTURAS_RECEPCIONRow
                    drImputaciones.RENGLON = dr.RENGLON
                    drImputaciones.REGISTRO_RECEPCION = dr.REGISTRO_RECEPCION
                    drImputaciones.RENGLON_RECEPCION = dr.RENGLON_RECEPCION
                    drImputaciones.CANTIDAD = dr.CANTIDAD
                    dsMovimientos_compras_facturas_A_Add.COMPRAS_FACTURAS_RECEPCION.AddCOMPRAS_FACTURAS_RECEPCIONRow(drImputaciones)
                Next

                ' The shared log is cleared before saving. Anything added to it during the save
                ' makes the result appear in frmMostrarLog instead of a plain message.
                LOG_STRING_BUILDER_GT.Clear()

                ' Both the accounting date and the invoice date must pass the licence check. If
                ' either fails, nothing is saved and no message is shown here.
                If oDatosLicencia.LICENCIA_VENCIDA(FECHA_CONTABLE) = False Then
                    If oDatosLicencia.LICENCIA_VENCIDA(FECHA_COMPROBANTE) = False Then
                        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            cn.Open()
                            Dim tr As SqlClient.SqlTransaction
                            ' The invoice write and the cost destination share this transaction.
                            ' If anything throws before Commit, disposing the connection at the
                            ' end of Using undoes both.
                            tr = cn.BeginTransaction
                            Dim iRegistro As Integer = PARAMETRO_REGISTRO
                            If PARAMETRO_REGISTRO = 0 Then
                                ' INSERT returns the new record number, which the cost destination
                                ' uses. It is stored in PARAMETRO_REGISTRO only after the commit, for
                                ' the price updates and any later save, so a save that rolls back
                                ' leaves 0 and inserts again.
                                iRegistro = oCOMPRAS_FACTURAS.INSERT(tr, CType(1, Fenix_Datos_GT.Module2.TiposFormaEmisionFacturaCompraENUM),
                                            FECHA_COMPROBANTE, FECHA_CONTABLE, CShort(txtTipo_comprobante.SelectedValue),
                                            oTIPOS_COMPROBANTE.SELECT_LETRA(CShort(txtTipo_comprobante.SelectedValue)),
                                    Integer.Parse(txtNumero1.Text), Integer.Parse(txtNumero2.Text), NUMERO_PROVEEDOR,
                                                DirectCast(txtCondicion_iva.SelectedValue, mTiposGeneral.TiposCondicionIvaEmpresasENUM),
                                                       CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text,
                                                       txtNombre.Text, CShort(txtCodigo_jurisdiccion.SelectedValue),
                                                txtNumero_insciibb.Text, DirectCast(txtCondicion_venta.SelectedValue, mTiposGeneral.TiposCondicionVentaENUM), FECHA_VENCE,
                                         Decimal.Parse(txtImporte_gravado.Text),
                                         Decimal.Parse(txtImporte_exento.Text),
                                         Decimal.Parse(txtImporte_no_gravado.Text),
                                         Decimal.Parse(txtImporte_iva.Text),
                                         Decimal.Parse(txtImporte_iva_computable.Text),
                                                 IMPORTE_IMPUESTOS_INTERNOS,
                                                 IMPORTE_IVA_ICLYGN,
                                                 IMPORTE_TH,
                                                 IMPORTE_PERCEPCION_IVA,
                                                 IMPORTE_PERCEPCION_NACIONAL,
                                                 IMPORTE_PERCEPCION_IIBB, IMPORTE_PERCEPCION_MUNICIPAL,
                                                 IMPORTE_PAGO_A_CUENTA_IVA, IMPORTE_OTROS_TRIBUTOS,
                                         Decimal.Parse(txtImporte_total.Text),
                                         Decimal.Parse(txtImporte_pagado.Text),
                                                  CODIGO_REGIMEN_PERCEPCION_IVA,
                                                txtDescripcion.Text, PARAMETRO_TIPO_CONTROL_ENTREGA,
                                                PARAMETRO_NUMERO_ALMACEN,
                                         CAE, FECHA_VENCIMIENTO_CAE,
                                         CODIGO_ADUANA_COMPRA,
                                         txtCodigo_destinacion.Text,
                                         txtNumero_despacho.Text,
                                         CUIT_CORREDOR,
                                         DENOMINACION_CORREDOR,
                                         IMPORTE_IVA_COMISION,
                                         oTABLA_CUITS.SELECT_HABILITAR_REGISTRO_COSTOS(mDB.REGISTRO_CUIT),
                                         dsMovimientos_compras_facturas_A_Add, Nothing)
                            Else
                                ' The update receives the same values as the insert, with the
                                ' existing record number. iRegistro therefore keeps
                                ' PARAMETRO_REGISTRO, which the cost-destination step uses.
                                oCOMPRAS_FACTURAS.UPDATE(tr, PARAMETRO_REGISTRO, CType(1, Fenix_Datos_GT.Module2.TiposFormaEmisionFacturaCompraENUM),
                                            FECHA_COMPROBANTE, FECHA_CONTABLE, CShort(txtTipo_comprobante.SelectedValue),
                                            oTIPOS_COMPROBANTE.SELECT_LETRA(CShort(txtTipo_comprobante.SelectedValue)),
                                    Integer.Parse(txtNumero1.Text), Integer.Parse(txtNumero2.Text), NUMERO_PROVEEDOR,
                                                DirectCast(txtCondicion_iva.SelectedValue, mTiposGeneral.TiposCondicionIvaEmpresasENUM),
                                                       CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text,
                                                       txtNombre.Text, CShort(txtCodigo_jurisdiccion.SelectedValue),
                                                txtNumero_insciibb.Text, DirectCast(txtCondicion_venta.SelectedValue, mTiposGeneral.TiposCondicionVentaENUM), FECHA_VENCE,
                                         Decimal.Parse(txtImporte_gravado.Text),
                                         Decimal.Parse(txtImporte_exento.Text),
                                         Decimal.Parse(txtImporte_no_gravado.Text),
                                         Decimal.Parse(txtImporte_iva.Text),
                                         Decimal.Parse(txtImporte_iva_computable.Text),
                                                 IMPORTE_IMPUESTOS_INTERNOS,
                                                 IMPORTE_IVA_ICLYGN,
                                                 IMPORTE_TH,
                                                 IMPORTE_PERCEPCION_IVA,
                                                 IMPORTE_PERCEPCION_NACIONAL,
                                                 IMPORTE_PERCEPCION_IIBB, IMPORTE_PERCEPCION_MUNICIPAL,
                                                 IMPORTE_PAGO_A_CUENTA_IVA, IMPORTE_OTROS_TRIBUTOS,
                                         Decimal.Parse(txtImporte_total.Text),
                                         Decimal.Parse(txtImporte_pagado.Text),
                                                  CODIGO_REGIMEN_PERCEPCION_IVA,
                                                txtDescripcion.Text, PARAMETRO_TIPO_CONTROL_ENTREGA,
                                                PARAMETRO_NUMERO_ALMACEN,
                                         CAE, FECHA_VENCIMIENTO_CAE,
                                         CODIGO_ADUANA_COMPRA,
                                         txtCodigo_destinacion.Text,
                                         txtNumero_despacho.Text,
                                         CUIT_CORREDOR,
                                         DENOMINACION_CORREDOR,
                                         IMPORTE_IVA_COMISION,
                                         oTABLA_CUITS.SELECT_HABILITAR_REGISTRO_COSTOS(mDB.REGISTRO_CUIT),
                                         dsMovimientos_compras_facturas_A_Add)
                            End If

                            ' Only a destination chosen in the cost-centre dialog is inserted.
                            ' That can only happen on a new invoice, using the record number just
                            ' returned by INSERT.
                            If REGISTRO_CENTRO_COSTO <> Integer.MinValue Then
                                oCOMPRAS_FACTURAS.INSERT_ASIENTOS_COSTOS_DESTINOS(tr, iRegistro, REGISTRO_CENTRO_COSTO)
                            End If

                            tr.Commit()
                            PARAMETRO_REGISTRO = iRegistro
                        End Using


                        ' The price updates run after the commit, outside the transaction, on both
                        ' insert and edit. They use the record number that has just been
                        ' committed.
                        oTABLA_ITEMS_VENTA.ACTUALIZA_PRECIO_COMPRA_DESATENDIDO(PARAMETRO_REGISTRO)
                        oTABLA_ITEMS_VENTA_PRECIOS.ACTUALIZA_PRECIO_VENTA_DESATENDIDO(PARAMETRO_REGISTRO)

                        If LOG_STRING_BUILDER_GT.Length = 0 Then
                            MessageBox.Show("El registro ha sido grabado.",
                                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            With frmMostrarLog
                                .txtTitulo.Text = "Registro grabado"
                                .txtLog.Text = LOG_STRING_BUILDER_GT.ToString
                                .ShowDialog()
                                .Dispose()
                            End With
                        End If
                        ' The form is hidden rather than closed, so its fields, including
                        ' CANCELADO and PARAMETRO_REGISTRO, can still be read through this
                        ' instance.
                        CANCELADO = False
                        Me.Hide()
                        Return

                    End If
                End If

            End If

        End If

    End Sub


End Class
