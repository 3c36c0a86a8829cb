' Builds draft sales invoices from the items and pedido rows held in a
' DataSetGenerarFacturasBorrador. Each public method reads the client's row from TABLA_CLIENTES
' and copies every item into a new DataSetVENTAS_FACTURAS, computing per-line bonificación, net
' amounts, IVA and explicit internal taxes from catalog lookups keyed by the item code. It then
' totals the lines and hands the header values and the filled dataset to
' oBORRADOR_VENTAS_FACTURAS.INSERT. The A, B and 1001 variants also call
' TOTALIZA_VENTAS_FACTURAS_IMPUESTOS, which compiles the dynamic tax table, works out which
' point-of-sale taxes apply to the client and appends their rows to VENTAS_FACTURAS_IMPUESTOS. The
' variants differ in whether the item price is treated as net with taxes added on top (A) or as
' already carrying the taxes (B and 1001), while C records no taxes at all.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.oTABLA_CLIENTES
Imports Fenix_Datos_GT.oBORRADOR_VENTAS_FACTURAS
Imports Fenix_Datos_GT.oTABLA_ITEMS_VENTA
Imports Fenix_Datos_GT.DataSetVENTAS_FACTURAS
Imports Fenix_Datos_GT.oTIPOS_IMPUESTO
Imports Fenix_Datos_GT.oTIPOS_PORCENTAJE_IVA
Imports Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos
Imports Fenix_Mensajes_Pantalla.oMessageBox

''' <summary>
''' Holds only Shared functions and no fields, so nothing carries over between calls; each draft is
''' built in a local DataSetVENTAS_FACTURAS that is discarded once INSERT has received it.
''' </summary>
Public Class oGenerarFacturasBorrador

