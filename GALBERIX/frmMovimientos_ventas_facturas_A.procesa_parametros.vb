' Pre-fills the sales invoice form from an existing document named by parameters. The source can
' be an invoice being credited, a quote or an order. Each routine opens one connection and reads
' the header row with a data reader. It then fills the client fields, either through the
' registered-client lookup or straight from the header, and closes the reader before adapters load
' the detail tables over the same connection. The invoice and quote routines append grid lines
' numbered from the shared renglon counter and then call TOTALIZA. The order routine instead
' builds a separate imputation dataset and passes it to PROCESA_IMPUTACION_PEDIDO.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Codigo_Impuestos_Dinamico_GT

Partial Public Class frmMovimientos_ventas_facturas_A
    Inherits System.Windows.Forms.Form

#Region "Procesamiento de parámetro"

    ''' <summary>
    ''' Loads the invoice keyed by REGISTRO_CUIT, PARAMETRO_NUMERO_LOCAL_NC and
    ''' PARAMETRO_REGISTRO_FACTURA_NC into the form. It copies the client and sale condition,
    ''' records the invoice as an associated voucher, and copies each item twice: once into the grid
    ''' and once into a link table back to the invoice line. It then copies taxes other than type 4,
    ''' loads the invoice's delivery notes and recomputes totals.
    ''' </summary>
    Private Sub PROCESA_PARAMETRO_REGISTRO_FACTURA_NC(sender As Object, e As EventArgs)

        ' Sum of IMPORTE_TOTAL over the invoice items; it converts the invoice's absolute discount
        ' into the percentage shown in txtPorcentaje_descuento.
        Dim total As Decimal = 0

        ' Disabled before loading, so the client number taken from the invoice stays fixed in the
        ' form.
        txtNumero_cliente.Enabled = False

        ' A single connection serves the header reader and all three adapters that follow.
        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cnn.Open()

            Using cmd As New SqlCommand("SELECT * FROM VENTAS_FACTURAS " &
                                        "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cnn)

                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL_NC)
                cmd.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_FACTURA_NC)

                Dim dr As SqlDataReader

                dr = cmd.ExecuteReader

                ' Only the first matching row is read; its result is not checked before columns
                ' are accessed.
                dr.Read()

                ' A non-null client number means a registered client: the number goes into the box
                ' and the LostFocus handler is called directly, running the same processing as
                ' leaving the box after typing it.
                If dr("NUMERO_CLIENTE") IsNot DBNull.Value Then

                    opCliente_registrado.Checked = True
                    txtNumero_cliente.Text = dr("NUMERO_CLIENTE").ToString
                    txtNumero_cliente_LostFocus(sender, e)

                Else

                    ' Occasional client: name, document, IVA condition and address come from the
                    ' invoice row itself, and the price list comes from
                    ' PARAMETRO_CODIGO_LISTA_PRECIOS rather than from the row.
                    opCliente_eventual.Checked = True
                    txtNumero_cliente.Text = ""

                    txtNombre.Text = dr("NOMBRE").ToString

                    txtNumero_documento.Text = dr("NUMERO_DOCUMENTO").ToString
                    txtTipo_documento.SelectedValue = dr("TIPO_DOCUMENTO")

                    txtTipo_condicion_iva.SelectedValue = dr("condicion_iva")

                    txtCalle.Text = dr("calle").ToString
                    txtNumero_casa.Text = dr("numero_casa").ToString
                    txtPiso.Text = dr("piso").ToString
                    txtDpto.Text = dr("dpto").ToString
                    txtLocalidad.Text = dr("localidad").ToString
                    txtCodigo_provincia.SelectedValue = dr("codigo_provincia")

                    txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS

                End If

                ' Set after either branch, including after the LostFocus call, so the invoice's
                ' sale condition is the value left in the combo in both cases.
                txtTipo_condicion_venta.SelectedValue = dr("CONDICION_VENTA")

                ' Records the credited invoice as an associated voucher: its two number parts,
                ' voucher type, date and the CUIT resolved from REGISTRO_CUIT; the toolbar caption
                ' below counts these rows.
                Dim drCbtesAsoc As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.NewVENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow

                drCbtesAsoc.NUMERO1 = CInt(dr("NUMERO1"))
                drCbtesAsoc.NUMERO2 = CInt(dr("NUMERO2"))
                drCbtesAsoc.TIPO = CShort(dr("tipo_comprobante"))
                drCbtesAsoc.CUIT = oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
                drCbtesAsoc.FECHA = CDate(dr("FECHA"))

                dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Add(drCbtesAsoc)
                ' Read while the reader is still open, since its columns cannot be read after
                ' Close.
                Dim importe_descuento As Decimal = CDec(dr("IMPORTE_DESCUENTO"))
                ' Must close before the adapters run, because a SqlConnection allows only one open
                ' reader at a time unless multiple active result sets are enabled.
                dr.Close()

                Using da As New SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_ITEMS " &
                                               "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cnn)

                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL_NC)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_FACTURA_NC)

                    ' Reset right before the item loop so only the items accumulated below feed
                    ' the discount percentage.
                    total = 0

                    da.Fill(dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS)

                    ' Iterates the whole dataset table after Fill, so any rows it already held are
                    ' processed too.
                    For Each drFila As DataRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows

                        ' renglon is not declared here, so it keeps its value across calls; with
                        ' renglon at 3 and two invoice items, the new lines become 4 and 5.
                        renglon += CShort(1)

                        Dim drItem As DataSetMovimientos_ventas_facturas.ITEMSRow = dsMovimientos_ventas_factura.ITEMS.NewITEMSRow

                        With drItem

                            .RENGLON = renglon
                            .CODIGO = drFila("CODIGO").ToString
                            .DESCRIPCION = drFila("DESCRIPCION").ToString
                            .TIPO_UNIDAD_MEDIDA = CShort(drFila("TIPO_UNIDAD_MEDIDA"))
                            .UNIDAD_MEDIDA = drFila("UNIDAD_MEDIDA").ToString

                            .TIPO_PORCENTAJE_IVA = CByte(drFila("TIPO_PORCENTAJE_IVA"))
                            .PORCENTAJE_IVA = CDec(drFila("porcentaje_iva"))

                            .PORCENTAJE_IMPUESTO_INTERNO = CDec(drFila("PORCENTAJE_IMPUESTO_INTERNO"))
                            .IMPUESTO_INTERNO_FIJO = CDec(drFila("IMPUESTO_INTERNO_FIJO"))

                            .IMPUESTO_ICLYGN = CDec(drFila("IMPUESTO_ICLYGN"))
                            .IMPUESTO_TH = CDec(drFila("IMPUESTO_TH"))

                            ' Grid quantity and price are stored as text formatted with the
                            ' decimals configured in DECIMALES_CANTIDAD and DECIMALES_PRECIO; the
                            ' bonus percentage always uses two decimals with grouping, e.g. 1234.5
                            ' becomes 1,234.50 in a culture using those separators.
                            .CANTIDAD = Format(drFila("CANTIDAD"), mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                            .PRECIO_NETO = Format(drFila("PRECIO"), mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                            .PORCENTAJE_BONIFICACION = Format(drFila("PORCENTAJE_BONIFICACION"), "###,###,##0.00")
                            .IMPORTE_BONIFICACION_NETO = drFila("IMPORTE_BONIFICACION").ToString

                            ' Delivered quantity starts at zero for each copied line rather than
                            ' coming from the invoice.
                            .CANTIDAD_REMITIDO = 0

                            .NUMERO_LOTE = drFila("NUMERO_LOTE").ToString
                            .TIPO_ITEM_STOCK = drFila("TIPO_ITEM_STOCK").ToString

                            .CODIGO_LISTA_PRECIOS = CInt(drFila("CODIGO_LISTA_PRECIOS"))
                            .PRECIO_TABLA_ITEMS = CInt(drFila("PRECIO_TABLA_ITEMS"))

                            dsMovimientos_ventas_factura.ITEMS.Rows.Add(drItem)

                        End With

                        '.....................................................................................
                        'Proceso tabla de items para luego utilizar en datos de nota de credito  23-09-2011
                        Dim drItemsFacturas As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_FACTURASRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_FACTURAS.NewVENTAS_FACTURAS_FACTURASRow

                        ' Links the new line number to the invoice's local, register, original
                        ' line and quantity, so each credit note line can be traced back to the
                        ' invoice line it reverses.
                        drItemsFacturas.RENGLON = renglon
                        drItemsFacturas.NUMERO_LOCAL_FACTURA = CByte(drFila("NUMERO_LOCAL"))
                        drItemsFacturas.REGISTRO_FACTURA = CInt(drFila("REGISTRO"))
                        drItemsFacturas.RENGLON_FACTURA = CShort(drFila("renglon"))
                        drItemsFacturas.CANTIDAD = CDec(drFila("cantidad"))
                        dsVENTAS_FACTURAS.VENTAS_FACTURAS_FACTURAS.AddVENTAS_FACTURAS_FACTURASRow(drItemsFacturas)
                        '.....................................................................................

                        total += CDec(drFila("IMPORTE_TOTAL"))

                    Next

                End Using

                ' Discount as a percent of the items total: a discount of 50 over a total of 1000
                ' gives 5.00; with no items total stays 0 and the Decimal division raises
                ' DivideByZeroException.
                txtPorcentaje_descuento.Text = Format(importe_descuento / total * 100, "###,###,##0.00")

                Using daImpuestos As New SqlDataAdapter("SELECT * 
                                            FROM VENTAS_FACTURAS_IMPUESTOS 
                                            WHERE 
                                            REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                            NUMERO_LOCAL = @NUMERO_LOCAL AND 
                                            REGISTRO = @REGISTRO AND 
                                            TIPO_IMPUESTO <> 4", cnn)

                    daImpuestos.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    daImpuestos.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL_NC)
                    daImpuestos.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_FACTURA_NC)

                    'Saco las percepciones porque se cargan sobre otro objeto (en la ingresada al momento de facturar)
                    daImpuestos.Fill(dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS)

                    ' Each invoice tax row is copied field by field into the dataset owned by
                    ' oMovimientos_ventas_facturas_impuestos_calculo, not just left in
                    ' dsVENTAS_FACTURAS.
                    For Each drFacturaImpuesto As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS

                        Dim drImpuesto As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow = oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos.
                                VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow

                        With drImpuesto

                            ' Every copied tax row gets this fixed determination type, and
                            ' MODIFICADO and BORRADO start as False.
                            .TIPO_DETERMINACION = 5
                            .RENGLON = drFacturaImpuesto.RENGLON
                            .CODIGO = drFacturaImpuesto.CODIGO
                            .DESCRIPCION = drFacturaImpuesto.DESCRIPCION
                            .TIPO_IMPUESTO = drFacturaImpuesto.TIPO_IMPUESTO
                            .TIPO_JURISDICCION_IIBB = drFacturaImpuesto.TIPO_JURISDICCION_IIBB
                            .JURISDICCION_MUNICIPAL = drFacturaImpuesto.JURISDICCION_MUNICIPAL
                            .PORCENTAJE_IVA = drFacturaImpuesto.PORCENTAJE_IVA
                            .BASE_IMPONIBLE = drFacturaImpuesto.BASE_IMPONIBLE
                            .ALICUOTA = drFacturaImpuesto.ALICUOTA
                            .IMPORTE = drFacturaImpuesto.IMPORTE
                            .CODIGO_REGIMEN = drFacturaImpuesto.CODIGO_REGIMEN
                            .MODIFICADO = False
                            .BORRADO = False

                            oMovimientos_ventas_facturas_impuestos_calculo.dsMovimientos_ventas_facturas_impuestos.
                                    VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(drImpuesto)

                        End With

                    Next

                End Using

                ' Sets _excluir_calculo on every tax in oImpuestos before TOTALIZA runs below, so
                ' the flag is already in place when totals are computed.
                For Each cImp As ClassImpuesto In oImpuestos.ColeccionImpuestos

                    cImp._excluir_calculo = True

                Next

                ' Loads the invoice's delivery notes into VENTAS_FACTURAS_REMITOS; nothing in this
                ' routine copies them into the grid.
                Using daRemitos As New SqlDataAdapter("SELECT * 
                                            FROM VENTAS_FACTURAS_REMITOS 
                                            WHERE 
                                            REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                            NUMERO_LOCAL = @NUMERO_LOCAL AND 
                                            REGISTRO = @REGISTRO", cnn)

                    daRemitos.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    daRemitos.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL_NC)
                    daRemitos.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_FACTURA_NC)

                    daRemitos.Fill(dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS)

                End Using

            End Using

        End Using

        ' Caption shows the associated voucher count, e.g. Asociar comprobantes (1) when the table
        ' was empty before this call.
        AsociarComprobantesToolStripButton1.Text = "Asociar comprobantes (" & dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count.ToString.Trim & ")"

        ' Runs after the connection is disposed and every table is loaded, so totals see all
        ' copied items and taxes.
        TOTALIZA()

        MessageBox.Show("Se han incluído todos los ítems de la factura seleccionada.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' Sends a Tab keystroke so focus moves on to the next control after the message box
        ' closes.
        SendKeys.Send("{TAB}")

    End Sub

    ''' <summary>
    ''' Loads a quote into the form through the central database connection, always with
    ''' NUMERO_LOCAL 0. It takes the discount percentage straight from the quote, appends its items
    ''' in line order and fills its taxes into dsVENTAS_FACTURAS. After totals are recomputed, the
    ''' IVA condition combo decides which message is shown.
    ''' </summary>
    Private Sub PROCESA_PARAMETRO_REGISTRO_PRESUPUESTO(sender As Object, e As EventArgs)
        txtNumero_cliente.Enabled = False

        Using cnn As New SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)

            cnn.Open()

            Using cmd As New SqlCommand("SELECT * FROM VENTAS_PRESUPUESTOS " &
                                        "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cnn)

                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                ' Quotes are always looked up with local number 0, both here and in the items and
                ' taxes queries below.
                cmd.Parameters.AddWithValue("@NUMERO_LOCAL", 0)
                cmd.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_PRESUPUESTO)

                Dim dr As SqlDataReader

                dr = cmd.ExecuteReader

                dr.Read()

                ' Same client handling as the invoice routine: a registered client goes through
                ' the LostFocus lookup, and an occasional one is filled from the row with the
                ' parameter price list.
                If dr("NUMERO_CLIENTE") IsNot DBNull.Value Then

                    opCliente_registrado.Checked = True
                    txtNumero_cliente.Text = dr("NUMERO_CLIENTE").ToString
                    txtNumero_cliente_LostFocus(sender, e)

                Else

                    opCliente_eventual.Checked = True
                    txtNumero_cliente.Text = ""

                    txtNombre.Text = dr("NOMBRE").ToString
                    txtNumero_documento.Text = dr("numero_documento").ToString
                    txtTipo_documento.SelectedValue = dr("TIPO_DOCUMENTO")

                    txtTipo_condicion_iva.SelectedValue = dr("condicion_iva")

                    txtCalle.Text = dr("calle").ToString
                    txtNumero_casa.Text = dr("numero_casa").ToString
                    txtPiso.Text = dr("piso").ToString
                    txtDpto.Text = dr("dpto").ToString
                    txtLocalidad.Text = dr("localidad").ToString
                    txtCodigo_provincia.SelectedValue = dr("codigo_provincia")

                    txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS

                End If

                txtTipo_condicion_venta.SelectedValue = dr("CONDICION_VENTA")
                ' Unlike the invoice case, the quote stores a percentage, so it is formatted
                ' directly without dividing by an items total.
                txtPorcentaje_descuento.Text = Format(CDec(dr("PORCENTAJE_DESCUENTO")), "###,###,##0.00")
                ' Closed before the adapters reuse the connection, for the same single-open-reader
                ' reason as in the invoice routine.
                dr.Close()
                ' ORDER BY RENGLON makes the new grid line numbers follow the quote's own line
                ' order.
                Using da As New SqlDataAdapter("SELECT * FROM VENTAS_PRESUPUESTOS_ITEMS " &
                                               "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO " &
                                               "ORDER BY RENGLON", cnn)

                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", 0)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_PRESUPUESTO)


                    ' A local table is used, so the quote items are not kept in any dataset once
                    ' copied to the grid.
                    Dim dt As New DataTable

                    da.Fill(dt)

                    For Each drFila As DataRow In dt.Rows

                        ' Continues the shared line counter, so quote lines are numbered after any
                        ' lines the grid already has.
                        renglon += CShort(1)

                        Dim drItem As DataSetMovimientos_ventas_facturas.ITEMSRow = dsMovimientos_ventas_factura.ITEMS.NewITEMSRow

                        With drItem

                            .RENGLON = renglon
                            .CODIGO = drFila("codigo").ToString
                            .DESCRIPCION = drFila("descripcion").ToString
                            .TIPO_UNIDAD_MEDIDA = CShort(drFila("tipo_unidad_medida"))
                            .UNIDAD_MEDIDA = drFila("unidad_medida").ToString

                            .TIPO_PORCENTAJE_IVA = CByte(drFila("TIPO_PORCENTAJE_IVA"))
                            .PORCENTAJE_IVA = CDec(drFila("porcentaje_iva"))

                            .PORCENTAJE_IMPUESTO_INTERNO = CDec(drFila("PORCENTAJE_IMPUESTO_INTERNO"))
                            .IMPUESTO_INTERNO_FIJO = CDec(drFila("IMPUESTO_INTERNO_FIJO"))

                            .IMPUESTO_ICLYGN = CDec(drFila("IMPUESTO_ICLYGN"))
                            .IMPUESTO_TH = CDec(drFila("IMPUESTO_TH"))

                            .CANTIDAD = Format(drFila("cantidad"), mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                            .PRECIO_NETO = Format(drFila("precio"), mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                            .PORCENTAJE_BONIFICACION = Format(drFila("PORCENTAJE_BONIFICACION"), "###,###,##0.00")
                            .IMPORTE_BONIFICACION_NETO = drFila("IMPORTE_BONIFICACION").ToString

                            ' Delivered quantity starts at zero for each copied line, as in the
                            ' invoice routine.
                            .CANTIDAD_REMITIDO = 0

                            ' Lot number is always left empty for lines copied from a quote.
                            .NUMERO_LOTE = ""
                            .TIPO_ITEM_STOCK = drFila("TIPO_ITEM_STOCK").ToString

                            .CODIGO_LISTA_PRECIOS = CInt(drFila("CODIGO_LISTA_PRECIOS"))
                            .PRECIO_TABLA_ITEMS = CInt(drFila("PRECIO_TABLA_ITEMS"))

                            dsMovimientos_ventas_factura.ITEMS.AddITEMSRow(drItem)

                        End With

                    Next

                End Using

                Using da As New SqlDataAdapter("SELECT * FROM VENTAS_PRESUPUESTOS_IMPUESTOS " &
                                               "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cnn)

                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", 0)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_PRESUPUESTO)


                    ' Quote taxes are filled with no tax-type filter into dsVENTAS_FACTURAS and,
                    ' unlike the invoice routine, are not copied into the calculation object's
                    ' dataset.
                    da.Fill(dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS)

                End Using

            End Using

        End Using

        TOTALIZA()

        ' Focus goes to the grid before the message is shown.
        dg.Focus()

        ' When the IVA combo has no selected value, for example because the assigned value is not
        ' among its items, an error is shown instead of the confirmation; the items stay loaded
        ' either way.
        If txtTipo_condicion_iva.SelectedValue Is Nothing Then

            oMessageBox.MostrarError("Condicion en IVA del cliente no es Inscripto en IVA.", "MOVIMIENTOS > VENTAS > FACTURAS > Factura de presupuesto", "", Nothing)

        Else

            MessageBox.Show("Se han incluído todos los ítems de la factura seleccionada.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Loads an order's items as imputation rows rather than grid lines and hands them to
    ''' PROCESA_IMPUTACION_PEDIDO. The order is matched on REGISTRO_CUIT and register only, with no
    ''' local number filter.
    ''' </summary>
    Private Sub PROCESA_PARAMETRO_REGISTRO_PEDIDO(sender As Object, e As EventArgs)

        txtNumero_cliente.Enabled = False

        ' Local dataset that collects the imputation rows; it lives only for this call and is
        ' passed on at the end.
        Dim _ds As New DataSetMovimientos_ventas_facturas_imputar_pedidos

        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cnn.Open()

            Using cmd As New SqlCommand("SELECT * FROM VENTAS_PEDIDOS " &
                               "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cnn)

                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_PEDIDO)

                Dim dr As SqlDataReader

                dr = cmd.ExecuteReader

                dr.Read()

                ' Same client handling as the other routines: a registered client goes through the
                ' LostFocus lookup, and an occasional one is filled from the order row.
                If dr("NUMERO_CLIENTE") IsNot DBNull.Value Then

                    opCliente_registrado.Checked = True
                    txtNumero_cliente.Text = dr("NUMERO_CLIENTE").ToString
                    txtNumero_cliente_LostFocus(sender, e)

                Else

                    opCliente_eventual.Checked = True
                    txtNumero_cliente.Text = ""

                    txtNombre.Text = dr("NOMBRE").ToString
                    txtNumero_documento.Text = dr("numero_documento").ToString
                    txtTipo_documento.SelectedValue = dr("TIPO_DOCUMENTO")

                    txtTipo_condicion_iva.SelectedValue = dr("condicion_iva")

                    txtCalle.Text = dr("calle").ToString
                    txtNumero_casa.Text = dr("numero_casa").ToString
                    txtPiso.Text = dr("piso").ToString
                    txtDpto.Text = dr("dpto").ToString
                    txtLocalidad.Text = dr("localidad").ToString
                    txtCodigo_provincia.SelectedValue = dr("codigo_provincia")

                    txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS

                End If

                txtTipo_condicion_venta.SelectedValue = dr("CONDICION_VENTA")
                ' The order's discount is already a percentage and is shown with two decimals.
                txtPorcentaje_descuento.Text = Format(CDec(dr("PORCENTAJE_DESCUENTO")), "###,###,##0.00")
                ' Must close before the items adapter runs on the same connection.
                dr.Close()

                Using da As New SqlDataAdapter("SELECT * FROM VENTAS_PEDIDOS_ITEMS " &
                                               "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cnn)

                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_PEDIDO)

                    Dim dt As New DataTable

                    da.Fill(dt)

                    For Each drFila As DataRow In dt.Rows

                        Dim drImputacion As DataSetMovimientos_ventas_facturas_imputar_pedidos.IMPUTACIONES_PEDIDOSRow = _ds.IMPUTACIONES_PEDIDOS.NewIMPUTACIONES_PEDIDOSRow

                        With drImputacion

                            ' Local number is fixed at 0, and the register comes from the
                            ' parameter rather than from the item row.
                            .NUMERO_LOCAL_PEDIDO = 0
                            .REGISTRO_PEDIDO = PARAMETRO_REGISTRO_PEDIDO
                            .RENGLON_PEDIDO = CShort(drFila("RENGLON"))
                            .CODIGO = drFila("CODIGO").ToString
                            .DESCRIPCION = drFila("DESCRIPCION").ToString
                            .TIPO_UNIDAD_MEDIDA = CShort(drFila("TIPO_UNIDAD_MEDIDA"))
                            .UNIDAD_MEDIDA = drFila("UNIDAD_MEDIDA").ToString
                            ' Quantity stays numeric here, unlike the formatted strings stored in
                            ' the grid rows.
                            .CANTIDAD = CDec(drFila("CANTIDAD"))
                            .TIPO_ITEM_STOCK = drFila("TIPO_ITEM_STOCK").ToString

                            _ds.IMPUTACIONES_PEDIDOS.AddIMPUTACIONES_PEDIDOSRow(drImputacion)

                        End With

                    Next

                End Using

            End Using

        End Using

        ' Fallback for the price list: if the combo is still empty after the client load and the
        ' parameter is not Int32.MinValue, the parameter's list is applied.
        If txtCodigo_lista_precios.SelectedValue Is Nothing AndAlso PARAMETRO_CODIGO_LISTA_PRECIOS <> Int32.MinValue Then

            txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS

        End If

        ' Called after the connection is disposed, with every order line already collected in _ds.
        PROCESA_IMPUTACION_PEDIDO(_ds)

    End Sub

#End Region

End Class
