' Fills the sales-item editing form when it loads, and handles its keyboard shortcuts, text
' cleanup and unit-of-measure lookup. On load, the numeric boxes first get default values. When
' PARAMETRO_CODIGO is set, the item, its bundle components and one row per price list are read
' over one SQL Server connection into the controls and the typed dataset tables. Otherwise a code
' may be generated and an empty price row is built for each price list. Both paths bind
' TABLA_ITEMS_VENTA_PRECIOS to dgPrecios through a BindingSource sorted by CODIGO, while the
' remaining handlers route F12, Escape and F3 and tidy fields as focus leaves them.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix

Partial Public Class frmArchivos_items_venta_grabar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads and chooses between edit mode (PARAMETRO_CODIGO not empty) and
    ''' new-item mode; both end with dgPrecios bound to the price table of dstArchivos_items_venta.
    ''' </summary>
    Private Sub frmArchivos_items_venta_grabar_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Defaults are written before the branch, so a new item starts from them and edit mode
        ' overwrites them with stored values; fields left NULL in the record keep whatever the
        ' else branches below assign.
        txtPorcentaje_costo.Text = Format(0, "###,###,##0.00")
        txtPorcentaje_impuesto_interno.Text = Format(0, "###,###,##0.00")
        txtImpuesto_interno_fijo.Text = Format(0, "###,###,##0.00")
        txtImpuesto_clygn.Text = Format(0, "###,###,##0.0000")
        txtImpuesto_th.Text = Format(0, "###,###,##0.0000")
        txtPrecio_costo.Text = Format(0, "###,###,##0.0000")
        txtPrecio_compra.Text = Format(0, "###,###,##0.0000")
        ' The unit coefficient defaults to 1 rather than 0, like the order lot below.
        txtCoeficiente_unidad_medida.Text = "1"

        txtLote_pedido.Text = "1"
        txtTiempo_resposicion.Text = "0"

        ' Tooltips are active only when the local configuration value TOOLTIP equals 1; any other
        ' value turns them off.
        ToolTip1.Active = (oConfiguracionLocal.TOOLTIP = 1)
        If Me.PARAMETRO_CODIGO <> "" Then  'Se pasó un codigo
            Using oConexionSQLSERVER As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                oConexionSQLSERVER.Open()
                ' Rows are scoped by REGISTRO_CUIT, which is joined into the SQL text, while the
                ' item code is passed as the @CODIGO parameter.
                Dim sSQL As String = "SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND CODIGO = @CODIGO"
                Using oCOMMAND As New SqlClient.SqlCommand(sSQL, oConexionSQLSERVER)
                    oCOMMAND.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO)
                    Using oDataReader As SqlClient.SqlDataReader = oCOMMAND.ExecuteReader
                        ' When no row matches, an error is shown and the form closes at once, so
                        ' none of the price or bundle queries below run.
                        If Not oDataReader.Read() Then
                            oMessageBox.MostrarError("El registro no existe.", "ARCHIVOS > ITEMS DE VENTA", "", Nothing)
                            Me.Close()
                            Exit Sub
                        End If
                        ' In edit mode the code box is locked, so the key used by the later
                        ' queries (txtCodigo.Text at the price query) stays the loaded code.
                        txtCodigo.Enabled = False
                        txtCodigo.Text = oDataReader("codigo").ToString()
                        txtDescripcion.Text = oDataReader("descripcion").ToString()
                        txtDescripcion_complementaria.Text = oDataReader("DESCRIPCION_COMPLEMENTARIA").ToString()
                        txtMarca.Text = oDataReader("marca").ToString()
                        txtDescripcion_tique.Text = oDataReader("DESCRIPCION_TIQUE").ToString()

                        ' The nullable columns are tested against DBNull before use so that empty
                        ' boxes are shown instead of conversion errors.
                        If oDataReader("TIPO_UNIDAD_MEDIDA") IsNot DBNull.Value Then
                            txtTipo_unidad_medida.Text = oDataReader("TIPO_UNIDAD_MEDIDA").ToString()
                        Else
                            txtTipo_unidad_medida.Text = ""
                        End If
                        txtUnidad_medida.Text = oDataReader("UNIDAD_MEDIDA").ToString()
                        If oDataReader("CODIGO_FAMILIA") IsNot DBNull.Value Then
                            txtCodigo_familia.Text = oDataReader("CODIGO_FAMILIA").ToString()
                            ' The family description is not stored on the item; it is fetched by
                            ' the integer family code through oTABLA_FAMILIAS_ITEMS.
                            txtDescripcion_familia.Text = oTABLA_FAMILIAS_ITEMS.SELECT_DESCRIPCION(CInt(oDataReader("CODIGO_FAMILIA")))
                        Else
                            txtCodigo_familia.Text = ""
                            txtDescripcion_familia.Text = ""
                        End If

                        txtTipo_porcentaje_iva.SelectedValue = oDataReader("TIPO_PORCENTAJE_IVA")
                        txtTipo_porcentaje_iva_cf.SelectedValue = oDataReader("TIPO_PORCENTAJE_IVA_CF")
                        txtCodigo_barras.Text = oDataReader("CODIGO_BARRAS").ToString()
                        If oDataReader("TIPO_CODIGO_BARRA") IsNot DBNull.Value Then
                            ' The barcode type is stored as a byte and cast to
                            ' TiposCodigoBarraENUM; a NULL selects the enum value 0.
                            txtTipo_codigo_barra.SelectedValue = CType(CByte(oDataReader("TIPO_CODIGO_BARRA")), TiposCodigoBarraENUM)
                        Else
                            txtTipo_codigo_barra.SelectedValue = CType(0, TiposCodigoBarraENUM)
                        End If

                        txtTipo_item_venta.SelectedValue = oDataReader("TIPO_ITEM")
                        ' Stored tax values are shown with four decimals, replacing the defaults
                        ' set at the top of the method.
                        txtPorcentaje_impuesto_interno.Text = Format(oDataReader("PORCENTAJE_IMPUESTO_INTERNO"), "###,###,##0.0000")
                        txtImpuesto_interno_fijo.Text = Format(oDataReader("IMPUESTO_INTERNO_FIJO"), "###,###,##0.0000")
                        txtImpuesto_clygn.Text = Format(oDataReader("IMPUESTO_ICLYGN"), "###,###,##0.0000")
                        txtImpuesto_th.Text = Format(oDataReader("IMPUESTO_TH"), "###,###,##0.0000")
                        ' The pattern shows at least two and at most four decimals: 12.5 becomes
                        ' 12.50 and 12.34567 rounds to 12.3457.
                        txtPrecio_compra.Text = Format(oDataReader("PRECIO_COMPRA"), "#,###,##0.00##")
                        txtPorcentaje_costo.Text = Format(oDataReader("PORCENTAJE_COSTO"), "###,###,##0.00")
                        txtPrecio_costo.Text = Format(oDataReader("PRECIO_COSTO"), "#,###,##0.00##")
                        If oDataReader("FECHA_COSTO") IsNot DBNull.Value Then
                            ' The costing date is shown as day/month/year without a time; a NULL
                            ' date leaves the box empty.
                            txtFecha_precio_compra.Text = Format(oDataReader("FECHA_COSTO"), "dd/MM/yyyy")
                        Else
                            txtFecha_precio_compra.Text = ""
                        End If
                        txtTipo_impresion_item.SelectedValue = oDataReader("TIPO_IMPRESION_TIQUE")
                        If oDataReader("REGISTRO_CUENTA_COSTO") IsNot DBNull.Value Then
                            ' The record keeps only the cost account's internal register number,
                            ' so both its visible code and its description are looked up from it.
                            txtCodigo_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_CODIGO(CInt(oDataReader("REGISTRO_CUENTA_COSTO")))
                            txtDescripcion_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(CInt(oDataReader("REGISTRO_CUENTA_COSTO")))
                        Else
                            txtCodigo_cuenta_costos.Text = ""
                        End If
                        txtUnidad_medida_compra.Text = oDataReader("UNIDAD_MEDIDA_COMPRA").ToString()
                        txtCoeficiente_unidad_medida.Text = oDataReader("COEFICIENTE_UNIDAD_MEDIDA").ToString()
                        txtCodigo_departamento.Text = oDataReader("CODIGO_DEPARTAMENTO").ToString()
                        ' Flag columns are converted with CBool straight into the check boxes.
                        chkActualiza_balanzas.Checked = CBool(oDataReader("ACTUALIZA_BALANZAS"))
                        chkStock_por_lote.Checked = CBool(oDataReader("STOCK_POR_LOTE"))
                        chkStock_por_proveedor.Checked = CBool(oDataReader("STOCK_POR_PROVEEDOR"))
                        txtFormato_numero_lote.Text = oDataReader("FORMATO_NUMERO_LOTE").ToString()
                        txtTipo_credito_fiscal_iva.SelectedValue = oDataReader("TIPO_CREDITO_FISCAL_IVA")
                        txtTipo_liquidacion.SelectedValue = oDataReader("TIPO_LIQUIDACION")
                        chkMantener_ctacte_cuadrilleros.Checked = CBool(oDataReader("MANTENER_CTACTE_CUADRILLERO"))
                        chkCompra_genera_asiento_costo.Checked = CBool(oDataReader("COMPRA_GENERA_ASIENTO_COSTO"))
                        chkProvision_genera_asiento_costo.Checked = CBool(oDataReader("PROVISION_GENERA_ASIENTO_COSTO"))
                        chkItem_venta.Checked = CBool(oDataReader("ITEM_VENTA"))
                        chkItem_produccion.Checked = CBool(oDataReader("ITEM_PRODUCCION"))
                        chkItem_materia_prima.Checked = CBool(oDataReader("ITEM_MATERIA_PRIMA"))
                        txtTipo_actualizacion_precio_compra.SelectedValue = oDataReader("TIPO_ACTUALIZACION_PRECIO_COMPRA")
                        txtLote_pedido.Text = oDataReader("LOTE_PEDIDO").ToString()
                        txtTiempo_resposicion.Text = oDataReader("TIEMPO_REPOSICION").ToString()
                        chkBulto.Checked = CBool(oDataReader("BULTO"))
                        chkItem_departamento.Checked = CBool(oDataReader("ITEM_DEPARTAMENTO"))
                        chkPlanificar_requerimientos.Checked = CBool(oDataReader("PLANIFICAR_REQUERIMIENTOS"))
                        ' The reader is closed before the next command is run on the same
                        ' connection, since a SqlConnection without multiple active result sets
                        ' allows only one open reader at a time.
                        oDataReader.Close()
                        txtCodigo.Enabled = False
                    End Using
                End Using
                ' Loads the bundle components of the item: each row names a component by
                ' CODIGO_ELEMENTO together with its quantity and price percentage.
                Using oCOMMAND As New SqlClient.SqlCommand("SELECT * FROM TABLA_ITEMS_VENTA_BULTOS WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND CODIGO = @CODIGO", oConexionSQLSERVER)
                    oCOMMAND.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO)
                    Dim oDataReader As SqlClient.SqlDataReader
                    oDataReader = oCOMMAND.ExecuteReader
                    Do While oDataReader.Read
                        Dim oRow As DataSetArchivos_items_venta.TABLA_ITEMS_VENTA_BULTOSRow
                        oRow = Me.dstArchivos_items_venta.TABLA_ITEMS_VENTA_BULTOS.NewTABLA_ITEMS_VENTA_BULTOSRow
                        oRow.CODIGO = oDataReader("CODIGO_ELEMENTO").ToString
                        ' The component's description and unit of measure are not in the bundle
                        ' table, so each is fetched separately through oTABLA_ITEMS_VENTA for
                        ' every row read.
                        oRow.DESCRIPCION = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(oDataReader("CODIGO_ELEMENTO").ToString, Nothing)
                        oRow.UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(oDataReader("CODIGO_ELEMENTO").ToString, Nothing)
                        oRow.CANTIDAD = CDec(oDataReader("CANTIDAD"))
                        oRow.PORCENTAJE_PRECIO = CDec(oDataReader("PORCENTAJE_PRECIO"))
                        dstArchivos_items_venta.TABLA_ITEMS_VENTA_BULTOS.AddTABLA_ITEMS_VENTA_BULTOSRow(oRow)
                    Loop
                    ' Closing this reader frees the connection for the price adapter below.
                    oDataReader.Close()
                End Using

                Dim sSQLPrecio As String
                ' Returns one row for every price list of the CUIT, with correlated subqueries
                ' pulling this item's price, date, update type, percentages and quantity for that
                ' list; a list with no stored price for the item comes back with NULL in all of
                ' those columns.
                sSQLPrecio = "SELECT TABLA_LISTAS_PRECIOS.CODIGO, TABLA_LISTAS_PRECIOS.DESCRIPCION, " &
                    "(SELECT PRECIO FROM TABLA_ITEMS_VENTA_PRECIOS WHERE TABLA_ITEMS_VENTA_PRECIOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO_LISTA_PRECIOS = TABLA_LISTAS_PRECIOS.CODIGO AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO = @CODIGO) AS PRECIO_NETO, " &
                    "(SELECT FECHA FROM TABLA_ITEMS_VENTA_PRECIOS WHERE TABLA_ITEMS_VENTA_PRECIOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO_LISTA_PRECIOS = TABLA_LISTAS_PRECIOS.CODIGO AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO = @CODIGO) AS FECHA, " &
                    "(SELECT TIPO_ACTUALIZACION_PRECIO FROM TABLA_ITEMS_VENTA_PRECIOS WHERE TABLA_ITEMS_VENTA_PRECIOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO_LISTA_PRECIOS = TABLA_LISTAS_PRECIOS.CODIGO AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO = @CODIGO) AS TIPO_ACTUALIZACION_PRECIO, " &
                    " (SELECT PORCENTAJE_UTILIDADES FROM TABLA_ITEMS_VENTA_PRECIOS WHERE TABLA_ITEMS_VENTA_PRECIOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO_LISTA_PRECIOS = TABLA_LISTAS_PRECIOS.CODIGO AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO = @CODIGO) AS PORCENTAJE_UTILIDADES, " &
                    " (SELECT PORCENTAJE_DIFERENCIAL FROM TABLA_ITEMS_VENTA_PRECIOS WHERE TABLA_ITEMS_VENTA_PRECIOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO_LISTA_PRECIOS = TABLA_LISTAS_PRECIOS.CODIGO AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO = @CODIGO) AS PORCENTAJE_DIFERENCIAL," &
                    " (SELECT CANTIDAD FROM TABLA_ITEMS_VENTA_PRECIOS WHERE TABLA_ITEMS_VENTA_PRECIOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO_LISTA_PRECIOS = TABLA_LISTAS_PRECIOS.CODIGO AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO = @CODIGO) AS CANTIDAD " &
                    " FROM TABLA_LISTAS_PRECIOS " &
                    " WHERE TABLA_LISTAS_PRECIOS.REGISTRO_CUIT = " & REGISTRO_CUIT
                Using oDataAdapter As New SqlClient.SqlDataAdapter(sSQLPrecio, oConexionSQLSERVER)
                    ' txtCodigo.Text was filled from the loaded record above, so it holds the same
                    ' code as PARAMETRO_CODIGO.
                    oDataAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
                    Dim dtValores_precio As New DataTable
                    oDataAdapter.Fill(dtValores_precio)
                    For Each drValores_precio As DataRow In dtValores_precio.Rows
                        Dim oRow As DataSetArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOSRow
                        oRow = Me.dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS.NewTABLA_ITEMS_VENTA_PRECIOSRow
                        oRow.CODIGO = CInt(drValores_precio("codigo"))
                        oRow.DESCRIPCION = drValores_precio("descripcion").ToString
                        ' A missing price is replaced with zero before CDec so the conversion
                        ' below never sees DBNull.
                        If drValores_precio("PRECIO_NETO") Is DBNull.Value Then
                            drValores_precio("PRECIO_NETO") = Format(0, FORMATO_PRECIO)
                        End If
                        Dim dPrecio As Decimal = CDec(drValores_precio("precio_neto"))
                        oRow.PRECIO_NETO = Format(dPrecio, FORMATO_PRECIO)
                        ' The final price starts at zero here and is only computed by
                        ' RecalculaPreciosFinales once every list row has been added.
                        oRow.PRECIO_FINAL = Format(0, FORMATO_PRECIO)
                        If drValores_precio("FECHA") IsNot DBNull.Value Then
                            ' Unlike the costing date, the price date keeps hours and minutes;
                            ' when NULL, FECHA is left unset on the row.
                            oRow.FECHA = Format(drValores_precio("FECHA"), "dd/MM/yyyy HH:mm")
                        End If
                        If drValores_precio("TIPO_ACTUALIZACION_PRECIO") IsNot DBNull.Value Then
                            oRow.TIPO_ACTUALIZACION_PRECIO = CByte(drValores_precio("TIPO_ACTUALIZACION_PRECIO"))
                            oRow.DESCRIPCION_TIPO_ACTUALIZACION_PRECIO = oTIPOS_ACTUALIZACION_PRECIOS_VENTA.SELECT_DESCRIPCION(CType(oRow.TIPO_ACTUALIZACION_PRECIO, TiposActualizacionPrecioVentaENUM))
                        Else
                            ' A list with no stored update type falls back to PrecioEditable, the
                            ' same default used for new items.
                            oRow.TIPO_ACTUALIZACION_PRECIO = TiposActualizacionPrecioVentaENUM.PrecioEditable
                            oRow.DESCRIPCION_TIPO_ACTUALIZACION_PRECIO = oTIPOS_ACTUALIZACION_PRECIOS_VENTA.SELECT_DESCRIPCION(TiposActualizacionPrecioVentaENUM.PrecioEditable)
                        End If
                        If drValores_precio("PORCENTAJE_UTILIDADES") IsNot DBNull.Value Then
                            ' Percentages and quantity use "0.00##": 35 gives 35.00, 12.12345
                            ' gives 12.1235, and NULL gives 0.00.
                            oRow.PORCENTAJE_UTILIDADES = Format(drValores_precio("PORCENTAJE_UTILIDADES"), "0.00##")
                        Else
                            oRow.PORCENTAJE_UTILIDADES = Format(0, "0.00##")
                        End If
                        If drValores_precio("PORCENTAJE_DIFERENCIAL") IsNot DBNull.Value Then
                            oRow.PORCENTAJE_DIFERENCIAL = Format(drValores_precio("PORCENTAJE_DIFERENCIAL"), "0.00##")
                        Else
                            oRow.PORCENTAJE_DIFERENCIAL = Format(0, "0.00##")
                        End If
                        If drValores_precio("CANTIDAD") IsNot DBNull.Value Then
                            oRow.CANTIDAD = Format(drValores_precio("CANTIDAD"), "0.00##")
                        Else
                            oRow.CANTIDAD = Format(0, "0.00##")
                        End If

                        dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS.AddTABLA_ITEMS_VENTA_PRECIOSRow(oRow)
                    Next


                    ' Called after the loop so it sees all price rows with their net prices and
                    ' percentages already in place.
                    RecalculaPreciosFinales()
                    Dim oBindingSource As New BindingSource
                    oBindingSource.DataSource = dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS
                    ' The grid shows rows sorted by price-list code, whatever order the query
                    ' returned them in.
                    oBindingSource.Sort = "CODIGO"
                    ' With column generation off, the grid keeps the columns defined for it and
                    ' maps them to the table by their data property names.
                    dgPrecios.AutoGenerateColumns = False
                    dgPrecios.DataSource = oBindingSource
                End Using
            End Using
        Else
            ' A code is proposed only when the CUIT is set for automatic item codes; otherwise the
            ' user types it.
            If oTABLA_CUITS.SELECT_CODIGO_ITEM_AUTOMATICO(REGISTRO_CUIT) = True Then
                ' Str puts a leading space before positive numbers, which Trim removes: if the
                ' highest numeric code is 41, Str(42) gives " 42" and the box gets "42".
                txtCodigo.Text = Str(oTABLA_ITEMS_VENTA.CALCULA_ULTIMO_CODIGO_NUMERICO() + 1L).Trim
            End If
            Using oConexionSQLSERVER As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                oConexionSQLSERVER.Open()
                Dim sSQL As String = "SELECT TABLA_LISTAS_PRECIOS.CODIGO, TABLA_LISTAS_PRECIOS.DESCRIPCION FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = " & REGISTRO_CUIT
                Using oDataAdapter As New SqlClient.SqlDataAdapter(sSQL, oConexionSQLSERVER)
                    ' Fill copies only CODIGO and DESCRIPCION into the typed table, matching
                    ' columns by name; the other columns of each new row are set in the loop
                    ' below.
                    oDataAdapter.Fill(dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS)
                    For Each oRow As DataSetArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOSRow In dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS
                        ' Every list starts as an editable price with zero percentages, prices and
                        ' quantity, ready for the user to fill in.
                        oRow.TIPO_ACTUALIZACION_PRECIO = TiposActualizacionPrecioVentaENUM.PrecioEditable
                        oRow.DESCRIPCION_TIPO_ACTUALIZACION_PRECIO = oTIPOS_ACTUALIZACION_PRECIOS_VENTA.SELECT_DESCRIPCION(TiposActualizacionPrecioVentaENUM.PrecioEditable)
                        oRow.PORCENTAJE_UTILIDADES = Format(0, "###,###,##0.00")
                        oRow.PORCENTAJE_DIFERENCIAL = Format(0, "###,###,##0.00")
                        oRow.PRECIO_FINAL = Format(0, "###,###,##0.00")
                        oRow.PRECIO_NETO = Format(0, "###,###,##0.00")
                        oRow.CANTIDAD = Format(0, "###,###,##0.00")
                    Next
                    Dim oBindingSource As New BindingSource
                    oBindingSource.DataSource = dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS
                    oBindingSource.Sort = "CODIGO"
                    dgPrecios.AutoGenerateColumns = False
                    dgPrecios.DataSource = oBindingSource
                End Using
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Form-level shortcuts: F12 saves and Escape cancels.
    ''' </summary>
    Private Sub frmArchivos_items_ventaI2_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 is ignored while the save button is disabled, so the shortcut can never save when
        ' the button could not.
        If e.KeyCode = Keys.F12 AndAlso cmdGrabar.Enabled Then
            cmdGrabar_Click(sender, e)
            Exit Sub
        End If

        If e.KeyCode = Keys.Escape Then
            ' While the current price-grid row has uncommitted edits, Escape does nothing here and
            ' the form stays open.
            If dgPrecios.IsCurrentRowDirty = True Then
                Exit Sub
            End If
            cmdCancelar_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Opens the unit-of-measure search dialog and, unless it was cancelled, writes the chosen type
    ''' and its description into the form.
    ''' </summary>
    Private Sub cmdBuscarUM_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscarUM.Click
        Dim f As frmBuscar_tipo_unidad_medida
        ' The dialog comes from My.Forms and is disposed after its cancelado and tipo results have
        ' been read.
        f = My.Forms.frmBuscar_tipo_unidad_medida
        f.ShowDialog()
        If f.cancelado = False Then
            txtTipo_unidad_medida.Text = f.tipo.ToString
            txtUnidad_medida.Text = oTIPOS_UNIDAD_MEDIDA.SELECT_DESCRIPCION(f.tipo)
            txtTipo_unidad_medida.Focus()
            ' The TAB moves focus past the type box, which raises its LostFocus handler; since
            ' txtUnidad_medida was just filled, that handler leaves it unchanged.
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        f.Dispose()
        f = Nothing
    End Sub

    Private Sub txtCodigo_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtCodigo.GotFocus
        ' Selecting all text on focus lets a typed code replace the proposed or previous one.
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        ' Keystrokes in the code box are filtered by KeyPressed with KeyPressedENUM.NumericoPuro.
        KeyPressed(e, KeyPressedENUM.NumericoPuro)
    End Sub

    Private Sub txtTipo_um_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtTipo_unidad_medida.KeyDown
        ' F3 in the unit-type box opens the same search as the search button.
        If e.KeyCode = Keys.F3 Then
            cmdBuscarUM_Click(sender, e)
        End If
    End Sub

    Private Sub txtTipo_um_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_unidad_medida.KeyPress
        ' The unit type uses the same KeyPressedENUM.NumericoPuro filter as the item code.
        KeyPressed(e, KeyPressedENUM.NumericoPuro)
    End Sub

    Private Sub txtDescripcion_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDescripcion.KeyDown
        ' Enter is flagged as handled in the description box; the ticket description box below
        ' does the same.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtDescripcion_tique_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDescripcion_tique.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub


    Private Sub txtDescripcion_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.TodosCaracteres)
    End Sub

    Private Sub txtDescripcion_tique_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion_tique.KeyPress
        KeyPressed(e, KeyPressedENUM.TodosCaracteres)
    End Sub



    ''' <summary>
    ''' Trims the description and, only when the ticket description is blank, copies its first 20
    ''' characters there; a ticket text the user already typed is never overwritten.
    ''' </summary>
    Private Sub txtDescripcion_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtDescripcion.LostFocus
        txtDescripcion.Text = txtDescripcion.Text.Trim
        If txtDescripcion_tique.Text.Trim.Length = 0 Then
            ' Strings.Left returns the whole text when it is shorter than 20: "MERMELADA DE
            ' DURAZNO LIGHT" gives "MERMELADA DE DURAZNO", while "AZUCAR" stays "AZUCAR".
            txtDescripcion_tique.Text = Strings.Left(txtDescripcion.Text, 20)
        End If
    End Sub

    Private Sub txtDescripcion_tique_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtDescripcion_tique.LostFocus
        ' Trimming on exit keeps leading and trailing spaces out of the ticket text.
        txtDescripcion_tique.Text = txtDescripcion_tique.Text.Trim
    End Sub

    ''' <summary>
    ''' When focus leaves the unit-type box, fills the unit description from the typed number, but
    ''' only when that description is still empty.
    ''' </summary>
    Private Sub txtTipo_unidad_medida_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtTipo_unidad_medida.LostFocus
        Dim iTipo_unidad_medida As Short
        ' Empty or non-numeric text, or a number outside the Short range, fails TryParse and
        ' leaves the description as it is.
        If Int16.TryParse(txtTipo_unidad_medida.Text, iTipo_unidad_medida) = True Then
            ' A description loaded from the record or set by the search dialog is kept; typing a
            ' new type over an old one does not refresh it.
            If txtUnidad_medida.Text = "" Then
                txtUnidad_medida.Text = oTIPOS_UNIDAD_MEDIDA.SELECT_DESCRIPCION(iTipo_unidad_medida)
            End If
        End If

    End Sub

End Class
