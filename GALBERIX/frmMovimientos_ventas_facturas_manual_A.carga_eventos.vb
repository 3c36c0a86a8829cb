' Opens a manual "A" sales voucher in this form, either as a blank new voucher or filled from an
' existing one. On Load it builds and compiles the dynamic tax code and zeroes the totals. When
' PARAMETRO_REGISTRO is set, it then reads the voucher header, items, associated vouchers, taxes
' and linked treasury records from SQL Server into controls, form fields and datasets, multiplying
' stored amounts by a sign taken from the voucher type. Load ends by setting the next line number
' and calling TOTALIZA. The remaining handlers send key presses to KeyPressed in the mode each
' field needs, select a field's text on focus, and turn the service date fields on or off when the
' concept changes.
Partial Public Class frmMovimientos_ventas_facturas_manual_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The tax steps run in a fixed order: IniciaCompilador, then GenerarCodigoDinamico, then
    ''' CompilarCodigoDinamico, and IniciarColeccionImpuestos last.
    ''' </summary>
    Private Sub frmMovimientos_ventas_facturas_manual_A_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        oImpuestos.IniciaCompilador()
        oImpuestos.GenerarCodigoDinamico()

        ' A compile failure only shows the collected compiler errors. Loading continues, and
        ' IniciarColeccionImpuestos still runs afterwards.
        If Not oImpuestos.CompilarCodigoDinamico Then
            oMessageBox.MostrarError(oImpuestos.sbErroresCompilacion.ToString, "Compilando código dinámico de tabla de impuestos en evento New de formulario para emisión Comprobantes A", "Corregir la tabla de impuestos en Percepciones e impuestos en Parámetros.", Nothing)
        End If

        oImpuestos.IniciarColeccionImpuestos()

        ' Every total box starts at zero in this pattern, which groups thousands and keeps two
        ' decimals. For example 0 shows as "0.00" and 1234.5 shows as "1,234.50", using the
        ' current culture's separators.
        txtImporte_subtotal.Text = Format(0, "###,###,##0.00")
        txtImporte_descuento.Text = Format(0, "###,###,##0.00")
        txtImporte_impuesto_iclygn.Text = Format(0, "###,###,##0.00")
        txtImporte_impuesto_th.Text = Format(0, "###,###,##0.00")
        txtImporte_iva.Text = Format(0, "###,###,##0.00")
        txtImporte_impuestos_internos.Text = Format(0, "###,###,##0.00")
        txtImporte_otros_impuestos.Text = Format(0, "###,###,##0.00")
        txtImporte_total.Text = Format(0, "###,###,##0.00")

        ' Tooltips are active only when the local configuration value TOOLTIP equals 1.
        ToolTip1.Active = (oConfiguracionLocal.TOOLTIP = 1)

        ' The three service dates start disabled. txtConcepto_SelectedIndexChanged enables them
        ' for any concept other than Productos, but only when flag_new is False.
        txtFecha_desde.Enabled = False
        txtFecha_hasta.Enabled = False
        txtFecha_vencimiento_pago.Enabled = False

        ' With a register parameter the existing voucher is loaded. Otherwise the form is prepared
        ' for a new one.
        If PARAMETRO_REGISTRO <> Nothing Then

            ' One connection serves every query below except the IIBB retention adapter. The
            ' Finally block disposes it whether loading succeeds, throws, or exits early.
            Dim cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            Try

                cn.Open()

                ' This sign comes from the voucher type and is applied to the stored amounts as
                ' they are read. For example, with a factor of -1 a stored discount of -50.00
                ' shows as 50.00.
                Dim FACTOR_MULTIPLICADOR As Integer

                ' The same key (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO) selects the header, items,
                ' associated vouchers and taxes.
                Using cm As New SqlClient.SqlCommand("SELECT * FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)

                    cm.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    cm.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    cm.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                    Dim oDataReaderFacturas_manual_ventas As SqlClient.SqlDataReader = cm.ExecuteReader

                    ' When no header row exists, the reader is closed, an error is shown and Close
                    ' is posted with BeginInvoke so it runs after Load returns. Exit Sub still
                    ' runs the Finally block, but TOTALIZA and the rest of Load are skipped.
                    If Not oDataReaderFacturas_manual_ventas.Read() Then
                        oDataReaderFacturas_manual_ventas.Close()
                        oMessageBox.MostrarError("El comprobante no existe.", "Cargando comprobante en formulario para emisión Comprobantes A", "Actualizar la lista de comprobantes.", Nothing)
                        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                        Exit Sub
                    End If

                    ' tipo_comprobante is read twice: once as Integer to get the sign, and once as
                    ' Int16 for the combo's SelectedValue.
                    FACTOR_MULTIPLICADOR = oTIPOS_COMPROBANTE.SELECT_SIGNO(CType(oDataReaderFacturas_manual_ventas.Item("tipo_comprobante"), Integer))
                    TIPO_CONTROL_ENTREGA = CType(oDataReaderFacturas_manual_ventas.Item("tipo_control_entrega"), TiposControlEntregaFacturaVentaENUM)
                    txtTipo_comprobante.SelectedValue = CType(oDataReaderFacturas_manual_ventas.Item("tipo_comprobante"), Int16)
                    txtTipo_regimen.SelectedValue = oDataReaderFacturas_manual_ventas.Item("tipo_regimen_facturacion")
                    txtFecha.Text = Format(oDataReaderFacturas_manual_ventas.Item("FECHA"), "dd/MM/yyyy")
                    ' The point of sale is padded to five digits and the number to eight. For
                    ' example, 12 becomes "00012" and "00000012".
                    txtNumero1.Text = Format(oDataReaderFacturas_manual_ventas.Item("NUMERO1"), "00000")
                    txtNumero2.Text = Format(oDataReaderFacturas_manual_ventas.Item("NUMERO2"), "00000000")

                    ' A NULL customer number marks an eventual customer, so the matching radio
                    ' button is checked and the number box is cleared.
                    If oDataReaderFacturas_manual_ventas.Item("NUMERO_CLIENTE") IsNot DBNull.Value Then
                        txtNumero_cliente.Text = oDataReaderFacturas_manual_ventas.Item("NUMERO_CLIENTE").ToString
                        opCliente_registrado.Checked = True
                    Else
                        txtNumero_cliente.Text = ""
                        opClienteEventual.Checked = True
                    End If

                    txtTipo_documento.SelectedValue = oDataReaderFacturas_manual_ventas.Item("TIPO_DOCUMENTO")
                    txtNumero_documento.Text = oDataReaderFacturas_manual_ventas.Item("numero_documento").ToString
                    txtNombre.Text = oDataReaderFacturas_manual_ventas.Item("NOMBRE").ToString
                    txtTipo_condicion_iva.SelectedValue = oDataReaderFacturas_manual_ventas.Item("condicion_iva")
                    txtCalle.Text = oDataReaderFacturas_manual_ventas.Item("calle").ToString
                    txtNumero_casa.Text = oDataReaderFacturas_manual_ventas.Item("numero_casa").ToString
                    txtPiso.Text = oDataReaderFacturas_manual_ventas.Item("piso").ToString
                    txtDpto.Text = oDataReaderFacturas_manual_ventas.Item("dpto").ToString
                    txtLocalidad.Text = oDataReaderFacturas_manual_ventas.Item("localidad").ToString
                    txtCP.Text = oDataReaderFacturas_manual_ventas.Item("cp").ToString
                    txtCodigo_provincia.SelectedValue = oDataReaderFacturas_manual_ventas.Item("codigo_provincia")
                    txtTipo_condicion_venta.SelectedValue = oDataReaderFacturas_manual_ventas.Item("condicion_venta")
                    txtConcepto.SelectedValue = oDataReaderFacturas_manual_ventas.Item("tipo_concepto_fe")

                    ' Optional dates are filled only when not NULL and use day/month/year order. A
                    ' NULL date leaves the box as it was.
                    If Not IsDBNull(oDataReaderFacturas_manual_ventas.Item("fecha_desde")) Then
                        txtFecha_desde.Text = Format(oDataReaderFacturas_manual_ventas.Item("fecha_desde"), "dd/MM/yyyy")
                    End If

                    If Not IsDBNull(oDataReaderFacturas_manual_ventas.Item("fecha_hasta")) Then
                        txtFecha_hasta.Text = Format(oDataReaderFacturas_manual_ventas.Item("fecha_hasta"), "dd/MM/yyyy")
                    End If

                    If Not IsDBNull(oDataReaderFacturas_manual_ventas.Item("fecha_vence")) Then
                        txtFecha_vencimiento_pago.Text = Format(oDataReaderFacturas_manual_ventas.Item("fecha_vence"), "dd/MM/yyyy")
                    End If

                    txtDescripcion.Text = oDataReaderFacturas_manual_ventas.Item("descripcion").ToString
                    ' Only the discount, ICLYGN and TH header amounts are read here, each
                    ' multiplied by the sign. Subtotal, IVA, internal taxes, other taxes and total
                    ' keep the zero set earlier and are not read from the header.
                    txtImporte_descuento.Text = Format((FACTOR_MULTIPLICADOR * CType(oDataReaderFacturas_manual_ventas.Item("importe_descuento"), Decimal)), "###,###,##0.00")
                    txtImporte_impuesto_iclygn.Text = Format((FACTOR_MULTIPLICADOR * CType(oDataReaderFacturas_manual_ventas.Item("IMPORTE_IMPUESTO_ICLYGN"), Decimal)), "###,###,##0.00")
                    txtImporte_impuesto_th.Text = Format((FACTOR_MULTIPLICADOR * CType(oDataReaderFacturas_manual_ventas.Item("IMPORTE_IMPUESTO_TH"), Decimal)), "###,###,##0.00")

                    ' A NULL in these header columns is stored as the type's MinValue. The
                    ' exception is NUMERO_UNIDAD_NEGOCIO, which uses 0; Byte.MinValue below is
                    ' also 0.
                    If oDataReaderFacturas_manual_ventas.Item("NUMERO_ALMACEN") IsNot DBNull.Value Then
                        NUMERO_ALMACEN = CType(oDataReaderFacturas_manual_ventas.Item("NUMERO_ALMACEN"), Int16)
                    Else
                        NUMERO_ALMACEN = Int16.MinValue
                    End If

                    If oDataReaderFacturas_manual_ventas.Item("NUMERO_UNIDAD_NEGOCIO") IsNot DBNull.Value Then
                        NUMERO_UNIDAD_NEGOCIO = CType(oDataReaderFacturas_manual_ventas.Item("NUMERO_UNIDAD_NEGOCIO"), Byte)
                    Else
                        NUMERO_UNIDAD_NEGOCIO = 0
                    End If

                    If oDataReaderFacturas_manual_ventas.Item("NUMERO_ESTABLECIMIENTO") IsNot DBNull.Value Then
                        NUMERO_ESTABLECIMIENTO = CType(oDataReaderFacturas_manual_ventas.Item("NUMERO_ESTABLECIMIENTO"), Int16)
                    Else
                        NUMERO_ESTABLECIMIENTO = Int16.MinValue
                    End If

                    If oDataReaderFacturas_manual_ventas.Item("NUMERO_CAJA") IsNot DBNull.Value Then
                        NUMERO_CAJA = CType(oDataReaderFacturas_manual_ventas.Item("NUMERO_CAJA"), Short)
                    Else
                        NUMERO_CAJA = Short.MinValue
                    End If

                    If oDataReaderFacturas_manual_ventas.Item("NUMERO_CIERRE_CAJA") IsNot DBNull.Value Then
                        NUMERO_CIERRE_CAJA = CType(oDataReaderFacturas_manual_ventas.Item("NUMERO_CIERRE_CAJA"), Int32)
                    Else
                        NUMERO_CIERRE_CAJA = Int32.MinValue
                    End If

                    ' The invoice reference columns NUMERO_LOCAL_FACTURA and REGISTRO_FACTURA are
                    ' kept in the fields with the _NC suffix.
                    If oDataReaderFacturas_manual_ventas.Item("NUMERO_LOCAL_FACTURA") IsNot DBNull.Value Then
                        NUMERO_LOCAL_FACTURA_NC = CType(oDataReaderFacturas_manual_ventas.Item("NUMERO_LOCAL_FACTURA"), Byte)
                    Else
                        NUMERO_LOCAL_FACTURA_NC = Byte.MinValue
                    End If

                    If oDataReaderFacturas_manual_ventas.Item("REGISTRO_FACTURA") IsNot DBNull.Value Then
                        REGISTRO_FACTURA_NC = CType(oDataReaderFacturas_manual_ventas.Item("REGISTRO_FACTURA"), Int32)
                    Else
                        REGISTRO_FACTURA_NC = Int32.MinValue
                    End If

                    txtNumero_vendedor.SelectedValue = oDataReaderFacturas_manual_ventas.Item("NUMERO_VENDEDOR")
                    txtTipo_moneda.Text = oDataReaderFacturas_manual_ventas.Item("TIPO_MONEDA").ToString
                    ' The currency sign is looked up from TIPO_MONEDA read as a Byte. The exchange
                    ' rate is shown with four decimals, for example 1 as "1.0000".
                    txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(CType(oDataReaderFacturas_manual_ventas.Item("TIPO_MONEDA"), Byte))
                    txtCotizacion_moneda.Text = Format(oDataReaderFacturas_manual_ventas.Item("COTIZACION_MONEDA"), "0.0000")
                    ' Unlike the displayed amounts, these two values are stored as read, without
                    ' the sign factor.
                    IMPORTE_OTROS_CREDITOS = CType(oDataReaderFacturas_manual_ventas.Item("IMPORTE_OTROS_CREDITOS"), Decimal)
                    REDONDEO_FISCAL = CType(oDataReaderFacturas_manual_ventas.Item("REDONDEO_FISCAL"), Decimal)

                    ' The reader must be closed before the next command on the same connection. A
                    ' SqlConnection allows only one open data reader at a time unless multiple
                    ' active result sets are enabled.
                    oDataReaderFacturas_manual_ventas.Close()

                End Using

                ' Items are filled into the dsVENTAS_FACTURAS item table, sign-corrected in place,
                ' and then copied into dtITEMS as display rows.
                Using da As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)

                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                    da.Fill(dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS)

                    For Each row As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows

                        ' Quantities and amounts are multiplied by the sign, for example a
                        ' quantity of -3 with a factor of -1 becomes 3. Unit price, percentages
                        ' and the per-item tax rates are left as stored.
                        row.CANTIDAD = row.CANTIDAD * FACTOR_MULTIPLICADOR
                        row.IMPORTE_BONIFICACION = row.IMPORTE_BONIFICACION * FACTOR_MULTIPLICADOR
                        row.IMPORTE_GRAVADO = row.IMPORTE_GRAVADO * FACTOR_MULTIPLICADOR
                        row.IMPORTE_EXENTO = row.IMPORTE_EXENTO * FACTOR_MULTIPLICADOR
                        row.IMPORTE_NO_GRAVADO = row.IMPORTE_NO_GRAVADO * FACTOR_MULTIPLICADOR
                        row.IMPORTE_IVA = row.IMPORTE_IVA * FACTOR_MULTIPLICADOR
                        row.IMPORTE_IMPUESTOS_INTERNOS = row.IMPORTE_IMPUESTOS_INTERNOS * FACTOR_MULTIPLICADOR
                        row.IMPORTE_TOTAL = row.IMPORTE_TOTAL * FACTOR_MULTIPLICADOR
                        row.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO = row.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO * FACTOR_MULTIPLICADOR
                        row.CANTIDAD_REMITIDO = row.CANTIDAD_REMITIDO * FACTOR_MULTIPLICADOR

                    Next

                    ' This second pass builds the dtITEMS rows. Quantity, net price and total are
                    ' stored as formatted text, while the other fields are copied as they are.
                    For Each rowVenta As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows

                        Dim rowEstaImpresion As DataSetMovimientos_ventas_facturas_manual_A.ITEMSRow = dtITEMS.NewITEMSRow

                        rowEstaImpresion.RENGLON = rowVenta.RENGLON
                        rowEstaImpresion.CODIGO = rowVenta.CODIGO
                        rowEstaImpresion.DESCRIPCION = rowVenta.DESCRIPCION
                        rowEstaImpresion.TIPO_UNIDAD_MEDIDA = rowVenta.TIPO_UNIDAD_MEDIDA
                        rowEstaImpresion.UNIDAD_MEDIDA = rowVenta.UNIDAD_MEDIDA
                        rowEstaImpresion.CANTIDAD = Format(rowVenta.CANTIDAD, FORMATO_CANTIDAD())
                        ' PRECIO_NETO is taken from the item's PRECIO column and formatted with
                        ' FORMATO_PRECIO.
                        rowEstaImpresion.PRECIO_NETO = Format(rowVenta.PRECIO, FORMATO_PRECIO())
                        rowEstaImpresion.PORCENTAJE_BONIFICACION = rowVenta.PORCENTAJE_BONIFICACION
                        rowEstaImpresion.IMPORTE_BONIFICACION = rowVenta.IMPORTE_BONIFICACION
                        rowEstaImpresion.TIPO_PORCENTAJE_IVA = rowVenta.TIPO_PORCENTAJE_IVA
                        rowEstaImpresion.PORCENTAJE_IVA = rowVenta.PORCENTAJE_IVA
                        rowEstaImpresion.PORCENTAJE_IMPUESTO_INTERNO = rowVenta.PORCENTAJE_IMPUESTO_INTERNO
                        rowEstaImpresion.IMPUESTO_INTERNO_FIJO = rowVenta.IMPUESTO_INTERNO_FIJO
                        rowEstaImpresion.IMPUESTO_ICLYGN = rowVenta.IMPUESTO_ICLYGN
                        rowEstaImpresion.IMPUESTO_TH = rowVenta.IMPUESTO_TH
                        rowEstaImpresion.IMPORTE_TOTAL = Format(rowVenta.IMPORTE_TOTAL, "###,###,##0.00")
                        rowEstaImpresion.CANTIDAD_REMITIDO = rowVenta.CANTIDAD_REMITIDO
                        rowEstaImpresion.NUMERO_LOTE = rowVenta.NUMERO_LOTE
                        rowEstaImpresion.TIPO_ITEM_STOCK = rowVenta.TIPO_ITEM_STOCK
                        rowEstaImpresion.CODIGO_LISTA_PRECIOS = rowVenta.CODIGO_LISTA_PRECIOS

                        ' RENGLON is copied unchanged, so the highest line number can be found
                        ' after loading.
                        dtITEMS.Rows.Add(rowEstaImpresion)

                    Next

                End Using

                ' The associated vouchers go into dsVENTAS_FACTURAS. Their row count is shown on
                ' the toolbar button after the connection closes.
                Using da As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                    Dim dtVENTAS_FACTURAS_COMPROBANTES_ASOCIADOS As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSDataTable = New DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSDataTable
                    da.Fill(dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS)
                End Using

                ' NoGravado tax rows are excluded by adding the enum's value to the SQL text. The
                ' three key values are passed as parameters.
                Using da As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND TIPO_IMPUESTO <> " & mTiposGeneral.TiposImpuestoFacturasVentasENUM.NoGravado, cn)

                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                    da.Fill(dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS)

                    ' Base and amount get the same sign correction as the items. BORRADO and
                    ' MODIFICADO are reset to False so every loaded tax row starts unmarked.
                    For Each rowVenta As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow In dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS
                        rowVenta.BASE_IMPONIBLE = rowVenta.BASE_IMPONIBLE * FACTOR_MULTIPLICADOR
                        rowVenta.IMPORTE = rowVenta.IMPORTE * FACTOR_MULTIPLICADOR
                        rowVenta.BORRADO = False
                        rowVenta.MODIFICADO = False
                    Next

                End Using


                ' The treasury entry is found from the invoice's local and register. The next four
                ' queries use this treasury register instead of PARAMETRO_REGISTRO, with the same
                ' REGISTRO_CUIT and NUMERO_LOCAL.
                Dim REGISTRO_ASIENTO_TESORERIA As Integer = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.FacturasVentas, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO)

                ' The join adds each payment method's description under the alias
                ' DESCRIPCION_TIPO_MEDIO_PAGO.
                Using da As New SqlClient.SqlDataAdapter("SELECT *, TIPOS_MEDIO_PAGO.DESCRIPCION AS DESCRIPCION_TIPO_MEDIO_PAGO FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN TIPOS_MEDIO_PAGO ON TIPOS_MEDIO_PAGO.TIPO = ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_ASIENTO_TESORERIA)
                    da.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES)
                End Using

                ' The third-party cheques of the treasury entry go into dsASIENTOS_TESORERIA.
                Using daCheques_terceros As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                    daCheques_terceros.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    daCheques_terceros.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    daCheques_terceros.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_ASIENTO_TESORERIA)
                    daCheques_terceros.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS)
                End Using

                ' The company's own cheques of the treasury entry go into the same dataset.
                Using daCheques_propios As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                    daCheques_propios.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    daCheques_propios.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    daCheques_propios.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_ASIENTO_TESORERIA)
                    daCheques_propios.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS)
                End Using

                Using cmRetencion_iva As New SqlClient.SqlCommand("SELECT * FROM ASIENTOS_TESORERIA_RETENCION_IVA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                    cmRetencion_iva.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    cmRetencion_iva.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    cmRetencion_iva.Parameters.AddWithValue("@REGISTRO", REGISTRO_ASIENTO_TESORERIA)
                    Dim oDataReaderRetencion_iva As SqlClient.SqlDataReader = cmRetencion_iva.ExecuteReader
                    ' Only the first IVA retention row is read. When there is none, RetencionIVA
                    ' keeps whatever values it already had.
                    If oDataReaderRetencion_iva.Read Then
                        RetencionIVA.fecha = CType(oDataReaderRetencion_iva.Item("FECHA"), Date)
                        RetencionIVA.codigo_regimen = CType(oDataReaderRetencion_iva.Item("codigo_regimen"), Int32)
                        RetencionIVA.numero_certificado = oDataReaderRetencion_iva.Item("numero_certificado").ToString
                        RetencionIVA.importe = CType(oDataReaderRetencion_iva.Item("importe"), Decimal)
                    End If
                    oDataReaderRetencion_iva.Close()
                End Using

                ' This adapter gets a connection string instead of cn. It therefore opens and
                ' closes its own connection during Fill.
                Using da As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_RETENCION_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_ASIENTO_TESORERIA)
                    da.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB)
                End Using

            Finally

                ' There is no Catch, so a database error still disposes the connection and then
                ' leaves Load with the exception.
                cn.Dispose()

            End Try

            ' A non-empty customer number checks the registered-customer option again after
            ' loading.
            If txtNumero_cliente.Text <> "" Then
                opCliente_registrado.Checked = True
            End If

            ' The button shows how many vouchers are associated, for example 3 rows gives "Asociar
            ' comprobantes (3)".
            If dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count > 0 Then
                AsociarComprobantesToolStripButton1.Text = "Asociar comprobantes (" & dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count.ToString.Trim & ")"
            End If

            Dim imayor As Short = -1
            For Each rowProductos As DataRow In dtITEMS.Rows
                If CType(rowProductos.Item("renglon"), Int16) > imayor Then
                    imayor = CType(rowProductos.Item("renglon"), Int16)
                End If
            Next
            renglon = imayor + 1
        Else
            ' For a new voucher of type 1001, both number boxes are shown as zeros: "00000" and
            ' "00000000".
            If CType(txtTipo_comprobante.SelectedValue, Int16) = 1001 Then
                txtNumero1.Text = Format(0, "00000")
                txtNumero2.Text = Format(0, "00000000")
            End If
            ' A new voucher starts numbering its lines at 0.
            renglon = 0
        End If

        ' TOTALIZA runs for both new and loaded vouchers, after all items and taxes are in place.
        TOTALIZA()
        ' With DialogResult set to None, clicking Cancel does not close a modal form by itself.
        ' Closing is left to the button's own handling.
        cmdCancelar.DialogResult = DialogResult.None

        ' The status bar shows the price list code passed to the form.
        txtCodigoListaPreciosToolStripStatusLabel6.Text = PARAMETRO_CODIGO_LISTA_PRECIOS.ToString

    End Sub

    ''' <summary>
    ''' Combo and number fields call KeyPressed in its default mode. The name field uses Texto and
    ''' the service dates use FechaConCalendario.
    ''' </summary>
    Private Sub txtCondicion_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_condicion_iva.KeyPress
        KeyPressed(e)
    End Sub

    ''' <summary>
    ''' Selecting everything on focus lets typing replace the current name instead of adding to it.
    ''' </summary>
    Private Sub txtNombre_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre.GotFocus
        txtNombre.SelectAll()
    End Sub

    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        KeyPressed(e, KeyPressedENUM.Texto)
    End Sub

    Private Sub txtNumero_documento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_documento.GotFocus
        txtNumero_documento.SelectAll()
    End Sub

    Private Sub txtNumero_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e)
    End Sub

    Private Sub txtTipo_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e)
    End Sub

    Private Sub txtCondicion_venta_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_condicion_venta.KeyPress
        KeyPressed(e)
    End Sub

    Private Sub txtConcepto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConcepto.KeyPress
        KeyPressed(e)
    End Sub

    ''' <summary>
    ''' Nothing changes while flag_new is True. Otherwise Productos disables the three dates, and
    ''' any other concept enables them.
    ''' </summary>
    Private Sub txtConcepto_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConcepto.SelectedIndexChanged

        If flag_new = False Then
            If DirectCast(txtConcepto.SelectedValue, TiposConceptoFacturaVentaENUM) = TiposConceptoFacturaVentaENUM.Productos Then
                txtFecha_desde.Enabled = False
                txtFecha_hasta.Enabled = False
                txtFecha_vencimiento_pago.Enabled = False
            Else
                txtFecha_desde.Enabled = True
                txtFecha_hasta.Enabled = True
                txtFecha_vencimiento_pago.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' The date boxes also select their whole text on focus so a new date overwrites the old one.
    ''' </summary>
    Private Sub txtFecha_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.GotFocus
        txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.GotFocus
        txtFecha_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_vencimiento_pago_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_vencimiento_pago.GotFocus
        txtFecha_vencimiento_pago.SelectAll()
    End Sub

    ''' <summary>
    ''' The start and end dates call KeyPressed in calendar date mode.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.FechaConCalendario)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.FechaConCalendario)
    End Sub


End Class
