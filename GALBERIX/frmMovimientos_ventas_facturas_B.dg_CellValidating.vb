' Reacts to an edited cell in the invoice line grid according to the manual sale price mode
' configured for this invoice type. NO_MANEJA changes nothing, while PRECIO_FINAL and PRECIO_NETO
' each branch on the edited column's bound field. Entering an item code fills the row from the
' item, price list and VAT lookups and resets quantity, discounts, delivery counters and lot.
' Editing one discount field zeroes the other, and editing a line total works the quantity back
' from the row's price. The total branches read the code and price cells already present in the
' row, so they depend on those cells having been filled first, usually by the code branch.
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral

Partial Public Class frmMovimientos_ventas_facturas_B
    Inherits Form

    ''' <summary>
    ''' Runs on every CellValidating of dg; e.Cancel is set only in the stock type case, and each
    ''' other path lets validation succeed.
    ''' </summary>
    Private Sub dg_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dg.CellValidating
        Dim row As DataGridViewRow = Me.dg.Rows(e.RowIndex)
        ' CellValidating also fires when focus merely leaves a cell, so this check keeps
        ' navigation from refilling the row or resetting quantities and discounts.
        If row.Cells(e.ColumnIndex).IsInEditMode = True Then
            Select Case oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_B
                ' Empty case: with no manual price handling the edit is accepted with no changes
                ' to the row.
                Case TiposPrecioManualVentaENUM.NO_MANEJA      'NO MANEJA PRECIO VENTA MANUAL
                Case TiposPrecioManualVentaENUM.PRECIO_FINAL   'PRECIO VENTA MANUAL ES PRECIO FINAL
                    ' Dispatch uses DataPropertyName, so the case labels must match the bound
                    ' field names, not the grid column names.
                    Select Case dg.Columns.Item(e.ColumnIndex).DataPropertyName
                        Case "CODIGO"
                            ' An empty code is accepted and leaves the row as it was.
                            If e.FormattedValue.ToString() <> "" Then
                                Dim strCodigo As String = e.FormattedValue.ToString()
                                ' An unknown code fills nothing, and validation is not cancelled,
                                ' so the unknown code stays in the cell.
                                If oTABLA_ITEMS_VENTA.EXISTE(strCodigo) = True Then
                                    Dim strDescripcion As String
                                    ' The short ticket description is used only for manual
                                    ' invoices with short descriptions enabled; if the item has
                                    ' none, the full description is cut to its first 20
                                    ' characters, so a 35 character description keeps only 20.
                                    If PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.FACTURA_MANUAL Then
                                        If oConfiguracionLocalEmpresa.IMPRIMIR_DESCRIPCION_CORTA = True Then
                                            If oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION_TIQUE(strCodigo) <> "" Then
                                                strDescripcion = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION_TIQUE(strCodigo)
                                            Else
                                                strDescripcion = Microsoft.VisualBasic.Left(oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(strCodigo, Nothing), 20)
                                            End If
                                        Else
                                            strDescripcion = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(strCodigo, Nothing)
                                        End If
                                    Else
                                        strDescripcion = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(strCodigo, Nothing)
                                    End If
                                    ' New on an enum just yields its default value, which the next
                                    ' line replaces.
                                    Dim tipo_porcentaje_iva As New TiposPorcentajeIvaENUM
                                    ' The VAT rate type depends on both the customer VAT condition
                                    ' selected on the form and the item code.
                                    tipo_porcentaje_iva = mDB.DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(txtTipo_condicion_iva.SelectedValue, strCodigo)
                                    row.Cells(dgcTipo_porcentaje_iva.Name).Value = tipo_porcentaje_iva
                                    row.Cells(dgcPorcentaje_iva.Name).Value = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(tipo_porcentaje_iva)
                                    Dim decPorcentajeIVA As Decimal = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(tipo_porcentaje_iva)
                                    Dim decPrecio As Decimal = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(strCodigo, txtCodigo_lista_precios.SelectedValue)
                                    ' The final price is built from the net price of the selected
                                    ' price list plus the VAT percentage and the item's four
                                    ' internal tax values.
                                    Dim decPrecioFinal As Decimal = mDB.CALCULA_PRECIO_FINAL(decPrecio, decPorcentajeIVA, oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(strCodigo), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(strCodigo), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(strCodigo), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(strCodigo))
                                    row.Cells(dgcDescripcion.Name).Value = strDescripcion
                                    row.Cells(dgcTipo_unidad_medida.Name).Value = oTABLA_ITEMS_VENTA.SELECT_TIPO_UNIDAD_MEDIDA(strCodigo)
                                    row.Cells(dgcUnidad_medida.Name).Value = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(strCodigo, Nothing)
                                    row.Cells(dgcTipo_porcentaje_iva.Name).Value = tipo_porcentaje_iva
                                    row.Cells(dgcPorcentaje_iva.Name).Value = decPorcentajeIVA
                                    row.Cells(dgcPorcentaje_impuesto_interno.Name).Value = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(strCodigo)
                                    row.Cells(dgcImpuesto_interno_fijo.Name).Value = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(strCodigo)
                                    row.Cells(dgcImpuesto_iclygn.Name).Value = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(strCodigo)
                                    row.Cells(dgcImpuesto_th.Name).Value = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(strCodigo)

                                    ' Quantity starts at 1, and numeric cells are written as
                                    ' formatted strings, which is why later steps parse them back
                                    ' with TryParse.
                                    row.Cells(dgcCantidad.Name).Value = Format(1, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                                    row.Cells(dgcPrecio_neto.Name).Value = Format(decPrecio, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                                    row.Cells(dgcPrecio_final.Name).Value = Format(decPrecioFinal, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                                    ' Both discount fields start at zero with 2 decimals, so a new
                                    ' code never keeps a discount from the item previously on the
                                    ' row.
                                    row.Cells(dgcPorcentaje_bonificacion.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                                    row.Cells(dgcImporte_bonificacion_neto.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                                    ' Delivered and rejected quantities and the lot number are
                                    ' cleared so a code re-entered on an existing row does not
                                    ' inherit the previous item's values.
                                    row.Cells(dgcCantidad_remitida.Name).Value = 0
                                    row.Cells(dgcCantidad_rechazado.Name).Value = 0
                                    row.Cells(dgcNumero_lote.Name).Value = ""

                                    ' Keeps the price list value apart from the editable net
                                    ' price, together with the list it came from.
                                    row.Cells(dgcPrecio_tabla_items.Name).Value = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(strCodigo, txtCodigo_lista_precios.SelectedValue)
                                    row.Cells(dgcCodigo_lista_precios.Name).Value = CInt(txtCodigo_lista_precios.SelectedValue)
                                    Dim strTipoItemStock As String
                                    ' Items listed in the stock type table go through the search.
                                    ' An empty result cancels validation and keeps focus in the
                                    ' code cell, but every cell written above stays filled.
                                    If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(strCodigo) = True Then
                                        oBuscarTiposItemStock.Buscar(strCodigo)
                                        If oBuscarTiposItemStock.TIPO = String.Empty Then
                                            e.Cancel = True
                                            Return
                                        Else
                                            strTipoItemStock = oBuscarTiposItemStock.TIPO
                                        End If
                                    Else
                                        ' Items without a stock type entry get an empty stock
                                        ' type.
                                        strTipoItemStock = String.Empty
                                    End If
                                    row.Cells(dgcTipo_item_stock.Name).Value = strTipoItemStock
                                End If
                            End If
                        ' Empty case: a quantity edit is accepted here without recalculating
                        ' anything.
                        Case "CANTIDAD"
                        Case "PORCENTAJE_BONIFICACION"
                            ' Percentage and amount discounts exclude each other: editing the
                            ' percentage zeroes the net amount.
                            row.Cells(dgcImporte_bonificacion_neto.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                        Case "IMPORTE_BONIFICACION_NETO"
                            ' Editing the net discount amount zeroes the percentage, the mirror of
                            ' the case above.
                            row.Cells(dgcPorcentaje_bonificacion.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                        Case "IMPORTE_TOTAL_NETO"
                            ' The item code is taken from the row, not from the edited cell, so
                            ' the code cell must already hold the item.
                            Dim strCodigo As String = row.Cells(dgcCodigo.Name).Value.ToString
                            Dim decImporteTotal As Decimal
                            Try
                                ' Val reads the leading number and gives 0 for text that does not
                                ' start with one, so "12.5abc" gives 12.5. The Catch leaves when
                                ' the Double result cannot become a Decimal, such as when it is
                                ' too large.
                                decImporteTotal = Val(CType(e.FormattedValue.ToString(), String))
                            Catch ex As Exception
                                Return
                            End Try

                            Dim decPrecio As Decimal
                            ' If the net price cell does not parse or is zero, the method exits
                            ' without touching the quantity.
                            If Decimal.TryParse(row.Cells(dgcPrecio_neto.Name).Value.ToString, decPrecio) = False OrElse decPrecio = 0 Then
                                GoTo SALIR
                            End If
                            ' The item's print type chooses the rounding. With total 100 and net
                            ' price 30, the quotient 3.3333... becomes 3.3333 for items that
                            ' handle decimals, and 3.33 when DECIMALES_CANTIDAD is 2.
                            Dim TIPO_IMPRESION As TiposImpresionTiqueItemVentaENUM = oTABLA_ITEMS_VENTA.SELECT_TIPO_IMPRESION_ITEM(strCodigo)
                            Dim decCantidad As Decimal
                            If TIPO_IMPRESION = TiposImpresionTiqueItemVentaENUM.IMPRESION_MANEJA_DECIMALES_CANTIDAD_PRECIO Then
                                decCantidad = Redondeo(decImporteTotal / decPrecio, 4)
                            Else
                                decCantidad = Redondeo(decImporteTotal / decPrecio, DECIMALES_CANTIDAD)
                            End If
                            ' In this mode the net total is divided by the net price cell, and the
                            ' quantity is stored with plain ToString rather than the numeric
                            ' format used elsewhere.
                            row.Cells(dgcCantidad.Name).Value = decCantidad.ToString
                            ' Both discounts are cleared so quantity times price reproduces the
                            ' total just typed.
                            row.Cells(dgcPorcentaje_bonificacion.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                            row.Cells(dgcImporte_bonificacion_neto.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                        ' Any other column is accepted unchanged.
                        Case Else
                            Return
                    End Select
                ' Mirrors the branch above, but also clears the final discount amount and works
                ' totals against the final price rather than the net price.
                Case TiposPrecioManualVentaENUM.PRECIO_NETO    'PRECIO VENTA MANUAL ES PRECIO NETO
                    Select Case dg.Columns.Item(e.ColumnIndex).DataPropertyName
                        Case "CODIGO"
                            If e.FormattedValue.ToString() <> "" Then
                                Dim strCodigo As String = e.FormattedValue.ToString()
                                If oTABLA_ITEMS_VENTA.EXISTE(strCodigo) = True Then
                                    Dim strDescripcion As String
                                    If PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.FACTURA_MANUAL Then
                                        If oConfiguracionLocalEmpresa.IMPRIMIR_DESCRIPCION_CORTA = True Then
                                            If oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION_TIQUE(strCodigo) <> "" Then
                                                strDescripcion = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION_TIQUE(strCodigo)
                                            Else
                                                strDescripcion = Microsoft.VisualBasic.Left(oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(strCodigo, Nothing), 20)
                                            End If
                                        Else
                                            strDescripcion = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(strCodigo, Nothing)
                                        End If
                                    Else
                                        strDescripcion = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(strCodigo, Nothing)
                                    End If
                                    Dim tipo_porcentaje_iva As New TiposPorcentajeIvaENUM
                                    ' Here the VAT condition is cast explicitly to the customer
                                    ' VAT condition enum before the lookup.
                                    tipo_porcentaje_iva = mDB.DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(CType(txtTipo_condicion_iva.SelectedValue, TiposCondicionIVAClientesENUM), strCodigo)
                                    Dim decPorcentajeIVA As Decimal = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(tipo_porcentaje_iva)
                                    Dim decPrecio As Decimal = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(strCodigo, txtCodigo_lista_precios.SelectedValue)
                                    Dim decPrecioFinal As Decimal = mDB.CALCULA_PRECIO_FINAL(decPrecio, decPorcentajeIVA, oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(strCodigo), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(strCodigo), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(strCodigo), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(strCodigo))

                                    row.Cells(dgcDescripcion.Name).Value = strDescripcion
                                    row.Cells(dgcTipo_unidad_medida.Name).Value = oTABLA_ITEMS_VENTA.SELECT_TIPO_UNIDAD_MEDIDA(strCodigo)
                                    row.Cells(dgcUnidad_medida.Name).Value = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(strCodigo, Nothing)
                                    row.Cells(dgcTipo_porcentaje_iva.Name).Value = tipo_porcentaje_iva
                                    row.Cells(dgcPorcentaje_iva.Name).Value = decPorcentajeIVA
                                    row.Cells(dgcPorcentaje_impuesto_interno.Name).Value = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(strCodigo)
                                    row.Cells(dgcImpuesto_interno_fijo.Name).Value = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(strCodigo)
                                    row.Cells(dgcImpuesto_iclygn.Name).Value = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(strCodigo)
                                    row.Cells(dgcImpuesto_th.Name).Value = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(strCodigo)

                                    row.Cells(dgcCantidad.Name).Value = Format(1, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                                    row.Cells(dgcPrecio_neto.Name).Value = Format(decPrecio, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                                    row.Cells(dgcPrecio_final.Name).Value = Format(decPrecioFinal, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                                    row.Cells(dgcPorcentaje_bonificacion.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                                    row.Cells(dgcImporte_bonificacion_neto.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                                    ' Unlike the final price branch, this mode also resets the
                                    ' final discount amount when a code is entered.
                                    row.Cells(dgcImporte_bonificacion_final.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                                    row.Cells(dgcCantidad_remitida.Name).Value = 0
                                    row.Cells(dgcCantidad_rechazado.Name).Value = 0
                                    row.Cells(dgcNumero_lote.Name).Value = ""

                                    row.Cells(dgcPrecio_tabla_items.Name).Value = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(strCodigo, txtCodigo_lista_precios.SelectedValue)
                                    row.Cells(dgcCodigo_lista_precios.Name).Value = CInt(txtCodigo_lista_precios.SelectedValue)
                                    Dim strTipoItemStock As String
                                    If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(strCodigo) = True Then
                                        oBuscarTiposItemStock.Buscar(strCodigo)
                                        If oBuscarTiposItemStock.TIPO = String.Empty Then
                                            e.Cancel = True
                                            Return
                                        Else
                                            strTipoItemStock = oBuscarTiposItemStock.TIPO
                                        End If
                                    Else
                                        strTipoItemStock = String.Empty
                                    End If
                                    row.Cells(dgcTipo_item_stock.Name).Value = strTipoItemStock
                                End If
                            End If
                        Case "CANTIDAD"
                        Case "PORCENTAJE_BONIFICACION"
                            ' The percentage and the final discount amount exclude each other, as
                            ' the net amount does in the other mode.
                            row.Cells(dgcImporte_bonificacion_final.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                        Case "IMPORTE_BONIFICACION_FINAL"
                            ' Editing the final discount amount zeroes the percentage.
                            row.Cells(dgcPorcentaje_bonificacion.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                        Case "IMPORTE_TOTAL_FINAL"
                            ' As in the other mode, the item code must already be in the row's
                            ' code cell.
                            Dim strCodigo As String = row.Cells(dgcCodigo.Name).Value.ToString
                            Dim decImporteTotal As Decimal
                            Try
                                decImporteTotal = Val(CType(e.FormattedValue.ToString(), String))
                            Catch ex As Exception
                                Return
                            End Try

                            Dim decPrecio As Decimal
                            ' If the final price cell does not parse, nothing is changed and the
                            ' typed total is accepted as it is.
                            If Decimal.TryParse(Me.dg.Rows(e.RowIndex).Cells(dgcPrecio_final.Name).Value.ToString, decPrecio) = True Then
                                Dim decCantidad As Decimal
                                Dim TIPO_IMPRESION As TiposImpresionTiqueItemVentaENUM = oTABLA_ITEMS_VENTA.SELECT_TIPO_IMPRESION_ITEM(strCodigo)
                                ' Because of AndAlso, a zero price on a decimal-handling item also
                                ' falls to the Else path, so division by zero never happens.
                                If TIPO_IMPRESION = TiposImpresionTiqueItemVentaENUM.IMPRESION_MANEJA_DECIMALES_CANTIDAD_PRECIO AndAlso decPrecio <> 0 Then
                                    decCantidad = Redondeo(decImporteTotal / decPrecio, 4)
                                Else
                                    ' A nonzero price divides as in the other mode, rounded to
                                    ' DECIMALES_CANTIDAD decimals.
                                    If decPrecio <> 0 Then
                                        decCantidad = Redondeo(decImporteTotal / decPrecio, DECIMALES_CANTIDAD)
                                    Else
                                        ' With a zero final price the typed total becomes the
                                        ' price and the quantity is 1, so a total of 250 gives
                                        ' price 250 and quantity 1.
                                        Me.dg.Rows(e.RowIndex).Cells(dgcPrecio_final.Name).Value = Format(decImporteTotal, mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_PRECIO))
                                        decCantidad = 1
                                    End If
                                End If
                                row.Cells(dgcCantidad.Name).Value = decCantidad.ToString
                                ' Discounts are cleared so the computed quantity and price give
                                ' back the typed total.
                                row.Cells(dgcPorcentaje_bonificacion.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                                row.Cells(dgcImporte_bonificacion_final.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                            End If
                        ' Columns with no case here are accepted without changes.
                        Case Else
                            Return
                    End Select
                ' Any other price mode value leaves the row untouched.
                Case Else
                    Return
            End Select
        End If
' This is the exit point when the net price cannot be parsed or is zero.
SALIR:
    End Sub
End Class
