' Event handlers for the cost, stock and bundle parts of the sale-item edit form: lookups that
' fill description boxes from typed codes, per-field input filters, and dialogs that edit cost,
' bundle components and price scales. Most edits go into the form's typed dataset
' `dstArchivos_items_venta` rather than straight to the database. Its price and bundle tables are
' shared by the bulk price recalculation and the bundle add, modify and remove buttons. Several
' handlers chain through focus: a search button fills a code, then tabs away so the code box's
' LostFocus lookup runs again. The check boxes enforce an order: the item must be marked for sale
' before it can be a bundle.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmArchivos_items_venta_grabar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cost editing needs an IVA rate first, so with none selected it switches to the first tab and
    ''' focuses that combo. Otherwise it round-trips four values through the default instance of the
    ''' cost dialog and copies them back only when the dialog was not cancelled.
    ''' </summary>
    Private Sub cmdModificar_precio_costo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModificar_precio_costo.Click
        If txtTipo_porcentaje_iva.SelectedValue Is DBNull.Value Then
            TabControl1.SelectedIndex = 0
            oMessageBox.MostrarError("Seleccione la alícuota IVA.", "Establecer precio de costo en Items de venta.", "", Nothing)
            txtTipo_porcentaje_iva.Focus()
            Exit Sub
        End If
        Dim oFrmArchivos_items_venta_grabar_precio_costo As frmArchivos_items_venta_grabar_precio_costo = frmArchivos_items_venta_grabar_precio_costo
        With oFrmArchivos_items_venta_grabar_precio_costo
            .txtPrecio_compra.Text = txtPrecio_compra.Text
            .txtPorcentaje_costo.Text = txtPorcentaje_costo.Text
            .txtPrecio_costo.Text = txtPrecio_costo.Text
            ' An empty purchase date is sent as the mask placeholder `  /  /`, and the same
            ' placeholder coming back is turned into an empty string, so "no date" maps both ways.
            If txtFecha_precio_compra.Text <> "" Then
                .txtFecha_costo.Text = txtFecha_precio_compra.Text
            Else
                .txtFecha_costo.Text = "  /  /"
            End If
            .ShowDialog()
            If Not .CANCELADO Then
                txtPrecio_compra.Text = .txtPrecio_compra.Text
                txtPorcentaje_costo.Text = .txtPorcentaje_costo.Text
                txtPrecio_costo.Text = .txtPrecio_costo.Text
                If Not .txtFecha_costo.Text = "  /  /" Then txtFecha_precio_compra.Text = .txtFecha_costo.Text Else txtFecha_precio_compra.Text = ""
            End If
            .Dispose()
        End With
    End Sub
    Private Sub txtDescripcion_complementaria_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion_complementaria.KeyPress
        KeyPressed(e, 3) 'textbox
    End Sub
    ''' <summary>
    ''' The search result goes into the code box only when the account exists. A blank result or an
    ''' unknown code just clears the description and leaves the typed code as it was.
    ''' </summary>
    Private Sub cmdBuscarCuentaCostos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarCuentaCostos.Click
        Dim strBuscar As String = oBuscar_cuenta_costo.Buscar
        If strBuscar = "" Then
            txtDescripcion_cuenta_costos.Text = ""
        Else
            If Not oTABLA_CUENTAS_COSTOS.EXISTE(strBuscar) Then
                txtDescripcion_cuenta_costos.Text = ""
                Return
            End If
            txtCodigo_cuenta_costos.Text = strBuscar
            Dim IndiceCuenta As Integer = oTABLA_CUENTAS_COSTOS.get_REGISTRO(txtCodigo_cuenta_costos.Text)
            txtDescripcion_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(IndiceCuenta)
            ' Focusing the code box and sending TAB moves focus on, which fires
            ' `txtCodigo_cuenta_costos_LostFocus` and repeats the lookup on the final text.
            txtCodigo_cuenta_costos.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub txtCodigo_cuenta_costos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_cuenta_costos.GotFocus
        txtCodigo_cuenta_costos.SelectAll()
    End Sub
    Private Sub txtCodigo_cuenta_costos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_cuenta_costos.KeyPress
        KeyPressed(e, 2) 'numerico entero
    End Sub
    ''' <summary>
    ''' Trims first so a code typed with surrounding spaces still matches. A code that does not
    ''' exist clears the description but stays in the box.
    ''' </summary>
    Private Sub txtCodigo_cuenta_costos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_cuenta_costos.LostFocus
        txtCodigo_cuenta_costos.Text = txtCodigo_cuenta_costos.Text.Trim
        If Not oTABLA_CUENTAS_COSTOS.EXISTE(txtCodigo_cuenta_costos.Text) Then
            txtDescripcion_cuenta_costos.Text = ""
            Exit Sub
        End If
        Dim IndiceCuenta As Integer = oTABLA_CUENTAS_COSTOS.get_REGISTRO(txtCodigo_cuenta_costos.Text)
        txtDescripcion_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(IndiceCuenta)
    End Sub
    Private Sub txtUnidad_medida_compra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUnidad_medida_compra.KeyPress
        KeyPressed(e, 3) 'textbox
    End Sub
    Private Sub txtCoeficiente_unidad_medida_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCoeficiente_unidad_medida.GotFocus
        txtCoeficiente_unidad_medida.SelectAll()
    End Sub
    Private Sub txtCoeficiente_unidad_medida_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCoeficiente_unidad_medida.KeyPress
        KeyPressed(e, 1) 'numerico real
    End Sub
    Private Sub cmdBuscarDepartamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarDepartamento.Click
        ' `Buscar` returns a Short, and comparing a Short with Nothing compares with zero, so code
        ' 0 is treated as no selection and leaves the description blank.
        Dim strCodigo As Short = oBuscar_tabla_departamentos.Buscar()
        txtDescripcion_departamento.Text = ""
        If Not (strCodigo = Nothing) Then
            txtCodigo_departamento.Text = strCodigo.ToString
            txtDescripcion_departamento.Text = oTABLA_DEPARTAMENTOS_ITEMS.SELECT_DESCRIPCION(strCodigo)
            txtCodigo_departamento.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub txtCodigo_departamento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_departamento.GotFocus
        txtCodigo_departamento.SelectAll()
    End Sub
    Private Sub txtCodigo_departamento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_departamento.KeyPress
        KeyPressed(e, 2) 'numerico entero
    End Sub
    Private Sub txtTipo_codigo_barra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_codigo_barra.KeyPress
        KeyPressed(e, 0)
    End Sub
    ''' <summary>
    ''' Changing the bar-code type reuses the bar-code box's LostFocus handler, so the current code
    ''' is processed again under the new type.
    ''' </summary>
    Private Sub txtTipo_codigo_barra_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTipo_codigo_barra.SelectedIndexChanged
        txtCodigo_barras_LostFocus(sender, e)
    End Sub
    Private Sub txtCodigo_departamento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_departamento.LostFocus
        Dim deptoID As Short
        ' TryParse into a Short rejects blank, non-numeric and out-of-range text (for example
        ' 40000), and then only the description is cleared.
        If Not Short.TryParse(txtCodigo_departamento.Text, deptoID) Then
            txtDescripcion_departamento.Text = ""
            Exit Sub
        End If
        txtDescripcion_departamento.Text = oTABLA_DEPARTAMENTOS_ITEMS.SELECT_DESCRIPCION(deptoID)
    End Sub

    Private Sub txtCoeficiente_unidad_medida_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCoeficiente_unidad_medida.LostFocus
        Dim coeficiente As Decimal
        ' A parsable coefficient is reformatted with grouping and two decimals, e.g. 1234.5
        ' becomes 1,234.50 under a culture using comma grouping. Unparsable text is left as typed.
        If Decimal.TryParse(txtCoeficiente_unidad_medida.Text, coeficiente) Then
            txtCoeficiente_unidad_medida.Text = Format(coeficiente, "###,###,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' Recalculates this item's final and net price in every price list of the current CUIT,
    ''' working on the in-memory price rows. It asks for confirmation first (default button No) and
    ''' needs a numeric cost price.
    ''' </summary>
    Private Sub ActualizacionDesantendidaToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualizacionDesantendidaToolStripButton1.Click
        If MessageBox.Show("Este procedimiento recalcula los precios del Item en cada lista basado en el precio de costo, el márgen y diferenciales establecidos." & vbNewLine & vbNewLine & "Desea continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then Exit Sub
        Dim costo As Decimal
        If Not Decimal.TryParse(txtPrecio_costo.Text, costo) Then
            oMessageBox.MostrarError("Esta acción requiere establecer el precio de costo.", "ARCHIVOS > ITEMS > Actualizar lista de precios.", "", Nothing)
            Exit Sub
        End If
        Using dataAdapterListasPrecios As New SqlDataAdapter("SELECT * FROM TABLA_LISTAS_PRECIOS" &
                                                             " WHERE REGISTRO_CUIT = @REGISTRO_CUIT", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dataAdapterListasPrecios.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            Dim dataTableListasPrecios As New DataTable
            Dim margen As Single
            Dim diferencial As Single
            dataAdapterListasPrecios.Fill(dataTableListasPrecios)
            For Each rowListasPrecio As DataRow In dataTableListasPrecios.Rows
                ' Expects the item's price table to hold a row whose CODIGO matches each list read
                ' from TABLA_LISTAS_PRECIOS.
                Dim listaPrecios As DataSetArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOSRow = dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS.FindByCODIGO(rowListasPrecio("codigo"))
                ' The margin and differential are chosen in priority order. The item's own
                ' per-list percentages come first, then the list's defaults. When neither is
                ' available, Single.MinValue is used as the marker for no margin.
                If Not listaPrecios.PORCENTAJE_UTILIDADES Is String.Empty Then
                    margen = Single.Parse(listaPrecios.PORCENTAJE_UTILIDADES)
                    diferencial = Single.Parse(listaPrecios.PORCENTAJE_DIFERENCIAL)
                ElseIf Not rowListasPrecio("PORCENTAJE_MARGEN") Is DBNull.Value Then
                    margen = rowListasPrecio("PORCENTAJE_MARGEN")
                    diferencial = rowListasPrecio("PORCENTAJE_DIFERENCIAL")
                Else
                    margen = Single.MinValue
                    diferencial = Single.MinValue
                End If

                If margen <> Single.MinValue Then
                    ' Margin and differential compound. For cost 100, margin 30 and differential
                    ' 10: 100 × 1.30 × 1.10 = 143, which is then rounded to the global price
                    ' decimals.
                    Dim precioVenta As Decimal = Redondeo(costo * (1 + CDec(margen) / 100) * (1 + CDec(diferencial) / 100), mVariablesGlobales.DECIMALES_PRECIO) 'No se manejan diferenciales en porcentaje fijo
                    ' These values are re-read on every pass of the loop. Decimal.Parse throws if
                    ' any tax box is empty or not numeric, which stops the loop partway through.
                    Dim porcentajeIva As Decimal = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(txtTipo_porcentaje_iva.SelectedValue)
                    Dim porcentajeImpuestoInterno As Decimal = Decimal.Parse(txtPorcentaje_impuesto_interno.Text)
                    Dim valorImpuestoInterno As Decimal = Decimal.Parse(txtImpuesto_interno_fijo.Text)
                    Dim valorImpuestoCLYGN As Decimal = Decimal.Parse(txtImpuesto_clygn.Text)
                    Dim valorImpuestoTH As Decimal = Decimal.Parse(txtImpuesto_th.Text)
                    ' The final price is rounded to the CUIT's own decimals for unattended price
                    ' updates and stored as formatted text.
                    listaPrecios.PRECIO_FINAL = Format(Redondeo(mDB.CALCULA_PRECIO_FINAL(precioVenta, porcentajeIva, porcentajeImpuestoInterno, valorImpuestoInterno, valorImpuestoCLYGN, valorImpuestoTH), oTABLA_CUITS.SELECT_DECIMALES_PRECIO_VENTA_DESATENDIDO(mDB.REGISTRO_CUIT)), mVariablesGlobales.FORMATO_PRECIO)
                    ' The net price is derived back from the already rounded final price, so net
                    ' and final stay consistent with the figure that will be displayed.
                    listaPrecios.PRECIO_NETO = Format(mDB.CALCULA_PRECIO_NETO(Decimal.Parse(listaPrecios.PRECIO_FINAL), porcentajeIva, porcentajeImpuestoInterno, valorImpuestoInterno, valorImpuestoCLYGN, valorImpuestoTH), mVariablesGlobales.FORMATO_PRECIO)
                Else
                    ' A list with no margin from either source is skipped with a notice, and the
                    ' loop continues with the remaining lists.
                    MessageBox.Show("No fue posible actualizar el precio en la lista " & rowListasPrecio("descripcion").ToString & vbNewLine & vbNewLine &
                                    "La lista requeire un margen porcentual de utilidades.",
                                    "ATENCION",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                End If
            Next
        End Using
    End Sub

    Private Sub txtTipo_credito_fiscal_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_credito_fiscal_iva.KeyPress
        KeyPressed(e, 0)
    End Sub

    Private Sub txtTipo_liquidacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_liquidacion.KeyPress
        KeyPressed(e, 0)
    End Sub

    Private Sub chkItem_venta_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkItem_venta.CheckedChanged
        ' The price-list panel is usable only for sale items. The red notice panel is shown
        ' exactly when the panel is disabled.
        If chkItem_venta.Checked Then
            PanelListaPrecios.Enabled = True
            pnlMensajeRojoListaPrecios.Visible = False
        Else
            PanelListaPrecios.Enabled = False
            pnlMensajeRojoListaPrecios.Visible = True
        End If
    End Sub

    Private Sub txtTipo_actualizacion_precio_compra_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTipo_actualizacion_precio_compra.SelectedIndexChanged
        ' With no update type selected the comments box is cleared; otherwise it shows the
        ' comments stored for the selected type.
        If txtTipo_actualizacion_precio_compra.SelectedValue Is Nothing Then
            txtComentarios_tipo_actualizacion.Text = ""
        Else
            txtComentarios_tipo_actualizacion.Text = oTIPOS_ACTUALIZACION_PRECIOS_COMPRA.SELECT_COMENTARIOS(txtTipo_actualizacion_precio_compra.SelectedValue)
        End If
    End Sub


    Private Sub txtTiempo_resposicion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTiempo_resposicion.GotFocus
        txtTiempo_resposicion.SelectAll()
    End Sub
    Private Sub txtTiempo_resposicion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTiempo_resposicion.KeyPress
        KeyPressed(e, 1) 'numerico real
    End Sub

    Private Sub txtLote_pedido_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLote_pedido.GotFocus
        txtLote_pedido.SelectAll()
    End Sub

    Private Sub txtLote_pedido_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLote_pedido.KeyPress
        KeyPressed(e, 1) 'numerico real
    End Sub

    ''' <summary>
    ''' Keeps the lot-order unit label equal to the purchase unit as it is typed.
    ''' </summary>
    Private Sub txtUnidad_medida_compra_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnidad_medida_compra.TextChanged
        txtUnidad_medida_lote_pedido.Text = txtUnidad_medida_compra.Text
    End Sub


    ''' <summary>
    ''' Adding a component requires the bundle flag. The dialog receives the bundle table, and on
    ''' accept a new row is built from its text boxes. Decimal.Parse on quantity and price
    ''' percentage throws if either text is not numeric.
    ''' </summary>
    Private Sub NuevoBultosToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoBultosToolStripButton3.Click
        If Not chkBulto.Checked Then
            oMessageBox.MostrarError("El producto no es de tipo Bulto. Si desea especificar venta por bulto antes debe cambiar en la solapa general.", "ARCHIVOS > ITEMS DE VENTA > Nuevo item de bulto", "", Nothing)
            Exit Sub
        End If

        Dim oArchBulto As frmArchivos_items_venta_grabar_bulto = frmArchivos_items_venta_grabar_bulto
        oArchBulto.PARAMETRO_TABLA_ITEMS_VENTA_BULTO = dstArchivos_items_venta.TABLA_ITEMS_VENTA_BULTOS
        oArchBulto.ShowDialog()
        If Not oArchBulto.CANCELADO Then
            Dim ROWBulto As DataSetArchivos_items_venta.TABLA_ITEMS_VENTA_BULTOSRow = dstArchivos_items_venta.TABLA_ITEMS_VENTA_BULTOS.NewTABLA_ITEMS_VENTA_BULTOSRow
            ROWBulto.CODIGO = oArchBulto.txtCodigo.Text
            ROWBulto.DESCRIPCION = oArchBulto.txtDescripcion.Text
            ROWBulto.UNIDAD_MEDIDA = oArchBulto.txtUnidad_medida.Text
            ROWBulto.CANTIDAD = Decimal.Parse(oArchBulto.txtCantidad.Text)
            ROWBulto.PORCENTAJE_PRECIO = Decimal.Parse(oArchBulto.txtPorcentaje_precio.Text)
            dstArchivos_items_venta.TABLA_ITEMS_VENTA_BULTOS.AddTABLA_ITEMS_VENTA_BULTOSRow(ROWBulto)
        End If
        oArchBulto.Dispose()
        oArchBulto = Nothing
    End Sub


    Private Sub chkBulto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBulto.CheckedChanged
        ' A bundle must first be a sale item. Setting Checked back to False re-enters this
        ' handler, and if bundle rows already exist that re-entry reaches the second branch.
        If chkBulto.Checked And Not chkItem_venta.Checked Then
            chkBulto.Checked = False
            oMessageBox.MostrarError("El producto no está establecido como Item de venta.", "ARCHIVOS > ITEMS DE VENTA > Establecer como venta por bulto.", "Establezca el item como Item de venta antes de indicar la característica Bulto.", Nothing)
        ElseIf Not chkBulto.Checked And dstArchivos_items_venta.TABLA_ITEMS_VENTA_BULTOS.Count > 0 Then
            If MessageBox.Show("Hay productos en el bulto que se perderán al grabar como Item común." & vbNewLine & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                chkBulto.Checked = True
            End If
        End If
    End Sub

    Private Sub ModificaBultoToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificaBultoToolStripButton2.Click
        If dgBulto.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Not chkBulto.Checked Then
            oMessageBox.MostrarError("El producto no es de tipo Bulto. Si desea especificar venta por bulto antes debe cambiar en la solapa general.", "ARCHIVOS > ITEMS DE VENTA > Nuevo item de bulto", "", Nothing)
            Exit Sub
        End If

        ' The first grid cell holds the component code used as the table key, and the dialog's
        ' code box is disabled so that key cannot change during the edit.
        Dim CODIGO_ITEM_BULTO As String = dgBulto.CurrentRow.Cells(0).Value.ToString
        Dim ROWBulto As DataSetArchivos_items_venta.TABLA_ITEMS_VENTA_BULTOSRow = dstArchivos_items_venta.TABLA_ITEMS_VENTA_BULTOS.FindByCODIGO(CODIGO_ITEM_BULTO)
        Dim oArchBulto As frmArchivos_items_venta_grabar_bulto = frmArchivos_items_venta_grabar_bulto
        With oArchBulto
            .txtCodigo.Text = ROWBulto.CODIGO
            .txtDescripcion.Text = ROWBulto.DESCRIPCION
            .txtUnidad_medida.Text = ROWBulto.UNIDAD_MEDIDA
            ' Quantity shows at least two and up to eight decimals, e.g. 1.5 as 1.50 and 0.125 as
            ' 0.125.
            .txtCantidad.Text = Format(ROWBulto.CANTIDAD, "0.00######")
            .txtPorcentaje_precio.Text = Format(ROWBulto.PORCENTAJE_PRECIO, "0.00")
            .txtCodigo.Enabled = False
            .ShowDialog()
            If Not .CANCELADO Then
                ' The edit is applied by removing the grid's current row and adding a new row with
                ' the same code, instead of updating the found row in place.
                dgBulto.Rows.Remove(dgBulto.CurrentRow)
                ROWBulto = dstArchivos_items_venta.TABLA_ITEMS_VENTA_BULTOS.NewTABLA_ITEMS_VENTA_BULTOSRow
                ROWBulto.CODIGO = .txtCodigo.Text
                ROWBulto.DESCRIPCION = .txtDescripcion.Text
                ROWBulto.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                ROWBulto.CANTIDAD = Decimal.Parse(.txtCantidad.Text)
                ROWBulto.PORCENTAJE_PRECIO = Decimal.Parse(.txtPorcentaje_precio.Text)
                dstArchivos_items_venta.TABLA_ITEMS_VENTA_BULTOS.AddTABLA_ITEMS_VENTA_BULTOSRow(ROWBulto)
                ' After the remove and add, the binding source is repositioned to the edited code
                ' so the same component stays selected.
                bsDATAGRID_ITEMS_VENTA_BULTOS.Position = bsDATAGRID_ITEMS_VENTA_BULTOS.Find("CODIGO", CODIGO_ITEM_BULTO)
            End If
            .Dispose()
        End With
    End Sub

    Private Sub QuitarBultoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarBultosToolStripButton1.Click
        If dgBulto.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim id_del_bulto = dgBulto.CurrentRow.Cells(0).Value.ToString
        ' Removing the grid row deletes its bound data row, and AcceptChanges on the whole table
        ' then commits that deletion together with every other pending change in the bundle table.
        dgBulto.Rows.Remove(dgBulto.CurrentRow)
        dstArchivos_items_venta.TABLA_ITEMS_VENTA_BULTOS.AcceptChanges()
    End Sub

    Private Sub chkStock_por_lote_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStock_por_lote.CheckedChanged
        ' The lot-number format can be edited only while stock is tracked by lot.
        If chkStock_por_lote.Checked = True Then
            txtFormato_numero_lote.Enabled = True
        Else
            txtFormato_numero_lote.Enabled = False
        End If
    End Sub

    Private Sub txtFormato_numero_lote_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFormato_numero_lote.GotFocus
        txtFormato_numero_lote.SelectAll()
    End Sub

    Private Sub txtFormato_numero_lote_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFormato_numero_lote.KeyPress
        KeyPressed(e, 0)
    End Sub

    Private Sub txtCodigo_cuenta_costos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo_cuenta_costos.KeyDown
        Select Case e.KeyCode
            ' F3 in the cost-account code box opens the same search as the search button.
            Case Keys.F3
                cmdBuscarCuentaCostos_Click(sender, e)
        End Select
    End Sub

    Private Sub txtTipo_porcentaje_iva_cf_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_porcentaje_iva_cf.KeyPress
        KeyPressed(e, 0)
    End Sub

    Private Sub txtTipo_porcentaje_iva_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTipo_porcentaje_iva.SelectedIndexChanged
        ' The IVA rate for sales is copied into the fiscal-credit IVA combo each time it changes.
        txtTipo_porcentaje_iva_cf.SelectedValue = txtTipo_porcentaje_iva.SelectedValue
    End Sub

    Private Sub cmdGenerarCodigoBarras_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerarCodigoBarras.Click
        ' The bar code is generated from the item's code by `GenerarCodigoBarrasPropio` and
        ' replaces any existing bar code.
        txtCodigo_barras.Text = GenerarCodigoBarrasPropio(txtCodigo.Text)
    End Sub

    Private Sub dgPrecios_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgPrecios.CellContentClick

    End Sub

    ''' <summary>
    ''' Price scales apply to one list, so a price-grid row must be selected. Its list code and the
    ''' item code are passed to the default instance of the scales dialog, which is disposed after
    ''' closing.
    ''' </summary>
    Private Sub EscalasToolStripButton1_Click(sender As Object, e As EventArgs) Handles EscalasToolStripButton1.Click
        If dgPrecios.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro.", "ATENCION", "", Nothing)
            Exit Sub
        End If

        Dim codigoListaPrecios As Integer = dgPrecios.CurrentRow.Cells(dgcCodigo.Name).Value

        Dim frm As frmArchivos_items_venta_precios_escalas = frmArchivos_items_venta_precios_escalas
        frm.CODIGO = txtCodigo.Text
        frm.CODIGO_LISTA_PRECIOS = codigoListaPrecios
        frm.ShowDialog()
        frm.Dispose()

    End Sub
End Class
