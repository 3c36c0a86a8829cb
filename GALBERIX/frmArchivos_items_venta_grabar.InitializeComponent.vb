' frmArchivos_items_venta_grabar has no designer InitializeComponent: this builds the controls its partial files declare,
' on the tabs its validations select (TabControl1 / TabControl3), in plain label + field rows. Values, lists and
' states are set by the form's own code at run time; events are wired by its Handles clauses.
Partial Class frmArchivos_items_venta_grabar

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Form release its own resources even when disposing the component
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ModificarPrecioFinalToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.txtImpuesto_clygn = New System.Windows.Forms.TextBox()
        Me.txtImpuesto_th = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmdModificar_precio_costo = New System.Windows.Forms.Button()
        Me.ModificarPorcentajeUtilidadesToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabPageVentas = New System.Windows.Forms.TabPage()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtTipo_impresion_item = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtDescripcion_complementaria = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TabPageCompra = New System.Windows.Forms.TabPage()
        Me.txtDescripcion_cuenta_costos = New System.Windows.Forms.Label()
        Me.cmdBuscarCuentaCostos = New System.Windows.Forms.Button()
        Me.txtCodigo_cuenta_costos = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TabPageStock = New System.Windows.Forms.TabPage()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtPrecio_compra = New System.Windows.Forms.Label()
        Me.txtPorcentaje_costo = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtUnidad_medida_compra = New System.Windows.Forms.ComboBox()
        Me.txtCoeficiente_unidad_medida = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtCodigo_departamento = New System.Windows.Forms.TextBox()
        Me.cmdBuscarDepartamento = New System.Windows.Forms.Button()
        Me.txtDescripcion_departamento = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtTipo_codigo_barra = New System.Windows.Forms.ComboBox()
        Me.TabPageSupermercados = New System.Windows.Forms.TabPage()
        Me.chkActualiza_balanzas = New System.Windows.Forms.CheckBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtImpuesto_interno_fijo = New System.Windows.Forms.TextBox()
        Me.txtDescripcion_item_stock = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabPageCostos = New System.Windows.Forms.TabPage()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ActualizacionDesantendidaToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFecha_precio_compra = New System.Windows.Forms.Label()
        Me.chkStock_por_lote = New System.Windows.Forms.CheckBox()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPageDatosProducto = New System.Windows.Forms.TabPage()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TabPageCosto = New System.Windows.Forms.TabPage()
        Me.txtTipo_liquidacion = New System.Windows.Forms.ComboBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.cmdBuscarUM = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTipo_unidad_medida = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdGrabar = New System.Windows.Forms.Button()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.txtCodigo_barras = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCodigo_familia = New System.Windows.Forms.TextBox()
        Me.cmdBuscarRubro = New System.Windows.Forms.Button()
        Me.txtDescripcion_familia = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageGeneral = New System.Windows.Forms.TabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDescripcion_tique = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmdNuevo_familia_items = New System.Windows.Forms.Button()
        Me.txtUnidad_medida = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtMarca = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTipo_porcentaje_iva = New System.Windows.Forms.ComboBox()
        Me.txtTipo_item_venta = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabPagelListaPrecios = New System.Windows.Forms.TabPage()
        Me.dgPrecios = New System.Windows.Forms.DataGridView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPrecio_costo = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtPorcentaje_impuesto_interno = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmdModificar_impuesto_interno = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ModificarPrecioNetoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarPrecioToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtTipo_credito_fiscal_iva = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TabPageYerbaMate = New System.Windows.Forms.TabPage()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.chkMantener_ctacte_cuadrilleros = New System.Windows.Forms.CheckBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.chkItem_materia_prima = New System.Windows.Forms.CheckBox()
        Me.chkItem_venta = New System.Windows.Forms.CheckBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.chkCompra_genera_asiento_costo = New System.Windows.Forms.CheckBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtTipo_actualizacion_precio_compra = New System.Windows.Forms.ComboBox()
        Me.txtComentarios_tipo_actualizacion = New System.Windows.Forms.Label()
        Me.PanelListaPrecios = New System.Windows.Forms.Panel()
        Me.TabPageContabilidad = New System.Windows.Forms.TabPage()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtTiempo_resposicion = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtLote_pedido = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtUnidad_medida_lote_pedido = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.pnlMensajeRojoListaPrecios = New System.Windows.Forms.Panel()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TabPageBulto = New System.Windows.Forms.TabPage()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.ComboToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NuevoBultosToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ModificaBultoToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.QuitarBultosToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.dgBulto = New System.Windows.Forms.DataGridView()
        Me.chkBulto = New System.Windows.Forms.CheckBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtFormato_numero_lote = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TabPageProduccion = New System.Windows.Forms.TabPage()
        Me.chkPlanificar_requerimientos = New System.Windows.Forms.CheckBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.chkItem_departamento = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTipo_porcentaje_iva_cf = New System.Windows.Forms.ComboBox()
        Me.chkItem_produccion = New System.Windows.Forms.CheckBox()
        Me.chkStock_por_proveedor = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.chkProvision_genera_asiento_costo = New System.Windows.Forms.CheckBox()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.cmdGenerarCodigoBarras = New System.Windows.Forms.Button()
        Me.dgcCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio_neto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio_final = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.EscalasToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.TabPageVentas.SuspendLayout()
        Me.TabPageCompra.SuspendLayout()
        Me.TabPageStock.SuspendLayout()
        Me.TabPageSupermercados.SuspendLayout()
        Me.TabPageCostos.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPageDatosProducto.SuspendLayout()
        Me.TabPageCosto.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageGeneral.SuspendLayout()
        Me.TabPagelListaPrecios.SuspendLayout()
        Me.dgPrecios.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabPageYerbaMate.SuspendLayout()
        Me.PanelListaPrecios.SuspendLayout()
        Me.TabPageContabilidad.SuspendLayout()
        Me.pnlMensajeRojoListaPrecios.SuspendLayout()
        Me.TabPageBulto.SuspendLayout()
        Me.ComboToolStrip1.SuspendLayout()
        Me.dgBulto.SuspendLayout()
        Me.TabPageProduccion.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModificarPrecioFinalToolStripButton1, Me.ModificarPorcentajeUtilidadesToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripSeparator3, Me.ActualizacionDesantendidaToolStripButton1, Me.ModificarPrecioNetoToolStripButton, Me.ToolStripSeparator4, Me.BorrarPrecioToolStripButton, Me.ToolStripSeparator2, Me.NuevoBultosToolStripButton3, Me.ModificaBultoToolStripButton2, Me.QuitarBultosToolStripButton1, Me.ToolStripSeparator5, Me.EscalasToolStripButton1})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.TabIndex = 0
        '
        'ModificarPrecioFinalToolStripButton1
        '
        Me.ModificarPrecioFinalToolStripButton1.Name = "ModificarPrecioFinalToolStripButton1"
        Me.ModificarPrecioFinalToolStripButton1.Text = "Modificar precio final"
        '
        'ModificarPorcentajeUtilidadesToolStripButton1
        '
        Me.ModificarPorcentajeUtilidadesToolStripButton1.Name = "ModificarPorcentajeUtilidadesToolStripButton1"
        Me.ModificarPorcentajeUtilidadesToolStripButton1.Text = "Modificar porcentaje utilidades"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ActualizacionDesantendidaToolStripButton1
        '
        Me.ActualizacionDesantendidaToolStripButton1.Name = "ActualizacionDesantendidaToolStripButton1"
        Me.ActualizacionDesantendidaToolStripButton1.Text = "Actualizacion desantendida"
        '
        'ModificarPrecioNetoToolStripButton
        '
        Me.ModificarPrecioNetoToolStripButton.Name = "ModificarPrecioNetoToolStripButton"
        Me.ModificarPrecioNetoToolStripButton.Text = "Modificar precio neto"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'BorrarPrecioToolStripButton
        '
        Me.BorrarPrecioToolStripButton.Name = "BorrarPrecioToolStripButton"
        Me.BorrarPrecioToolStripButton.Text = "Borrar precio"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'NuevoBultosToolStripButton3
        '
        Me.NuevoBultosToolStripButton3.Name = "NuevoBultosToolStripButton3"
        Me.NuevoBultosToolStripButton3.Text = "Nuevo bultos"
        '
        'ModificaBultoToolStripButton2
        '
        Me.ModificaBultoToolStripButton2.Name = "ModificaBultoToolStripButton2"
        Me.ModificaBultoToolStripButton2.Text = "Modifica bulto"
        '
        'QuitarBultosToolStripButton1
        '
        Me.QuitarBultosToolStripButton1.Name = "QuitarBultosToolStripButton1"
        Me.QuitarBultosToolStripButton1.Text = "Quitar bultos"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'EscalasToolStripButton1
        '
        Me.EscalasToolStripButton1.Name = "EscalasToolStripButton1"
        Me.EscalasToolStripButton1.Text = "Escalas"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        '
        'dgPrecios
        '
        Me.dgPrecios.AllowUserToAddRows = False
        Me.dgPrecios.AllowUserToDeleteRows = False
        Me.dgPrecios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgPrecios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcCodigo, Me.dgcDescripcion, Me.Column1, Me.Column2, Me.Column3, Me.dgcPrecio_neto, Me.dgcPrecio_final, Me.Column5, Me.Column6})
        '
        'dgcCodigo
        '
        Me.dgcCodigo.DataPropertyName = "CODIGO"
        Me.dgcCodigo.HeaderText = "Codigo"
        Me.dgcCodigo.Name = "dgcCodigo"
        Me.dgcCodigo.ReadOnly = True
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        Me.dgcDescripcion.HeaderText = "Descripcion"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "DESCRIPCION_TIPO_ACTUALIZACION_PRECIO"
        Me.Column1.HeaderText = "Actualizacion"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "PORCENTAJE_UTILIDADES"
        Me.Column2.HeaderText = "% Utilidades"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "PORCENTAJE_DIFERENCIAL"
        Me.Column3.HeaderText = "% Diferencial"
        Me.Column3.Name = "Column3"
        '
        'dgcPrecio_neto
        '
        Me.dgcPrecio_neto.DataPropertyName = "PRECIO_NETO"
        Me.dgcPrecio_neto.HeaderText = "Precio neto"
        Me.dgcPrecio_neto.Name = "dgcPrecio_neto"
        '
        'dgcPrecio_final
        '
        Me.dgcPrecio_final.DataPropertyName = "PRECIO_FINAL"
        Me.dgcPrecio_final.HeaderText = "Precio final"
        Me.dgcPrecio_final.Name = "dgcPrecio_final"
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "CANTIDAD"
        Me.Column5.HeaderText = "Cantidad"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "FECHA"
        Me.Column6.HeaderText = "Fecha"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'dgBulto
        '
        Me.dgBulto.AllowUserToAddRows = False
        Me.dgBulto.AllowUserToDeleteRows = False
        Me.dgBulto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgBulto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.Column8, Me.Column9, Me.Column10})
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "CODIGO"
        Me.Column7.HeaderText = "Codigo"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "DESCRIPCION"
        Me.Column8.HeaderText = "Descripcion"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "CANTIDAD"
        Me.Column9.HeaderText = "Cantidad"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "UNIDAD_MEDIDA"
        Me.Column10.HeaderText = "Unidad medida"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageGeneral)
        Me.TabControl1.Controls.Add(Me.TabPageVentas)
        Me.TabControl1.Controls.Add(Me.TabPageCompra)
        Me.TabControl1.Controls.Add(Me.TabPageSupermercados)
        Me.TabControl1.Controls.Add(Me.TabPageStock)
        Me.TabControl1.Controls.Add(Me.TabPageContabilidad)
        Me.TabControl1.Controls.Add(Me.TabPageCostos)
        Me.TabControl1.Controls.Add(Me.TabPageBulto)
        Me.TabControl1.Controls.Add(Me.TabPageYerbaMate)
        Me.TabControl1.Controls.Add(Me.TabPageProduccion)
        Me.TabControl1.Location = New System.Drawing.Point(0, 60)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(780, 440)
        Me.TabControl1.TabIndex = 1
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPageDatosProducto)
        Me.TabControl3.Controls.Add(Me.TabPageCosto)
        Me.TabControl3.Controls.Add(Me.TabPagelListaPrecios)
        Me.TabControl3.Location = New System.Drawing.Point(6, 6)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(760, 400)
        Me.TabControl3.TabIndex = 0
        '
        'TabPageGeneral
        '
        Me.TabPageGeneral.Controls.Add(Me.txtTipo_impresion_item)
        Me.TabPageGeneral.Controls.Add(Me.txtDescripcion_complementaria)
        Me.TabPageGeneral.Controls.Add(Me.txtCodigo_departamento)
        Me.TabPageGeneral.Controls.Add(Me.cmdBuscarDepartamento)
        Me.TabPageGeneral.Controls.Add(Me.txtDescripcion_departamento)
        Me.TabPageGeneral.Controls.Add(Me.txtTipo_codigo_barra)
        Me.TabPageGeneral.Controls.Add(Me.chkActualiza_balanzas)
        Me.TabPageGeneral.Controls.Add(Me.txtCodigo)
        Me.TabPageGeneral.Controls.Add(Me.txtDescripcion)
        Me.TabPageGeneral.Controls.Add(Me.cmdBuscarUM)
        Me.TabPageGeneral.Controls.Add(Me.txtTipo_unidad_medida)
        Me.TabPageGeneral.Controls.Add(Me.txtCodigo_barras)
        Me.TabPageGeneral.Controls.Add(Me.txtCodigo_familia)
        Me.TabPageGeneral.Controls.Add(Me.cmdBuscarRubro)
        Me.TabPageGeneral.Controls.Add(Me.txtDescripcion_familia)
        Me.TabPageGeneral.Controls.Add(Me.cmdNuevo_familia_items)
        Me.TabPageGeneral.Controls.Add(Me.txtUnidad_medida)
        Me.TabPageGeneral.Controls.Add(Me.txtMarca)
        Me.TabPageGeneral.Controls.Add(Me.txtTipo_porcentaje_iva)
        Me.TabPageGeneral.Controls.Add(Me.txtTipo_item_venta)
        Me.TabPageGeneral.Controls.Add(Me.cmdModificar_impuesto_interno)
        Me.TabPageGeneral.Controls.Add(Me.chkItem_materia_prima)
        Me.TabPageGeneral.Controls.Add(Me.chkItem_venta)
        Me.TabPageGeneral.Controls.Add(Me.txtComentarios_tipo_actualizacion)
        Me.TabPageGeneral.Controls.Add(Me.chkPlanificar_requerimientos)
        Me.TabPageGeneral.Controls.Add(Me.chkItem_departamento)
        Me.TabPageGeneral.Controls.Add(Me.txtTipo_porcentaje_iva_cf)
        Me.TabPageGeneral.Controls.Add(Me.chkItem_produccion)
        Me.TabPageGeneral.Controls.Add(Me.chkStock_por_proveedor)
        Me.TabPageGeneral.Controls.Add(Me.cmdGenerarCodigoBarras)
        Me.TabPageGeneral.Controls.Add(Me.Label29)
        Me.TabPageGeneral.Controls.Add(Me.Label21)
        Me.TabPageGeneral.Controls.Add(Me.Label30)
        Me.TabPageGeneral.Controls.Add(Me.Label24)
        Me.TabPageGeneral.Controls.Add(Me.Label31)
        Me.TabPageGeneral.Controls.Add(Me.Label33)
        Me.TabPageGeneral.Controls.Add(Me.Label34)
        Me.TabPageGeneral.Controls.Add(Me.Label36)
        Me.TabPageGeneral.Controls.Add(Me.Label35)
        Me.TabPageGeneral.Controls.Add(Me.Label37)
        Me.TabPageGeneral.Controls.Add(Me.Label38)
        Me.TabPageGeneral.Controls.Add(Me.Label12)
        Me.TabPageGeneral.Controls.Add(Me.Label41)
        Me.TabPageGeneral.Controls.Add(Me.Label40)
        Me.TabPageGeneral.Controls.Add(Me.Label39)
        Me.TabPageGeneral.Controls.Add(Me.Label42)
        Me.TabPageGeneral.Controls.Add(Me.Label6)
        Me.TabPageGeneral.Controls.Add(Me.Label32)
        Me.TabPageGeneral.Controls.Add(Me.Label3)
        Me.TabPageGeneral.Controls.Add(Me.Label47)
        Me.TabPageGeneral.Controls.Add(Me.Label56)
        Me.TabPageGeneral.Controls.Add(Me.Label57)
        Me.TabPageGeneral.Controls.Add(Me.Label2)
        Me.TabPageGeneral.Controls.Add(Me.Label1)
        Me.TabPageGeneral.Controls.Add(Me.Label7)
        Me.TabPageGeneral.Controls.Add(Me.Label9)
        Me.TabPageGeneral.Controls.Add(Me.Label11)
        Me.TabPageGeneral.Controls.Add(Me.Label13)
        Me.TabPageGeneral.Controls.Add(Me.Label15)
        Me.TabPageGeneral.Controls.Add(Me.Label16)
        Me.TabPageGeneral.Controls.Add(Me.Label4)
        Me.TabPageGeneral.Controls.Add(Me.Label17)
        Me.TabPageGeneral.Controls.Add(Me.Label5)
        Me.TabPageGeneral.Controls.Add(Me.Label18)
        Me.TabPageGeneral.Controls.Add(Me.Label20)
        Me.TabPageGeneral.Controls.Add(Me.Label19)
        Me.TabPageGeneral.Controls.Add(Me.Label58)
        Me.TabPageGeneral.Controls.Add(Me.Label25)
        Me.TabPageGeneral.Controls.Add(Me.Label27)
        Me.TabPageGeneral.Controls.Add(Me.Label28)
        Me.TabPageGeneral.Controls.Add(Me.Label43)
        Me.TabPageGeneral.Controls.Add(Me.Label44)
        Me.TabPageGeneral.Controls.Add(Me.Label45)
        Me.TabPageGeneral.Controls.Add(Me.Label46)
        Me.TabPageGeneral.Controls.Add(Me.Label48)
        Me.TabPageGeneral.Controls.Add(Me.Label49)
        Me.TabPageGeneral.Controls.Add(Me.Label52)
        Me.TabPageGeneral.Controls.Add(Me.Label54)
        Me.TabPageGeneral.Controls.Add(Me.Label50)
        Me.TabPageGeneral.Controls.Add(Me.Label55)
        Me.TabPageGeneral.Controls.Add(Me.Label53)
        Me.TabPageGeneral.Controls.Add(Me.Label59)
        Me.TabPageGeneral.Controls.Add(Me.Label60)
        Me.TabPageGeneral.Controls.Add(Me.Label14)
        Me.TabPageGeneral.Controls.Add(Me.Label61)
        Me.TabPageGeneral.Controls.Add(Me.Label63)
        Me.TabPageGeneral.Controls.Add(Me.Label65)
        Me.TabPageGeneral.Controls.Add(Me.Label66)
        Me.TabPageGeneral.Controls.Add(Me.Label64)
        Me.TabPageGeneral.Controls.Add(Me.Label68)
        Me.TabPageGeneral.Controls.Add(Me.Label67)
        Me.TabPageGeneral.Controls.Add(Me.Label8)
        Me.TabPageGeneral.Controls.Add(Me.Label22)
        Me.TabPageGeneral.Controls.Add(Me.Label10)
        Me.TabPageGeneral.Controls.Add(Me.Label26)
        Me.TabPageGeneral.Controls.Add(Me.Label23)
        Me.TabPageGeneral.Controls.Add(Me.Label51)
        Me.TabPageGeneral.Controls.Add(Me.Label62)
        Me.TabPageGeneral.AutoScroll = True
        Me.TabPageGeneral.Location = New System.Drawing.Point(4, 22)
        Me.TabPageGeneral.Name = "TabPageGeneral"
        Me.TabPageGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageGeneral.Size = New System.Drawing.Size(772, 414)
        Me.TabPageGeneral.TabIndex = 0
        Me.TabPageGeneral.Text = "General"
        Me.TabPageGeneral.UseVisualStyleBackColor = True
        '
        'txtTipo_impresion_item
        '
        Me.txtTipo_impresion_item.Location = New System.Drawing.Point(10, 10)
        Me.txtTipo_impresion_item.Name = "txtTipo_impresion_item"
        Me.txtTipo_impresion_item.Size = New System.Drawing.Size(240, 21)
        Me.txtTipo_impresion_item.TabIndex = 0
        '
        'txtDescripcion_complementaria
        '
        Me.txtDescripcion_complementaria.Location = New System.Drawing.Point(390, 10)
        Me.txtDescripcion_complementaria.Name = "txtDescripcion_complementaria"
        Me.txtDescripcion_complementaria.Size = New System.Drawing.Size(240, 21)
        Me.txtDescripcion_complementaria.TabIndex = 1
        '
        'txtCodigo_departamento
        '
        Me.txtCodigo_departamento.Location = New System.Drawing.Point(10, 37)
        Me.txtCodigo_departamento.Name = "txtCodigo_departamento"
        Me.txtCodigo_departamento.Size = New System.Drawing.Size(240, 21)
        Me.txtCodigo_departamento.TabIndex = 2
        '
        'cmdBuscarDepartamento
        '
        Me.cmdBuscarDepartamento.Location = New System.Drawing.Point(390, 37)
        Me.cmdBuscarDepartamento.Name = "cmdBuscarDepartamento"
        Me.cmdBuscarDepartamento.Size = New System.Drawing.Size(240, 21)
        Me.cmdBuscarDepartamento.TabIndex = 3
        Me.cmdBuscarDepartamento.Text = "Buscar departamento"
        Me.cmdBuscarDepartamento.UseVisualStyleBackColor = True
        '
        'txtDescripcion_departamento
        '
        Me.txtDescripcion_departamento.Location = New System.Drawing.Point(10, 64)
        Me.txtDescripcion_departamento.Name = "txtDescripcion_departamento"
        Me.txtDescripcion_departamento.Size = New System.Drawing.Size(240, 21)
        Me.txtDescripcion_departamento.TabIndex = 4
        Me.txtDescripcion_departamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'txtTipo_codigo_barra
        '
        Me.txtTipo_codigo_barra.Location = New System.Drawing.Point(390, 64)
        Me.txtTipo_codigo_barra.Name = "txtTipo_codigo_barra"
        Me.txtTipo_codigo_barra.Size = New System.Drawing.Size(240, 21)
        Me.txtTipo_codigo_barra.TabIndex = 5
        '
        'chkActualiza_balanzas
        '
        Me.chkActualiza_balanzas.Location = New System.Drawing.Point(10, 91)
        Me.chkActualiza_balanzas.Name = "chkActualiza_balanzas"
        Me.chkActualiza_balanzas.Size = New System.Drawing.Size(240, 21)
        Me.chkActualiza_balanzas.TabIndex = 6
        Me.chkActualiza_balanzas.Text = "Actualiza balanzas"
        Me.chkActualiza_balanzas.UseVisualStyleBackColor = True
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(390, 91)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(240, 21)
        Me.txtCodigo.TabIndex = 7
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(10, 118)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(240, 21)
        Me.txtDescripcion.TabIndex = 8
        '
        'cmdBuscarUM
        '
        Me.cmdBuscarUM.Location = New System.Drawing.Point(390, 118)
        Me.cmdBuscarUM.Name = "cmdBuscarUM"
        Me.cmdBuscarUM.Size = New System.Drawing.Size(240, 21)
        Me.cmdBuscarUM.TabIndex = 9
        Me.cmdBuscarUM.Text = "Buscar um"
        Me.cmdBuscarUM.UseVisualStyleBackColor = True
        '
        'txtTipo_unidad_medida
        '
        Me.txtTipo_unidad_medida.Location = New System.Drawing.Point(10, 145)
        Me.txtTipo_unidad_medida.Name = "txtTipo_unidad_medida"
        Me.txtTipo_unidad_medida.Size = New System.Drawing.Size(240, 21)
        Me.txtTipo_unidad_medida.TabIndex = 10
        '
        'txtCodigo_barras
        '
        Me.txtCodigo_barras.Location = New System.Drawing.Point(390, 145)
        Me.txtCodigo_barras.Name = "txtCodigo_barras"
        Me.txtCodigo_barras.Size = New System.Drawing.Size(240, 21)
        Me.txtCodigo_barras.TabIndex = 11
        '
        'txtCodigo_familia
        '
        Me.txtCodigo_familia.Location = New System.Drawing.Point(10, 172)
        Me.txtCodigo_familia.Name = "txtCodigo_familia"
        Me.txtCodigo_familia.Size = New System.Drawing.Size(240, 21)
        Me.txtCodigo_familia.TabIndex = 12
        '
        'cmdBuscarRubro
        '
        Me.cmdBuscarRubro.Location = New System.Drawing.Point(390, 172)
        Me.cmdBuscarRubro.Name = "cmdBuscarRubro"
        Me.cmdBuscarRubro.Size = New System.Drawing.Size(240, 21)
        Me.cmdBuscarRubro.TabIndex = 13
        Me.cmdBuscarRubro.Text = "Buscar rubro"
        Me.cmdBuscarRubro.UseVisualStyleBackColor = True
        '
        'txtDescripcion_familia
        '
        Me.txtDescripcion_familia.Location = New System.Drawing.Point(10, 199)
        Me.txtDescripcion_familia.Name = "txtDescripcion_familia"
        Me.txtDescripcion_familia.Size = New System.Drawing.Size(240, 21)
        Me.txtDescripcion_familia.TabIndex = 14
        Me.txtDescripcion_familia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'cmdNuevo_familia_items
        '
        Me.cmdNuevo_familia_items.Location = New System.Drawing.Point(390, 199)
        Me.cmdNuevo_familia_items.Name = "cmdNuevo_familia_items"
        Me.cmdNuevo_familia_items.Size = New System.Drawing.Size(240, 21)
        Me.cmdNuevo_familia_items.TabIndex = 15
        Me.cmdNuevo_familia_items.Text = "Nuevo familia items"
        Me.cmdNuevo_familia_items.UseVisualStyleBackColor = True
        '
        'txtUnidad_medida
        '
        Me.txtUnidad_medida.Location = New System.Drawing.Point(10, 226)
        Me.txtUnidad_medida.Name = "txtUnidad_medida"
        Me.txtUnidad_medida.Size = New System.Drawing.Size(240, 21)
        Me.txtUnidad_medida.TabIndex = 16
        '
        'txtMarca
        '
        Me.txtMarca.Location = New System.Drawing.Point(390, 226)
        Me.txtMarca.Name = "txtMarca"
        Me.txtMarca.Size = New System.Drawing.Size(240, 21)
        Me.txtMarca.TabIndex = 17
        '
        'txtTipo_porcentaje_iva
        '
        Me.txtTipo_porcentaje_iva.Location = New System.Drawing.Point(10, 253)
        Me.txtTipo_porcentaje_iva.Name = "txtTipo_porcentaje_iva"
        Me.txtTipo_porcentaje_iva.Size = New System.Drawing.Size(240, 21)
        Me.txtTipo_porcentaje_iva.TabIndex = 18
        '
        'txtTipo_item_venta
        '
        Me.txtTipo_item_venta.Location = New System.Drawing.Point(390, 253)
        Me.txtTipo_item_venta.Name = "txtTipo_item_venta"
        Me.txtTipo_item_venta.Size = New System.Drawing.Size(240, 21)
        Me.txtTipo_item_venta.TabIndex = 19
        '
        'cmdModificar_impuesto_interno
        '
        Me.cmdModificar_impuesto_interno.Location = New System.Drawing.Point(10, 280)
        Me.cmdModificar_impuesto_interno.Name = "cmdModificar_impuesto_interno"
        Me.cmdModificar_impuesto_interno.Size = New System.Drawing.Size(240, 21)
        Me.cmdModificar_impuesto_interno.TabIndex = 20
        Me.cmdModificar_impuesto_interno.Text = "Modificar impuesto interno"
        Me.cmdModificar_impuesto_interno.UseVisualStyleBackColor = True
        '
        'chkItem_materia_prima
        '
        Me.chkItem_materia_prima.Location = New System.Drawing.Point(390, 280)
        Me.chkItem_materia_prima.Name = "chkItem_materia_prima"
        Me.chkItem_materia_prima.Size = New System.Drawing.Size(240, 21)
        Me.chkItem_materia_prima.TabIndex = 21
        Me.chkItem_materia_prima.Text = "Item materia prima"
        Me.chkItem_materia_prima.UseVisualStyleBackColor = True
        '
        'chkItem_venta
        '
        Me.chkItem_venta.Location = New System.Drawing.Point(10, 307)
        Me.chkItem_venta.Name = "chkItem_venta"
        Me.chkItem_venta.Size = New System.Drawing.Size(240, 21)
        Me.chkItem_venta.TabIndex = 22
        Me.chkItem_venta.Text = "Item venta"
        Me.chkItem_venta.UseVisualStyleBackColor = True
        '
        'txtComentarios_tipo_actualizacion
        '
        Me.txtComentarios_tipo_actualizacion.Location = New System.Drawing.Point(390, 307)
        Me.txtComentarios_tipo_actualizacion.Name = "txtComentarios_tipo_actualizacion"
        Me.txtComentarios_tipo_actualizacion.Size = New System.Drawing.Size(240, 21)
        Me.txtComentarios_tipo_actualizacion.TabIndex = 23
        Me.txtComentarios_tipo_actualizacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'chkPlanificar_requerimientos
        '
        Me.chkPlanificar_requerimientos.Location = New System.Drawing.Point(10, 334)
        Me.chkPlanificar_requerimientos.Name = "chkPlanificar_requerimientos"
        Me.chkPlanificar_requerimientos.Size = New System.Drawing.Size(240, 21)
        Me.chkPlanificar_requerimientos.TabIndex = 24
        Me.chkPlanificar_requerimientos.Text = "Planificar requerimientos"
        Me.chkPlanificar_requerimientos.UseVisualStyleBackColor = True
        '
        'chkItem_departamento
        '
        Me.chkItem_departamento.Location = New System.Drawing.Point(390, 334)
        Me.chkItem_departamento.Name = "chkItem_departamento"
        Me.chkItem_departamento.Size = New System.Drawing.Size(240, 21)
        Me.chkItem_departamento.TabIndex = 25
        Me.chkItem_departamento.Text = "Item departamento"
        Me.chkItem_departamento.UseVisualStyleBackColor = True
        '
        'txtTipo_porcentaje_iva_cf
        '
        Me.txtTipo_porcentaje_iva_cf.Location = New System.Drawing.Point(10, 361)
        Me.txtTipo_porcentaje_iva_cf.Name = "txtTipo_porcentaje_iva_cf"
        Me.txtTipo_porcentaje_iva_cf.Size = New System.Drawing.Size(240, 21)
        Me.txtTipo_porcentaje_iva_cf.TabIndex = 26
        '
        'chkItem_produccion
        '
        Me.chkItem_produccion.Location = New System.Drawing.Point(390, 361)
        Me.chkItem_produccion.Name = "chkItem_produccion"
        Me.chkItem_produccion.Size = New System.Drawing.Size(240, 21)
        Me.chkItem_produccion.TabIndex = 27
        Me.chkItem_produccion.Text = "Item produccion"
        Me.chkItem_produccion.UseVisualStyleBackColor = True
        '
        'chkStock_por_proveedor
        '
        Me.chkStock_por_proveedor.Location = New System.Drawing.Point(10, 388)
        Me.chkStock_por_proveedor.Name = "chkStock_por_proveedor"
        Me.chkStock_por_proveedor.Size = New System.Drawing.Size(240, 21)
        Me.chkStock_por_proveedor.TabIndex = 28
        Me.chkStock_por_proveedor.Text = "Stock por proveedor"
        Me.chkStock_por_proveedor.UseVisualStyleBackColor = True
        '
        'cmdGenerarCodigoBarras
        '
        Me.cmdGenerarCodigoBarras.Location = New System.Drawing.Point(390, 388)
        Me.cmdGenerarCodigoBarras.Name = "cmdGenerarCodigoBarras"
        Me.cmdGenerarCodigoBarras.Size = New System.Drawing.Size(240, 21)
        Me.cmdGenerarCodigoBarras.TabIndex = 29
        Me.cmdGenerarCodigoBarras.Text = "Generar codigo barras"
        Me.cmdGenerarCodigoBarras.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(10, 415)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 21)
        Me.Label29.TabIndex = 30
        Me.Label29.Text = "Label29"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(390, 415)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 21)
        Me.Label21.TabIndex = 31
        Me.Label21.Text = "Label21"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(10, 442)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 21)
        Me.Label30.TabIndex = 32
        Me.Label30.Text = "Label30"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(390, 442)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 21)
        Me.Label24.TabIndex = 33
        Me.Label24.Text = "Label24"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(10, 469)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 21)
        Me.Label31.TabIndex = 34
        Me.Label31.Text = "Label31"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(390, 469)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(120, 21)
        Me.Label33.TabIndex = 35
        Me.Label33.Text = "Label33"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(10, 496)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(120, 21)
        Me.Label34.TabIndex = 36
        Me.Label34.Text = "Label34"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(390, 496)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 21)
        Me.Label36.TabIndex = 37
        Me.Label36.Text = "Label36"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(10, 523)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(120, 21)
        Me.Label35.TabIndex = 38
        Me.Label35.Text = "Label35"
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(390, 523)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(120, 21)
        Me.Label37.TabIndex = 39
        Me.Label37.Text = "Label37"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(10, 550)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(120, 21)
        Me.Label38.TabIndex = 40
        Me.Label38.Text = "Label38"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(390, 550)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 21)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "Label12"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(10, 577)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(120, 21)
        Me.Label41.TabIndex = 42
        Me.Label41.Text = "Label41"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(390, 577)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(120, 21)
        Me.Label40.TabIndex = 43
        Me.Label40.Text = "Label40"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(10, 604)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(120, 21)
        Me.Label39.TabIndex = 44
        Me.Label39.Text = "Label39"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(390, 604)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(120, 21)
        Me.Label42.TabIndex = 45
        Me.Label42.Text = "Label42"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 631)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 21)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "Label6"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(390, 631)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 21)
        Me.Label32.TabIndex = 47
        Me.Label32.Text = "Label32"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 658)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 21)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "Label3"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(390, 658)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(120, 21)
        Me.Label47.TabIndex = 49
        Me.Label47.Text = "Label47"
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(10, 685)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(120, 21)
        Me.Label56.TabIndex = 50
        Me.Label56.Text = "Label56"
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(390, 685)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(120, 21)
        Me.Label57.TabIndex = 51
        Me.Label57.Text = "Label57"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 712)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 21)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Label2"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(390, 712)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 21)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Label1"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 739)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 21)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "Label7"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(390, 739)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 21)
        Me.Label9.TabIndex = 55
        Me.Label9.Text = "Label9"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 766)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 21)
        Me.Label11.TabIndex = 56
        Me.Label11.Text = "Label11"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(390, 766)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 21)
        Me.Label13.TabIndex = 57
        Me.Label13.Text = "Label13"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(10, 793)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 21)
        Me.Label15.TabIndex = 58
        Me.Label15.Text = "Label15"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(390, 793)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 21)
        Me.Label16.TabIndex = 59
        Me.Label16.Text = "Label16"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 820)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 21)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "Label4"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(390, 820)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 21)
        Me.Label17.TabIndex = 61
        Me.Label17.Text = "Label17"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 847)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 21)
        Me.Label5.TabIndex = 62
        Me.Label5.Text = "Label5"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(390, 847)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 21)
        Me.Label18.TabIndex = 63
        Me.Label18.Text = "Label18"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(10, 874)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(120, 21)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "Label20"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(390, 874)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 21)
        Me.Label19.TabIndex = 65
        Me.Label19.Text = "Label19"
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(10, 901)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(120, 21)
        Me.Label58.TabIndex = 66
        Me.Label58.Text = "Label58"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(390, 901)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 21)
        Me.Label25.TabIndex = 67
        Me.Label25.Text = "Label25"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(10, 928)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 21)
        Me.Label27.TabIndex = 68
        Me.Label27.Text = "Label27"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(390, 928)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 21)
        Me.Label28.TabIndex = 69
        Me.Label28.Text = "Label28"
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(10, 955)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(120, 21)
        Me.Label43.TabIndex = 70
        Me.Label43.Text = "Label43"
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(390, 955)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 21)
        Me.Label44.TabIndex = 71
        Me.Label44.Text = "Label44"
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(10, 982)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(120, 21)
        Me.Label45.TabIndex = 72
        Me.Label45.Text = "Label45"
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(390, 982)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(120, 21)
        Me.Label46.TabIndex = 73
        Me.Label46.Text = "Label46"
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(10, 1009)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(120, 21)
        Me.Label48.TabIndex = 74
        Me.Label48.Text = "Label48"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(390, 1009)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(120, 21)
        Me.Label49.TabIndex = 75
        Me.Label49.Text = "Label49"
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(10, 1036)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(120, 21)
        Me.Label52.TabIndex = 76
        Me.Label52.Text = "Label52"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(390, 1036)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(120, 21)
        Me.Label54.TabIndex = 77
        Me.Label54.Text = "Label54"
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(10, 1063)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(120, 21)
        Me.Label50.TabIndex = 78
        Me.Label50.Text = "Label50"
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(390, 1063)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(120, 21)
        Me.Label55.TabIndex = 79
        Me.Label55.Text = "Label55"
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(10, 1090)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(120, 21)
        Me.Label53.TabIndex = 80
        Me.Label53.Text = "Label53"
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(390, 1090)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(120, 21)
        Me.Label59.TabIndex = 81
        Me.Label59.Text = "Label59"
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(10, 1117)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(120, 21)
        Me.Label60.TabIndex = 82
        Me.Label60.Text = "Label60"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(390, 1117)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 21)
        Me.Label14.TabIndex = 83
        Me.Label14.Text = "Label14"
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(10, 1144)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(120, 21)
        Me.Label61.TabIndex = 84
        Me.Label61.Text = "Label61"
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(390, 1144)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(120, 21)
        Me.Label63.TabIndex = 85
        Me.Label63.Text = "Label63"
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(10, 1171)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(120, 21)
        Me.Label65.TabIndex = 86
        Me.Label65.Text = "Label65"
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(390, 1171)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(120, 21)
        Me.Label66.TabIndex = 87
        Me.Label66.Text = "Label66"
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(10, 1198)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(120, 21)
        Me.Label64.TabIndex = 88
        Me.Label64.Text = "Label64"
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(390, 1198)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(120, 21)
        Me.Label68.TabIndex = 89
        Me.Label68.Text = "Label68"
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(10, 1225)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(120, 21)
        Me.Label67.TabIndex = 90
        Me.Label67.Text = "Label67"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(390, 1225)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 21)
        Me.Label8.TabIndex = 91
        Me.Label8.Text = "Label8"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(10, 1252)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 21)
        Me.Label22.TabIndex = 92
        Me.Label22.Text = "Label22"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(390, 1252)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 21)
        Me.Label10.TabIndex = 93
        Me.Label10.Text = "Label10"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(10, 1279)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 21)
        Me.Label26.TabIndex = 94
        Me.Label26.Text = "Label26"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(390, 1279)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 21)
        Me.Label23.TabIndex = 95
        Me.Label23.Text = "Label23"
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(10, 1306)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(120, 21)
        Me.Label51.TabIndex = 96
        Me.Label51.Text = "Label51"
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(390, 1306)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(120, 21)
        Me.Label62.TabIndex = 97
        Me.Label62.Text = "Label62"
        '
        'TabPageVentas
        '
        Me.TabPageVentas.Controls.Add(Me.ToolStrip1)
        Me.TabPageVentas.Controls.Add(Me.txtImpuesto_clygn)
        Me.TabPageVentas.Controls.Add(Me.txtImpuesto_th)
        Me.TabPageVentas.Controls.Add(Me.txtPorcentaje_costo)
        Me.TabPageVentas.Controls.Add(Me.txtImpuesto_interno_fijo)
        Me.TabPageVentas.Controls.Add(Me.dgPrecios)
        Me.TabPageVentas.Controls.Add(Me.txtPorcentaje_impuesto_interno)
        Me.TabPageVentas.Controls.Add(Me.PanelListaPrecios)
        Me.TabPageVentas.Controls.Add(Me.pnlMensajeRojoListaPrecios)
        Me.TabPageVentas.AutoScroll = True
        Me.TabPageVentas.Location = New System.Drawing.Point(4, 22)
        Me.TabPageVentas.Name = "TabPageVentas"
        Me.TabPageVentas.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageVentas.Size = New System.Drawing.Size(772, 414)
        Me.TabPageVentas.TabIndex = 1
        Me.TabPageVentas.Text = "Ventas"
        Me.TabPageVentas.UseVisualStyleBackColor = True
        '
        'txtImpuesto_clygn
        '
        Me.txtImpuesto_clygn.Location = New System.Drawing.Point(10, 35)
        Me.txtImpuesto_clygn.Name = "txtImpuesto_clygn"
        Me.txtImpuesto_clygn.Size = New System.Drawing.Size(240, 21)
        Me.txtImpuesto_clygn.TabIndex = 98
        '
        'txtImpuesto_th
        '
        Me.txtImpuesto_th.Location = New System.Drawing.Point(390, 35)
        Me.txtImpuesto_th.Name = "txtImpuesto_th"
        Me.txtImpuesto_th.Size = New System.Drawing.Size(240, 21)
        Me.txtImpuesto_th.TabIndex = 99
        '
        'txtPorcentaje_costo
        '
        Me.txtPorcentaje_costo.Location = New System.Drawing.Point(10, 62)
        Me.txtPorcentaje_costo.Name = "txtPorcentaje_costo"
        Me.txtPorcentaje_costo.Size = New System.Drawing.Size(240, 21)
        Me.txtPorcentaje_costo.TabIndex = 100
        Me.txtPorcentaje_costo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'txtImpuesto_interno_fijo
        '
        Me.txtImpuesto_interno_fijo.Location = New System.Drawing.Point(390, 62)
        Me.txtImpuesto_interno_fijo.Name = "txtImpuesto_interno_fijo"
        Me.txtImpuesto_interno_fijo.Size = New System.Drawing.Size(240, 21)
        Me.txtImpuesto_interno_fijo.TabIndex = 101
        '
        'dgPrecios
        '
        Me.dgPrecios.Location = New System.Drawing.Point(10, 89)
        Me.dgPrecios.Name = "dgPrecios"
        Me.dgPrecios.Size = New System.Drawing.Size(740, 200)
        Me.dgPrecios.TabIndex = 102
        '
        'txtPorcentaje_impuesto_interno
        '
        Me.txtPorcentaje_impuesto_interno.Location = New System.Drawing.Point(10, 299)
        Me.txtPorcentaje_impuesto_interno.Name = "txtPorcentaje_impuesto_interno"
        Me.txtPorcentaje_impuesto_interno.Size = New System.Drawing.Size(240, 21)
        Me.txtPorcentaje_impuesto_interno.TabIndex = 103
        '
        'PanelListaPrecios
        '
        Me.PanelListaPrecios.Location = New System.Drawing.Point(390, 299)
        Me.PanelListaPrecios.Name = "PanelListaPrecios"
        Me.PanelListaPrecios.Size = New System.Drawing.Size(240, 21)
        Me.PanelListaPrecios.TabIndex = 104
        '
        'pnlMensajeRojoListaPrecios
        '
        Me.pnlMensajeRojoListaPrecios.Location = New System.Drawing.Point(10, 326)
        Me.pnlMensajeRojoListaPrecios.Name = "pnlMensajeRojoListaPrecios"
        Me.pnlMensajeRojoListaPrecios.Size = New System.Drawing.Size(240, 21)
        Me.pnlMensajeRojoListaPrecios.TabIndex = 105
        '
        'TabPageCompra
        '
        Me.TabPageCompra.Controls.Add(Me.TabControl3)
        Me.TabPageCompra.AutoScroll = True
        Me.TabPageCompra.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCompra.Name = "TabPageCompra"
        Me.TabPageCompra.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCompra.Size = New System.Drawing.Size(772, 414)
        Me.TabPageCompra.TabIndex = 2
        Me.TabPageCompra.Text = "Compra"
        Me.TabPageCompra.UseVisualStyleBackColor = True
        '
        'TabPageSupermercados
        '
        Me.TabPageSupermercados.Controls.Add(Me.txtDescripcion_tique)
        Me.TabPageSupermercados.AutoScroll = True
        Me.TabPageSupermercados.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSupermercados.Name = "TabPageSupermercados"
        Me.TabPageSupermercados.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSupermercados.Size = New System.Drawing.Size(772, 414)
        Me.TabPageSupermercados.TabIndex = 3
        Me.TabPageSupermercados.Text = "Supermercados"
        Me.TabPageSupermercados.UseVisualStyleBackColor = True
        '
        'txtDescripcion_tique
        '
        Me.txtDescripcion_tique.Location = New System.Drawing.Point(10, 10)
        Me.txtDescripcion_tique.Name = "txtDescripcion_tique"
        Me.txtDescripcion_tique.Size = New System.Drawing.Size(240, 21)
        Me.txtDescripcion_tique.TabIndex = 106
        '
        'TabPageStock
        '
        Me.TabPageStock.Controls.Add(Me.txtDescripcion_item_stock)
        Me.TabPageStock.Controls.Add(Me.chkStock_por_lote)
        Me.TabPageStock.Controls.Add(Me.txtTiempo_resposicion)
        Me.TabPageStock.Controls.Add(Me.txtLote_pedido)
        Me.TabPageStock.Controls.Add(Me.txtUnidad_medida_lote_pedido)
        Me.TabPageStock.Controls.Add(Me.txtFormato_numero_lote)
        Me.TabPageStock.AutoScroll = True
        Me.TabPageStock.Location = New System.Drawing.Point(4, 22)
        Me.TabPageStock.Name = "TabPageStock"
        Me.TabPageStock.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageStock.Size = New System.Drawing.Size(772, 414)
        Me.TabPageStock.TabIndex = 4
        Me.TabPageStock.Text = "Stock"
        Me.TabPageStock.UseVisualStyleBackColor = True
        '
        'txtDescripcion_item_stock
        '
        Me.txtDescripcion_item_stock.Location = New System.Drawing.Point(10, 10)
        Me.txtDescripcion_item_stock.Name = "txtDescripcion_item_stock"
        Me.txtDescripcion_item_stock.Size = New System.Drawing.Size(240, 21)
        Me.txtDescripcion_item_stock.TabIndex = 107
        Me.txtDescripcion_item_stock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'chkStock_por_lote
        '
        Me.chkStock_por_lote.Location = New System.Drawing.Point(390, 10)
        Me.chkStock_por_lote.Name = "chkStock_por_lote"
        Me.chkStock_por_lote.Size = New System.Drawing.Size(240, 21)
        Me.chkStock_por_lote.TabIndex = 108
        Me.chkStock_por_lote.Text = "Stock por lote"
        Me.chkStock_por_lote.UseVisualStyleBackColor = True
        '
        'txtTiempo_resposicion
        '
        Me.txtTiempo_resposicion.Location = New System.Drawing.Point(10, 37)
        Me.txtTiempo_resposicion.Name = "txtTiempo_resposicion"
        Me.txtTiempo_resposicion.Size = New System.Drawing.Size(240, 21)
        Me.txtTiempo_resposicion.TabIndex = 109
        '
        'txtLote_pedido
        '
        Me.txtLote_pedido.Location = New System.Drawing.Point(390, 37)
        Me.txtLote_pedido.Name = "txtLote_pedido"
        Me.txtLote_pedido.Size = New System.Drawing.Size(240, 21)
        Me.txtLote_pedido.TabIndex = 110
        '
        'txtUnidad_medida_lote_pedido
        '
        Me.txtUnidad_medida_lote_pedido.Location = New System.Drawing.Point(10, 64)
        Me.txtUnidad_medida_lote_pedido.Name = "txtUnidad_medida_lote_pedido"
        Me.txtUnidad_medida_lote_pedido.Size = New System.Drawing.Size(240, 21)
        Me.txtUnidad_medida_lote_pedido.TabIndex = 111
        Me.txtUnidad_medida_lote_pedido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'txtFormato_numero_lote
        '
        Me.txtFormato_numero_lote.Location = New System.Drawing.Point(390, 64)
        Me.txtFormato_numero_lote.Name = "txtFormato_numero_lote"
        Me.txtFormato_numero_lote.Size = New System.Drawing.Size(240, 21)
        Me.txtFormato_numero_lote.TabIndex = 112
        '
        'TabPageContabilidad
        '
        Me.TabPageContabilidad.Location = New System.Drawing.Point(4, 22)
        Me.TabPageContabilidad.Name = "TabPageContabilidad"
        Me.TabPageContabilidad.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageContabilidad.Size = New System.Drawing.Size(772, 414)
        Me.TabPageContabilidad.TabIndex = 5
        Me.TabPageContabilidad.Text = "Contabilidad"
        Me.TabPageContabilidad.UseVisualStyleBackColor = True
        '
        'TabPageCostos
        '
        Me.TabPageCostos.Controls.Add(Me.cmdModificar_precio_costo)
        Me.TabPageCostos.Controls.Add(Me.txtDescripcion_cuenta_costos)
        Me.TabPageCostos.Controls.Add(Me.cmdBuscarCuentaCostos)
        Me.TabPageCostos.Controls.Add(Me.txtCodigo_cuenta_costos)
        Me.TabPageCostos.Controls.Add(Me.txtCoeficiente_unidad_medida)
        Me.TabPageCostos.Controls.Add(Me.txtPrecio_costo)
        Me.TabPageCostos.Controls.Add(Me.chkCompra_genera_asiento_costo)
        Me.TabPageCostos.Controls.Add(Me.chkProvision_genera_asiento_costo)
        Me.TabPageCostos.AutoScroll = True
        Me.TabPageCostos.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCostos.Name = "TabPageCostos"
        Me.TabPageCostos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCostos.Size = New System.Drawing.Size(772, 414)
        Me.TabPageCostos.TabIndex = 6
        Me.TabPageCostos.Text = "Costos"
        Me.TabPageCostos.UseVisualStyleBackColor = True
        '
        'cmdModificar_precio_costo
        '
        Me.cmdModificar_precio_costo.Location = New System.Drawing.Point(10, 10)
        Me.cmdModificar_precio_costo.Name = "cmdModificar_precio_costo"
        Me.cmdModificar_precio_costo.Size = New System.Drawing.Size(240, 21)
        Me.cmdModificar_precio_costo.TabIndex = 113
        Me.cmdModificar_precio_costo.Text = "Modificar precio costo"
        Me.cmdModificar_precio_costo.UseVisualStyleBackColor = True
        '
        'txtDescripcion_cuenta_costos
        '
        Me.txtDescripcion_cuenta_costos.Location = New System.Drawing.Point(390, 10)
        Me.txtDescripcion_cuenta_costos.Name = "txtDescripcion_cuenta_costos"
        Me.txtDescripcion_cuenta_costos.Size = New System.Drawing.Size(240, 21)
        Me.txtDescripcion_cuenta_costos.TabIndex = 114
        Me.txtDescripcion_cuenta_costos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'cmdBuscarCuentaCostos
        '
        Me.cmdBuscarCuentaCostos.Location = New System.Drawing.Point(10, 37)
        Me.cmdBuscarCuentaCostos.Name = "cmdBuscarCuentaCostos"
        Me.cmdBuscarCuentaCostos.Size = New System.Drawing.Size(240, 21)
        Me.cmdBuscarCuentaCostos.TabIndex = 115
        Me.cmdBuscarCuentaCostos.Text = "Buscar cuenta costos"
        Me.cmdBuscarCuentaCostos.UseVisualStyleBackColor = True
        '
        'txtCodigo_cuenta_costos
        '
        Me.txtCodigo_cuenta_costos.Location = New System.Drawing.Point(390, 37)
        Me.txtCodigo_cuenta_costos.Name = "txtCodigo_cuenta_costos"
        Me.txtCodigo_cuenta_costos.Size = New System.Drawing.Size(240, 21)
        Me.txtCodigo_cuenta_costos.TabIndex = 116
        '
        'txtCoeficiente_unidad_medida
        '
        Me.txtCoeficiente_unidad_medida.Location = New System.Drawing.Point(10, 64)
        Me.txtCoeficiente_unidad_medida.Name = "txtCoeficiente_unidad_medida"
        Me.txtCoeficiente_unidad_medida.Size = New System.Drawing.Size(240, 21)
        Me.txtCoeficiente_unidad_medida.TabIndex = 117
        '
        'txtPrecio_costo
        '
        Me.txtPrecio_costo.Location = New System.Drawing.Point(390, 64)
        Me.txtPrecio_costo.Name = "txtPrecio_costo"
        Me.txtPrecio_costo.Size = New System.Drawing.Size(240, 21)
        Me.txtPrecio_costo.TabIndex = 118
        Me.txtPrecio_costo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'chkCompra_genera_asiento_costo
        '
        Me.chkCompra_genera_asiento_costo.Location = New System.Drawing.Point(10, 91)
        Me.chkCompra_genera_asiento_costo.Name = "chkCompra_genera_asiento_costo"
        Me.chkCompra_genera_asiento_costo.Size = New System.Drawing.Size(240, 21)
        Me.chkCompra_genera_asiento_costo.TabIndex = 119
        Me.chkCompra_genera_asiento_costo.Text = "Compra genera asiento costo"
        Me.chkCompra_genera_asiento_costo.UseVisualStyleBackColor = True
        '
        'chkProvision_genera_asiento_costo
        '
        Me.chkProvision_genera_asiento_costo.Location = New System.Drawing.Point(390, 91)
        Me.chkProvision_genera_asiento_costo.Name = "chkProvision_genera_asiento_costo"
        Me.chkProvision_genera_asiento_costo.Size = New System.Drawing.Size(240, 21)
        Me.chkProvision_genera_asiento_costo.TabIndex = 120
        Me.chkProvision_genera_asiento_costo.Text = "Provision genera asiento costo"
        Me.chkProvision_genera_asiento_costo.UseVisualStyleBackColor = True
        '
        'TabPageBulto
        '
        Me.TabPageBulto.Controls.Add(Me.dgBulto)
        Me.TabPageBulto.Controls.Add(Me.chkBulto)
        Me.TabPageBulto.AutoScroll = True
        Me.TabPageBulto.Location = New System.Drawing.Point(4, 22)
        Me.TabPageBulto.Name = "TabPageBulto"
        Me.TabPageBulto.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageBulto.Size = New System.Drawing.Size(772, 414)
        Me.TabPageBulto.TabIndex = 7
        Me.TabPageBulto.Text = "Bulto"
        Me.TabPageBulto.UseVisualStyleBackColor = True
        '
        'dgBulto
        '
        Me.dgBulto.Location = New System.Drawing.Point(10, 10)
        Me.dgBulto.Name = "dgBulto"
        Me.dgBulto.Size = New System.Drawing.Size(740, 200)
        Me.dgBulto.TabIndex = 121
        '
        'chkBulto
        '
        Me.chkBulto.Location = New System.Drawing.Point(10, 220)
        Me.chkBulto.Name = "chkBulto"
        Me.chkBulto.Size = New System.Drawing.Size(240, 21)
        Me.chkBulto.TabIndex = 122
        Me.chkBulto.Text = "Bulto"
        Me.chkBulto.UseVisualStyleBackColor = True
        '
        'TabPageYerbaMate
        '
        Me.TabPageYerbaMate.Controls.Add(Me.txtTipo_liquidacion)
        Me.TabPageYerbaMate.Controls.Add(Me.chkMantener_ctacte_cuadrilleros)
        Me.TabPageYerbaMate.AutoScroll = True
        Me.TabPageYerbaMate.Location = New System.Drawing.Point(4, 22)
        Me.TabPageYerbaMate.Name = "TabPageYerbaMate"
        Me.TabPageYerbaMate.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageYerbaMate.Size = New System.Drawing.Size(772, 414)
        Me.TabPageYerbaMate.TabIndex = 8
        Me.TabPageYerbaMate.Text = "Yerba mate"
        Me.TabPageYerbaMate.UseVisualStyleBackColor = True
        '
        'txtTipo_liquidacion
        '
        Me.txtTipo_liquidacion.Location = New System.Drawing.Point(10, 10)
        Me.txtTipo_liquidacion.Name = "txtTipo_liquidacion"
        Me.txtTipo_liquidacion.Size = New System.Drawing.Size(240, 21)
        Me.txtTipo_liquidacion.TabIndex = 123
        '
        'chkMantener_ctacte_cuadrilleros
        '
        Me.chkMantener_ctacte_cuadrilleros.Location = New System.Drawing.Point(390, 10)
        Me.chkMantener_ctacte_cuadrilleros.Name = "chkMantener_ctacte_cuadrilleros"
        Me.chkMantener_ctacte_cuadrilleros.Size = New System.Drawing.Size(240, 21)
        Me.chkMantener_ctacte_cuadrilleros.TabIndex = 124
        Me.chkMantener_ctacte_cuadrilleros.Text = "Mantener ctacte cuadrilleros"
        Me.chkMantener_ctacte_cuadrilleros.UseVisualStyleBackColor = True
        '
        'TabPageProduccion
        '
        Me.TabPageProduccion.Location = New System.Drawing.Point(4, 22)
        Me.TabPageProduccion.Name = "TabPageProduccion"
        Me.TabPageProduccion.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageProduccion.Size = New System.Drawing.Size(772, 414)
        Me.TabPageProduccion.TabIndex = 9
        Me.TabPageProduccion.Text = "Produccion"
        Me.TabPageProduccion.UseVisualStyleBackColor = True
        '
        'TabPageDatosProducto
        '
        Me.TabPageDatosProducto.Controls.Add(Me.txtPrecio_compra)
        Me.TabPageDatosProducto.Controls.Add(Me.txtUnidad_medida_compra)
        Me.TabPageDatosProducto.Controls.Add(Me.txtFecha_precio_compra)
        Me.TabPageDatosProducto.Controls.Add(Me.txtTipo_credito_fiscal_iva)
        Me.TabPageDatosProducto.AutoScroll = True
        Me.TabPageDatosProducto.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDatosProducto.Name = "TabPageDatosProducto"
        Me.TabPageDatosProducto.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDatosProducto.Size = New System.Drawing.Size(772, 414)
        Me.TabPageDatosProducto.TabIndex = 10
        Me.TabPageDatosProducto.Text = "Datos producto"
        Me.TabPageDatosProducto.UseVisualStyleBackColor = True
        '
        'txtPrecio_compra
        '
        Me.txtPrecio_compra.Location = New System.Drawing.Point(10, 10)
        Me.txtPrecio_compra.Name = "txtPrecio_compra"
        Me.txtPrecio_compra.Size = New System.Drawing.Size(240, 21)
        Me.txtPrecio_compra.TabIndex = 125
        Me.txtPrecio_compra.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'txtUnidad_medida_compra
        '
        Me.txtUnidad_medida_compra.Location = New System.Drawing.Point(390, 10)
        Me.txtUnidad_medida_compra.Name = "txtUnidad_medida_compra"
        Me.txtUnidad_medida_compra.Size = New System.Drawing.Size(240, 21)
        Me.txtUnidad_medida_compra.TabIndex = 126
        '
        'txtFecha_precio_compra
        '
        Me.txtFecha_precio_compra.Location = New System.Drawing.Point(10, 37)
        Me.txtFecha_precio_compra.Name = "txtFecha_precio_compra"
        Me.txtFecha_precio_compra.Size = New System.Drawing.Size(240, 21)
        Me.txtFecha_precio_compra.TabIndex = 127
        Me.txtFecha_precio_compra.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'txtTipo_credito_fiscal_iva
        '
        Me.txtTipo_credito_fiscal_iva.Location = New System.Drawing.Point(390, 37)
        Me.txtTipo_credito_fiscal_iva.Name = "txtTipo_credito_fiscal_iva"
        Me.txtTipo_credito_fiscal_iva.Size = New System.Drawing.Size(240, 21)
        Me.txtTipo_credito_fiscal_iva.TabIndex = 128
        '
        'TabPageCosto
        '
        Me.TabPageCosto.Controls.Add(Me.txtTipo_actualizacion_precio_compra)
        Me.TabPageCosto.AutoScroll = True
        Me.TabPageCosto.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCosto.Name = "TabPageCosto"
        Me.TabPageCosto.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCosto.Size = New System.Drawing.Size(772, 414)
        Me.TabPageCosto.TabIndex = 11
        Me.TabPageCosto.Text = "Costo"
        Me.TabPageCosto.UseVisualStyleBackColor = True
        '
        'txtTipo_actualizacion_precio_compra
        '
        Me.txtTipo_actualizacion_precio_compra.Location = New System.Drawing.Point(10, 10)
        Me.txtTipo_actualizacion_precio_compra.Name = "txtTipo_actualizacion_precio_compra"
        Me.txtTipo_actualizacion_precio_compra.Size = New System.Drawing.Size(240, 21)
        Me.txtTipo_actualizacion_precio_compra.TabIndex = 129
        '
        'TabPagelListaPrecios
        '
        Me.TabPagelListaPrecios.Location = New System.Drawing.Point(4, 22)
        Me.TabPagelListaPrecios.Name = "TabPagelListaPrecios"
        Me.TabPagelListaPrecios.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagelListaPrecios.Size = New System.Drawing.Size(772, 414)
        Me.TabPagelListaPrecios.TabIndex = 12
        Me.TabPagelListaPrecios.Text = "Lista precios"
        Me.TabPagelListaPrecios.UseVisualStyleBackColor = True
        '
        'txtTitulo
        '
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(784, 40)
        Me.txtTitulo.TabIndex = 130
        Me.txtTitulo.Text = "Items de venta"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(10, 505)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(180, 21)
        Me.Panel1.TabIndex = 131
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(200, 505)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(180, 21)
        Me.cmdCancelar.TabIndex = 132
        Me.cmdCancelar.Text = "Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdGrabar
        '
        Me.cmdGrabar.Location = New System.Drawing.Point(390, 505)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(180, 21)
        Me.cmdGrabar.TabIndex = 133
        Me.cmdGrabar.Text = "Grabar"
        Me.cmdGrabar.UseVisualStyleBackColor = True
        '
        'frmArchivos_items_venta_grabar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdGrabar)
        Me.KeyPreview = True
        Me.Name = "frmArchivos_items_venta_grabar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Items de venta"
        Me.TabPageProduccion.ResumeLayout(False)
        Me.TabPageProduccion.PerformLayout()
        Me.dgBulto.ResumeLayout(False)
        Me.ComboToolStrip1.ResumeLayout(False)
        Me.ComboToolStrip1.PerformLayout()
        Me.TabPageBulto.ResumeLayout(False)
        Me.TabPageBulto.PerformLayout()
        Me.pnlMensajeRojoListaPrecios.ResumeLayout(False)
        Me.pnlMensajeRojoListaPrecios.PerformLayout()
        Me.TabPageContabilidad.ResumeLayout(False)
        Me.TabPageContabilidad.PerformLayout()
        Me.PanelListaPrecios.ResumeLayout(False)
        Me.PanelListaPrecios.PerformLayout()
        Me.TabPageYerbaMate.ResumeLayout(False)
        Me.TabPageYerbaMate.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.dgPrecios.ResumeLayout(False)
        Me.TabPagelListaPrecios.ResumeLayout(False)
        Me.TabPagelListaPrecios.PerformLayout()
        Me.TabPageGeneral.ResumeLayout(False)
        Me.TabPageGeneral.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabPageCosto.ResumeLayout(False)
        Me.TabPageCosto.PerformLayout()
        Me.TabPageDatosProducto.ResumeLayout(False)
        Me.TabPageDatosProducto.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPageCostos.ResumeLayout(False)
        Me.TabPageCostos.PerformLayout()
        Me.TabPageSupermercados.ResumeLayout(False)
        Me.TabPageSupermercados.PerformLayout()
        Me.TabPageStock.ResumeLayout(False)
        Me.TabPageStock.PerformLayout()
        Me.TabPageCompra.ResumeLayout(False)
        Me.TabPageCompra.PerformLayout()
        Me.TabPageVentas.ResumeLayout(False)
        Me.TabPageVentas.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
