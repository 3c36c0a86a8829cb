' Handlers for an "A" purchase invoice entry form, covering three jobs: formatting the tax amount
' boxes, recomputing the invoice totals, and importing lines from purchase orders or goods
' receptions. Each amount box selects its text on focus, filters keys through KeyPressed, and on
' leaving reformats the amount and calls TOTALIZA. TOTALIZA reads the ITEMS and
' COMPRAS_FACTURAS_IMPUESTOS tables of dsMovimientos_compras_facturas_A and the manual tax boxes,
' then writes the subtotal boxes and the grand total. The purchase-order import runs two modal
' dialogs in turn and then rebuilds the ITEMS rows and the order link tables before calling
' TOTALIZA again. The reception import hands the current imputations to a dialog and passes its
' result on to Procesar_imputaciones_recepcion.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports System.Data.SqlClient

Partial Public Class frmMovimientos_compras_facturas_A
    Inherits System.Windows.Forms.Form

    'Propiedades de salida

    Private Sub txtTipo_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        ' The document type box only accepts keys that KeyPressed allows in Numerico mode, while
        ' the amount boxes below use Decimales mode.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numerico)
    End Sub

    Private Sub txtImporte_otros_tributos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_otros_tributos.GotFocus
        ' Selecting the whole text on focus means the next keystroke replaces the amount instead
        ' of adding to it.
        txtImporte_otros_tributos.SelectAll()
    End Sub

    Private Sub txtImporte_otros_tributos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_otros_tributos.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Decimales)
    End Sub

    Private Sub txtImporte_otros_tributos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_otros_tributos.LostFocus
        ' When the text does not parse as a decimal, the box keeps what the user typed and the
        ' totals are not recomputed.
        Dim decimalImporte As Decimal

        If Decimal.TryParse(txtImporte_otros_tributos.Text, decimalImporte) Then
            ' The pattern shows at least one integer digit and exactly two decimals, so 0 becomes
            ' "0.00" and 1234.5 becomes "1,234.50" in a culture that groups with commas.
            ' Decimal.TryParse allows thousands separators, so TOTALIZA can read this text back.
            txtImporte_otros_tributos.Text = Format(decimalImporte, "###,###,##0.00")

            TOTALIZA()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes every subtotal box from the dataset tables and then derives the grand total from
    ''' those boxes and the manual tax boxes. Item amounts are summed raw, and each sum is rounded
    ''' only when Format writes it to its box.
    ''' </summary>
    Private Sub TOTALIZA()
        ' The total is blanked first, so it stays empty whenever one of the nine boxes read below
        ' fails to parse.
        txtImporte_total.Text = ""

        Dim TOTALES_iva_gravado As Decimal = 0
        Dim TOTALES_iva As Decimal = 0

        Dim TOTALES_iva_computable As Decimal = 0

        Dim TOTALES_exento As Decimal = 0

        Dim TOTALES_no_gravado As Decimal = 0

        Dim TOTALES_percepcion_nacional As Decimal = 0
        Dim TOTALES_percepcion_provincial As Decimal = 0
        Dim TOTALES_percepcion_municipal As Decimal = 0

        ' Every ITEMS row adds to each subtotal, whatever its TIPO_IMPUTACION, so lines imported
        ' from orders, receptions or typed by hand all count. With no rows, every subtotal is 0.
        For Each RENGLON As DataSetMovimientos_compras_facturas_A.ITEMSRow In dsMovimientos_compras_facturas_A.ITEMS.Rows
            TOTALES_iva_gravado += RENGLON.IMPORTE_GRAVADO
            TOTALES_iva += RENGLON.IMPORTE_IVA

            TOTALES_iva_computable += RENGLON.IMPORTE_IVA_COMPUTABLE

            TOTALES_exento += RENGLON.IMPORTE_EXENTO

            TOTALES_no_gravado += RENGLON.IMPORTE_NO_GRAVADO
        Next

        ' Only IIBB, MUNICIPAL and NACIONAL tax rows add to a total. A row of any other
        ' TIPO_IMPUTACION value falls through the Select and is not counted.
        For Each RENGLON As DataSetMovimientos_compras_facturas_A.COMPRAS_FACTURAS_IMPUESTOSRow In dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_IMPUESTOS
            Select Case RENGLON.TIPO_IMPUESTO
                Case mTiposGeneral.TiposImpuestosENUM.IIBB
                    TOTALES_percepcion_provincial += RENGLON.IMPORTE
                Case mTiposGeneral.TiposImpuestosENUM.MUNICIPAL
                    TOTALES_percepcion_municipal += RENGLON.IMPORTE
                Case mTiposGeneral.TiposImpuestosENUM.NACIONAL
                    TOTALES_percepcion_nacional += RENGLON.IMPORTE
            End Select
        Next

        txtImporte_gravado.Text = Format(TOTALES_iva_gravado, "###,###,##0.00")

        txtImporte_exento.Text = Format(TOTALES_exento, "###,###,##0.00")

        txtImporte_no_gravado.Text = Format(TOTALES_no_gravado, "###,###,##0.00")

        txtImporte_iva.Text = Format(TOTALES_iva, "###,###,##0.00")

        ' IVA computable is shown here but is not one of the terms of the grand total below.
        txtImporte_iva_computable.Text = Format(TOTALES_iva_computable, "###,###,##0.00")

        txtImporte_percepcion_iibb.Text = Format(TOTALES_percepcion_provincial, "###,###,##0.00")

        ' The national perception total is written to the IVA perception box. The total below then
        ' reads that box and the separate national perception box as two distinct terms.
        txtImporte_percepcion_iva.Text = Format(TOTALES_percepcion_nacional, "###,###,##0.00")

        txtImporte_percepcion_municipal.Text = Format(TOTALES_percepcion_municipal, "###,###,##0.00")

        Dim importe_percepcion_iva As Decimal
        Dim importe_percepcion_nacional As Decimal
        Dim importe_percepcion_iibb As Decimal
        Dim importe_percepcion_municipal As Decimal
        Dim importe_impuestos_internos As Decimal
        Dim importe_impuesto_iclygn As Decimal
        Dim importe_impuesto_th As Decimal
        Dim importe_pago_a_cuenta_iva As Decimal
        Dim importe_otros_tributos As Decimal

        ' AndAlso stops at the first box that fails to parse. Because of that, an empty or
        ' non-numeric manual tax box leaves the total blank instead of counting it as zero.
        If Decimal.TryParse(txtImporte_percepcion_iva.Text, importe_percepcion_iva) AndAlso _
        Decimal.TryParse(txtImporte_percepcion_nacional.Text, importe_percepcion_nacional) AndAlso _
        Decimal.TryParse(txtImporte_percepcion_iibb.Text, importe_percepcion_iibb) AndAlso _
        Decimal.TryParse(txtImporte_percepcion_municipal.Text, importe_percepcion_municipal) AndAlso _
        Decimal.TryParse(txtImporte_impuestos_internos.Text, importe_impuestos_internos) AndAlso _
        Decimal.TryParse(txtImporte_impuesto_iclygn.Text, importe_impuesto_iclygn) AndAlso _
        Decimal.TryParse(txtImporte_impuesto_th.Text, importe_impuesto_th) AndAlso _
        Decimal.TryParse(txtImporte_pago_a_cuenta_iva.Text, importe_pago_a_cuenta_iva) AndAlso _
        Decimal.TryParse(txtImporte_otros_tributos.Text, importe_otros_tributos) Then

            ' Worked example: gravado 100, exento 10, no gravado 0, IVA 21 and all nine boxes at
            ' 0.00 gives 131.00. The perception amounts enter through the two-decimal text written
            ' above, not the raw sums.
            txtImporte_total.Text = Format(TOTALES_iva_gravado + _
                            TOTALES_exento + _
                            TOTALES_no_gravado + _
                            TOTALES_iva + _
                            importe_percepcion_iva + _
                            importe_percepcion_nacional + _
                            importe_percepcion_iibb + _
                            importe_percepcion_municipal + _
                            importe_impuestos_internos + _
                            importe_impuesto_iclygn + _
                            importe_impuesto_th + _
                            importe_pago_a_cuenta_iva + _
                            importe_otros_tributos, _
                                           "###,###,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' Imports purchase-order lines into ITEMS in four stages. First it loads the orders already
    ''' linked to the invoice. Then the first dialog chooses the orders. Next it loads and groups
    ''' their items by code, and the second dialog chooses codes and prices. Finally it writes the
    ''' chosen lines back. Closing either dialog with CANCELADO set ends the method before the
    ''' invoice dataset is touched.
    ''' </summary>
    Private Sub ImputarOrdenesCompraToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImputarOrdenesCompraToolStripButton1.Click
        ' When delivery is controlled by goods reception, lines may only come in through the
        ' reception import, so importing from orders is refused here.
        If PARAMETRO_TIPO_CONTROL_ENTREGA = mTiposGeneral.TiposControlEntregaFacturaCompraENUM.RecepcionCompra Then
            oMessageBox.MostrarError("No puede ingresar Items imputando pedidos porque el tipo de control de entrega es por Recepción de compra.", "MOVIMIENTOS > COMPRAS > Comprobantes de compra", "Ingrese todos los Items por Imputación de recepción.")
            Exit Sub
        End If

        ' The checks run from cheapest to costliest: the option button first, then the number
        ' parse, then the EXISTE lookup.
        If opProveedor_registrado.Checked = False Then
            oMessageBox.MostrarError("Esta operación requiere un proveedor registrado.", "MOVIMIENTOS > COMPRAS > COMPROBANTES A > Imputar Ordenes de compra")
            Exit Sub
        End If

        Dim NUMERO_PROVEEDOR As Integer

        If Integer.TryParse(txtNumero_proveedor.Text, NUMERO_PROVEEDOR) = False Then
            oMessageBox.MostrarError("Número de proveedor inválido.", "MOVIMIENTOS > COMPRAS > COMPROBANTES A > Imputar Ordenes de compra")
            Exit Sub
        End If

        If oTABLA_PROVEEDORES.EXISTE(NUMERO_PROVEEDOR) = False Then
            oMessageBox.MostrarError("Número de proveedor inexistente.", "MOVIMIENTOS > COMPRAS > COMPROBANTES A > Imputar Ordenes de compra")
            Exit Sub
        End If

        ' A fresh dataset is used on each click, so orders and summaries from an earlier run do
        ' not carry over.
        Dim dtMovimientos_compras_facturas_ordenes_compra As New DataSetMovimientos_compras_facturas_ordenes_compra

        ' Each order already linked to the invoice is fetched again, limited to the current
        ' REGISTRO_CUIT and to orders not annulled. Fill appends to ORDENES_COMPRA, so one row is
        ' added per link whose order still qualifies. An invoice with no links yields an empty
        ' table.
        For Each RENGLON As DataSetMovimientos_compras_facturas_A.COMPRAS_FACTURAS_ORDENES_COMPRARow In dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_ORDENES_COMPRA
            Dim SQL As String

            SQL = "SELECT * FROM COMPRAS_ORDENES_COMPRA WHERE " & _
                "REGISTRO_CUIT = @REGISTRO_CUIT" & _
                " AND REGISTRO = @REGISTRO" & _
                " AND " & _
                "ANULADO = 0"

            ' Each order uses its own adapter. Using disposes the adapter when the order is done,
            ' and the connection string comes from mDB.
            Using DataAdapter As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)
                DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", RENGLON.REGISTRO_ORDEN_COMPRA)

                DataAdapter.Fill(dtMovimientos_compras_facturas_ordenes_compra.ORDENES_COMPRA)
            End Using
        Next

        ' The dialog gets the invoice registro, the supplier and the preloaded orders. It returns
        ' the edited dataset only when CANCELADO is False.
        With frmMovimientos_compras_facturas_ordenes_compra1
            .PARAMETRO_REGISTRO = PARAMETRO_REGISTRO

            .NUMERO_PROVEEDOR = NUMERO_PROVEEDOR

            .PARAMETRO_DATASET_ORDENES_COMPRA = dtMovimientos_compras_facturas_ordenes_compra
            .ShowDialog()

            ' The result is copied into a local variable before Dispose. This is because the Exit
            ' Sub has to run after the dialog is released, and its properties are read first.
            Dim CANCELADO As Boolean

            If .CANCELADO = False Then
                CANCELADO = False

                dtMovimientos_compras_facturas_ordenes_compra = .DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA
            Else
                CANCELADO = True
            End If

            .Dispose()

            If CANCELADO = True Then
                Exit Sub
            End If
        End With

        ' Only order items with CANTIDAD above zero are loaded, one query per order chosen in the
        ' first dialog.
        For Each RENGLON As DataSetMovimientos_compras_facturas_ordenes_compra.ORDENES_COMPRARow In dtMovimientos_compras_facturas_ordenes_compra.ORDENES_COMPRA
            Using DataAdapter As New SqlDataAdapter("SELECT * FROM COMPRAS_ORDENES_COMPRA_ITEMS WHERE " & _
                  "REGISTRO_CUIT = @REGISTRO_CUIT" & _
                  " AND REGISTRO = @REGISTRO" & _
                  " AND CANTIDAD > 0", mDB.CADENA_CONEXION_SQLSERVER)

                DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", RENGLON.REGISTRO)

                Dim dtCOMPRAS_ORDENES_COMPRA_ITEMS As New DataTable

                DataAdapter.Fill(dtCOMPRAS_ORDENES_COMPRA_ITEMS)

                For Each RENGLON_ORDENES_COMPRA_ITEMS As DataRow In dtCOMPRAS_ORDENES_COMPRA_ITEMS.Rows
                    Dim RENGLON_RESUMEN_ORDENES_COMPRA_ITEMS As DataSetMovimientos_compras_facturas_ordenes_compra.RESUMEN_ORDENES_COMPRA_ITEMSRow

                    ' FindByCODIGO makes CODIGO the key of RESUMEN_ORDENES_COMPRA_ITEMS, so the
                    ' same code from several orders or lines collapses into one summary row.
                    RENGLON_RESUMEN_ORDENES_COMPRA_ITEMS = dtMovimientos_compras_facturas_ordenes_compra.RESUMEN_ORDENES_COMPRA_ITEMS.FindByCODIGO(RENGLON_ORDENES_COMPRA_ITEMS("CODIGO").ToString)

                    If RENGLON_RESUMEN_ORDENES_COMPRA_ITEMS Is Nothing Then
                        ' A new summary row starts at quantity and price 0, with the description
                        ' taken from oTABLA_CONCEPTOS_GASTOS and left unchecked. It is added to
                        ' the table before its quantity is incremented.
                        RENGLON_RESUMEN_ORDENES_COMPRA_ITEMS = dtMovimientos_compras_facturas_ordenes_compra.RESUMEN_ORDENES_COMPRA_ITEMS.NewRESUMEN_ORDENES_COMPRA_ITEMSRow

                        RENGLON_RESUMEN_ORDENES_COMPRA_ITEMS.CODIGO = RENGLON_ORDENES_COMPRA_ITEMS("CODIGO").ToString

                        RENGLON_RESUMEN_ORDENES_COMPRA_ITEMS.DESCRIPCION = oTABLA_CONCEPTOS_GASTOS.SELECT_DESCRIPCION(RENGLON_ORDENES_COMPRA_ITEMS("CODIGO").ToString)

                        RENGLON_RESUMEN_ORDENES_COMPRA_ITEMS.CANTIDAD = 0
                        RENGLON_RESUMEN_ORDENES_COMPRA_ITEMS.PRECIO = 0
                        RENGLON_RESUMEN_ORDENES_COMPRA_ITEMS.OBSERVACIONES = ""
                        RENGLON_RESUMEN_ORDENES_COMPRA_ITEMS.CHECKED = False

                        dtMovimientos_compras_facturas_ordenes_compra.RESUMEN_ORDENES_COMPRA_ITEMS.AddRESUMEN_ORDENES_COMPRA_ITEMSRow(RENGLON_RESUMEN_ORDENES_COMPRA_ITEMS)
                    End If

                    ' Quantities accumulate per code. For example, code X with 3 units on one
                    ' order and 2 on another ends with CANTIDAD 5 in the summary.
                    RENGLON_RESUMEN_ORDENES_COMPRA_ITEMS.CANTIDAD += CDec(RENGLON_ORDENES_COMPRA_ITEMS("CANTIDAD"))

                    ' Alongside the summary, one detail row per order line keeps the order
                    ' registro, line number and quantity. Later, each checked code is traced back
                    ' to the order lines it came from.
                    Dim RENGLON_COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS As DataSetMovimientos_compras_facturas_ordenes_compra.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow
                    RENGLON_COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS = dtMovimientos_compras_facturas_ordenes_compra.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.NewCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow

                    RENGLON_COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.CODIGO = RENGLON_RESUMEN_ORDENES_COMPRA_ITEMS.CODIGO
                    RENGLON_COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.REGISTRO_ORDEN_COMPRA = RENGLON_ORDENES_COMPRA_ITEMS("REGISTRO")
                    RENGLON_COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.RENGLON_ORDEN_COMPRA = RENGLON_ORDENES_COMPRA_ITEMS("RENGLON")
                    RENGLON_COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.CANTIDAD = RENGLON_ORDENES_COMPRA_ITEMS("CANTIDAD")

                    dtMovimientos_compras_facturas_ordenes_compra.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.AddCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow(RENGLON_COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS)
                Next
            End Using
        Next

        ' Codes already on the invoice as order-imputed ITEMS come into the second dialog
        ' pre-checked, with the invoice price and TOTAL = PRECIO × CANTIDAD. Only the first
        ' matching row's price is used.
        For Each RESUMEN_ORDENES_COMPRA_ITEMS As DataSetMovimientos_compras_facturas_ordenes_compra.RESUMEN_ORDENES_COMPRA_ITEMSRow In dtMovimientos_compras_facturas_ordenes_compra.RESUMEN_ORDENES_COMPRA_ITEMS
            Dim ITEMS() As DataSetMovimientos_compras_facturas_A.ITEMSRow

            ' CStr on the enum and, further down, CByte(...).ToString both put the numeric value
            ' of OrdenCompra into the filter text.
            ITEMS = dsMovimientos_compras_facturas_A.ITEMS.Select("CODIGO = '" & RESUMEN_ORDENES_COMPRA_ITEMS("CODIGO").ToString & "'" & _
                                              " AND " & _
                                              "TIPO_IMPUTACION = " & CStr(mTiposGeneral.TiposTipoImputacionENUM.OrdenCompra))

            If ITEMS.Count > 0 Then
                RESUMEN_ORDENES_COMPRA_ITEMS.CHECKED = True
                RESUMEN_ORDENES_COMPRA_ITEMS.PRECIO = ITEMS(0).PRECIO
                RESUMEN_ORDENES_COMPRA_ITEMS.TOTAL = RESUMEN_ORDENES_COMPRA_ITEMS.PRECIO * RESUMEN_ORDENES_COMPRA_ITEMS.CANTIDAD
            End If
        Next

        ' The second dialog edits the summary rows, meaning which codes are checked and their
        ' prices. Its dataset replaces the local one only when it is not cancelled.
        With frmMovimientos_compras_facturas_ordenes_compra2
            .PARAMETRO_DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA = dtMovimientos_compras_facturas_ordenes_compra

            .ShowDialog()

            Dim CANCELADO As Boolean

            If .CANCELADO = False Then
                dtMovimientos_compras_facturas_ordenes_compra = .DATASET_MOVIMIENTOS_COMPRAS_FACTURAS_ORDENES_COMPRA

                CANCELADO = False
            Else
                CANCELADO = True
            End If

            .Dispose()

            If CANCELADO = True Then
                Exit Sub
            End If
        End With

        ' All order-item links of the invoice are dropped and rebuilt from the dialog result, so
        ' links from earlier imports do not pile up.
        dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.Rows.Clear()

        For Each RESUMEN_ORDENES_COMPRA_ITEMS As DataSetMovimientos_compras_facturas_ordenes_compra.RESUMEN_ORDENES_COMPRA_ITEMSRow In dtMovimientos_compras_facturas_ordenes_compra.RESUMEN_ORDENES_COMPRA_ITEMS
            ' Unchecked codes are skipped. Any ITEMS row already holding such a code is left as it
            ' is.
            If RESUMEN_ORDENES_COMPRA_ITEMS.CHECKED = False Then
                Continue For
            End If

            Dim RENGLONES As DataRow()

            RENGLONES = dsMovimientos_compras_facturas_A.ITEMS.Select("CODIGO = '" & RESUMEN_ORDENES_COMPRA_ITEMS.CODIGO & "'" & _
                                           " AND TIPO_IMPUTACION = " & _
                                           CByte(mTiposGeneral.TiposTipoImputacionENUM.OrdenCompra).ToString)

            Dim RENGLON_ITEMS As DataSetMovimientos_compras_facturas_A.ITEMSRow

            ' A code not yet imputed from orders gets a new ITEMS row numbered from the form's
            ' RENGLON counter. An existing row keeps its number, so the link rows below still
            ' point at it.
            If RENGLONES.Count = 0 Then
                RENGLON += 1

                RENGLON_ITEMS = dsMovimientos_compras_facturas_A.ITEMS.NewITEMSRow

                RENGLON_ITEMS.RENGLON = RENGLON

                dsMovimientos_compras_facturas_A.ITEMS.Rows.Add(RENGLON_ITEMS)
            Else
                RENGLON_ITEMS = RENGLONES(0)
            End If

            RENGLON_ITEMS.TIPO_CONCEPTO = mTiposGeneral.TiposConceptoCompraENUM.Gastos
            ' The concept type column shows only the first character of the Gastos description.
            RENGLON_ITEMS.DESCRIPCION_TIPO_CONCEPTO = oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(mTiposGeneral.TiposConceptoCompraENUM.Gastos).Substring(0, 1)

            RENGLON_ITEMS.CODIGO = RESUMEN_ORDENES_COMPRA_ITEMS.CODIGO

            RENGLON_ITEMS.DESCRIPCION = RESUMEN_ORDENES_COMPRA_ITEMS.DESCRIPCION

            RENGLON_ITEMS.UNIDAD_MEDIDA_COMPRA = oTABLA_CONCEPTOS_GASTOS.SELECT_UNIDAD_MEDIDA(RESUMEN_ORDENES_COMPRA_ITEMS.CODIGO)

            ' Imported lines are always in the purchase unit of the expense concept, so the
            ' conversion coefficient is 1.
            RENGLON_ITEMS.COEFICIENTE_UNIDAD_MEDIDA = 1

            RENGLON_ITEMS.CODIGO_ITEM_PROVEEDOR = ""

            ' The VAT type comes from the expense concept, and the rate is then looked up from
            ' that type.
            RENGLON_ITEMS.TIPO_PORCENTAJE_IVA = oTABLA_CONCEPTOS_GASTOS.SELECT_TIPO_PORCENTAJE_IVA(RESUMEN_ORDENES_COMPRA_ITEMS.CODIGO)
            RENGLON_ITEMS.PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(RENGLON_ITEMS.TIPO_PORCENTAJE_IVA)

            RENGLON_ITEMS.CANTIDAD = RESUMEN_ORDENES_COMPRA_ITEMS.CANTIDAD
            RENGLON_ITEMS.PRECIO = RESUMEN_ORDENES_COMPRA_ITEMS.PRECIO

            ' The line amount is PRECIO × CANTIDAD passed through Redondeo with 2. For example,
            ' 12.345 × 3 gives 37.035 before Redondeo.
            RENGLON_ITEMS.IMPORTE_TOTAL = Redondeo(RESUMEN_ORDENES_COMPRA_ITEMS.PRECIO * RESUMEN_ORDENES_COMPRA_ITEMS.CANTIDAD, 2)

            ' The VAT type decides which of gravado, exento or no gravado receives the line
            ' amount. VAT is computed only for the Poseido types. For example, a gravado of 200 at
            ' 10.5 percent gives 200 × 10.5 / 100 = 21.00. Consumidor_final is treated as gravado
            ' with no VAT. Any other type sets none of these four amounts.
            Select Case RENGLON_ITEMS.TIPO_PORCENTAJE_IVA
                Case mTiposGeneral.TiposPorcentajeIvaENUM.Poseido0, mTiposGeneral.TiposPorcentajeIvaENUM.Poseido2, mTiposGeneral.TiposPorcentajeIvaENUM.Poseido5, mTiposGeneral.TiposPorcentajeIvaENUM.Poseido10_5
                    RENGLON_ITEMS.IMPORTE_GRAVADO = RENGLON_ITEMS.IMPORTE_TOTAL
                    RENGLON_ITEMS.IMPORTE_EXENTO = 0
                    RENGLON_ITEMS.IMPORTE_NO_GRAVADO = 0

                    RENGLON_ITEMS.IMPORTE_IVA = Redondeo(RENGLON_ITEMS.IMPORTE_GRAVADO * RENGLON_ITEMS.PORCENTAJE_IVA / 100, 2)
                Case mTiposGeneral.TiposPorcentajeIvaENUM.Exento
                    RENGLON_ITEMS.IMPORTE_GRAVADO = 0
                    RENGLON_ITEMS.IMPORTE_EXENTO = RENGLON_ITEMS.IMPORTE_TOTAL
                    RENGLON_ITEMS.IMPORTE_NO_GRAVADO = 0

                    RENGLON_ITEMS.IMPORTE_IVA = 0
                Case mTiposGeneral.TiposPorcentajeIvaENUM.NoGravado
                    RENGLON_ITEMS.IMPORTE_GRAVADO = 0
                    RENGLON_ITEMS.IMPORTE_EXENTO = 0
                    RENGLON_ITEMS.IMPORTE_NO_GRAVADO = RENGLON_ITEMS.IMPORTE_TOTAL

                    RENGLON_ITEMS.IMPORTE_IVA = 0
                Case mTiposGeneral.TiposPorcentajeIvaENUM.Consumidor_final
                    RENGLON_ITEMS.IMPORTE_GRAVADO = RENGLON_ITEMS.IMPORTE_TOTAL
                    RENGLON_ITEMS.IMPORTE_EXENTO = 0
                    RENGLON_ITEMS.IMPORTE_NO_GRAVADO = 0

                    RENGLON_ITEMS.IMPORTE_IVA = 0
            End Select

            RENGLON_ITEMS.TIPO_IMPUTACION = mTiposGeneral.TiposTipoImputacionENUM.OrdenCompra

            Dim ORDENES_COMPRA_ITEMS() As DataSetMovimientos_compras_facturas_ordenes_compra.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow

            ' Every order line of this code becomes a link row tied to the ITEMS row number. For
            ' example, code X taken from two orders produces two links for one invoice line.
            ORDENES_COMPRA_ITEMS = dtMovimientos_compras_facturas_ordenes_compra.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.Select("CODIGO = '" & RESUMEN_ORDENES_COMPRA_ITEMS.CODIGO & "'")

            For Each ORDENES_COMPRA_ITEMS_RENGLON In ORDENES_COMPRA_ITEMS
                Dim RENGLON_COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS As DataSetMovimientos_compras_facturas_A.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow
                RENGLON_COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS = dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.NewCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow

                RENGLON_COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.RENGLON = RENGLON_ITEMS.RENGLON

                RENGLON_COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.REGISTRO_ORDEN_COMPRA = ORDENES_COMPRA_ITEMS_RENGLON.REGISTRO_ORDEN_COMPRA

                RENGLON_COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.RENGLON_ORDEN_COMPRA = ORDENES_COMPRA_ITEMS_RENGLON.RENGLON_ORDEN_COMPRA

                RENGLON_COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.CANTIDAD = ORDENES_COMPRA_ITEMS_RENGLON.CANTIDAD

                dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.AddCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow(RENGLON_COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS)
            Next
        Next

        ' The list of linked orders is replaced by the orders chosen in the first dialog. The next
        ' run of this import loads exactly these orders again at its start.
        dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_ORDENES_COMPRA.Rows.Clear()

        For Each RENGLON As DataSetMovimientos_compras_facturas_ordenes_compra.ORDENES_COMPRARow In dtMovimientos_compras_facturas_ordenes_compra.ORDENES_COMPRA
            Dim ORDEN_COMPRA_RENGLON As DataSetMovimientos_compras_facturas_A.COMPRAS_FACTURAS_ORDENES_COMPRARow
            ORDEN_COMPRA_RENGLON = dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_ORDENES_COMPRA.NewCOMPRAS_FACTURAS_ORDENES_COMPRARow

            ORDEN_COMPRA_RENGLON.REGISTRO_ORDEN_COMPRA = RENGLON.REGISTRO

            dsMovimientos_compras_facturas_A.COMPRAS_FACTURAS_ORDENES_COMPRA.AddCOMPRAS_FACTURAS_ORDENES_COMPRARow(ORDEN_COMPRA_RENGLON)
        Next

        ' Totals are recomputed only after ITEMS has been fully rebuilt.
        TOTALIZA()
    End Sub

    Private Sub txtImporte_impuesto_iclygn_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_impuesto_iclygn.GotFocus
        txtImporte_impuesto_iclygn.SelectAll()
    End Sub

    Private Sub txtImporte_impuesto_iclygn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_impuesto_iclygn.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Decimales)
    End Sub

    ''' <summary>
    ''' Same reformat-and-total behaviour as the other-taxes box.
    ''' </summary>
    Private Sub txtImporte_impuesto_iclygn_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_impuesto_iclygn.LostFocus
        Dim decimalImporte As Decimal

        If Decimal.TryParse(txtImporte_impuesto_iclygn.Text, decimalImporte) Then
            txtImporte_impuesto_iclygn.Text = Format(decimalImporte, "###,###,##0.00")

            TOTALIZA()
        End If
    End Sub

    Private Sub txtImporte_impuesto_th_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_impuesto_th.GotFocus
        txtImporte_impuesto_th.SelectAll()
    End Sub

    Private Sub txtImporte_impuesto_th_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_impuesto_th.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Decimales)
    End Sub

    ''' <summary>
    ''' Same reformat-and-total behaviour as the other-taxes box.
    ''' </summary>
    Private Sub txtImporte_impuesto_th_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_impuesto_th.LostFocus
        Dim decimalImporte As Decimal

        If Decimal.TryParse(txtImporte_impuesto_th.Text, decimalImporte) Then
            txtImporte_impuesto_th.Text = Format(decimalImporte, "###,###,##0.00")

            TOTALIZA()
        End If
    End Sub

    ''' <summary>
    ''' Imports lines from goods receptions. It needs the same supplier checks as the order import
    ''' but no check of the delivery control type. All reading and writing of ITEMS is left to
    ''' Procesar_imputaciones_recepcion.
    ''' </summary>
    Private Sub ImputarRecepcionToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImputarRecepcionToolStripButton1.Click
        If opProveedor_registrado.Checked = False Then
            oMessageBox.MostrarError("Esta operación requiere un proveedor registrado.", "MOVIMIENTOS > COMPRAS > COMPROBANTES A > Imputar Recepción")
            Exit Sub
        End If

        Dim NUMERO_PROVEEDOR As Integer

        If Integer.TryParse(txtNumero_proveedor.Text, NUMERO_PROVEEDOR) = False Then
            oMessageBox.MostrarError("Número de proveedor inválido.", "MOVIMIENTOS > COMPRAS > COMPROBANTES A > Imputar Recepción")
            Exit Sub
        End If

        If oTABLA_PROVEEDORES.EXISTE(NUMERO_PROVEEDOR) = False Then
            oMessageBox.MostrarError("Número de proveedor inexistente.", "MOVIMIENTOS > COMPRAS > COMPROBANTES A > Imputar Recepción")
            Exit Sub
        End If

        ' The dialog receives the invoice registro and the supplier before any rows are added,
        ' then gets a copy of every current reception imputation.
        With frmMovimientos_compras_facturas_dialogo_imputar_recepcion
            .PARAMETRO_REGISTRO_COMPROBANTE_COMPRA = PARAMETRO_REGISTRO
            .PARAMETRO_NUMERO_PROVEEDOR = NUMERO_PROVEEDOR

            ' Each imputation holds only the reception keys plus quantity and price. The header
            ' data (date, NUMERO1, LETRA, NUMERO2) and the item data (code, description, unit) are
            ' looked up again by REGISTRO_RECEPCION and RENGLON_RECEPCION for display.
            For Each IMPUTACIONES_RECEPCION_renglon As DataSetMovimientos_compras_facturas_A.IMPUTACIONES_RECEPCIONRow In dtImputaciones_recepcion_A
                Dim IMPUTACIONES_RECEPCION_nuevo_renglon As DataSetMovimientos_compras_facturas_imputar_recepcion.IMPUTACIONES_RECEPCIONRow
                IMPUTACIONES_RECEPCION_nuevo_renglon = .PARAMETRO_DATASET_IMPUTACIONES_RECEPCION.IMPUTACIONES_RECEPCION.NewIMPUTACIONES_RECEPCIONRow

                IMPUTACIONES_RECEPCION_nuevo_renglon.REGISTRO_RECEPCION = IMPUTACIONES_RECEPCION_renglon.REGISTRO_RECEPCION
                IMPUTACIONES_RECEPCION_nuevo_renglon.RENGLON_RECEPCION = IMPUTACIONES_RECEPCION_renglon.RENGLON_RECEPCION

                IMPUTACIONES_RECEPCION_nuevo_renglon.FECHA_RECEPCION = oCOMPRAS_RECEPCION.SELECT_FECHA_RECEPCION(IMPUTACIONES_RECEPCION_renglon.REGISTRO_RECEPCION)
                IMPUTACIONES_RECEPCION_nuevo_renglon.NUMERO1 = oCOMPRAS_RECEPCION.SELECT_NUMERO1(IMPUTACIONES_RECEPCION_renglon.REGISTRO_RECEPCION)
                IMPUTACIONES_RECEPCION_nuevo_renglon.LETRA = oCOMPRAS_RECEPCION.SELECT_LETRA(IMPUTACIONES_RECEPCION_renglon.REGISTRO_RECEPCION)
                IMPUTACIONES_RECEPCION_nuevo_renglon.NUMERO2 = oCOMPRAS_RECEPCION.SELECT_NUMERO2(IMPUTACIONES_RECEPCION_renglon.REGISTRO_RECEPCION)

                IMPUTACIONES_RECEPCION_nuevo_renglon.CODIGO = oCOMPRAS_RECEPCION_ITEMS.SELECT_CODIGO(IMPUTACIONES_RECEPCION_renglon.REGISTRO_RECEPCION, IMPUTACIONES_RECEPCION_renglon.RENGLON_RECEPCION)
                IMPUTACIONES_RECEPCION_nuevo_renglon.DESCRIPCION = oCOMPRAS_RECEPCION_ITEMS.SELECT_DESCRIPCION(IMPUTACIONES_RECEPCION_renglon.REGISTRO_RECEPCION, IMPUTACIONES_RECEPCION_renglon.RENGLON_RECEPCION)

                IMPUTACIONES_RECEPCION_nuevo_renglon.UNIDAD_MEDIDA_COMPRA = oCOMPRAS_RECEPCION_ITEMS.SELECT_UNIDAD_MEDIDA_COMPRA(IMPUTACIONES_RECEPCION_renglon.REGISTRO_RECEPCION, IMPUTACIONES_RECEPCION_renglon.RENGLON_RECEPCION)

                IMPUTACIONES_RECEPCION_nuevo_renglon.CANTIDAD = IMPUTACIONES_RECEPCION_renglon.CANTIDAD
                IMPUTACIONES_RECEPCION_nuevo_renglon.PRECIO = IMPUTACIONES_RECEPCION_renglon.PRECIO

                .PARAMETRO_DATASET_IMPUTACIONES_RECEPCION.IMPUTACIONES_RECEPCION.AddIMPUTACIONES_RECEPCIONRow(IMPUTACIONES_RECEPCION_nuevo_renglon)
            Next

            ' The returned table is processed before Dispose, because it belongs to the dialog's
            ' dataset. A cancelled dialog changes nothing on the invoice.
            .ShowDialog()

            If .cancelado = False Then
                Procesar_imputaciones_recepcion(.PARAMETRO_DATASET_IMPUTACIONES_RECEPCION.IMPUTACIONES_RECEPCION)
            End If

            .Dispose()
        End With
    End Sub

End Class
