' Builds a point-of-sale ticket in memory and turns it into invoice lines and a tax summary.
' ADD_ITEM appends one row to the shared dsTIQUE.ITEMS table. It stores the amounts the caller
' passes and looks up cost, cost date, activity, package and list price by item code. TOTALIZA
' then walks those ticket rows and writes one VENTAS_FACTURAS_ITEMS row per ticket row into the
' dataset it is given, with net price, internal taxes, discount and the IVA split. It then adds at
' most one combined row to VENTAS_FACTURAS_IMPUESTOS. dsTIQUE must be created and filled before
' TOTALIZA runs, because both methods read it directly.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral

Imports System.Data.SqlClient

Friend Class oPV_Movimientos_punto_de_venta


    ''' <summary>
    ''' Shared by both methods and by every caller in the process; it must be assigned before
    ''' ADD_ITEM or TOTALIZA is called, or they throw NullReferenceException.
    ''' </summary>
    Public Shared dsTIQUE As DataSetMovimientos_puntos_venta_tique

    Public Shared dsASIENTOS_TESORERIA As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA

    ''' <summary>
    ''' Amounts such as precio_final, the bonificación values and importe_total are stored exactly
    ''' as passed and are not recomputed here. renglon is stored as given, with no check for
    ''' duplicates.
    ''' </summary>
    Public Shared Sub ADD_ITEM(ByVal renglon As Short, ByVal codigo As String, ByVal descripcion As String, ByVal unidad_medida As String, ByVal cantidad As Decimal, ByVal precio_final As Decimal, ByVal porcentaje_bonificacion As Decimal, ByVal importe_bonificacion As Decimal, ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM, ByVal importe_total As Decimal, ByVal porcentaje_impuesto_interno As Decimal, ByVal impuesto_interno_fijo As Decimal, ByVal impuesto_iclygn As Decimal, ByVal impuesto_th As Decimal, ByVal tipo_actividad As TiposActividadENUM, ByVal codigo_lista_precios As Integer, ByVal tipo_item_stock As String)

        Dim drITEM As DataSetMovimientos_puntos_venta_tique.ITEMSRow

        drITEM = dsTIQUE.ITEMS.NewITEMSRow

        drITEM.RENGLON = renglon
        drITEM.CODIGO = codigo
        drITEM.DESCRIPCION = descripcion
        drITEM.UNIDAD_MEDIDA = unidad_medida
        drITEM.CANTIDAD = cantidad
        drITEM.PRECIO = precio_final
        drITEM.PORCENTAJE_BONIFICACION = porcentaje_bonificacion
        drITEM.IMPORTE_BONIFICACION = importe_bonificacion
        drITEM.TIPO_PORCENTAJE_IVA = tipo_porcentaje_iva
        drITEM.IMPORTE_TOTAL = importe_total
        drITEM.PORCENTAJE_IMPUESTO_INTERNO = porcentaje_impuesto_interno
        drITEM.IMPUESTO_INTERNO_FIJO = impuesto_interno_fijo
        drITEM.IMPUESTO_ICLYGN = impuesto_iclygn
        drITEM.IMPUESTO_TH = impuesto_th

        drITEM.PRECIO_COMPRA = oTABLA_ITEMS_VENTA.SELECT_PRECIO_COMPRA(codigo)

        Dim fecha As Date = oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(codigo)

        ' CDate(Nothing) is the default Date value, so when the cost lookup yields that default
        ' the same default is stored. The lookup runs a second time for this comparison.
        If oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(codigo) <> CDate(Nothing) Then
            drITEM.FECHA_PRECIO_COMPRA = fecha
        Else
            drITEM.FECHA_PRECIO_COMPRA = CDate(Nothing)

        End If


        drITEM.CODIGO_ACTIVIDAD = oTABLA_ITEMS_VENTA.SELECT_CODIGO_ACTIVIDAD(codigo, tipo_actividad)
        drITEM.BULTO = oTABLA_ITEMS_VENTA.SELECT_BULTO(codigo)

        ' The lot number starts empty, and TOTALIZA copies it unchanged to the invoice line.
        drITEM.NUMERO_LOTE = ""
        drITEM.TIPO_ITEM_STOCK = tipo_item_stock

        drITEM.CODIGO_LISTA_PRECIOS = codigo_lista_precios
        ' The table price for codigo in the chosen list is kept beside PRECIO, so a line keeps
        ' both the entered price and the list price.
        drITEM.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(codigo, codigo_lista_precios)

        dsTIQUE.ITEMS.AddITEMSRow(drITEM)

    End Sub

    ''' <summary>
    ''' porcentaje_descuento minus porcentaje_recargo_ctacte acts as one net percentage applied to
    ''' every line; when the surcharge is larger, the discount amounts come out negative.
    ''' tipo_actividad picks each line's activity code at totalizing time.
    ''' </summary>
    Public Shared Function TOTALIZA(ByVal dsVENTAS_FACTURAS As Fenix_Datos_GT.DataSetVENTAS_FACTURAS, ByVal tipo_actividad As TiposActividadENUM, ByVal porcentaje_descuento As Decimal, ByVal porcentaje_recargo_ctacte As Decimal) As Boolean

        ' Both target tables are emptied first, so calling TOTALIZA again after the ticket changes
        ' replaces earlier results instead of appending to them.
        dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Clear()
        dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.Clear()

        For Each drITEM_TIQUE As DataSetMovimientos_puntos_venta_tique.ITEMSRow In dsTIQUE.ITEMS

            'Calculo del precio neto

            Dim porcentaje_iva As Decimal = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(drITEM_TIQUE.TIPO_PORCENTAJE_IVA)
            Dim precio_neto As Decimal = Fenix_Datos_GT.mDB.CALCULA_PRECIO_NETO(drITEM_TIQUE.PRECIO, porcentaje_iva, drITEM_TIQUE.PORCENTAJE_IMPUESTO_INTERNO, drITEM_TIQUE.IMPUESTO_INTERNO_FIJO, drITEM_TIQUE.IMPUESTO_ICLYGN, drITEM_TIQUE.IMPUESTO_TH)

            Dim drITEM As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow

            drITEM = dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.NewVENTAS_FACTURAS_ITEMSRow()

            drITEM.RENGLON = drITEM_TIQUE.RENGLON
            drITEM.CODIGO = drITEM_TIQUE.CODIGO
            drITEM.DESCRIPCION = drITEM_TIQUE.DESCRIPCION

            ' The unit type is read fresh from the item table by code, while the unit text comes
            ' from the ticket row.
            drITEM.TIPO_UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_TIPO_UNIDAD_MEDIDA(drITEM_TIQUE.CODIGO)
            drITEM.UNIDAD_MEDIDA = drITEM_TIQUE.UNIDAD_MEDIDA

            drITEM.CANTIDAD = drITEM_TIQUE.CANTIDAD
            drITEM.PRECIO = drITEM_TIQUE.PRECIO
            drITEM.PRECIO_NETO = precio_neto

            drITEM.CODIGO_LISTA_PRECIOS = drITEM_TIQUE.CODIGO_LISTA_PRECIOS
            drITEM.PRECIO_TABLA_ITEMS = drITEM_TIQUE.PRECIO_TABLA_ITEMS

            drITEM.PORCENTAJE_BONIFICACION = drITEM_TIQUE.PORCENTAJE_BONIFICACION
            drITEM.IMPORTE_BONIFICACION = drITEM_TIQUE.IMPORTE_BONIFICACION
            drITEM.TIPO_PORCENTAJE_IVA = drITEM_TIQUE.TIPO_PORCENTAJE_IVA
            drITEM.PORCENTAJE_IVA = porcentaje_iva
            drITEM.PORCENTAJE_IMPUESTO_INTERNO = drITEM_TIQUE.PORCENTAJE_IMPUESTO_INTERNO
            drITEM.IMPUESTO_INTERNO_FIJO = drITEM_TIQUE.IMPUESTO_INTERNO_FIJO
            drITEM.IMPUESTO_ICLYGN = drITEM_TIQUE.IMPUESTO_ICLYGN
            drITEM.IMPUESTO_TH = drITEM_TIQUE.IMPUESTO_TH
            ' Percentage internal tax on the net amount plus the fixed tax per unit. For example,
            ' net 50, quantity 2, 8% and fixed 1.5 give 50*2*8/100 + 2*1.5 = 11.
            drITEM.IMPORTE_IMPUESTOS_INTERNOS = drITEM.PRECIO_NETO * drITEM.CANTIDAD * drITEM.PORCENTAJE_IMPUESTO_INTERNO / 100 + drITEM.CANTIDAD * drITEM.IMPUESTO_INTERNO_FIJO
            drITEM.IMPORTE_IMPUESTO_ICLYGN = drITEM.CANTIDAD * drITEM.IMPUESTO_ICLYGN
            drITEM.IMPORTE_IMPUESTO_TH = drITEM.CANTIDAD * drITEM.IMPUESTO_TH


            drITEM.IMPORTE_TOTAL = drITEM_TIQUE.IMPORTE_TOTAL

            ' The per-unit fixed, ICLYGN and TH taxes are removed from the total, and the rest is
            ' divided by (1 + IVA% + internal%) to get the base. Example: total 121, quantity 1,
            ' no fixed taxes, IVA 21%, discount 10, surcharge 0 gives 121/1.21 = 100, so the
            ' discount is 10.
            Dim importe_descuento As Decimal = (drITEM.IMPORTE_TOTAL - (drITEM.CANTIDAD * (drITEM.IMPUESTO_INTERNO_FIJO + drITEM.IMPUESTO_ICLYGN + drITEM.IMPUESTO_TH))) * (porcentaje_descuento - porcentaje_recargo_ctacte) / 100 / (1 + (drITEM.PORCENTAJE_IVA / 100) + (drITEM.PORCENTAJE_IMPUESTO_INTERNO / 100))

            ' Only the stored discount goes through Redondeo; the gravado calculation below
            ' subtracts the unrounded value.
            drITEM.IMPORTE_DESCUENTO = Redondeo(importe_descuento, 2)

            ' Same base as the discount, minus the discount. With the figures above, 100 - 10 = 90
            ' gravado, and IVA is 90*21/100 = 18.9.
            Dim importe_gravado As Decimal = (drITEM.IMPORTE_TOTAL - (drITEM.CANTIDAD * (drITEM.IMPUESTO_INTERNO_FIJO + drITEM.IMPUESTO_ICLYGN + drITEM.IMPUESTO_TH))) / (1 + (drITEM.PORCENTAJE_IVA / 100) + (drITEM.PORCENTAJE_IMPUESTO_INTERNO / 100)) - importe_descuento
            drITEM.IMPORTE_IVA = importe_gravado * drITEM.PORCENTAJE_IVA / 100

            ' IVA is already set above for every rate type. A TIPO_PORCENTAJE_IVA value not listed
            ' here leaves gravado, exento and no gravado at the new row's defaults.
            Select Case drITEM.TIPO_PORCENTAJE_IVA
                Case TiposPorcentajeIvaENUM._27, TiposPorcentajeIvaENUM._21, TiposPorcentajeIvaENUM._10_5, TiposPorcentajeIvaENUM._5
                    drITEM.IMPORTE_GRAVADO = importe_gravado
                    drITEM.IMPORTE_EXENTO = 0
                    drITEM.IMPORTE_NO_GRAVADO = 0

                Case TiposPorcentajeIvaENUM._0_EXENTO
                    drITEM.IMPORTE_GRAVADO = 0
                    ' Exempt and non-taxed lines book the total minus internal taxes; the discount
                    ' computed above is not subtracted from them.
                    drITEM.IMPORTE_EXENTO = drITEM.IMPORTE_TOTAL - drITEM.IMPORTE_IMPUESTOS_INTERNOS
                    drITEM.IMPORTE_NO_GRAVADO = 0

                Case TiposPorcentajeIvaENUM._NO_GRAVADO
                    drITEM.IMPORTE_GRAVADO = 0
                    drITEM.IMPORTE_EXENTO = 0
                    drITEM.IMPORTE_NO_GRAVADO = drITEM.IMPORTE_TOTAL - drITEM.IMPORTE_IMPUESTOS_INTERNOS

                ' Lines marked not categorized use the same gravado base as the taxed rates, while
                ' their IVA perception is set to zero just below.
                Case TiposPorcentajeIvaENUM._NO_CATEGORIZADO
                    drITEM.IMPORTE_GRAVADO = importe_gravado
                    drITEM.IMPORTE_EXENTO = 0
                    drITEM.IMPORTE_NO_GRAVADO = 0

            End Select

            drITEM.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO = 0

            ' Remitted and annulled quantities start at zero on each new invoice line.
            drITEM.CANTIDAD_REMITIDO = 0
            drITEM.CANTIDAD_ANULADO = 0

            ' The activity code is looked up again with the tipo_actividad passed to TOTALIZA,
            ' rather than copied from the ticket row.
            drITEM.CODIGO_ACTIVIDAD = oTABLA_ITEMS_VENTA.SELECT_CODIGO_ACTIVIDAD(drITEM_TIQUE.CODIGO, tipo_actividad)

            ' The purchase price and cost date are re-read from the item table at totalizing time,
            ' so they reflect the table at that moment.
            drITEM.PRECIO_COMPRA = oTABLA_ITEMS_VENTA.SELECT_PRECIO_COMPRA(drITEM_TIQUE.CODIGO)

            Dim fecha As Date = oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(drITEM_TIQUE.CODIGO)
            If oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(drITEM_TIQUE.CODIGO) <> CDate(Nothing) Then
                drITEM.FECHA_PRECIO_COMPRA = fecha
            Else
                drITEM.FECHA_PRECIO_COMPRA = CDate(Nothing)

            End If

            drITEM.BULTO = oTABLA_ITEMS_VENTA.SELECT_BULTO(drITEM_TIQUE.CODIGO)

            drITEM.NUMERO_LOTE = drITEM_TIQUE.NUMERO_LOTE
            drITEM.TIPO_ITEM_STOCK = drITEM_TIQUE.TIPO_ITEM_STOCK

            dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.AddVENTAS_FACTURAS_ITEMSRow(drITEM)

        Next

        ' Sums the line-level internal, ICLYGN and TH amounts across all invoice lines into a
        ' single tax entry.
        Dim renglon As Short = 0
        Dim importe_iiii As Decimal = 0
        Dim importe_iclygn As Decimal = 0
        Dim importe_th As Decimal = 0

        For Each drITEM As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS
            importe_iiii = importe_iiii + drITEM.IMPORTE_IMPUESTOS_INTERNOS
            importe_iclygn = importe_iclygn + drITEM.IMPORTE_IMPUESTO_ICLYGN
            importe_th = importe_th + drITEM.IMPORTE_IMPUESTO_TH
        Next

        If importe_iiii + importe_iclygn + importe_th <> 0 Then

            renglon = renglon + 1

            Dim drIMPUESTOS As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow

            drIMPUESTOS = dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow()

            drIMPUESTOS.RENGLON = renglon
            drIMPUESTOS.TIPO_DETERMINACION = 1

            drIMPUESTOS.CODIGO = DBNull.Value
            drIMPUESTOS.DESCRIPCION = CONST_DESCRIPCION_IMPUESTOS_INTERNOS
            drIMPUESTOS.CODIGO_REGIMEN = ""
            drIMPUESTOS.TIPO_IMPUESTO = oTIPOS_IMPUESTO.SELECT_TIPO_TRIBUTO_AFIP(TiposImpuestosENUM.INTERNO)
            drIMPUESTOS.TIPO_JURISDICCION_IIBB = DBNull.Value
            drIMPUESTOS.JURISDICCION_MUNICIPAL = ""
            drIMPUESTOS.PORCENTAJE_IVA = DBNull.Value
            drIMPUESTOS.BASE_IMPONIBLE = 0
            drIMPUESTOS.ALICUOTA = 0
            ' Each of the three totals goes through Redondeo to 2 places separately before they
            ' are added together.
            drIMPUESTOS.IMPORTE = Redondeo(importe_iiii, 2) + Redondeo(importe_iclygn, 2) + Redondeo(importe_th, 2)

            dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(drIMPUESTOS)


        End If

    End Function

End Class
