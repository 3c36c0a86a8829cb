' Loads a saved quotation or customer order into the invoice form, filling the customer block,
' sale condition and discount from the header row and then adding the lines. A quotation is read
' from the central database with local number 0, and each line whose code exists at this point of
' sale is added directly through ADD_ITEM with a final price computed from its net price and
' taxes. An order is read from the local database, and its lines are first staged as imputation
' rows and then handed to PROCESA_IMPUTACION_PEDIDO. In both paths the client number box is
' locked, and for a registered customer txtNumero_cliente_LostFocus is rerun so the usual customer
' lookup fills in the rest.
Partial Public Class frmMovimientos_ventas_facturas_C

    ''' <summary>
    ''' Carga el presupuesto del parametro (local central): el cliente, la condicion de venta, el
    ''' descuento y los renglones de items existentes. En el comprobante C el precio del renglon
    ''' es el final, con IVA e impuestos incluidos.
    ''' </summary>
    Private Sub PROCESA_PARAMETRO_REGISTRO_PRESUPUESTO(sender As Object, e As EventArgs)
        ' The customer comes from the quotation, so the number box is locked before anything is
        ' read. It stays locked even when no quotation row is found and the method returns early.
        txtNumero_cliente.Enabled = False

        ' The lines are filled into this table while the connection is open and processed after it
        ' closes, so ADD_ITEM and the user prompts run without holding the connection.
        Dim dtItems As New DataTable

        Using cn As New SqlClient.SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
            cn.Open()
            ' The header is matched on the current CUIT, the central local number and the record
            ' passed in, so at most the one quotation is read.
            Using cm As New SqlClient.SqlCommand("SELECT * FROM VENTAS_PRESUPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cm.Parameters.AddWithValue("@NUMERO_LOCAL", 0)  'local Central
                cm.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_PRESUPUESTO)

                Using dr As SqlClient.SqlDataReader = cm.ExecuteReader
                    ' When no header row matches, the method returns with nothing loaded: no
                    ' lines, no totals and no message. The Using blocks still close the reader and
                    ' the connection.
                    If Not dr.Read() Then Exit Sub

                    ' A null client number marks a walk-in sale, and the buyer fields are then
                    ' copied from the quotation's own columns.
                    If Not IsDBNull(dr.Item("NUMERO_CLIENTE")) Then
                        opCliente_registrado.Checked = True
                        txtNumero_cliente.Text = dr.Item("NUMERO_CLIENTE").ToString()
                        ' Rerunning the lost-focus handler lets the normal customer lookup fill
                        ' the name, address and other fields from the customer number.
                        txtNumero_cliente_LostFocus(sender, e)
                    Else
                        opCliente_eventual.Checked = True
                        txtNumero_cliente.Text = ""
                        txtNombre.Text = dr.Item("NOMBRE").ToString
                        txtNumero_documento.Text = dr.Item("NUMERO_DOCUMENTO").ToString
                        txtTipo_documento.SelectedValue = dr.Item("TIPO_DOCUMENTO")
                        txtTipo_condicion_iva.SelectedValue = dr.Item("CONDICION_IVA")
                        txtCalle.Text = dr.Item("CALLE").ToString
                        txtNumero_casa.Text = dr.Item("NUMERO_CASA").ToString
                        txtPiso.Text = dr.Item("PISO").ToString
                        txtDpto.Text = dr.Item("DPTO").ToString
                        txtLocalidad.Text = dr.Item("LOCALIDAD").ToString
                        txtCodigo_provincia.SelectedValue = dr.Item("CODIGO_PROVINCIA")
                        ' Walk-in buyers get the price list from PARAMETRO_CODIGO_LISTA_PRECIOS,
                        ' not from the quotation.
                        txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS
                    End If

                    ' Sale condition and discount are set for both customer kinds. For example, a
                    ' discount of 12.5 shows as 12.50.
                    txtTipo_condicion_venta.SelectedValue = dr.Item("CONDICION_VENTA")
                    txtPorcentaje_descuento.Text = Format(CDec(dr.Item("PORCENTAJE_DESCUENTO")), "###,###,##0.00")
                End Using
            End Using

            ' Lines are read in RENGLON order, so they are added in the same order as in the
            ' quotation.
            Using da As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_PRESUPUESTOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO ORDER BY RENGLON", cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", 0)  'local Central
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_PRESUPUESTO)
                da.Fill(dtItems)
            End Using
        End Using

        For Each row As DataRow In dtItems.Rows
            ' Only codes found in the point of sale's item table are added. An unknown code asks
            ' whether to skip it and go on.
            If oTABLA_ITEMS_VENTA.EXISTE(row.Item("CODIGO").ToString) Then
                Dim precio_final As Decimal = Redondeo(CALCULA_PRECIO_FINAL(row.Item("PRECIO_NETO"), row.Item("PORCENTAJE_IVA"), row.Item("PORCENTAJE_IMPUESTO_INTERNO"), row.Item("IMPUESTO_INTERNO_FIJO"), row.Item("IMPUESTO_ICLYGN"), row.Item("IMPUESTO_TH")), DECIMALES_PRECIO)
                Dim cantidad As Decimal = CDec(row.Item("CANTIDAD"))
                Dim porcentaje_bonificacion As Decimal = CDec(row.Item("PORCENTAJE_BONIFICACION"))
                ' Worked example: a final price of 121.00, a quantity of 3 and a 10 percent bonus
                ' give 121 * 3 * 10 / 100 = 36.30, so the line amount passed below is 363.00 -
                ' 36.30 = 326.70.
                Dim importe_bonificacion As Decimal = Redondeo(precio_final * cantidad * porcentaje_bonificacion / 100, 2)

                ADD_ITEM(row.Item("CODIGO").ToString, row.Item("DESCRIPCION").ToString, CShort(row.Item("TIPO_UNIDAD_MEDIDA")),
                         cantidad, precio_final, porcentaje_bonificacion, importe_bonificacion,
                         Redondeo(precio_final * cantidad - importe_bonificacion, 2), "", row.Item("TIPO_ITEM_STOCK").ToString,
                         CInt(row.Item("CODIGO_LISTA_PRECIOS")), CDec(row.Item("PRECIO_TABLA_ITEMS")))
            Else
                ' Answering No stops the whole load. Lines already added stay in the grid, but
                ' TOTALIZA and the closing message are skipped.
                If oMessageBox.MostrarErrorReintentoSiNo("El código de Item " & row.Item("CODIGO").ToString & " no existe en el punto de venta." & vbCrLf & "Desea ignorar y continuar?", "MOVIMIENTOS > VENTAS > FACTURAS C > Procesar parámetro registro de presupuesto.", MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If
        Next

        ' Totals are computed once, after every line has been added.
        TOTALIZA()

        MessageBox.Show("Se han incluído todos los ítems del presupuesto seleccionado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub PROCESA_PARAMETRO_REGISTRO_PEDIDO(sender As Object, e As System.EventArgs)
        ' The customer comes from the order, so its number is locked.
        txtNumero_cliente.Enabled = False
        ' Order lines are staged in this dataset and handed to PROCESA_IMPUTACION_PEDIDO at the
        ' end, instead of being added to the grid one by one.
        Dim DataSetProcesar As New DataSetMovimientos_ventas_facturas_imputar_pedidos
        ' Orders come from the local database connection, while quotations are read from the
        ' central one.
        Using DBOrigen As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
            DBOrigen.Open()
            ' Both queries filter by REGISTRO_CUIT as well as REGISTRO, so only orders of the
            ' current company are read.
            Using cmdOrigen As New SqlClient.SqlCommand("SELECT * FROM VENTAS_PEDIDOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", DBOrigen)
                cmdOrigen.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                cmdOrigen.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_PEDIDO)
                ' The reader is not in a Using block. It is closed explicitly once the header
                ' fields are copied, which frees the connection before the adapter runs its second
                ' query on it.
                Dim drOrigen As SqlClient.SqlDataReader = cmdOrigen.ExecuteReader
                drOrigen.Read()

                If drOrigen("NUMERO_CLIENTE") IsNot DBNull.Value Then
                    'CLIENTE REGISTRADO
                    opCliente_registrado.Checked = True
                    txtNumero_cliente.Text = drOrigen("NUMERO_CLIENTE").ToString
                    ' Runs the same handler as leaving the field, so a registered customer is
                    ' filled in the usual way.
                    txtNumero_cliente_LostFocus(sender, e)
                Else
                    'CLIENTE EVENTUAL
                    opCliente_eventual.Checked = True
                    txtNumero_cliente.Text = ""
                    txtNombre.Text = drOrigen("NOMBRE").ToString
                    txtNumero_documento.Text = drOrigen("numero_documento").ToString
                    txtTipo_documento.SelectedValue = drOrigen("TIPO_DOCUMENTO")
                    txtTipo_condicion_iva.SelectedValue = drOrigen("condicion_iva")
                    txtCalle.Text = drOrigen("calle").ToString
                    txtNumero_casa.Text = drOrigen("numero_casa").ToString
                    txtPiso.Text = drOrigen("piso").ToString
                    txtDpto.Text = drOrigen("dpto").ToString
                    txtLocalidad.Text = drOrigen("localidad").ToString
                    txtCodigo_provincia.SelectedValue = drOrigen("codigo_provincia")
                    ' For an occasional customer the price list comes only from
                    ' PARAMETRO_CODIGO_LISTA_PRECIOS.
                    txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS

                End If

                txtTipo_condicion_venta.SelectedValue = drOrigen("CONDICION_VENTA")

                ' Example: a discount of 5 is shown as 5.00.
                txtPorcentaje_descuento.Text = Format(CDec(drOrigen("PORCENTAJE_DESCUENTO")), "###,###,##0.00")
                drOrigen.Close()

                Using dbOrigen_items As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_PEDIDOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", DBOrigen)
                    dbOrigen_items.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    dbOrigen_items.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_PEDIDO)
                    Dim dtPedido_items As New DataTable
                    dbOrigen_items.Fill(dtPedido_items)
                    ' One imputation row is created for each order line, carrying its code,
                    ' description, unit, quantity and stock type. No price is copied from the
                    ' order.
                    For Each drPedido_items As DataRow In dtPedido_items.Rows
                        Dim IMPUTACIONES_PEDIDOSRow As DataSetMovimientos_ventas_facturas_imputar_pedidos.IMPUTACIONES_PEDIDOSRow = DataSetProcesar.IMPUTACIONES_PEDIDOS.NewIMPUTACIONES_PEDIDOSRow
                        ' Every imputation row refers to the same order; RENGLON_PEDIDO keeps the
                        ' order's own line number.
                        IMPUTACIONES_PEDIDOSRow.REGISTRO_PEDIDO = PARAMETRO_REGISTRO_PEDIDO
                        IMPUTACIONES_PEDIDOSRow.RENGLON_PEDIDO = CShort(drPedido_items("RENGLON"))
                        IMPUTACIONES_PEDIDOSRow.CODIGO = drPedido_items("CODIGO").ToString
                        IMPUTACIONES_PEDIDOSRow.DESCRIPCION = drPedido_items("DESCRIPCION").ToString
                        IMPUTACIONES_PEDIDOSRow.TIPO_UNIDAD_MEDIDA = CShort(drPedido_items("TIPO_UNIDAD_MEDIDA"))
                        IMPUTACIONES_PEDIDOSRow.UNIDAD_MEDIDA = drPedido_items("UNIDAD_MEDIDA").ToString
                        IMPUTACIONES_PEDIDOSRow.CANTIDAD = CDec(drPedido_items("CANTIDAD"))
                        IMPUTACIONES_PEDIDOSRow.TIPO_ITEM_STOCK = drPedido_items("TIPO_ITEM_STOCK").ToString
                        DataSetProcesar.IMPUTACIONES_PEDIDOS.AddIMPUTACIONES_PEDIDOSRow(IMPUTACIONES_PEDIDOSRow)
                    Next
                End Using
            End Using
        End Using

        ' Integer.MinValue marks that no price list was passed; if loading the customer left no
        ' list selected, the passed one is used.
        If txtCodigo_lista_precios.SelectedValue Is Nothing AndAlso PARAMETRO_CODIGO_LISTA_PRECIOS <> Integer.MinValue Then
            txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS
        End If

        ' Runs last because new lines take VAT from txtTipo_condicion_iva and price from
        ' txtCodigo_lista_precios, both set above.
        PROCESA_IMPUTACION_PEDIDO(DataSetProcesar)
    End Sub

End Class
