' Recalculates the totals of a manual sales invoice and handles the form's customer and
' associated-document actions. TOTALIZA reads the discount and two fixed tax amounts from their
' boxes and recomputes each grid item in dtITEMS. It then rebuilds the invoice item table in
' dsVENTAS_FACTURAS, replaces the automatic tax row, and sums everything into the form-level SUMA_
' fields. After a debit/credit balance check it writes the boxes and copies the live tax rows into
' the invoice dataset. Leaving the discount box triggers TOTALIZA, and the customer dialogs fill
' the customer fields, re-running txtNumero_cliente_LostFocus for registered customers.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_ventas_facturas_manual_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns at once, recomputing nothing, if any of the three amount boxes does not parse.
    ''' Otherwise it overwrites the form-level SUMA_ fields, PORCENTAJE_DESCUENTO and
    ''' REDONDEO_CONTABLE, and rebuilds the item and tax tables, so it can be called any number of
    ''' times.
    ''' </summary>
    Private Sub TOTALIZA()

        Dim IMPORTE_TOTAL_BRUTO As Decimal = 0
        Dim m_IMPUESTO_ICLYGN As Decimal
        Dim m_IMPUESTO_TH As Decimal

        ' TryParse writes straight into the form-level SUMA_IMPORTE_DESCUENTO. On failure TryParse
        ' leaves that field at zero, and the method exits before any other total is touched.
        If Decimal.TryParse(txtImporte_descuento.Text, SUMA_IMPORTE_DESCUENTO) = False Then Exit Sub
        ' The ICLYGN and TH amounts are taken as typed totals for the whole invoice, not summed
        ' from the items. They are added once to the automatic tax row and once to each grand
        ' total below.
        If Decimal.TryParse(txtImporte_impuesto_iclygn.Text, m_IMPUESTO_ICLYGN) = False Then Exit Sub
        If Decimal.TryParse(txtImporte_impuesto_th.Text, m_IMPUESTO_TH) = False Then Exit Sub

        SUMA_IMPORTE_DESCUENTO = Redondeo(SUMA_IMPORTE_DESCUENTO, 2)

        '2) SE RECALCULA IMPORTE TOTAL DE ITEM Y TOTAL BRUTO
        For Each oRow As GALBERIX.DataSetMovimientos_ventas_facturas_manual_A.ITEMSRow In dtITEMS
            ' Quantity and net price are held as text in dtITEMS, so Decimal.Parse throws on any
            ' non-numeric cell rather than skipping it.
            Dim CANTIDAD As Decimal = Decimal.Parse(oRow.CANTIDAD)
            Dim PRECIO_NETO As Decimal = Decimal.Parse(oRow.PRECIO_NETO)
            ' The item total is stored back as formatted text with two decimals, e.g. 3 * 12.50 -
            ' 2.00 gives "35.50" and 1234.5 gives "1,234.50". The default Decimal.Parse accepts
            ' the group separator, so the text reads back as a number under the same culture.
            oRow.IMPORTE_TOTAL = Format((CANTIDAD * PRECIO_NETO) - oRow.IMPORTE_BONIFICACION, "###,###,##0.00")
        Next

        ' Summing the formatted text means the gross total is built from item totals already
        ' rounded to two decimals by Format.
        For Each oRow As GALBERIX.DataSetMovimientos_ventas_facturas_manual_A.ITEMSRow In dtITEMS.Rows
            IMPORTE_TOTAL_BRUTO = IMPORTE_TOTAL_BRUTO + Decimal.Parse(oRow.IMPORTE_TOTAL)
        Next

        '3) SE RECALCULA PORCENTAJE_DESCUENTO 
        If IMPORTE_TOTAL_BRUTO <> 0 Then
            ' The typed discount is turned into one percentage that is spread over every item in
            ' proportion to its total. For example, a discount of 10 on a gross of 200 gives 5, so
            ' an item of 80 later gets a discount of 4.00.
            PORCENTAJE_DESCUENTO = (SUMA_IMPORTE_DESCUENTO / IMPORTE_TOTAL_BRUTO) * 100
        Else
            ' A zero gross (no items, or items summing to zero) would divide by zero, so no
            ' percentage is applied.
            PORCENTAJE_DESCUENTO = 0
        End If

        '4) SE CARGA EN DATASET EL RESULTADO SE ACTUALIZAN LAS RESPECTIVAS COLUMNAS CON LA INFORMACION DE CADA ITEM
        dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows.Clear()

        ' The invoice item table was cleared just above and is refilled row by row from dtITEMS,
        ' so it always mirrors the grid in the same order.
        For p As Integer = 0 To dtITEMS.Rows.Count - 1
            Dim oItemsrowData As GALBERIX.DataSetMovimientos_ventas_facturas_manual_A.ITEMSRow
            oItemsrowData = dtITEMS.Rows(p)
            Dim oVentas_facturas_itemsRow As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.NewVENTAS_FACTURAS_ITEMSRow
            oVentas_facturas_itemsRow.RENGLON = oItemsrowData.RENGLON
            oVentas_facturas_itemsRow.CODIGO = oItemsrowData.CODIGO
            oVentas_facturas_itemsRow.DESCRIPCION = oItemsrowData.DESCRIPCION
            oVentas_facturas_itemsRow.TIPO_UNIDAD_MEDIDA = oItemsrowData.TIPO_UNIDAD_MEDIDA
            oVentas_facturas_itemsRow.UNIDAD_MEDIDA = oItemsrowData.UNIDAD_MEDIDA
            oVentas_facturas_itemsRow.TIPO_PORCENTAJE_IVA = oItemsrowData.TIPO_PORCENTAJE_IVA
            oVentas_facturas_itemsRow.PORCENTAJE_IVA = oItemsrowData.PORCENTAJE_IVA
            oVentas_facturas_itemsRow.CANTIDAD = Decimal.Parse(oItemsrowData.CANTIDAD)
            ' PRECIO, PRECIO_NETO and PRECIO_TABLA_ITEMS all receive the grid's net price. No
            ' separate list price is kept for manual invoices.
            oVentas_facturas_itemsRow.PRECIO = Decimal.Parse(oItemsrowData.PRECIO_NETO)
            oVentas_facturas_itemsRow.PRECIO_NETO = Decimal.Parse(oItemsrowData.PRECIO_NETO)
            oVentas_facturas_itemsRow.PRECIO_TABLA_ITEMS = Decimal.Parse(oItemsrowData.PRECIO_NETO)
            oVentas_facturas_itemsRow.PORCENTAJE_BONIFICACION = oItemsrowData.PORCENTAJE_BONIFICACION
            oVentas_facturas_itemsRow.PORCENTAJE_IMPUESTO_INTERNO = oItemsrowData.PORCENTAJE_IMPUESTO_INTERNO
            oVentas_facturas_itemsRow.IMPUESTO_INTERNO_FIJO = oItemsrowData.IMPUESTO_INTERNO_FIJO

            oVentas_facturas_itemsRow.IMPUESTO_ICLYGN = oItemsrowData.IMPUESTO_ICLYGN
            oVentas_facturas_itemsRow.IMPUESTO_TH = oItemsrowData.IMPUESTO_TH

            ' The per-unit amounts are multiplied by quantity, e.g. 4 units at 1.25 gives 5.00.
            ' These per-item amounts are not summed below, where the header boxes supply the
            ' invoice's ICLYGN and TH.
            oVentas_facturas_itemsRow.IMPORTE_IMPUESTO_ICLYGN = oVentas_facturas_itemsRow.CANTIDAD * oVentas_facturas_itemsRow.IMPUESTO_ICLYGN
            oVentas_facturas_itemsRow.IMPORTE_IMPUESTO_TH = oVentas_facturas_itemsRow.CANTIDAD * oVentas_facturas_itemsRow.IMPUESTO_TH

            oVentas_facturas_itemsRow.IMPORTE_BONIFICACION = oItemsrowData.IMPORTE_BONIFICACION
            oVentas_facturas_itemsRow.IMPORTE_TOTAL = Decimal.Parse(oItemsrowData.IMPORTE_TOTAL)


            '5) SE RECALCULA IMPORTE_DESCUENTO y IMPORTE_IMPUESTOS_INTERNOS y TRIBUTOS DE CADA ITEM   y IMPORTES DE IVA Y GRAVADO/EXENTO/NO GRAVADO
            oVentas_facturas_itemsRow.IMPORTE_DESCUENTO = Redondeo((oVentas_facturas_itemsRow.IMPORTE_TOTAL * PORCENTAJE_DESCUENTO) / 100, 2)
            ' IVA is left unrounded per item and only rounded once the sum is complete. For
            ' example, a total of 100 with a discount of 5 at 21 percent gives 19.95.
            oVentas_facturas_itemsRow.IMPORTE_IVA = ((oVentas_facturas_itemsRow.IMPORTE_TOTAL - oVentas_facturas_itemsRow.IMPORTE_DESCUENTO) * oVentas_facturas_itemsRow.PORCENTAJE_IVA) / 100
            ' The internal-tax helper receives the item discount computed on the line above, so
            ' the discount must be set before this call.
            oVentas_facturas_itemsRow.IMPORTE_IMPUESTOS_INTERNOS = mDB.CalculaImporteImpuestosInternos(oVentas_facturas_itemsRow.CANTIDAD, oVentas_facturas_itemsRow.PRECIO_NETO, oVentas_facturas_itemsRow.IMPORTE_BONIFICACION, oVentas_facturas_itemsRow.IMPORTE_DESCUENTO, oVentas_facturas_itemsRow.PORCENTAJE_IMPUESTO_INTERNO, oVentas_facturas_itemsRow.IMPUESTO_INTERNO_FIJO)

            ' Each listed IVA type puts the discounted item amount into exactly one of the
            ' gravado, exento or no gravado columns and zeroes the other two. Any other type value
            ' assigns none of them.
            Select Case CType(oVentas_facturas_itemsRow.TIPO_PORCENTAJE_IVA, mTiposGeneral.TiposPorcentajeIvaENUM)
                Case TiposPorcentajeIvaENUM.IvaInscriptoGravado, TiposPorcentajeIvaENUM.IvaInscriptoGravadoRG4692, TiposPorcentajeIvaENUM.IvaInscriptoGravadoRG244719, TiposPorcentajeIvaENUM.IvaInscriptoGravadoRG2021
                    oVentas_facturas_itemsRow.IMPORTE_GRAVADO = Redondeo(oVentas_facturas_itemsRow.IMPORTE_TOTAL - oVentas_facturas_itemsRow.IMPORTE_DESCUENTO, 2)
                    oVentas_facturas_itemsRow.IMPORTE_EXENTO = 0
                    oVentas_facturas_itemsRow.IMPORTE_NO_GRAVADO = 0
                Case TiposPorcentajeIvaENUM.IvaInscriptoExento
                    oVentas_facturas_itemsRow.IMPORTE_GRAVADO = 0
                    oVentas_facturas_itemsRow.IMPORTE_EXENTO = Redondeo(oVentas_facturas_itemsRow.IMPORTE_TOTAL - oVentas_facturas_itemsRow.IMPORTE_DESCUENTO, 2)
                    oVentas_facturas_itemsRow.IMPORTE_NO_GRAVADO = 0
                Case TiposPorcentajeIvaENUM.IvaInscriptoNoGravado
                    oVentas_facturas_itemsRow.IMPORTE_GRAVADO = 0
                    oVentas_facturas_itemsRow.IMPORTE_EXENTO = 0
                    oVentas_facturas_itemsRow.IMPORTE_NO_GRAVADO = Redondeo(oVentas_facturas_itemsRow.IMPORTE_TOTAL - oVentas_facturas_itemsRow.IMPORTE_DESCUENTO, 2)
                ' NoCorresponde is treated like non-taxed: the whole discounted amount goes to
                ' IMPORTE_NO_GRAVADO.
                Case TiposPorcentajeIvaENUM.NoCorresponde
                    oVentas_facturas_itemsRow.IMPORTE_GRAVADO = 0
                    oVentas_facturas_itemsRow.IMPORTE_EXENTO = 0
                    oVentas_facturas_itemsRow.IMPORTE_NO_GRAVADO = Redondeo(oVentas_facturas_itemsRow.IMPORTE_TOTAL - oVentas_facturas_itemsRow.IMPORTE_DESCUENTO, 2)
            End Select

            oVentas_facturas_itemsRow.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO = 0
            oVentas_facturas_itemsRow.CANTIDAD_REMITIDO = oItemsrowData.CANTIDAD_REMITIDO

            oVentas_facturas_itemsRow.CANTIDAD_ANULADO = 0
            ' The activity code is looked up from the items table by item code, using
            ' PARAMETRO_TIPO_ACTIVIDAD.
            oVentas_facturas_itemsRow.CODIGO_ACTIVIDAD = oTABLA_ITEMS_VENTA.SELECT_CODIGO_ACTIVIDAD(oItemsrowData.CODIGO, PARAMETRO_TIPO_ACTIVIDAD)

            ' The purchase price, its date and the bulk value are read fresh from the items table
            ' on every recalculation, so they follow the current cost rather than any earlier one.
            oVentas_facturas_itemsRow.PRECIO_COMPRA = oTABLA_ITEMS_VENTA.SELECT_PRECIO_COMPRA(oItemsrowData.CODIGO, Nothing)
            Dim m_FECHA_PRECIO_COMPRA As Date = oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(oItemsrowData.CODIGO, Nothing)
            If oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(oItemsrowData.CODIGO, Nothing) <> Nothing Then
                oVentas_facturas_itemsRow.FECHA_PRECIO_COMPRA = m_FECHA_PRECIO_COMPRA
            Else
                oVentas_facturas_itemsRow.FECHA_PRECIO_COMPRA = Nothing
            End If
            oVentas_facturas_itemsRow.BULTO = oTABLA_ITEMS_VENTA.SELECT_BULTO(oItemsrowData.CODIGO)

            ' Manual invoice items carry no lot number.
            oVentas_facturas_itemsRow.NUMERO_LOTE = ""

            oVentas_facturas_itemsRow.TIPO_ITEM_STOCK = oItemsrowData.TIPO_ITEM_STOCK
            oVentas_facturas_itemsRow.CODIGO_LISTA_PRECIOS = oItemsrowData.CODIGO_LISTA_PRECIOS
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.AddVENTAS_FACTURAS_ITEMSRow(oVentas_facturas_itemsRow)

        Next

        ' Only automatically determined tax rows are removed, so taxes entered by hand survive the
        ' recalculation. The single automatic row is rebuilt below, which keeps repeated calls
        ' from piling up duplicates.
        Dim dr2() As DataRow = dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.Select("TIPO_DETERMINACION = " & CType(mTiposGeneral.TiposDeterminacionEnum.Automática, Byte))
        ' Select returns a separate array, so removing its rows from the table does not disturb
        ' this loop.
        For i As Integer = 0 To dr2.Count - 1
            dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.Rows.Remove(dr2(i))
        Next

        '6) SE CALCULAN LOS TOTALES QUE REFIEREN A IVA Y SUS COMPONENTES
        SUMA_IMPORTE_GRAVADO = 0
        ' These sums are form-level fields and must be reset here, or each call would add onto the
        ' previous one.
        SUMA_IMPORTE_EXENTO = 0
        SUMA_IMPORTE_NO_GRAVADO = 0

        SUMA_IMPORTE_IVA = 0
        SUMA_IMPORTE_IMPUESTOS_INTERNOS = 0

        ' Every total is taken from the freshly rebuilt item rows, so it reflects the discount
        ' percentage just computed.
        For Each oRow As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS
            SUMA_IMPORTE_GRAVADO = SUMA_IMPORTE_GRAVADO + oRow.IMPORTE_GRAVADO
            SUMA_IMPORTE_EXENTO = SUMA_IMPORTE_EXENTO + oRow.IMPORTE_EXENTO
            SUMA_IMPORTE_NO_GRAVADO = SUMA_IMPORTE_NO_GRAVADO + oRow.IMPORTE_NO_GRAVADO

            SUMA_IMPORTE_IVA = SUMA_IMPORTE_IVA + oRow.IMPORTE_IVA
            SUMA_IMPORTE_IMPUESTOS_INTERNOS = SUMA_IMPORTE_IMPUESTOS_INTERNOS + oRow.IMPORTE_IMPUESTOS_INTERNOS
        Next

        ' Internal taxes, ICLYGN and TH are merged into one automatic row, e.g. 3.40 + 10.00 + 0
        ' gives a single row of 13.40. When all three are zero, no automatic row exists.
        If (SUMA_IMPORTE_IMPUESTOS_INTERNOS + m_IMPUESTO_ICLYGN + m_IMPUESTO_TH) <> 0 Then
            Dim oMovimientos_ventas_facturas_impuestosRow As GALBERIX.DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow
            oMovimientos_ventas_facturas_impuestosRow = dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow()
            oMovimientos_ventas_facturas_impuestosRow.RENGLON = CaluclaRenglonImpuestos()
            oMovimientos_ventas_facturas_impuestosRow.TIPO_DETERMINACION = mTiposGeneral.TiposDeterminacionEnum.Automática
            oMovimientos_ventas_facturas_impuestosRow.CODIGO = DBNull.Value
            oMovimientos_ventas_facturas_impuestosRow.DESCRIPCION = mCONSTANTES.CONST_DESCRIPCION_IMPUESTOS_INTERNOS

            ' If the returned type casts to IMPUESTOS_INTERNOS, the summing loop below skips this
            ' row, so its amount is not counted a second time as a perception.
            oMovimientos_ventas_facturas_impuestosRow.TIPO_IMPUESTO = oTIPOS_IMPUESTO.SELECT_TIPO_TRIBUTO_AFIP(mTiposGeneral.TiposImpuestosENUM.IMPUESTOS_INTERNOS)
            oMovimientos_ventas_facturas_impuestosRow.TIPO_JURISDICCION_IIBB = DBNull.Value
            oMovimientos_ventas_facturas_impuestosRow.JURISDICCION_MUNICIPAL = ""
            oMovimientos_ventas_facturas_impuestosRow.PORCENTAJE_IVA = DBNull.Value
            ' Base and rate are left at zero; only IMPORTE carries the merged amount.
            oMovimientos_ventas_facturas_impuestosRow.BASE_IMPONIBLE = 0
            oMovimientos_ventas_facturas_impuestosRow.ALICUOTA = 0
            oMovimientos_ventas_facturas_impuestosRow.IMPORTE = Redondeo(SUMA_IMPORTE_IMPUESTOS_INTERNOS + m_IMPUESTO_ICLYGN + m_IMPUESTO_TH, 2)
            oMovimientos_ventas_facturas_impuestosRow.CODIGO_REGIMEN = ""
            oMovimientos_ventas_facturas_impuestosRow.BORRADO = False
            oMovimientos_ventas_facturas_impuestosRow.MODIFICADO = False

            dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(oMovimientos_ventas_facturas_impuestosRow)
        End If

        SUMA_IMPORTE_PERCEPCION_IVA = 0
        SUMA_IMPORTE_PERCEPCION_IIBB = 0
        SUMA_IMPORTE_PERCEPCION_MUNICIPAL = 0
        SUMA_IMPORTE_TASA_FORESTAL = 0
        SUMA_IMPORTE_OTROS_TRIBUTOS = 0

        ' Rows flagged BORRADO stay in the table but are ignored here and when copying into the
        ' invoice at the end.
        For Each orow As GALBERIX.DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow In dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS
            If orow.BORRADO = False Then
                Select Case CType(orow.TIPO_IMPUESTO, TiposImpuestosENUM)
                    ' Internal taxes are deliberately left out, since they already enter the total
                    ' through SUMA_IMPORTE_IMPUESTOS_INTERNOS, ICLYGN and TH.
                    Case TiposImpuestosENUM.IMPUESTOS_INTERNOS
                    ' A tax row of type IVA counts as an IVA perception, kept apart from the item
                    ' IVA in SUMA_IMPORTE_IVA.
                    Case TiposImpuestosENUM.IVA
                        SUMA_IMPORTE_PERCEPCION_IVA = SUMA_IMPORTE_PERCEPCION_IVA + orow.IMPORTE
                    Case TiposImpuestosENUM.PERCEPCION_IIBB
                        SUMA_IMPORTE_PERCEPCION_IIBB = SUMA_IMPORTE_PERCEPCION_IIBB + orow.IMPORTE
                    Case TiposImpuestosENUM.PERCEPCION_MUNICIPAL
                        SUMA_IMPORTE_PERCEPCION_MUNICIPAL = SUMA_IMPORTE_PERCEPCION_MUNICIPAL + orow.IMPORTE
                    Case TiposImpuestosENUM.TASA_FORESTAL
                        SUMA_IMPORTE_TASA_FORESTAL = SUMA_IMPORTE_TASA_FORESTAL + orow.IMPORTE
                    Case TiposImpuestosENUM.OTRO_TRIBUTO
                        SUMA_IMPORTE_OTROS_TRIBUTOS = SUMA_IMPORTE_OTROS_TRIBUTOS + orow.IMPORTE
                End Select
            End If
        Next

        '8) SE CALCULA EL IMPORTE TOTAL
        SUMA_IMPORTE_TOTAL = Redondeo(IMPORTE_TOTAL_BRUTO, 2) _
                            - Redondeo(SUMA_IMPORTE_DESCUENTO, 2) _
                            + Redondeo(SUMA_IMPORTE_IVA, 2) _
                            + Redondeo(SUMA_IMPORTE_IMPUESTOS_INTERNOS, 2) _
                            + Redondeo(m_IMPUESTO_ICLYGN, 2) _
                            + Redondeo(m_IMPUESTO_TH, 2) _
                            + Redondeo(SUMA_IMPORTE_PERCEPCION_IVA, 2) _
                            + Redondeo(SUMA_IMPORTE_PERCEPCION_IIBB, 2) _
                            + Redondeo(SUMA_IMPORTE_PERCEPCION_MUNICIPAL, 2) _
                            + Redondeo(SUMA_IMPORTE_TASA_FORESTAL, 2) _
                            + Redondeo(SUMA_IMPORTE_OTROS_TRIBUTOS, 2)

        ' The debit side is the invoice total. The credit side is the three taxable bases plus the
        ' same taxes and perceptions.
        Dim SUMATORIA_IMPORTE_DEBE As Decimal = Redondeo(SUMA_IMPORTE_TOTAL, 2)

        Dim SUMATORIA_IMPORTE_HABER As Decimal = Redondeo(SUMA_IMPORTE_GRAVADO, 2) _
                                                + Redondeo(SUMA_IMPORTE_EXENTO, 2) _
                                                + Redondeo(SUMA_IMPORTE_NO_GRAVADO, 2) _
                                                + Redondeo(SUMA_IMPORTE_IVA, 2) _
                                                + Redondeo(SUMA_IMPORTE_IMPUESTOS_INTERNOS, 2) _
                                                + Redondeo(m_IMPUESTO_ICLYGN, 2) _
                                                + Redondeo(m_IMPUESTO_TH, 2) _
                                                + Redondeo(SUMA_IMPORTE_PERCEPCION_IVA, 2) _
                                                + Redondeo(SUMA_IMPORTE_PERCEPCION_IIBB, 2) _
                                                + Redondeo(SUMA_IMPORTE_PERCEPCION_MUNICIPAL, 2) _
                                                + Redondeo(SUMA_IMPORTE_TASA_FORESTAL, 2) _
                                                + Redondeo(SUMA_IMPORTE_OTROS_TRIBUTOS, 2)

        ' All tax terms cancel, so the difference is rounded gross minus rounded discount minus
        ' the three rounded bases. For example, gross 100.00 and discount 3.33 leave 96.67, while
        ' bases rounded item by item could add to 96.66, giving 0.01.
        REDONDEO_CONTABLE = SUMATORIA_IMPORTE_DEBE - SUMATORIA_IMPORTE_HABER
        ' Only a positive difference above 1 stops here: the error is shown and TOTALIZA leaves
        ' without updating the boxes or copying the taxes, while the form stays open. Negative
        ' differences and differences up to 1 stay in REDONDEO_CONTABLE and the invoice goes on.
        If REDONDEO_CONTABLE > 1 Then
            oMessageBox.MostrarError("Error en el control REDONDEO_CONTABLE = IMPORTE_DEBE - IMPORTE_HABER de TOTALIZA. COMUNIQUESE CON EL SOPORTE TECNICO.", "MOVIMIENTOS > FACTURACION MANUAL", "", Nothing)
            Exit Sub
        End If

        '9) SE VACIA Y SE VUELVE A CARGAR TABLA DE IMPUESTOS
        txtImporte_subtotal.Text = Format(IMPORTE_TOTAL_BRUTO, "###,###,##0.00")
        ' The discount box is rewritten with its rounded, grouped value, e.g. "1,234.50", which
        ' TryParse accepts again on the next call.
        txtImporte_descuento.Text = Format(Redondeo(SUMA_IMPORTE_DESCUENTO, 2), "###,###,##0.00")
        txtImporte_iva.Text = Format(Redondeo(SUMA_IMPORTE_IVA, 2), "###,###,##0.00")
        txtImporte_impuestos_internos.Text = Format(Redondeo(SUMA_IMPORTE_IMPUESTOS_INTERNOS, 2), "###,###,##0.00")
        ' The ICLYGN and TH boxes are rewritten with their own values rounded to two decimals, so
        ' the typed amounts are normalised.
        txtImporte_impuesto_iclygn.Text = Format(Redondeo(m_IMPUESTO_ICLYGN, 2), "###,###,##0.00")
        txtImporte_impuesto_th.Text = Format(Redondeo(m_IMPUESTO_TH, 2), "###,###,##0.00")
        ' The five perception and tribute sums are rounded together into one box;
        ' SUMA_IMPORTE_TOTAL instead rounds each one separately.
        txtImporte_otros_impuestos.Text = Format(Redondeo(SUMA_IMPORTE_PERCEPCION_IVA _
                                                            + SUMA_IMPORTE_PERCEPCION_IIBB _
                                                            + SUMA_IMPORTE_PERCEPCION_MUNICIPAL _
                                                            + SUMA_IMPORTE_TASA_FORESTAL _
                                                            + SUMA_IMPORTE_OTROS_TRIBUTOS, 2), "###,###,##0.00")

        ' The total is already built from rounded parts, so it is formatted without a further
        ' rounding.
        txtImporte_total.Text = Format(SUMA_IMPORTE_TOTAL, "###,###,##0.00")

        ' The invoice's tax table is cleared and refilled only after the balance check passes, so
        ' on that error it keeps its previous contents.
        dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.Clear()
        For Each orow As GALBERIX.DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow In dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS

            If orow.BORRADO = False Then
                dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.ImportRow(orow)
            End If

        Next

    End Sub

    ''' <summary>
    ''' The form button and the toolbar button share one handler body.
    ''' </summary>
    Private Sub cmdImpuestos_Click(sender As System.Object, e As System.EventArgs) Handles cmdImpuestos.Click

        ImpuestosToolStripButton1_Click(sender, e)
    End Sub

    Private Sub cmdNuevo_cliente_Click(sender As System.Object, e As System.EventArgs) Handles cmdNuevo_cliente.Click

        ' My.Forms hands out the default instance, which is disposed after use, so the next access
        ' creates a fresh dialog with empty fields.
        Dim oFrm As GALBERIX.frmArchivos_clientes_grabar = My.Forms.frmArchivos_clientes_grabar
        oFrm.ShowDialog()
        If oFrm.CANCELADO = False Then
            opCliente_registrado.Checked = True
            txtNumero_cliente.Text = oFrm.txtNumero.Text
            ' The handler is called directly to load the new customer's data as if the user had
            ' left the number box.
            txtNumero_cliente_LostFocus(sender, e)
            dg.Focus()
        End If
        oFrm.Dispose()
        oFrm = Nothing

    End Sub

    ''' <summary>
    ''' Selecting all lets typing replace the whole amount instead of inserting into it.
    ''' </summary>
    Private Sub txtImporte_descuento_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImporte_descuento.GotFocus

        txtImporte_descuento.SelectAll()

    End Sub

    Private Sub txtImporte_descuento_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_descuento.KeyPress

        ' Keystrokes are passed to KeyPressed in its Importes mode.
        KeyPressed(e, KeyPressedENUM.Importes)

    End Sub

    Private Sub txtImporte_descuento_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImporte_descuento.LostFocus

        Dim importe As Decimal

        ' Unparseable text becomes 0.00, e.g. "abc" is shown as "0.00", so the first TryParse in
        ' TOTALIZA succeeds and recalculation goes ahead.
        If Decimal.TryParse(txtImporte_descuento.Text, importe) = False Then
            importe = 0
        End If

        txtImporte_descuento.Text = Format(importe, "###,###,##0.00")

        Call TOTALIZA()

    End Sub

    Private Sub PadrónDeClientesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PadrónDeClientesToolStripMenuItem.Click

        Dim oFrmBuscar As Integer = oBuscar_cliente.Buscar()
        ' Integer.MinValue is the search's signal that no customer was chosen.
        If oFrmBuscar <> Integer.MinValue Then
            opCliente_registrado.Checked = True
            txtNumero_cliente.Text = oFrmBuscar.ToString
            txtNumero_cliente_LostFocus(sender, e)
            dg.Focus()
        End If

    End Sub

    Private Sub AgregarClienteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AgregarClienteToolStripMenuItem.Click

        ' Same steps as cmdNuevo_cliente_Click: on acceptance the new number is loaded and focus
        ' moves to the grid.
        Dim oFrm As GALBERIX.frmArchivos_clientes_grabar = My.Forms.frmArchivos_clientes_grabar
        oFrm.ShowDialog()
        If oFrm.CANCELADO = False Then
            opCliente_registrado.Checked = True
            txtNumero_cliente.Text = oFrm.txtNumero.Text
            txtNumero_cliente_LostFocus(sender, e)
            dg.Focus()
        End If
        oFrm.Dispose()
        oFrm = Nothing

    End Sub

    Private Sub DesdeServidorAFIPToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DesdeServidorAFIPToolStripMenuItem.Click

        Dim oFrm As GALBERIX.frmBuscar_WS_PadronA5 = My.Forms.frmBuscar_WS_PadronA5
        oFrm.ShowDialog()
        If oFrm.CANCELADO = False Then
            ' Customers from the padron lookup are loaded as eventual customers, so their data is
            ' typed into the form rather than loaded by number.
            opClienteEventual.Checked = True
            Dim m_persona As FE.WSPadronA5.personaReturn = oFrm.PERSONA5
            ' If() returns razonSocial when it is not Nothing and otherwise surname plus name.
            ' Either way the result is cut to 40 characters, and the street is cut to 20 below.
            txtNombre.Text = Strings.Left(If(m_persona.datosGenerales.razonSocial, m_persona.datosGenerales.apellido & " " & m_persona.datosGenerales.nombre), 40)
            txtNumero_documento.Text = m_persona.datosGenerales.idPersona.ToString
            ' The person id is entered as a CUIT document number.
            txtTipo_documento.SelectedValue = CType(TiposDocumentoENUM.Cuit, mTiposGeneral.TiposDocumentoENUM)
            Dim m_domicilio As FE.WSPadronA5.domicilio = m_persona.datosGenerales.domicilioFiscal
            txtCalle.Text = Strings.Left(m_domicilio.direccion, 20)
            txtLocalidad.Text = Strings.Left(m_domicilio.localidad, 40)
            txtCP.Text = m_domicilio.codPostal
            ' The padron's province id is translated into the form's province code before being
            ' selected.
            txtCodigo_provincia.SelectedValue = oTIPOS_PROVINCIA.SELECT_CODIGO(m_domicilio.idProvincia)
        End If
        oFrm.Dispose()
        oFrm = Nothing

    End Sub

    Private Sub AsociarComprobantesToolStripButton1_Click(sender As Object, e As EventArgs) Handles AsociarComprobantesToolStripButton1.Click

        Dim oFrm As GALBERIX.frmMovimientos_ventas_facturas_dialogo_comprobantes_asociados1 = My.Forms.frmMovimientos_ventas_facturas_dialogo_comprobantes_asociados1
        ' The dialog edits a copy, so cancelling leaves the invoice's associated documents
        ' untouched.
        oFrm.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS = dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Copy
        oFrm.ShowDialog()
        If oFrm.cancelado = False Then
            ' On acceptance the table is replaced wholesale by the dialog's rows rather than
            ' merged.
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Clear()
            For Each orow As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow In oFrm.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS
                dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.ImportRow(orow)
            Next
        End If
        oFrm.Dispose()
        oFrm = Nothing

        ' The caption is refreshed even after a cancel, e.g. "Asociar comprobantes (2)" when two
        ' documents are associated.
        If dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count > 0 Then
            AsociarComprobantesToolStripButton1.Text = "Asociar comprobantes (" & dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count.ToString.Trim & ")"
        Else
            AsociarComprobantesToolStripButton1.Text = "Asociar comprobantes ..."
        End If

    End Sub


End Class
