' Rebuilds the invoice's item lines from delivery notes (remitos) or orders (pedidos) imputed to
' it. Each processing method first subtracts the quantities earlier imputations added to ITEMS,
' drops lines left at zero and clears the link table. It then merges each incoming line by CODIGO
' into an existing item, or into a new item numbered from the form's renglon counter, and writes a
' fresh link row pointing at that item's RENGLON. PROCESA_IMPORTAR_RMT and
' PROCESA_PARAMETRO_REGISTRO_PEDIDO are entry points: they build the imputation table, from an RMT
' table or from a stored order read from SQL Server, and pass it to the matching processor. Both
' processors finish by calling TOTALIZA, showing a notice and sending a Tab keystroke.
Imports System.Math
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mFactura_electronica


Partial Public Class frmMovimientos_ventas_facturas_B
    Inherits System.Windows.Forms.Form

#Region "PARAMETROS"
    ''' <summary>
    ''' Uses an undo-then-reapply approach, so calling it twice with the same selection gives the
    ''' same quantities instead of doubling them. Precondition: every existing
    ''' VENTAS_FACTURAS_REMITOS row must have a matching RENGLON in ITEMS; otherwise FindByRENGLON
    ''' returns Nothing and the member access inside the With block throws.
    ''' </summary>
    Private Sub PROCESA_IMPUTACION_REMITOS(dtIMPUTACIONES_REMITOS As DataSetMovimientos_ventas_facturas_imputar_remitos.IMPUTACIONES_REMITOSDataTable)

        'Primero retiramos la cantidad remito de las cantidades del ITEM
        For Each fk_tabla_hijo As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS
            ' CANTIDAD is held as text, so it is parsed, reduced and written back. Example: an
            ' item showing 10, of which a remito link contributed 4, drops to 6, which keeps the 6
            ' units entered by hand.
            With dsMovimientos_ventas_factura.ITEMS.FindByRENGLON(fk_tabla_hijo.RENGLON)
                .CANTIDAD = Decimal.Parse(.CANTIDAD) - fk_tabla_hijo.CANTIDAD
            End With
        Next

        'Elimina los ítems de cantidad 0, que se quedan flotando
        For Each fk_tabla_hijo As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Rows
            ' Zero lines are removed in a separate pass, after all subtractions. Several links can
            ' share one RENGLON, and removing a row during the first loop would make a later
            ' FindByRENGLON fail.
            Dim dtFilas_ITEMS_CERO As DataRow() = dsMovimientos_ventas_factura.ITEMS.Select("RENGLON = '" & fk_tabla_hijo.RENGLON.ToString & "'")
            If dtFilas_ITEMS_CERO.Length > 0 Then
                Dim dr = dtFilas_ITEMS_CERO(0)
                ' Only lines that reach exactly zero are dropped. A line that also had manual
                ' quantity stays, with the reduced amount.
                If Decimal.Parse(dr("cantidad").ToString) = 0 Then
                    dsMovimientos_ventas_factura.ITEMS.Rows.Remove(dr)
                End If
            End If
        Next

        'Limpia los remitos existentes
        dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Rows.Clear()

        'Ahora procesamos todo comos i fuera una entrada manual
        For Each dr As DataSetMovimientos_ventas_facturas_imputar_remitos.IMPUTACIONES_REMITOSRow In dtIMPUTACIONES_REMITOS.Rows

            Dim ITEMSRow As DataSetMovimientos_ventas_facturas.ITEMSRow = Nothing

            ' Matching is by article code against the first ITEMS row found. Two remito lines for
            ' the same article therefore add into one invoice line, while each still gets its own
            ' link row below.
            Dim dtFilas_ITEMS As DataRow() = dsMovimientos_ventas_factura.ITEMS.Select("CODIGO = '" & dr.CODIGO & "'")
            ' Holds the invoice line number that the link row will reference, whether the item
            ' already existed or was just created.
            Dim RENGLON_VENTAS_MOVIMIENTOS_ITEMS As Short
            If dtFilas_ITEMS.Length > 0 Then
                ITEMSRow = dtFilas_ITEMS(0)
                RENGLON_VENTAS_MOVIMIENTOS_ITEMS = ITEMSRow.RENGLON
            Else
                'SI NO EXISTE, LO AGREGA NUEVO
                Dim PORCENTAJE_IVA As TiposPorcentajeIvaENUM = Fenix_Datos_GT.mDB.DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(CType(txtTipo_condicion_iva.SelectedValue, TiposCondicionIVAClientesENUM), dr.CODIGO)
                ' renglon is a form-level counter shared with the rest of item entry. Incrementing
                ' it before use gives the new line a number one past the last one assigned.
                renglon += 1

                'BUSCA EL PRECIO
                Dim PRECIO_NETO As Decimal = Redondeo(Fenix_Datos_GT.oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(dr.CODIGO, CInt(txtCodigo_lista_precios.SelectedValue)), Fenix_Datos_GT.mVariablesGlobales.DECIMALES_PRECIO)

                'AGREGA LA FILA
                ITEMSRow = dsMovimientos_ventas_factura.ITEMS.NewITEMSRow
                ' Uses the just-incremented counter, so the row's primary key does not clash with
                ' existing lines.
                ITEMSRow.RENGLON = renglon
                ITEMSRow.CODIGO = dr.CODIGO
                ITEMSRow.DESCRIPCION = dr.DESCRIPCION
                ' The unit-of-measure type comes from the item master, while UNIDAD_MEDIDA comes
                ' from the remito line.
                ITEMSRow.TIPO_UNIDAD_MEDIDA = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_TIPO_UNIDAD_MEDIDA(dr.CODIGO)
                ITEMSRow.UNIDAD_MEDIDA = dr.UNIDAD_MEDIDA
                ITEMSRow.TIPO_ITEM_STOCK = dr.TIPO_ITEM_STOCK
                ITEMSRow.NUMERO_LOTE = ""
                ITEMSRow.TIPO_PORCENTAJE_IVA = PORCENTAJE_IVA
                ITEMSRow.PORCENTAJE_IVA = Fenix_Datos_GT.oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(PORCENTAJE_IVA)
                ITEMSRow.PORCENTAJE_IMPUESTO_INTERNO = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(ITEMSRow.CODIGO)
                ITEMSRow.IMPUESTO_INTERNO_FIJO = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(ITEMSRow.CODIGO)
                ITEMSRow.IMPUESTO_ICLYGN = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(ITEMSRow.CODIGO)
                ITEMSRow.IMPUESTO_TH = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(ITEMSRow.CODIGO)
                ' The new line starts at zero quantity. The real amount is added after the If
                ' block, so new and existing lines go through the same accumulation step.
                ITEMSRow.CANTIDAD = Format(0, Fenix_Datos_GT.mDB.FORMATO_NUMERICO_SIMPLE(Fenix_Datos_GT.mVariablesGlobales.DECIMALES_CANTIDAD))
                ITEMSRow.PORCENTAJE_BONIFICACION = Format(0, "###,###,##0.00")
                ' Shown with the configured DECIMALES_PRECIO places, matching the rounding applied
                ' to PRECIO_NETO just above.
                ITEMSRow.PRECIO_NETO = Format(PRECIO_NETO, Fenix_Datos_GT.mDB.FORMATO_NUMERICO_SIMPLE(Fenix_Datos_GT.mVariablesGlobales.DECIMALES_PRECIO))
                ITEMSRow.IMPORTE_BONIFICACION_NETO = Format(0, "###,###,##0.00")
                ITEMSRow.CANTIDAD_REMITIDO = 0
                ITEMSRow.NUMERO_LOTE = ""
                ITEMSRow.TIPO_ITEM_STOCK = dr.TIPO_ITEM_STOCK

                ITEMSRow.CODIGO_LISTA_PRECIOS = CInt(txtCodigo_lista_precios.SelectedValue)
                ' Keeps the unrounded list price, while PRECIO_NETO holds the rounded value.
                ITEMSRow.PRECIO_TABLA_ITEMS = Fenix_Datos_GT.oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(dr.CODIGO, CInt(txtCodigo_lista_precios.SelectedValue))

                dsMovimientos_ventas_factura.ITEMS.Rows.Add(ITEMSRow)

                ' A new line's number is the counter value just assigned to it.
                RENGLON_VENTAS_MOVIMIENTOS_ITEMS = renglon
            End If

            'LEVANTA LAS FILAS
            ITEMSRow.CANTIDAD = Decimal.Parse(ITEMSRow.CANTIDAD) + dr.CANTIDAD

            ' The link row stores this imputation line's own quantity. The next call can then
            ' subtract exactly what this call added.
            Dim VENTAS_FACTURAS_REMITOSRow As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.NewVENTAS_FACTURAS_REMITOSRow
            ' Ties the link to the invoice line, which is the key the first loop uses with
            ' FindByRENGLON on the next run.
            VENTAS_FACTURAS_REMITOSRow.RENGLON = RENGLON_VENTAS_MOVIMIENTOS_ITEMS
            VENTAS_FACTURAS_REMITOSRow.NUMERO_LOCAL_REMITO = dr.NUMERO_LOCAL_REMITO
            VENTAS_FACTURAS_REMITOSRow.REGISTRO_REMITO = dr.REGISTRO_REMITO
            VENTAS_FACTURAS_REMITOSRow.RENGLON_REMITO = dr.RENGLON_REMITO
            VENTAS_FACTURAS_REMITOSRow.CANTIDAD = dr.CANTIDAD
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Rows.Add(VENTAS_FACTURAS_REMITOSRow)

        Next

        'Ajusta los importes
        For Each VENTAS_MOVIMIENTOS_ITEMSRow As DataSetMovimientos_ventas_facturas.ITEMSRow In dsMovimientos_ventas_factura.ITEMS
            With VENTAS_MOVIMIENTOS_ITEMSRow
                ' Recomputes the net amount for every line, including manual ones, as price times
                ' quantity rounded for display to two decimals. Example: price 12.50 and quantity
                ' 3 give 37.50.
                .IMPORTE_TOTAL_NETO = Format(Decimal.Parse(.PRECIO_NETO) * Decimal.Parse(.CANTIDAD), "###,###,##0.00")
            End With
        Next

        ' Runs only after every ITEMS row has its final quantity and amount.
        TOTALIZA()

        MessageBox.Show("Se han incluído todos los ítems incluidos en los remitos seleccionados." & vbCrLf & vbCrLf &
                        "Al grabar este registro, todos los remitos incluídos serán marcados como facturados.",
                        "ATENCION",
                        MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' Sends a Tab keystroke to the active window after the dialog closes, moving focus on from
        ' the current control.
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Copies each RMT row field by field into a new imputation table and then runs the full remito
    ''' rebuild. Any earlier remito links on this invoice are therefore replaced, not added to.
    ''' </summary>
    Private Sub PROCESA_IMPORTAR_RMT(ByVal RMT As RMTDataTable, ByVal CUIT As String, ByVal pRENGLON As Integer)
        Dim DataSetProcesar As New DataSetMovimientos_ventas_facturas_imputar_remitos
        Dim IMPUTACIONES_REMITOSRow As DataSetMovimientos_ventas_facturas_imputar_remitos.IMPUTACIONES_REMITOSRow

        For Each fRMT In RMT
            IMPUTACIONES_REMITOSRow = DataSetProcesar.IMPUTACIONES_REMITOS.NewIMPUTACIONES_REMITOSRow
            ' The RMT quantity is text and is parsed with the current culture. Text that cannot be
            ' parsed throws before anything is imputed.
            IMPUTACIONES_REMITOSRow.CANTIDAD = Decimal.Parse(fRMT.CANTIDAD)
            IMPUTACIONES_REMITOSRow.CODIGO = fRMT.CODIGO
            IMPUTACIONES_REMITOSRow.DESCRIPCION = fRMT.DESCRIPCION
            IMPUTACIONES_REMITOSRow.FECHA_REMITO = fRMT.FECHA_REMITO
            IMPUTACIONES_REMITOSRow.NUMERO_LOCAL_REMITO = fRMT.NUMERO_LOCAL_REMITO
            IMPUTACIONES_REMITOSRow.REGISTRO_REMITO = fRMT.REGISTRO_REMITO
            ' The RMT row's RENGLON is its line within the remito, not the invoice line number.
            ' The invoice line is decided later by code matching.
            IMPUTACIONES_REMITOSRow.RENGLON_REMITO = fRMT.RENGLON
            IMPUTACIONES_REMITOSRow.TIPO_ITEM_STOCK = fRMT.TIPO_ITEM_STOCK
            IMPUTACIONES_REMITOSRow.UNIDAD_MEDIDA = fRMT.UNIDAD_MEDIDA
            DataSetProcesar.IMPUTACIONES_REMITOS.AddIMPUTACIONES_REMITOSRow(IMPUTACIONES_REMITOSRow)
        Next

        ' Called only after every RMT row has been copied, so the rebuild sees the complete set at
        ' once.
        PROCESA_IMPUTACION_REMITOS(DataSetProcesar.IMPUTACIONES_REMITOS)
    End Sub

    ''' <summary>
    ''' Follows the same undo, merge and relink sequence as the remito processor, but works on the
    ''' order link table and on the order imputation dataset.
    ''' </summary>
    Private Sub PROCESA_IMPUTACION_PEDIDO(dsMovimientos_ventas_facturas_imputar_pedidos As DataSetMovimientos_ventas_facturas_imputar_pedidos)

        'Primero retiramos la cantidad pedido de las cantidades del ITEM
        For Each fk_tabla_hijo As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS.Rows
            ' Same precondition as for remitos: each existing order link must point to an ITEMS
            ' row that still exists.
            With dsMovimientos_ventas_factura.ITEMS.FindByRENGLON(fk_tabla_hijo.RENGLON)
                .CANTIDAD = Decimal.Parse(.CANTIDAD) - fk_tabla_hijo.CANTIDAD
            End With
        Next

        'Elimina los ítems de cantidad 0, que se quedan flotando
        For Each fk_tabla_hijo As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS.Rows
            ' Kept as a second pass for the same reason as with remitos: several links may share
            ' one invoice line.
            Dim dtFilas_ITEMS_CERO As DataRow() = dsMovimientos_ventas_factura.ITEMS.Select("RENGLON = '" & fk_tabla_hijo.RENGLON.ToString & "'")
            If dtFilas_ITEMS_CERO.Length > 0 Then
                Dim dr = dtFilas_ITEMS_CERO(0)
                If Decimal.Parse(dr("cantidad").ToString) = 0 Then
                    dsMovimientos_ventas_factura.ITEMS.Rows.Remove(dr)
                End If
            End If
        Next

        'Limpia los pedidos existentes
        dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS.Rows.Clear()

        'Ahora procesamos todo comos i fuera una entrada manual
        For Each dr As DataSetMovimientos_ventas_facturas_imputar_pedidos.IMPUTACIONES_PEDIDOSRow In dsMovimientos_ventas_facturas_imputar_pedidos.IMPUTACIONES_PEDIDOS

            Dim ITEMSRow As DataSetMovimientos_ventas_facturas.ITEMSRow = Nothing

            ' The first item with the same code absorbs the order line's quantity.
            Dim dtFilas_ITEMS As DataRow() = dsMovimientos_ventas_factura.ITEMS.Select("CODIGO = '" & dr.CODIGO & "'")
            Dim RENGLON_VENTAS_MOVIMIENTOS_ITEMS As Short
            If dtFilas_ITEMS.Length > 0 Then
                ITEMSRow = dtFilas_ITEMS(0)
                RENGLON_VENTAS_MOVIMIENTOS_ITEMS = ITEMSRow.RENGLON
            Else
                'SI NO EXISTE, LO AGREGA NUEVO
                renglon += 1
                ' The IVA type depends on the form's current IVA condition, so that selector must
                ' already be set when this runs.
                Dim PORCENTAJE_IVA As TiposPorcentajeIvaENUM = Fenix_Datos_GT.mDB.DeterminarTipoPorcentajeIVADcto567ExeptoInscriptos(CType(txtTipo_condicion_iva.SelectedValue, TiposCondicionIVAClientesENUM), dr.CODIGO)

                'BUSCA EL PRECIO
                Dim PRECIO_NETO As Decimal = Redondeo(Fenix_Datos_GT.oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(dr.CODIGO, CInt(txtCodigo_lista_precios.SelectedValue)), Fenix_Datos_GT.mVariablesGlobales.DECIMALES_PRECIO)

                'AGREGA LA FILA
                ITEMSRow = dsMovimientos_ventas_factura.ITEMS.NewITEMSRow
                ITEMSRow.RENGLON = renglon
                ITEMSRow.CODIGO = dr.CODIGO
                ITEMSRow.DESCRIPCION = dr.DESCRIPCION
                ' Unlike the remito path, the unit-of-measure type comes from the order line
                ' itself.
                ITEMSRow.TIPO_UNIDAD_MEDIDA = dr.TIPO_UNIDAD_MEDIDA
                ITEMSRow.UNIDAD_MEDIDA = dr.UNIDAD_MEDIDA
                ITEMSRow.TIPO_PORCENTAJE_IVA = PORCENTAJE_IVA
                ITEMSRow.PORCENTAJE_IVA = Fenix_Datos_GT.oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(PORCENTAJE_IVA)
                ITEMSRow.PORCENTAJE_IMPUESTO_INTERNO = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(ITEMSRow.CODIGO)
                ITEMSRow.IMPUESTO_INTERNO_FIJO = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(ITEMSRow.CODIGO)
                ITEMSRow.IMPUESTO_ICLYGN = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(ITEMSRow.CODIGO)
                ITEMSRow.IMPUESTO_TH = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(ITEMSRow.CODIGO)
                ITEMSRow.CANTIDAD = Format(0, Fenix_Datos_GT.mDB.FORMATO_NUMERICO_SIMPLE(Fenix_Datos_GT.mVariablesGlobales.DECIMALES_CANTIDAD))
                ' The price is formatted to two decimals here, whereas the remito path formats it
                ' with DECIMALES_PRECIO.
                ITEMSRow.PRECIO_NETO = Format(PRECIO_NETO, "###,###,##0.00")
                ITEMSRow.PORCENTAJE_BONIFICACION = Format(0, "###,###,##0.00")
                ITEMSRow.IMPORTE_BONIFICACION_NETO = Format(0, "###,###,##0.00")
                ITEMSRow.CANTIDAD_REMITIDO = 0
                ITEMSRow.NUMERO_LOTE = ""
                ITEMSRow.TIPO_ITEM_STOCK = dr.TIPO_ITEM_STOCK

                ITEMSRow.CODIGO_LISTA_PRECIOS = CInt(txtCodigo_lista_precios.SelectedValue)
                ITEMSRow.PRECIO_TABLA_ITEMS = Fenix_Datos_GT.oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(dr.CODIGO, CInt(txtCodigo_lista_precios.SelectedValue))

                dsMovimientos_ventas_factura.ITEMS.Rows.Add(ITEMSRow)

                RENGLON_VENTAS_MOVIMIENTOS_ITEMS = renglon
            End If

            'LEVANTA LAS FILAS
            ITEMSRow.CANTIDAD = Decimal.Parse(ITEMSRow.CANTIDAD) + dr.CANTIDAD
            ' One link row per order line, carrying its quantity so a later run can undo it
            ' exactly.
            Dim VENTAS_FACTURAS_PEDIDOSRow As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS.NewVENTAS_FACTURAS_PEDIDOSRow
            VENTAS_FACTURAS_PEDIDOSRow.RENGLON = RENGLON_VENTAS_MOVIMIENTOS_ITEMS
            VENTAS_FACTURAS_PEDIDOSRow.NUMERO_LOCAL_PEDIDO = dr.NUMERO_LOCAL_PEDIDO
            VENTAS_FACTURAS_PEDIDOSRow.REGISTRO_PEDIDO = dr.REGISTRO_PEDIDO
            VENTAS_FACTURAS_PEDIDOSRow.RENGLON_PEDIDO = dr.RENGLON_PEDIDO
            VENTAS_FACTURAS_PEDIDOSRow.CANTIDAD = dr.CANTIDAD
            dsVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS.Rows.Add(VENTAS_FACTURAS_PEDIDOSRow)
        Next

        ' Totals are recalculated once, after all order lines have been merged.
        TOTALIZA()

        MessageBox.Show("Se han incluído todos los ítems incluidos en los pedidos seleccionados." & vbCrLf & vbCrLf &
                        "Al grabar este registro, todos los pedidos incluídos serán marcados como facturados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Loads the order PARAMETRO_REGISTRO_PEDIDO for the current REGISTRO_CUIT, copies its customer
    ''' and sale terms onto the form, and then imputes all its lines. It has an event-handler
    ''' signature so it can pass sender and e on to txtNumero_cliente_LostFocus.
    ''' </summary>
    Private Sub PROCESA_PARAMETRO_REGISTRO_PEDIDO(sender As Object, e As System.EventArgs)
        ' Locks the customer number, so the invoice stays tied to the order's customer.
        txtNumero_cliente.Enabled = False
        Dim DataSetProcesar As New DataSetMovimientos_ventas_facturas_imputar_pedidos
        ' One connection serves both the reader and the adapter below. The reader must be closed
        ' first, because a connection without multiple active result sets allows only one open
        ' reader.
        Using DBOrigen As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
            DBOrigen.Open()
            Using cmdOrigen As New SqlClient.SqlCommand("SELECT * FROM VENTAS_PEDIDOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", DBOrigen)
                cmdOrigen.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                cmdOrigen.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_PEDIDO)
                Dim drOrigen As SqlClient.SqlDataReader = cmdOrigen.ExecuteReader
                ' The return value of Read is not checked, so the order must exist. With no row,
                ' the first column access throws.
                drOrigen.Read()

                ' A null NUMERO_CLIENTE marks an eventual customer, whose details are then copied
                ' from the order.
                If drOrigen("NUMERO_CLIENTE") IsNot DBNull.Value Then
                    'CLIENTE REGISTRADO
                    opCliente_registrado.Checked = True
                    txtNumero_cliente.Text = drOrigen("NUMERO_CLIENTE").ToString
                    ' Calls the LostFocus handler directly, so the registered customer's data
                    ' loads as if the user had left the field.
                    txtNumero_cliente_LostFocus(sender, e)
                Else
                    'CLIENTE EVENTUAL
                    opCliente_eventual.Checked = True
                    txtNumero_cliente.Text = ""
                    txtNombre.Text = drOrigen("NOMBRE").ToString
                    txtNumero_documento.Text = drOrigen("numero_documento").ToString
                    ' Combo selections are set from raw database values. They take effect only if
                    ' those values exist among the combo's items.
                    txtTipo_documento.SelectedValue = drOrigen("TIPO_DOCUMENTO")
                    txtTipo_condicion_iva.SelectedValue = drOrigen("condicion_iva")
                    txtCalle.Text = drOrigen("calle").ToString
                    txtNumero_casa.Text = drOrigen("numero_casa").ToString
                    txtPiso.Text = drOrigen("piso").ToString
                    txtDpto.Text = drOrigen("dpto").ToString
                    txtLocalidad.Text = drOrigen("localidad").ToString
                    txtCodigo_provincia.SelectedValue = drOrigen("codigo_provincia")
                    ' In this branch the price list is set straight from the parameter. The check
                    ' further down covers the case where no list ends up selected.
                    txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS

                End If

                txtTipo_condicion_venta.SelectedValue = drOrigen("CONDICION_VENTA")

                ' CDec fails on a null PORCENTAJE_DESCUENTO, so the order must carry a value.
                txtPorcentaje_descuento.Text = Format(CDec(drOrigen("PORCENTAJE_DESCUENTO")), "###,###,##0.00")
                ' Closing the reader frees the connection for the adapter's Fill.
                drOrigen.Close()

                ' A separate command with its own parameters, applying the same key filter to the
                ' order's lines.
                Using dbOrigen_items As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_PEDIDOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", DBOrigen)
                    dbOrigen_items.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    dbOrigen_items.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_PEDIDO)
                    Dim dtPedido_items As New DataTable
                    dbOrigen_items.Fill(dtPedido_items)
                    For Each drPedido_items As DataRow In dtPedido_items.Rows
                        Dim IMPUTACIONES_PEDIDOSRow As DataSetMovimientos_ventas_facturas_imputar_pedidos.IMPUTACIONES_PEDIDOSRow = DataSetProcesar.IMPUTACIONES_PEDIDOS.NewIMPUTACIONES_PEDIDOSRow
                        IMPUTACIONES_PEDIDOSRow.REGISTRO_PEDIDO = PARAMETRO_REGISTRO_PEDIDO
                        ' The order's line number becomes RENGLON_PEDIDO. The invoice line is
                        ' assigned later by code matching.
                        IMPUTACIONES_PEDIDOSRow.RENGLON_PEDIDO = CShort(drPedido_items("RENGLON"))
                        IMPUTACIONES_PEDIDOSRow.CODIGO = drPedido_items("CODIGO").ToString
                        IMPUTACIONES_PEDIDOSRow.DESCRIPCION = drPedido_items("DESCRIPCION").ToString
                        IMPUTACIONES_PEDIDOSRow.TIPO_UNIDAD_MEDIDA = CShort(drPedido_items("TIPO_UNIDAD_MEDIDA"))
                        IMPUTACIONES_PEDIDOSRow.UNIDAD_MEDIDA = drPedido_items("UNIDAD_MEDIDA").ToString
                        ' CDec fails if an order line has a null CANTIDAD.
                        IMPUTACIONES_PEDIDOSRow.CANTIDAD = CDec(drPedido_items("CANTIDAD"))
                        IMPUTACIONES_PEDIDOSRow.TIPO_ITEM_STOCK = drPedido_items("TIPO_ITEM_STOCK").ToString
                        DataSetProcesar.IMPUTACIONES_PEDIDOS.AddIMPUTACIONES_PEDIDOSRow(IMPUTACIONES_PEDIDOSRow)
                    Next
                End Using
            End Using
        End Using

        ' Integer.MinValue stands for "no price list given". The parameter is applied only when it
        ' was given and the combo still has no selection.
        If txtCodigo_lista_precios.SelectedValue Is Nothing AndAlso PARAMETRO_CODIGO_LISTA_PRECIOS <> Integer.MinValue Then
            txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS
        End If

        ' Must run after the IVA condition and price list are set. New item rows read
        ' txtTipo_condicion_iva and txtCodigo_lista_precios.
        PROCESA_IMPUTACION_PEDIDO(DataSetProcesar)
    End Sub

#End Region

End Class
