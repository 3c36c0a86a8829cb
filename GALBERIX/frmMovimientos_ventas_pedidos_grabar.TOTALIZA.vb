' Recomputes a sales order's totals from the item grid and handles several small form events.
' TOTALIZA rebuilds VENTAS_PEDIDOS_ITEMS from dtITEMS, replaces the automatic internal-tax row in
' the invoice-tax dataset, and sums items and tax rows into the form-level SUMA_ fields and the
' total text boxes. It then copies the non-deleted tax rows into VENTAS_PEDIDOS_IMPUESTOS.
' TOTALIZA ends by calling AcceptChanges on dtITEMS, so a later unforced call returns at once
' unless an item row has been edited since. The tax dialog handler therefore forces a
' recalculation, because that dialog edits tax rows, not items.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.DataSetVENTAS_PEDIDOSTableAdapters
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.oTIPOS_PERCEPCION
Imports Fenix_Datos_GT.oTIPOS_TRIBUTO
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Seguridad_SQLServer_GT.mSeguridad
Imports Gma.QrCodeNet.Encoding

Partial Public Class frmMovimientos_ventas_pedidos_grabar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when totals are current or were rebuilt, and False when validation fails, the
    ''' tax-table step fails or the rounding check trips. A False result may come after the item and
    ''' tax tables have already been rebuilt, so callers should not assume the tables were left as
    ''' they were.
    ''' </summary>
    Private Function TOTALIZA(ForzarRecalculo As Boolean) As Boolean

        ' Without forcing, any Added, Modified or Deleted row in dtITEMS triggers a rebuild. If
        ' every row is Unchanged, nothing is recomputed and the earlier totals stand.
        If Not ForzarRecalculo Then
            Dim _RecalculoNecesario As Boolean = False

            For Each _DR As DataRow In dtITEMS.Rows
                If _DR.RowState <> DataRowState.Unchanged Then
                    _RecalculoNecesario = True
                    Exit For
                End If
            Next

            If Not _RecalculoNecesario Then
                Return True
            End If
        End If

        ' The selection is tested for Nothing only when its byte value differs from the
        ' final-consumer code. In that case a missing condition ends TOTALIZA with False before
        ' any table is touched.
        If CByte(txtTipo_condicion_iva.SelectedValue) <> TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL Then

            If txtTipo_condicion_iva.SelectedValue Is Nothing Then
                Return False
            End If
        End If

        ' The parsed value is thrown away, so this only validates. The same text is parsed again
        ' with Decimal.Parse for every item, so it must stay a valid decimal in the current
        ' culture.
        If Not Decimal.TryParse(txtPorcentaje_descuento.Text, 0) Then
            Return False
        End If

        ' Marks every row Unchanged. This is what lets the next unforced call skip the work.
        dtITEMS.AcceptChanges()

        'SE CONTROLA DE NUEVO POR SI SE GRABO MAL ALGUN ITEM
        For Each _DR_ITEMS_BORRAR As DataSetMovimientos_ventas_pedidos.ITEMSRow In dtITEMS.Select("RENGLON = 0")
            ' Select returns an array snapshot, so removing rows while looping over it does not
            ' disturb the enumeration.
            dtITEMS.Rows.Remove(_DR_ITEMS_BORRAR)
        Next

        dtITEMS.AcceptChanges()

        'saca el iva a los items
        For Each _oItems As DataSetMovimientos_ventas_pedidos.ITEMSRow In dtITEMS
            ' CANTIDAD, PRECIO_NETO and IMPORTE_BONIFICACION are parsed from their stored text.
            ' Text that is not a number throws here.
            Dim _CANTIDAD As Decimal = Decimal.Parse(_oItems.CANTIDAD)
            Dim _PRECIO_NETO As Decimal = Decimal.Parse(_oItems.PRECIO_NETO)
            Dim _IMPORTE_BONIFICACION As Decimal = Decimal.Parse(_oItems.IMPORTE_BONIFICACION)

            ' The line amount after bonification is stored as formatted text rounded to cents. For
            ' example, 3 × 10.50 − 1.50 gives "30.00" and 1000 × 2 gives "2,000.00". Decimal.Parse
            ' accepts the group separator when it reads this value back.
            _oItems.IMPORTE_TOTAL = Format(((_CANTIDAD * _PRECIO_NETO) - _IMPORTE_BONIFICACION), "###,###,##0.00")

        Next

        ' These three accumulators are form fields. They are reset here and filled by the Select
        ' Case below.
        SUMA_IMPORTE_GRAVADO = 0
        SUMA_IMPORTE_EXENTO = 0
        SUMA_IMPORTE_NO_GRAVADO = 0

        ' The save table is emptied and rebuilt from dtITEMS, so repeated calls do not duplicate
        ' rows.
        dsVENTAS_PEDIDOS.VENTAS_PEDIDOS_ITEMS.Clear()

        For X As Integer = 0 To dtITEMS.Rows.Count - 1

            Dim _dr_ITEMS As DataSetMovimientos_ventas_pedidos.ITEMSRow = dtITEMS.Rows(X)

            Dim _DR_VENTAS_PEDIDOS_ITEMS As DataSetVENTAS_PEDIDOS.VENTAS_PEDIDOS_ITEMSRow
            _DR_VENTAS_PEDIDOS_ITEMS = dsVENTAS_PEDIDOS.VENTAS_PEDIDOS_ITEMS.NewVENTAS_PEDIDOS_ITEMSRow

            Dim _CANTIDAD = Decimal.Parse(_dr_ITEMS.CANTIDAD)
            Dim _PRECIO_NETO = Decimal.Parse(_dr_ITEMS.PRECIO_NETO)
            ' This is the formatted amount after bonification but before the order discount. It
            ' drives IMPORTE_DESCUENTO and the gravado, exento and no-gravado sums.
            Dim _IMPORTE_TOTAL = Decimal.Parse(_dr_ITEMS.IMPORTE_TOTAL)

            Dim PORCENTAJE_BONIFICACION = Decimal.Parse(_dr_ITEMS.PORCENTAJE_BONIFICACION)
            Dim IMPORTE_BONIFICACION = Decimal.Parse(_dr_ITEMS.IMPORTE_BONIFICACION)

            _DR_VENTAS_PEDIDOS_ITEMS.RENGLON = _dr_ITEMS.RENGLON
            _DR_VENTAS_PEDIDOS_ITEMS.CODIGO = _dr_ITEMS.CODIGO
            _DR_VENTAS_PEDIDOS_ITEMS.DESCRIPCION = _dr_ITEMS.DESCRIPCION
            _DR_VENTAS_PEDIDOS_ITEMS.DETALLES = _dr_ITEMS.DETALLES
            _DR_VENTAS_PEDIDOS_ITEMS.TIPO_UNIDAD_MEDIDA = _dr_ITEMS.TIPO_UNIDAD_MEDIDA
            _DR_VENTAS_PEDIDOS_ITEMS.UNIDAD_MEDIDA = _dr_ITEMS.UNIDAD_MEDIDA
            _DR_VENTAS_PEDIDOS_ITEMS.CANTIDAD = Decimal.Parse(_dr_ITEMS.CANTIDAD)
            _DR_VENTAS_PEDIDOS_ITEMS.PRECIO = Decimal.Parse(_dr_ITEMS.PRECIO_NETO)
            _DR_VENTAS_PEDIDOS_ITEMS.PRECIO_NETO = Decimal.Parse(_dr_ITEMS.PRECIO_NETO)

            _DR_VENTAS_PEDIDOS_ITEMS.PRECIO_TABLA_ITEMS = _dr_ITEMS.PRECIO_TABLA_ITEMS

            _DR_VENTAS_PEDIDOS_ITEMS.PORCENTAJE_BONIFICACION = Decimal.Parse(_dr_ITEMS.PORCENTAJE_BONIFICACION)

            _DR_VENTAS_PEDIDOS_ITEMS.TIPO_PORCENTAJE_IVA = _dr_ITEMS.TIPO_PORCENTAJE_IVA
            _DR_VENTAS_PEDIDOS_ITEMS.PORCENTAJE_IVA = _dr_ITEMS.PORCENTAJE_IVA
            _DR_VENTAS_PEDIDOS_ITEMS.PORCENTAJE_IMPUESTO_INTERNO = _dr_ITEMS.PORCENTAJE_IMPUESTO_INTERNO
            _DR_VENTAS_PEDIDOS_ITEMS.IMPUESTO_INTERNO_FIJO = _dr_ITEMS.IMPUESTO_INTERNO_FIJO

            _DR_VENTAS_PEDIDOS_ITEMS.IMPUESTO_ICLYGN = _dr_ITEMS.IMPUESTO_ICLYGN
            _DR_VENTAS_PEDIDOS_ITEMS.IMPUESTO_TH = _dr_ITEMS.IMPUESTO_TH
            ' Per-unit ICLYGN and TH are multiplied by quantity. For example, 3 units × 0.10 gives
            ' 0.30.
            _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_IMPUESTO_ICLYGN = _DR_VENTAS_PEDIDOS_ITEMS.CANTIDAD * _DR_VENTAS_PEDIDOS_ITEMS.IMPUESTO_ICLYGN
            _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_IMPUESTO_TH = _DR_VENTAS_PEDIDOS_ITEMS.CANTIDAD * _DR_VENTAS_PEDIDOS_ITEMS.IMPUESTO_TH

            _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_BONIFICACION = Decimal.Parse(_dr_ITEMS.IMPORTE_BONIFICACION)
            ' The order discount applies to the post-bonification amount. For example, 30.00 at
            ' 10% gives 3.00.
            _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_DESCUENTO = (_IMPORTE_TOTAL * Decimal.Parse(txtPorcentaje_descuento.Text)) / 100

            ' The gross amount here excludes both bonification and discount. For example, 3 ×
            ' 10.50 gives 31.50. Only SUMA_IMPORTE_SUBTOTAL_CON_REDONDEO reads it.
            _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_TOTAL = Redondeo(_CANTIDAD * _PRECIO_NETO, 2)

            ' Bonification is spread per unit, and the discount and VAT rate are then applied to
            ' the net amount. For example, (10.50 − 1.50/3) × 3 × 0.9 × 21 / 100 gives 5.67.
            ' CANTIDAD must be nonzero because it is a divisor.
            _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_IVA = (((_DR_VENTAS_PEDIDOS_ITEMS.PRECIO_NETO - (_DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_BONIFICACION / _DR_VENTAS_PEDIDOS_ITEMS.CANTIDAD)) * _DR_VENTAS_PEDIDOS_ITEMS.CANTIDAD * (1 - (Decimal.Parse(txtPorcentaje_descuento.Text) / 100)) * _DR_VENTAS_PEDIDOS_ITEMS.PORCENTAJE_IVA) / 100)

            _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_IMPUESTOS_INTERNOS = CalculaImporteImpuestosInternos(_DR_VENTAS_PEDIDOS_ITEMS.CANTIDAD,
                                                                                                  _DR_VENTAS_PEDIDOS_ITEMS.PRECIO_NETO,
                                                                                                  _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_BONIFICACION,
                                                                                                  _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_DESCUENTO,
                                                                                                  _DR_VENTAS_PEDIDOS_ITEMS.PORCENTAJE_IMPUESTO_INTERNO,
                                                                                                  _DR_VENTAS_PEDIDOS_ITEMS.IMPUESTO_INTERNO_FIJO)

            Dim IMPORTE_TOTAL_GRABAR As Decimal = _DR_VENTAS_PEDIDOS_ITEMS.CANTIDAD * _DR_VENTAS_PEDIDOS_ITEMS.PRECIO_NETO
            ' The net taxable base after bonification and discount. With the same figures this
            ' gives 27.00, which is the value stored in the IMPORTE_GRAVADO, IMPORTE_EXENTO or
            ' IMPORTE_NO_GRAVADO column below.
            IMPORTE_TOTAL_GRABAR = ((_DR_VENTAS_PEDIDOS_ITEMS.PRECIO_NETO - (_DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_BONIFICACION / _DR_VENTAS_PEDIDOS_ITEMS.CANTIDAD)) * _DR_VENTAS_PEDIDOS_ITEMS.CANTIDAD * (1 - (Decimal.Parse(txtPorcentaje_descuento.Text) / 100)))

            ' The row columns take the discounted base, while the SUMA_ fields take
            ' _IMPORTE_TOTAL, which has no discount. A TIPO_PORCENTAJE_IVA value outside these
            ' cases leaves the three columns unassigned and adds nothing to the sums.
            Select Case _dr_ITEMS.TIPO_PORCENTAJE_IVA

                Case TiposPorcentajeIvaENUM.DIEZ_PUNTO_CINCO, TiposPorcentajeIvaENUM.VEINTIUNO, TiposPorcentajeIvaENUM.VEINTISIETE, TiposPorcentajeIvaENUM.CINCO
                    _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_GRAVADO = Redondeo(IMPORTE_TOTAL_GRABAR, 2)
                    _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_EXENTO = 0
                    _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_NO_GRAVADO = 0

                    ' Taxed items add their formatted IMPORTE_TOTAL here, as do the exempt and
                    ' non-taxed branches.
                    SUMA_IMPORTE_GRAVADO += _IMPORTE_TOTAL

                Case TiposPorcentajeIvaENUM.EXENTO
                    _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_GRAVADO = 0
                    _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_EXENTO = Redondeo(IMPORTE_TOTAL_GRABAR, 2)
                    _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_NO_GRAVADO = 0
                    SUMA_IMPORTE_EXENTO += _IMPORTE_TOTAL

                Case TiposPorcentajeIvaENUM.NO_GRAVADO
                    _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_GRAVADO = 0
                    _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_EXENTO = 0
                    _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_NO_GRAVADO = Redondeo(IMPORTE_TOTAL_GRABAR, 2)
                    SUMA_IMPORTE_NO_GRAVADO += _IMPORTE_TOTAL

                ' A zero rate fills the IMPORTE_GRAVADO column, but its amount is counted in
                ' SUMA_IMPORTE_NO_GRAVADO.
                Case TiposPorcentajeIvaENUM.CERO
                    _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_GRAVADO = Redondeo(IMPORTE_TOTAL_GRABAR, 2)
                    _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_EXENTO = 0
                    _DR_VENTAS_PEDIDOS_ITEMS.IMPORTE_NO_GRAVADO = 0
                    SUMA_IMPORTE_NO_GRAVADO += _IMPORTE_TOTAL

            End Select

            ' The activity code is looked up from the item code and the company's configured
            ' activity type.
            _DR_VENTAS_PEDIDOS_ITEMS.CODIGO_ACTIVIDAD = oTABLA_ITEMS_VENTA.SELECT_CODIGO_ACTIVIDAD(_dr_ITEMS.CODIGO, oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD)
            _DR_VENTAS_PEDIDOS_ITEMS.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(_dr_ITEMS.CODIGO, txtCodigo_lista_precios.SelectedValue)

            _DR_VENTAS_PEDIDOS_ITEMS.TIPO_ITEM_STOCK = _dr_ITEMS.TIPO_ITEM_STOCK
            _DR_VENTAS_PEDIDOS_ITEMS.CANTIDAD_IMPUTADO = _dr_ITEMS.CANTIDAD_IMPUTADO
            _DR_VENTAS_PEDIDOS_ITEMS.CANTIDAD_ANULADO = _dr_ITEMS.CANTIDAD_ANULADO

            _DR_VENTAS_PEDIDOS_ITEMS.CODIGO_LISTA_PRECIOS = _dr_ITEMS.CODIGO_LISTA_PRECIOS
            _DR_VENTAS_PEDIDOS_ITEMS.PRECIO_TABLA_ITEMS = _dr_ITEMS.PRECIO_TABLA_ITEMS

            dsVENTAS_PEDIDOS.VENTAS_PEDIDOS_ITEMS.AddVENTAS_PEDIDOS_ITEMSRow(_DR_VENTAS_PEDIDOS_ITEMS)

        Next

        Dim _DR_VENTAS_FACTURAS_IMPUESTOS As DataRow()

        'LOS IMPUESTOS INTERNOS IMPORTADOS EN CADA ITEM SE TRASLADAN A LA TABLA DE IMPUESTOS DE LA CABECERA
        'PRIMERO COMO SON AUTOMATICOS, SE ELEMINAN TODOS LOS REGISTROS CON ESE TIPO

        _DR_VENTAS_FACTURAS_IMPUESTOS = dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.Select("TIPO_DETERMINACION = " & TiposDeterminacionImpuestos.Impuestos_liquidos)

        ' Automatic rows are deleted first because they are rebuilt below. Repeated calls
        ' therefore keep at most the one row added by this method.
        For _X = 0 To CInt(_DR_VENTAS_FACTURAS_IMPUESTOS.Count()) - 1
            dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.Rows.Remove(_DR_VENTAS_FACTURAS_IMPUESTOS(_X))
        Next

        ' A False result from this step ends TOTALIZA before the header totals and text boxes are
        ' updated.
        If VENTAS_PEDIDOS_IMPUESTOS_TABLA_IMPUESTOS_VENTAS() = False Then
            Return False
        End If

        Dim SUMA_IMPORTE_IMPUESTOS_INTERNOS_ITEMS As Decimal = 0
        Dim SUMA_IMPORTE_IMPUESTO_ICLYGN As Decimal = 0
        Dim SUMA_IMPORTE_IMPUESTO_TH As Decimal = 0

        For Each _dr_ITEMS As DataSetVENTAS_PEDIDOS.VENTAS_PEDIDOS_ITEMSRow In dsVENTAS_PEDIDOS.VENTAS_PEDIDOS_ITEMS

            ' These sums are read from the rebuilt save table, so they reflect the current items
            ' only.
            SUMA_IMPORTE_IMPUESTOS_INTERNOS_ITEMS = SUMA_IMPORTE_IMPUESTOS_INTERNOS_ITEMS + _dr_ITEMS.IMPORTE_IMPUESTOS_INTERNOS
            SUMA_IMPORTE_IMPUESTO_ICLYGN = SUMA_IMPORTE_IMPUESTO_ICLYGN + _dr_ITEMS.IMPORTE_IMPUESTO_ICLYGN
            SUMA_IMPORTE_IMPUESTO_TH = SUMA_IMPORTE_IMPUESTO_TH + _dr_ITEMS.IMPORTE_IMPUESTO_TH

        Next

        ' A single combined row is added whenever the three amounts together are nonzero. For
        ' example, internal taxes 1.20 + ICLYGN 0.30 + TH 0 give IMPORTE 1.50.
        If SUMA_IMPORTE_IMPUESTOS_INTERNOS_ITEMS + SUMA_IMPORTE_IMPUESTO_ICLYGN + SUMA_IMPORTE_IMPUESTO_TH <> 0 Then

            'AGREGUE CHEQUEO (octubre 2017)
            Dim _DR As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow
            _DR = dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow

            _DR.RENGLON = CaluclaRenglonImpuestos()
            _DR.TIPO_DETERMINACION = TiposDeterminacionImpuestos.Impuestos_liquidos
            _DR.CODIGO = System.DBNull.Value
            _DR.DESCRIPCION = CONST_DESCRIPCION_IMPUESTOS_INTERNOS
            _DR.CODIGO_REGIMEN = ""
            _DR.TIPO_IMPUESTO = oTIPOS_IMPUESTO.SELECT_TIPO_TRIBUTO_AFIP(TiposImpuestosENUM.IMPUESTOS_INTERNOS)
            _DR.TIPO_JURISDICCION_IIBB = System.DBNull.Value
            _DR.JURISDICCION_MUNICIPAL = ""
            _DR.PORCENTAJE_IVA = Single.MinValue
            _DR.BASE_IMPONIBLE = 0
            _DR.ALICUOTA = 0
            ' The total is rounded once, on the combined amount.
            _DR.IMPORTE = Redondeo(SUMA_IMPORTE_IMPUESTOS_INTERNOS_ITEMS + SUMA_IMPORTE_IMPUESTO_ICLYGN + SUMA_IMPORTE_IMPUESTO_TH, 2)

            _DR.BORRADO = False
            _DR.MODIFICADO = False

            dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(_DR)
        End If

        SUMA_IMPORTE_SUBTOTAL_CON_REDONDEO = 0
        SUMA_IMPORTE_IVA = 0
        SUMA_IMPORTE_DESCUENTO = 0
        SUMA_IMPORTE_IMPUESTOS_INTERNOS = 0
        SUMA_IMPORTE_IMPUESTO_ICLYGN = 0
        SUMA_IMPORTE_IMPUESTO_TH = 0

        For Each _dr_ITEMS As DataSetVENTAS_PEDIDOS.VENTAS_PEDIDOS_ITEMSRow In dsVENTAS_PEDIDOS.VENTAS_PEDIDOS_ITEMS
            ' The gross amounts are summed here, without bonification or discount.
            SUMA_IMPORTE_SUBTOTAL_CON_REDONDEO += _dr_ITEMS.IMPORTE_TOTAL
            SUMA_IMPORTE_IVA += _dr_ITEMS.IMPORTE_IVA
            SUMA_IMPORTE_DESCUENTO += _dr_ITEMS.IMPORTE_DESCUENTO

            SUMA_IMPORTE_IMPUESTOS_INTERNOS += _dr_ITEMS.IMPORTE_IMPUESTOS_INTERNOS
            SUMA_IMPORTE_IMPUESTO_ICLYGN += _dr_ITEMS.IMPORTE_IMPUESTO_ICLYGN
            SUMA_IMPORTE_IMPUESTO_TH += _dr_ITEMS.IMPORTE_IMPUESTO_TH

        Next

        ' VAT is rounded once, on the order total, not line by line.
        SUMA_IMPORTE_IVA = Redondeo(SUMA_IMPORTE_IVA, 2)

        'ACA OBTENGO TODAS LAS PERCEPCIONES
        SUMA_IMPORTE_PERCEPCION_IVA = 0
        SUMA_IMPORTE_PERCEPCION_IIBB = 0
        SUMA_IMPORTE_PERCEPCION_MUNICIPAL = 0

        'veo solo las NO NORMALES pues las normales ya se contabilizaron en el importe_iva
        For Each _dr As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow In dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS
            ' Every non-deleted tax row is counted by type. Types other than IVA, IIBB and
            ' MUNICIPAL are skipped here.
            If Not _dr.BORRADO Then

                Select Case CType(_dr.TIPO_IMPUESTO, TiposImpuestosENUM)

                    Case TiposImpuestosENUM.IVA
                        SUMA_IMPORTE_PERCEPCION_IVA = SUMA_IMPORTE_PERCEPCION_IVA + _dr.IMPORTE
                    Case TiposImpuestosENUM.IIBB
                        SUMA_IMPORTE_PERCEPCION_IIBB = SUMA_IMPORTE_PERCEPCION_IIBB + _dr.IMPORTE
                    Case TiposImpuestosENUM.MUNICIPAL
                        SUMA_IMPORTE_PERCEPCION_MUNICIPAL = SUMA_IMPORTE_PERCEPCION_MUNICIPAL + _dr.IMPORTE

                End Select
            End If
        Next

        ' Each class sum is rounded to cents before adding. For example, 30.00 gravado + 0 + 0
        ' gives 30.00.
        Dim SUMA_IMPORTE_SUBTOTAL_CON_IVA As Decimal = Redondeo(SUMA_IMPORTE_GRAVADO, 2) + Redondeo(SUMA_IMPORTE_EXENTO, 2) + Redondeo(SUMA_IMPORTE_NO_GRAVADO, 2)
        ' With a subtotal of 30.00, a discount of 3.00, VAT of 5.67 and no other taxes, the total
        ' is 32.67.
        SUMA_IMPORTE_TOTAL = SUMA_IMPORTE_SUBTOTAL_CON_IVA - SUMA_IMPORTE_DESCUENTO + SUMA_IMPORTE_IVA + SUMA_IMPORTE_IMPUESTOS_INTERNOS + SUMA_IMPORTE_IMPUESTO_ICLYGN + SUMA_IMPORTE_IMPUESTO_TH + SUMA_IMPORTE_PERCEPCION_IVA + SUMA_IMPORTE_PERCEPCION_IIBB + SUMA_IMPORTE_PERCEPCION_MUNICIPAL

        'DIFERENCIA DEBIDO A REDONDEOS
        '-----------------------------------------------------------------
        REDONDEO_CONTABLE = SUMA_IMPORTE_SUBTOTAL_CON_IVA - SUMA_IMPORTE_SUBTOTAL_CON_REDONDEO
        '-----------------------------------------------------------------

        If REDONDEO_CONTABLE > 1 Then
            ' The check that leads here aborts only when REDONDEO_CONTABLE is above 1. Negative
            ' differences of any size pass, as in 30.00 − 31.50 = −1.50.
            MostrarError("Error en el control REDONDEO_CONTABLE = IMPORTE_DEBE - IMPORTE_HABER de TOTALIZA. COMUNIQUESE CON EL SOPORTE TECNICO.", "MOVIMIENTOS > PEDIDOS DE VENTA", "", Nothing)
            Return False
        End If

        ' All amounts are shown with thousands grouping and two decimals.
        txtImporte_subtotal.Text = Format(SUMA_IMPORTE_SUBTOTAL_CON_IVA, "###,###,##0.00")

        txtImporte_descuento.Text = Format(SUMA_IMPORTE_DESCUENTO, "###,###,##0.00")
        txtImporte_iva.Text = Format(SUMA_IMPORTE_IVA, "###,###,##0.00")
        txtImporte_impuestos_internos.Text = Format(SUMA_IMPORTE_IMPUESTOS_INTERNOS, "###,###,##0.00")

        txtImporte_impuesto_iclygn.Text = Format(SUMA_IMPORTE_IMPUESTO_ICLYGN, "###,###,##0.00")
        txtImporte_impuesto_th.Text = Format(SUMA_IMPORTE_IMPUESTO_TH, "###,###,##0.00")

        ' The percepciones of all three kinds are shown together in one box.
        txtImporte_otros_impuestos.Text = Format(SUMA_IMPORTE_PERCEPCION_IVA + SUMA_IMPORTE_PERCEPCION_IIBB + SUMA_IMPORTE_PERCEPCION_MUNICIPAL, "###,###,##0.00")
        txtImporte_total.Text = Format(SUMA_IMPORTE_TOTAL, "###,###,##0.00")

        CantidadEscaner2ToolStripStatusLabel.Text = Format(1, FORMATO_CANTIDAD)

        ' The tax save table is cleared before refilling, for the same reason as the items table.
        dsVENTAS_PEDIDOS.VENTAS_PEDIDOS_IMPUESTOS.Clear()

        'ESTE ES EL GRABABLE DE IMPUESTOS 
        For Each _dr As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow In dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS
            If Not _dr.BORRADO Then
                ' ImportRow copies each row, including its values and row state, into the save
                ' table.
                dsVENTAS_PEDIDOS.VENTAS_PEDIDOS_IMPUESTOS.ImportRow(_dr)
            End If
        Next

        ' Once any item exists, the client cannot be changed. An empty list unlocks the client
        ' controls again.
        If dtITEMS.Count > 0 Then

            txtNumero_cliente.Enabled = False
            cmdBuscarCliente.Enabled = False
            cmdNuevo_cliente.Enabled = False
            opCliente_registrado.Enabled = False
            opCliente_eventual.Enabled = False

        Else

            txtNumero_cliente.Enabled = True
            cmdBuscarCliente.Enabled = True
            cmdNuevo_cliente.Enabled = True
            opCliente_registrado.Enabled = True
            opCliente_eventual.Enabled = True

        End If

        Return True
    End Function

    Private Sub txtNombre_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles txtNombre.SelectedIndexChanged

        ' Index 0 resets the fiscal condition to final consumer and the document type to
        ' undefined.
        If txtNombre.SelectedIndex = 0 Then
            txtTipo_condicion_iva.SelectedValue = CInt(TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL)
            txtTipo_documento.SelectedValue = TiposDocumentoENUM.NO_DEFINIDO
        End If

    End Sub

    ''' <summary>
    ''' The border style switches on focus as a visual cue, and the matching LostFocus handler below
    ''' restores it.
    ''' </summary>
    Private Sub dg_GotFocus(sender As Object, e As System.EventArgs) Handles dg.GotFocus
        dg.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub dg_LostFocus(sender As Object, e As System.EventArgs) Handles dg.LostFocus
        dg.BorderStyle = BorderStyle.Fixed3D
    End Sub


    Private Sub BeneficioDto5672019ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BeneficioDto5672019ToolStripMenuItem.Click

        Dim _BENEFICIO As TiposBeneficioInscriptosIVADto5672019

        ' The search dialog starts from the current value. A zero result keeps it unchanged.
        _BENEFICIO = oBuscar_tipo_beneficio_dcto_567_2019.Buscar(TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019)

        If _BENEFICIO <> 0 Then
            ' The value stored is the one on the search object's property, not the value Buscar
            ' returned.
            TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019 = oBuscar_tipo_beneficio_dcto_567_2019.TIPO_BENEFICIO_DCTO_5672019
        End If

    End Sub

    Private Sub TipoMonedaPesosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TipoMonedaPesosToolStripMenuItem.Click
        txtTipo_moneda.Text = TiposMonedaENUM.PESOS
        txtDescripcion_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(TiposMonedaENUM.PESOS)
        ' The peso exchange rate is fixed at 1 and shown with four decimals.
        txtCotizacion_moneda.Text = Format(1, "0.0000")
    End Sub

    Private Sub TipoMonedaDolaresDOLToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TipoMonedaDolaresDOLToolStripMenuItem.Click
        txtTipo_moneda.Text = TiposMonedaENUM.DOLARES
        txtDescripcion_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(TiposMonedaENUM.DOLARES)
        ' The dollar rate comes from the lookup and is shown with ToString, which has no fixed
        ' decimal format.
        txtCotizacion_moneda.Text = oTIPOS_MONEDA.SELECT_COTIZACION(TiposMonedaENUM.DOLARES).ToString
    End Sub

    Private Sub dtpFecha_CloseUp(sender As System.Object, e As System.EventArgs) Handles dtpFecha.CloseUp
        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")
        txtFecha.Focus()
        ' After the date is copied into the text box, Tab moves focus on to the next control.
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' ValueChanged also fires on programmatic changes to Value, so each change both rewrites the
    ''' text and moves focus.
    ''' </summary>
    Private Sub dpFecha_vencimiento_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dpFecha_vencimiento.ValueChanged
        txtFecha_vencimiento.Text = Format(dpFecha_vencimiento.Value, "dd/MM/yyyy")
        txtFecha_vencimiento.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub ImpuestosToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ImpuestosToolStripButton1.Click

        Dim _GRABAR As Boolean
        Dim _frmMovimientos_ventas_facturas_dialogo_impuestos As frmMovimientos_ventas_facturas_dialogo_impuestos = My.Forms.frmMovimientos_ventas_facturas_dialogo_impuestos

        With _frmMovimientos_ventas_facturas_dialogo_impuestos

            ' The dialog receives the dataset that TOTALIZA reads and rebuilds.
            .PARAMETRO_DATASET_VENTAS_FACTURAS_IMPUESTOS = dsMovimientos_ventas_facturas_impuestos
            .PARAMETRO_TOOLSTRIP_VISIBLE = True
            .ShowDialog()

            _GRABAR = Not .CANCELADO

        End With

        If _GRABAR Then
            ' A forced recalculation is needed because the dialog edits tax rows, not dtITEMS. An
            ' unforced call would see only Unchanged item rows and return early.
            TOTALIZA(True)
        End If

        ' Disposing the My.Forms default instance makes the next access create a new dialog.
        _frmMovimientos_ventas_facturas_dialogo_impuestos.Dispose()

    End Sub

End Class
