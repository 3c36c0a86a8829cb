''' <summary>
''' Rebuilds a sales invoice's item table, and for types A and B also its tax table, inside
''' dsVENTAS_FACTURAS from the rows of a movement dataset. TOTALIZA_AB works in two passes. The
''' first rewrites the derived net and final amounts in the movement rows, which are stored as
''' formatted strings. The second copies each movement row into a VENTAS_FACTURAS_ITEMS row with
''' IVA, the taxable/exempt split, internal taxes and the non-categorized perception. It then fills
''' VENTAS_FACTURAS_IMPUESTOS from an external tax calculation, per-rate perception rows, imported
''' tax rows and one combined internal-taxes row, numbering them through a shared RENGLON counter.
''' TOTALIZA_C copies type C movement rows with zero IVA, applying only a discount and a surcharge.
''' </summary>
Public Class oMovimientos_ventas_facturas_totaliza

    ''' <summary>
    ''' Changes the movement ITEMS rows in place and rebuilds both target tables. It returns False
    ''' only when the tax table calculation returns False, and True otherwise, including the early
    ''' Remito exit. A signo_comprobante of -1 skips that calculation and the perception rows.
    ''' </summary>
    Public Shared Function TOTALIZA_AB(ByVal dsVENTAS_FACTURAS As Fenix_Datos_GT.DataSetVENTAS_FACTURAS, ByVal dsSetMovimientos_ventas_facturas As DataSetMovimientos_ventas_facturas, ByVal dsMovimientos_ventas_facturas_impuestos As DataSetMovimientos_ventas_facturas_impuestos, ByVal tipo_comprobante As Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM, ByVal signo_comprobante As Integer, ByVal numero_cliente As Integer, ByVal punto_venta As Integer, ByVal tipo_condicion_iva As Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM, ByVal tipo_actividad As Fenix_Datos_GT.mTiposGeneral.TiposActividadENUM, ByVal porcentaje_descuento As Decimal) As Boolean

        ' Running RENGLON counter for tax rows; before the internal-taxes row is added it is
        ' raised to the highest RENGLON present, so that row gets the next number.
        Dim numero_renglon As Short
        Dim fila_impuesto As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow

        ' CONTROL DE TASAS 10,5 Y 27
        Dim renglones_base27() As DataRow
        ' renglones_base105 receives the Iva21 rows and renglones_base5 receives the Iva10 rows,
        ' as filtered further down.
        Dim renglones_base105() As DataRow
        Dim renglones_base5() As DataRow

        ' Accumulate the internal, ICLYGN and TH amounts of all items, which are folded into a
        ' single tax row at the end.
        Dim file_impuestos_internos As Decimal
        Dim file_impuestos_iclygn As Decimal
        Dim file_impuestos_th As Decimal

        Dim fila As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow
        Dim porcentaje_bonificacion As Decimal
        Dim fila_movimiento As DataSetMovimientos_ventas_facturas.ITEMSRow
        Dim discrimina_iva As Boolean

        ' Both target tables are emptied first, so repeated calls rebuild them instead of
        ' appending duplicate rows.
        dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Clear()
        dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.Clear()

        ' The first pass must run before the second loop, which reads the IMPORTE_TOTAL_NETO,
        ' PRECIO_FINAL and IMPORTE_TOTAL_FINAL strings written here. Decimal.Parse uses the
        ' current culture and throws on text that is not a number.
        For Each fila_movimiento In dsSetMovimientos_ventas_facturas.ITEMS
            Dim cantidad As Decimal = Decimal.Parse(fila_movimiento.CANTIDAD)
            Dim precio_neto As Decimal = Decimal.Parse(fila_movimiento.PRECIO_NETO)
            Dim importe_bonificacion_neto As Decimal = Decimal.Parse(fila_movimiento.IMPORTE_BONIFICACION_NETO)

            ' The final unit price is rounded to DECIMALES_PRECIO before it is multiplied by the
            ' quantity, so the line total equals the shown unit price times the quantity.
            Dim precio_final As Decimal = Module2.Redondeo(Fenix_Datos_GT.mDB.CALCULA_PRECIO_FINAL(precio_neto, fila_movimiento.PORCENTAJE_IVA, fila_movimiento.PORCENTAJE_IMPUESTO_INTERNO, fila_movimiento.IMPUESTO_INTERNO_FIJO, fila_movimiento.IMPUESTO_ICLYGN, fila_movimiento.IMPUESTO_TH), Fenix_Datos_GT.mVariablesGlobales.DECIMALES_PRECIO)
            ' Net line total is quantity times net price minus net bonus, kept to two decimals;
            ' for example 3 × 10.00 − 1.50 = 28.50.
            fila_movimiento.IMPORTE_TOTAL_NETO = Format((cantidad * precio_neto) - importe_bonificacion_neto, Fenix_Datos_GT.mDB.FORMATO_NUMERICO_SIMPLE(2))
            ' El precio final redondeado tiene que multiplicarse por la cantidad 
            fila_movimiento.PRECIO_FINAL = Format(precio_final, Fenix_Datos_GT.mDB.FORMATO_NUMERICO_SIMPLE(Fenix_Datos_GT.mVariablesGlobales.DECIMALES_PRECIO))
            ' The net bonus is grossed up only by the IVA and percentage internal-tax rates; fixed
            ' internal, ICLYGN and TH amounts do not reduce it. For example, 1.50 at 21% IVA and
            ' 0% internal tax gives 1.815 before formatting.
            fila_movimiento.IMPORTE_BONIFICACION_FINAL = Format(importe_bonificacion_neto * (1 + (fila_movimiento.PORCENTAJE_IVA / 100) + (fila_movimiento.PORCENTAJE_IMPUESTO_INTERNO / 100)), Fenix_Datos_GT.mDB.FORMATO_NUMERICO_SIMPLE(2))
            ' The bonus is parsed back from its formatted string, so the two-decimal value is what
            ' gets subtracted from quantity times the rounded final price.
            fila_movimiento.IMPORTE_TOTAL_FINAL = Format((cantidad * precio_final) - Decimal.Parse(fila_movimiento.IMPORTE_BONIFICACION_FINAL), Fenix_Datos_GT.mDB.FORMATO_NUMERICO_SIMPLE(2))
        Next fila_movimiento

        ' Ver si discrimina iva el comprobante
        discrimina_iva = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_DISCRIMINA_IVA(CType(tipo_comprobante, Short))
        ' The second pass creates exactly one item row per movement row, in the same order.
        For i As Integer = 0 To dsSetMovimientos_ventas_facturas.ITEMS.Rows.Count - 1

            fila_movimiento = dsSetMovimientos_ventas_facturas.ITEMS.Rows(i)
            Dim precio As Decimal = 0
            Dim importe_total As Decimal = 0
            ' PRECIO and IMPORTE_TOTAL carry net values when the voucher discriminates IVA and
            ' final, tax-inclusive values otherwise; PRECIO_NETO is always the net price.
            If discrimina_iva Then
                precio = Decimal.Parse(fila_movimiento.PRECIO_NETO)
                importe_total = Decimal.Parse(fila_movimiento.IMPORTE_TOTAL_NETO)
            Else
                precio = Decimal.Parse(fila_movimiento.PRECIO_FINAL)
                importe_total = Decimal.Parse(fila_movimiento.IMPORTE_TOTAL_FINAL)
            End If

            Dim cantidad As Decimal = Decimal.Parse(fila_movimiento.CANTIDAD)
            Dim precio_neto As Decimal = Decimal.Parse(fila_movimiento.PRECIO_NETO)
            Dim importe_total_neto As Decimal = Decimal.Parse(fila_movimiento.IMPORTE_TOTAL_NETO)
            porcentaje_bonificacion = Decimal.Parse(fila_movimiento.PORCENTAJE_BONIFICACION) ' Si hubiese bonificación.
            Dim importe_bonificacion As Decimal = Decimal.Parse(fila_movimiento.IMPORTE_BONIFICACION_NETO)
            ' The global discount applies to the net total after the bonus and is not rounded; for
            ' example, 28.50 at 10% gives 2.85.
            Dim importe_descuento As Decimal = (importe_total_neto * porcentaje_descuento) / 100

            fila = dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.NewVENTAS_FACTURAS_ITEMSRow
            fila.RENGLON = fila_movimiento.RENGLON
            fila.CODIGO = fila_movimiento.CODIGO
            fila.DESCRIPCION = fila_movimiento.DESCRIPCION
            fila.TIPO_UNIDAD_MEDIDA = fila_movimiento.TIPO_UNIDAD_MEDIDA
            fila.UNIDAD_MEDIDA = fila_movimiento.UNIDAD_MEDIDA
            fila.CANTIDAD = cantidad
            ' Se asignan los precios según discrimine o no discrimine iva
            fila.PRECIO = precio
            fila.PRECIO_NETO = precio_neto
            fila.TIPO_PORCENTAJE_IVA = fila_movimiento.TIPO_PORCENTAJE_IVA
            fila.PORCENTAJE_IVA = fila_movimiento.PORCENTAJE_IVA
            fila.PORCENTAJE_BONIFICACION = porcentaje_bonificacion
            fila.IMPORTE_BONIFICACION = importe_bonificacion
            fila.PORCENTAJE_IMPUESTO_INTERNO = fila_movimiento.PORCENTAJE_IMPUESTO_INTERNO
            fila.IMPUESTO_INTERNO_FIJO = fila_movimiento.IMPUESTO_INTERNO_FIJO
            fila.IMPUESTO_ICLYGN = fila_movimiento.IMPUESTO_ICLYGN
            fila.IMPUESTO_TH = fila_movimiento.IMPUESTO_TH

            ' ICLYGN and TH are per-unit fixed amounts multiplied by the quantity, so neither the
            ' bonus nor the discount reduces them.
            fila.IMPORTE_IMPUESTO_ICLYGN = cantidad * fila.IMPUESTO_ICLYGN
            fila.IMPORTE_IMPUESTO_TH = cantidad * fila.IMPUESTO_TH

            ' This rounded IMPORTE_TOTAL also serves as the base of the non-categorized perception
            ' below and of the perception rows' BASE_IMPONIBLE.
            fila.IMPORTE_TOTAL = Module2.Redondeo(importe_total, 2)
            fila.IMPORTE_DESCUENTO = importe_descuento

            ' SE CALCULA EN BASE A LOS PORCENTAJES DE IMPUESTOS INTERNOS Fijos, no por proporcion de cada item
            fila.IMPORTE_IMPUESTOS_INTERNOS = Fenix_Datos_GT.mDB.CalculaImporteImpuestosInternos(fila.CANTIDAD, fila.PRECIO_NETO, fila.IMPORTE_BONIFICACION, fila.IMPORTE_DESCUENTO, fila.PORCENTAJE_IMPUESTO_INTERNO, fila.IMPUESTO_INTERNO_FIJO)

            ' IVA is taken on the net total minus the discount and is left unrounded; for example
            ' (28.50 − 2.85) × 21 / 100 = 5.3865.
            Dim importe_total_menos_descuento As Decimal = importe_total_neto - importe_descuento
            fila.IMPORTE_IVA = (importe_total_menos_descuento * fila.PORCENTAJE_IVA) / 100

            ' The discounted net goes into exactly one of gravado, exento or no gravado, and Iva0
            ' counts as exempt. Any other TIPO_PORCENTAJE_IVA value leaves these three columns
            ' unassigned.
            Select Case fila.TIPO_PORCENTAJE_IVA
                Case Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.Iva21, _
                    Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.Iva10, _
                    Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.Iva27, _
                    Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.Iva5
                    fila.IMPORTE_GRAVADO = Module2.Redondeo(importe_total_menos_descuento, 2)
                    fila.IMPORTE_EXENTO = 0
                    fila.IMPORTE_NO_GRAVADO = 0
                Case Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.Exento
                    fila.IMPORTE_GRAVADO = 0
                    fila.IMPORTE_EXENTO = Module2.Redondeo(importe_total_menos_descuento, 2)
                    fila.IMPORTE_NO_GRAVADO = 0
                Case Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.No_Gravado
                    fila.IMPORTE_GRAVADO = 0
                    fila.IMPORTE_EXENTO = 0
                    fila.IMPORTE_NO_GRAVADO = Module2.Redondeo(importe_total_menos_descuento, 2)
                Case Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.Iva0
                    fila.IMPORTE_GRAVADO = 0
                    fila.IMPORTE_EXENTO = Module2.Redondeo(importe_total_menos_descuento, 2)
                    fila.IMPORTE_NO_GRAVADO = 0

            End Select

            ' For Resp_No_Categ customers the perception is half the IVA rate applied to
            ' IMPORTE_TOTAL, rounded per item; for example 28.50 × 21 / 2 / 100 = 2.9925, which
            ' becomes 2.99. For all other customers it is zero.
            If tipo_condicion_iva = Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.Resp_No_Categ Then
                fila.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO = Module2.Redondeo((fila.IMPORTE_TOTAL * fila.PORCENTAJE_IVA) / 2 / 100, 2) ' 50% es iva, 50% ganancia
            Else
                fila.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO = 0
            End If

            fila.CANTIDAD_REMITIDO = fila_movimiento.CANTIDAD_REMITIDO
            fila.CANTIDAD_ANULADO = 0
            ' Activity code, purchase price, cost date and bulk are each looked up separately by
            ' CODIGO for every item.
            fila.CODIGO_ACTIVIDAD = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_CODIGO_ACTIVIDAD(fila_movimiento.CODIGO, tipo_actividad)
            fila.PRECIO_COMPRA = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_PRECIO_COMPRA(fila_movimiento.CODIGO, Nothing)
            Dim fecha_precio_compra As Date = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(fila_movimiento.CODIGO, Nothing)
            ' Date.MinValue is the value tested for a missing cost date; FECHA_PRECIO_COMPRA ends
            ' up holding either the looked-up date or Date.MinValue.
            If Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(fila_movimiento.CODIGO, Nothing) <> Date.MinValue Then
                fila.FECHA_PRECIO_COMPRA = fecha_precio_compra
            Else
                fila.FECHA_PRECIO_COMPRA = Date.MinValue
            End If
            fila.BULTO = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_BULTO(fila_movimiento.CODIGO)
            fila.NUMERO_LOTE = fila_movimiento.NUMERO_LOTE
            fila.TIPO_ITEM_STOCK = fila_movimiento.TIPO_ITEM_STOCK
            fila.CODIGO_LISTA_PRECIOS = fila_movimiento.CODIGO_LISTA_PRECIOS
            fila.PRECIO_TABLA_ITEMS = fila_movimiento.PRECIO_TABLA_ITEMS

            dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.AddVENTAS_FACTURAS_ITEMSRow(fila)
        Next

        dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.Clear()
        ' A Remito returns here with the items built and the tax table empty, so no calculated,
        ' imported or internal-tax rows are added.
        If tipo_comprobante = Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Remito Then
            Return True
        End If
        ' Perception rows are numbered from 1.
        numero_renglon = 0

        ' With sign -1, both the tax table calculation and the perception rows are skipped, but
        ' imported rows and the internal-taxes row are still added.
        If (signo_comprobante <> -1) Then

            ' The calculation receives the freshly built items table. On failure the function
            ' stops, leaving the items in place and adding no imported or internal-tax rows.
            If Not oMovimientos_ventas_facturas_impuestos_calculo.VENTAS_IMPUESTOS_TABLA_IMPUESTOS_VENTAS(numero_cliente, punto_venta, tipo_condicion_iva, signo_comprobante, porcentaje_descuento, dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS) Then
                Return False
            End If

            ' Controla si existen los tres tipos de iva
            If Not discrimina_iva Then
                Dim base_renglon27 As Decimal = 0
                Dim percepcion_renglon27 As Decimal = 0
                ' The filter is built from the enum's numeric value turned into text.
                renglones_base27 = dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Select("TIPO_PORCENTAJE_IVA = " & CStr(Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.Iva27)) ' ASI BUSCO LA TASA 27
                For i As Integer = 0 To renglones_base27.Count - 1
                    ' BASE_IMPONIBLE is rounded once on the summed totals, but IMPORTE adds
                    ' perceptions already rounded per item, so IMPORTE can differ by cents from
                    ' ALICUOTA times the base.
                    base_renglon27 = base_renglon27 + CDec(renglones_base27(i)("IMPORTE_TOTAL"))
                    percepcion_renglon27 = percepcion_renglon27 + CDec(renglones_base27(i)("IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO"))
                Next i
                ' Every perception is zero unless the customer is Resp_No_Categ, so other
                ' customers never get these rows.
                If percepcion_renglon27 <> 0 Then ' ES POSIBLE QUE NO EXISTA, QUE ESTE EXENTO
                    numero_renglon = numero_renglon + 1
                    fila_impuesto = dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow()
                    fila_impuesto.RENGLON = numero_renglon
                    fila_impuesto.TIPO_DETERMINACION = Fenix_Datos_GT.mTiposGeneral.TiposDeterminacionImpuestoENUM.DeterminacionPercenpcion
                    fila_impuesto.CODIGO = DBNull.Value
                    fila_impuesto.DESCRIPCION = Fenix_Datos_GT.mCONSTANTES.CONST_DESCRIPCION_PERC_NO_CATEGORIZADOS
                    fila_impuesto.TIPO_IMPUESTO = Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM.IVA
                    fila_impuesto.TIPO_JURISDICCION_IIBB = DBNull.Value
                    fila_impuesto.JURISDICCION_MUNICIPAL = ""
                    fila_impuesto.ALICUOTA = 13.5
                    fila_impuesto.PORCENTAJE_IVA = 27
                    fila_impuesto.BASE_IMPONIBLE = Module2.Redondeo(base_renglon27, 2)
                    fila_impuesto.IMPORTE = percepcion_renglon27
                    fila_impuesto.CODIGO_REGIMEN = ""
                    dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(fila_impuesto)
                End If

                ' The same accumulators are reused for the 21% block and must be reset here, or
                ' the 27% sums would carry over.
                base_renglon27 = 0
                percepcion_renglon27 = 0
                renglones_base105 = dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Select("TIPO_PORCENTAJE_IVA = " & CStr(Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.Iva21)) ' ASI BUSCO LA TASA 21
                For i As Integer = 0 To renglones_base105.Count - 1
                    ' These column names are written in lowercase; DataRow lookup by name in
                    ' ADO.NET ignores case when the name is unique.
                    base_renglon27 = base_renglon27 + CDec(renglones_base105(i)("importe_total"))
                    percepcion_renglon27 = percepcion_renglon27 + CDec(renglones_base105(i)("importe_percepcion_iva_no_categorizado"))
                Next

                If percepcion_renglon27 <> 0 Then
                    numero_renglon = numero_renglon + 1
                    fila_impuesto = dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow()
                    fila_impuesto.RENGLON = numero_renglon
                    fila_impuesto.TIPO_DETERMINACION = Fenix_Datos_GT.mTiposGeneral.TiposDeterminacionImpuestoENUM.DeterminacionPercenpcion
                    fila_impuesto.CODIGO = DBNull.Value
                    fila_impuesto.DESCRIPCION = Fenix_Datos_GT.mCONSTANTES.CONST_DESCRIPCION_PERC_NO_CATEGORIZADOS
                    fila_impuesto.TIPO_IMPUESTO = Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM.IVA
                    fila_impuesto.TIPO_JURISDICCION_IIBB = DBNull.Value
                    fila_impuesto.JURISDICCION_MUNICIPAL = ""
                    fila_impuesto.BASE_IMPONIBLE = Module2.Redondeo(base_renglon27, 2)
                    fila_impuesto.ALICUOTA = 10.5
                    fila_impuesto.PORCENTAJE_IVA = 21
                    fila_impuesto.IMPORTE = percepcion_renglon27
                    fila_impuesto.CODIGO_REGIMEN = ""
                    dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(fila_impuesto)
                End If

                ' Reset the accumulators again for the 10.5% block, which selects Iva10 rows.
                base_renglon27 = 0
                percepcion_renglon27 = 0
                renglones_base5 = dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Select("TIPO_PORCENTAJE_IVA = " & CStr(Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.Iva10)) ' ASI BUSCO LA TASA 10,5
                For i As Integer = 0 To renglones_base5.Count - 1
                    base_renglon27 = base_renglon27 + CDec(renglones_base5(i)("IMPORTE_TOTAL"))
                    percepcion_renglon27 = percepcion_renglon27 + CDec(renglones_base5(i)("IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO"))
                Next

                If percepcion_renglon27 <> 0 Then
                    numero_renglon = numero_renglon + 1
                    fila_impuesto = dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow()
                    fila_impuesto.RENGLON = numero_renglon
                    fila_impuesto.TIPO_DETERMINACION = Fenix_Datos_GT.mTiposGeneral.TiposDeterminacionImpuestoENUM.DeterminacionPercenpcion

                    fila_impuesto.CODIGO = DBNull.Value
                    fila_impuesto.DESCRIPCION = Fenix_Datos_GT.mCONSTANTES.CONST_DESCRIPCION_PERC_NO_CATEGORIZADOS
                    fila_impuesto.TIPO_IMPUESTO = Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM.IVA
                    fila_impuesto.TIPO_JURISDICCION_IIBB = DBNull.Value
                    fila_impuesto.JURISDICCION_MUNICIPAL = ""
                    fila_impuesto.BASE_IMPONIBLE = Module2.Redondeo(base_renglon27, 2)
                    fila_impuesto.ALICUOTA = 5.25
                    fila_impuesto.PORCENTAJE_IVA = 10.5
                    fila_impuesto.IMPORTE = percepcion_renglon27
                    fila_impuesto.CODIGO_REGIMEN = ""
                    dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(fila_impuesto)
                End If

            End If
        End If

        ' Only movement tax rows not marked BORRADO are copied. ImportRow keeps their own RENGLON
        ' values rather than taking numbers from numero_renglon.
        For i As Integer = 0 To dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.Count - 1
            If Not dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS(i).BORRADO Then
                dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.ImportRow(dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS(i))
            End If
        Next i

        ' Raises numero_renglon to the highest RENGLON present. For example, perception rows 1–2
        ' and imported rows 1–4 give 4, so the internal-taxes row becomes 5.
        For Each fila_impuesto In dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS
            If numero_renglon < fila_impuesto.RENGLON Then
                numero_renglon = fila_impuesto.RENGLON
            End If
        Next

        ' SUMATORIA PARA IMPORTE IMPUESTOS INTERNOS POR PORCENTAJE
        file_impuestos_internos = 0
        file_impuestos_iclygn = 0
        file_impuestos_th = 0
        ' Sums across every item regardless of its IVA type; the per-item amounts are unrounded
        ' and are rounded once when the row is written.
        For Each fila In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS
            file_impuestos_internos = file_impuestos_internos + fila.IMPORTE_IMPUESTOS_INTERNOS
            file_impuestos_iclygn = file_impuestos_iclygn + fila.IMPORTE_IMPUESTO_ICLYGN
            file_impuestos_th = file_impuestos_th + fila.IMPORTE_IMPUESTO_TH
        Next


        ' A single combined row is added only when the total of the three taxes is not zero.
        If file_impuestos_internos + file_impuestos_iclygn + file_impuestos_th <> 0 Then
            numero_renglon = numero_renglon + 1
            fila_impuesto = dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow()
            fila_impuesto.RENGLON = numero_renglon
            fila_impuesto.TIPO_DETERMINACION = Fenix_Datos_GT.mTiposGeneral.TiposDeterminacionImpuestoENUM.DeterminacionPorTipoValor
            fila_impuesto.CODIGO = DBNull.Value
            fila_impuesto.DESCRIPCION = Fenix_Datos_GT.mCONSTANTES.CONST_DESCRIPCION_IMPUESTOS_INTERNOS
            ' The tributo code from SELECT_TIPO_TRIBUTO_AFIP is narrowed with CByte, which throws
            ' OverflowException outside 0–255. Base and rate stay zero because the amount mixes
            ' percentage and fixed taxes.
            fila_impuesto.TIPO_IMPUESTO = CByte(Fenix_Datos_GT.oTIPOS_IMPUESTO.SELECT_TIPO_TRIBUTO_AFIP(Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM.ImpuestoInternos))
            fila_impuesto.TIPO_JURISDICCION_IIBB = DBNull.Value
            fila_impuesto.JURISDICCION_MUNICIPAL = ""
            fila_impuesto.PORCENTAJE_IVA = DBNull.Value
            fila_impuesto.BASE_IMPONIBLE = 0
            fila_impuesto.ALICUOTA = 0
            fila_impuesto.IMPORTE = Module2.Redondeo(file_impuestos_internos + file_impuestos_iclygn + file_impuestos_th, 2)
            fila_impuesto.CODIGO_REGIMEN = ""
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(fila_impuesto)

        End If
        TOTALIZA_AB = True

    End Function

    ''' <summary>
    ''' Rebuilds only the items table for type C vouchers and always returns True.
    ''' VENTAS_FACTURAS_IMPUESTOS is not cleared here, so rows left from an earlier call remain.
    ''' </summary>
    Public Shared Function TOTALIZA_C(ByVal dsVENTAS_FACTURAS As Fenix_Datos_GT.DataSetVENTAS_FACTURAS, ByVal dsMovimientos_ventas_facturas_C As DataSetMovimientos_ventas_facturas_C, ByVal tipo_actividad As Fenix_Datos_GT.mTiposGeneral.TiposActividadENUM, ByVal porcentaje_descuento As Decimal, ByVal porcentaje_recargo As Decimal) As Boolean

        Dim fila As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow
        Dim fila_movimiento As DataSetMovimientos_ventas_facturas_C.ITEMSRow

        ' Sólo se toma en cuenta el Importe Total
        dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows.Clear()
        For i As Integer = 0 To dsMovimientos_ventas_facturas_C.ITEMS.Rows.Count - 1
            fila_movimiento = dsMovimientos_ventas_facturas_C.ITEMS.Rows(i)

            fila = dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.NewVENTAS_FACTURAS_ITEMSRow
            ' Despite its name, this variable holds the undiscounted IMPORTE_TOTAL, which is the
            ' base for both the discount and the surcharge.
            Dim importe_total_menos_descuento As Decimal = fila_movimiento.IMPORTE_TOTAL
            ' SE CALCULAN DESCUENTO Y RECARGO Y SE OBTIENE EL IMPORTE TOTAL GRAVADO DE ESTE ITEM 
            Dim descuento As Decimal = (importe_total_menos_descuento * porcentaje_descuento) / 100
            Dim recargo As Decimal = (importe_total_menos_descuento * porcentaje_recargo) / 100
            ' The net adjustment is discount minus surcharge and is negative when the surcharge is
            ' larger; for example, a total of 100 with a 10% discount and 5% surcharge gives 10 −
            ' 5 = 5, so IMPORTE_GRAVADO is 95.
            Dim importe_becf As Decimal = descuento - recargo ' BECF
            fila.RENGLON = fila_movimiento.RENGLON
            fila.CODIGO = fila_movimiento.CODIGO
            fila.DESCRIPCION = fila_movimiento.DESCRIPCION
            fila.TIPO_UNIDAD_MEDIDA = fila_movimiento.TIPO_UNIDAD_MEDIDA
            fila.UNIDAD_MEDIDA = fila_movimiento.UNIDAD_MEDIDA
            ' CANTIDAD, PRECIO and PORCENTAJE_BONIFICACION come in as strings and are parsed,
            ' while IMPORTE_TOTAL and IMPORTE_BONIFICACION are assigned directly. PRECIO fills
            ' both PRECIO and PRECIO_NETO.
            fila.CANTIDAD = Decimal.Parse(fila_movimiento.CANTIDAD)
            fila.PRECIO = Decimal.Parse(fila_movimiento.PRECIO)
            fila.PRECIO_NETO = Decimal.Parse(fila_movimiento.PRECIO)
            fila.PORCENTAJE_BONIFICACION = Decimal.Parse(fila_movimiento.PORCENTAJE_BONIFICACION)
            ' No IVA is kept for these items, so the rate type, rate, IVA amount and perception
            ' are all zero.
            fila.TIPO_PORCENTAJE_IVA = 0
            fila.PORCENTAJE_IVA = 0
            fila.IMPORTE_DESCUENTO = importe_becf '  BECF   descuento - recargo
            fila.IMPORTE_BONIFICACION = fila_movimiento.IMPORTE_BONIFICACION
            ' IMPORTE_GRAVADO is left unrounded and carries the whole adjusted total, since exento
            ' and no gravado are zero.
            fila.IMPORTE_GRAVADO = fila_movimiento.IMPORTE_TOTAL - importe_becf
            fila.IMPORTE_EXENTO = 0
            fila.IMPORTE_NO_GRAVADO = 0
            fila.IMPORTE_IVA = 0
            fila.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO = 0
            ' IMPORTE_TOTAL keeps the pre-adjustment amount, so it differs from IMPORTE_GRAVADO by
            ' exactly IMPORTE_DESCUENTO.
            fila.IMPORTE_TOTAL = fila_movimiento.IMPORTE_TOTAL
            fila.CANTIDAD_REMITIDO = fila_movimiento.CANTIDAD_REMITIDO

            fila.CANTIDAD_ANULADO = 0
            fila.CODIGO_ACTIVIDAD = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_CODIGO_ACTIVIDAD(fila_movimiento.CODIGO, tipo_actividad)
            ' Every internal, ICLYGN and TH field is zeroed, so no internal-taxes total can come
            ' from these items.
            fila.PORCENTAJE_IMPUESTO_INTERNO = 0
            fila.IMPUESTO_INTERNO_FIJO = 0
            fila.IMPUESTO_ICLYGN = 0
            fila.IMPUESTO_TH = 0
            fila.IMPORTE_IMPUESTOS_INTERNOS = 0
            fila.IMPORTE_IMPUESTO_ICLYGN = 0
            fila.IMPORTE_IMPUESTO_TH = 0
            fila.PRECIO_COMPRA = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_PRECIO_COMPRA(fila_movimiento.CODIGO, Nothing)
            Dim fecha_precio_compra As Date = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(fila_movimiento.CODIGO, Nothing)
            If Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(fila_movimiento.CODIGO, Nothing) <> Date.MinValue Then
                fila.FECHA_PRECIO_COMPRA = fecha_precio_compra
            Else
                fila.FECHA_PRECIO_COMPRA = Date.MinValue
            End If
            fila.BULTO = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_BULTO(fila_movimiento.CODIGO)
            fila.NUMERO_LOTE = fila_movimiento.NUMERO_LOTE
            fila.TIPO_ITEM_STOCK = fila_movimiento.TIPO_ITEM_STOCK
            fila.CODIGO_LISTA_PRECIOS = fila_movimiento.CODIGO_LISTA_PRECIOS
            fila.PRECIO_TABLA_ITEMS = fila_movimiento.PRECIO_TABLA_ITEMS

            dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.AddVENTAS_FACTURAS_ITEMSRow(fila)

        Next

        TOTALIZA_C = True

    End Function


End Class
