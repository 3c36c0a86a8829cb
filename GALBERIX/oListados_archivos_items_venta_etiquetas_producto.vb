' Builds shelf-label rows from sale items held in a shared typed dataset and shows them in a
' Crystal Reports viewer. A caller fills ds.TABLA_ITEMS_VENTA and then calls Imprimir with a label
' format. Imprimir clears ETIQUETAS and filters the items on TIPO_PORCENTAJE_IVA_CF against
' PorcentajeIVA0, sorted by DESCRIPCION. It packs four, three or two consecutive items into the
' numbered slots of each ETIQUETAS row, depending on the format. It then binds that table to the
' report class chosen by the format, shows the viewer modally, and closes and disposes the report
' afterwards.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class oListados_archivos_items_venta_etiquetas_producto

    ''' <summary>
    ''' Shared by every caller and kept between calls. Imprimir only reads TABLA_ITEMS_VENTA and
    ''' never clears it, so its contents stay whatever the caller last loaded. ETIQUETAS is rebuilt
    ''' on each call.
    ''' </summary>
    Public Shared ds As New DataSetListados_archivos_ventas_items_etiquetas

    ''' <summary>
    ''' FormatoEtiqueta decides three things together: the tax filter on the items, how many items
    ''' share one ETIQUETAS row (4, 3 or 2), and which report class renders them.
    ''' </summary>
    Public Shared Sub Imprimir(FormatoEtiqueta As mTiposGeneral.TiposFormatoImpresionEtiquetasENUM)
        ' Without this clear, rows built by an earlier call would remain in ETIQUETAS and be
        ' printed again, because the table lives in the shared dataset.
        ds.ETIQUETAS.Clear()

        ' The filter "1=1" matches every row, sorted by DESCRIPCION. Each Case below replaces this
        ' array with its own tax-filtered selection before it is used.
        Dim drItems As DataRow() = ds.TABLA_ITEMS_VENTA.Select("1=1", "DESCRIPCION")

        Dim rptDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing

        Select Case FormatoEtiqueta
            ' Four items per ETIQUETAS row, in slots 1 to 4. Items whose TIPO_PORCENTAJE_IVA_CF
            ' equals PorcentajeIVA0 are excluded.
            Case mTiposGeneral.TiposFormatoImpresionEtiquetasENUM.Etiquetas_30x58mm_4X1_Item_Venta_Sin_Codigo_0_Descuentos_6cm_Semimatriz

                'Esta lista incluirá únicamente los productos si estos NO tienen IVA Consumidor final cero
                oMessageBox.MostrarInformacion("Esta lista incluirá únicamente los productos si estos NO tienen IVA Consumidor final cero.", "LISTADOS > ARCHIVOS > VENTAS > Etiquetas de góndola.")

                ' When the enum is concatenated into the filter text, VB writes its numeric value,
                ' so the DataTable expression compares the column with a number. Sorting by
                ' DESCRIPCION fixes the order in which items fill the slots.
                drItems = ds.TABLA_ITEMS_VENTA.Select("1=1 AND TIPO_PORCENTAJE_IVA_CF <> " & mTiposGeneral.TiposPorcentajeIVAenum.PorcentajeIVA0, "DESCRIPCION")

                rptDocument = New rptListados_archivos_ventas_etiquetas_formato1

                ' X jumps four items per pass. For example, with 10 items X takes 0, 4 and 8, and
                ' the third row fills only slots 1 and 2 (items 8 and 9). With 0 items the loop
                ' body never runs, so ETIQUETAS stays empty.
                For X As Integer = 0 To drItems.Count - 1 Step 4
                    'Mientras existan items

                    Dim itemventa As DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTARow

                    ' Slot 1 always exists, since the loop bound keeps X at or below drItems.Count
                    ' - 1.
                    itemventa = drItems(X) 'El primero
                    Dim rowET As DataSetListados_archivos_ventas_items_etiquetas.ETIQUETASRow = ds.ETIQUETAS.NewETIQUETASRow

                    ' Every row gets the same REGISTRO_CUIT taken from mDB, whichever items it
                    ' holds.
                    rowET.REGISTRO_CUIT = mDB.REGISTRO_CUIT
                    rowET.CODIGO1 = itemventa("CODIGO").ToString
                    rowET.CODIGO_BARRA1_NUMEROS = itemventa("CODIGO_BARRAS").ToString
                    ' Two barcode fields are filled. CODIGO_BARRA1_BARRAS holds the string
                    ' returned by oBarcode.CodificarEAN13 for the raw text, while
                    ' CODIGO_BARRA1_NUMEROS keeps that raw text unchanged.
                    rowET.CODIGO_BARRA1_BARRAS = oBarcode.CodificarEAN13(itemventa("CODIGO_BARRAS").ToString)
                    rowET.DESCRIPCION1 = itemventa("DESCRIPCION").ToString
                    ' CDec cannot convert DBNull, so PRECIO_FINAL must hold a value for every
                    ' selected item or the whole print stops here.
                    rowET.PRECIO1 = CDec(itemventa("PRECIO_FINAL"))
                    ' A null FECHA_PRECIO is skipped, which leaves FECHA1 unset in the new row
                    ' instead of failing the way a null price would.
                    If itemventa("FECHA_PRECIO") IsNot DBNull.Value Then
                        rowET.FECHA1 = CType(itemventa("FECHA_PRECIO"), Date)
                    End If

                    ' The slot checks are nested, so slot n is filled only if slot n-1 was. On the
                    ' last pass the trailing slots stay unset. With 6 items, the pass at X=4 fills
                    ' slots 1 and 2 and leaves 3 and 4 empty.
                    If X + 1 <= drItems.Count - 1 Then
                        'Si hay más de un item de venta, se obtiene el siguiente
                        Dim itemventa2 As DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTARow
                        itemventa2 = drItems(X + 1)
                        rowET.CODIGO2 = itemventa2("CODIGO").ToString
                        rowET.CODIGO_BARRA2_NUMEROS = itemventa2("CODIGO_BARRAS").ToString
                        rowET.CODIGO_BARRA2_BARRAS = oBarcode.CodificarEAN13(itemventa2("CODIGO_BARRAS").ToString)
                        rowET.DESCRIPCION2 = itemventa2("DESCRIPCION").ToString
                        rowET.PRECIO2 = CDec(itemventa2("PRECIO_FINAL"))
                        If itemventa2("FECHA_PRECIO") IsNot DBNull.Value Then
                            rowET.FECHA2 = CType(itemventa2("FECHA_PRECIO"), Date)
                        End If

                        If X + 2 <= drItems.Count - 1 Then
                            Dim itemventa3 As DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTARow
                            itemventa3 = drItems(X + 2)
                            rowET.CODIGO3 = itemventa3("CODIGO").ToString
                            rowET.CODIGO_BARRA3_NUMEROS = itemventa3("CODIGO_BARRAS").ToString
                            rowET.CODIGO_BARRA3_BARRAS = oBarcode.CodificarEAN13(itemventa3("CODIGO_BARRAS").ToString)
                            rowET.DESCRIPCION3 = itemventa3("DESCRIPCION").ToString
                            rowET.PRECIO3 = CDec(itemventa3("PRECIO_FINAL"))
                            If itemventa3("FECHA_PRECIO") IsNot DBNull.Value Then
                                rowET.FECHA3 = CType(itemventa3("FECHA_PRECIO"), Date)
                            End If

                            If X + 3 <= drItems.Count - 1 Then
                                Dim itemventa4 As DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTARow
                                itemventa4 = drItems(X + 3)
                                rowET.CODIGO4 = itemventa4("CODIGO").ToString
                                rowET.CODIGO_BARRA4_NUMEROS = itemventa4("CODIGO_BARRAS").ToString
                                rowET.CODIGO_BARRA4_BARRAS = oBarcode.CodificarEAN13(itemventa4("CODIGO_BARRAS").ToString)
                                rowET.DESCRIPCION4 = itemventa4("DESCRIPCION").ToString
                                rowET.PRECIO4 = CDec(itemventa4("PRECIO_FINAL"))
                                If itemventa4("FECHA_PRECIO") IsNot DBNull.Value Then
                                    rowET.FECHA4 = CType(itemventa4("FECHA_PRECIO"), Date)
                                End If
                            End If

                        End If
                    End If


                    ' NewETIQUETASRow only creates a detached row. The row joins the table here,
                    ' after all of its slots are set, and it is added even when only slot 1 is
                    ' filled.
                    ds.ETIQUETAS.AddETIQUETASRow(rowET)
                Next

            ' Three items per row, in slots 1 to 3, with the same filter and notice as the
            ' four-slot format but a different report class.
            Case mTiposGeneral.TiposFormatoImpresionEtiquetasENUM.Etiquetas_58x40mm_3X1_Item_Venta_Sin_Codigo_0_Descuentos_8cm_Semimatriz

                'Esta lista incluirá únicamente los productos si estos NO tienen IVA Consumidor final cero
                oMessageBox.MostrarInformacion("Esta lista incluirá únicamente los productos si estos NO tienen IVA Consumidor final cero.", "LISTADOS > ARCHIVOS > VENTAS > Etiquetas de góndola.")

                drItems = ds.TABLA_ITEMS_VENTA.Select("1=1 AND TIPO_PORCENTAJE_IVA_CF <> " & mTiposGeneral.TiposPorcentajeIVAenum.PorcentajeIVA0, "DESCRIPCION")

                rptDocument = New rptListados_archivos_ventas_etiquetas_formato2

                ' With 7 items, X takes 0, 3 and 6, giving three rows. The last row holds only
                ' item 6 in slot 1.
                For X As Integer = 0 To drItems.Count - 1 Step 3
                    'Mientras existan items

                    Dim itemventa As DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTARow

                    itemventa = drItems(X) 'El primero
                    Dim rowET As DataSetListados_archivos_ventas_items_etiquetas.ETIQUETASRow = ds.ETIQUETAS.NewETIQUETASRow

                    rowET.REGISTRO_CUIT = mDB.REGISTRO_CUIT
                    rowET.CODIGO1 = itemventa("CODIGO").ToString
                    rowET.CODIGO_BARRA1_NUMEROS = itemventa("CODIGO_BARRAS").ToString
                    rowET.CODIGO_BARRA1_BARRAS = oBarcode.CodificarEAN13(itemventa("CODIGO_BARRAS").ToString)
                    rowET.DESCRIPCION1 = itemventa("DESCRIPCION").ToString
                    rowET.PRECIO1 = CDec(itemventa("PRECIO_FINAL"))
                    If itemventa("FECHA_PRECIO") IsNot DBNull.Value Then
                        rowET.FECHA1 = CType(itemventa("FECHA_PRECIO"), Date)
                    End If

                    ' The second slot is filled only when item X+1 exists. The third slot is
                    ' nested inside this check, so a missing second item also leaves the third
                    ' slot empty.
                    If X + 1 <= drItems.Count - 1 Then
                        'Si hay más de un item de venta, se obtiene el siguiente
                        Dim itemventa2 As DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTARow
                        itemventa2 = drItems(X + 1)
                        rowET.CODIGO2 = itemventa2("CODIGO").ToString
                        rowET.CODIGO_BARRA2_NUMEROS = itemventa2("CODIGO_BARRAS").ToString
                        rowET.CODIGO_BARRA2_BARRAS = oBarcode.CodificarEAN13(itemventa2("CODIGO_BARRAS").ToString)
                        rowET.DESCRIPCION2 = itemventa2("DESCRIPCION").ToString
                        rowET.PRECIO2 = CDec(itemventa2("PRECIO_FINAL"))
                        If itemventa2("FECHA_PRECIO") IsNot DBNull.Value Then
                            rowET.FECHA2 = CType(itemventa2("FECHA_PRECIO"), Date)
                        End If

                        ' No fourth slot is filled in this format, even though the row type has
                        ' CODIGO4 and the other slot-4 fields.
                        If X + 2 <= drItems.Count - 1 Then
                            Dim itemventa3 As DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTARow
                            itemventa3 = drItems(X + 2)
                            rowET.CODIGO3 = itemventa3("CODIGO").ToString
                            rowET.CODIGO_BARRA3_NUMEROS = itemventa3("CODIGO_BARRAS").ToString
                            rowET.CODIGO_BARRA3_BARRAS = oBarcode.CodificarEAN13(itemventa3("CODIGO_BARRAS").ToString)
                            rowET.DESCRIPCION3 = itemventa3("DESCRIPCION").ToString
                            rowET.PRECIO3 = CDec(itemventa3("PRECIO_FINAL"))
                            If itemventa3("FECHA_PRECIO") IsNot DBNull.Value Then
                                rowET.FECHA3 = CType(itemventa3("FECHA_PRECIO"), Date)
                            End If

                        End If
                    End If


                    ' One ETIQUETAS row is appended per group of up to three items, so the table
                    ' ends with Ceiling(Count / 3) rows.
                    ds.ETIQUETAS.AddETIQUETASRow(rowET)
                Next

            ' Two items per row, in slots 1 and 2, with the same filter that excludes
            ' PorcentajeIVA0 items.
            Case mTiposGeneral.TiposFormatoImpresionEtiquetasENUM.Etiquetas_58x60mm_2X1_Item_Venta_Sin_Codigo_0_Descuentos_12cm_Grande

                'Esta lista incluirá únicamente los productos si estos NO tienen IVA Consumidor final cero
                oMessageBox.MostrarInformacion("Esta lista incluirá únicamente los productos si estos NO tienen IVA Consumidor final cero.", "LISTADOS > ARCHIVOS > VENTAS > Etiquetas de góndola.")

                drItems = ds.TABLA_ITEMS_VENTA.Select("1=1 AND TIPO_PORCENTAJE_IVA_CF <> " & mTiposGeneral.TiposPorcentajeIVAenum.PorcentajeIVA0, "DESCRIPCION")

                rptDocument = New rptListados_archivos_ventas_etiquetas_formato3

                ' With 5 items, X takes 0, 2 and 4. The last row has item 4 in slot 1 and slot 2
                ' unset.
                For X As Integer = 0 To drItems.Count - 1 Step 2
                    'Mientras existan items

                    Dim itemventa As DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTARow

                    itemventa = drItems(X) 'El primero
                    Dim rowET As DataSetListados_archivos_ventas_items_etiquetas.ETIQUETASRow = ds.ETIQUETAS.NewETIQUETASRow

                    rowET.REGISTRO_CUIT = mDB.REGISTRO_CUIT
                    rowET.CODIGO1 = itemventa("CODIGO").ToString
                    rowET.CODIGO_BARRA1_NUMEROS = itemventa("CODIGO_BARRAS").ToString
                    rowET.CODIGO_BARRA1_BARRAS = oBarcode.CodificarEAN13(itemventa("CODIGO_BARRAS").ToString)
                    rowET.DESCRIPCION1 = itemventa("DESCRIPCION").ToString
                    rowET.PRECIO1 = CDec(itemventa("PRECIO_FINAL"))
                    If itemventa("FECHA_PRECIO") IsNot DBNull.Value Then
                        rowET.FECHA1 = CType(itemventa("FECHA_PRECIO"), Date)
                    End If

                    ' This format has no nesting beyond the second slot, because each row holds at
                    ' most two items.
                    If X + 1 <= drItems.Count - 1 Then
                        'Si hay más de un item de venta, se obtiene el siguiente
                        Dim itemventa2 As DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTARow
                        itemventa2 = drItems(X + 1)
                        rowET.CODIGO2 = itemventa2("CODIGO").ToString
                        rowET.CODIGO_BARRA2_NUMEROS = itemventa2("CODIGO_BARRAS").ToString
                        rowET.CODIGO_BARRA2_BARRAS = oBarcode.CodificarEAN13(itemventa2("CODIGO_BARRAS").ToString)
                        rowET.DESCRIPCION2 = itemventa2("DESCRIPCION").ToString
                        rowET.PRECIO2 = CDec(itemventa2("PRECIO_FINAL"))
                        If itemventa2("FECHA_PRECIO") IsNot DBNull.Value Then
                            rowET.FECHA2 = CType(itemventa2("FECHA_PRECIO"), Date)
                        End If
                    End If


                    ds.ETIQUETAS.AddETIQUETASRow(rowET)
                Next

            ' This is the only format that keeps just the items whose TIPO_PORCENTAJE_IVA_CF
            ' equals PorcentajeIVA0. It also fills IMPORTE_IVA and PRECIO_CF for every slot,
            ' besides the fields shared with the other formats.
            Case mTiposGeneral.TiposFormatoImpresionEtiquetasENUM.Etiquetas_30x58mm_4X1_Item_Venta_Solo_0_Descuentos_6cm_Semimatriz

                'Esta lista incluirá únicamente los productos si estos tienen IVA Consumidor final cero
                oMessageBox.MostrarInformacion("Esta lista incluirá únicamente los productos si estos tienen IVA Consumidor final cero.", "LISTADOS > ARCHIVOS > VENTAS > Etiquetas de góndola.")

                ' The filter uses "=" where the other three formats use "<>", so for the same
                ' items this list and the four-slot list above are built from opposite sides of
                ' the same test.
                drItems = ds.TABLA_ITEMS_VENTA.Select("1=1 AND TIPO_PORCENTAJE_IVA_CF = " & mTiposGeneral.TiposPorcentajeIVAenum.PorcentajeIVA0, "DESCRIPCION")

                rptDocument = New rptListados_archivos_ventas_etiquetas_formato4

                For X As Integer = 0 To drItems.Count - 1 Step 4
                    'Mientras existan items

                    Dim itemventa As DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTARow

                    itemventa = drItems(X) 'El primero
                    Dim rowET As DataSetListados_archivos_ventas_items_etiquetas.ETIQUETASRow = ds.ETIQUETAS.NewETIQUETASRow

                    rowET.REGISTRO_CUIT = mDB.REGISTRO_CUIT
                    rowET.CODIGO1 = itemventa("CODIGO").ToString
                    rowET.CODIGO_BARRA1_NUMEROS = itemventa("CODIGO_BARRAS").ToString
                    rowET.CODIGO_BARRA1_BARRAS = oBarcode.CodificarEAN13(itemventa("CODIGO_BARRAS").ToString)
                    rowET.DESCRIPCION1 = itemventa("DESCRIPCION").ToString
                    rowET.PRECIO1 = CDec(itemventa("PRECIO_FINAL")) 'Precio final
                    ' IMPORTE_IVA and PRECIO_FINAL_CF go through CDec just like PRECIO_FINAL, so
                    ' in this format all three columns must be non-null for each selected item.
                    rowET.IMPORTE_IVA1 = CDec(itemventa("IMPORTE_IVA")) 'Importe de IVA de este item
                    rowET.PRECIO_CF1 = CDec(itemventa("PRECIO_FINAL_CF")) 'Precio con impuestos
                    If itemventa("FECHA_PRECIO") IsNot DBNull.Value Then
                        rowET.FECHA1 = CType(itemventa("FECHA_PRECIO"), Date)
                    End If

                    ' The same nested fill as the first four-slot format, with two extra columns
                    ' per slot.
                    If X + 1 <= drItems.Count - 1 Then
                        'Si hay más de un item de venta, se obtiene el siguiente
                        Dim itemventa2 As DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTARow
                        itemventa2 = drItems(X + 1)
                        rowET.CODIGO2 = itemventa2("CODIGO").ToString
                        rowET.CODIGO_BARRA2_NUMEROS = itemventa2("CODIGO_BARRAS").ToString
                        rowET.CODIGO_BARRA2_BARRAS = oBarcode.CodificarEAN13(itemventa2("CODIGO_BARRAS").ToString)
                        rowET.DESCRIPCION2 = itemventa2("DESCRIPCION").ToString
                        rowET.PRECIO2 = CDec(itemventa2("PRECIO_FINAL"))
                        rowET.IMPORTE_IVA2 = CDec(itemventa2("IMPORTE_IVA"))
                        rowET.PRECIO_CF2 = CDec(itemventa2("PRECIO_FINAL_CF"))
                        If itemventa2("FECHA_PRECIO") IsNot DBNull.Value Then
                            rowET.FECHA2 = CType(itemventa2("FECHA_PRECIO"), Date)
                        End If

                        If X + 2 <= drItems.Count - 1 Then
                            Dim itemventa3 As DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTARow
                            itemventa3 = drItems(X + 2)
                            rowET.CODIGO3 = itemventa3("CODIGO").ToString
                            rowET.CODIGO_BARRA3_NUMEROS = itemventa3("CODIGO_BARRAS").ToString
                            rowET.CODIGO_BARRA3_BARRAS = oBarcode.CodificarEAN13(itemventa3("CODIGO_BARRAS").ToString)
                            rowET.DESCRIPCION3 = itemventa3("DESCRIPCION").ToString
                            rowET.PRECIO3 = CDec(itemventa3("PRECIO_FINAL"))
                            rowET.IMPORTE_IVA3 = CDec(itemventa3("IMPORTE_IVA"))
                            rowET.PRECIO_CF3 = CDec(itemventa3("PRECIO_FINAL_CF"))
                            If itemventa3("FECHA_PRECIO") IsNot DBNull.Value Then
                                rowET.FECHA3 = CType(itemventa3("FECHA_PRECIO"), Date)
                            End If

                            ' With 9 items, X takes 0, 4 and 8. Only the pass at X=0 and the pass
                            ' at X=4 reach this fourth slot, and the row at X=8 carries a single
                            ' item.
                            If X + 3 <= drItems.Count - 1 Then
                                Dim itemventa4 As DataSetListados_archivos_ventas_items_etiquetas.TABLA_ITEMS_VENTARow
                                itemventa4 = drItems(X + 3)
                                rowET.CODIGO4 = itemventa4("CODIGO").ToString
                                rowET.CODIGO_BARRA4_NUMEROS = itemventa4("CODIGO_BARRAS").ToString
                                rowET.CODIGO_BARRA4_BARRAS = oBarcode.CodificarEAN13(itemventa4("CODIGO_BARRAS").ToString)
                                rowET.DESCRIPCION4 = itemventa4("DESCRIPCION").ToString
                                rowET.PRECIO4 = CDec(itemventa4("PRECIO_FINAL"))
                                rowET.IMPORTE_IVA4 = CDec(itemventa4("IMPORTE_IVA"))
                                rowET.PRECIO_CF4 = CDec(itemventa4("PRECIO_FINAL_CF"))
                                If itemventa4("FECHA_PRECIO") IsNot DBNull.Value Then
                                    rowET.FECHA4 = CType(itemventa4("FECHA_PRECIO"), Date)
                                End If
                            End If

                        End If
                    End If


                    ' Rows are appended in DESCRIPCION order, so the report receives the items in
                    ' the order the selection sorted them.
                    ds.ETIQUETAS.AddETIQUETASRow(rowET)
                Next

        End Select

        ' The report is bound to ds.ETIQUETAS only after every row has been added, so the rows it
        ' reads are the ones built above. VerifyDatabase then checks the report's table definition
        ' against that source before display.
        rptDocument.Database.Tables("ETIQUETAS").SetDataSource(ds.ETIQUETAS)
        rptDocument.VerifyDatabase()

        ' frmReportesViewer is used through its VB default instance. ShowDialog blocks until the
        ' user closes the viewer. Disposing it afterwards means the next reference creates a fresh
        ' form rather than reusing a disposed one.
        With frmReportesViewer
            .crv.ReportSource = rptDocument
            .Text = "ETIQUETAS"
            .ShowDialog()
            .Dispose()
        End With
        ' The report is closed and disposed only after the viewer has been shown and disposed, so
        ' the viewer never displays a released document.
        rptDocument.Close()
        rptDocument.Dispose()
    End Sub

End Class
