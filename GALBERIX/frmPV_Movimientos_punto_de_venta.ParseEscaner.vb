' Interprets the text typed or scanned into txtEscaner on the point-of-sale form and turns it into
' quantity changes, commands or added sale lines. ParseEscaner dispatches on the first character:
' "-" or "*" only set txtCantidad, "'" adds an item by its internal code, "/" runs commands (undo
' the last item, or close the voucher paid in cash), and anything else is treated as a barcode,
' either weighable or looked up as a normal item. ParseEscanerAddItemNormal loads the item row,
' resolves the price, computes taxes and discount, checks amount limits, opens the voucher on the
' first item, optionally prints the fiscal line, and records the line through ADD_ITEM before
' totalling. Each add is wrapped in DeshabilitarControles/HabilitarControles and followed by
' ResetVariablesItem. The two methods share form state: txtCantidad, txtPrecio, RENGLON,
' ESTADO_PUNTO_VENTA and the PASAR_* flags.
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports System.Data.SqlClient
Imports GALBERIX.Module1

Partial Public Class frmPV_Movimientos_punto_de_venta
    Inherits System.Windows.Forms.Form

    '----------------------------------------------
    'PARSER DE CODIGOS DE BARRAS Y OTROS
    '----------------------------------------------
    Private Function ParseEscaner() As Boolean

        ' Without a voucher type nothing can be parsed, so the input is cleared and False returned
        ' before any other check.
        If TIPO_COMPROBANTE = TiposComprobanteENUM.Sin_definir Then
            txtEscaner.Text = ""
            oMessageBox.MostrarError("Falta establecer el tipo de comprobante.", "PUNTO DE VENTA > Ingreso de código", "", Nothing)
            Return False
        End If

        ' Blank or whitespace-only input returns False and leaves the box as it is. The prefix
        ' tests below look at the untrimmed text, so input with a leading space falls through to
        ' the barcode branch, where it is trimmed.
        If txtEscaner.Text.Trim.Length = 0 Then Return False

        ' A lone "-" only sets the next quantity to -1 and clears the box. No line is added, but
        ' the function still returns True.
        If txtEscaner.Text = "-" Then
            txtCantidad.Text = "-1"
            txtEscaner.Text = ""
        ElseIf txtEscaner.Text.Substring(0, 1) = "*" Then
            ' "*n" sets the quantity for the next item. For example, "*3" gives Val("3") = 3 and
            ' txtCantidad becomes "3". Val stops at the first non-numeric character, so "*2x"
            ' gives 2, and "*" or "*abc" give 0, which the add routine later rejects as a zero
            ' quantity.
            Dim cantidad As Decimal

            Try
                cantidad = Val(txtEscaner.Text.Substring(1, txtEscaner.Text.Length - 1))
                txtCantidad.Text = cantidad.ToString.Trim
            Catch ex As Exception
                ' This -1 is only local. When the conversion throws, txtCantidad keeps its
                ' previous value.
                cantidad = -1
            End Try

            txtEscaner.Text = ""
        ElseIf txtEscaner.Text.Substring(0, 1) = "'" Then

            Dim codigo As String

            ' A bare apostrophe exits with the default False and leaves the text in the box.
            If txtEscaner.Text.Length = 1 Then Exit Function

            ' After the apostrophe, the text is used directly as the internal item code, skipping
            ' the barcode lookup.
            codigo = txtEscaner.Text.Substring(1, txtEscaner.Text.Length - 1)

            DeshabilitarControles()
            ParseEscanerAddItemNormal(codigo)
            HabilitarControles()

            ResetVariablesItem()

        ElseIf txtEscaner.Text.Substring(0, 1) = "/" Then

            Dim comando As String

            ' Commands: "/-" reverses the last item, and "/10" or "//" close the voucher. Any
            ' other command matches no case, so it does nothing, leaves the text in place and
            ' returns True.
            comando = txtEscaner.Text.Substring(1, txtEscaner.Text.Length - 1)

            Select Case comando
                Case "-"

                    DeshabilitarControles()
                    DEVOLUCION_ULTIMO_ITEM_IF()
                    HabilitarControles()

                    ResetVariablesItem()

                Case "10", "/"

                    ' Closing needs an open voucher. While the point of sale is free, there is
                    ' nothing to pay.
                    If ESTADO_PUNTO_VENTA = TiposEstadoPuntoVentaENUM.Punto_de_venta_libre Then
                        oMessageBox.MostrarError("No existe un comprobante abierto.", "MOVIMIENTOS > PUNTO DE VENTA > ParseEscaner.", "", Nothing)
                        txtEscaner.Text = ""
                        Return False
                    End If

                    ' The total is read back from its text box. Decimal.Parse throws if the box
                    ' does not hold a number.
                    If Decimal.Parse(txtImporte_total.Text) = 0 Then
                        txtEscaner.Text = ""
                        oMessageBox.MostrarError("El importe Total resulta cero.", "MOVIMIENTOS > PUNTO DE VENTA > ParseEscaner", "", Nothing)
                        Return False
                    End If

                    ' A fresh dataset replaces any earlier payment imputations. The whole total is
                    ' booked as a single row.
                    oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA = New DataSetASIENTOS_TESORERIA
                    Dim _Row As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow
                    _Row = oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
                    _Row = oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
                    With _Row
                        ' Account, payment type and description are all taken from payment method
                        ' 1, and the detail is fixed as "EFECTIVO".
                        .CODIGO_CUENTA = oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(1)
                        .DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.CODIGO_CUENTA)
                        .TIPO_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MEDIO_PAGO(1)
                        .DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(.TIPO_MEDIO_PAGO)
                        .CODIGO_MEDIO_PAGO = 1
                        .DESCRIPCION_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(1)
                        .DETALLE = "EFECTIVO"
                        ' The full displayed total goes to the debit side with zero credit, as row
                        ' 1 in local currency at exchange rate 1.
                        .IMPORTE_DEBE = Decimal.Parse(txtImporte_total.Text)
                        .IMPORTE_HABER = Decimal.Zero
                        .ESTADO_CONCILIACION = 1
                        .TIPO_MONEDA = MONEDA_LOCAL
                        .TIPO_CAMBIO = 1
                        .RENGLON = 1
                    End With
                    oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(_Row)

                    ' Payments equal the total, with no change and no current-account amount, so
                    ' the payment panel is consistent before CERRAR_COMPROBANTE runs.
                    IMPORTE_PAGOS = IMPORTE_TOTAL
                    IMPORTE_VUELTO = 0
                    IMPORTE_CUENTA_CORRIENTE = 0

                    ActualizarPanelTotalPagos()

                    CERRAR_COMPROBANTE()
                    txtEscaner.Text = ""

            End Select

        Else

            ' The text is trimmed before the length test, so surrounding spaces do not stop a
            ' 13-character code from being recognised.
            txtEscaner.Text = txtEscaner.Text.Trim

            '***************************************************************************************************
            'CODIGOS DE BARRAS PESABLES
            '***************************************************************************************************
            Dim CODIGO_BARRAS_PESABLE As Boolean

            ' A code counts as weighable only when it is exactly 13 characters long and begins
            ' with PREFIJO_CODIGO_BARRA_PESABLES. A 12- or 14-character code always goes to the
            ' normal barcode lookup, whatever its prefix.
            If txtEscaner.Text.Length = 13 Then
                If txtEscaner.Text.Substring(0, PREFIJO_CODIGO_BARRA_PESABLES.Length) = PREFIJO_CODIGO_BARRA_PESABLES Then
                    CODIGO_BARRAS_PESABLE = True
                Else
                    CODIGO_BARRAS_PESABLE = False
                End If
            Else
                CODIGO_BARRAS_PESABLE = False
            End If
            '***************************************************************************************************

            If Not CODIGO_BARRAS_PESABLE Then
                Dim codigo As String
                ' An empty result means no item has this barcode. The item code it returns is what
                ' ParseEscanerAddItemNormal expects.
                codigo = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(1, txtEscaner.Text)
                If codigo = "" Then
                    MessageBox.Show("Código de barras inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtEscaner.Text = ""
                    Return False
                Else
                    DeshabilitarControles()
                    ParseEscanerAddItemNormal(codigo)
                    HabilitarControles()

                    ResetVariablesItem()
                End If
            Else
                DeshabilitarControles()
                ' The whole 13-character text is passed on, so ParseEscanerAddItemPesable handles
                ' the rest of the code itself.
                ParseEscanerAddItemPesable(txtEscaner.Text)
                HabilitarControles()

                ResetVariablesItem()
            End If

        End If

        ' Every path that reaches here, including the quantity-only inputs and unmatched "/"
        ' commands, reports True.
        ParseEscaner = True

    End Function

    ''' <summary>
    ''' Builds one normal sale line from an item code, reading the quantity and price mode from
    ''' txtCantidad and txtPrecio. Every rejection simply exits without adding a line, so callers
    ''' cannot tell success from failure.
    ''' </summary>
    Private Sub ParseEscanerAddItemNormal(ByVal codigo As String)

        Dim Nombre As String = ""

        Dim cantidad As Decimal
        Dim unidad_medida As String
        ' The discount percentage and price list are parsed before any validation. A non-numeric
        ' value in either box throws here.
        Dim porcentaje_bonificacion As Decimal = Decimal.Parse(txtPorcentaje_bonificacion.Text)
        Dim codigo_lista_precios As Integer = Integer.Parse(txtCodigo_lista_precios.Text)

        Dim precise As String

        'LISTA DE PRECIOS PARSADOS
        Dim tblPARSER As New DataTable

        ' Verificar si el item existe por su Código de Departamento 
        ' Y abrir la ventana de comando de importe
        If oTABLA_ITEMS_VENTA.SELECT_ITEM_DEPARTAMENTO(codigo) = True Then

            ' Department items have no fixed price, so a dialog asks for the amount. That amount
            ' replaces the price box content, and so is treated below as a manual final price.
            ' Cancelling disposes the dialog and adds nothing.
            With frmMovimientos_punto_de_venta_comando_importe
                .txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(codigo, Nothing)
                .ShowDialog()
                If .CANCELADO = False Then
                    txtPrecio.Text = .txtImporte.Text
                Else
                    .Dispose()
                    Exit Sub
                End If
                .Dispose()
            End With

        End If

        'VALIDAR CANTIDAD
        If Decimal.Parse(txtCantidad.Text) = 0 Then
            ' Zero quantity is checked only after the department dialog, so a zero quantity can
            ' still show the dialog first.
            MessageBox.Show("La cantidad no puede ser cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        'GENERAR LISTA DE PRECIOS PARSADOS
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@CODIGO", codigo)
            da.Fill(tblPARSER)
        End Using

        ' The code can exist for ParseEscaner's lookups but still be missing for this
        ' REGISTRO_CUIT, so this is checked again.
        If tblPARSER.Rows.Count = 0 Then
            MessageBox.Show("Código inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        'CANTIDAD
        cantidad = Decimal.Parse(txtCantidad.Text)

        'DESCRIPCION
        If tblPARSER.Rows(0).Item("DESCRIPCION_TIQUE").ToString <> "" Then Nombre = tblPARSER.Rows(0).Item("DESCRIPCION_TIQUE").ToString Else Nombre = Strings.Left(tblPARSER.Rows(0).Item("DESCRIPCION").ToString, 20)

        'UNIDAD DE MEDIDA
        unidad_medida = tblPARSER.Rows(0).Item("UNIDAD_MEDIDA").ToString

        'PRECIO UNITARIO SIN IMPUESTOS
        Dim precio_neto_sin_impuesto_internos_iclygn_th As Decimal

        'ESCALAS DE PRECIO A LISTA DE PRECIOS
        precio_neto_sin_impuesto_internos_iclygn_th = oTABLA_ITEMS_VENTA_PRECIOS_ESCALAS.SELECT_PRECIO(codigo, codigo_lista_precios, cantidad)
        ' The quantity-based scale price is tried first, and a result of 0 falls back to the plain
        ' list price. For example, if no scale covers quantity 1, the list price is used.
        If precio_neto_sin_impuesto_internos_iclygn_th = 0 Then
            precio_neto_sin_impuesto_internos_iclygn_th = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(codigo, codigo_lista_precios)
        End If

        'DETERMINAR TIPO DE IVA ASOCIADO AL ITEM PARA LA CONDICION DEL CLIENTE
        Dim TIPO_PORCENTAJE_IVA As TiposPorcentajeIvaENUM
        ' The VAT type depends both on the customer's VAT condition and on the item.
        TIPO_PORCENTAJE_IVA = DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(TIPO_CONDICION_IVA, codigo)

        'IMPUESTOS INTERNOS
        Dim PORCENTAJE_IMPUESTO_INTERNO As Decimal
        Dim IMPUESTO_INTERNO_FIJO As Decimal
        ' CDec throws if these columns are DBNull, so item rows are expected to hold numbers here.
        PORCENTAJE_IMPUESTO_INTERNO = CDec(tblPARSER.Rows(0).Item("PORCENTAJE_IMPUESTO_INTERNO"))
        IMPUESTO_INTERNO_FIJO = CDec(tblPARSER.Rows(0).Item("IMPUESTO_INTERNO_FIJO"))

        '--------------------------------
        ' I.C.L. y G.N.        04/11/2021
        '--------------------------------
        Dim IMPUESTO_ICLYGN As Decimal = CDec(tblPARSER.Rows(0).Item("IMPUESTO_ICLYGN"))

        '--------------------------------
        ' TASA HIGIENE Y SEGURIDAD LABORAL 03/12/2021
        '--------------------------------
        Dim IMPUESTO_TH As Decimal = CDec(tblPARSER.Rows(0).Item("IMPUESTO_TH"))

        'PORCENTAJE IVA
        Dim PORCENTAJE_IVA As Decimal
        ' The VAT rate is looked up from the VAT type resolved above.
        PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(TIPO_PORCENTAJE_IVA)

        'CALCULO PRECIO FINAL
        Dim precio_neto_con_impuestos As Decimal

        ' "AUTOMATICO" means the final price is built from the net price plus VAT, internal and
        ' fixed taxes, rounded to 2 decimals. Any other content is taken as the final price
        ' including taxes.
        If txtPrecio.Text = "AUTOMATICO" Then
            '--------------------------------
            ' I.C.L. y G.N.            04/11/2021
            '--------------------------------
            precio_neto_con_impuestos = Redondeo(CALCULA_PRECIO_FINAL(precio_neto_sin_impuesto_internos_iclygn_th, PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH), 2)
        Else
            precio_neto_con_impuestos = Decimal.Parse(txtPrecio.Text)
        End If

        'VALIDAR PRECIO
        If precio_neto_con_impuestos = 0 Then
            ' A zero final price, whether computed or typed, aborts the line.
            MessageBox.Show("El precio no puede ser cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        'VER SI TIENE DEFINIDO TIPO DE ITEM DE STOCK (07/03/14)
        If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(codigo) = True Then

            ' Buscar Tipo de Item de Venta
            oBuscarTiposItemStock.Buscar(codigo)
            ' When the item has stock types defined, the chosen type is required. An empty
            ' selection aborts silently, and the value is passed on to the fiscal printer and
            ' ADD_ITEM.
            If oBuscarTiposItemStock.TIPO = String.Empty Then
                Return
            Else
                precise = oBuscarTiposItemStock.TIPO
            End If

        Else
            precise = String.Empty
        End If

        'RESULTADOS ITEM NORMAL
        Dim porcentaje_bonificacion_comercial As Decimal
        Dim Importe_sin_bonificacion_ni_iva As Decimal
        Dim Importe_bonificacion_comercial As Decimal
        ' The names do not match the contents. The first value is the per-unit discount amount,
        ' the second is the discount for the whole line, and the third is the discounted line
        ' amount. Example: price 121.00 with no fixed taxes and 10% discount gives 12.10 per unit;
        ' with quantity 2, the line discount is 24.20 and the amount is 242.00 - 24.20 = 217.80.
        ' Fixed per-unit taxes are excluded from the discount base.
        porcentaje_bonificacion_comercial = Redondeo(((precio_neto_con_impuestos - IMPUESTO_INTERNO_FIJO - IMPUESTO_ICLYGN - IMPUESTO_TH) * porcentaje_bonificacion) / 100, 2)
        Importe_sin_bonificacion_ni_iva = Redondeo(porcentaje_bonificacion_comercial * cantidad, 2)
        Importe_bonificacion_comercial = Redondeo((precio_neto_con_impuestos * cantidad), 2) - Importe_sin_bonificacion_ni_iva

        'VALIDAR SI HAY QUE PASAR UN IMPORTE PROHIBIDO
        If Decimal.Parse(txtImporte_total.Text) + Importe_bonificacion_comercial >= oTABLA_CONSTANTES.SELECT_IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA() Then
            oMessageBox.MostrarError("El importe TOTAL alcanza o supera el importe prohibido de $ " & Format(oTABLA_CONSTANTES.SELECT_IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA(), "###,###,##0.00") & " parametrizado para tiques consumidor final en punto de venta.", "MOVIMIENTOS > VENTAS > TIQUES", "", Nothing)
            Exit Sub
        End If

        ' Applies only when no customer document is set. Answering Yes sets the flag, so later
        ' items skip this question while the flag stays True.
        If PASAR_IMPORTE_MAXIMO_EFECTIVO = False And NUMERO_DOCUMENTO = "" And Decimal.Parse(txtImporte_total.Text) + Importe_bonificacion_comercial >= oTABLA_CONSTANTES.SELECT_IMPORTE_MAXIMO_EFECTIVO() Then
            If oMessageBox.MostrarPregunta("El importe TOTAL superará el importe máximo de $ " & Format(oTABLA_CONSTANTES.SELECT_IMPORTE_MAXIMO_EFECTIVO(), "###,###,##0.00") & " para ventas en efectivo sin identificar cliente." & vbCrLf & vbCrLf & "Ignorar y continuar?", "MOVIMIENTOS > VENTAS > TIQUES", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
            PASAR_IMPORTE_MAXIMO_EFECTIVO = True
        End If

        ' Same rule as the cash limit, using the card limit and its own flag.
        If PASAR_IMPORTE_MAXIMO_TARJETA = False And NUMERO_DOCUMENTO = "" And Decimal.Parse(txtImporte_total.Text) + Importe_bonificacion_comercial >= oTABLA_CONSTANTES.SELECT_IMPORTE_MAXIMO_TARJETA() Then
            If oMessageBox.MostrarPregunta("El importe TOTAL superará el importe máximo de $ " & Format(oTABLA_CONSTANTES.SELECT_IMPORTE_MAXIMO_TARJETA(), "###,###,##0.00") & " para ventas con tarjeta sin identificar cliente." & vbCrLf & vbCrLf & "Ignorar y continuar?", "MOVIMIENTOS > VENTAS > TIQUES", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
            PASAR_IMPORTE_MAXIMO_TARJETA = True
        End If

        'VALIDAR SI HAY QUE PASAR MAXIMO TIQUE
        If PASAR_IMPORTES_LIMITES = False And Decimal.Parse(txtImporte_total.Text) + (cantidad * precio_neto_con_impuestos) >= oTABLA_CONSTANTES.SELECT_IMPORTE_MAXIMO_TIQUE() Then
            ' Unlike the checks above, this uses the undiscounted amount, quantity times price, so
            ' a discounted line can trigger it earlier.
            If oMessageBox.MostrarPregunta("El importe TOTAL alcanza o supera el límite de $ " & Format(oTABLA_CONSTANTES.SELECT_IMPORTE_MAXIMO_TIQUE(), "###,###,##0.00") & " parametrizado para ventas con tique." & vbCrLf & vbCrLf & "Ignorar y continuar ?", "MOVIMIENTOS > VENTAS > TIQUES", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
            PASAR_IMPORTES_LIMITES = True
        End If

        '-----------------------------------------
        'ABRIR EL COMPROBANTE DE FORMA AUTOMATICA
        '-----------------------------------------
        If ESTADO_PUNTO_VENTA = TiposEstadoPuntoVentaENUM.Punto_de_venta_libre Then
            ' The first item opens the voucher automatically. If opening fails, the line counter,
            ' panels and status-bar number and date are reset from NUMERO1, NUMERO2 and FECHA, and
            ' the item is not added.
            If ABRIR_COMPROBANTE() = False Then
                RENGLON = 0
                PanelArticulo.Visible = True
                PanelPagos.Visible = False
                Numero1TiqueToolStripStatusLabel4.Text = Format(NUMERO1, "00000")
                Numero2TiqueToolStripStatusLabel4.Text = Format(NUMERO2, "00000000")
                FechaTiqueToolStripStatusLabel2.Text = Format(FECHA, "dd/MM/yyyy")
                Exit Sub
            End If
        End If

        'EN CASO DE EXITIR IMPRESORA FISCAL
        If oConfiguracionLocalEmpresa.IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA = True Then
            ' Instant fiscal printing covers only TIQUE, FACTURA_B and NOTA_DEBITO_B. For other
            ' types, the line is only recorded locally.
            If (TIPO_COMPROBANTE = TiposComprobanteENUM.TIQUE) Or (TIPO_COMPROBANTE = TiposComprobanteENUM.FACTURA_B) Or (TIPO_COMPROBANTE = TiposComprobanteENUM.NOTA_DEBITO_B) Then
                If TIPO_COMPROBANTE = TiposComprobanteENUM.TIQUE Then
                    Me.Cursor = Cursors.WaitCursor
                    DeshabilitarControles()
                    ' A failed print exits before RENGLON is incremented, so the line is never
                    ' stored and the numbering stays in step with the printed lines.
                    Dim ok As Boolean = oPV_Movimientos_punto_venta_impresion_fiscal.IMPRIMIR_RENGLON_TIQUE(Nombre, cantidad, precio_neto_con_impuestos, porcentaje_bonificacion_comercial, TIPO_PORCENTAJE_IVA, PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, codigo, precise)
                    HabilitarControles()
                    Me.Cursor = Cursors.Default
                    If ok = False Then
                        Exit Sub
                    End If
                ElseIf (TIPO_COMPROBANTE = TiposComprobanteENUM.FACTURA_B) Or (TIPO_COMPROBANTE = TiposComprobanteENUM.NOTA_DEBITO_B) Then
                    Me.Cursor = Cursors.WaitCursor
                    DeshabilitarControles()
                    Dim ok As Boolean = oPV_Movimientos_punto_venta_impresion_fiscal.IMPRIMIR_RENGLON_TIQUE_FACTURA_B(Nombre, cantidad, precio_neto_con_impuestos, porcentaje_bonificacion_comercial, TIPO_PORCENTAJE_IVA, PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, codigo, precise)
                    HabilitarControles()
                    Me.Cursor = Cursors.Default
                    If ok = False Then
                        Exit Sub
                    End If
                End If
            End If
        End If

        'EN CASO DE NO EXITIR IMPRESORA FISCAL CONTINUAR PROCESO DE VENTA
        RENGLON += 1


        ' RENGLON was incremented just before, so lines are numbered consecutively from 1 after
        ' the voucher opens. The same number is then used to move the binding source to the new
        ' row.
        oPV_Movimientos_punto_de_venta.ADD_ITEM(RENGLON, _
                   codigo, _
                   Nombre, _
                   unidad_medida, _
                   cantidad, _
                   precio_neto_con_impuestos, _
                   porcentaje_bonificacion, _
                   Importe_sin_bonificacion_ni_iva, _
                   TIPO_PORCENTAJE_IVA, _
                   Importe_bonificacion_comercial, _
                   PORCENTAJE_IMPUESTO_INTERNO, _
                   IMPUESTO_INTERNO_FIJO, _
                   IMPUESTO_ICLYGN, _
                   IMPUESTO_TH, _
                   PARAMETRO_TIPO_ACTIVIDAD, _
                   codigo_lista_precios, _
                   precise)

        'BINDINGSOURCE
        bs.Position = bs.Find("RENGLON", RENGLON)

        'TOTALIZAR
        TOTALIZA()

        'MUESTRA ULTIMA LINEA DESCRIPCION ANTES DE REINICIAR
        txtDescripcion.Text = tblPARSER.Rows(0).Item("DESCRIPCION").ToString

        'MOSTRAR IMAGEN EN CASO DE EXISTIR
        If tblPARSER.Rows(0).Item("CODIGO_BARRAS").ToString <> "" Then
            ' The image file name is the barcode plus ".jpg". For example, barcode "ABC" looks for
            ' "ABC.jpg".
            MostrarImagenItem(tblPARSER.Rows(0).Item("CODIGO_BARRAS").ToString & ".jpg")
        End If

        ' Focus returns to the scanner box so the next code can be read straight away.
        txtEscaner.Focus()

    End Sub

End Class
