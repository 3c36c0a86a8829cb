' Saves a purchase invoice: the grid items carry no VAT breakdown, and each line's total is
' recorded as taxed amount. The click handler checks the form in a fixed order and stops at the
' first failure, with a message and focus on the offending control. It then gathers extra data
' through modal dialogs, copies the items and related rows into a new DataSetCOMPRAS_FACTURAS, and
' writes the header and children in one SQL transaction. PARAMETRO_REGISTRO picks insert (0) or
' update. FECHA_VENCE, CANCELADO, the broker fields and REGISTRO_CENTRO_COSTO are form-level state
' that the dialogs fill and the final INSERT or UPDATE reads.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTABLAS
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.Module2
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Mensajes_Pantalla
Imports System.Data.SqlClient

Partial Public Class frmMovimientos_compras_facturas_CB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps run in a fixed order: local checks, database duplicate checks, dialogs, building the
    ''' child rows, then the transactional write. Any Exit Sub before the Using block leaves the
    ''' database untouched, but values already set by a dialog (FECHA_VENCE, broker data) stay in
    ''' place for the next attempt.
    ''' </summary>
    Private Sub cmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrabar.Click
        Dim dFechaMovimiento As Date
        Dim dFechaContable As Date
        Dim iNumeroComprobante1 As Integer
        Dim iNumeroComprobante2 As Integer
        Dim iCodigoCliente As Integer
        Dim imp_percepcion_iibb As Decimal
        Dim imp_otros_tributos As Decimal

        ' dFechaMovimiento is parsed with the current culture and feeds the duplicate check
        ' (through its year), the licence check and the saved header.
        If Not Date.TryParse(txtFecha.Text, dFechaMovimiento) Then
            MessageBox.Show("Fecha inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha.Focus()
            Exit Sub
        End If

        ' The first number is the one the later warning treats as the point of sale. Both numbers
        ' must parse before the range prompt and duplicate lookups use them.
        If Not Integer.TryParse(txtNumero1.Text, iNumeroComprobante1) Then
            MessageBox.Show("Número de comprobante inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero1.Focus()
            Exit Sub
        End If

        If Not Integer.TryParse(txtNumero2.Text, iNumeroComprobante2) Then
            MessageBox.Show("Número de comprobante inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero2.Focus()
            Exit Sub
        End If

        ' SelectedValue is Nothing when no row is selected. Every later CShort/CInt on this combo
        ' depends on this check passing.
        If txtTipo_comprobante.SelectedValue Is Nothing Then
            MessageBox.Show("Tipo de comprobante inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_comprobante.Focus()
            Exit Sub
        End If

        If txtCondicion_iva.SelectedValue Is DBNull.Value Then
            oMessageBox.MostrarError("Condición en IVA inválido.", "MOVIMIENTOS > COMPRAS > FACTURAS > Grabar", "", Nothing)
            txtCondicion_iva.Focus()
            Exit Sub
        End If

        If txtNombre.Text.Trim = "" Then
            MessageBox.Show("Falta el nombre o razón social.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre.Focus()
            Exit Sub
        End If

        If CShort(txtTipo_comprobante.SelectedValue) <> 1001 Then
            If txtCondicion_iva.SelectedValue Is DBNull.Value Then
                MessageBox.Show("Seleccione la condición frente al IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCondicion_iva.Focus()
                Exit Sub
            End If
        End If

        ' CShort of DBNull throws InvalidCastException, so the jurisdiction must be chosen here
        ' before the INSERT/UPDATE converts it.
        If txtCodigo_jurisdiccion.SelectedValue Is DBNull.Value Then
            MessageBox.Show("Seleccione la provincia del domicilio del cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_jurisdiccion.Focus()
            Exit Sub
        End If

        ' The condition of sale is tested against Nothing rather than DBNull. Its value is
        ' converted with CByte at the eventual-supplier check and the due-date branch.
        If IsNothing(txtCondicion_venta.SelectedValue) Then
            MessageBox.Show("Seleccione la condición de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCondicion_venta.Focus()
            Exit Sub
        End If

        ' The accounting date is independent of the movement date. It drives the closed-period
        ' check and the first licence check.
        If Not Date.TryParse(txtFecha_contable.Text, dFechaContable) Then
            oMessageBox.MostrarError("Fecha inválida.", "MOVIMIENTOS > COMPRAS > FACTURAS B/C > Grabar", "", Nothing)
            txtFecha_contable.Focus()
            Exit Sub
        End If

        ' Comprobante types 1001 and 2001 skip the closed-period check entirely. An empty string
        ' from SELECT_FECHA_CONTABLE also skips it, meaning no active period is set for
        ' REGISTRO_CUIT.
        If CInt(txtTipo_comprobante.SelectedValue) <> 1001 And CInt(txtTipo_comprobante.SelectedValue) <> 2001 Then
            If oTABLA_CUITS.SELECT_FECHA_CONTABLE(REGISTRO_CUIT) <> "" Then
                ' Characters 3–6 are taken as the year and 0–1 as the month, so a stored value
                ' shaped MM/yyyy becomes yyyyMM. Comparing two fixed-width digit strings that way
                ' orders periods chronologically, and a date in an earlier month is rejected.
                If Format(Date.Parse(txtFecha_contable.Text), "yyyyMM") < oTABLA_CUITS.SELECT_FECHA_CONTABLE(REGISTRO_CUIT).Substring(3, 4) & oTABLA_CUITS.SELECT_FECHA_CONTABLE(REGISTRO_CUIT).Substring(0, 2) Then
                    oMessageBox.MostrarError("El período indicado como fecha contable está cerrado. El período activado es: " & oTABLA_CUITS.SELECT_FECHA_CONTABLE(REGISTRO_CUIT), "MOVIMIENTOS > COMPRAS > FACTURAS B > Grabar", "", Nothing)
                    txtFecha_contable.Focus()
                    Exit Sub
                End If
            End If
        End If


        ' The document type must be selected before the branches below convert it with CShort.
        If txtTipo_documento.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Tipo de documento inválido.", "Validación de datos previo a grabar.", "Seleccione el tipo de documento.", Nothing)
            txtTipo_documento.Focus()
            Exit Sub
        End If

        ' This branch validates the number with CuitValido. Other types except 99 only need a
        ' non-empty number. Type 99 is the reverse: the number must be empty.
        If CShort(txtTipo_documento.SelectedValue) = 1 Or CShort(txtTipo_documento.SelectedValue) = 1 Then
            If Not CuitValido(txtNumero_documento.Text) Then
                MessageBox.Show("Cuit inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_documento.Focus()
                Exit Sub
            End If
        ElseIf CShort(txtTipo_documento.SelectedValue) <> 99 Then
            If txtNumero_documento.Text = "" Then
                MessageBox.Show("Número de documento inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_documento.Focus()
                Exit Sub
            End If
        Else
            If CShort(txtTipo_documento.SelectedValue) = 99 Then
                If txtNumero_documento.Text <> "" Then
                    MessageBox.Show("Número de documento incompatible con el tipo de documento.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtNumero_documento.Focus()
                    Exit Sub
                End If
            End If
        End If

        ' For a registered supplier, iCodigoCliente must parse and exist in oTABLA_PROVEEDORES.
        ' Otherwise Int32.MinValue goes to the INSERT/UPDATE as the no-supplier value.
        If Me.opProveedor_registrado.Checked Then
            If Not Integer.TryParse(txtNumero_proveedor.Text, iCodigoCliente) Then
                MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                If Not oTABLA_PROVEEDORES.EXISTE(iCodigoCliente) Then
                    MessageBox.Show("Número de proveedor inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
        Else
            iCodigoCliente = Int32.MinValue

            ' And evaluates both sides, so EXISTE_DOCUMENTO runs even with an empty number. The
            ' rejection only happens when the number is non-empty and matches a registered
            ' supplier, whose number is shown so the user can switch the option.
            If txtNumero_documento.Text <> "" And oTABLA_PROVEEDORES.EXISTE_DOCUMENTO(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text) Then
                MessageBox.Show("El número de documento indicado corresponde al proveedor registrado Número " & oTABLA_PROVEEDORES.SELECT_NUMERO(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text) & ". Cambie el tipo de cliente a Registrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        ' Condition of sale 2 is refused for an eventual supplier. The message explains it as
        ' current account, which needs a registered supplier.
        If opProveedorEventual.Checked And CByte(txtCondicion_venta.SelectedValue) = 2 Then
            oMessageBox.MostrarError("No se admite condición de venta cuenta corriente si es un proveedor eventual.", "MOVIMIENTOS > COMPRAS > COMPROBANTES DE COMPRA > Grabar", "Si la condición de venta es en cuenta corriente debe dar de alta al proveedor antes de proseguir.", Nothing)
            Exit Sub
        End If


        ' Only the IIBB perception and other-taxes amounts are typed by the user. The remaining
        ' tax amounts go to INSERT/UPDATE as literal zeros.
        If Not Decimal.TryParse(txtImporte_percepcion_iibb.Text, imp_percepcion_iibb) Then
            MessageBox.Show("Importe no válido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte_percepcion_iibb.Focus()
            Exit Sub
        End If

        If Not Decimal.TryParse(txtImporte_otros_tributos.Text, imp_otros_tributos) Then
            MessageBox.Show("Importe no válido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte_otros_tributos.Focus()
            Exit Sub
        End If

        ' The prompt fires for a point of sale of 0 or less, or 99998 and above; for example 0
        ' asks, 5 does not. AndAlso keeps the question from being shown when the number is in
        ' range. Answering No aborts, Yes continues with the number unchanged.
        If CShort(txtTipo_comprobante.SelectedValue) <> 1001 Then
            If (iNumeroComprobante1 <= 0 Or iNumeroComprobante1 >= 99998) _
                AndAlso oMessageBox.MostrarPregunta("El número de punto de venta es cero y será rechazado en libro IVA digital !!!" & vbNewLine & vbNewLine & "Ignorar y continuar?", "MOVIMIENTOS > COMPRAS > FACTURAS > ITEMS > Aceptar", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        ' A new invoice is rejected if EXISTE finds the same document, comprobante type, numbers
        ' and year. An edit looks up by comprobante letter instead and fails only when the match
        ' is a different record. This lets an invoice be saved over itself.
        If PARAMETRO_REGISTRO = 0 Then
            If oCOMPRAS_FACTURAS.EXISTE(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text, CShort(txtTipo_comprobante.SelectedValue), iNumeroComprobante1, iNumeroComprobante2, Year(dFechaMovimiento)) Then
                oMessageBox.MostrarError("Factura existente.", "Grabar nueva factura.", "", Nothing)
                Exit Sub
            End If
        Else
            If oCOMPRAS_FACTURAS.SELECT_REGISTRO(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text, oTIPOS_COMPROBANTE.SELECT_LETRA(CShort(txtTipo_comprobante.SelectedValue)), iNumeroComprobante1, iNumeroComprobante2, Year(dFechaMovimiento)) <> 0 Then
                If oCOMPRAS_FACTURAS.SELECT_REGISTRO(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text, oTIPOS_COMPROBANTE.SELECT_LETRA(CShort(txtTipo_comprobante.SelectedValue)), iNumeroComprobante1, iNumeroComprobante2, Year(dFechaMovimiento)) <> PARAMETRO_REGISTRO Then
                    oMessageBox.MostrarError("Factura existente.", "Modificar factura.", "", Nothing)
                    Exit Sub
                End If
            End If
        End If

        ' Condition 2 requires the due-date dialog. It is prefilled with FECHA_VENCE unless that
        ' still holds the default Date value (#12:00:00 AM#).
        If CByte(txtCondicion_venta.SelectedValue) = 2 Then
            With frmMovimientos_compras_facturas_fecha_vence
                If FECHA_VENCE <> #12:00:00 AM# Then .txtFecha_vence.Text = Format(FECHA_VENCE, "dd/MM/yyyy")
                .ShowDialog()
                If .CANCELADO = False Then
                    ' "  /  /" is the text of the masked box left blank. A blank due date is
                    ' accepted and stored as Nothing; a filled one must not be earlier than
                    ' txtFecha.
                    If .txtFecha_vence.Text <> "  /  /" Then
                        If Date.Parse(.txtFecha_vence.Text) < Date.Parse(Me.txtFecha.Text) Then
                            oMessageBox.MostrarError("La fecha de vencimiento es anterior a la fecha del comprobante.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > Grabar", "", Nothing)
                            Exit Sub
                        End If
                    End If
                    If .txtFecha_vence.Text <> "  /  /" Then
                        FECHA_VENCE = Date.Parse(.txtFecha_vence.Text)
                    Else
                        FECHA_VENCE = Nothing
                    End If
                    ' CANCELADO carries the dialog outcome past the With block. Disposing the
                    ' default instance makes the next access create a fresh form.
                    CANCELADO = False
                Else
                    CANCELADO = True
                End If
                .Dispose()
            End With
            If CANCELADO = True Then Exit Sub
        Else
            ' Any other condition of sale clears a due date left over from an earlier attempt.
            FECHA_VENCE = Nothing
        End If

        Dim iTIPO_AFIP_COMPROBANTE As Short = oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(CShort(txtTipo_comprobante.SelectedValue))
        ' Only these AFIP comprobante types open the broker dialog. For other types,
        ' CUIT_CORREDOR, DENOMINACION_CORREDOR and IMPORTE_IVA_COMISION keep their current values
        ' and are still passed to the save.
        If iTIPO_AFIP_COMPROBANTE = 33 Or iTIPO_AFIP_COMPROBANTE = 58 Or iTIPO_AFIP_COMPROBANTE = 59 Or iTIPO_AFIP_COMPROBANTE = 60 Or iTIPO_AFIP_COMPROBANTE = 63 Then
            Dim bCanceladoCorredor As Boolean
            With frmMovimientos_compras_comprobantes_datos_corredor
                .txtCUIT_Corredor.Text = CUIT_CORREDOR
                .txtDenominacion_corredor.Text = DENOMINACION_CORREDOR
                .txtIMPORTE_IVA_Comision.Text = Format(IMPORTE_IVA_COMISION, "###,###,##0.00")
                .ShowDialog()
                If .CANCELADO = False Then
                    bCanceladoCorredor = False

                    IMPORTE_IVA_COMISION = Decimal.Parse(.txtIMPORTE_IVA_Comision.Text)

                    ' Broker data is taken from the dialog only when both CUIT and name are
                    ' filled. Otherwise it falls back to the company's own CUIT and its name cut
                    ' to 30 characters.
                    If .txtCUIT_Corredor.Text <> "" And .txtDenominacion_corredor.Text <> "" Then
                        DENOMINACION_CORREDOR = .txtDenominacion_corredor.Text
                        CUIT_CORREDOR = .txtCUIT_Corredor.Text
                    Else
                        DENOMINACION_CORREDOR = Strings.Left(oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT), 30)
                        CUIT_CORREDOR = oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
                    End If
                Else
                    bCanceladoCorredor = True
                End If
                .Dispose()
            End With
            If bCanceladoCorredor = True Then Exit Sub
        End If

        If PARAMETRO_REGISTRO = 0 Then
            ' The cost-destination dialog appears only for a new invoice, when both CUIT flags are
            ' on and at least one item has TIPO_CONCEPTO 2. The Select filter string counts those
            ' rows.
            If oTABLA_CUITS.SELECT_HABILITAR_REGISTRO_COSTOS(mDB.REGISTRO_CUIT) And oTABLA_CUITS.SELECT_SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA(mDB.REGISTRO_CUIT) And dsMovimientos_compras_facturas_CB.ITEMS.Select("TIPO_CONCEPTO = " & CByte(2)).Count() > 0 Then
                Dim bCanceladoDestino As Boolean
                With frmMovimientos_remitos_destino_grabar
                    .ShowDialog()
                    If .CANCELADO = False Then
                        bCanceladoDestino = False

                        ' An empty cost-centre code gives Int32.MinValue, which later skips
                        ' INSERT_ASIENTOS_COSTOS_DESTINOS. Edits always get Int32.MinValue, so
                        ' they never add a destination.
                        If .txtCodigo_centro_costos.Text <> "" Then
                            REGISTRO_CENTRO_COSTO = oTABLA_CENTROS_COSTO.SELECT_REGISTRO(.txtCodigo_centro_costos.Text)
                        Else
                            REGISTRO_CENTRO_COSTO = Int32.MinValue
                        End If
                    Else
                        bCanceladoDestino = True
                    End If
                    .Dispose()
                End With
                If bCanceladoDestino = True Then Exit Sub
            Else
                REGISTRO_CENTRO_COSTO = Int32.MinValue
            End If
        Else
            REGISTRO_CENTRO_COSTO = Int32.MinValue
        End If

        If PARAMETRO_REGISTRO <> 0 Then
            ' On an edit, the paid amount is reread from the database and formatted into the
            ' textbox. The save then parses it back with Decimal.Parse under the current culture.
            txtImporte_pagado.Text = Format(oCOMPRAS_FACTURAS.SELECT_IMPORTE_PAGADO(PARAMETRO_REGISTRO), "###,###,##0.00")
        End If

        oTIPOS_COMPROBANTE.SELECT_SIGNO(CShort(txtTipo_comprobante.SelectedValue))

        Dim iTipoAduana As Short
        If Not (txtTipo_aduana.SelectedValue Is DBNull.Value) Then
            iTipoAduana = CShort(txtTipo_aduana.SelectedValue)
        Else
            ' Int16.MinValue stands for no customs type in the saved header.
            iTipoAduana = Int16.MinValue
        End If

        ' A new dataset collects every child row. INSERT or UPDATE receives it whole, inside the
        ' transaction.
        Dim dsCOMPRAS_FACTURAS = New DataSetCOMPRAS_FACTURAS

        Dim drMovimientos_compras_comprobantes_items As DataSetMovimientos_compras_facturas_CB.ITEMSRow
        Dim drCOMPRAS_FACTURAS_ITEMS As DataSetCOMPRAS_FACTURAS.COMPRAS_FACTURAS_ITEMSRow
        For iIndiceRenglon As Integer = 0 To dsMovimientos_compras_facturas_CB.ITEMS.Rows.Count - 1
            drMovimientos_compras_comprobantes_items = dsMovimientos_compras_facturas_CB.ITEMS(iIndiceRenglon)

            drCOMPRAS_FACTURAS_ITEMS = dsCOMPRAS_FACTURAS.COMPRAS_FACTURAS_ITEMS.NewCOMPRAS_FACTURAS_ITEMSRow

            drCOMPRAS_FACTURAS_ITEMS.RENGLON = CShort(iIndiceRenglon + 1)
            drCOMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = drMovimientos_compras_comprobantes_items.TIPO_CONCEPTO
            drCOMPRAS_FACTURAS_ITEMS.CODIGO = drMovimientos_compras_comprobantes_items.CODIGO
            drCOMPRAS_FACTURAS_ITEMS.DESCRIPCION = drMovimientos_compras_comprobantes_items.DESCRIPCION
            drCOMPRAS_FACTURAS_ITEMS.UNIDAD_MEDIDA = drMovimientos_compras_comprobantes_items.UNIDAD_MEDIDA
            drCOMPRAS_FACTURAS_ITEMS.UNIDAD_MEDIDA_COMPRA = drMovimientos_compras_comprobantes_items.UNIDAD_MEDIDA_COMPRA
            drCOMPRAS_FACTURAS_ITEMS.COEFICIENTE_UNIDAD_MEDIDA = drMovimientos_compras_comprobantes_items.COEFICIENTE_UNIDAD_MEDIDA

            ' The supplier's own item code is kept only for concept 1. Other concepts save an
            ' empty string.
            If drMovimientos_compras_comprobantes_items.TIPO_CONCEPTO = 1 Then
                drCOMPRAS_FACTURAS_ITEMS.CODIGO_ITEM_PROVEEDOR = drMovimientos_compras_comprobantes_items.CODIGO_ITEM_PROVEEDOR
            Else
                drCOMPRAS_FACTURAS_ITEMS.CODIGO_ITEM_PROVEEDOR = ""
            End If

            drCOMPRAS_FACTURAS_ITEMS.CANTIDAD = drMovimientos_compras_comprobantes_items.CANTIDAD
            drCOMPRAS_FACTURAS_ITEMS.PRECIO = drMovimientos_compras_comprobantes_items.PRECIO

            drCOMPRAS_FACTURAS_ITEMS.IMPORTE_BONIFICACION = drMovimientos_compras_comprobantes_items.IMPORTE_BONIFICACION
            ' No VAT split is stored per line. Rate fields and VAT amounts are zero, and
            ' IMPORTE_GRAVADO equals IMPORTE_TOTAL, so a line of 150.00 saves 150.00 as both.
            drCOMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = 0
            drCOMPRAS_FACTURAS_ITEMS.PORCENTAJE_IVA = 0
            drCOMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO = drMovimientos_compras_comprobantes_items.IMPORTE_TOTAL
            drCOMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO = 0
            drCOMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO = 0
            drCOMPRAS_FACTURAS_ITEMS.IMPORTE_IVA = 0
            drCOMPRAS_FACTURAS_ITEMS.IMPORTE_IVA_COMPUTABLE = 0
            drCOMPRAS_FACTURAS_ITEMS.IMPUESTOS_ITERNOS = 0
            drCOMPRAS_FACTURAS_ITEMS.IMPORTE_TOTAL = drMovimientos_compras_comprobantes_items.IMPORTE_TOTAL
            drCOMPRAS_FACTURAS_ITEMS.TIPO_IMPUTACION = drMovimientos_compras_comprobantes_items.TIPO_IMPUTACION

            ' The bulk flag is looked up in the item table only for concept 1 items, whose CODIGO
            ' refers to it. Other concepts are saved as False.
            If drCOMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = 1 Then
                drCOMPRAS_FACTURAS_ITEMS.BULTO = oTABLA_ITEMS_VENTA.SELECT_BULTO(drMovimientos_compras_comprobantes_items.CODIGO)
            Else
                drCOMPRAS_FACTURAS_ITEMS.BULTO = False
            End If

            ' The cost-concept link is copied only when the grid row has one. Otherwise the new
            ' row keeps the column's default.
            If Not drMovimientos_compras_comprobantes_items.IsREGISTRO_ASIENTOS_COSTOS_CONCEPTOSNull Then
                drCOMPRAS_FACTURAS_ITEMS.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS = drMovimientos_compras_comprobantes_items.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS
            End If

            drCOMPRAS_FACTURAS_ITEMS.CANTIDAD_ANULADO = drMovimientos_compras_comprobantes_items.CANTIDAD_ANULADO
            drCOMPRAS_FACTURAS_ITEMS.CANTIDAD_REMITIDO = drMovimientos_compras_comprobantes_items.CANTIDAD_REMITIDO
            drCOMPRAS_FACTURAS_ITEMS.TIPO_ITEM_STOCK = drMovimientos_compras_comprobantes_items.TIPO_ITEM_STOCK

            dsCOMPRAS_FACTURAS.COMPRAS_FACTURAS_ITEMS.AddCOMPRAS_FACTURAS_ITEMSRow(drCOMPRAS_FACTURAS_ITEMS)
        Next

        ' ImportRow copies each row's values and row state into the same-named table. The column
        ' names of both datasets must line up for the values to carry over.
        For Each drow As DataRow In dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_IMPUESTOS
            dsCOMPRAS_FACTURAS.COMPRAS_FACTURAS_IMPUESTOS.ImportRow(drow)
        Next

        For Each drow As DataRow In dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_ORDENES_COMPRA
            dsCOMPRAS_FACTURAS.COMPRAS_FACTURAS_ORDENES_COMPRA.ImportRow(drow)
        Next

        For Each drow As DataRow In dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS
            dsCOMPRAS_FACTURAS.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.ImportRow(drow)
        Next

        ' Reception imputations come from the form-level table dtImputaciones_recepcion_CB rather
        ' than the grid dataset, and are mapped field by field.
        For Each oImputacionesRecepcionrow As DataSetMovimientos_compras_facturas_CB.IMPUTACIONES_RECEPCIONRow In dtImputaciones_recepcion_CB
            Dim oCOMPRAS_FACTURAS_RECEPCIONrow As DataSetCOMPRAS_FACTURAS.COMPRAS_FACTURAS_RECEPCIONRow = dsCOMPRAS_FACTURAS.COMPRAS_FACTURAS_RECEPCION.NewCOMPRAS_FACTURAS_RECEPCIONRow

            oCOMPRAS_FACTURAS_RECEPCIONrow.RENGLON = oImputacionesRecepcionrow.RENGLON
            oCOMPRAS_FACTURAS_RECEPCIONrow.REGISTRO_RECEPCION = oImputacionesRecepcionrow.REGISTRO_RECEPCION
            oCOMPRAS_FACTURAS_RECEPCIONrow.RENGLON_RECEPCION = oImputacionesRecepcionrow.RENGLON_RECEPCION
            oCOMPRAS_FACTURAS_RECEPCIONrow.CANTIDAD = oImputacionesRecepcionrow.CANTIDAD

            dsCOMPRAS_FACTURAS.COMPRAS_FACTURAS_RECEPCION.AddCOMPRAS_FACTURAS_RECEPCIONRow(oCOMPRAS_FACTURAS_RECEPCIONrow)
        Next

        ' Clearing the log first means the check after the save shows only text added during this
        ' save.
        LOG_STRING_BUILDER_GT.Clear()

        ' Both the accounting date and the movement date must fall within the licence. If either
        ' check reports expired, the handler ends with nothing saved and no confirmation from this
        ' code.
        If oDatosLicencia.LICENCIA_VENCIDA(dFechaContable) = False Then
            If oDatosLicencia.LICENCIA_VENCIDA(dFechaMovimiento) = False Then
                ' If an exception escapes before Commit, disposing the connection rolls back the
                ' open transaction. The header, children and cost destination are then all
                ' discarded together.
                Using oConnection As SqlConnection = New SqlConnection(CADENA_CONEXION_SQLSERVER(Int32.MinValue)) 'SIN LA LINEA USING LAS TRANSACTION NO VALEN
                    oConnection.Open()
                    Dim oTransaction As SqlTransaction = oConnection.BeginTransaction()
                    ' For an edit, iRegistro already holds the record being changed, so the
                    ' cost-destination insert below always has a valid number.
                    Dim iRegistro As Integer = PARAMETRO_REGISTRO

                    If PARAMETRO_REGISTRO = 0 Then 'alta
                        ' INSERT returns the new record number, which the cost destination uses.
                        ' It replaces the 0 only after the commit, for the price updates below and
                        ' later saves, so a save that rolls back leaves 0 and inserts again.
                        iRegistro = oCOMPRAS_FACTURAS.INSERT(oTransaction, TiposFormaEmisionFacturaCompraENUM.NoExportacion, dFechaMovimiento, dFechaContable, CShort(txtTipo_comprobante.SelectedValue), oTIPOS_COMPROBANTE.SELECT_LETRA(CShort(txtTipo_comprobante.SelectedValue)), Integer.Parse(txtNumero1.Text), Integer.Parse(txtNumero2.Text), iCodigoCliente, CByte(txtCondicion_iva.SelectedValue), CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text, txtNombre.Text, CShort(txtCodigo_jurisdiccion.SelectedValue), txtNumero_insciibb.Text, txtCondicion_venta.SelectedValue, FECHA_VENCE, Decimal.Parse(txtImporte_subtotal.Text), 0, 0, 0, 0, 0, 0, 0, 0, 0, imp_percepcion_iibb, 0, 0, imp_otros_tributos, Decimal.Parse(txtImporte_total.Text), Decimal.Parse(txtImporte_pagado.Text), Int16.MinValue, txtDescripcion.Text, PARAMETRO_TIPO_CONTROL_ENTREGA, PARAMETRO_NUMERO_ALMACEN, "", Date.MinValue, iTipoAduana, txtCodigo_destinacion.Text, txtNumero_despacho.Text, CUIT_CORREDOR, DENOMINACION_CORREDOR, IMPORTE_IVA_COMISION, oTABLA_CUITS.SELECT_HABILITAR_REGISTRO_COSTOS(mDB.REGISTRO_CUIT), dsCOMPRAS_FACTURAS, Nothing)
                    Else 'modificación
                        ' The update takes the same values as the insert, in the same order. It
                        ' writes over the existing record identified by PARAMETRO_REGISTRO.
                        oCOMPRAS_FACTURAS.UPDATE(oTransaction, PARAMETRO_REGISTRO, TiposFormaEmisionFacturaCompraENUM.NoExportacion, dFechaMovimiento, dFechaContable, CShort(txtTipo_comprobante.SelectedValue), oTIPOS_COMPROBANTE.SELECT_LETRA(CShort(txtTipo_comprobante.SelectedValue)), Integer.Parse(txtNumero1.Text), Integer.Parse(txtNumero2.Text), iCodigoCliente, CByte(txtCondicion_iva.SelectedValue), CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text, txtNombre.Text, CShort(txtCodigo_jurisdiccion.SelectedValue), txtNumero_insciibb.Text, txtCondicion_venta.SelectedValue, FECHA_VENCE, Decimal.Parse(txtImporte_subtotal.Text), 0, 0, 0, 0, 0, 0, 0, 0, 0, imp_percepcion_iibb, 0, 0, imp_otros_tributos, Decimal.Parse(txtImporte_total.Text), Decimal.Parse(txtImporte_pagado.Text), Int16.MinValue, txtDescripcion.Text, PARAMETRO_TIPO_CONTROL_ENTREGA, PARAMETRO_NUMERO_ALMACEN, "", Date.MinValue, iTipoAduana, txtCodigo_destinacion.Text, txtNumero_despacho.Text, CUIT_CORREDOR, DENOMINACION_CORREDOR, IMPORTE_IVA_COMISION, oTABLA_CUITS.SELECT_HABILITAR_REGISTRO_COSTOS(mDB.REGISTRO_CUIT), dsCOMPRAS_FACTURAS)
                    End If

                    ' The cost destination is written in the same transaction, so it commits or
                    ' rolls back together with the invoice.
                    If REGISTRO_CENTRO_COSTO <> Int32.MinValue Then
                        oCOMPRAS_FACTURAS.INSERT_ASIENTOS_COSTOS_DESTINOS(oTransaction, iRegistro, REGISTRO_CENTRO_COSTO)
                    End If

                    oTransaction.Commit()
                    PARAMETRO_REGISTRO = iRegistro
                End Using

                ' The price updates run after the commit, outside the transaction. A failure here
                ' does not undo the saved invoice.
                oTABLA_ITEMS_VENTA.ACTUALIZA_PRECIO_COMPRA_DESATENDIDO(PARAMETRO_REGISTRO)
                oTABLA_ITEMS_VENTA_PRECIOS.ACTUALIZA_PRECIO_VENTA_DESATENDIDO(PARAMETRO_REGISTRO)

                ' If the save added anything to LOG_STRING_BUILDER_GT, that text is shown in the
                ' log form instead of the plain confirmation.
                If LOG_STRING_BUILDER_GT.Length <> 0 Then
                    With frmMostrarLog
                        .txtTitulo.Text = "Registro grabado"
                        .txtLog.Text = LOG_STRING_BUILDER_GT.ToString
                        .ShowDialog()
                        .Dispose()
                    End With
                Else
                    MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                ' CANCELADO False reports success. Hiding rather than closing keeps the form
                ' instance and its fields, such as PARAMETRO_REGISTRO, alive.
                CANCELADO = False
                Me.Hide()
            End If
        End If
    End Sub

End Class
