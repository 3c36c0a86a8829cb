' Validates every field of the item-of-sale edit form and then saves the item, its bundle
' components and its price-list rows inside one SQL Server transaction. Checks run in a fixed
' order, and the first failure switches to the tab holding the field, shows a message, focuses the
' control and leaves without writing. PARAMETRO_CODIGO being empty marks a new item for the
' duplicate checks, while txtCodigo.Enabled chooses between the INSERT and UPDATE calls. Price
' rows and bundle rows are read from dstArchivos_items_venta, which the form's grids share. After
' the commit, LOG_STRING_BUILDER_GT decides between a plain confirmation and a log dialog,
' CANCELADO is set to False and the form is hidden.
Option Explicit On
Option Strict On

Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports GALBERIX.DataSetArchivos_items_venta
Partial Public Class frmArchivos_items_venta_grabar
    Inherits Form

    ''' <summary>
    ''' Runs when the save button is clicked. Nothing is written until every check below has passed,
    ''' so any early Exit Sub leaves the database and the form's data untouched.
    ''' </summary>
    Private Sub cmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrabar.Click

        ' Loop variable for the bundle component rows that are copied into the dataset handed to
        ' the item write.
        Dim fila As DataSetArchivos_items_venta.TABLA_ITEMS_VENTA_BULTOSRow

        ' The item code is required before any other check. The later checks on the code assume
        ' the text is not blank.
        If txtCodigo.Text = "" Then
            TabControl1.SelectedTab = TabPageGeneral
            MessageBox.Show("Código incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If

        ' Typed values parsed from the form. Each one is set by its TryParse, or by an empty-field
        ' marker, before the write calls use it.
        Dim codigo_tipo_unidad_medida As Int16
        Dim codigo_familia As Int32
        Dim codigo_departamento As Int16
        Dim porcentaje_impuesto_interno As Decimal
        Dim impuesto_interno_fijo As Decimal
        Dim impuesto_clygn As Decimal
        Dim impuesto_th As Decimal
        Dim precio_compra As Decimal
        Dim porcentaje_costo As Decimal
        Dim precio_costo As Decimal

        Dim tiempo_reposicion_stock As Decimal
        Dim lote_pedido As Decimal
        Dim coeficiente_unidad_medida As Decimal
        Dim codigo_numerico As Int64
        Dim dataset_tabla_items As DataSetTABLA_ITEMS_VENTA
        Dim fila_items_venta As DataSetTABLA_ITEMS_VENTA.TABLA_ITEMS_VENTA_BULTOSRow
        Dim fila_items_precios As DataSetArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOSRow
        Dim codigo_cuenta_costo As Int32
        Dim fecha_precio_compra As DateTime
        Dim tipo_liquidacion_materia_prima As TiposLiquidacionMateriaPrimaENUM
        Dim tipo_actualizacion_costo As TiposActualizacionPrecioCompraENUM


        ' When the company record enables automatic item codes, the code must fit in an Int32. For
        ' example, "2147483648" fails the parse and is rejected.
        If oTABLA_CUITS.SELECT_CODIGO_ITEM_AUTOMATICO(mDB.REGISTRO_CUIT) Then

            ' A New Int32 is passed as a throwaway output. Only the success of the parse matters
            ' here.
            If Int32.TryParse(txtCodigo.Text, New Int32) = False Then
                oMessageBox.MostrarError("El código ingresado supera exede el máximo admitido.", "ARCHIVOS > VENTAS > ITEMS DE VENTA > Grabar", "", Nothing)
                txtCodigo.Focus()
                Exit Sub
            End If

        End If

        ' The description is required, for new items and for edits alike.
        If txtDescripcion.Text = "" Then
            TabControl1.SelectedTab = TabPageGeneral
            MessageBox.Show("Falta la descripción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDescripcion.Focus()
            Exit Sub
        End If

        ' An empty PARAMETRO_CODIGO means a new item. Only then must the code be absent from the
        ' table, because an edit keeps its own existing code.
        If PARAMETRO_CODIGO = "" Then
            If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
                TabControl1.SelectedTab = TabPageGeneral
                MessageBox.Show("Registro duplicado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCodigo.Focus()
                Exit Sub
            End If
        End If

        ' The unit-of-measure type must parse as an Int16 and must also exist in its table. Both
        ' the format check and the lookup lead back to the same text box.
        If Int16.TryParse(txtTipo_unidad_medida.Text, codigo_tipo_unidad_medida) = False Then
            TabControl1.SelectedTab = TabPageGeneral
            MessageBox.Show("Tipo de unidad de medida incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_unidad_medida.Focus()
            Exit Sub
        End If

        If oTIPOS_UNIDAD_MEDIDA.EXISTE(codigo_tipo_unidad_medida) = False Then
            TabControl1.SelectedTab = TabPageGeneral
            MessageBox.Show("Tipo de unidad de medida inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_unidad_medida.Focus()
            Exit Sub
        End If

        ' The family code must parse as an Integer. Its existence is checked further down, after
        ' the department.
        If Integer.TryParse(txtCodigo_familia.Text, codigo_familia) = False Then
            TabControl1.SelectedTab = TabPageGeneral
            MessageBox.Show("Código de rubro incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_familia.Focus()
            Exit Sub
        End If

        ' The department is optional. Blank text skips the parse, and text that does not parse as
        ' an Int16 is rejected.
        If txtCodigo_departamento.Text <> "" Then
            If Int16.TryParse(txtCodigo_departamento.Text, codigo_departamento) = False Then
                TabControl1.SelectedIndex = 5
                MessageBox.Show("Código de departamento incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCodigo_departamento.Focus()
                Exit Sub
            End If
        Else
            ' Int16.MinValue (-32768) is passed to the write call when the department box is
            ' blank.
            codigo_departamento = Int16.MinValue
        End If

        ' A family code that parses but is not in the families table is rejected.
        If oTABLA_FAMILIAS_ITEMS.EXISTE(codigo_familia) = False Then
            TabControl1.SelectedTab = TabPageGeneral
            MessageBox.Show("Código de rubro inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_familia.Focus()
            Exit Sub
        End If

        ' A combo with no selection returns Nothing from SelectedValue, so the item type and the
        ' VAT rate must both be chosen.
        If txtTipo_item_venta.SelectedValue Is Nothing Then
            TabControl1.SelectedTab = TabPageGeneral
            oMessageBox.MostrarError("Indique el tipo de Item de venta.", "Grabar Item de venta.", "", Nothing)
            txtTipo_item_venta.Focus()
            Exit Sub
        End If

        If txtTipo_porcentaje_iva.SelectedValue Is Nothing Then
            TabControl1.SelectedTab = TabPageGeneral
            MessageBox.Show("Seleccione el pocentaje de IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_porcentaje_iva.Focus()
            Exit Sub
        End If

        ' For companies whose VAT condition is ResponsableInscripto, the VAT rate values 0 and 99
        ' are not accepted. Other VAT conditions allow any selected value.
        If oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT) = TiposCondicionIvaEmpresasENUM.ResponsableInscripto Then
            If CByte(txtTipo_porcentaje_iva.SelectedValue) = 0 Or CByte(txtTipo_porcentaje_iva.SelectedValue) = 99 Then
                TabControl1.SelectedTab = TabPageGeneral
                oMessageBox.MostrarError("Porcentaje IVA incorrecto.", "ARCHIVOS > ITEMS > VENTA > Grabar", "", Nothing)
                txtTipo_porcentaje_iva.Focus()
                Exit Sub
            End If
        End If

        ' An item must be flagged as a sale item, as a raw material, or as both.
        If chkItem_venta.Checked = False And chkItem_materia_prima.Checked = False Then
            TabControl1.SelectedTab = TabPageGeneral
            oMessageBox.MostrarError("Debe indicar la clase de Item como Item de venta o Materia prima.", "ARCHIVOS > ITEMS > Grabar.", "", Nothing)
            Exit Sub
        End If

        ' A sale item must name a family.
        If chkItem_venta.Checked = True AndAlso txtCodigo_familia.Text = "" Then
            TabControl1.SelectedTab = TabPageVentas
            oMessageBox.MostrarError("Todo Item de venta debe referenciar una familia de items.", "ARCHIVOS > ITEMS DE VENTA > Grabar", "", Nothing)
            txtCodigo_familia.Focus()
            Exit Sub
        End If

        ' The four tax values are required numbers. Blank text fails Decimal.TryParse, so none of
        ' these boxes may be left empty.
        If Decimal.TryParse(txtPorcentaje_impuesto_interno.Text, porcentaje_impuesto_interno) = False Then
            TabControl1.SelectedIndex = 1
            oMessageBox.MostrarError("Impuesto interno inválido.", "Grabar item de venta", "", Nothing)
            txtPorcentaje_impuesto_interno.Focus()
            Exit Sub
        End If


        If Decimal.TryParse(txtImpuesto_interno_fijo.Text, impuesto_interno_fijo) = False Then
            TabControl1.SelectedTab = TabPageVentas
            oMessageBox.MostrarError("Impuesto interno inválido.", "Grabar item de venta", "", Nothing)
            txtImpuesto_interno_fijo.Focus()
            Exit Sub
        End If

        If Decimal.TryParse(txtImpuesto_clygn.Text, impuesto_clygn) = False Then
            TabControl1.SelectedTab = TabPageVentas
            oMessageBox.MostrarError("Impuesto interno inválido.", "Grabar item de venta", "", Nothing)
            txtImpuesto_clygn.Focus()
            Exit Sub
        End If

        If Decimal.TryParse(txtImpuesto_th.Text, impuesto_th) = False Then
            TabControl1.SelectedTab = TabPageVentas
            oMessageBox.MostrarError("Impuesto interno inválido.", "Grabar item de venta", "", Nothing)
            txtImpuesto_th.Focus()
            Exit Sub
        End If

        ' The purchase price is optional. Blank text skips the parse.
        If txtPrecio_compra.Text <> "" Then
            If Decimal.TryParse(txtPrecio_compra.Text, precio_compra) = False Then
                TabControl1.SelectedTab = TabPageCompra
                oMessageBox.MostrarError("Precio de compra inválido.", "ARCHIVOS > ITEMS DE VENTA > Grabar", "", Nothing)
                txtPrecio_compra.Focus()
                Exit Sub
            End If
        Else
            ' Decimal.MinValue is sent to the write call when no purchase price is entered.
            precio_compra = Decimal.MinValue
        End If

        ' The cost percentage over the purchase price is required and must be numeric.
        If Decimal.TryParse(txtPorcentaje_costo.Text, porcentaje_costo) = False Then
            TabControl1.SelectedTab = TabPageVentas
            oMessageBox.MostrarError("Porcentaje de costo s/precio de compra inválido.", "ARCHIVOS > ITEMS DE VENTA > Grabar", "", Nothing)
            txtPorcentaje_costo.Focus()
            Exit Sub
        End If

        ' Once a barcode is typed, its type may not remain "no barcode".
        If txtCodigo_barras.Text.Length <> 0 Then
            If CByte(txtTipo_codigo_barra.SelectedValue) = TiposCodigoBarraENUM.sin_codigo_barra Then
                oMessageBox.MostrarError("Tipo de código de barra inválido.", "ARCHIVOS > ITEMS DE VENTA > Grabar", "", Nothing)
                txtTipo_codigo_barra.Focus()
                Exit Sub
            End If
        End If

        ' Holds the code of any item already using the same barcode and barcode type. An empty
        ' result means the barcode is free.
        Dim codigo_pesables As String

        If txtCodigo_barras.Text <> "" Then

            ' Barcodes for weighable items have two extra rules: a length cap read from the
            ' company record, and a numeric format.
            If CByte(txtTipo_codigo_barra.SelectedValue) = TiposCodigoBarraENUM.pesable Then

                ' For example, with a cap of 5, "123456" is rejected and "12345" passes.
                If txtCodigo_barras.Text.Length > oTABLA_CUITS.SELECT_LONGITUD_CODIGO_PESABLES(mDB.REGISTRO_CUIT) Then
                    TabControl1.SelectedTab = TabPageGeneral
                    oMessageBox.MostrarError("La longitud del PLU está parametrizada para no exceder de " + oTABLA_CUITS.SELECT_LONGITUD_CODIGO_PESABLES(mDB.REGISTRO_CUIT).ToString + " posiciones.", "ARCHIVOS > ITEMS DE VENTA > Grabar", "", Nothing)
                    txtCodigo_barras.Focus()
                    Exit Sub
                End If

                ' Weighable codes must parse as an Int32, so letters are rejected and so is any
                ' value above 2147483647.
                If Integer.TryParse(txtCodigo_barras.Text, New Int32) = False Then
                    TabControl1.SelectedTab = TabPageGeneral
                    oMessageBox.MostrarError("El código de barras de items pesables debe ser convertible a numérico.", "ARCHIVOS > ITEMS DE VENTA > Grabar", "Ingrese dígitos numéricos.", Nothing)
                    txtCodigo_barras.Focus()
                    Exit Sub
                End If

            End If

            ' A barcode of any other type may not begin with the prefix reserved for weighable
            ' codes. The test applies only when the barcode is longer than the prefix. With prefix
            ' "20", "2012345" is rejected, while "20" alone passes.
            If CByte(txtTipo_codigo_barra.SelectedValue) <> TiposCodigoBarraENUM.pesable Then
                If txtCodigo_barras.Text.Length > oTABLA_CUITS.SELECT_PREFIJO_CODIGO_PESABLES(mDB.REGISTRO_CUIT).Length Then
                    If txtCodigo_barras.Text.Substring(0, oTABLA_CUITS.SELECT_PREFIJO_CODIGO_PESABLES(mDB.REGISTRO_CUIT).Length) = oTABLA_CUITS.SELECT_PREFIJO_CODIGO_PESABLES(mDB.REGISTRO_CUIT) Then
                        TabControl1.SelectedTab = TabPageGeneral
                        oMessageBox.MostrarError("El código de barras que inicia en " + oTABLA_CUITS.SELECT_PREFIJO_CODIGO_PESABLES(mDB.REGISTRO_CUIT) + " está reservado para códigos pesables.", "ARCHIVOS > ITEMS DE VENTA > Grabar", "Cambie el código de barras.", Nothing)
                        txtCodigo_barras.Focus()
                        Exit Sub
                    End If
                End If
            End If

            ' Looks up the owner of the barcode by barcode type and text.
            codigo_pesables = oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(CType(CByte(txtTipo_codigo_barra.SelectedValue), TiposCodigoBarraENUM), txtCodigo_barras.Text)

            ' For a new item, any existing owner is a duplicate. For an edit, the barcode may stay
            ' only if its owner is the item being edited.
            If codigo_pesables <> "" Then
                If PARAMETRO_CODIGO = "" Then
                    TabControl1.SelectedTab = TabPageGeneral
                    oMessageBox.MostrarError("Código de barras duplicado en alta de Item de venta.", "ARCHIVOS > ITEMS DE VENTA > Grabar", "", Nothing)
                    txtCodigo_barras.Focus()
                    Exit Sub
                Else
                    If txtCodigo.Text <> codigo_pesables Then
                        TabControl1.SelectedTab = TabPageGeneral
                        oMessageBox.MostrarError("Código de barras duplicado en modificación de Item de venta.", "ARCHIVOS > ITEMS DE VENTA > Grabar", "", Nothing)
                        txtCodigo_barras.Focus()
                        Exit Sub
                    End If
                End If
            End If

        End If

        ' The cost price is required and must be numeric.
        If Decimal.TryParse(txtPrecio_costo.Text, precio_costo) = False Then
            TabControl1.SelectedTab = TabPageCostos
            oMessageBox.MostrarError("Precio de costo inválido.", "ARCHIVOS > ITEMS DE VENTA > Grabar", "", Nothing)
            txtPrecio_costo.Focus()
            Exit Sub
        End If

        ' Copies each component row (code, quantity, price percentage) into a fresh typed dataset,
        ' renaming CODIGO to CODIGO_ELEMENTO. When the item is not a bundle, the dataset is passed
        ' to the write call with no rows.
        dataset_tabla_items = New DataSetTABLA_ITEMS_VENTA
        If chkBulto.Checked Then
            For Each fila In dstArchivos_items_venta.TABLA_ITEMS_VENTA_BULTOS
                fila_items_venta = dataset_tabla_items.TABLA_ITEMS_VENTA_BULTOS.NewTABLA_ITEMS_VENTA_BULTOSRow
                fila_items_venta.CODIGO_ELEMENTO = fila.CODIGO
                fila_items_venta.CANTIDAD = fila.CANTIDAD
                fila_items_venta.PORCENTAJE_PRECIO = fila.PORCENTAJE_PRECIO
                dataset_tabla_items.TABLA_ITEMS_VENTA_BULTOS.AddTABLA_ITEMS_VENTA_BULTOSRow(fila_items_venta)
            Next
        End If

        ' Commits pending grid edits on the price rows. It also drops rows marked Deleted, so both
        ' price loops below read only live rows and never touch a deleted row's fields.
        dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS.AcceptChanges()

        ' Holds the result of the date check. The value itself is parsed again when the row is
        ' written.
        Dim fecha_precio As DateTime
        Dim ignorar_precios_faltantes As Boolean = False

        ' On the first row with no net price the user is asked once. "No" returns to the prices
        ' tab. "Yes" keeps checking the dates of every row without asking again.
        For Each fila_items_precios In dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS
            ' The flag is tested first so that, once the user has answered "Yes", no further row
            ' triggers the question.
            If fila_items_precios.IsPRECIO_NETONull AndAlso ignorar_precios_faltantes = False Then
                If MessageBox.Show("Falta indicar el precio en una o más listas." & vbNewLine & vbNewLine & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    TabControl1.SelectedIndex = 2
                    Exit Sub
                Else
                    ignorar_precios_faltantes = True
                End If
            End If
            ' FECHA is text in the grid table. A row with no date is allowed, but a date that does
            ' not parse stops the save.
            If fila_items_precios.IsFECHANull = False Then
                If DateTime.TryParse(fila_items_precios.FECHA, fecha_precio) = False Then
                    TabControl1.SelectedIndex = 1
                    ' Moves the price grid's BindingSource to the row whose CODIGO matches the bad
                    ' date, so the user sees which list is wrong.
                    Dim enlace_precios As BindingSource = CType(Me.dgPrecios.DataSource, BindingSource)
                    enlace_precios.Position = enlace_precios.Find("CODIGO", fila_items_precios.CODIGO)
                    oMessageBox.MostrarError("Fecha de precio inválida.", "ATENCION", "", Nothing)
                    Exit Sub
                End If
            End If
        Next

        ' The purchase price update type is required here even for bundles, although bundles later
        ' ignore this selection.
        If txtTipo_actualizacion_precio_compra.SelectedValue Is Nothing Then
            TabControl1.SelectedIndex = 2
            TabControl3.SelectedIndex = 1
            MessageBox.Show("Seleccione el tipo de actualización del precio de compra.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_actualizacion_precio_compra.Focus()
            Exit Sub
        End If

        ' When the item updates scales, its barcode may be at most 6 characters. For example,
        ' "1234567" is rejected.
        If chkActualiza_balanzas.Checked And txtCodigo_barras.Text.Length > 6 Then
            oMessageBox.MostrarError("El código de barras para artículos que actualizan balanzas no debe superar los 6 dígitos.", "ARCHIVOS > ITEMS DE VENTA > Grabar", "", Nothing)
            TabControl1.SelectedTab = TabPageGeneral
            txtCodigo_barras.Focus()
            Exit Sub
        End If

        ' The restock time and the order lot are required numbers.
        If Decimal.TryParse(txtTiempo_resposicion.Text, tiempo_reposicion_stock) = False Then
            TabControl1.SelectedIndex = 4
            MessageBox.Show("Tiempo de reposición de stock inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTiempo_resposicion.Focus()
            Exit Sub
        End If

        If Decimal.TryParse(txtLote_pedido.Text, lote_pedido) = False Then
            TabControl1.SelectedIndex = 4
            MessageBox.Show("Lote de pedido inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtLote_pedido.Focus()
            Exit Sub
        End If

        ' The unit coefficient is required and must be numeric. On failure the box is only
        ' focused, with no message shown.
        If Decimal.TryParse(txtCoeficiente_unidad_medida.Text, coeficiente_unidad_medida) = False Then
            TabControl1.SelectedIndex = 6
            txtCoeficiente_unidad_medida.Focus()
            Exit Sub
        End If

        ' The cost account is optional. If it is given, it must exist and be marked imputable.
        ' REGISTRO turns the account code text into the key that SELECT_IMPUTABLE expects.
        If txtCodigo_cuenta_costos.Text <> "" Then
            If oTABLA_CUENTAS_COSTOS.EXISTE(txtCodigo_cuenta_costos.Text) = False Then
                TabControl1.SelectedIndex = 7
                oMessageBox.MostrarError("Cuenta de costos inexistente.", "ATENCION", "", Nothing)
                txtCodigo_cuenta_costos.Focus()
                Exit Sub
            Else
                If oTABLA_CUENTAS_COSTOS.SELECT_IMPUTABLE(oTABLA_CUENTAS_COSTOS.REGISTRO(txtCodigo_cuenta_costos.Text)) = False Then
                    TabControl1.SelectedIndex = 6
                    oMessageBox.MostrarError("La cuenta de costos no es imputable.", "ATENCION", "", Nothing)
                    txtCodigo_cuenta_costos.Focus()
                    Exit Sub
                End If
            End If
        End If

        ' Without a cost account, neither cost-entry flag may be set, because each of them needs
        ' an account to post to.
        If txtCodigo_cuenta_costos.Text = "" Then
            If chkCompra_genera_asiento_costo.Checked Then
                TabControl1.SelectedTab = TabPageCostos
                oMessageBox.MostrarError("Estableció que la mera compra genera asiento de costo pero no estableció el código de la cuenta de costo.", "ARCHIVOS > TABLA DE ITEMS", "", Nothing)
                txtCodigo_cuenta_costos.Focus()
                Exit Sub
            End If
            If chkProvision_genera_asiento_costo.Checked Then
                TabControl1.SelectedTab = TabPageCostos
                oMessageBox.MostrarError("Estableció que el registro de provisión genera asiento de costo pero no estableció el código de la cuenta de costo.", "ARCHIVOS > TABLA DE ITEMS", "", Nothing)
                txtCodigo_cuenta_costos.Focus()
                Exit Sub
            End If
        End If

        ' Posting cost at purchase time is allowed only for items that are not for sale and are
        ' flagged as raw material. Sale items post cost through other documents.
        If chkCompra_genera_asiento_costo.Checked Then
            If chkItem_venta.Checked = True Then
                TabControl1.SelectedTab = TabPageGeneral
                oMessageBox.MostrarError("Estableció que la mera compra genera asiento de costo pero estableció que es un ítem de venta, lo que no está permitido. En estos items el asiento de costo se genera con el costo de mercadería vendida y/o remitos de consumo o provisiones.", "ARCHIVOS > TABLA DE ITEMS", "", Nothing)
                Exit Sub
            Else
                If chkItem_materia_prima.Checked = False Then
                    TabControl1.SelectedTab = TabPageGeneral
                    oMessageBox.MostrarError("Estableció que la mera compra genera asiento de costo pero no estableció el campo materia prima/insumos.", "ARCHIVOS > TABLA DE ITEMS", "", Nothing)
                    Exit Sub
                End If
            End If
        End If

        ' This combo and the liquidation combo are tested against DBNull.Value, where the other
        ' combos are tested against Nothing.
        If txtTipo_credito_fiscal_iva.SelectedValue Is DBNull.Value Then
            TabControl1.SelectedTab = TabPageCompra
            TabControl3.SelectedTab = TabPageDatosProducto
            MessageBox.Show("Seleccione el tipo de crédito fiscal IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_credito_fiscal_iva.Focus()
            Exit Sub
        End If

        ' The liquidation type is required only for items that are not bundles. Bundles receive a
        ' fixed value further down.
        If txtTipo_liquidacion.SelectedValue Is DBNull.Value And chkBulto.Checked = False Then
            TabControl1.SelectedIndex = 2
            TabControl3.SelectedIndex = 1
            MessageBox.Show("Seleccione la forma de liquidación o facturación.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_liquidacion.Focus()
            Exit Sub
        End If

        ' Direct purchase through a crew contractor cannot be combined with keeping that
        ' contractor's current account.
        If chkBulto.Checked = False Then
            If CByte(txtTipo_liquidacion.SelectedValue) = TiposLiquidacionMateriaPrimaENUM.compra_directa_cuadrillero And chkMantener_ctacte_cuadrilleros.Checked = True And chkBulto.Checked = False Then
                TabControl1.SelectedIndex = 2
                TabControl3.SelectedIndex = 1
                oMessageBox.MostrarError("Mantener cuenta corriente cuadrillero incompatible con el tipo de liquidación elegido.", "ARCHIVOS > MATERIA PRIMA", "", Nothing)
                txtTipo_liquidacion.Focus()
                Exit Sub
            End If
        End If

        ' When the company record requires numeric codes, the code must parse as an Int64. For
        ' example, "A100" is rejected.
        If oTABLA_CUITS.SELECT_CODIGO_ITEM_NUMERICO(mDB.REGISTRO_CUIT) Then

            If Int64.TryParse(txtCodigo.Text, codigo_numerico) = False Then
                TabControl1.SelectedTab = TabPageGeneral
                oMessageBox.MostrarError("El código no es numérico.", "ARCHIVOS > TABLA DE ITEMS > Grabar", "Corrija y vuela a intentar.", Nothing)
                txtCodigo.Focus()
                Exit Sub
            End If
        End If

        ' A bundle with no components needs the user's confirmation. Answering "Yes" saves the
        ' bundle with an empty component set.
        If chkBulto.Checked And dstArchivos_items_venta.TABLA_ITEMS_VENTA_BULTOS.Count = 0 Then
            TabControl1.SelectedIndex = 7
            If MessageBox.Show("Ha establecido la característica de venta por bulto pero falta agregar los items elementos del bulto." & vbNewLine & vbNewLine & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                Exit Sub
            End If
        End If

        ' The final-consumer VAT rate must be selected before it is compared with the general
        ' rate.
        If txtTipo_porcentaje_iva_cf.SelectedValue Is Nothing Then
            TabControl1.SelectedTab = TabPageGeneral
            oMessageBox.MostrarError("Seleccione el pocentaje de IVA de consumidor final.", "ARCHIVOS > ITEMS DE VENTA > Grabar", "", Nothing)
            txtTipo_porcentaje_iva_cf.Focus()
            Exit Sub
        End If


        ' The final-consumer VAT rate must either equal the general rate or be the value 4. For
        ' example, with a general rate of 5, a final-consumer rate of 4 goes on to the next
        ' question, while 3 is rejected.
        If CByte(txtTipo_porcentaje_iva_cf.SelectedValue) <> CByte(txtTipo_porcentaje_iva.SelectedValue) AndAlso CByte(txtTipo_porcentaje_iva_cf.SelectedValue) <> 4 Then
            oMessageBox.MostrarError("El IVA consumidor final es incorrecto.", "ARCHIVOS > ITEMS DE VENTA > Grabar", "El IVA consumidor final si no es idéntico al IVA general solo puede ser cero.", Nothing)
            TabControl1.SelectedTab = TabPageGeneral
            Exit Sub
        End If

        ' Any remaining difference between the two rates has to be confirmed. The default button
        ' is "No", so pressing Enter cancels the save.
        If CByte(txtTipo_porcentaje_iva_cf.SelectedValue) <> CByte(txtTipo_porcentaje_iva.SelectedValue) AndAlso oMessageBox.MostrarPregunta("Confirma que el porcentaje de IVA para consumidores finales es distinto al porcentaje de IVA para otros?", "ARCHIVOS > ITEMS DE VENTA > Grabar", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        ' Stock tracked per supplier is refused for items flagged for sale.
        If chkItem_venta.Checked And chkStock_por_proveedor.Checked Then
            oMessageBox.MostrarError("El sistema no admite que el stock de un Item marcado para venta sea marcado también para control de stock por proveedor.", "ARCHIVOS > ITEMS DE VENTA > Grabar", "El control de stock por proveedor está reservado para materia prima utilizada en producción.", Nothing)
            TabControl1.SelectedTab = TabPageGeneral
            Exit Sub
        End If

        ' Converts the cost account code into its key. Int32.MinValue is sent when no account is
        ' given.
        If txtCodigo_cuenta_costos.Text <> "" Then
            codigo_cuenta_costo = oTABLA_CUENTAS_COSTOS.REGISTRO(txtCodigo_cuenta_costos.Text)
        Else
            codigo_cuenta_costo = Int32.MinValue
        End If

        ' The purchase price date is optional. Blank text sends DateTime.MinValue, and text that
        ' does not parse is rejected.
        If txtFecha_precio_compra.Text <> "" Then
            If DateTime.TryParse(txtFecha_precio_compra.Text, fecha_precio_compra) = False Then
                oMessageBox.MostrarError("Fecha de precio de compra inválida.", "ARCHIVOS > ITEMS DE VENTA > Grabar", "", Nothing)
                txtFecha_precio_compra.Focus()
                Exit Sub
            End If
        Else
            fecha_precio_compra = DateTime.MinValue
        End If

        ' For bundles, both combo selections are ignored. The liquidation type is set to 0 and the
        ' purchase update type to 2.
        If chkBulto.Checked = False Then
            tipo_liquidacion_materia_prima = CType(CByte(txtTipo_liquidacion.SelectedValue), TiposLiquidacionMateriaPrimaENUM)
        Else
            tipo_liquidacion_materia_prima = CType(0, TiposLiquidacionMateriaPrimaENUM)
        End If

        If chkBulto.Checked = False Then
            tipo_actualizacion_costo = CType(CByte(txtTipo_actualizacion_precio_compra.SelectedValue), TiposActualizacionPrecioCompraENUM)
        Else
            tipo_actualizacion_costo = CType(2, TiposActualizacionPrecioCompraENUM)
        End If

        ' Clearing the shared log buffer ensures that any text found there after the commit was
        ' added during this save.
        LOG_STRING_BUILDER_GT.Clear()

        ' The item and all its price rows share one connection and one transaction. If a call
        ' throws before Commit, the connection is disposed without committing, which rolls the
        ' work back, and the exception leaves the handler with the form still open.
        Using Conexion As New SqlConnection(CADENA_CONEXION_SQLSERVER(Int32.MinValue))
            Conexion.Open()
            Dim transaction As SqlTransaction

            transaction = Conexion.BeginTransaction

            ' An enabled code box means a new item, so it is inserted. Otherwise the existing row
            ' is updated. The two calls take the same values in the same order, except that INSERT
            ' takes extra trailing arguments.
            If txtCodigo.Enabled Then
                oTABLA_ITEMS_VENTA.INSERT(transaction,
                                          txtCodigo.Text,
                                          txtDescripcion.Text,
                                          txtDescripcion_complementaria.Text,
                                          txtMarca.Text,
                                          txtDescripcion_tique.Text,
                                          txtCodigo_barras.Text,
                                          CType(CByte(txtTipo_codigo_barra.SelectedValue), TiposCodigoBarraENUM),
                                          codigo_tipo_unidad_medida,
                                          txtUnidad_medida.Text,
                                          txtUnidad_medida_compra.Text,
                                          coeficiente_unidad_medida,
                                          codigo_familia,
                                          codigo_departamento,
                                          CType(CByte(txtTipo_porcentaje_iva.SelectedValue), TiposPorcentajeIvaENUM),
                                          CType(CByte(txtTipo_porcentaje_iva_cf.SelectedValue), TiposPorcentajeIvaENUM),
                                          CType(CByte(txtTipo_credito_fiscal_iva.SelectedValue), TiposCreditoFiscalENUM),
                                          chkStock_por_lote.Checked,
                                          chkStock_por_proveedor.Checked,
                                          txtFormato_numero_lote.Text,
                                          CType(CByte(txtTipo_item_venta.SelectedValue), TiposItemsVentaENUM),
                                          precio_compra,
                                          tipo_actualizacion_costo,
                                          porcentaje_costo,
                                          precio_costo,
                                          fecha_precio_compra,
                                          porcentaje_impuesto_interno,
                                          impuesto_interno_fijo,
                                          impuesto_clygn, impuesto_th,
                                          CType(CByte(txtTipo_impresion_item.SelectedValue), TiposImpresionTiqueItemVentaENUM),
                                          codigo_cuenta_costo,
                                          chkCompra_genera_asiento_costo.Checked,
                                          chkProvision_genera_asiento_costo.Checked,
                                          chkActualiza_balanzas.Checked,
                                          chkItem_venta.Checked,
                                          chkItem_produccion.Checked,
                                          chkItem_materia_prima.Checked,
                                          tipo_liquidacion_materia_prima,
                                          chkMantener_ctacte_cuadrilleros.Checked,
                                          lote_pedido,
                                          tiempo_reposicion_stock,
                                          chkBulto.Checked,
                                          chkItem_departamento.Checked, "", chkPlanificar_requerimientos.Checked, "", False,
                                          dataset_tabla_items)
            Else
                ' Updates the existing item with the same validated values, including the bundle
                ' component dataset.
                oTABLA_ITEMS_VENTA.UPDATE(transaction,
                                          txtCodigo.Text,
                                          txtDescripcion.Text,
                                          txtDescripcion_complementaria.Text,
                                          txtMarca.Text,
                                          txtDescripcion_tique.Text,
                                          txtCodigo_barras.Text,
                                          CType(CByte(txtTipo_codigo_barra.SelectedValue), TiposCodigoBarraENUM),
                                          codigo_tipo_unidad_medida,
                                          txtUnidad_medida.Text,
                                          txtUnidad_medida_compra.Text,
                                          coeficiente_unidad_medida,
                                          codigo_familia,
                                          codigo_departamento,
                                          CType(CByte(txtTipo_porcentaje_iva.SelectedValue), TiposPorcentajeIvaENUM),
                                          CType(CByte(txtTipo_porcentaje_iva_cf.SelectedValue), TiposPorcentajeIvaENUM),
                                          CType(CByte(txtTipo_credito_fiscal_iva.SelectedValue), TiposCreditoFiscalENUM),
                                          chkStock_por_lote.Checked,
                                          chkStock_por_proveedor.Checked,
                                          txtFormato_numero_lote.Text,
                                          CType(CByte(txtTipo_item_venta.SelectedValue), TiposItemsVentaENUM),
                                          precio_compra,
                                          tipo_actualizacion_costo,
                                          porcentaje_costo,
                                          precio_costo,
                                          fecha_precio_compra,
                                          porcentaje_impuesto_interno,
                                          impuesto_interno_fijo,
                                          impuesto_clygn, impuesto_th,
                                          CType(CByte(txtTipo_impresion_item.SelectedValue), TiposImpresionTiqueItemVentaENUM),
                                          codigo_cuenta_costo,
                                          chkCompra_genera_asiento_costo.Checked,
                                          chkProvision_genera_asiento_costo.Checked,
                                          chkActualiza_balanzas.Checked,
                                          chkItem_venta.Checked,
                                          chkItem_produccion.Checked,
                                          chkItem_materia_prima.Checked,
                                          tipo_liquidacion_materia_prima,
                                          chkMantener_ctacte_cuadrilleros.Checked,
                                          lote_pedido,
                                          tiempo_reposicion_stock,
                                          chkBulto.Checked,
                                          chkItem_departamento.Checked, chkPlanificar_requerimientos.Checked, False,
                                          dataset_tabla_items)
            End If

            ' Working values for one price row, reset on each pass of the loop.
            Dim precio_neto As Decimal
            Dim porcentaje_utilidades As Single
            Dim porcentaje_diferencial As Single
            Dim cantidad_lista As Decimal
            Dim fecha_precio_lista As DateTime

            ' Each list row with a net price is written inside the same transaction. The existence
            ' check is passed the transaction, so it runs against the item that was just written
            ' and decides between INSERT and UPDATE.
            For Each fila_items_precios In dstArchivos_items_venta.TABLA_ITEMS_VENTA_PRECIOS

                ' Rows without a net price were accepted by the user above and are not written.
                If fila_items_precios.IsPRECIO_NETONull Then Continue For

                ' PRECIO_NETO is stored as text and is parsed here. Its presence is guaranteed by
                ' the skip just above.
                precio_neto = Decimal.Parse(fila_items_precios.PRECIO_NETO)

                ' The date text was already checked by the earlier loop, so DateTime.Parse reads
                ' it the same way. A row without a date sends DateTime.MinValue.
                If fila_items_precios.IsFECHANull = False Then
                    fecha_precio_lista = DateTime.Parse(fila_items_precios.FECHA)
                Else
                    fecha_precio_lista = DateTime.MinValue
                End If

                ' The profit and differential percentages and the quantity are parsed without a
                ' prior check in this method. Parse throws on text it cannot read, which leaves
                ' the transaction uncommitted.
                porcentaje_utilidades = Single.Parse(fila_items_precios.PORCENTAJE_UTILIDADES)
                porcentaje_diferencial = Single.Parse(fila_items_precios.PORCENTAJE_DIFERENCIAL)
                cantidad_lista = Decimal.Parse(fila_items_precios.CANTIDAD)

                If oTABLA_ITEMS_VENTA_PRECIOS.EXISTE(transaction, txtCodigo.Text, fila_items_precios.CODIGO) = False Then
                    oTABLA_ITEMS_VENTA_PRECIOS.INSERT(transaction, txtCodigo.Text,
                                                      fila_items_precios.CODIGO,
                                                      precio_neto,
                                                      fecha_precio_lista,
                                                      CType(fila_items_precios.TIPO_ACTUALIZACION_PRECIO, TiposActualizacionPrecioVentaENUM),
                                                      porcentaje_utilidades, porcentaje_diferencial,
                                                      CDec(fila_items_precios.CANTIDAD))
                Else
                    oTABLA_ITEMS_VENTA_PRECIOS.UPDATE(transaction, txtCodigo.Text,
                                                      fila_items_precios.CODIGO,
                                                      precio_neto,
                                                      fecha_precio_lista,
                                                      CType(fila_items_precios.TIPO_ACTUALIZACION_PRECIO, TiposActualizacionPrecioVentaENUM),
                                                      porcentaje_utilidades, porcentaje_diferencial,
                                                      CDec(fila_items_precios.CANTIDAD))
                End If

                ' Once the price row exists, its quantity is written through a separate call. Both
                ' branches above have already passed the same quantity as CDec of the column.
                oTABLA_ITEMS_VENTA_PRECIOS.UPDATE_CANTIDAD(transaction, txtCodigo.Text, fila_items_precios.CODIGO, cantidad_lista)

            Next

            ' Nothing becomes permanent until this point. Every item and price write is committed
            ' together.
            transaction.Commit()

        End Using


        ' An empty log shows a plain confirmation. Otherwise the collected text appears in the log
        ' dialog, which is disposed once it closes.
        If LOG_STRING_BUILDER_GT.ToString.Length = 0 Then
            MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            frmMostrarLog.txtTitulo.Text = "Registro grabado"
            frmMostrarLog.txtLog.Text = LOG_STRING_BUILDER_GT.ToString
            frmMostrarLog.ShowDialog()
            frmMostrarLog.Dispose()

        End If

        ' CANCELADO is set to False to tell the caller the save succeeded. The form is hidden
        ' rather than closed, so the form object stays undisposed for the code that opened it.
        CANCELADO = False
        Me.Hide()

    End Sub


End Class
