' Sets up the type B sales invoice form when it opens, handles its keyboard shortcuts, and
' pre-loads a credit note from an existing invoice. The Load handler first resets totals and shows
' or hides toolbar and print buttons from the form's PARAMETRO_ values. It then hands off to one
' loader: invoice for credit note, quote, or order. The credit note loader reads the source
' invoice's header, items, taxes and delivery notes over one SQL connection into the form's
' datasets, then calls TOTALIZA. The discount box and TOTALIZA are also driven by the discount
' field's LostFocus handler.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla.oMessageBox

Partial Public Class frmMovimientos_ventas_facturas_B
    Inherits System.Windows.Forms.Form

#Region "FACTURA B - EVENTOS"

#Region "EVENTOS"

    ''' <summary>
    ''' Runs once when the form opens. Parameter processing must come before the button-visibility
    ''' logic, and the tax engine is started before either. The credit note loader writes into the
    ''' tax engine's dataset and marks its tax collection.
    ''' </summary>
    Private Sub frmMovimientos_ventas_facturas_B_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This is called before any PROCESA_ loader runs, because the credit note loader adds rows
        ' to
        ' oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos.
        oMovimientos_ventas_facturas_impuestos_calculo.IniciaCompilador()

        txtTitulo.Text = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(PARAMETRO_TIPO_COMPROBANTE)

        txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS

        ' Every amount box starts at zero in the display format. For example, 0 shows as "0.00",
        ' and 1234567.5 would show as "1,234,567.50". A loader or TOTALIZA may overwrite these
        ' values later.
        txtPorcentaje_descuento.Text = Format(0D, "###,###,##0.00")
        txtImporte_subtotal.Text = Format(0D, "###,###,##0.00")
        txtImporte_descuento.Text = Format(0D, "###,###,##0.00")
        txtImporte_percepcion_iva_no_categorizado.Text = Format(0D, "###,###,##0.00")
        txtImporte_otros_impuestos.Text = Format(0D, "###,###,##0.00")
        txtImporte_total.Text = Format(0D, "###,###,##0.00")

        '------------------------------------------------------------------------
        'carga los datos de la factura, presupuesto o pedido que viene a facturar
        '------------------------------------------------------------------------
        If PARAMETRO_REGISTRO_FACTURA_NC <> Integer.MinValue Then

            ' Integer.MinValue means "not supplied". Only the first supplied parameter is
            ' processed, checked in the order credit note invoice, quote, order, so a form never
            ' loads two sources.
            PROCESA_PARAMETRO_REGISTRO_FACTURA_NC(sender, e)

        ElseIf PARAMETRO_REGISTRO_PRESUPUESTO <> Integer.MinValue Then

            PROCESA_PARAMETRO_REGISTRO_PRESUPUESTO(sender, e)

        ElseIf PARAMETRO_REGISTRO_PEDIDO <> Integer.MinValue Then

            PROCESA_PARAMETRO_REGISTRO_PEDIDO(sender, e)

        End If

        '----------------------------------------------------------------------------------------------------------------
        'solo se puede remitir si es un control de entrega a remito y es un tipo de comprobante de factura o nota de venta
        '----------------------------------------------------------------------------------------------------------------
        If Fenix_Datos_GT.oGT_META_DATOS.SELECT_NUMERO_LOCAL = 0 Then

            ' This block runs only when SELECT_NUMERO_LOCAL is 0. A positive sign for the voucher
            ' type shows the delivery note button, but only for the TIENDA delivery control. A
            ' non-positive sign hides both the delivery note and order buttons. A non-zero local
            ' hides only the order button and leaves the delivery note button as the designer set
            ' it.
            If Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) > 0 Then

                If PARAMETRO_TIPO_CONTROL_ENTREGA = Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaVentaENUM.TIENDA Then

                    ImputarRemitosToolStripButton1.Visible = True

                Else

                    ImputarRemitosToolStripButton1.Visible = False

                End If

            Else

                ImputarRemitosToolStripButton1.Visible = False
                ImputacionPedidosToolStripButton1.Visible = False

            End If

        Else

            ImputacionPedidosToolStripButton1.Visible = False

        End If

        '------------------------------------------------------------
        'mostramos el botón de imputar factura con diferencias
        '------------------------------------------------------------
        If PARAMETRO_TIPO_COMPROBANTE = Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.FACTURA_B_CATEGORIA_MONOTRIBUTO Or _
        PARAMETRO_TIPO_COMPROBANTE = Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NOTA_DE_DEBITO_FACTURA_B_CATEGORIA_MONOTRIBUTO Or _
        PARAMETRO_TIPO_COMPROBANTE = 1001 Then

            ' The button is visible only for the two monotributo B types and for type 1001. Every
            ' other type hides it.
            ImputarFacturaConDiferenciasToolStripButton1.Visible = True

        Else

            ImputarFacturaConDiferenciasToolStripButton1.Visible = False

        End If

        '---------------------------------------------------------------
        'solo se procesa la forma de emisión en el caso de no ser nota
        '---------------------------------------------------------------
        If PARAMETRO_TIPO_COMPROBANTE <> 1001 Then

            ' Each recognised emission form leaves exactly one of the three print/CAE buttons
            ' visible. An emission form not listed here leaves all three at their designer
            ' visibility. The grabar/imprimir shortcut in the KeyDown handler relies on these
            ' flags.
            If PARAMETRO_TIPO_FORMA_EMISION = Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM.IMPRESORA_FISCAL_ONLINE Or _
                PARAMETRO_TIPO_FORMA_EMISION = Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM.TIQUE_FACTURA_A Then

                cmdImprimirImpresoraFiscal.Visible = True
                cmdImprimirImpresoraWindows.Visible = False
                cmdSolicitarCAE.Visible = False

                ' Only the fiscal printer paths limit the description length, using the footer
                ' length configured for the local company.
                txtDescripcion.MaxLength = ZenlaNix.oConfiguracionLocalEmpresa.LONGITUD_PIE

            ElseIf PARAMETRO_TIPO_FORMA_EMISION = Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM.IMPRESORA_HASAR_DNFH Then

                cmdImprimirImpresoraWindows.Visible = True
                cmdImprimirImpresoraFiscal.Visible = False
                cmdSolicitarCAE.Visible = False

            ElseIf PARAMETRO_TIPO_FORMA_EMISION = Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM.MANUSCRITO_SOLICITA_CAE Then

                cmdSolicitarCAE.Visible = True
                cmdImprimirImpresoraFiscal.Visible = False
                cmdImprimirImpresoraWindows.Visible = False

            End If

        Else

            ' Type 1001 skips emission-form handling entirely. It shows only the dedicated save
            ' button, and the shortcut handler calls that button when the CAE and fiscal buttons
            ' are hidden.
            cmdGrabarTipo1001.Visible = True
            cmdImprimirImpresoraWindows.Visible = False
            cmdImprimirImpresoraFiscal.Visible = False
            cmdSolicitarCAE.Visible = False

        End If

        ' Tooltips are active only when the local setting is exactly 1. Any other value turns them
        ' off.
        ToolTip1.Active = (oConfiguracionLocal.TOOLTIP = 1)

        ' The point of sale pads to five digits and the till to four. For example, point of sale 3
        ' shows as "00003" and till 12 as "0012".
        PuntoVentaToolStripStatusLabel2.Text = Format(PARAMETRO_PUNTO_VENTA, "00000")

        NumeroCajaToolStripStatusLabel5.Text = Format(PARAMETRO_NUMERO_CAJA, "0000")

        ' The label shows the vendor number and the vendor name, separated by " - ".
        NumeroVendedorToolStripStatusLabel6.Text = PARAMETRO_NUMERO_VENDEDOR.ToString & " - " & Fenix_Datos_GT.oTABLA_VENDEDORES.SELECT_NOMBRE(PARAMETRO_NUMERO_VENDEDOR)

        '----------------------------------------------
        'buscamos los saldos en el servidor cuando haya
        '----------------------------------------------
        If oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL <> "" Then

            ' All three outcomes of the central server check only show a message; loading
            ' continues in every case. An empty connection string means no central database is
            ' configured. Any exception while reading the server version is reported as a
            ' connection failure. A version different from the local one is reported as a version
            ' mismatch.
            Try

                Dim VERSION_SERVIDOR As Integer = oVERSION_SERVIDOR_CENTRAL.SELECT_VERSION

                If Fenix_Datos_GT.oVERSION.SELECT_VERSION() <> VERSION_SERVIDOR Then

                    MostrarInformacion("No se podrá calcular el saldo en la cuenta corriente debido a que la versión del punto de venta difiere de la versión del servidor." & vbCrLf & vbCrLf & "Ya puede continuar...", "MOVIMIENTOS > VENTAS > FACTURAS B")

                End If

            Catch ex As Exception

                MostrarInformacion("No se pudo establecer conexión al servidor, por lo que no se podrá calcular el saldo en la cuenta corriente.", "MOVIMIENTOS > VENTAS > FACTURAS B")

            End Try

        Else

            MostrarInformacion("No se ha parametrizado la base de datos central, por lo que no se podrá calcular el saldo en la cuenta corriente.", "MOVIMIENTOS > VENTAS > FACTURAS B")

        End If

    End Sub

    ''' <summary>
    ''' The form-level key handler does nothing while the form is disabled. With Ctrl held, only
    ''' Ctrl+F8 does anything, and every other Ctrl combination returns without falling through to
    ''' the plain-key cases.
    ''' </summary>
    Private Sub frmMovimientos_ventas_facturas_B_escaner_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If Not (Me.Enabled) Then
            Exit Sub
        End If

        If e.Control Then

            '--------------
            'tecla control
            '--------------
            Select Case e.KeyCode

                Case Keys.F8

                    With frmMovimientos_ventas_facturacion_grabar_tool_calculo_cantidad_combustible

                        ' The fuel quantity dialog is shown modally through its default instance
                        ' and disposed right after it closes.
                        .ShowDialog()
                        .Dispose()

                    End With

            End Select

            Exit Sub

        End If

        '------------------
        'sin tecla control
        '------------------
        Select Case e.KeyCode

            ' Escape is checked first, so it cancels even if a configured function key also maps
            ' to Escape.
            Case Keys.Escape
                'escape
                e.Handled = True

                '----------
                'invocamos
                '----------
                cmdCancelar_Click(sender, e)
                Exit Sub

            ' These Case values are looked up from the point-of-sale key configuration on each
            ' keypress and tested in order, so if two functions share a key, the earlier Case
            ' wins. The drawer key only shows a notice and opens nothing itself.
            Case oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(TeclasFuncionPuntoVentaENUM.APERTURA_CAJON)
                'apertura cajón

                '-----------------------
                'el cajón se abre solo
                '-----------------------
                MessageBox.Show("Puerto fiscal activado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Item registration, commitment quantity and commitment price keys are refused on this
            ' form with an error message. Nothing else happens for them.
            Case oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(TeclasFuncionPuntoVentaENUM.REGISTRO_DE_ITEM)
                'registro de item

                MostrarError("Comando inválido para facturas A/B/C.", "MOVIMIENTOS > FACTURAS B", "", Nothing)

            Case oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(TeclasFuncionPuntoVentaENUM.CANTIDAD_DE_COMPROMISO)
                'cantidad de compromiso

                MostrarError("Comando de cantidad inválido para facturas A/B/C.", "MOVIMIENTOS > FACTURAS B", "", Nothing)

            Case oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(TeclasFuncionPuntoVentaENUM.PRECIO_DE_COMPROMISO)
                'precio de compromiso

                MostrarError("Comando de precio inválido para facturas A/B/C.", "MOVIMIENTOS > FACTURAS B", "", Nothing)

            ' The save/print key calls the first visible action in a fixed priority: CAE request,
            ' fiscal printer, type 1001 save, then Windows printer. If none is visible, nothing is
            ' done.
            Case oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(TeclasFuncionPuntoVentaENUM.GRABAR_IMPRIMIR)
                'grabar/imprimir

                e.Handled = True

                '-----------
                'impresa A/B
                '-----------
                If cmdSolicitarCAE.Visible = True Then

                    cmdSolicitarCAE_Click(sender, e)

                ElseIf cmdImprimirImpresoraFiscal.Visible = True Then

                    cmdImprimirImpresoraFiscal_Click(sender, e)

                ElseIf cmdGrabarTipo1001.Visible = True Then

                    cmdGrabarTipo1001_Click(sender, e)

                ElseIf cmdImprimirImpresoraWindows.Visible = True Then

                    cmdImprimirImpresoraWindows_Click(sender, e)

                End If

                Exit Sub

            ' The code search key only moves focus to the scanner box.
            Case oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(TeclasFuncionPuntoVentaENUM.BUSQUEDA_DE_CODIGO)
                'búsqueda de código

                txtEscaner.Focus()

                Exit Sub

        End Select

    End Sub

    ''' <summary>
    ''' Copies a saved invoice into the form as the basis for a credit note. It fills the customer
    ''' fields, one associated-voucher row, one item row plus one invoice-link row per line, and the
    ''' invoice's non-zero taxes. It then derives the discount percentage and totals the form. The
    ''' customer number box is locked so the customer cannot be changed.
    ''' </summary>
    Private Sub PROCESA_PARAMETRO_REGISTRO_FACTURA_NC(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim IMPORTE_TOTAL_FACTURA As Decimal = 0

        txtNumero_cliente.Enabled = False

        ' One connection serves all four queries. Every query filters on the same three keys:
        ' REGISTRO_CUIT, PARAMETRO_NUMERO_LOCAL_NC and PARAMETRO_REGISTRO_FACTURA_NC.
        Using CNN As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            CNN.Open()

            Using CMD As New SqlClient.SqlCommand("SELECT * FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", CNN)

                CMD.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                CMD.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL_NC)
                CMD.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_FACTURA_NC)

                ' The reader is used for only one row and is closed by hand before the data
                ' adapters run on the same connection. SqlConnection allows only one open reader
                ' at a time without MARS.
                Dim DR As SqlClient.SqlDataReader = CMD.ExecuteReader

                DR.Read()

                '------------------------------------------------
                'levanta desde la tabla cliente o desde el detalle
                '------------------------------------------------
                If DR("NUMERO_CLIENTE") IsNot DBNull.Value Then

                    ' A stored customer number marks a registered customer. Its data is then
                    ' loaded through the number field's LostFocus handler, as if the user had
                    ' typed the number.
                    opCliente_registrado.Checked = True

                    txtNumero_cliente.Text = DR("NUMERO_CLIENTE").ToString
                    txtNumero_cliente_LostFocus(sender, e)

                Else

                    ' Without a customer number, the exact name "CONSUMIDOR FINAL" selects final
                    ' consumer, and any other name selects an eventual customer. In both cases,
                    ' the identity and address fields are copied from the invoice header itself.
                    If DR("NOMBRE").ToString = "CONSUMIDOR FINAL" Then

                        opConsumidor_final.Checked = True

                    Else

                        opCliente_eventual.Checked = True

                    End If

                    txtNumero_cliente.Text = ""
                    txtNombre.Text = DR("NOMBRE").ToString
                    txtNumero_documento.Text = DR("numero_documento").ToString
                    txtTipo_documento.SelectedValue = DR("TIPO_DOCUMENTO")
                    txtTipo_condicion_iva.SelectedValue = DR("condicion_iva")
                    txtCalle.Text = DR("calle").ToString
                    txtNumero_casa.Text = DR("numero_casa").ToString
                    txtPiso.Text = DR("piso").ToString
                    txtDpto.Text = DR("dpto").ToString
                    txtLocalidad.Text = DR("localidad").ToString
                    txtCodigo_provincia.SelectedValue = DR("codigo_provincia")

                    ' For an unregistered customer, the price list is set back to the form's
                    ' parameter value.
                    txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS

                End If

                txtTipo_condicion_venta.SelectedValue = DR("CONDICION_VENTA")

                '---------------------------------
                'carga los datos de la factura NC
                '---------------------------------
                Dim NUEVO_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow
                ' The source invoice is recorded as the associated voucher, with its two number
                ' parts, type, date, and the CUIT looked up for REGISTRO_CUIT. That one row is
                ' what the "Asociar comprobantes" count shows later.
                NUEVO_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.NewVENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow

                NUEVO_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow.NUMERO1 = DR("NUMERO1")
                NUEVO_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow.NUMERO2 = DR("NUMERO2")
                NUEVO_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow.TIPO = DR("tipo_comprobante")
                NUEVO_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow.CUIT = oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
                NUEVO_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow.FECHA = DR("FECHA")

                dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Add(NUEVO_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow)
                ' The invoice-level discount amount is read before the reader closes, because it
                ' is needed after the items have been summed.
                Dim IMPORTE_DESCUENTO_FACTURA As Decimal = CDec(DR("IMPORTE_DESCUENTO"))
                DR.Close()

                '-------------------------------------------------------------------------
                'carga los ítems de la factura de la nota de crédito a emitir
                '-------------------------------------------------------------------------
                IMPORTE_TOTAL_FACTURA = 0D

                Using DA As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", CNN)

                    DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    DA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL_NC)
                    DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_FACTURA_NC)

                    DA.Fill(dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS)

                    ' Each fetched item line becomes one grid item, numbered by the form-level
                    ' renglon counter. The counter keeps increasing from its current value, so
                    ' numbering continues after any lines already on the form.
                    For Each FILA As DataRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows

                        renglon += 1

                        Dim NUEVO_Movimientos_ventas_factura_itemsRow As DataSetMovimientos_ventas_facturas.ITEMSRow = dsMovimientos_ventas_factura.ITEMS.NewITEMSRow

                        NUEVO_Movimientos_ventas_factura_itemsRow.RENGLON = renglon
                        NUEVO_Movimientos_ventas_factura_itemsRow.CODIGO = FILA("CODIGO").ToString
                        NUEVO_Movimientos_ventas_factura_itemsRow.DESCRIPCION = FILA("DESCRIPCION").ToString
                        NUEVO_Movimientos_ventas_factura_itemsRow.TIPO_UNIDAD_MEDIDA = FILA("TIPO_UNIDAD_MEDIDA")
                        NUEVO_Movimientos_ventas_factura_itemsRow.UNIDAD_MEDIDA = FILA("UNIDAD_MEDIDA").ToString
                        NUEVO_Movimientos_ventas_factura_itemsRow.TIPO_PORCENTAJE_IVA = FILA("TIPO_PORCENTAJE_IVA")
                        NUEVO_Movimientos_ventas_factura_itemsRow.PORCENTAJE_IVA = FILA("PORCENTAJE_IVA")
                        NUEVO_Movimientos_ventas_factura_itemsRow.PORCENTAJE_IMPUESTO_INTERNO = FILA("PORCENTAJE_IMPUESTO_INTERNO")
                        NUEVO_Movimientos_ventas_factura_itemsRow.IMPUESTO_INTERNO_FIJO = FILA("IMPUESTO_INTERNO_FIJO")
                        NUEVO_Movimientos_ventas_factura_itemsRow.IMPUESTO_ICLYGN = FILA("IMPUESTO_ICLYGN")
                        NUEVO_Movimientos_ventas_factura_itemsRow.IMPUESTO_TH = FILA("IMPUESTO_TH")
                        ' Quantity and bonus percentage are stored as text. Price is formatted to
                        ' the configured price decimals.
                        NUEVO_Movimientos_ventas_factura_itemsRow.CANTIDAD = FILA("CANTIDAD").ToString
                        NUEVO_Movimientos_ventas_factura_itemsRow.PRECIO_NETO = Format(FILA("PRECIO_NETO"), FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                        NUEVO_Movimientos_ventas_factura_itemsRow.PORCENTAJE_BONIFICACION = FILA("PORCENTAJE_BONIFICACION").ToString
                        ' The stored bonus includes IVA and internal tax, so it is divided by 1
                        ' plus both rates to get a net bonus. For example, a bonus of 121 with 21%
                        ' IVA and 0% internal tax becomes 121 / 1.21 = 100.00.
                        NUEVO_Movimientos_ventas_factura_itemsRow.IMPORTE_BONIFICACION_NETO = Format(CDec(FILA("IMPORTE_BONIFICACION")) / (1 + CDec(FILA("PORCENTAJE_IVA")) / 100 + CDec(FILA("PORCENTAJE_IMPUESTO_INTERNO")) / 100), FORMATO_NUMERICO_SIMPLE(2))
                        ' Nothing from the credit note counts as delivered yet, so the delivered
                        ' quantity starts at zero.
                        NUEVO_Movimientos_ventas_factura_itemsRow.CANTIDAD_REMITIDO = 0.00
                        NUEVO_Movimientos_ventas_factura_itemsRow.NUMERO_LOTE = FILA("NUMERO_LOTE").ToString()
                        NUEVO_Movimientos_ventas_factura_itemsRow.TIPO_ITEM_STOCK = FILA("TIPO_ITEM_STOCK").ToString()
                        NUEVO_Movimientos_ventas_factura_itemsRow.CODIGO_LISTA_PRECIOS = FILA("CODIGO_LISTA_PRECIOS")
                        NUEVO_Movimientos_ventas_factura_itemsRow.PRECIO_TABLA_ITEMS = CInt(FILA("PRECIO_TABLA_ITEMS"))

                        dsMovimientos_ventas_factura.ITEMS.AddITEMSRow(NUEVO_Movimientos_ventas_factura_itemsRow)

                        '--------------------------------------------------------------------------------
                        'carga el detalle de la factura original para ser afectadas por la nota de crédito
                        '--------------------------------------------------------------------------------
                        Dim NUEVO_VENTAS_FACTURAS_FACTURASRow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_FACTURASRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_FACTURAS.NewVENTAS_FACTURAS_FACTURASRow

                        ' Reusing the same renglon ties this link row to the grid item just added.
                        ' The link row records which invoice line and quantity the credit note
                        ' affects.
                        NUEVO_VENTAS_FACTURAS_FACTURASRow.RENGLON = renglon
                        NUEVO_VENTAS_FACTURAS_FACTURASRow.NUMERO_LOCAL_FACTURA = FILA("NUMERO_LOCAL")
                        NUEVO_VENTAS_FACTURAS_FACTURASRow.REGISTRO_FACTURA = FILA("REGISTRO")
                        NUEVO_VENTAS_FACTURAS_FACTURASRow.RENGLON_FACTURA = FILA("RENGLON")
                        NUEVO_VENTAS_FACTURAS_FACTURASRow.CANTIDAD = FILA("CANTIDAD")

                        dsVENTAS_FACTURAS.VENTAS_FACTURAS_FACTURAS.Rows.Add(NUEVO_VENTAS_FACTURAS_FACTURASRow)

                        Dim IMPORTE_BONIFICACION As Decimal
                        Dim PRECIO_NETO_ACTUAL As Decimal

                        IMPORTE_BONIFICACION = CDec(FILA("IMPORTE_BONIFICACION")) / (1 + CDec(FILA("PORCENTAJE_IVA")) / 100 + CDec(FILA("PORCENTAJE_IMPUESTO_INTERNO")) / 100)

                        ' The line's net value is quantity times net price minus the net bonus.
                        ' For example, 2 × 50 − 10 = 90.
                        PRECIO_NETO_ACTUAL = (CDec(FILA("CANTIDAD")) * CDec(FILA("PRECIO_NETO"))) - IMPORTE_BONIFICACION

                        ' The sum of line net values is the denominator for the discount
                        ' percentage that follows. For example, an invoice discount of 45 over a
                        ' net item total of 900 gives 45 / 900 × 100 = 5.00 in the discount box.
                        IMPORTE_TOTAL_FACTURA += PRECIO_NETO_ACTUAL

                    Next

                End Using

                '--------------------------------
                'carga el porcentaje de descuento
                '--------------------------------
                txtPorcentaje_descuento.Text = Format(IMPORTE_DESCUENTO_FACTURA / IMPORTE_TOTAL_FACTURA * 100, "###,###,##0.00")

                '--------------------------------------
                'se cargan los impuestos de la factura
                '--------------------------------------
                Using DA_IMPUESTOS As New SqlClient.SqlDataAdapter("SELECT * 
                                            From VENTAS_FACTURAS_IMPUESTOS 
                                            WHERE 
                                            REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                            NUMERO_LOCAL = @NUMERO_LOCAL AND 
                                            REGISTRO = @REGISTRO AND 
                                            TIPO_IMPUESTO <> " & TiposImpuestoDFiscalENUM.NO_GRAVADO_NI_EXENTO, CNN)

                    ' The tax query skips the NO_GRAVADO_NI_EXENTO type. That enum value is
                    ' concatenated into the SQL text, while the three keys go in as parameters.
                    DA_IMPUESTOS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    DA_IMPUESTOS.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL_NC)
                    DA_IMPUESTOS.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_FACTURA_NC)

                    DA_IMPUESTOS.Fill(dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS)

                    For Each VFI In dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS

                        ' Taxes with a zero amount are not copied.
                        If VFI.IMPORTE = 0 Then

                            Continue For

                        End If

                        Dim NUEVO_VENTAS_FACTURAS_IMPUESTOSRow As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow
                        NUEVO_VENTAS_FACTURAS_IMPUESTOSRow = oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow

                        NUEVO_VENTAS_FACTURAS_IMPUESTOSRow.RENGLON = VFI.RENGLON
                        ' Every copied tax is tagged with the FACTURA_DE_CREDITO determination
                        ' type. It keeps the invoice's base, rate and amount unchanged and starts
                        ' unmodified and not deleted.
                        NUEVO_VENTAS_FACTURAS_IMPUESTOSRow.TIPO_DETERMINACION = TiposPercepcionImpuestosENUM.FACTURA_DE_CREDITO
                        NUEVO_VENTAS_FACTURAS_IMPUESTOSRow.CODIGO = VFI.CODIGO
                        NUEVO_VENTAS_FACTURAS_IMPUESTOSRow.DESCRIPCION = VFI.DESCRIPCION
                        NUEVO_VENTAS_FACTURAS_IMPUESTOSRow.TIPO_IMPUESTO = VFI.TIPO_IMPUESTO
                        NUEVO_VENTAS_FACTURAS_IMPUESTOSRow.TIPO_JURISDICCION_IIBB = VFI.TIPO_JURISDICCION_IIBB
                        NUEVO_VENTAS_FACTURAS_IMPUESTOSRow.JURISDICCION_MUNICIPAL = VFI.JURISDICCION_MUNICIPAL
                        NUEVO_VENTAS_FACTURAS_IMPUESTOSRow.PORCENTAJE_IVA = VFI.PORCENTAJE_IVA
                        NUEVO_VENTAS_FACTURAS_IMPUESTOSRow.BASE_IMPONIBLE = VFI.BASE_IMPONIBLE
                        NUEVO_VENTAS_FACTURAS_IMPUESTOSRow.ALICUOTA = VFI.ALICUOTA
                        NUEVO_VENTAS_FACTURAS_IMPUESTOSRow.IMPORTE = VFI.IMPORTE
                        NUEVO_VENTAS_FACTURAS_IMPUESTOSRow.CODIGO_REGIMEN = VFI.CODIGO_REGIMEN
                        NUEVO_VENTAS_FACTURAS_IMPUESTOSRow.MODIFICADO = False
                        NUEVO_VENTAS_FACTURAS_IMPUESTOSRow.BORRADO = False
                        oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(NUEVO_VENTAS_FACTURAS_IMPUESTOSRow)

                    Next

                End Using

                '-------------------------------------------------------------
                'para que no relea las percepciones que tiene que calcular la
                'nota de crédito, se configura como excluir
                '-------------------------------------------------------------
                For Each oMovimiento_ventas_facturas_impuestos_calculo As ClassImpuesto In Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.ColeccionImpuestos

                    ' The flag is set on every entry of the shared tax collection. This code never
                    ' clears it, so dynamic tax calculation stays off for these entries from this
                    ' point on.
                    oMovimiento_ventas_facturas_impuestos_calculo._excluir_calculo = True

                Next

                '--------------------------
                'carga los remitos asociados
                '--------------------------
                Using DA As New SqlClient.SqlDataAdapter("SELECT *
                                            FROM VENTAS_FACTURAS_REMITOS 
                                            WHERE 
                                            REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                            NUMERO_LOCAL = @NUMERO_LOCAL AND 
                                            REGISTRO = @REGISTRO", CNN)

                    DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    DA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL_NC)
                    DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_FACTURA_NC)

                    ' Delivery notes linked to the invoice are loaded into the dataset only. No
                    ' grid row or visible control is changed here.
                    DA.Fill(dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS)

                End Using

            End Using

        End Using

        ' The button caption shows the associated-voucher count, for example "Asociar comprobantes
        ' (1)" after the single row added above.
        AsociarComprobantesToolStripButton1.Text = "Asociar comprobantes (" & dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count.ToString.Trim() & ")"

        ' Totals are recomputed only after items, taxes and the discount percentage are all in
        ' place.
        TOTALIZA()

        MessageBox.Show("Se han incluído todos los ítems de la factura seleccionada.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Sends a Tab keystroke to move focus to the next control after the message closes.
        SendKeys.Send("{TAB}")

    End Sub

    ''' <summary>
    ''' Keystrokes in the discount box are filtered by the shared KeyPressed routine using its
    ''' property-based validation mode.
    ''' </summary>
    Private Sub txtPorcentaje_descuento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPorcentaje_descuento.KeyPress
        '--------------------------
        'validación con propiedades
        '--------------------------
        KeyPressed(e, KeyPressedENUM.VALIDA_CON_PROPIEDADES)

        Exit Sub
    End Sub

    ''' <summary>
    ''' Text that does not parse under the current culture becomes 0 before it is reformatted. For
    ''' example, "abc" shows as "0.00", and "12.5" shows as "12.50" where the period is the decimal
    ''' separator. TOTALIZA then recomputes the totals with the new percentage.
    ''' </summary>
    Private Sub txtPorcentaje_descuento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPorcentaje_descuento.LostFocus

        Dim PORCENTAJE_DESCUENTO As Decimal

        If Not Decimal.TryParse(txtPorcentaje_descuento.Text, PORCENTAJE_DESCUENTO) Then
            PORCENTAJE_DESCUENTO = 0
        End If

        txtPorcentaje_descuento.Text = Format(PORCENTAJE_DESCUENTO, "###,###,##0.00")

        '----------------
        'establece IMPORTE_TOTAL 
        '----------------
        TOTALIZA()

    End Sub

#End Region

#End Region

End Class
