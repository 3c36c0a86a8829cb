' Rebuilds the invoice's item grid from imported delivery notes (remitos) or orders (pedidos), and
' preloads a credit note from an existing invoice. The two import methods work the same way. They
' back out the quantities already linked to each item and drop items left at zero. Then they clear
' the link table and merge the selected lines into ITEMS by item code, adding one link row per
' imported line. The credit-note method reads the source invoice header, items and remito links
' from SQL Server into the form's datasets. All three methods take new line numbers from the
' form-level renglon counter and finish by recomputing totals through TOTALIZA.
Imports Fenix_Datos_GT
Imports Newtonsoft.Json
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mTiposGeneral

Partial Public Class frmMovimientos_ventas_facturas_C
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces every remito link on the invoice with the lines in dtIMPUTACIONES_REMITOS. Imported
    ''' lines that share a CODIGO are summed into one item row, and each imported line still gets
    ''' its own VENTAS_FACTURAS_REMITOS row pointing at that item's RENGLON.
    ''' </summary>
    Private Sub PROCESA_IMPUTACION_REMITOS(dtIMPUTACIONES_REMITOS As DataSetMovimientos_ventas_facturas_imputar_remitos.IMPUTACIONES_REMITOSDataTable)
        'primero recorremos los remitos que se imputaron cuando se editó el comprobante para 
        'ajustar la cantidad del item imputada en el comprobante remitida en el dataset

        For Each pRow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Rows
            Dim iRow As DataSetMovimientos_ventas_facturas_C.ITEMSRow
            ' Assumes each linked RENGLON still exists in ITEMS, because the result is used
            ' without a Nothing check.
            iRow = dsMovimientos_ventas_facturas.ITEMS.FindByRENGLON(pRow.RENGLON)
            ' CANTIDAD is held as formatted text, so it is parsed before subtracting; an item
            ' showing "10.00" with 4 linked from a remito drops to 6.
            iRow.CANTIDAD = Decimal.Parse(iRow.CANTIDAD) - pRow.CANTIDAD
        Next

        'una vez que se ajustaron las cantidades remitidas de los item de la factura, 
        'eliminamos la información de remitos imputada al editar el comprobante para 
        'poder imputar todos los ítems como nuevos de los remitos seleccionados
        For Each remitoNewRow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS
            ' Only rows whose quantity has fallen to exactly 0 are removed. An item of 12 with 10
            ' linked keeps 2, so quantity entered by hand beyond the remitos survives the
            ' reimport.
            Dim itemsRows() As DataRow = dsMovimientos_ventas_facturas.ITEMS.Select("RENGLON = '" + remitoNewRow.RENGLON.ToString + "'")
            If itemsRows.Length > 0 Then
                Dim iRow As DataRow = itemsRows(0)
                If Decimal.Parse(iRow.Item("cantidad").ToString) = 0 Then
                    dsMovimientos_ventas_facturas.ITEMS.Rows.Remove(iRow)
                End If
            End If
        Next
        ' The links are cleared only after both loops above, since both loops read them; the loop
        ' below then rebuilds the table from scratch.
        dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Rows.Clear()

        'aquí comienza la construcción del datatable de items y remitos para reimputar todo en la factura
        For Each impRow As DataSetMovimientos_ventas_facturas_imputar_remitos.IMPUTACIONES_REMITOSRow In dtIMPUTACIONES_REMITOS
            Dim iRow As DataSetMovimientos_ventas_facturas_C.ITEMSRow = Nothing
            Dim iRenglon As Int16

            ' The first item with the same CODIGO absorbs the imported quantity, whether it came
            ' from an earlier remito line in this loop or was already on the invoice.
            Dim itemsRows() As DataRow = dsMovimientos_ventas_facturas.ITEMS.Select("CODIGO = '" + impRow.CODIGO + "'")
            If itemsRows.Length > 0 Then
                iRow = itemsRows(0)
                iRenglon = iRow.RENGLON
            Else
                ' renglon is incremented before use, so each new item takes the next number after
                ' the last one issued and does not collide with the RENGLON key that FindByRENGLON
                ' relies on.
                renglon += 1
                iRow = dsMovimientos_ventas_facturas.ITEMS.NewITEMSRow
                iRow.RENGLON = renglon
                iRow.CODIGO = impRow.CODIGO
                iRow.DESCRIPCION = impRow.DESCRIPCION
                ' The unit-of-measure type is looked up from the item table by code, unlike the
                ' order import, which copies it from the imported row.
                iRow.TIPO_UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_TIPO_UNIDAD_MEDIDA(impRow.CODIGO)
                iRow.UNIDAD_MEDIDA = impRow.UNIDAD_MEDIDA
                ' New rows start at zero so that the addition after the If gives them exactly the
                ' imported quantity.
                iRow.CANTIDAD = Format(0, FORMATO_CANTIDAD)
                ' PRECIO is the list price rounded to DECIMALES_PRECIO and formatted as text,
                ' while PRECIO_TABLA_ITEMS keeps the unrounded value from the same lookup.
                iRow.PRECIO = Format(Redondeo(oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(impRow.CODIGO, txtCodigo_lista_precios.SelectedValue), DECIMALES_PRECIO), FORMATO_PRECIO)
                iRow.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(impRow.CODIGO, txtCodigo_lista_precios.SelectedValue)
                iRow.PORCENTAJE_BONIFICACION = Format(0, "###,###,##0.00")
                iRow.IMPORTE_BONIFICACION = 0
                iRow.IMPORTE_TOTAL = 0
                iRow.CANTIDAD_REMITIDO = 0
                iRow.NUMERO_LOTE = ""
                iRow.TIPO_ITEM_STOCK = impRow.TIPO_ITEM_STOCK
                'En la columna 'CODIGO_LISTA_PRECIOS' se almacena el valor con el cuál inicia cada ítem, de esta forma
                'no se calculan los precios de los ítems (almacenados tal cuál fueron grabados) al cambiar la lista de precios 
                'de la factura.
                iRow.CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue
                iRow.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(impRow.CODIGO, txtCodigo_lista_precios.SelectedValue)

                dsMovimientos_ventas_facturas.ITEMS.Rows.Add(iRow)
                iRenglon = renglon
            End If

            ' For an existing row holding 3, an imported line of 5 gives 8; for a new row it gives
            ' 0 + 5 = 5.
            iRow.CANTIDAD = Decimal.Parse(iRow.CANTIDAD) + impRow.CANTIDAD

            Dim remitoNewRow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.NewVENTAS_FACTURAS_REMITOSRow
            ' iRenglon ties this remito line to the item it fed, so several remito rows can point
            ' at one RENGLON.
            remitoNewRow.RENGLON = iRenglon
            remitoNewRow.NUMERO_LOCAL_REMITO = impRow.NUMERO_LOCAL_REMITO
            remitoNewRow.REGISTRO_REMITO = impRow.REGISTRO_REMITO
            remitoNewRow.RENGLON_REMITO = impRow.RENGLON_REMITO
            remitoNewRow.CANTIDAD = impRow.CANTIDAD
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.AddVENTAS_FACTURAS_REMITOSRow(remitoNewRow)
        Next

        ' Every item's total is recalculated, not just the touched ones, as price times quantity
        ' rounded to 2 places: 12.50 × 3 gives 37.50.
        For Each iRow As DataSetMovimientos_ventas_facturas_C.ITEMSRow In dsMovimientos_ventas_facturas.ITEMS.Rows
            iRow.IMPORTE_TOTAL = Redondeo(Decimal.Parse(iRow.PRECIO) * Decimal.Parse(iRow.CANTIDAD), 2)
        Next

        ' Called only after all line totals are final, so the invoice totals reflect the
        ' reimported items.
        TOTALIZA()

        MessageBox.Show("Se han incluído todos los ítems de los remitos seleccionados." + vbCrLf + vbCrLf + "Al grabar este registro, todos los remitos incluídos serán marcados como facturados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Moves focus to the next control once the message is closed.
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Same three-phase process as PROCESA_IMPUTACION_REMITOS, applied to VENTAS_FACTURAS_PEDIDOS
    ''' using the IMPUTACIONES_PEDIDOS table of the dataset passed in.
    ''' </summary>
    Private Sub PROCESA_IMPUTACION_PEDIDO(dsMovimientos_ventas_facturas_imputar_pedidos As DataSetMovimientos_ventas_facturas_imputar_pedidos)
        'primero recorremos los pedidos que se imputaron cuando se editó el comprobante para 
        'ajustar la cantidad del item imputada en el comprobante pedida en el dataset
        For Each pRow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS.Rows
            Dim iRow As DataSetMovimientos_ventas_facturas_C.ITEMSRow
            iRow = dsMovimientos_ventas_facturas.ITEMS.FindByRENGLON(pRow.RENGLON)
            ' Subtracts the quantity each order link contributed; an item of 7 with 7 ordered
            ' reaches 0 and is removed by the next loop.
            iRow.CANTIDAD = Decimal.Parse(iRow.CANTIDAD) - pRow.CANTIDAD
        Next

        'una vez que se ajustaron las cantidades pedidas de los item de la factura, 
        'eliminamos la información de pedidos imputada al editar el comprobante para 
        'poder imputar todos los ítems como nuevos de los pedidos seleccionados
        For Each pedidoNewRow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS.Rows
            Dim itemsRows() As DataRow = dsMovimientos_ventas_facturas.ITEMS.Select("RENGLON = '" + pedidoNewRow.RENGLON.ToString + "'")
            If itemsRows.Length > 0 Then
                Dim iRow As DataRow = itemsRows(0)
                If Decimal.Parse(iRow.Item("cantidad").ToString) = 0 Then
                    dsMovimientos_ventas_facturas.ITEMS.Rows.Remove(iRow)
                End If
            End If
        Next
        ' Cleared after the removal pass, which still needed the old links to find each RENGLON.
        dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS.Rows.Clear()

        'aquí comienza la construcción del datatable de items y pedidos para reimputar todo en la factura
        For Each impRow As DataSetMovimientos_ventas_facturas_imputar_pedidos.IMPUTACIONES_PEDIDOSRow In dsMovimientos_ventas_facturas_imputar_pedidos.IMPUTACIONES_PEDIDOS
            Dim iRow As DataSetMovimientos_ventas_facturas_C.ITEMSRow = Nothing
            Dim iRenglon As Int16

            ' Matching by CODIGO merges repeated order lines for the same item into one row.
            Dim itemsRows() As DataRow = dsMovimientos_ventas_facturas.ITEMS.Select("CODIGO = '" + impRow.CODIGO + "'")
            If itemsRows.Length > 0 Then
                iRow = itemsRows(0)
                iRenglon = iRow.RENGLON
            Else
                ' Shares the same counter as the remito and credit-note paths, so new numbers stay
                ' unique across all of them.
                renglon += 1

                iRow = dsMovimientos_ventas_facturas.ITEMS.NewITEMSRow
                iRow.RENGLON = renglon
                iRow.CODIGO = impRow.CODIGO
                iRow.DESCRIPCION = impRow.DESCRIPCION
                ' Unlike the remito path, the unit-of-measure type comes straight from the
                ' imported order line.
                iRow.TIPO_UNIDAD_MEDIDA = impRow.TIPO_UNIDAD_MEDIDA
                iRow.UNIDAD_MEDIDA = impRow.UNIDAD_MEDIDA
                iRow.CANTIDAD = Format(0, FORMATO_CANTIDAD)
                iRow.PRECIO = Format(Redondeo(oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(impRow.CODIGO, txtCodigo_lista_precios.SelectedValue), DECIMALES_PRECIO), FORMATO_PRECIO)
                iRow.PORCENTAJE_BONIFICACION = Format(0, "###,###,##0.00")
                iRow.IMPORTE_BONIFICACION = 0
                iRow.IMPORTE_TOTAL = 0
                iRow.CANTIDAD_REMITIDO = 0
                iRow.NUMERO_LOTE = ""
                iRow.TIPO_ITEM_STOCK = impRow.TIPO_ITEM_STOCK
                'En la columna 'CODIGO_LISTA_PRECIOS' se almacena el valor con el cuál inicia cada ítem, de esta forma
                'no se calculan los precios de los ítems (almacenados tal cuál fueron grabados) al cambiar la lista de precios 
                'de la factura.
                iRow.CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue
                iRow.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(impRow.CODIGO, txtCodigo_lista_precios.SelectedValue)

                dsMovimientos_ventas_facturas.ITEMS.AddITEMSRow(iRow)
                iRenglon = renglon
            End If

            ' The imported quantity is added to whatever the matched row already holds.
            iRow.CANTIDAD = Decimal.Parse(iRow.CANTIDAD) + impRow.CANTIDAD

            Dim pedidoNewRow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS.NewVENTAS_FACTURAS_PEDIDOSRow
            ' Each order line keeps its own link row, carrying its source order number, record and
            ' line plus the quantity taken.
            pedidoNewRow.RENGLON = iRenglon
            pedidoNewRow.NUMERO_LOCAL_PEDIDO = impRow.NUMERO_LOCAL_PEDIDO
            pedidoNewRow.REGISTRO_PEDIDO = impRow.REGISTRO_PEDIDO
            pedidoNewRow.RENGLON_PEDIDO = impRow.RENGLON_PEDIDO
            pedidoNewRow.CANTIDAD = impRow.CANTIDAD
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS.Rows.Add(pedidoNewRow)
        Next

        For Each iRow As DataSetMovimientos_ventas_facturas_C.ITEMSRow In dsMovimientos_ventas_facturas.ITEMS.Rows
            ' Totals are rebuilt from PRECIO and CANTIDAD only, after every row has its final
            ' quantity.
            iRow.IMPORTE_TOTAL = Redondeo(Decimal.Parse(iRow.PRECIO) * Decimal.Parse(iRow.CANTIDAD), 2)
        Next

        TOTALIZA()

        MessageBox.Show("Se han incluído todos los ítems de los pedidos seleccionados." + vbCrLf + vbCrLf + "Al grabar este registro, todos los pedidos incluídos serán marcados como facturados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Preloads a credit note from the invoice identified by PARAMETRO_NUMERO_LOCAL_NC and
    ''' PARAMETRO_REGISTRO_FACTURA_NC for the current REGISTRO_CUIT. sender and e are passed on to
    ''' the customer lookup handler.
    ''' </summary>
    Private Sub PROCESA_PARAMETRO_REGISTRO_FACTURA_NC(sender As System.Object, e As System.EventArgs)
        ' The customer is taken from the source invoice, so the number field is locked against
        ' editing.
        txtNumero_cliente.Enabled = False

        Using cnSQLServer As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            cnSQLServer.Open()

            ' Wraps the query returned by get_SQL, built with the desdeLaBaseAPeso option, as a
            ' subquery and filters it by the three key values passed as parameters.
            Using command As New SqlCommand("SELECT * " +
                                            " FROM (" + oVENTAS_FACTURAS.get_SQL(TiposConversionMonetariaENUM.desdeLaBaseAPeso) + ") AS VENTAS_FACTURAS " +
                                            " WHERE REGISTRO_CUIT = @REGISTRO_CUIT" +
                                            " AND NUMERO_LOCAL = @NUMERO_LOCAL" +
                                            " AND REGISTRO = @REGISTRO", cnSQLServer)
                command.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                command.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL_NC)
                command.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_FACTURA_NC)

                Dim dr As SqlDataReader
                dr = command.ExecuteReader()
                ' The result of Read is not checked, so the invoice must exist; the Item reads
                ' below need a current row.
                dr.Read()

                ' A null NUMERO_CLIENTE marks an eventual customer, whose name, document, tax
                ' condition and address are stored on the invoice itself and are copied into the
                ' form fields.
                If Not dr.Item("NUMERO_CLIENTE") Is DBNull.Value Then
                    opCliente_registrado.Checked = True
                    txtNumero_cliente.Text = dr.Item("NUMERO_CLIENTE").ToString
                    ' Calls the focus-loss handler directly so the registered customer's data
                    ' loads the same way as when the user leaves the field.
                    txtNumero_cliente_LostFocus(sender, e)
                Else
                    opCliente_eventual.Checked = True
                    txtNumero_cliente.Text = ""
                    txtNombre.Text = dr.Item("NOMBRE").ToString
                    txtNumero_documento.Text = dr.Item("numero_documento").ToString
                    txtTipo_documento.SelectedValue = dr.Item("TIPO_DOCUMENTO")
                    txtTipo_condicion_iva.SelectedValue = dr.Item("condicion_iva")
                    txtCalle.Text = dr.Item("calle").ToString
                    txtNumero_casa.Text = dr.Item("numero_casa").ToString
                    txtPiso.Text = dr.Item("piso").ToString
                    txtDpto.Text = dr.Item("dpto").ToString
                    txtLocalidad.Text = dr.Item("localidad").ToString
                    txtCodigo_provincia.SelectedValue = dr.Item("codigo_provincia")
                End If

                txtTipo_condicion_venta.SelectedValue = dr.Item("CONDICION_VENTA")
                ' The discount percentage is shown with two decimals, so 5 becomes "5.00".
                txtPorcentaje_descuento.Text = Format(CDec(dr.Item("PORCENTAJE_DESCUENTO")), "###,###,##0.00")

                'Agregamos la asociación del comprobante faturado en base al que estamos generando la nota
                Dim NewComprobantes_asociadosRow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow
                NewComprobantes_asociadosRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.NewVENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow
                NewComprobantes_asociadosRow.NUMERO1 = dr.Item("NUMERO1")
                NewComprobantes_asociadosRow.NUMERO2 = dr.Item("NUMERO2")
                NewComprobantes_asociadosRow.TIPO = dr.Item("tipo_comprobante")
                ' The CUIT is looked up from REGISTRO_CUIT rather than read from the invoice row.
                NewComprobantes_asociadosRow.CUIT = oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
                NewComprobantes_asociadosRow.FECHA = dr.Item("FECHA")
                dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Add(NewComprobantes_asociadosRow)
                ' The reader must be closed before the adapter below runs a second command on the
                ' same open connection.
                dr.Close()

                'Recorremos la factura original para replicar sus items en la nota de credito
                Using da As New SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cnSQLServer)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL_NC)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_FACTURA_NC)
                    ' The loop that follows copies every row in VENTAS_FACTURAS_ITEMS after Fill
                    ' into ITEMS.
                    da.Fill(dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS)

                    For Each iRow As DataRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows
                        ' Each copied item gets a fresh number from the form counter; the source
                        ' line number is kept only in RENGLON_FACTURA below.
                        renglon += 1

                        Dim nuevoIRow As DataSetMovimientos_ventas_facturas_C.ITEMSRow
                        nuevoIRow = dsMovimientos_ventas_facturas.ITEMS.NewITEMSRow
                        nuevoIRow.RENGLON = renglon
                        nuevoIRow.CODIGO = iRow.Item("codigo").ToString
                        nuevoIRow.DESCRIPCION = iRow.Item("descripcion").ToString
                        nuevoIRow.TIPO_UNIDAD_MEDIDA = iRow.Item("tipo_unidad_medida")
                        nuevoIRow.UNIDAD_MEDIDA = iRow.Item("unidad_medida").ToString
                        ' Quantity, price, discounts and totals are copied as recorded on the
                        ' invoice, with formatting applied, rather than repriced from the current
                        ' list.
                        nuevoIRow.CANTIDAD = Format(iRow.Item("cantidad"), FORMATO_CANTIDAD)
                        nuevoIRow.PRECIO = Format(iRow.Item("precio"), FORMATO_PRECIO)
                        nuevoIRow.PRECIO_TABLA_ITEMS = iRow.Item("PRECIO_TABLA_ITEMS")
                        nuevoIRow.PORCENTAJE_BONIFICACION = Format(iRow.Item("porcentaje_bonificacion"), "###,###,##0.00")
                        nuevoIRow.IMPORTE_BONIFICACION = iRow.Item("importe_bonificacion")
                        nuevoIRow.IMPORTE_TOTAL = iRow.Item("importe_total")
                        nuevoIRow.CANTIDAD_REMITIDO = iRow.Item("cantidad_remitido")
                        nuevoIRow.NUMERO_LOTE = iRow.Item("NUMERO_LOTE").ToString
                        nuevoIRow.TIPO_ITEM_STOCK = iRow.Item("TIPO_ITEM_STOCK").ToString
                        nuevoIRow.CODIGO_LISTA_PRECIOS = iRow.Item("CODIGO_LISTA_PRECIOS")
                        nuevoIRow.PRECIO_TABLA_ITEMS = iRow.Item("PRECIO_TABLA_ITEMS")

                        dsMovimientos_ventas_facturas.ITEMS.AddITEMSRow(nuevoIRow)

                        ' Links each new credit-note line to the source invoice line, carrying the
                        ' invoice's full quantity for that line.
                        Dim newFacturaRow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_FACTURASRow
                        newFacturaRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_FACTURAS.NewVENTAS_FACTURAS_FACTURASRow
                        newFacturaRow.RENGLON = renglon
                        newFacturaRow.NUMERO_LOCAL_FACTURA = iRow.Item("NUMERO_LOCAL")
                        ' Both values equal the query parameters, because the items were filtered
                        ' by that same NUMERO_LOCAL and REGISTRO.
                        newFacturaRow.REGISTRO_FACTURA = PARAMETRO_REGISTRO_FACTURA_NC
                        newFacturaRow.RENGLON_FACTURA = iRow.Item("renglon")
                        newFacturaRow.CANTIDAD = iRow.Item("cantidad")
                        dsVENTAS_FACTURAS.VENTAS_FACTURAS_FACTURAS.Rows.Add(newFacturaRow)
                    Next
                End Using

                Using daRemitos As New SqlDataAdapter("SELECT * 
                                            FROM VENTAS_FACTURAS_REMITOS 
                                            WHERE 
                                            REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                            NUMERO_LOCAL = @NUMERO_LOCAL AND 
                                            REGISTRO = @REGISTRO", cnSQLServer)
                    daRemitos.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    daRemitos.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL_NC)
                    daRemitos.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_FACTURA_NC)
                    ' The invoice's remito links are loaded as stored, so their RENGLON values are
                    ' those of the source invoice.
                    daRemitos.Fill(dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS)
                End Using
            End Using
        End Using


        'Actualizamos el valor del botón de los comprobantes importados
        Me.AsociarComprobantesToolStripButton1.Text = "Asociar comprobantes (" + Me.dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count.ToString.Trim + ")"

        ' Totals are computed from the IMPORTE_TOTAL values copied from the source invoice.
        TOTALIZA()

        MessageBox.Show("Se han incluído todos los ítems de la factura seleccionada.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Moves focus to the next control after the confirmation message.
        SendKeys.Send("{TAB}")
    End Sub

End Class