#Region "MÉTODOS PUBLICOS"
    ''' <summary>
    ''' Treats the item price as net. Bonificación, IVA and internal taxes are computed per line on
    ''' that price and added on top, so the draft total is the line totals plus every tax total. It
    ''' returns False without calling INSERT if the tax totalization fails or if the debit total
    ''' exceeds the credit total by more than 1. Otherwise it returns True once INSERT has been
    ''' called.
    ''' </summary>
    Public Shared Function GenerarBorradorVentasFacturasA(punto_venta As Integer, fecha As Date, numero_cliente As Integer, tipo_concepto_fe As TiposConceptoFacturaVentaENUM, fecha_desde As Date, fecha_hasta As Date, fecha_vence As Date, descripcion As String, numero_vendedor As Integer, tipo_control_entrega As TiposControlEntregaFacturaVentaENUM, tipo_actualizacion_stock As TiposActualizacionStockENUM, tipo_actividad As TiposActividadENUM, numero_unidad_negocio As Byte, numero_establecimiento As Short, dsGenerarFacturasBorrador As DataSetGenerarFacturasBorrador) As Boolean

        'BUSCA DATOS DEL COMPROBANTES
        Dim cliente_nombre As String
        Dim cliente_tipo_documento As Short
        Dim cliente_numero_documento As String
        Dim cliente_condicion_iva As TiposCondicionIVAClientesENUM
        Dim cliente_calle As String
        Dim cliente_numero_casa As String
        Dim cliente_piso As String
        Dim cliente_dpto As String
        Dim cliente_localidad As String
        Dim cliente_cp As String
        Dim cliente_codigo_provincia As Short
        Dim cliente_numero_cbu As String

        'TOTALIZADORES DE LA FACTURA DE VENTA...
        Dim importe_redondeo_contable As Decimal = Decimal.Zero
        ' importe_debe is the rounded invoice total and importe_haber is the sum of the rounded
        ' net and tax totals. Their difference is the accounting rounding that is checked and then
        ' stored with the draft.
        Dim importe_debe As Decimal = Decimal.Zero
        Dim importe_haber As Decimal = Decimal.Zero

        ' This is a local set to zero and not reassigned in this method, so every
        ' IMPORTE_DESCUENTO derived from it, and the discount argument passed to INSERT, comes to
        ' zero here. A nonzero value would flow through each line's discount, net and IVA.
        Dim TOTALDESCUENTOS As Decimal = Decimal.Zero
        Dim t_importe_descuentos As Decimal = Decimal.Zero
        Dim t_capi_neto_gravado As Decimal = Decimal.Zero
        Dim t_capi_neto_exento As Decimal = Decimal.Zero
        Dim t_capi_neto_no_gravado As Decimal = Decimal.Zero
        Dim t_imp_iva As Decimal = Decimal.Zero
        Dim t_imp_iii As Decimal = Decimal.Zero
        Dim t_imp_liquidos_internos_ICLYGN As Decimal = Decimal.Zero
        Dim t_impuesto_saludable_TH_Ley27595 As Decimal = Decimal.Zero
        Dim t_imp_por_imp_nac As Decimal = Decimal.Zero
        Dim t_imp_por_imp_mun As Decimal = Decimal.Zero
        Dim t_imp_imp_mun As Decimal = Decimal.Zero
        Dim t_imp_otros_impuestos As Decimal = Decimal.Zero
        Dim t_imp_otros_tributos As Decimal = Decimal.Zero
        Dim total_comprobante As Decimal = Decimal.Zero

        Dim total_general As Decimal = Decimal.Zero

        ' Receives the item rows, the tax rows and the imported pedido rows. The whole dataset is
        ' then passed to INSERT as the draft's detail.
        Dim dsVENTAS_FACTURAS As New DataSetVENTAS_FACTURAS

        'VARIABLES PARA EMISION FACTURAS VENTA
        Dim total_factura_control_redondeo_contable As Decimal

        'RECUPERA LOS DATOS DEL CLIENTE
        Using cnSQlServer As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnSQlServer.Open()

            ' The client is looked up by the global REGISTRO_CUIT together with the client number,
            ' so the same number under another CUIT is never read. SELECT * is read by column name
            ' below, so renamed columns would fail at run time.
            Using cmd As New SqlCommand("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cnSQlServer)

                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", numero_cliente)

                Dim dr As SqlDataReader
                dr = cmd.ExecuteReader
                ' The return value of Read is not tested. The client must therefore exist: with no
                ' matching row, the first column access below throws and the method ends with an
                ' exception instead of returning False.
                dr.Read()

                cliente_nombre = dr("NOMBRE").ToString
                cliente_tipo_documento = CShort(dr("TIPO_DOCUMENTO"))
                cliente_numero_documento = dr("NUMERO_DOCUMENTO").ToString()
                cliente_condicion_iva = CByte(dr("CONDICION_IVA"))
                cliente_calle = dr("CALLE").ToString
                cliente_numero_casa = dr("NUMERO_CASA").ToString
                cliente_piso = dr("PISO").ToString
                cliente_dpto = dr("DPTO").ToString
                cliente_localidad = dr("LOCALIDAD").ToString
                cliente_cp = dr("CP").ToString
                If dr("CODIGO_PROVINCIA") IsNot DBNull.Value Then
                    cliente_codigo_provincia = CType(dr("CODIGO_PROVINCIA"), Short)
                Else
                    ' Short.MinValue stands for a province that is not set and is passed through
                    ' to INSERT unchanged, so code reading the draft must treat that value as
                    ' empty.
                    cliente_codigo_provincia = Short.MinValue
                End If
                cliente_numero_cbu = dr("NUMERO_CBU").ToString()

                dr.Close()

            End Using

            'TRASPASA LOS RENGLONES SELECCIONADOS...
            For i As Integer = 0 To dsGenerarFacturasBorrador.ITEMS.Count - 1

                ' Source and destination rows are paired by position. Each new row is filled
                ' completely and only then added to the table, so the totals loop further down
                ' sees fully computed lines.
                Dim rowOrigen As DataSetGenerarFacturasBorrador.ITEMSRow = dsGenerarFacturasBorrador.ITEMS(i)
                Dim rowDestino As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.NewVENTAS_FACTURAS_ITEMSRow

                Dim tipo_porc_iva As TiposPorcentajeIvaENUM

                ' The IVA type decides both the rate stored on the line and, in the Select Case
                ' below, which of gravado, exento or no gravado receives the line's net amount.
                tipo_porc_iva = SELECT_TIPO_PORCENTAJE_IVA(rowOrigen("codigo").ToString)

                ' Line numbers start at 1 and follow the order of the source ITEMS table, not any
                ' order of item codes.
                rowDestino.RENGLON = i + 1
                rowDestino.CODIGO = rowOrigen.CODIGO
                rowDestino.DESCRIPCION = rowOrigen.DESCRIPCION
                rowDestino.TIPO_UNIDAD_MEDIDA = SELECT_TIPO_UNIDAD_MEDIDA(rowDestino.CODIGO)
                rowDestino.UNIDAD_MEDIDA = SELECT_UNIDAD_MEDIDA(rowDestino.CODIGO)
                rowDestino.CANTIDAD = rowOrigen.CANTIDAD
                rowDestino.PRECIO = rowOrigen.PRECIO
                ' In this variant the net price, the invoice price and the catalog price are all
                ' the source price, because taxes are added on top rather than taken out of the
                ' price.
                rowDestino.PRECIO_NETO = rowOrigen.PRECIO
                rowDestino.PRECIO_TABLA_ITEMS = rowOrigen.PRECIO
                rowDestino.PORCENTAJE_BONIFICACION = rowOrigen.PORCENTAJE_BONIFICACION
                ' Bonificación is a percentage of the extended price. For example, PRECIO 100,
                ' CANTIDAD 3 and 10 percent give 100 × 3 × 10 / 100 = 30.00.
                rowDestino.IMPORTE_BONIFICACION = Redondeo(rowDestino.PRECIO * rowDestino.CANTIDAD * rowDestino.PORCENTAJE_BONIFICACION / 100, 2)
                rowDestino.TIPO_PORCENTAJE_IVA = CByte(tipo_porc_iva)
                ' The rate is looked up again from the same item code used for tipo_porc_iva, so
                ' TIPO_PORCENTAJE_IVA and PORCENTAJE_IVA describe the same catalog entry.
                rowDestino.PORCENTAJE_IVA = SELECT_PORCENTAJE(SELECT_TIPO_PORCENTAJE_IVA(rowDestino.CODIGO))
                rowDestino.PORCENTAJE_IMPUESTO_INTERNO = SELECT_PORCENTAJE_IMPUESTO_INTERNO(rowOrigen.CODIGO)
                rowDestino.IMPUESTO_INTERNO_FIJO = SELECT_IMPUESTO_INTERNO_FIJO(rowOrigen.CODIGO)
                rowDestino.IMPUESTO_ICLYGN = SELECT_IMPUESTO_ICLYGN(rowOrigen.CODIGO)
                rowDestino.IMPUESTO_TH = SELECT_IMPUESTO_TH(rowOrigen.CODIGO)
                ' ICLYGN and TH are fixed amounts per unit, so the line amount is quantity times
                ' the unit amount. With CANTIDAD 3 and a unit amount of 2.50 the line carries
                ' 7.50. These amounts are not part of IMPORTE_TOTAL here; they reach the invoice
                ' through their own totals.
                rowDestino.IMPORTE_IMPUESTO_ICLYGN = rowDestino.CANTIDAD * rowDestino.IMPUESTO_ICLYGN
                rowDestino.IMPORTE_IMPUESTO_TH = rowDestino.CANTIDAD * rowDestino.IMPUESTO_TH
                ' The unrounded extended price less bonificación is kept in this variable so that
                ' the discount and the IVA are computed from the exact value rather than from the
                ' rounded IMPORTE_TOTAL. Continuing the example, 100 × 3 − 30 = 270.
                total_factura_control_redondeo_contable = (rowDestino.PRECIO * rowDestino.CANTIDAD - rowDestino.IMPORTE_BONIFICACION)
                rowDestino.IMPORTE_TOTAL = Redondeo(total_factura_control_redondeo_contable, 2)
                ' The discount is a percentage of the line amount after bonificación. With
                ' TOTALDESCUENTOS at zero it is 0.00; at 10 percent the 270 line would give 27.00.
                rowDestino.IMPORTE_DESCUENTO = Redondeo(total_factura_control_redondeo_contable * TOTALDESCUENTOS / 100, 2)

                ' IVA is left unrounded per line and rounded only once on the invoice total, which
                ' keeps per-line rounding from adding up. At 21 percent the 270 line gives (270 −
                ' 0) × 21 / 100 = 56.70.
                rowDestino.IMPORTE_IVA = (total_factura_control_redondeo_contable - rowDestino.IMPORTE_DESCUENTO) * rowDestino.PORCENTAJE_IVA / 100

                ' The line's own bonificación and discount are passed in so that the internal tax
                ' is worked out on the same reduced base as the other line amounts.
                rowDestino.IMPORTE_IMPUESTOS_INTERNOS = CalculaImporteImpuestosInternos(rowDestino.CANTIDAD, rowDestino.PRECIO_NETO, rowDestino.IMPORTE_BONIFICACION, rowDestino.IMPORTE_DESCUENTO, rowDestino.PORCENTAJE_IMPUESTO_INTERNO, rowDestino.IMPUESTO_INTERNO_FIJO)

                ' Each taxed rate puts the line's net after discount into IMPORTE_GRAVADO, and
                ' exento or no gravado lines put it into their own column. Exactly one of the
                ' three carries the amount, so their sum equals IMPORTE_TOTAL minus
                ' IMPORTE_DESCUENTO for the listed types.
                Select Case tipo_porc_iva
                    Case TiposPorcentajeIvaENUM.PORC_IVA_10_5, TiposPorcentajeIvaENUM.PORC_IVA_21, TiposPorcentajeIvaENUM.PORC_IVA_27, TiposPorcentajeIvaENUM.PORC_IVA_5
                        rowDestino.IMPORTE_GRAVADO = rowDestino.IMPORTE_TOTAL - rowDestino.IMPORTE_DESCUENTO
                        rowDestino.IMPORTE_EXENTO = 0
                        rowDestino.IMPORTE_NO_GRAVADO = 0
                    Case TiposPorcentajeIvaENUM.PORC_IVA_EXENTO
                        rowDestino.IMPORTE_GRAVADO = 0
                        rowDestino.IMPORTE_EXENTO = rowDestino.IMPORTE_TOTAL - rowDestino.IMPORTE_DESCUENTO
                        rowDestino.IMPORTE_NO_GRAVADO = 0
                    Case TiposPorcentajeIvaENUM.PORC_IVA_NO_GRAVADO
                        rowDestino.IMPORTE_GRAVADO = 0
                        rowDestino.IMPORTE_EXENTO = 0
                        rowDestino.IMPORTE_NO_GRAVADO = rowDestino.IMPORTE_TOTAL - rowDestino.IMPORTE_DESCUENTO
                End Select

                rowDestino.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO = 0
                rowDestino.CANTIDAD_REMITIDO = 0
                rowDestino.CANTIDAD_ANULADO = 0
                ' The activity code depends on both the item and the tipo_actividad chosen by the
                ' caller, so the same item can carry different codes in different drafts.
                rowDestino.CODIGO_ACTIVIDAD = SELECT_CODIGO_ACTIVIDAD(rowDestino.CODIGO, tipo_actividad)
                rowDestino.PRECIO_COMPRA = SELECT_PRECIO_COMPRA(rowDestino.CODIGO)

                '22/03/2023 FECHA DEL ULTIMO CAMBIO DE COSTO DEL ITEM...
                Dim fecha_cambio_costo As Date = SELECT_FECHA_COSTO(rowDestino.CODIGO)

                ' SELECT_FECHA_COSTO's result is compared with the default Date value (Nothing),
                ' which marks an item with no recorded cost-change date.
                If fecha_cambio_costo <> Nothing Then
                    rowDestino.FECHA_PRECIO_COMPRA = fecha_cambio_costo
                Else
                    rowDestino.FECHA_PRECIO_COMPRA = Nothing
                End If

                rowDestino.BULTO = SELECT_BULTO(rowDestino.CODIGO)
                rowDestino.NUMERO_LOTE = String.Empty
                rowDestino.TIPO_ITEM_STOCK = String.Empty
                rowDestino.CODIGO_LISTA_PRECIOS = 0
                ' Adding the row here, inside the loop, is what makes it visible to
                ' TOTALIZA_VENTAS_FACTURAS_IMPUESTOS, which receives this items table as its
                ' input.
                dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.AddVENTAS_FACTURAS_ITEMSRow(rowDestino)

            Next

        End Using

        'AHORA BUSCA LOS IMPUESTOS, PERCEPCIONES, RETENCIONES QUE TIENE RESGISTRADOS EL PUNTO DE VENTA QUE EMITE EL COMPROBANTE
        'EN FUNCION DE LA CONDICION DE IVA DEL CLIENTE...
        If TOTALIZA_VENTAS_FACTURAS_IMPUESTOS(numero_cliente, oTABLA_CLIENTES.SELECT_CONDICION_IVA(numero_cliente), punto_venta, dsVENTAS_FACTURAS) = False Then
            ' A tax totalization failure ends the method before the totals are computed and before
            ' INSERT, so no draft is stored. Tax rows already added to the local dataset are
            ' simply discarded.
            Return False
        End If

        'ACA TOTALIZA LOS RENGLONES DEL COMPROBANTE PARA LUEGO PODER GENERAR
        'EL DETALLE DE LOS IMPUESTOS
        For Each rowItems As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows

            'PARA EL ITEM EN CURSO...
            t_importe_descuentos += rowItems.IMPORTE_DESCUENTO

            'TOTALIZA IMPORTES DE NETOS GRAVADOS
            t_capi_neto_gravado += rowItems.IMPORTE_GRAVADO
            ' The totals add up the unrounded per-line amounts; rounding to two places happens
            ' afterwards on each total, not on every line.
            t_capi_neto_exento += rowItems.IMPORTE_EXENTO
            t_capi_neto_no_gravado += rowItems.IMPORTE_NO_GRAVADO

            'TOTALIZA IMPORTES DE IMPUESTOS EXPLICITOS...
            t_imp_iva += rowItems.IMPORTE_IVA
            ' IMPORTE_IMPUESTOS_INTERNOS, ICLYGN and TH are summed separately here and then merged
            ' into a single tax row below.
            t_imp_iii += rowItems.IMPORTE_IMPUESTOS_INTERNOS
            t_imp_liquidos_internos_ICLYGN += rowItems.IMPORTE_IMPUESTO_ICLYGN
            t_impuesto_saludable_TH_Ley27595 += rowItems.IMPORTE_IMPUESTO_TH

            'TOTAL COMPROBANTE...
            total_comprobante += rowItems.IMPORTE_TOTAL
        Next

        ' The merged internal-tax row is written only when at least one of the three sums is
        ' nonzero, so a draft with no internal taxes gets no such row.
        If t_imp_iii + t_imp_liquidos_internos_ICLYGN + t_impuesto_saludable_TH_Ley27595 <> Decimal.Zero Then

            Dim rowDestino As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow
            rowDestino = dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow
            ' Because TOTALIZA_VENTAS_FACTURAS_IMPUESTOS has already run, this row is numbered
            ' after the point-of-sale tax rows. With two such rows it gets RENGLON 3.
            rowDestino.RENGLON = dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.Rows.Count + 1
            rowDestino.TIPO_DETERMINACION = CByte(TiposTipoDeterminacionImpuestosENUM.IMPORTE_FIJO)
            rowDestino("CODIGO") = DBNull.Value
            rowDestino.DESCRIPCION = CONST_DESCRIPCION_IMPUESTOS_INTERNOS
            ' In this variant the tax type stored on the row is the one returned by
            ' SELECT_TIPO_TRIBUTO_AFIP for the internal-tax type, not the enum value itself as in
            ' B and 1001.
            rowDestino.TIPO_IMPUESTO = CByte(SELECT_TIPO_TRIBUTO_AFIP(TiposImpuestosENUM.IMPUESTOS_INTERNOS))
            rowDestino("TIPO_JURISDICCION_IIBB") = DBNull.Value
            rowDestino.JURISDICCION_MUNICIPAL = String.Empty
            rowDestino("PORCENTAJE_IVA") = DBNull.Value
            rowDestino.BASE_IMPONIBLE = 0
            rowDestino.ALICUOTA = 0
            ' The three sums are added before rounding. With two-place rounding, 0.004 + 0.004
            ' gives 0.008 and then 0.01, whereas rounding each one first, as B does, would give
            ' 0.00.
            rowDestino.IMPORTE = Redondeo(t_imp_iii + t_imp_liquidos_internos_ICLYGN + t_impuesto_saludable_TH_Ley27595, 2)
            rowDestino.CODIGO_REGIMEN = String.Empty
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(rowDestino)

        End If

        ' IVA is rounded here, once, from the unrounded line amounts, and this rounded value is
        ' what both totals and INSERT use.
        t_imp_iva = Redondeo(t_imp_iva, 2)

        'TOTALIZA LOS IMPUESTOS, PERCEPCIONES Y RETENCIONES DEL COMPROBANTE...
        t_imp_por_imp_nac = Decimal.Zero
        t_imp_por_imp_mun = Decimal.Zero
        t_imp_imp_mun = Decimal.Zero
        t_imp_otros_impuestos = Decimal.Zero

        ' The tax rows from TOTALIZA and the merged internal-tax row are sorted into four totals
        ' by their TIPO_IMPUESTO. A row whose type is none of the four listed cases adds to no
        ' total here.
        For Each rowImpuestos As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS
            Select Case CType(rowImpuestos.TIPO_IMPUESTO, TiposImpuestosENUM)
                Case TiposImpuestosENUM.IMPUESTOS_PERCEP_RETEN
                    t_imp_por_imp_nac += rowImpuestos.IMPORTE
                Case TiposImpuestosENUM.IMPUESTOS_PERCEP_IIBB
                    t_imp_por_imp_mun += rowImpuestos.IMPORTE
                Case TiposImpuestosENUM.IMPUESTOS_MUNICIPALES
                    t_imp_imp_mun += rowImpuestos.IMPORTE
                Case TiposImpuestosENUM.IMPUESTOS_OTROS
                    t_imp_otros_impuestos += rowImpuestos.IMPORTE
            End Select
        Next

        ' Each term is rounded before it is added, so the total is the sum of rounded totals. In
        ' the running example, 270.00 − 0.00 + 56.70 and zero for everything else gives 326.70.
        total_general = Redondeo(total_comprobante, 2) - Redondeo(t_importe_descuentos, 2) + Redondeo(t_imp_iva, 2) + Redondeo(t_imp_iii, 2) + Redondeo(t_imp_liquidos_internos_ICLYGN, 2) + Redondeo(t_impuesto_saludable_TH_Ley27595, 2) + Redondeo(t_imp_por_imp_nac, 2) + Redondeo(t_imp_por_imp_mun, 2) + Redondeo(t_imp_imp_mun, 2) + Redondeo(t_imp_otros_impuestos, 2)

        'PARA CONTROLAR EL REDONDEO CONTABLE...
        importe_debe = Redondeo(total_general, 2)
        ' The credit side uses the net totals instead of IMPORTE_TOTAL minus discounts. For the
        ' example, 270.00 gravado + 56.70 IVA = 326.70, so the difference is 0.00.
        importe_haber = Redondeo(t_capi_neto_gravado, 2) + Redondeo(t_capi_neto_exento, 2) + Redondeo(t_capi_neto_no_gravado, 2) + Redondeo(t_imp_iva, 2) + Redondeo(t_imp_iii, 2) + Redondeo(t_imp_liquidos_internos_ICLYGN, 2) + Redondeo(t_impuesto_saludable_TH_Ley27595, 2) + Redondeo(t_imp_por_imp_nac, 2) + Redondeo(t_imp_por_imp_mun, 2) + Redondeo(t_imp_imp_mun, 2) + Redondeo(t_imp_otros_impuestos, 2)
        ' A positive value means the rounded invoice total is above the sum of its rounded parts.
        importe_redondeo_contable = importe_debe - importe_haber

        Const CONST_MAXIMO_ERROR_REDONDEO As Decimal = 1

        Dim mens As String

        ' Only a difference above 1 in the positive direction stops the draft. A smaller
        ' difference, or any negative one, passes and is sent to INSERT as
        ' importe_redondeo_contable.
        If importe_redondeo_contable > CONST_MAXIMO_ERROR_REDONDEO Then

            mens = "Error en el control " &
                    "REDONDEO_CONTABLE = IMPORTE_DEBE - IMPORTE_HABER de TOTALIZA. " &
                    "COMUNIQUESE CON EL SOPORTE TECNICO."

            ' The second argument is the caption shown with the error. The user sees the message
            ' before False is returned and nothing is stored.
            MostrarError(mens, "MOVIMIENTOS > FACTURACION POR LISTAS")

            Return False
        End If

        'PARA OTROS TOTALIZADORES DE LA CABECERA DE FACTURAS...
        For i As Integer = 0 To dsGenerarFacturasBorrador.VENTAS_FACTURAS_PEDIDOS.Count - 1
            ' ImportRow copies each pedido row with its values into the invoice dataset's own
            ' VENTAS_FACTURAS_PEDIDOS table, matching columns by name, so the draft keeps the
            ' pedidos it was built from.
            Dim rowOrigen2 As DataSetGenerarFacturasBorrador.VENTAS_FACTURAS_PEDIDOSRow = dsGenerarFacturasBorrador.VENTAS_FACTURAS_PEDIDOS(i)
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS.ImportRow(rowOrigen2)
        Next

        ' Net totals are rounded here while IVA was rounded earlier, and the internal-tax totals
        ' are passed as summed. total_general fills both of its slots in the argument list, and
        ' importe_redondeo_contable carries the checked difference.
        oBORRADOR_VENTAS_FACTURAS.INSERT(fecha, TiposRegimenFacturacionENUM.REGIMEN_FACTURACION_COM_A, TiposFormaEmisionFacturaENUM.FORMA_EMISION_FE, 5, _
           numero_cliente, cliente_condicion_iva, cliente_tipo_documento, cliente_numero_documento, cliente_nombre, cliente_calle, _
           cliente_numero_casa, cliente_piso, cliente_dpto, cliente_localidad, cliente_cp, cliente_codigo_provincia, _
           TiposCondicionVentaENUM.CONDICION_VENTA_CREDITO, tipo_concepto_fe, fecha_desde, fecha_hasta, fecha_vence, TOTALDESCUENTOS, t_importe_descuentos, _
           Redondeo(t_capi_neto_gravado, 2), Redondeo(t_capi_neto_exento, 2), Redondeo(t_capi_neto_no_gravado, 2), t_imp_iva, t_imp_iii, t_imp_liquidos_internos_ICLYGN, _
           t_impuesto_saludable_TH_Ley27595, 0, t_imp_por_imp_nac, t_imp_por_imp_mun, t_imp_imp_mun, t_imp_otros_impuestos, t_imp_otros_tributos, total_general, _
           0, importe_redondeo_contable, descripcion, numero_vendedor, tipo_control_entrega, Short.MinValue, total_general, Short.MinValue, _
           numero_unidad_negocio, numero_establecimiento, TiposMonedaENUM.PESOS, 1, dsVENTAS_FACTURAS)

        ' True is returned only after INSERT has been called, once the tax totalization and the
        ' rounding check have both passed.
        Return True

    End Function


    ''' <summary>
    ''' Treats the item price as net and builds a final price that already contains IVA, internal
    ''' taxes and the fixed ICLYGN and TH amounts. Line totals are worked out on that final price,
    ''' and the net and IVA are then taken back out of it. Tax rows are added, percepción rows may
    ''' follow per IVA rate, and the draft is stored; False is returned only when the tax
    ''' totalization fails.
    ''' </summary>
    Public Shared Function GenerarBorradorVentasFacturasB(punto_venta As Integer, fecha As Date, numero_cliente As Integer, tipo_concepto_fe As TiposConceptoFacturaVentaENUM, fecha_desde As Date, fecha_hasta As Date, fecha_vence As Date, descripcion As String, numero_vendedor As Integer, tipo_control_entrega As TiposControlEntregaFacturaVentaENUM, tipo_actualizacion_stock As TiposActualizacionStockENUM, tipo_actividad As TiposActividadENUM, numero_unidad_negocio As Byte, numero_establecimiento As Short, dsGenerarFacturasBorrador As DataSetGenerarFacturasBorrador) As Boolean

        'BUSCA DATOS DEL COMPROBANTES
        Dim cliente_nombre As String
        Dim cliente_tipo_documento As Short
        Dim cliente_numero_documento As String
        Dim cliente_condicion_iva As TiposCondicionIVAClientesENUM
        Dim cliente_calle As String
        Dim cliente_numero_casa As String
        Dim cliente_piso As String
        Dim cliente_dpto As String
        Dim cliente_localidad As String
        Dim cliente_cp As String
        Dim cliente_codigo_provincia As Short

        'TOTALIZADORES DE LA FACTURA DE VENTA...
        Dim importe_redondeo_contable As Decimal = Decimal.Zero
        Dim importe_debe As Decimal = Decimal.Zero
        Dim importe_haber As Decimal = Decimal.Zero

        ' Set to zero and not reassigned in this method, so the global discount terms below
        ' evaluate to zero. A nonzero value would reduce each line's gravado through
        ' IMPORTE_DESCUENTO.
        Dim TOTALDESCUENTOS As Decimal = Decimal.Zero
        Dim t_importe_descuentos As Decimal = Decimal.Zero
        Dim t_capi_neto_gravado As Decimal = Decimal.Zero
        Dim t_capi_neto_exento As Decimal = Decimal.Zero
        Dim t_capi_neto_no_gravado As Decimal = Decimal.Zero
        Dim t_imp_iva As Decimal = Decimal.Zero
        Dim t_imp_iii As Decimal = Decimal.Zero
        Dim t_imp_liquidos_internos_ICLYGN As Decimal = Decimal.Zero
        Dim t_impuesto_saludable_TH_Ley27595 As Decimal = Decimal.Zero
        ' Collects the items' percepción amounts and then any percepción rows added per IVA rate.
        ' It is the only tax total that is added on top of the item totals in total_general.
        Dim t_imp_otr_imp As Decimal = Decimal.Zero
        Dim t_imp_otros_tributos As Decimal = Decimal.Zero
        Dim total_comprobante As Decimal = Decimal.Zero

        Dim total_general As Decimal = Decimal.Zero

        Dim dsVENTAS_FACTURAS As New DataSetVENTAS_FACTURAS

        ' The general discount applied to the whole invoice total before the percepciones are
        ' added.
        Dim total_impuesto_sobre_importe_total As Decimal

        'RECUPERA LOS DATOS DEL CLIENTE
        Using cnSQlServer As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnSQlServer.Open()

            Using cmd As New SqlCommand("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cnSQlServer)

                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", numero_cliente)

                Dim dr As SqlDataReader
                dr = cmd.ExecuteReader
                ' As in the A variant, Read's result is not tested, so a client number with no row
                ' under REGISTRO_CUIT throws on the first column access.
                dr.Read()

                cliente_nombre = dr("NOMBRE").ToString
                cliente_tipo_documento = CShort(dr("TIPO_DOCUMENTO"))
                cliente_numero_documento = dr("numero_documento").ToString()
                cliente_condicion_iva = CByte(dr("condicion_iva"))
                cliente_calle = dr("calle").ToString
                cliente_numero_casa = dr("numero_casa").ToString
                cliente_piso = dr("piso").ToString
                cliente_dpto = dr("dpto").ToString
                cliente_localidad = dr("localidad").ToString
                cliente_cp = dr("cp").ToString
                If dr("codigo_provincia") IsNot DBNull.Value Then
                    cliente_codigo_provincia = CType(dr("codigo_provincia"), Short)
                Else
                    cliente_codigo_provincia = Short.MinValue
                End If

                dr.Close()

            End Using

            For i As Integer = 0 To dsGenerarFacturasBorrador.ITEMS.Count - 1

                Dim rowOrigen As DataSetGenerarFacturasBorrador.ITEMSRow = dsGenerarFacturasBorrador.ITEMS(i)
                Dim rowDestino As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.NewVENTAS_FACTURAS_ITEMSRow

                ' The IVA type is read once and used for both TIPO_PORCENTAJE_IVA and
                ' PORCENTAJE_IVA, so the two cannot disagree on this line.
                Dim tipo_porc_iva As TiposPorcentajeIvaENUM = SELECT_TIPO_PORCENTAJE_IVA(rowOrigen.CODIGO)

                rowDestino.RENGLON = i + 1
                rowDestino.CODIGO = rowOrigen.CODIGO
                rowDestino.DESCRIPCION = rowOrigen.DESCRIPCION
                rowDestino.TIPO_UNIDAD_MEDIDA = SELECT_TIPO_UNIDAD_MEDIDA(rowDestino.CODIGO)
                rowDestino.UNIDAD_MEDIDA = SELECT_UNIDAD_MEDIDA(rowDestino.CODIGO)
                rowDestino.CANTIDAD = rowOrigen.CANTIDAD
                rowDestino.TIPO_PORCENTAJE_IVA = CByte(tipo_porc_iva)
                rowDestino.PORCENTAJE_IVA = SELECT_PORCENTAJE(tipo_porc_iva)
                ' PRECIO_NETO holds the source price and PRECIO is computed from it below. The net
                ' price, not the final one, is the base for the internal tax and for
                ' importe_bonificacion_general.
                rowDestino.PRECIO_NETO = rowOrigen.PRECIO
                rowDestino.PRECIO_TABLA_ITEMS = rowOrigen.PRECIO

                'PARA EL EMISOR FISCAL B EL PRECIO_NETO SUMA AL IVA DEL ITEM EN CURSO EL IMPUESTO INTERNO...
                rowDestino.PORCENTAJE_BONIFICACION = rowOrigen.PORCENTAJE_BONIFICACION
                rowDestino.PORCENTAJE_IMPUESTO_INTERNO = SELECT_PORCENTAJE_IMPUESTO_INTERNO(rowOrigen.CODIGO)
                rowDestino.IMPUESTO_INTERNO_FIJO = SELECT_IMPUESTO_INTERNO_FIJO(rowOrigen.CODIGO)
                rowDestino.IMPUESTO_ICLYGN = SELECT_IMPUESTO_ICLYGN(rowOrigen.CODIGO)
                ' These four per-item values feed the final-price calculation, the fixed-amount
                ' deductions in the discount and gravado formulas, and the internal-tax
                ' calculation, so all four must be set before PRECIO is computed.
                rowDestino.IMPUESTO_TH = SELECT_IMPUESTO_TH(rowOrigen.CODIGO)

                'PRECIO FINAL PARA EL EMISOR FISCAL B MAS UNO O MAS DE LOS IMPUESTOS EXPLICITOS (29/09/2021)
                'PRECIO_FINAL = PRECIO_NETO + IVA + IMPUESTO_INTERNO + IMPUESTO_INTERNO_FIJO + IMPUESTO_ICLYGN + IMPUESTO_TH
                rowDestino.PRECIO = Redondeo(CALCULA_PRECIO_FINAL(rowDestino.PRECIO_NETO, rowDestino.PORCENTAJE_IVA, rowDestino.PORCENTAJE_IMPUESTO_INTERNO, rowDestino.IMPUESTO_INTERNO_FIJO, rowDestino.IMPUESTO_ICLYGN, rowDestino.IMPUESTO_TH), DECIMALES_PRECIO)

                'BONIFICACION PARA EL EMISOR FISCAL B SE CALCULA SOBRE EL PRECIO FINAL CON LOS IMPUESTOS EXPLICITOS DEL PRODUCTO O SERVICIO
                rowDestino.IMPORTE_BONIFICACION = Redondeo(rowDestino.PRECIO_NETO * (1 + rowDestino.PORCENTAJE_IVA / 100 + rowDestino.PORCENTAJE_IMPUESTO_INTERNO / 100) * rowDestino.CANTIDAD * rowDestino.PORCENTAJE_BONIFICACION / 100, 2)

                'ACTUALIZA NUEVAMENTE LOS IMPORTES DE IMPUESTOS ICLYGN E IMPUESTO TH. PERO ESTA VEZ MULTIPLICADOS POR LA CANTIDAD DEL ITEM VENTA...
                rowDestino.IMPORTE_IMPUESTO_ICLYGN = rowDestino.CANTIDAD * rowDestino.IMPUESTO_ICLYGN
                ' ICLYGN and TH are per-unit amounts multiplied by quantity. With CANTIDAD 2 and a
                ' TH of 1.50 the line carries 3.00. Here they are also inside PRECIO, so the
                ' gravado formula subtracts them again before dividing out the rates.
                rowDestino.IMPORTE_IMPUESTO_TH = rowDestino.CANTIDAD * rowDestino.IMPUESTO_TH

                '31/01/2024 IMPORTE TOTAL DEL ITEM VENTA, YA INCLUIDO LOS IMPUESTOS INTERNOS EXPLICITOS ICLYGN Y TH
                rowDestino.IMPORTE_TOTAL = Redondeo(rowDestino.PRECIO * rowDestino.CANTIDAD - rowDestino.IMPORTE_BONIFICACION, 2)

                'SE CALCULA EL TOTAL DEL DESCUENTO SOBRE EL RENGLON CONSIDERANDO EL IVA Y CONSIDERANDO EL IMPUESTO INTERNO (27/01/2024)
                rowDestino.IMPORTE_DESCUENTO = Redondeo(Redondeo(((rowDestino.IMPORTE_TOTAL - (rowDestino.CANTIDAD * (rowDestino.IMPUESTO_INTERNO_FIJO + rowDestino.IMPUESTO_ICLYGN + rowDestino.IMPUESTO_TH))) * TOTALDESCUENTOS / 100), 2) / (1 + rowDestino.PORCENTAJE_IVA / 100 + rowDestino.PORCENTAJE_IMPUESTO_INTERNO / 100), 2)

                '31/01/2024 AGREGA EL CALCULO DEL IMPORTE GRAVADO
                rowDestino.IMPORTE_GRAVADO = Redondeo(((rowDestino.IMPORTE_TOTAL - (rowDestino.CANTIDAD * (rowDestino.IMPUESTO_INTERNO_FIJO + rowDestino.IMPUESTO_ICLYGN + rowDestino.IMPUESTO_TH))) / (1 + rowDestino.PORCENTAJE_IVA / 100 + rowDestino.PORCENTAJE_IMPUESTO_INTERNO / 100)) - rowDestino.IMPORTE_DESCUENTO, 2)

                ' Worked through with PRECIO_NETO 100, IVA 21 percent, no internal or fixed taxes,
                ' CANTIDAD 2 and bonificación 10 percent: bonificación is 100 × 1.21 × 2 × 10 /
                ' 100 = 24.20. If PRECIO comes to 121, IMPORTE_TOTAL is 242 − 24.20 = 217.80 and
                ' gravado is 217.80 / 1.21 = 180.00. IVA is therefore 180.00 × 21 / 100 = 37.80,
                ' and 180.00 + 37.80 gives back 217.80.
                rowDestino.IMPORTE_IVA = Redondeo(rowDestino.IMPORTE_GRAVADO * rowDestino.PORCENTAJE_IVA / 100, 2)

                Dim importe_bonificacion_general As Decimal
                ' The internal tax needs the bonificación on the net price, not the tax-inclusive
                ' IMPORTE_BONIFICACION. With the same numbers this is 100 × 2 × 10 / 100 = 20.00,
                ' compared with 24.20 on the line.
                importe_bonificacion_general = Redondeo((rowDestino.PRECIO_NETO * rowDestino.CANTIDAD * rowDestino.PORCENTAJE_BONIFICACION / 100), 2)
                ' The net price, the net bonificación and the net discount are passed, so the
                ' internal tax is computed on the net side just as in the A variant.
                rowDestino.IMPORTE_IMPUESTOS_INTERNOS = CalculaImporteImpuestosInternos(rowDestino.CANTIDAD, rowDestino.PRECIO_NETO, importe_bonificacion_general, rowDestino.IMPORTE_DESCUENTO, rowDestino.PORCENTAJE_IMPUESTO_INTERNO, rowDestino.IMPUESTO_INTERNO_FIJO)

                ' For taxed rates IMPORTE_GRAVADO has already been computed above, so this branch
                ' only clears the other two columns. For exento and no gravado the gravado is
                ' reset to zero and the net is taken from the line total instead.
                Select Case tipo_porc_iva
                    Case TiposPorcentajeIvaENUM.PORC_IVA_10_5, TiposPorcentajeIvaENUM.PORC_IVA_21, TiposPorcentajeIvaENUM.PORC_IVA_27, TiposPorcentajeIvaENUM.PORC_IVA_5

                        rowDestino.IMPORTE_EXENTO = 0
                        rowDestino.IMPORTE_NO_GRAVADO = 0

                    Case TiposPorcentajeIvaENUM.PORC_IVA_EXENTO

                        rowDestino.IMPORTE_GRAVADO = 0
                        ' Line total minus internal taxes minus discount. For example, 110.00 −
                        ' 10.00 − 0.00 = 100.00. IVA was computed from IMPORTE_GRAVADO before that
                        ' column was reset, so it follows the exento item's catalog rate.
                        rowDestino.IMPORTE_EXENTO = rowDestino.IMPORTE_TOTAL - rowDestino.IMPORTE_IMPUESTOS_INTERNOS - rowDestino.IMPORTE_DESCUENTO
                        rowDestino.IMPORTE_NO_GRAVADO = 0

                    Case TiposPorcentajeIvaENUM.PORC_IVA_NO_GRAVADO

                        rowDestino.IMPORTE_GRAVADO = 0
                        rowDestino.IMPORTE_EXENTO = 0
                        rowDestino.IMPORTE_NO_GRAVADO = rowDestino.IMPORTE_TOTAL - rowDestino.IMPORTE_IMPUESTOS_INTERNOS - rowDestino.IMPORTE_DESCUENTO

                End Select

                ' Percepción on the item starts at zero. The totals loop sums this column into
                ' t_imp_otr_imp, and the per-rate blocks below test it.
                rowDestino.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO = 0
                rowDestino.CANTIDAD_REMITIDO = 0
                rowDestino.CANTIDAD_ANULADO = 0
                rowDestino.CODIGO_ACTIVIDAD = SELECT_CODIGO_ACTIVIDAD(rowDestino.CODIGO, tipo_actividad)
                rowDestino.PRECIO_COMPRA = SELECT_PRECIO_COMPRA(rowDestino.CODIGO)

                '22/03/2023 FECHA DEL ULTIMO CAMBIO DE COSTO DEL ITEM...
                Dim fecha_cambio_costo As Date = SELECT_FECHA_COSTO(rowDestino.CODIGO)

                If fecha_cambio_costo <> Nothing Then
                    rowDestino.FECHA_PRECIO_COMPRA = fecha_cambio_costo
                Else
                    rowDestino.FECHA_PRECIO_COMPRA = Nothing
                End If

                rowDestino.BULTO = SELECT_BULTO(rowDestino.CODIGO)
                rowDestino.NUMERO_LOTE = String.Empty
                rowDestino.TIPO_ITEM_STOCK = String.Empty
                rowDestino.CODIGO_LISTA_PRECIOS = 0
                ' Each line must be added before TOTALIZA_VENTAS_FACTURAS_IMPUESTOS runs, because
                ' that function is given this items table.
                dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.AddVENTAS_FACTURAS_ITEMSRow(rowDestino)

            Next

        End Using

        ' The totals are reset explicitly before the loop even though they were declared as zero.
        ' This keeps the loop as the single place where they are filled.
        t_importe_descuentos = 0
        t_capi_neto_gravado = 0
        t_capi_neto_exento = 0
        t_capi_neto_no_gravado = 0
        t_imp_iva = 0
        t_imp_iii = 0
        t_imp_liquidos_internos_ICLYGN = 0
        t_impuesto_saludable_TH_Ley27595 = 0
        t_imp_otr_imp = 0
        total_comprobante = 0

        For Each rowItems As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS

            'PARA EL ITEM EN CURSO...
            t_capi_neto_exento += rowItems.IMPORTE_EXENTO

            ' Every amount is summed unrounded, and rounding is applied to the totals further
            ' down.
            t_importe_descuentos += rowItems.IMPORTE_DESCUENTO

            'TOTALIZA IMPORTES DE NETOS GRAVADOS
            t_capi_neto_gravado += rowItems.IMPORTE_GRAVADO
            t_capi_neto_no_gravado += rowItems.IMPORTE_NO_GRAVADO

            'TOTALIZA IMPORTES DE IMPUESTOS EXPLICITOS...
            t_imp_iva += rowItems.IMPORTE_IVA
            t_imp_iii += rowItems.IMPORTE_IMPUESTOS_INTERNOS
            t_imp_liquidos_internos_ICLYGN += rowItems.IMPORTE_IMPUESTO_ICLYGN
            t_impuesto_saludable_TH_Ley27595 += rowItems.IMPORTE_IMPUESTO_TH
            ' Percepción per item feeds the same total that later collects the per-rate percepción
            ' rows.
            t_imp_otr_imp += rowItems.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO

            'TOTAL COMPROBANTE...
            total_comprobante += rowItems.IMPORTE_TOTAL

        Next

        ' In this variant the merged internal-tax row is added before the point-of-sale taxes, so
        ' it is RENGLON 1 and the rows from TOTALIZA follow it. The order is the reverse of the A
        ' variant.
        If t_imp_iii + t_imp_liquidos_internos_ICLYGN + t_impuesto_saludable_TH_Ley27595 <> Decimal.Zero Then

            Dim rowDestino As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow
            rowDestino = dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow
            rowDestino.RENGLON = dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.Rows.Count + 1
            rowDestino.TIPO_DETERMINACION = CByte(TiposTipoDeterminacionImpuestosENUM.IMPORTE_FIJO)
            rowDestino("CODIGO") = DBNull.Value
            rowDestino.DESCRIPCION = CONST_DESCRIPCION_IMPUESTOS_INTERNOS
            ' The enum value itself is stored as the tax type, whereas the A variant stores the
            ' value mapped by SELECT_TIPO_TRIBUTO_AFIP.
            rowDestino.TIPO_IMPUESTO = CType(TiposImpuestosENUM.IMPUESTOS_INTERNOS, Byte)
            rowDestino("TIPO_JURISDICCION_IIBB") = DBNull.Value
            rowDestino.JURISDICCION_MUNICIPAL = String.Empty
            rowDestino("PORCENTAJE_IVA") = DBNull.Value
            rowDestino.BASE_IMPONIBLE = 0
            rowDestino.ALICUOTA = 0
            ' Each sum is rounded before adding. With two-place rounding, 0.004 + 0.004 stored
            ' this way is 0.00, while the A variant stores 0.01.
            rowDestino.IMPORTE = Redondeo(t_imp_iii, 2) + Redondeo(t_imp_liquidos_internos_ICLYGN, 2) + Redondeo(t_impuesto_saludable_TH_Ley27595, 2)
            rowDestino.CODIGO_REGIMEN = String.Empty
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(rowDestino)

        End If

        ' Runs after the internal-tax row exists, so the generated tax code sees the complete
        ' items table and the rows it adds are numbered after that row.
        If TOTALIZA_VENTAS_FACTURAS_IMPUESTOS(numero_cliente, oTABLA_CLIENTES.SELECT_CONDICION_IVA(numero_cliente), punto_venta, dsVENTAS_FACTURAS) = False Then
            ' On failure the method stops before any percepción or total is computed and no draft
            ' is stored.
            Return False
        End If

        'PERCEPCION DE IVA A NO CATEGORIZADOS POR ALICUOTA DE IVA...
        Dim row_ventas_facturas_items() As DataRow
        ' Numbers the percepción rows on its own counter starting at 1 rather than continuing from
        ' the rows already in VENTAS_FACTURAS_IMPUESTOS.
        Dim renglon_impuesto As Short = 0
        ' These two accumulators are declared once and not reset between the 27, 21 and 10.5
        ' percent passes, so each pass adds to what the earlier passes summed.
        Dim total_neto_importe_gravado As Decimal = Decimal.Zero
        Dim col_impuestos_iva_percepcion As Decimal = Decimal.Zero

        'ITEMS CON IVA 27%
        row_ventas_facturas_items = DirectCast(dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Select("TIPO_PORCENTAJE_IVA = " & CByte(TiposPorcentajeIvaENUM.PORC_IVA_27)), DataRow())

        ' DataTable.Select takes a filter expression built from the enum's byte value, so only
        ' lines whose TIPO_PORCENTAJE_IVA equals that rate are summed. The columns are then read
        ' by name through the untyped DataRow.
        For iteracion_items_select As Integer = 0 To CInt(row_ventas_facturas_items.Count() - 1)

            total_neto_importe_gravado += CDec(row_ventas_facturas_items(iteracion_items_select)("importe_gravado"))

            col_impuestos_iva_percepcion += CDec(row_ventas_facturas_items(iteracion_items_select)("importe_percepcion_iva_no_categorizado"))

        Next

        ' A percepción row is written only when the summed percepción is nonzero.
        If col_impuestos_iva_percepcion <> 0 Then

            renglon_impuesto += 1

            Dim rowDestino As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow
            rowDestino = dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow
            rowDestino.RENGLON = renglon_impuesto
            rowDestino.DESCRIPCION = CONST_DESCRIPCION_PERC_NO_CATEGORIZADOS
            rowDestino.TIPO_DETERMINACION = CByte(TiposTipoDeterminacionImpuestosENUM.PORCENTAJE_SOBRE_BASE_IMPONIBLE)
            rowDestino.TIPO_IMPUESTO = CByte(TiposImpuestosENUM.IMPUESTOS_PERCEP_RETEN)
            rowDestino.BASE_IMPONIBLE = total_neto_importe_gravado
            ' The alícuota is a fixed literal in each of the three blocks, not read from the
            ' catalog or the tax table.
            rowDestino.ALICUOTA = 13.5F
            rowDestino.IMPORTE = col_impuestos_iva_percepcion
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(rowDestino)

            ' The percepción amount is added to t_imp_otr_imp, which is included in both
            ' total_general and importe_haber.
            t_imp_otr_imp = t_imp_otr_imp + col_impuestos_iva_percepcion
        End If

        'ITEMS CON IVA 21%
        row_ventas_facturas_items = DirectCast(dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Select("TIPO_PORCENTAJE_IVA = " & CByte(TiposPorcentajeIvaENUM.PORC_IVA_21)), DataRow())

        ' Same selection as above, for lines at the 21 percent type.
        For iteracion_items_select As Integer = 0 To CInt(row_ventas_facturas_items.Count() - 1)

            total_neto_importe_gravado += CDec(row_ventas_facturas_items(iteracion_items_select)("importe_gravado"))

            col_impuestos_iva_percepcion += CDec(row_ventas_facturas_items(iteracion_items_select)("importe_percepcion_iva_no_categorizado"))

        Next

        ' Because col_impuestos_iva_percepcion was not reset, a nonzero sum from the 27 percent
        ' pass also makes this test true.
        If col_impuestos_iva_percepcion <> 0 Then

            renglon_impuesto += 1

            Dim rowDestino As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow
            rowDestino = dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow
            rowDestino.RENGLON = renglon_impuesto
            rowDestino.DESCRIPCION = CONST_DESCRIPCION_PERC_NO_CATEGORIZADOS
            rowDestino.TIPO_DETERMINACION = CByte(TiposTipoDeterminacionImpuestosENUM.PORCENTAJE_SOBRE_BASE_IMPONIBLE)
            rowDestino.TIPO_IMPUESTO = CByte(TiposImpuestosENUM.IMPUESTOS_PERCEP_RETEN)
            rowDestino.BASE_IMPONIBLE = total_neto_importe_gravado
            rowDestino.ALICUOTA = 10.5F
            rowDestino.IMPORTE = col_impuestos_iva_percepcion
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(rowDestino)

            t_imp_otr_imp = t_imp_otr_imp + col_impuestos_iva_percepcion
        End If

        'ITEMS CON IVA 10,5%
        row_ventas_facturas_items = DirectCast(dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Select("TIPO_PORCENTAJE_IVA = " & CByte(TiposPorcentajeIvaENUM.PORC_IVA_10_5)), DataRow())

        ' Same selection as above, for lines at the 10.5 percent type.
        For iteracion_items_select As Integer = 0 To CInt(row_ventas_facturas_items.Count() - 1)

            total_neto_importe_gravado += CDec(row_ventas_facturas_items(iteracion_items_select)("importe_gravado"))

            col_impuestos_iva_percepcion += CDec(row_ventas_facturas_items(iteracion_items_select)("importe_percepcion_iva_no_categorizado"))

        Next

        ' As in the previous blocks, the test reads the accumulator carried over from the earlier
        ' passes.
        If col_impuestos_iva_percepcion <> 0 Then

            renglon_impuesto += 1

            Dim rowDestino As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow
            rowDestino = dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow
            rowDestino.RENGLON = renglon_impuesto
            rowDestino.DESCRIPCION = CONST_DESCRIPCION_PERC_NO_CATEGORIZADOS
            rowDestino.TIPO_DETERMINACION = CByte(TiposTipoDeterminacionImpuestosENUM.PORCENTAJE_SOBRE_BASE_IMPONIBLE)
            rowDestino.TIPO_IMPUESTO = CByte(TiposImpuestosENUM.IMPUESTOS_PERCEP_RETEN)
            rowDestino.BASE_IMPONIBLE = total_neto_importe_gravado
            rowDestino.ALICUOTA = 5.25F
            rowDestino.IMPORTE = col_impuestos_iva_percepcion
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(rowDestino)

            t_imp_otr_imp = t_imp_otr_imp + col_impuestos_iva_percepcion
        End If

        'RECALCULO TOTAL GENERAL DEL COMPROBANTE VENTA FISCAL B
        total_impuesto_sobre_importe_total = Redondeo(total_comprobante * TOTALDESCUENTOS / 100, 2)

        ' The invoice total is the tax-inclusive line total, less the general discount, plus the
        ' percepciones. Continuing the example with no discount or percepción, 217.80 − 0.00 +
        ' 0.00 = 217.80.
        total_general = Redondeo(total_comprobante, 2) - Redondeo(total_impuesto_sobre_importe_total, 2) + Redondeo(t_imp_otr_imp, 2)

        'PARA CONTROLAR EL REDONDEO CONTABLE...
        importe_debe = Redondeo(total_general, 2)
        ' For the example line, 180.00 gravado + 37.80 IVA = 217.80, so the difference is 0.00.
        ' ICLYGN and TH totals are not among the credit terms here, although they are inside the
        ' line total.
        importe_haber = Redondeo(t_capi_neto_gravado, 2) + Redondeo(t_capi_neto_exento, 2) + Redondeo(t_capi_neto_no_gravado, 2) + Redondeo(t_imp_iva, 2) + Redondeo(t_imp_otr_imp, 2) + Redondeo(t_imp_iii, 2)
        importe_redondeo_contable = importe_debe - importe_haber

        'PARA OTROS TOTALIZADORES DE LA CABECERA DE FACTURAS...
        For i As Integer = 0 To dsGenerarFacturasBorrador.VENTAS_FACTURAS_PEDIDOS.Count - 1
            Dim rowOrigen2 As DataSetGenerarFacturasBorrador.VENTAS_FACTURAS_PEDIDOSRow = dsGenerarFacturasBorrador.VENTAS_FACTURAS_PEDIDOS(i)
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS.ImportRow(rowOrigen2)
        Next

        ' The net and tax totals are passed unrounded, and the percepciones go in through
        ' t_imp_otr_imp. The four jurisdiction tax totals are passed as zero and total_general
        ' fills both of its slots.
        oBORRADOR_VENTAS_FACTURAS.INSERT(fecha, TiposRegimenFacturacionENUM.REGIMEN_FACTURACION_COM_A, TiposFormaEmisionFacturaENUM.FORMA_EMISION_FE, 6, _
           numero_cliente, cliente_condicion_iva, cliente_tipo_documento, cliente_numero_documento, cliente_nombre, cliente_calle, _
           cliente_numero_casa, cliente_piso, cliente_dpto, cliente_localidad, cliente_cp, cliente_codigo_provincia, _
           TiposCondicionVentaENUM.CONDICION_VENTA_CREDITO, tipo_concepto_fe, fecha_desde, fecha_hasta, fecha_vence, TOTALDESCUENTOS, t_importe_descuentos, _
           t_capi_neto_gravado, t_capi_neto_exento, t_capi_neto_no_gravado, t_imp_iva, t_imp_iii, t_imp_liquidos_internos_ICLYGN, _
           t_impuesto_saludable_TH_Ley27595, t_imp_otr_imp, Decimal.Zero, Decimal.Zero, Decimal.Zero, Decimal.Zero, t_imp_otros_tributos, _
           total_general, 0, 0, descripcion, numero_vendedor, tipo_control_entrega, Short.MinValue, _
           total_general, Short.MinValue, numero_unidad_negocio, numero_establecimiento, TiposMonedaENUM.PESOS, 1, dsVENTAS_FACTURAS)

        ' True means INSERT was called; unlike the A variant there is no rounding threshold check
        ' before it.
        Return True

    End Function


    ''' <summary>
    ''' Builds a draft with no tax breakdown. Each line's gravado is simply its total less discount,
    ''' every tax column is zero and no tax rows are added. Totals are accumulated while the lines
    ''' are copied, and True is returned after INSERT.
    ''' </summary>
    Public Shared Function GenerarBorradorVentasFacturasC(punto_venta As Integer, fecha As Date, numero_cliente As Integer, tipo_concepto_fe As TiposConceptoFacturaVentaENUM, fecha_desde As Date, fecha_hasta As Date, fecha_vence As Date, descripcion As String, numero_vendedor As Integer, tipo_control_entrega As TiposControlEntregaFacturaVentaENUM, tipo_actualizacion_stock As TiposActualizacionStockENUM, tipo_actividad As TiposActividadENUM, numero_unidad_negocio As Byte, numero_establecimiento As Short, dsGenerarFacturasBorrador As DataSetGenerarFacturasBorrador) As Boolean

        'BUSCA DATOS DEL COMPROBANTES
        Dim cliente_nombre As String
        Dim cliente_tipo_documento As Short
        Dim cliente_numero_documento As String
        Dim cliente_condicion_iva As TiposCondicionIVAClientesENUM
        Dim cliente_calle As String
        Dim cliente_numero_casa As String
        Dim cliente_piso As String
        Dim cliente_dpto As String
        Dim cliente_localidad As String
        Dim cliente_cp As String
        Dim cliente_codigo_provincia As Short

        'TOTALIZADORES DE LA FACTURA DE VENTA...
        Dim total_comprobante As Decimal = Decimal.Zero
        ' Set to zero and not reassigned, so each line's IMPORTE_DESCUENTO comes to 0.00 and
        ' IMPORTE_GRAVADO equals IMPORTE_TOTAL.
        Dim TOTALDESCUENTOS As Decimal = Decimal.Zero
        Dim t_importe_descuentos As Decimal = Decimal.Zero

        Dim dsVENTAS_FACTURAS As New DataSetVENTAS_FACTURAS

        'RECUPERA LOS DATOS DEL CLIENTE
        Using cnSQlServer As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnSQlServer.Open()

            Using cmd As New SqlCommand("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cnSQlServer)

                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", numero_cliente)

                Dim dr As SqlDataReader
                dr = cmd.ExecuteReader
                ' The client must exist under REGISTRO_CUIT and this number, because Read's result
                ' is not tested before the columns are read.
                dr.Read()

                cliente_nombre = dr("NOMBRE").ToString
                cliente_tipo_documento = CShort(dr("TIPO_DOCUMENTO"))
                cliente_numero_documento = dr("numero_documento").ToString()
                cliente_condicion_iva = CByte(dr("condicion_iva"))
                cliente_calle = dr("calle").ToString
                cliente_numero_casa = dr("numero_casa").ToString
                cliente_piso = dr("piso").ToString
                cliente_dpto = dr("dpto").ToString
                cliente_localidad = dr("localidad").ToString
                cliente_cp = dr("cp").ToString
                If dr("codigo_provincia") IsNot DBNull.Value Then
                    cliente_codigo_provincia = CType(dr("codigo_provincia"), Short)
                Else
                    cliente_codigo_provincia = Short.MinValue
                End If

                dr.Close()

            End Using

            For i As Integer = 0 To dsGenerarFacturasBorrador.ITEMS.Count - 1

                Dim rowOrigen As DataSetGenerarFacturasBorrador.ITEMSRow = dsGenerarFacturasBorrador.ITEMS(i)
                Dim rowDestino As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.NewVENTAS_FACTURAS_ITEMSRow

                rowDestino.RENGLON = i + 1
                rowDestino.CODIGO = rowOrigen.CODIGO
                rowDestino.DESCRIPCION = rowOrigen.DESCRIPCION
                rowDestino.TIPO_UNIDAD_MEDIDA = SELECT_TIPO_UNIDAD_MEDIDA(rowDestino.CODIGO)
                rowDestino.UNIDAD_MEDIDA = SELECT_UNIDAD_MEDIDA(rowDestino.CODIGO)
                rowDestino.CANTIDAD = rowOrigen.CANTIDAD
                rowDestino.PRECIO = rowOrigen.PRECIO
                rowDestino.PRECIO_NETO = rowOrigen.PRECIO
                rowDestino.PRECIO_TABLA_ITEMS = rowOrigen.PRECIO
                rowDestino.PORCENTAJE_BONIFICACION = rowOrigen.PORCENTAJE_BONIFICACION
                rowDestino.TIPO_PORCENTAJE_IVA = 0 '(0 VALOR ELEGIDO POR CONVENCION, SIN SIGNIFICADO PARA EL COMPROBANTE CM, TICKET, CM VENTA NO DISCRIMINO IVA)
                rowDestino.PORCENTAJE_IVA = 0 '(PORCENTAJE_IVA 0 (CERO) TIPO_PORCENTAJE_IVA 0 (CERO) PARA COMPROBANTE CM VENTA NO DISCRIMINO IVA SOLO PARA DESARROLLO Y ESTADISTICAS)
                ' Bonificación is a percentage of the extended price. PRECIO 50, CANTIDAD 4 and 5
                ' percent give 50 × 4 × 5 / 100 = 10.00, so IMPORTE_TOTAL is 200 − 10 = 190.00.
                rowDestino.IMPORTE_BONIFICACION = Redondeo(rowDestino.PRECIO * rowDestino.CANTIDAD * rowDestino.PORCENTAJE_BONIFICACION / 100, 2)

                rowDestino.IMPORTE_TOTAL = Redondeo(rowDestino.PRECIO * rowDestino.CANTIDAD - rowDestino.IMPORTE_BONIFICACION, 2)

                '20/11/2020, EN EL COMPROBANTE CM VENTA NO DISCRIMINO IVA EL IMPORTE GRAVADO ES EL PRECIO EXTENDIDO MENOS EL IMPORTE DEL DESCUENTO (20/11/2023)
                rowDestino.IMPORTE_DESCUENTO = Redondeo(rowDestino.IMPORTE_TOTAL * TOTALDESCUENTOS / 100, 2)
                ' With no discount the gravado equals the line total, 190.00 in the example.
                rowDestino.IMPORTE_GRAVADO = rowDestino.IMPORTE_TOTAL - rowDestino.IMPORTE_DESCUENTO
                rowDestino.IMPORTE_EXENTO = 0
                rowDestino.IMPORTE_NO_GRAVADO = 0

                '26/01/2024 SE INCLUYE PARA QUE LOS IMPORTES POR ITEM INTERNOS NO DEN NULO EN RUTINAS DE CALCULOS DE IMPUESTOS EXPLICITOS
                rowDestino.IMPORTE_IVA = 0
                rowDestino.PORCENTAJE_IMPUESTO_INTERNO = 0
                rowDestino.IMPUESTO_INTERNO_FIJO = 0
                rowDestino.IMPUESTO_ICLYGN = 0
                rowDestino.IMPUESTO_TH = 0
                rowDestino.IMPORTE_IMPUESTOS_INTERNOS = 0
                rowDestino.IMPORTE_IMPUESTO_ICLYGN = 0
                rowDestino.IMPORTE_IMPUESTO_TH = 0
                rowDestino.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO = 0

                rowDestino.CANTIDAD_REMITIDO = 0
                rowDestino.CANTIDAD_ANULADO = 0
                rowDestino.CODIGO_ACTIVIDAD = SELECT_CODIGO_ACTIVIDAD(rowDestino.CODIGO, tipo_actividad)
                rowDestino.PRECIO_COMPRA = SELECT_PRECIO_COMPRA(rowDestino.CODIGO)

                '22/03/2023 FECHA DEL ULTIMO CAMBIO DE COSTO DEL ITEM...
                Dim fecha_cambio_costo As Date = SELECT_FECHA_COSTO(rowDestino.CODIGO)

                If fecha_cambio_costo <> Nothing Then
                    rowDestino.FECHA_PRECIO_COMPRA = fecha_cambio_costo
                Else
                    rowDestino.FECHA_PRECIO_COMPRA = Nothing
                End If

                rowDestino.BULTO = SELECT_BULTO(rowDestino.CODIGO)
                rowDestino.NUMERO_LOTE = String.Empty
                rowDestino.TIPO_ITEM_STOCK = String.Empty
                rowDestino.CODIGO_LISTA_PRECIOS = 0
                dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.AddVENTAS_FACTURAS_ITEMSRow(rowDestino)

                ' Totals are accumulated inline because no later pass over the items is made in
                ' this variant.
                t_importe_descuentos += rowDestino.IMPORTE_DESCUENTO
                total_comprobante += rowDestino.IMPORTE_TOTAL

            Next

        End Using

        ' The pedido rows are imported by column name into the invoice dataset so the draft keeps
        ' its link to them.
        For i As Integer = 0 To dsGenerarFacturasBorrador.VENTAS_FACTURAS_PEDIDOS.Count - 1

            Dim rowOrigen2 As DataSetGenerarFacturasBorrador.VENTAS_FACTURAS_PEDIDOSRow = dsGenerarFacturasBorrador.VENTAS_FACTURAS_PEDIDOS(i)
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS.ImportRow(rowOrigen2)

        Next

        ' The sum of line totals is passed both as the net gravado and as the invoice total, and
        ' every tax total is zero.
        oBORRADOR_VENTAS_FACTURAS.INSERT(fecha, TiposRegimenFacturacionENUM.REGIMEN_FACTURACION_COM_A, TiposFormaEmisionFacturaENUM.FORMA_EMISION_FE, 1, _
           numero_cliente, cliente_condicion_iva, cliente_tipo_documento, cliente_numero_documento, cliente_nombre, cliente_calle, _
           cliente_numero_casa, cliente_piso, cliente_dpto, cliente_localidad, cliente_cp, cliente_codigo_provincia, _
           TiposCondicionVentaENUM.CONDICION_VENTA_CREDITO, tipo_concepto_fe, fecha_desde, fecha_hasta, fecha_vence, TOTALDESCUENTOS, t_importe_descuentos, _
           total_comprobante, Decimal.Zero, Decimal.Zero, Decimal.Zero, Decimal.Zero, Decimal.Zero, Decimal.Zero, _
           Decimal.Zero, Decimal.Zero, Decimal.Zero, Decimal.Zero, Decimal.Zero, Decimal.Zero, _
           total_comprobante, Decimal.Zero, Decimal.Zero, descripcion, numero_vendedor, tipo_control_entrega, Short.MinValue, _
           Decimal.Zero, Short.MinValue, numero_unidad_negocio, numero_establecimiento, TiposMonedaENUM.PESOS, 1, dsVENTAS_FACTURAS)

        Return True

    End Function


    ''' <summary>
    ''' Follows the B calculation line by line: the final price contains the taxes, and the net and
    ''' IVA are derived back from it. The draft is stored under the non-fiscal regime and issue
    ''' form, the internal-tax row is added before the point-of-sale taxes, and no percepción rows
    ''' per rate are built.
    ''' </summary>
    Public Shared Function GenerarBorradorVentas1001(punto_venta As Integer, fecha As Date, numero_cliente As Integer, tipo_concepto_fe As TiposConceptoFacturaVentaENUM, fecha_desde As Date, fecha_hasta As Date, fecha_vence As Date, descripcion As String, numero_vendedor As Integer, tipo_control_entrega As TiposControlEntregaFacturaVentaENUM, tipo_actualizacion_stock As TiposActualizacionStockENUM, tipo_actividad As TiposActividadENUM, numero_unidad_negocio As Byte, numero_establecimiento As Short, dsGenerarFacturasBorrador As DataSetGenerarFacturasBorrador) As Boolean

        'BUSCA DATOS DEL COMPROBANTES
        Dim cliente_nombre As String
        Dim cliente_tipo_documento As Short
        Dim cliente_numero_documento As String
        Dim cliente_condicion_iva As TiposCondicionIVAClientesENUM
        Dim cliente_calle As String
        Dim cliente_numero_casa As String
        Dim cliente_piso As String
        Dim cliente_dpto As String
        Dim cliente_localidad As String
        Dim cliente_cp As String
        Dim cliente_codigo_provincia As Short

        'TOTALIZADORES DE LA FACTURA DE VENTA...
        Dim importe_redondeo_contable As Decimal = Decimal.Zero
        Dim importe_debe As Decimal = Decimal.Zero
        Dim importe_haber As Decimal = Decimal.Zero

        Dim TOTALDESCUENTOS As Decimal = Decimal.Zero
        Dim t_capi_neto_gravado As Decimal = Decimal.Zero
        Dim t_capi_neto_exento As Decimal = Decimal.Zero
        Dim t_capi_neto_no_gravado As Decimal = Decimal.Zero
        Dim t_imp_iva As Decimal = Decimal.Zero
        Dim t_imp_iii As Decimal = Decimal.Zero
        Dim t_imp_liquidos_internos_ICLYGN As Decimal = Decimal.Zero
        Dim t_impuesto_saludable_TH_Ley27595 As Decimal = Decimal.Zero
        Dim t_imp_otr_imp As Decimal = Decimal.Zero
        Dim t_imp_otros_tributos As Decimal = Decimal.Zero
        Dim total_comprobante As Decimal = Decimal.Zero

        Dim total_general As Decimal = Decimal.Zero

        Dim dsVENTAS_FACTURAS As New DataSetVENTAS_FACTURAS

        Dim total_impuesto_sobre_importe_total As Decimal

        'RECUPERA LOS DATOS DEL CLIENTE
        Using cnSQlServer As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnSQlServer.Open()

            Using cmd As New SqlCommand("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cnSQlServer)

                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", numero_cliente)

                Dim dr As SqlDataReader
                dr = cmd.ExecuteReader
                ' A missing client row makes the first column access throw, because Read's result
                ' is not checked.
                dr.Read()

                cliente_nombre = dr("NOMBRE").ToString
                cliente_tipo_documento = CShort(dr("TIPO_DOCUMENTO"))
                cliente_numero_documento = dr("numero_documento").ToString()
                cliente_condicion_iva = CByte(dr("condicion_iva"))
                cliente_calle = dr("calle").ToString
                cliente_numero_casa = dr("numero_casa").ToString
                cliente_piso = dr("piso").ToString
                cliente_dpto = dr("dpto").ToString
                cliente_localidad = dr("localidad").ToString
                cliente_cp = dr("cp").ToString
                If dr("codigo_provincia") IsNot DBNull.Value Then
                    cliente_codigo_provincia = CType(dr("codigo_provincia"), Short)
                Else
                    cliente_codigo_provincia = Short.MinValue
                End If

                dr.Close()

            End Using

            For i As Integer = 0 To dsGenerarFacturasBorrador.ITEMS.Count - 1

                Dim rowOrigen As DataSetGenerarFacturasBorrador.ITEMSRow = dsGenerarFacturasBorrador.ITEMS(i)
                Dim rowDestino As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.NewVENTAS_FACTURAS_ITEMSRow

                ' The IVA type is read once and used for both the type and the rate stored on the
                ' line.
                Dim tipo_porc_iva As TiposPorcentajeIvaENUM = SELECT_TIPO_PORCENTAJE_IVA(rowOrigen.CODIGO)

                rowDestino.RENGLON = i + 1
                rowDestino.CODIGO = rowOrigen.CODIGO
                rowDestino.DESCRIPCION = rowOrigen.DESCRIPCION
                rowDestino.TIPO_UNIDAD_MEDIDA = SELECT_TIPO_UNIDAD_MEDIDA(rowDestino.CODIGO)
                rowDestino.UNIDAD_MEDIDA = SELECT_UNIDAD_MEDIDA(rowDestino.CODIGO)
                rowDestino.CANTIDAD = rowOrigen.CANTIDAD
                rowDestino.TIPO_PORCENTAJE_IVA = CByte(tipo_porc_iva)
                ' The rate drives the final price, the bonificación on the final price, the
                ' discount and the gravado divisor, so a wrong rate here changes every amount on
                ' the line.
                rowDestino.PORCENTAJE_IVA = SELECT_PORCENTAJE(tipo_porc_iva)
                rowDestino.PRECIO_NETO = rowOrigen.PRECIO
                rowDestino.PRECIO_TABLA_ITEMS = rowOrigen.PRECIO
                'PARA EL EMISOR FISCAL B EL PRECIO_NETO SUMA AL IVA DEL ITEM EN CURSO EL IMPUESTO INTERNO...
                rowDestino.PORCENTAJE_BONIFICACION = rowOrigen.PORCENTAJE_BONIFICACION
                rowDestino.PORCENTAJE_IMPUESTO_INTERNO = SELECT_PORCENTAJE_IMPUESTO_INTERNO(rowOrigen.CODIGO)
                rowDestino.IMPUESTO_INTERNO_FIJO = SELECT_IMPUESTO_INTERNO_FIJO(rowOrigen.CODIGO)
                rowDestino.IMPUESTO_ICLYGN = SELECT_IMPUESTO_ICLYGN(rowOrigen.CODIGO)

                '10/03/2024 IMPUESTO SALUDABLE TH LEY 27595...
                rowDestino.IMPUESTO_TH = SELECT_IMPUESTO_TH(rowOrigen.CODIGO)

                'PRECIO FINAL PARA EL EMISOR FISCAL B MAS UNO O MAS DE LOS IMPUESTOS EXPLICITOS (29/09/2021)
                'PRECIO_FINAL = PRECIO_NETO + IVA + IMPUESTO_INTERNO + IMPUESTO_INTERNO_FIJO + IMPUESTO_ICLYGN + IMPUESTO_TH
                rowDestino.PRECIO = Redondeo(CALCULA_PRECIO_FINAL(rowDestino.PRECIO_NETO, rowDestino.PORCENTAJE_IVA, rowDestino.PORCENTAJE_IMPUESTO_INTERNO, rowDestino.IMPUESTO_INTERNO_FIJO, rowDestino.IMPUESTO_ICLYGN, rowDestino.IMPUESTO_TH), DECIMALES_PRECIO)

                'BONIFICACION PARA EL EMISOR FISCAL B SE CALCULA SOBRE EL PRECIO FINAL CON LOS IMPUESTOS EXPLICITOS DEL PRODUCTO O SERVICIO
                rowDestino.IMPORTE_BONIFICACION = Redondeo(rowDestino.PRECIO_NETO * (1 + rowDestino.PORCENTAJE_IVA / 100 + rowDestino.PORCENTAJE_IMPUESTO_INTERNO / 100) * rowDestino.CANTIDAD * rowDestino.PORCENTAJE_BONIFICACION / 100, 2)

                'ACTUALIZA NUEVAMENTE LOS IMPORTES DE IMPUESTOS ICLYGN E IMPUESTO TH. PERO ESTA VEZ MULTIPLICADOS POR LA CANTIDAD DEL ITEM VENTA...
                rowDestino.IMPORTE_IMPUESTO_ICLYGN = rowDestino.CANTIDAD * rowDestino.IMPUESTO_ICLYGN
                rowDestino.IMPORTE_IMPUESTO_TH = rowDestino.CANTIDAD * rowDestino.IMPUESTO_TH

                '31/01/2024 IMPORTE TOTAL DEL ITEM VENTA, YA INCLUIDO LOS IMPUESTOS INTERNOS EXPLICITOS ICLYGN Y TH
                rowDestino.IMPORTE_TOTAL = Redondeo(rowDestino.PRECIO * rowDestino.CANTIDAD - rowDestino.IMPORTE_BONIFICACION, 2)

                'SE CALCULA EL TOTAL DEL DESCUENTO SOBRE EL RENGLON CONSIDERANDO EL IVA Y CONSIDERANDO EL IMPUESTO INTERNO (27/01/2024)
                rowDestino.IMPORTE_DESCUENTO = Redondeo(Redondeo(((rowDestino.IMPORTE_TOTAL - (rowDestino.CANTIDAD * (rowDestino.IMPUESTO_INTERNO_FIJO + rowDestino.IMPUESTO_ICLYGN + rowDestino.IMPUESTO_TH))) * TOTALDESCUENTOS / 100), 2) / (1 + rowDestino.PORCENTAJE_IVA / 100 + rowDestino.PORCENTAJE_IMPUESTO_INTERNO / 100), 2)

                '31/01/2024 AGREGA EL CALCULO DEL IMPORTE GRAVADO
                rowDestino.IMPORTE_GRAVADO = Redondeo(((rowDestino.IMPORTE_TOTAL - (rowDestino.CANTIDAD * (rowDestino.IMPUESTO_INTERNO_FIJO + rowDestino.IMPUESTO_ICLYGN + rowDestino.IMPUESTO_TH))) / (1 + rowDestino.PORCENTAJE_IVA / 100 + rowDestino.PORCENTAJE_IMPUESTO_INTERNO / 100)) - rowDestino.IMPORTE_DESCUENTO, 2)

                rowDestino.IMPORTE_IVA = Redondeo(rowDestino.IMPORTE_GRAVADO * rowDestino.PORCENTAJE_IVA / 100, 2)

                ' The internal tax uses the bonificación on the net price. PRECIO_NETO 100,
                ' CANTIDAD 2 and 10 percent give 20.00, against an IMPORTE_BONIFICACION of 24.20
                ' at 21 percent IVA.
                Dim importe_bonificacion_general As Decimal = Redondeo((rowDestino.PRECIO_NETO * rowDestino.CANTIDAD * rowDestino.PORCENTAJE_BONIFICACION / 100), 2)

                rowDestino.IMPORTE_IMPUESTOS_INTERNOS = CalculaImporteImpuestosInternos(rowDestino.CANTIDAD, rowDestino.PRECIO_NETO, importe_bonificacion_general, rowDestino.IMPORTE_DESCUENTO, rowDestino.PORCENTAJE_IMPUESTO_INTERNO, rowDestino.IMPUESTO_INTERNO_FIJO)

                Select Case tipo_porc_iva

                    Case TiposPorcentajeIvaENUM.PORC_IVA_10_5, TiposPorcentajeIvaENUM.PORC_IVA_21, TiposPorcentajeIvaENUM.PORC_IVA_27, TiposPorcentajeIvaENUM.PORC_IVA_5

                        rowDestino.IMPORTE_EXENTO = 0
                        rowDestino.IMPORTE_NO_GRAVADO = 0

                    Case TiposPorcentajeIvaENUM.PORC_IVA_EXENTO

                        rowDestino.IMPORTE_GRAVADO = 0
                        rowDestino.IMPORTE_EXENTO = rowDestino.IMPORTE_TOTAL - rowDestino.IMPORTE_IMPUESTOS_INTERNOS - rowDestino.IMPORTE_DESCUENTO
                        rowDestino.IMPORTE_NO_GRAVADO = 0

                    Case TiposPorcentajeIvaENUM.PORC_IVA_NO_GRAVADO

                        rowDestino.IMPORTE_GRAVADO = 0
                        rowDestino.IMPORTE_EXENTO = 0
                        rowDestino.IMPORTE_NO_GRAVADO = rowDestino.IMPORTE_TOTAL - rowDestino.IMPORTE_IMPUESTOS_INTERNOS - rowDestino.IMPORTE_DESCUENTO

                    ' Any other IVA type keeps the computed gravado and only clears exento and no
                    ' gravado, so the line is treated as taxed.
                    Case Else
                        rowDestino.IMPORTE_NO_GRAVADO = 0
                        rowDestino.IMPORTE_EXENTO = 0
                End Select

                rowDestino.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO = 0
                rowDestino.CANTIDAD_REMITIDO = 0
                rowDestino.CANTIDAD_ANULADO = 0
                rowDestino.CODIGO_ACTIVIDAD = SELECT_CODIGO_ACTIVIDAD(rowDestino.CODIGO, tipo_actividad)
                rowDestino.PRECIO_COMPRA = SELECT_PRECIO_COMPRA(rowDestino.CODIGO)

                '22/03/2023 FECHA DEL ULTIMO CAMBIO DE COSTO DEL ITEM...
                Dim fecha_cambio_costo As Date = SELECT_FECHA_COSTO(rowDestino.CODIGO)
                If fecha_cambio_costo <> Nothing Then
                    rowDestino.FECHA_PRECIO_COMPRA = fecha_cambio_costo
                Else
                    rowDestino.FECHA_PRECIO_COMPRA = Nothing
                End If

                rowDestino.BULTO = SELECT_BULTO(rowDestino.CODIGO)
                rowDestino.NUMERO_LOTE = String.Empty
                rowDestino.TIPO_ITEM_STOCK = String.Empty
                rowDestino.CODIGO_LISTA_PRECIOS = 0
                dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.AddVENTAS_FACTURAS_ITEMSRow(rowDestino)

            Next

        End Using

        'ACA TOTALIZA LOS RENGLONES DEL COMPROBANTE PARA LUEGO PODER GENERAR
        'EL DETALLE DE LOS IMPUESTOS
        Dim t_importe_descuentos As Decimal = 0

        ' The totals are reset before the loop so that they come only from the item rows just
        ' built.
        t_capi_neto_gravado = 0
        t_capi_neto_exento = 0
        t_capi_neto_no_gravado = 0
        t_imp_iva = 0
        t_imp_iii = 0
        t_imp_liquidos_internos_ICLYGN = 0
        t_impuesto_saludable_TH_Ley27595 = 0
        t_imp_otr_imp = 0
        total_comprobante = 0

        For Each rowItems As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS

            'PARA EL ITEM EN CURSO...
            t_capi_neto_exento += rowItems.IMPORTE_EXENTO

            t_importe_descuentos += rowItems.IMPORTE_DESCUENTO

            'TOTALIZA IMPORTES DE NETOS GRAVADOS
            t_capi_neto_gravado += rowItems.IMPORTE_GRAVADO
            t_capi_neto_no_gravado += rowItems.IMPORTE_NO_GRAVADO

            'TOTALIZA IMPORTES DE IMPUESTOS EXPLICITOS...
            t_imp_iva += rowItems.IMPORTE_IVA
            t_imp_iii += rowItems.IMPORTE_IMPUESTOS_INTERNOS
            t_imp_liquidos_internos_ICLYGN += rowItems.IMPORTE_IMPUESTO_ICLYGN
            t_impuesto_saludable_TH_Ley27595 += rowItems.IMPORTE_IMPUESTO_TH
            t_imp_otr_imp += rowItems.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO

            'TOTAL COMPROBANTE...
            total_comprobante += rowItems.IMPORTE_TOTAL

        Next

        ' The merged internal-tax row is built only when the three internal-tax sums add up to
        ' something nonzero, and as the first tax row it gets RENGLON 1.
        If t_imp_iii + t_imp_liquidos_internos_ICLYGN + t_impuesto_saludable_TH_Ley27595 <> 0 Then

            Dim rowDestino As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow
            rowDestino = dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow
            rowDestino.RENGLON = dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.Rows.Count + 1
            rowDestino.TIPO_DETERMINACION = CByte(TiposTipoDeterminacionImpuestosENUM.IMPORTE_FIJO)
            rowDestino("CODIGO") = DBNull.Value
            rowDestino.DESCRIPCION = CONST_DESCRIPCION_IMPUESTOS_INTERNOS
            rowDestino.TIPO_IMPUESTO = CType(TiposImpuestosENUM.IMPUESTOS_INTERNOS, Byte)
            rowDestino("TIPO_JURISDICCION_IIBB") = DBNull.Value
            rowDestino.JURISDICCION_MUNICIPAL = String.Empty
            rowDestino("PORCENTAJE_IVA") = DBNull.Value
            rowDestino.BASE_IMPONIBLE = 0
            rowDestino.ALICUOTA = 0
            rowDestino.IMPORTE = Redondeo(t_imp_iii, 2) + Redondeo(t_imp_liquidos_internos_ICLYGN, 2) + Redondeo(t_impuesto_saludable_TH_Ley27595, 2)
            rowDestino.CODIGO_REGIMEN = String.Empty
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(rowDestino)

        End If

        ' Runs after the internal-tax row exists so the generated code sees every line. On failure
        ' nothing is stored and False is returned.
        If Not TOTALIZA_VENTAS_FACTURAS_IMPUESTOS(numero_cliente, oTABLA_CLIENTES.SELECT_CONDICION_IVA(numero_cliente), punto_venta, dsVENTAS_FACTURAS) Then
            Return False
        End If

        'RECALCULO TOTAL GENERAL DEL COMPROBANTE VENTA FISCAL B
        total_impuesto_sobre_importe_total = Redondeo(total_comprobante * TOTALDESCUENTOS / 100, 2)

        ' The total is the line totals less the general discount plus percepciones. With no
        ' discount and no percepción it equals the rounded sum of IMPORTE_TOTAL.
        total_general = Redondeo(total_comprobante, 2) - Redondeo(total_impuesto_sobre_importe_total, 2) + Redondeo(t_imp_otr_imp, 2)

        'PARA CONTROLAR EL REDONDEO CONTABLE...
        importe_debe = Redondeo(total_general, 2)
        ' Uses the same credit terms as the B variant. The difference is computed but, as in B,
        ' INSERT receives 0 in that position.
        importe_haber = Redondeo(t_capi_neto_gravado, 2) + Redondeo(t_capi_neto_exento, 2) + Redondeo(t_capi_neto_no_gravado, 2) + Redondeo(t_imp_iva, 2) + Redondeo(t_imp_otr_imp, 2) + Redondeo(t_imp_iii, 2)
        importe_redondeo_contable = importe_debe - importe_haber

        'PARA OTROS TOTALIZADORES DE LA CABECERA DE FACTURAS...
        Dim rowOrigen2 As DataSetGenerarFacturasBorrador.VENTAS_FACTURAS_PEDIDOSRow

        For i As Integer = 0 To dsGenerarFacturasBorrador.VENTAS_FACTURAS_PEDIDOS.Count - 1

            rowOrigen2 = dsGenerarFacturasBorrador.VENTAS_FACTURAS_PEDIDOS(i)
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS.ImportRow(rowOrigen2)

        Next

        ' Same header arguments as the B variant except the regime, the issue form and the numeric
        ' type passed fourth.
        oBORRADOR_VENTAS_FACTURAS.INSERT(fecha, TiposRegimenFacturacionENUM.REGIMEN_FACTURACION_NO_FISCAL, TiposFormaEmisionFacturaENUM.FORMA_EMISION_NO_FISCAL, 1001, _
               numero_cliente, cliente_condicion_iva, cliente_tipo_documento, cliente_numero_documento, cliente_nombre, cliente_calle, _
               cliente_numero_casa, cliente_piso, cliente_dpto, cliente_localidad, cliente_cp, cliente_codigo_provincia, _
               TiposCondicionVentaENUM.CONDICION_VENTA_CREDITO, tipo_concepto_fe, fecha_desde, fecha_hasta, fecha_vence, TOTALDESCUENTOS, t_importe_descuentos, _
               t_capi_neto_gravado, t_capi_neto_exento, t_capi_neto_no_gravado, t_imp_iva, t_imp_iii, t_imp_liquidos_internos_ICLYGN, _
               t_impuesto_saludable_TH_Ley27595, t_imp_otr_imp, Decimal.Zero, Decimal.Zero, Decimal.Zero, Decimal.Zero, t_imp_otros_tributos, _
               total_general, 0, 0, descripcion, numero_vendedor, tipo_control_entrega, Short.MinValue, _
               total_general, Short.MinValue, numero_unidad_negocio, numero_establecimiento, TiposMonedaENUM.PESOS, 1, dsVENTAS_FACTURAS)

        Return True

    End Function

    ''' <summary>
    ''' Adds one row to VENTAS_FACTURAS_IMPUESTOS for each point-of-sale tax that applies to this
    ''' client and yields a nonzero amount. The generated tax functions are given
    ''' VENTAS_FACTURAS_ITEMS, so every item row must be in the dataset before this is called.
    ''' Returns False when the generated tax code does not compile or a tax calculation reports a
    ''' failure.
    ''' </summary>
    Private Shared Function TOTALIZA_VENTAS_FACTURAS_IMPUESTOS(numero_cliente As Integer, tipo_condicion_iva_cliente As mTiposGeneral.TiposCondicionIVAClientesENUM, punto_venta As Integer, dsVENTAS_FACTURAS As DataSetVENTAS_FACTURAS) As Boolean

        'OBTIENE LOS IMPUESTOS QUE SE DEBEN PERCIBIR / RETENER EN LA FACTURA DE ACUERDO A LAS CONFIGURACIONES OPERATIVAS CONCERTADAS ENTRE EL PROVEEDOR EMISOR Y EL CLIENTE
        'CARGA LA TABLA DINAMICA DE IMPUESTOS, EN TIEMPO DE EJECUCION, PARA DISPONER DE LA FUNCION IIF QUE REPLICA FUNCINALIDAD TABLA PRINCIPAL ACCESS...
        IniciaCompilador()
        ' The order matters: the compiler is started, the source for the tax table is generated,
        ' and only then compiled. The tax collection is built from the compiled result.
        GenerarCodigoDinamico()

        ' A compile failure is shown to the user, the dynamic code is unloaded and False is
        ' returned.
        If Not CompilarCodigoDinamico() Then
            ' On a compile failure the collected compiler errors are shown, the dynamic code is
            ' unloaded and False is returned, so no tax rows are added.
            MostrarError(sbErroresCompilacion.ToString, "Compilando código dinámico de tabla de impuestos en evento New de formulario para emisión Comprobantes A", "Corregir la tabla de impuestos en Percepciones e impuestos en Parámetros.")
            TerminaCompilador()
            Return False
        End If

        'PONE EL FLAG EN FALSO PARA QUE SOLO EVALUE LA FORMA AUTOMATICA...
        IniciarColeccionImpuestos()

        ' All taxes start as not included; only the SQL passes below can mark one as included.
        For Each oImpuesto As ClassImpuesto In ColeccionImpuestos
            oImpuesto._inclusion_estatica = False
        Next

        'PARA SELECCIONAR EL CÓDIGO DE IMPUESTO EN EJECUCIÓN...
        Dim CLASSIMPUESTO_ACTIVO As ClassImpuesto
        Dim cmd As String

        ' First pass: a tax is marked as included when the point of sale has it configured for the
        ' client's IVA condition in the current period.
        Using cnSQlServer As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnSQlServer.Open()

            For Each CLASSIMPUESTO_ACTIVO In ColeccionImpuestos

                ' The period columns are rearranged by taking their last four characters and their
                ' first two characters joined with '/'. A stored value in month/year form,
                ' MM/YYYY, becomes YYYY/MM, so plain string comparison against @PERIODO orders
                ' periods by year and then by month.
                cmd = "SELECT TABLA_PUNTOS_VENTA_IMPUESTOS.* 
                                 FROM TABLA_PUNTOS_VENTA_IMPUESTOS 
                                 INNER JOIN TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA ON
                                 TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA.REGISTRO_CUIT = TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT AND 
                                 TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA.CODIGO = TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO
                                 WHERE 
                                 TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                 TABLA_PUNTOS_VENTA_IMPUESTOS.NUMERO = @NUMERO AND 
                                 TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO = @CODIGO_IMPUESTO AND 
                                 RIGHT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_DESDE, 4) + '/' + LEFT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_DESDE, 2) <= @PERIODO AND
                                 RIGHT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_HASTA, 4) + '/' + LEFT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_HASTA, 2) >= @PERIODO AND
                                 TIPO_CONDICION_IVA = @TIPO_CONDICION_IVA"

                Using cmd_impuesto_punto_venta As New SqlCommand(cmd, cnSQlServer)
                    cmd_impuesto_punto_venta.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    cmd_impuesto_punto_venta.Parameters.AddWithValue("@NUMERO", punto_venta)
                    cmd_impuesto_punto_venta.Parameters.AddWithValue("@CODIGO_IMPUESTO", CLASSIMPUESTO_ACTIVO.codigo)
                    ' The period is the month of Date.Today, not the invoice's fecha, so a draft
                    ' dated in another month is matched against the current month's configuration.
                    cmd_impuesto_punto_venta.Parameters.AddWithValue("@PERIODO", Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day), "yyyy/MM"))
                    cmd_impuesto_punto_venta.Parameters.AddWithValue("@TIPO_CONDICION_IVA", CByte(oTABLA_CLIENTES.SELECT_CONDICION_IVA(numero_cliente)))
                    Dim dr As SqlDataReader = cmd_impuesto_punto_venta.ExecuteReader
                    If dr.Read Then
                        ' Collection keys are "K" followed by the tax code. The WHERE clause fixes
                        ' CODIGO_IMPUESTO to the tax being looped, so this marks that same tax.
                        DirectCast(ColeccionImpuestos.Item("K" & dr("CODIGO_IMPUESTO").ToString), ClassImpuesto)._inclusion_estatica = True
                    End If
                    dr.Close()

                End Using

            Next

        End Using

        ' Second pass: a tax not matched by IVA condition can still be included when the point of
        ' sale has it for the client's IIBB condition. The pass only sets included, never clears
        ' it.
        Using cnSQlServer As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnSQlServer.Open()

            For Each CLASSIMPUESTO_ACTIVO In ColeccionImpuestos

                cmd = "SELECT TABLA_PUNTOS_VENTA_IMPUESTOS.* 
                                 FROM TABLA_PUNTOS_VENTA_IMPUESTOS 
                                 INNER JOIN TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB ON
                                 TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB.REGISTRO_CUIT = TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT AND 
                                 TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB.CODIGO = TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO
                                 WHERE 
                                 TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                 TABLA_PUNTOS_VENTA_IMPUESTOS.NUMERO = @NUMERO AND 
                                 TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO = @CODIGO_IMPUESTO AND 
                                 RIGHT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_DESDE, 4) + '/' + LEFT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_DESDE, 2) <= @PERIODO AND
                                 RIGHT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_HASTA, 4) + '/' + LEFT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_HASTA, 2) >= @PERIODO AND
                                 TIPO_CONDICION_IIBB = @TIPO_CONDICION_IIBB"

                Using cmd_impuesto_punto_venta As New SqlCommand(cmd, cnSQlServer)
                    cmd_impuesto_punto_venta.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    cmd_impuesto_punto_venta.Parameters.AddWithValue("@NUMERO", punto_venta)
                    cmd_impuesto_punto_venta.Parameters.AddWithValue("@CODIGO_IMPUESTO", CLASSIMPUESTO_ACTIVO.codigo)
                    cmd_impuesto_punto_venta.Parameters.AddWithValue("@PERIODO", Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day), "yyyy/MM"))
                    ' The IIBB condition is read from the client by SELECT_CONDICION_IIBB, while
                    ' the first pass uses the client's IVA condition.
                    cmd_impuesto_punto_venta.Parameters.AddWithValue("@TIPO_CONDICION_IIBB", SELECT_CONDICION_IIBB(numero_cliente))
                    Dim dr As SqlDataReader = cmd_impuesto_punto_venta.ExecuteReader
                    If dr.Read Then
                        DirectCast(ColeccionImpuestos.Item("K" & dr("CODIGO_IMPUESTO").ToString), ClassImpuesto)._inclusion_estatica = True
                    End If
                    dr.Close()

                End Using

            Next

        End Using


        'CHEQUEA QUE EL CLIENTE NO ESTE EXCLUIDO DEL IMPUESTO EN EJECUCIÓN
        Using cnSQlServer As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            ' Third pass: a client listed in the exclusion table for a tax has that tax cleared.
            ' Running last means an exclusion overrides both earlier passes.
            cnSQlServer.Open()

            For Each CLASSIMPUESTO_ACTIVO In ColeccionImpuestos

                cmd = "SELECT * FROM TABLA_CLIENTES_EXCLUSION_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                              " AND CODIGO_IMPUESTO = @CODIGO_IMPUESTO AND NUMERO = @NUMERO"

                Using cmd_impuesto_punto_venta As New SqlCommand(cmd, cnSQlServer)

                    cmd_impuesto_punto_venta.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    ' The tax code is converted with CInt here, while the two earlier passes send
                    ' it unconverted.
                    cmd_impuesto_punto_venta.Parameters.AddWithValue("@CODIGO_IMPUESTO", CInt(CLASSIMPUESTO_ACTIVO.codigo))
                    cmd_impuesto_punto_venta.Parameters.AddWithValue("@NUMERO", numero_cliente)

                    Dim dr As SqlDataReader = cmd_impuesto_punto_venta.ExecuteReader

                    If dr.Read Then
                        DirectCast(ColeccionImpuestos.Item("K" & dr("CODIGO_IMPUESTO").ToString), ClassImpuesto)._inclusion_estatica = False
                    End If

                    dr.Close()

                End Using

            Next

        End Using


        'INICIA PARAMETROS PARA LOS IMPUESTOS A CALCULAR...
        IniciarParametros(PERCREC.CREDITO, 0, tipo_condicion_iva_cliente, dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS)

        ' The flag is cleared before any generated function is called, so a True value after a
        ' call means that call set it.
        FALLA_CALCULO = False

        Dim importe_impuesto As Decimal
        Dim porcentaje_iva As Single
        Dim base_impuesto As Decimal
        Dim alicuota As Single


        'GRABA LA TABLA DE IMPUESTOS SI NO ESTA EXCLUIDO DEL CÁLCULO...
        'y si tiene importe...
        For Each CLASSIMPUESTO_ACTIVO In ColeccionImpuestos
            ' A tax is computed only when it is both not excluded from calculation and included by
            ' the passes above.
            If Not CLASSIMPUESTO_ACTIVO._excluir_calculo Then
                If CLASSIMPUESTO_ACTIVO._inclusion_estatica Then
                    ' The five generated calls are checked one at a time. The first that sets
                    ' FALLA_CALCULO shows FALLA_MENSAJE, unloads the dynamic code and returns
                    ' False; rows already added for earlier taxes stay in the local dataset, which
                    ' the caller then discards.
                    porcentaje_iva = CLASSIMPUESTO_ACTIVO.PORCIVA()
                    If FALLA_CALCULO Then
                        MessageBox.Show(FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        TerminaCompilador()
                        Return False
                    End If

                    base_impuesto = CLASSIMPUESTO_ACTIVO.BASE()
                    If FALLA_CALCULO Then
                        MessageBox.Show(FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        TerminaCompilador()
                        Return False
                    End If

                    alicuota = CLASSIMPUESTO_ACTIVO.ALIC()
                    If FALLA_CALCULO Then
                        MessageBox.Show(FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        TerminaCompilador()
                        Return False
                    End If

                    importe_impuesto = CLASSIMPUESTO_ACTIVO.IMPORTE()
                    If FALLA_CALCULO Then
                        MessageBox.Show(FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        TerminaCompilador()
                        Return False
                    End If

                    ' INCLUIR decides whether the computed amount goes into the invoice; an amount
                    ' with INCLUID other than SI is computed but not written.
                    Dim incluye_impuesto As Boolean = CLASSIMPUESTO_ACTIVO.INCLUIR() = INCLUID.SI
                    If FALLA_CALCULO Then
                        MessageBox.Show(FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        TerminaCompilador()
                        Return False
                    End If

                    'GRABA LA TABLA DE IMPUESTOS...
                    If importe_impuesto <> 0 Then

                        ' A tax row is written only when the amount is nonzero and INCLUIR allows
                        ' it.
                        If incluye_impuesto Then

                            Dim rowDestino As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow
                            rowDestino = dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow
                            ' Numbering continues from the rows already in the table. In the B and
                            ' 1001 variants the internal-tax row is already RENGLON 1, so the
                            ' first tax here gets 2.
                            rowDestino.RENGLON = dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.Count + 1
                            rowDestino.TIPO_DETERMINACION = CByte(4)
                            rowDestino.CODIGO = CLASSIMPUESTO_ACTIVO.codigo
                            rowDestino.DESCRIPCION = CLASSIMPUESTO_ACTIVO.descripcion
                            rowDestino.TIPO_IMPUESTO = CByte(CLASSIMPUESTO_ACTIVO.tipo_impuesto)
                            rowDestino.TIPO_JURISDICCION_IIBB = CLASSIMPUESTO_ACTIVO.tipo_jurisdiccion_iibb
                            rowDestino.JURISDICCION_MUNICIPAL = CLASSIMPUESTO_ACTIVO.jurisdiccion_municipal
                            rowDestino.PORCENTAJE_IVA = porcentaje_iva
                            rowDestino.BASE_IMPONIBLE = base_impuesto
                            rowDestino.ALICUOTA = alicuota
                            ' Only the amount is rounded to two places; base and alícuota are
                            ' stored as the generated code returned them.
                            rowDestino.IMPORTE = Redondeo(importe_impuesto, 2)
                            rowDestino.CODIGO_REGIMEN = CLASSIMPUESTO_ACTIVO.codigo_regimen
                            dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(rowDestino)

                        End If

                    End If

                End If

            End If

        Next

        'DESCARGO DE MEMORIA LA RUTINA DE CALCULO DE IMPUESTOS DINAMICOS (11/03/2021)
        TerminaCompilador()

        ' The dynamic code has already been unloaded when True is returned, so every exit shown in
        ' this function releases the compiled tax code first.
        Return True

    End Function
#End Region

End Class
