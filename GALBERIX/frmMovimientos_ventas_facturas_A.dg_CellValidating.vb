' Fills in or recalculates an invoice line in the grid `dg` when the user commits an edited cell.
' What happens depends on the company's manual-price mode and on the edited column's
' DataPropertyName. Entering an item code fills the whole row from the item, price-list and tax
' tables. Editing one discount column zeroes the other discount column. Editing a line total works
' out the quantity as total divided by unit price. Only the PrecioPrincipMasFinal and PrecioFinal
' modes are handled; with any other mode the event changes nothing.
Imports Fenix_Seguridad_SQLServer_GT
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.Module2
Imports Fenix_Datos_GT.mTiposGeneral

Partial Public Class frmMovimientos_ventas_facturas_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs before the grid commits the edit, so e.FormattedValue holds the text just typed while
    ''' the cell's own Value still holds the old value. That is why the edited column is read from
    ''' e.FormattedValue and every other column is read from its cell Value. Setting e.Cancel keeps
    ''' the user in the cell.
    ''' </summary>
    Private Sub dg_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dg.CellValidating
        Dim dr As DataGridViewRow
        dr = dg.Rows(e.RowIndex)

        ' The event also fires when focus merely moves through a cell. Acting only on cells in
        ' edit mode keeps plain navigation from resetting quantities, prices and discounts already
        ' in the row.
        If dr.Cells(e.ColumnIndex).IsInEditMode Then
            Select Case ZenlaNix.oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_A
                ' In this mode the net price is the basis: totals are divided by dgcPrecio_neto,
                ' and the net discount amount pairs with the percentage.
                Case Fenix_Datos_GT.mTiposGeneral.TiposPrecioManualVentaENUM.PrecioPrincipMasFinal
                    ' Cases match the column's DataPropertyName, not its Name. A column bound to
                    ' another property, including CANTIDAD here, falls through with no change.
                    Select Case dg.Columns.Item(e.ColumnIndex).DataPropertyName
                        Case "CODIGO"
                            ' An empty code leaves the row as it is and accepts the empty cell.
                            If e.FormattedValue.ToString = "" Then Exit Sub
                            Dim CODIGO_ITEM As String = e.FormattedValue.ToString

                            ' An unknown code also exits without cancelling, so the typed code is
                            ' kept while the other cells keep their previous values.
                            If oTABLA_ITEMS_VENTA.EXISTE(CODIGO_ITEM) = False Then
                                Exit Sub
                            End If

                            Dim DESCRIPCION As String

                            ' For preprinted forms with the short-description option, the ticket
                            ' description is used if it is not empty. Otherwise the full
                            ' description is cut to its first 20 characters, so a 35-character
                            ' description keeps 20. All other cases use the full description.
                            If Me.PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.Preimp Then 'IMPRESION
                                If ZenlaNix.oConfiguracionLocalEmpresa.IMPRIMIR_DESCRIPCION_CORTA = False Then 'NO QUIERE LA DESCRIPCION CORTA
                                    DESCRIPCION = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(CODIGO_ITEM, Nothing)
                                Else
                                    If oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION_TIQUE(CODIGO_ITEM) <> "" Then
                                        DESCRIPCION = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION_TIQUE(CODIGO_ITEM)
                                    Else
                                        DESCRIPCION = Microsoft.VisualBasic.Left(oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(CODIGO_ITEM, Nothing), 20)
                                    End If
                                End If
                            Else
                                DESCRIPCION = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(CODIGO_ITEM, Nothing)
                            End If


                            ' The VAT type depends on the customer's selected VAT condition, the
                            ' form's TIPO_BENEFICIO_DCTO_567_2019 value and the item. Its
                            ' percentage is then read from the VAT-type table.
                            Dim TIPO_PORCENTAJE_IVA As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM = DeterminarTipoPorcentajeIVADcto567Inscriptos(txtTipo_condicion_iva.SelectedValue, TIPO_BENEFICIO_DCTO_567_2019, CODIGO_ITEM)
                            Dim PORCENTAJE_IVA As Decimal = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(TIPO_PORCENTAJE_IVA)
                            ' The net price comes from the price list selected on the form, so
                            ' changing the list affects only rows whose code is entered
                            ' afterwards.
                            Dim PRECIO_NETO As Decimal = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(CODIGO_ITEM, txtCodigo_lista_precios.SelectedValue)

                            ' The final price combines the net price, the VAT percentage and the
                            ' item's four tax values. The same tax values are copied into their
                            ' own cells below, so the row carries everything used to build it.
                            Dim PRECIO_FINAL As Decimal = Fenix_Datos_GT.mDB.CALCULA_PRECIO_FINAL(PRECIO_NETO, PORCENTAJE_IVA, oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(CODIGO_ITEM), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(CODIGO_ITEM), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(CODIGO_ITEM), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(CODIGO_ITEM))

                            dr.Cells(dgcDescripcion.Name).Value = DESCRIPCION
                            dr.Cells(dgcTipo_unidad_medida.Name).Value = oTABLA_ITEMS_VENTA.SELECT_TIPO_UNIDAD_MEDIDA(CODIGO_ITEM)
                            dr.Cells(dgcUnidad_medida.Name).Value = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(CODIGO_ITEM, Nothing)
                            dr.Cells(dgcTipo_porcentaje_iva.Name).Value = TIPO_PORCENTAJE_IVA
                            dr.Cells(dgcPorcentaje_iva.Name).Value = PORCENTAJE_IVA
                            dr.Cells(dgcPorcentaje_impuesto_interno.Name).Value = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(CODIGO_ITEM)
                            dr.Cells(dgcImpuesto_interno_fijo.Name).Value = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(CODIGO_ITEM)
                            dr.Cells(dgcImpuesto_iclygn.Name).Value = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(CODIGO_ITEM)
                            dr.Cells(dgcImpuesto_th.Name).Value = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(CODIGO_ITEM)
                            ' Choosing an item resets the line: quantity 1, both discounts 0,
                            ' nothing remitted or rejected, and an empty lot. Numeric cells
                            ' receive text formatted with the configured price or quantity
                            ' decimals.
                            dr.Cells(dgcCantidad.Name).Value = Format(1, mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_CANTIDAD))
                            dr.Cells(dgcPrecio_neto.Name).Value = Format(PRECIO_NETO, mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_PRECIO))
                            dr.Cells(dgcPrecio_final.Name).Value = Format(PRECIO_FINAL, mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_PRECIO))
                            dr.Cells(dgcPorcentaje_bonificacion.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                            dr.Cells(dgcImporte_bonificacion_neto.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                            dr.Cells(dgcCantidad_remitida.Name).Value = 0
                            dr.Cells(dgcCantidad_rechazado.Name).Value = 0
                            dr.Cells(dgcNumero_lote.Name).Value = ""
                            ' The list price is kept apart from dgcPrecio_neto, because the
                            ' total-column path can overwrite the net price with the typed total.
                            ' The price list used is stored as an Integer.
                            dr.Cells(dgcPrecio_tabla_items.Name).Value = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(CODIGO_ITEM, txtCodigo_lista_precios.SelectedValue)
                            dr.Cells(dgcCodigo_lista_precios.Name).Value = CInt(txtCodigo_lista_precios.SelectedValue)

                            ' Items listed in the stock-type table need a type from
                            ' oBuscarTiposItemStock. If Buscar leaves TIPO empty, the edit is
                            ' cancelled and the user stays in the code cell, but the cells already
                            ' filled above keep their new values.
                            If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(CODIGO_ITEM) = True Then
                                oBuscarTiposItemStock.Buscar(CODIGO_ITEM)

                                If oBuscarTiposItemStock.TIPO = String.Empty Then
                                    e.Cancel = True
                                    Exit Sub
                                Else
                                    dr.Cells(dgcTipo_item_stock.Name).Value = oBuscarTiposItemStock.TIPO
                                End If

                            Else
                                ' Items without stock types get an empty stock type, which clears
                                ' any type left from an item entered earlier in this row.
                                dr.Cells(dgcTipo_item_stock.Name).Value = String.Empty
                            End If
                        ' Percentage and amount discounts exclude each other. Entering a
                        ' percentage zeroes the net discount amount, and the next case does the
                        ' reverse.
                        Case "PORCENTAJE_BONIFICACION"
                            dr.Cells(dgcImporte_bonificacion_neto.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                        Case "IMPORTE_BONIFICACION_NETO"
                            dr.Cells(dgcPorcentaje_bonificacion.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                        ' Typing a net line total sets the quantity, not the price. The item code
                        ' comes from the row's committed code cell.
                        Case "IMPORTE_TOTAL_NETO"
                            Dim CODIGO_ITEM As String = dr.Cells(dgcCodigo.Name).Value.ToString

                            Dim IMPORTE_TOTAL As Decimal
                            Dim ProbandoFinal As Boolean
                            Dim PRECIO_NETO As Decimal

                            Try
                                ' Val reads the leading number of the typed text and gives 0 when
                                ' there is none. If the conversion to Decimal fails, the row is
                                ' left unchanged.
                                IMPORTE_TOTAL = Val(e.FormattedValue.ToString)
                            Catch ex As Exception
                                Exit Sub
                            End Try

                            ' The current net price is parsed from the cell's text. Text that does
                            ' not parse as a Decimal leaves the row untouched.
                            ProbandoFinal = Decimal.TryParse(dr.Cells(dgcPrecio_neto.Name).Value.ToString, PRECIO_NETO)
                            If ProbandoFinal = False Then
                                Exit Sub
                            End If

                            Dim TIPO_IMPRESION_ITEM_VENTA As Fenix_Datos_GT.mTiposGeneral.TiposImpresionTiqueItemVentaENUM = oTABLA_ITEMS_VENTA.SELECT_TIPO_IMPRESION_ITEM(CODIGO_ITEM)
                            Dim Cantidad As Decimal

                            ' Items printed as DN keep 4 decimals of quantity; others use
                            ' DECIMALES_CANTIDAD. For example, a total of 100 at a price of 30
                            ' gives 100 / 30 = 3.333…, which is passed to Redondeo with 4 places
                            ' for DN items, or with the configured places otherwise.
                            If TIPO_IMPRESION_ITEM_VENTA = TiposImpresionTiqueItemVentaENUM.DN AndAlso PRECIO_NETO <> 0 Then
                                Cantidad = Redondeo(IMPORTE_TOTAL / PRECIO_NETO, 4)
                            ElseIf PRECIO_NETO <> 0 Then
                                Cantidad = Redondeo(IMPORTE_TOTAL / PRECIO_NETO, mVariablesGlobales.DECIMALES_CANTIDAD)
                            Else
                                ' With a zero price no quotient exists, so the line becomes one
                                ' unit priced at the typed total. For example, a total of 250 at
                                ' price 0 gives quantity 1 and a net price of 250.
                                Cantidad = 1
                                dr.Cells(dgcPrecio_neto.Name).Value = Format(IMPORTE_TOTAL, mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_PRECIO))
                            End If

                            ' The quantity is written with Decimal.ToString, unlike the Format
                            ' calls used elsewhere, and both discounts are reset because the total
                            ' replaces any discount.
                            dr.Cells(dgcCantidad.Name).Value = Cantidad.ToString
                            dr.Cells(dgcPorcentaje_bonificacion.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                            dr.Cells(dgcImporte_bonificacion_neto.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                    End Select
                ' In this mode the final price is the basis. The code, discount and total cases
                ' mirror the other mode but use dgcPrecio_final and dgcImporte_bonificacion_final.
                Case Fenix_Datos_GT.mTiposGeneral.TiposPrecioManualVentaENUM.PrecioFinal
                    Select Case dg.Columns.Item(e.ColumnIndex).DataPropertyName
                        Case "CODIGO"
                            If e.FormattedValue.ToString = "" Then Exit Sub
                            Dim CODIGO_ITEM As String = e.FormattedValue.ToString

                            If oTABLA_ITEMS_VENTA.EXISTE(CODIGO_ITEM) = False Then
                                Exit Sub
                            End If

                            Dim DESCRIPCION As String

                            If Me.PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.Preimp Then 'IMPRESION
                                If ZenlaNix.oConfiguracionLocalEmpresa.IMPRIMIR_DESCRIPCION_CORTA = False Then 'NO QUIERE LA DESCRIPCION CORTA
                                    DESCRIPCION = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(CODIGO_ITEM, Nothing)
                                Else
                                    If oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION_TIQUE(CODIGO_ITEM) <> "" Then
                                        DESCRIPCION = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION_TIQUE(CODIGO_ITEM)
                                    Else
                                        DESCRIPCION = Microsoft.VisualBasic.Left(oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(CODIGO_ITEM, Nothing), 20)
                                    End If
                                End If
                            Else
                                DESCRIPCION = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(CODIGO_ITEM, Nothing)
                            End If

                            ' The VAT type is chosen the same way as in the other mode: from the
                            ' customer's VAT condition, the benefit value and the item.
                            Dim TIPO_PORCENTAJE_IVA As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM = DeterminarTipoPorcentajeIVADcto567Inscriptos(txtTipo_condicion_iva.SelectedValue, TIPO_BENEFICIO_DCTO_567_2019, CODIGO_ITEM)

                            If Me.PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.Preimp Then 'IMPRESION
                                If ZenlaNix.oConfiguracionLocalEmpresa.IMPRIMIR_DESCRIPCION_CORTA = False Then 'NO QUIERE LA DESCRIPCION CORTA
                                    dr.Cells(dgcDescripcion.Name).Value = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(CODIGO_ITEM, Nothing)
                                Else
                                    If oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION_TIQUE(CODIGO_ITEM) <> "" Then
                                        dr.Cells(dgcDescripcion.Name).Value = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION_TIQUE(CODIGO_ITEM)
                                    Else
                                        dr.Cells(dgcDescripcion.Name).Value = Microsoft.VisualBasic.Left(oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(CODIGO_ITEM, Nothing), 20)
                                    End If
                                End If
                            Else
                                dr.Cells(dgcDescripcion.Name).Value = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(CODIGO_ITEM, Nothing)
                            End If

                            Dim PORCENTAJE_IVA As Decimal = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(TIPO_PORCENTAJE_IVA)
                            Dim PRECIO_NETO As Decimal = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(CODIGO_ITEM, txtCodigo_lista_precios.SelectedValue)
                            ' The final price is built from the same inputs as in the other mode
                            ' and shown in dgcPrecio_final. Totals typed later in this mode are
                            ' divided by that value.
                            Dim PRECIO_FINAL As Decimal = Fenix_Datos_GT.mDB.CALCULA_PRECIO_FINAL(PRECIO_NETO, PORCENTAJE_IVA, oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(CODIGO_ITEM), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(CODIGO_ITEM), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(CODIGO_ITEM), oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(CODIGO_ITEM))

                            dr.Cells(dgcDescripcion.Name).Value = DESCRIPCION
                            dr.Cells(dgcTipo_unidad_medida.Name).Value = oTABLA_ITEMS_VENTA.SELECT_TIPO_UNIDAD_MEDIDA(CODIGO_ITEM)
                            dr.Cells(dgcUnidad_medida.Name).Value = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(CODIGO_ITEM, Nothing)
                            dr.Cells(dgcTipo_porcentaje_iva.Name).Value = TIPO_PORCENTAJE_IVA
                            dr.Cells(dgcPorcentaje_iva.Name).Value = PORCENTAJE_IVA
                            dr.Cells(dgcPorcentaje_impuesto_interno.Name).Value = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(CODIGO_ITEM)
                            dr.Cells(dgcImpuesto_interno_fijo.Name).Value = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(CODIGO_ITEM)
                            dr.Cells(dgcImpuesto_iclygn.Name).Value = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(CODIGO_ITEM)
                            dr.Cells(dgcImpuesto_th.Name).Value = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(CODIGO_ITEM)
                            dr.Cells(dgcCantidad.Name).Value = Format(1, mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_CANTIDAD))
                            dr.Cells(dgcPrecio_neto.Name).Value = Format(PRECIO_NETO, mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_PRECIO))
                            dr.Cells(dgcPrecio_final.Name).Value = Format(PRECIO_FINAL, mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_PRECIO))
                            dr.Cells(dgcPorcentaje_bonificacion.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                            dr.Cells(dgcImporte_bonificacion_neto.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                            ' This mode also zeroes the final discount amount, since that is the
                            ' discount column paired with the percentage here.
                            dr.Cells(dgcImporte_bonificacion_final.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                            dr.Cells(dgcCantidad_remitida.Name).Value = 0
                            dr.Cells(dgcCantidad_rechazado.Name).Value = 0
                            dr.Cells(dgcNumero_lote.Name).Value = ""
                            dr.Cells(dgcPrecio_tabla_items.Name).Value = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(CODIGO_ITEM, txtCodigo_lista_precios.SelectedValue)
                            dr.Cells(dgcCodigo_lista_precios.Name).Value = CInt(txtCodigo_lista_precios.SelectedValue)

                            ' Stock-type handling matches the other mode: an empty TIPO cancels
                            ' the edit without undoing the cells already written.
                            If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(CODIGO_ITEM) = True Then
                                oBuscarTiposItemStock.Buscar(CODIGO_ITEM)

                                If oBuscarTiposItemStock.TIPO = String.Empty Then
                                    e.Cancel = True
                                    Exit Sub
                                Else
                                    dr.Cells(dgcTipo_item_stock.Name).Value = oBuscarTiposItemStock.TIPO
                                End If

                            Else
                                dr.Cells(dgcTipo_item_stock.Name).Value = String.Empty
                            End If
                        ' Editing the quantity changes nothing else in the row in this mode.
                        Case "CANTIDAD"
                            Exit Sub
                        ' Entering a percentage clears the final discount amount, and entering a
                        ' final amount clears the percentage, so only one discount applies.
                        Case "PORCENTAJE_BONIFICACION"
                            dr.Cells(dgcImporte_bonificacion_final.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                        Case "IMPORTE_BONIFICACION_FINAL"
                            dr.Cells(dgcPorcentaje_bonificacion.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                        ' Typing a final line total derives the quantity from the row's final
                        ' price instead of its net price.
                        Case "IMPORTE_TOTAL_FINAL"
                            Dim CODIGO_ITEM As String = dr.Cells(dgcCodigo.Name).Value.ToString

                            Dim IMPORTE_TOTAL As Decimal

                            Try
                                IMPORTE_TOTAL = Val(e.FormattedValue.ToString)
                            Catch ex As Exception
                                Exit Sub
                            End Try

                            Dim PRECIO_FINAL As Decimal

                            Dim ProbandoFinal As Boolean

                            ' The row is read again through dg.Rows(e.RowIndex), which is the same
                            ' row as dr. A final price that does not parse leaves the row
                            ' untouched.
                            ProbandoFinal = Decimal.TryParse(dg.Rows(e.RowIndex).Cells(dgcPrecio_final.Name).Value.ToString, PRECIO_FINAL)
                            If ProbandoFinal = False Then
                                Exit Sub
                            End If

                            Dim TIPO_IMPRESION_ITEM_VENTA As Fenix_Datos_GT.mTiposGeneral.TiposImpresionTiqueItemVentaENUM = oTABLA_ITEMS_VENTA.SELECT_TIPO_IMPRESION_ITEM(CODIGO_ITEM)
                            Dim Cantidad As Decimal

                            ' Uses the same rounding rule as the net mode. For example, a total of
                            ' 90 at a final price of 12 gives 7.5 before Redondeo.
                            If TIPO_IMPRESION_ITEM_VENTA = TiposImpresionTiqueItemVentaENUM.DN AndAlso PRECIO_FINAL <> 0 Then
                                Cantidad = Redondeo(IMPORTE_TOTAL / PRECIO_FINAL, 4)
                            ElseIf PRECIO_FINAL <> 0 Then
                                Cantidad = Redondeo(IMPORTE_TOTAL / PRECIO_FINAL, mVariablesGlobales.DECIMALES_CANTIDAD)
                            Else
                                ' With a zero final price, the typed total becomes the final price
                                ' for one unit. The net price cell is not changed.
                                Cantidad = 1
                                dg.Rows(e.RowIndex).Cells(dgcPrecio_final.Name).Value = Format(IMPORTE_TOTAL, mDB.FORMATO_NUMERICO_SIMPLE(mVariablesGlobales.DECIMALES_PRECIO))
                            End If

                            ' Both discounts are zeroed after the quantity is set, so the line
                            ' total typed by the user is not reduced again by an earlier discount.
                            dr.Cells(dgcCantidad.Name).Value = Cantidad.ToString
                            dr.Cells(dgcPorcentaje_bonificacion.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                            dr.Cells(dgcImporte_bonificacion_final.Name).Value = Format(0, mDB.FORMATO_NUMERICO_SIMPLE(2))
                    End Select
            End Select
        End If
    End Sub

End Class
