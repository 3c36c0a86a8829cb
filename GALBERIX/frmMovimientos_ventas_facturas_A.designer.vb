Partial Class frmMovimientos_ventas_facturas_A
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_ventas_facturas_A))
        Me.txtTipo_condicion_iva = New System.Windows.Forms.ComboBox()
        Me.txtNumero_documento = New System.Windows.Forms.TextBox()
        Me.txtTipo_documento = New System.Windows.Forms.ComboBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AgregarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtImporte_total = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdNuevo_cliente = New System.Windows.Forms.Button()
        Me.txtTipo_condicion_venta = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtSigno_moneda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTipo_moneda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtCotizacion_moneda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtMail = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtCalle = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtLocalidad = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCP = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.opCliente_eventual = New System.Windows.Forms.RadioButton()
        Me.opCliente_registrado = New System.Windows.Forms.RadioButton()
        Me.txtNumero_cliente = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.PanelCargaAutomatico = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdSolicitarCAE = New System.Windows.Forms.Button()
        Me.cmdImprimirImpresoraFiscal = New System.Windows.Forms.Button()
        Me.cmdImprimirImpresoraWindows = New System.Windows.Forms.Button()
        Me.txtImporte_iva = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtImporte_subtotal = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtPiso = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtNumero_casa = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtDpto = New System.Windows.Forms.TextBox()
        Me.txtCodigo_provincia = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtImporte_impuestos_internos = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtCodigo_lista_precios = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.txtImporte_otros_impuestos = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcRenglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_item_stock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_unidad_medida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcUnidad_medida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio_neto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio_final = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_bonificacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_bonificacion_neto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_bonificacion_final = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_porcentaje_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total_neto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total_final = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total_exacto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCantidad_remitida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo_actividad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCantidad_rechazado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_impuesto_interno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImpuesto_interno_fijo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImpuesto_iclygn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImpuesto_th = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio_tabla_items = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo_lista_precios = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_lote = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtImporte_descuento = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPorcentaje_descuento = New System.Windows.Forms.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.MonedaToolStripButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.MonedaLocalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipoMonedaExtranjeraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClientesToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgregarClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesdeServidorAFIPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeneficioDto5672019ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.AsociarComprobantesToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarItemVentaToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.QuitarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpuestosToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImputacionPedidosToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ImputarRemitosToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ImputarFacturaConDiferenciasToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.PanelEscaner = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtEscaner = New System.Windows.Forms.TextBox()
        Me.txtImporte_impuesto_th = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtImporte_impuesto_iclygn = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NumeroVendedorToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PuntoVentaToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NumeroCajaToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ResumenCuentaToolStripStatusLabel2_titulo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ResumenCuentaToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CantidadEscaner1ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CantidadEscaner2ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdBuscarCliente = New System.Windows.Forms.Button()
        Me.DataSetORDENES_PAGO1 = New Fenix_Datos_GT.DataSetORDENES_PAGO()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.PanelCargaAutomatico.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelEscaner.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        CType(Me.DataSetORDENES_PAGO1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtTipo_condicion_iva
        '
        Me.txtTipo_condicion_iva.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTipo_condicion_iva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_condicion_iva.FormattingEnabled = True
        Me.txtTipo_condicion_iva.Location = New System.Drawing.Point(236, 208)
        Me.txtTipo_condicion_iva.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTipo_condicion_iva.Name = "txtTipo_condicion_iva"
        Me.txtTipo_condicion_iva.Size = New System.Drawing.Size(425, 24)
        Me.txtTipo_condicion_iva.TabIndex = 4
        '
        'txtNumero_documento
        '
        Me.txtNumero_documento.Location = New System.Drawing.Point(236, 176)
        Me.txtNumero_documento.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNumero_documento.MaxLength = 15
        Me.txtNumero_documento.Name = "txtNumero_documento"
        Me.txtNumero_documento.Size = New System.Drawing.Size(140, 22)
        Me.txtNumero_documento.TabIndex = 3
        '
        'txtTipo_documento
        '
        Me.txtTipo_documento.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipo_documento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_documento.FormattingEnabled = True
        Me.txtTipo_documento.Location = New System.Drawing.Point(385, 175)
        Me.txtTipo_documento.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTipo_documento.Name = "txtTipo_documento"
        Me.txtTipo_documento.Size = New System.Drawing.Size(276, 24)
        Me.txtTipo_documento.TabIndex = 3
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarToolStripMenuItem, Me.ModificarToolStripMenuItem, Me.BorrarToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(147, 82)
        '
        'AgregarToolStripMenuItem
        '
        Me.AgregarToolStripMenuItem.Image = My.Resources.Resources.document_new
        Me.AgregarToolStripMenuItem.Name = "AgregarToolStripMenuItem"
        Me.AgregarToolStripMenuItem.Size = New System.Drawing.Size(146, 26)
        Me.AgregarToolStripMenuItem.Text = "&Agregar"
        '
        'ModificarToolStripMenuItem
        '
        Me.ModificarToolStripMenuItem.Image = My.Resources.Resources.document_edit
        Me.ModificarToolStripMenuItem.Name = "ModificarToolStripMenuItem"
        Me.ModificarToolStripMenuItem.Size = New System.Drawing.Size(146, 26)
        Me.ModificarToolStripMenuItem.Text = "&Modificar"
        '
        'BorrarToolStripMenuItem
        '
        Me.BorrarToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.BorrarToolStripMenuItem.Name = "BorrarToolStripMenuItem"
        Me.BorrarToolStripMenuItem.Size = New System.Drawing.Size(146, 26)
        Me.BorrarToolStripMenuItem.Text = "&Quitar"
        '
        'txtImporte_total
        '
        Me.txtImporte_total.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_total.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtImporte_total.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_total.ForeColor = System.Drawing.Color.White
        Me.txtImporte_total.Location = New System.Drawing.Point(1173, 553)
        Me.txtImporte_total.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtImporte_total.Name = "txtImporte_total"
        Me.txtImporte_total.Size = New System.Drawing.Size(181, 32)
        Me.txtImporte_total.TabIndex = 10054
        Me.txtImporte_total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.BackColor = System.Drawing.Color.White
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(1172, 533)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(181, 52)
        Me.Label23.TabIndex = 10055
        Me.Label23.Text = "TOTAL"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdNuevo_cliente
        '
        Me.cmdNuevo_cliente.BackColor = System.Drawing.Color.Transparent
        Me.cmdNuevo_cliente.BackgroundImage = My.Resources.Resources.document_new
        Me.cmdNuevo_cliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNuevo_cliente.FlatAppearance.BorderSize = 0
        Me.cmdNuevo_cliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo_cliente.ImageKey = "CP 09.ico"
        Me.cmdNuevo_cliente.Location = New System.Drawing.Point(389, 87)
        Me.cmdNuevo_cliente.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdNuevo_cliente.Name = "cmdNuevo_cliente"
        Me.cmdNuevo_cliente.Size = New System.Drawing.Size(27, 22)
        Me.cmdNuevo_cliente.TabIndex = 2
        Me.cmdNuevo_cliente.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdNuevo_cliente, "Permite agregar un cliente nuevo.")
        Me.cmdNuevo_cliente.UseVisualStyleBackColor = False
        '
        'txtTipo_condicion_venta
        '
        Me.txtTipo_condicion_venta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_condicion_venta.FormattingEnabled = True
        Me.txtTipo_condicion_venta.Location = New System.Drawing.Point(236, 239)
        Me.txtTipo_condicion_venta.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTipo_condicion_venta.Name = "txtTipo_condicion_venta"
        Me.txtTipo_condicion_venta.Size = New System.Drawing.Size(425, 24)
        Me.txtTipo_condicion_venta.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 178)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(186, 17)
        Me.Label7.TabIndex = 10065
        Me.Label7.Text = "NUMERO DE DOCUMENTO"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(8, 146)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(189, 17)
        Me.Label1.TabIndex = 10066
        Me.Label1.Text = "NOMBRE O RAZON SOCIAL"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 212)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 17)
        Me.Label3.TabIndex = 10067
        Me.Label3.Text = "CONDICION IVA"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(8, 244)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(157, 17)
        Me.Label6.TabIndex = 10069
        Me.Label6.Text = "CONDICION DE VENTA"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel7, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.txtSigno_moneda, Me.txtTipo_moneda, Me.ToolStripStatusLabel6, Me.txtCotizacion_moneda, Me.ToolStripStatusLabel9, Me.txtMail})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 675)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1360, 29)
        Me.StatusStrip1.TabIndex = 10070
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(87, 24)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel7.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(104, 24)
        Me.ToolStripStatusLabel7.Text = "INS - Agregar"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(118, 24)
        Me.ToolStripStatusLabel2.Text = "F12 -> Terminar"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(77, 24)
        Me.ToolStripStatusLabel3.Text = "MONEDA"
        '
        'txtSigno_moneda
        '
        Me.txtSigno_moneda.AutoSize = False
        Me.txtSigno_moneda.Name = "txtSigno_moneda"
        Me.txtSigno_moneda.Size = New System.Drawing.Size(40, 24)
        Me.txtSigno_moneda.Text = "PES"
        Me.txtSigno_moneda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTipo_moneda
        '
        Me.txtTipo_moneda.AutoSize = False
        Me.txtTipo_moneda.Name = "txtTipo_moneda"
        Me.txtTipo_moneda.Size = New System.Drawing.Size(50, 24)
        Me.txtTipo_moneda.Text = "001"
        Me.txtTipo_moneda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtTipo_moneda.Visible = False
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(71, 24)
        Me.ToolStripStatusLabel6.Text = "COTIZA $"
        '
        'txtCotizacion_moneda
        '
        Me.txtCotizacion_moneda.AutoSize = False
        Me.txtCotizacion_moneda.Name = "txtCotizacion_moneda"
        Me.txtCotizacion_moneda.Size = New System.Drawing.Size(50, 24)
        Me.txtCotizacion_moneda.Text = "1.0000"
        Me.txtCotizacion_moneda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel9.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(47, 24)
        Me.ToolStripStatusLabel9.Text = "MAIL"
        '
        'txtMail
        '
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(123, 24)
        Me.txtMail.Text = "@                         "
        '
        'txtCalle
        '
        Me.txtCalle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCalle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCalle.Location = New System.Drawing.Point(872, 140)
        Me.txtCalle.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCalle.MaxLength = 50
        Me.txtCalle.Name = "txtCalle"
        Me.txtCalle.Size = New System.Drawing.Size(483, 22)
        Me.txtCalle.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(693, 148)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 17)
        Me.Label11.TabIndex = 10081
        Me.Label11.Text = "CALLE"
        '
        'txtLocalidad
        '
        Me.txtLocalidad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocalidad.Location = New System.Drawing.Point(872, 206)
        Me.txtLocalidad.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLocalidad.MaxLength = 40
        Me.txtLocalidad.Name = "txtLocalidad"
        Me.txtLocalidad.Size = New System.Drawing.Size(257, 22)
        Me.txtLocalidad.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(693, 209)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 17)
        Me.Label12.TabIndex = 10083
        Me.Label12.Text = "LOCALIDAD"
        '
        'txtCP
        '
        Me.txtCP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCP.Location = New System.Drawing.Point(1224, 206)
        Me.txtCP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCP.MaxLength = 5
        Me.txtCP.Name = "txtCP"
        Me.txtCP.Size = New System.Drawing.Size(129, 22)
        Me.txtCP.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(1163, 209)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(26, 17)
        Me.Label13.TabIndex = 10085
        Me.Label13.Text = "CP"
        '
        'opCliente_eventual
        '
        Me.opCliente_eventual.AutoSize = True
        Me.opCliente_eventual.ForeColor = System.Drawing.Color.Navy
        Me.opCliente_eventual.Location = New System.Drawing.Point(580, 89)
        Me.opCliente_eventual.Margin = New System.Windows.Forms.Padding(4)
        Me.opCliente_eventual.Name = "opCliente_eventual"
        Me.opCliente_eventual.Size = New System.Drawing.Size(84, 21)
        Me.opCliente_eventual.TabIndex = 10104
        Me.opCliente_eventual.Text = "Eventual"
        Me.opCliente_eventual.UseVisualStyleBackColor = True
        '
        'opCliente_registrado
        '
        Me.opCliente_registrado.AutoSize = True
        Me.opCliente_registrado.Checked = True
        Me.opCliente_registrado.ForeColor = System.Drawing.Color.Navy
        Me.opCliente_registrado.Location = New System.Drawing.Point(435, 89)
        Me.opCliente_registrado.Margin = New System.Windows.Forms.Padding(4)
        Me.opCliente_registrado.Name = "opCliente_registrado"
        Me.opCliente_registrado.Size = New System.Drawing.Size(140, 21)
        Me.opCliente_registrado.TabIndex = 10103
        Me.opCliente_registrado.TabStop = True
        Me.opCliente_registrado.Text = "Cliente registrado"
        Me.opCliente_registrado.UseVisualStyleBackColor = True
        '
        'txtNumero_cliente
        '
        Me.txtNumero_cliente.Location = New System.Drawing.Point(236, 87)
        Me.txtNumero_cliente.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNumero_cliente.MaxLength = 10
        Me.txtNumero_cliente.Name = "txtNumero_cliente"
        Me.txtNumero_cliente.Size = New System.Drawing.Size(105, 22)
        Me.txtNumero_cliente.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(8, 92)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(107, 17)
        Me.Label14.TabIndex = 10102
        Me.Label14.Text = "Nº DE CLIENTE"
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(1360, 46)
        Me.txtTitulo.TabIndex = 10105
        Me.txtTitulo.Text = "FACTURA A"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelCargaAutomatico
        '
        Me.PanelCargaAutomatico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCargaAutomatico.BackColor = System.Drawing.SystemColors.Control
        Me.PanelCargaAutomatico.Controls.Add(Me.cmdCancelar)
        Me.PanelCargaAutomatico.Controls.Add(Me.cmdSolicitarCAE)
        Me.PanelCargaAutomatico.Controls.Add(Me.cmdImprimirImpresoraFiscal)
        Me.PanelCargaAutomatico.Controls.Add(Me.cmdImprimirImpresoraWindows)
        Me.PanelCargaAutomatico.Location = New System.Drawing.Point(0, 588)
        Me.PanelCargaAutomatico.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelCargaAutomatico.Name = "PanelCargaAutomatico"
        Me.PanelCargaAutomatico.Size = New System.Drawing.Size(1353, 55)
        Me.PanelCargaAutomatico.TabIndex = 10122
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.Location = New System.Drawing.Point(1200, 9)
        Me.cmdCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(147, 34)
        Me.cmdCancelar.TabIndex = 10126
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdSolicitarCAE
        '
        Me.cmdSolicitarCAE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSolicitarCAE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSolicitarCAE.Location = New System.Drawing.Point(1045, 9)
        Me.cmdSolicitarCAE.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSolicitarCAE.Name = "cmdSolicitarCAE"
        Me.cmdSolicitarCAE.Size = New System.Drawing.Size(147, 34)
        Me.cmdSolicitarCAE.TabIndex = 10127
        Me.cmdSolicitarCAE.Text = "&Solicitar CAE"
        Me.cmdSolicitarCAE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSolicitarCAE.UseVisualStyleBackColor = True
        '
        'cmdImprimirImpresoraFiscal
        '
        Me.cmdImprimirImpresoraFiscal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImprimirImpresoraFiscal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImprimirImpresoraFiscal.Location = New System.Drawing.Point(1045, 9)
        Me.cmdImprimirImpresoraFiscal.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdImprimirImpresoraFiscal.Name = "cmdImprimirImpresoraFiscal"
        Me.cmdImprimirImpresoraFiscal.Size = New System.Drawing.Size(147, 34)
        Me.cmdImprimirImpresoraFiscal.TabIndex = 0
        Me.cmdImprimirImpresoraFiscal.Text = "&Imprimir"
        Me.cmdImprimirImpresoraFiscal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdImprimirImpresoraFiscal.UseVisualStyleBackColor = True
        '
        'cmdImprimirImpresoraWindows
        '
        Me.cmdImprimirImpresoraWindows.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImprimirImpresoraWindows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImprimirImpresoraWindows.Location = New System.Drawing.Point(1045, 9)
        Me.cmdImprimirImpresoraWindows.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdImprimirImpresoraWindows.Name = "cmdImprimirImpresoraWindows"
        Me.cmdImprimirImpresoraWindows.Size = New System.Drawing.Size(147, 34)
        Me.cmdImprimirImpresoraWindows.TabIndex = 0
        Me.cmdImprimirImpresoraWindows.Text = "&Imprimir"
        Me.cmdImprimirImpresoraWindows.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdImprimirImpresoraWindows.UseVisualStyleBackColor = True
        '
        'txtImporte_iva
        '
        Me.txtImporte_iva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_iva.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtImporte_iva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_iva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_iva.ForeColor = System.Drawing.Color.White
        Me.txtImporte_iva.Location = New System.Drawing.Point(273, 553)
        Me.txtImporte_iva.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtImporte_iva.Name = "txtImporte_iva"
        Me.txtImporte_iva.Size = New System.Drawing.Size(140, 32)
        Me.txtImporte_iva.TabIndex = 10129
        Me.txtImporte_iva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(273, 533)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(140, 52)
        Me.Label16.TabIndex = 10130
        Me.Label16.Text = "IVA"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtImporte_subtotal
        '
        Me.txtImporte_subtotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_subtotal.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtImporte_subtotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_subtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_subtotal.ForeColor = System.Drawing.Color.White
        Me.txtImporte_subtotal.Location = New System.Drawing.Point(4, 553)
        Me.txtImporte_subtotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtImporte_subtotal.Name = "txtImporte_subtotal"
        Me.txtImporte_subtotal.Size = New System.Drawing.Size(120, 32)
        Me.txtImporte_subtotal.TabIndex = 10131
        Me.txtImporte_subtotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(4, 533)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 52)
        Me.Label17.TabIndex = 10132
        Me.Label17.Text = "SUBTOTAL"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPiso
        '
        Me.txtPiso.Location = New System.Drawing.Point(1023, 176)
        Me.txtPiso.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPiso.MaxLength = 5
        Me.txtPiso.Name = "txtPiso"
        Me.txtPiso.Size = New System.Drawing.Size(107, 22)
        Me.txtPiso.TabIndex = 10
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(972, 182)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 17)
        Me.Label22.TabIndex = 10188
        Me.Label22.Text = "PISO"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(693, 181)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(63, 17)
        Me.Label24.TabIndex = 10187
        Me.Label24.Text = "Nº CASA"
        '
        'txtNumero_casa
        '
        Me.txtNumero_casa.Location = New System.Drawing.Point(872, 176)
        Me.txtNumero_casa.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNumero_casa.MaxLength = 6
        Me.txtNumero_casa.Name = "txtNumero_casa"
        Me.txtNumero_casa.Size = New System.Drawing.Size(81, 22)
        Me.txtNumero_casa.TabIndex = 9
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(1157, 180)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(47, 17)
        Me.Label25.TabIndex = 10189
        Me.Label25.Text = "DPTO"
        '
        'txtDpto
        '
        Me.txtDpto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDpto.Location = New System.Drawing.Point(1224, 174)
        Me.txtDpto.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDpto.MaxLength = 5
        Me.txtDpto.Name = "txtDpto"
        Me.txtDpto.Size = New System.Drawing.Size(129, 22)
        Me.txtDpto.TabIndex = 11
        '
        'txtCodigo_provincia
        '
        Me.txtCodigo_provincia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodigo_provincia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_provincia.FormattingEnabled = True
        Me.txtCodigo_provincia.Location = New System.Drawing.Point(872, 239)
        Me.txtCodigo_provincia.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigo_provincia.Name = "txtCodigo_provincia"
        Me.txtCodigo_provincia.Size = New System.Drawing.Size(483, 24)
        Me.txtCodigo_provincia.TabIndex = 14
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(693, 242)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(81, 17)
        Me.Label26.TabIndex = 10193
        Me.Label26.Text = "PROVINCIA"
        '
        'txtImporte_impuestos_internos
        '
        Me.txtImporte_impuestos_internos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_impuestos_internos.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtImporte_impuestos_internos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_impuestos_internos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_impuestos_internos.ForeColor = System.Drawing.Color.White
        Me.txtImporte_impuestos_internos.Location = New System.Drawing.Point(419, 553)
        Me.txtImporte_impuestos_internos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtImporte_impuestos_internos.Name = "txtImporte_impuestos_internos"
        Me.txtImporte_impuestos_internos.Size = New System.Drawing.Size(136, 32)
        Me.txtImporte_impuestos_internos.TabIndex = 10195
        Me.txtImporte_impuestos_internos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(419, 533)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(136, 52)
        Me.Label15.TabIndex = 10196
        Me.Label15.Text = "IMPUESTOS  INT."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Location = New System.Drawing.Point(0, 117)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1355, 1)
        Me.Panel2.TabIndex = 10129
        '
        'txtCodigo_lista_precios
        '
        Me.txtCodigo_lista_precios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_lista_precios.FormattingEnabled = True
        Me.txtCodigo_lista_precios.Location = New System.Drawing.Point(236, 272)
        Me.txtCodigo_lista_precios.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigo_lista_precios.Name = "txtCodigo_lista_precios"
        Me.txtCodigo_lista_precios.Size = New System.Drawing.Size(425, 24)
        Me.txtCodigo_lista_precios.TabIndex = 6
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(8, 276)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(133, 17)
        Me.Label18.TabIndex = 90124
        Me.Label18.Text = "LISTA DE PRECIOS"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(693, 273)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 17)
        Me.Label10.TabIndex = 90128
        Me.Label10.Text = "DESCRIPCION"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Location = New System.Drawing.Point(872, 272)
        Me.txtDescripcion.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDescripcion.MaxLength = 200
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescripcion.Size = New System.Drawing.Size(481, 48)
        Me.txtDescripcion.TabIndex = 15
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(236, 144)
        Me.txtNombre.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNombre.MaxLength = 40
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(425, 22)
        Me.txtNombre.TabIndex = 2
        '
        'txtImporte_otros_impuestos
        '
        Me.txtImporte_otros_impuestos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_otros_impuestos.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtImporte_otros_impuestos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_otros_impuestos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_otros_impuestos.ForeColor = System.Drawing.Color.White
        Me.txtImporte_otros_impuestos.Location = New System.Drawing.Point(865, 553)
        Me.txtImporte_otros_impuestos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtImporte_otros_impuestos.Name = "txtImporte_otros_impuestos"
        Me.txtImporte_otros_impuestos.Size = New System.Drawing.Size(161, 32)
        Me.txtImporte_otros_impuestos.TabIndex = 90133
        Me.txtImporte_otros_impuestos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(865, 533)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(161, 52)
        Me.Label8.TabIndex = 90134
        Me.Label8.Text = "OTROS IMPUESTOS"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dg
        '
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcRenglon, Me.dgcCodigo, Me.dgcDescripcion, Me.dgcTipo_item_stock, Me.dgcTipo_unidad_medida, Me.dgcUnidad_medida, Me.dgcCantidad, Me.dgcPrecio_neto, Me.dgcPrecio_final, Me.dgcPorcentaje_bonificacion, Me.dgcImporte_bonificacion_neto, Me.dgcImporte_bonificacion_final, Me.dgcTipo_porcentaje_iva, Me.dgcPorcentaje_iva, Me.dgcImporte_total_neto, Me.dgcImporte_total_final, Me.dgcImporte_total_exacto, Me.dgcCantidad_remitida, Me.dgcCodigo_actividad, Me.dgcCantidad_rechazado, Me.dgcPorcentaje_impuesto_interno, Me.dgcImpuesto_interno_fijo, Me.dgcImpuesto_iclygn, Me.dgcImpuesto_th, Me.dgcPrecio_tabla_items, Me.dgcCodigo_lista_precios, Me.dgcNumero_lote})
        Me.dg.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg.EnableHeadersVisualStyles = False
        Me.dg.GridColor = System.Drawing.SystemColors.ControlLight
        Me.dg.Location = New System.Drawing.Point(0, 337)
        Me.dg.Margin = New System.Windows.Forms.Padding(4)
        Me.dg.MultiSelect = False
        Me.dg.Name = "dg"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dg.RowHeadersWidth = 30
        Me.dg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dg.Size = New System.Drawing.Size(1353, 192)
        Me.dg.TabIndex = 16
        '
        'dgcRenglon
        '
        Me.dgcRenglon.DataPropertyName = "RENGLON"
        Me.dgcRenglon.HeaderText = "RENGLON"
        Me.dgcRenglon.Name = "dgcRenglon"
        Me.dgcRenglon.ReadOnly = True
        Me.dgcRenglon.Visible = False
        '
        'dgcCodigo
        '
        Me.dgcCodigo.DataPropertyName = "CODIGO"
        Me.dgcCodigo.HeaderText = "CODIGO"
        Me.dgcCodigo.Name = "dgcCodigo"
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        Me.dgcDescripcion.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 250
        '
        'dgcTipo_item_stock
        '
        Me.dgcTipo_item_stock.DataPropertyName = "TIPO_ITEM_STOCK"
        Me.dgcTipo_item_stock.HeaderText = "TIPO ITEM STOCK"
        Me.dgcTipo_item_stock.Name = "dgcTipo_item_stock"
        Me.dgcTipo_item_stock.Visible = False
        '
        'dgcTipo_unidad_medida
        '
        Me.dgcTipo_unidad_medida.DataPropertyName = "TIPO_UNIDAD_MEDIDA"
        Me.dgcTipo_unidad_medida.HeaderText = "TIPO UNIDAD DE MEDIDA"
        Me.dgcTipo_unidad_medida.Name = "dgcTipo_unidad_medida"
        Me.dgcTipo_unidad_medida.Visible = False
        '
        'dgcUnidad_medida
        '
        Me.dgcUnidad_medida.DataPropertyName = "UNIDAD_MEDIDA"
        Me.dgcUnidad_medida.HeaderText = "UNIDAD"
        Me.dgcUnidad_medida.Name = "dgcUnidad_medida"
        Me.dgcUnidad_medida.ReadOnly = True
        Me.dgcUnidad_medida.Width = 80
        '
        'dgcCantidad
        '
        Me.dgcCantidad.DataPropertyName = "CANTIDAD"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcCantidad.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgcCantidad.HeaderText = "CANTIDAD"
        Me.dgcCantidad.Name = "dgcCantidad"
        Me.dgcCantidad.Width = 80
        '
        'dgcPrecio_neto
        '
        Me.dgcPrecio_neto.DataPropertyName = "PRECIO_NETO"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcPrecio_neto.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgcPrecio_neto.HeaderText = "PRECIO (N)"
        Me.dgcPrecio_neto.Name = "dgcPrecio_neto"
        Me.dgcPrecio_neto.Width = 80
        '
        'dgcPrecio_final
        '
        Me.dgcPrecio_final.DataPropertyName = "PRECIO_FINAL"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcPrecio_final.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgcPrecio_final.HeaderText = "PRECIO (F)"
        Me.dgcPrecio_final.Name = "dgcPrecio_final"
        Me.dgcPrecio_final.Width = 80
        '
        'dgcPorcentaje_bonificacion
        '
        Me.dgcPorcentaje_bonificacion.DataPropertyName = "PORCENTAJE_BONIFICACION"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcPorcentaje_bonificacion.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgcPorcentaje_bonificacion.HeaderText = "% BONIF."
        Me.dgcPorcentaje_bonificacion.Name = "dgcPorcentaje_bonificacion"
        Me.dgcPorcentaje_bonificacion.Width = 80
        '
        'dgcImporte_bonificacion_neto
        '
        Me.dgcImporte_bonificacion_neto.DataPropertyName = "IMPORTE_BONIFICACION_NETO"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcImporte_bonificacion_neto.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgcImporte_bonificacion_neto.HeaderText = "BONIFICA (N)"
        Me.dgcImporte_bonificacion_neto.Name = "dgcImporte_bonificacion_neto"
        Me.dgcImporte_bonificacion_neto.Width = 80
        '
        'dgcImporte_bonificacion_final
        '
        Me.dgcImporte_bonificacion_final.DataPropertyName = "IMPORTE_BONIFICACION_FINAL"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcImporte_bonificacion_final.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgcImporte_bonificacion_final.HeaderText = "BONIFICA (F)"
        Me.dgcImporte_bonificacion_final.Name = "dgcImporte_bonificacion_final"
        Me.dgcImporte_bonificacion_final.Width = 80
        '
        'dgcTipo_porcentaje_iva
        '
        Me.dgcTipo_porcentaje_iva.DataPropertyName = "TIPO_PORCENTAJE_IVA"
        Me.dgcTipo_porcentaje_iva.HeaderText = "TIPO_PORCENTAJE_IVA"
        Me.dgcTipo_porcentaje_iva.Name = "dgcTipo_porcentaje_iva"
        Me.dgcTipo_porcentaje_iva.ReadOnly = True
        Me.dgcTipo_porcentaje_iva.Visible = False
        '
        'dgcPorcentaje_iva
        '
        Me.dgcPorcentaje_iva.DataPropertyName = "PORCENTAJE_IVA"
        DataGridViewCellStyle10.Format = "###,##0.00"
        Me.dgcPorcentaje_iva.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgcPorcentaje_iva.HeaderText = "% IVA"
        Me.dgcPorcentaje_iva.Name = "dgcPorcentaje_iva"
        Me.dgcPorcentaje_iva.ReadOnly = True
        Me.dgcPorcentaje_iva.Width = 70
        '
        'dgcImporte_total_neto
        '
        Me.dgcImporte_total_neto.DataPropertyName = "IMPORTE_TOTAL_NETO"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.dgcImporte_total_neto.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgcImporte_total_neto.HeaderText = "TOTAL (N)"
        Me.dgcImporte_total_neto.Name = "dgcImporte_total_neto"
        '
        'dgcImporte_total_final
        '
        Me.dgcImporte_total_final.DataPropertyName = "IMPORTE_TOTAL_FINAL"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcImporte_total_final.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgcImporte_total_final.HeaderText = "TOTAL (F)"
        Me.dgcImporte_total_final.Name = "dgcImporte_total_final"
        '
        'dgcImporte_total_exacto
        '
        Me.dgcImporte_total_exacto.DataPropertyName = "IMPORTE_TOTAL_EXACTO"
        Me.dgcImporte_total_exacto.HeaderText = "IMPORTE_TOTAL_EXACTO"
        Me.dgcImporte_total_exacto.Name = "dgcImporte_total_exacto"
        Me.dgcImporte_total_exacto.Visible = False
        '
        'dgcCantidad_remitida
        '
        Me.dgcCantidad_remitida.DataPropertyName = "CANTIDAD_REMITIDO"
        Me.dgcCantidad_remitida.HeaderText = "CANTIDAD REMITIDA"
        Me.dgcCantidad_remitida.Name = "dgcCantidad_remitida"
        Me.dgcCantidad_remitida.ReadOnly = True
        Me.dgcCantidad_remitida.Visible = False
        '
        'dgcCodigo_actividad
        '
        Me.dgcCodigo_actividad.DataPropertyName = "CODIGO_ACTIVIDAD"
        Me.dgcCodigo_actividad.HeaderText = "CODIGO ACTIVIDAD"
        Me.dgcCodigo_actividad.Name = "dgcCodigo_actividad"
        Me.dgcCodigo_actividad.ReadOnly = True
        Me.dgcCodigo_actividad.Visible = False
        '
        'dgcCantidad_rechazado
        '
        Me.dgcCantidad_rechazado.DataPropertyName = "CANTIDAD_RECHAZADO"
        Me.dgcCantidad_rechazado.HeaderText = "CANTIDAD_RECHAZADO"
        Me.dgcCantidad_rechazado.Name = "dgcCantidad_rechazado"
        Me.dgcCantidad_rechazado.ReadOnly = True
        Me.dgcCantidad_rechazado.Visible = False
        '
        'dgcPorcentaje_impuesto_interno
        '
        Me.dgcPorcentaje_impuesto_interno.DataPropertyName = "PORCENTAJE_IMPUESTO_INTERNO"
        Me.dgcPorcentaje_impuesto_interno.HeaderText = "PORCENTAJE_IMPUESTO_INTERNO"
        Me.dgcPorcentaje_impuesto_interno.Name = "dgcPorcentaje_impuesto_interno"
        Me.dgcPorcentaje_impuesto_interno.ReadOnly = True
        Me.dgcPorcentaje_impuesto_interno.Visible = False
        '
        'dgcImpuesto_interno_fijo
        '
        Me.dgcImpuesto_interno_fijo.DataPropertyName = "IMPUESTO_INTERNO_FIJO"
        Me.dgcImpuesto_interno_fijo.HeaderText = "IMPUESTO_INTERNO_FIJO"
        Me.dgcImpuesto_interno_fijo.Name = "dgcImpuesto_interno_fijo"
        Me.dgcImpuesto_interno_fijo.ReadOnly = True
        Me.dgcImpuesto_interno_fijo.Visible = False
        '
        'dgcImpuesto_iclygn
        '
        Me.dgcImpuesto_iclygn.DataPropertyName = "IMPUESTO_ICLYGN"
        Me.dgcImpuesto_iclygn.HeaderText = "IMPUESTO_ICLYGN"
        Me.dgcImpuesto_iclygn.Name = "dgcImpuesto_iclygn"
        Me.dgcImpuesto_iclygn.ReadOnly = True
        Me.dgcImpuesto_iclygn.Visible = False
        '
        'dgcImpuesto_th
        '
        Me.dgcImpuesto_th.DataPropertyName = "IMPUESTO_TH"
        Me.dgcImpuesto_th.HeaderText = "IMPUESTO_TH"
        Me.dgcImpuesto_th.Name = "dgcImpuesto_th"
        Me.dgcImpuesto_th.ReadOnly = True
        Me.dgcImpuesto_th.Visible = False
        '
        'dgcPrecio_tabla_items
        '
        Me.dgcPrecio_tabla_items.DataPropertyName = "PRECIO_TABLA_ITEMS"
        Me.dgcPrecio_tabla_items.HeaderText = "PRECIO_TABLA_ITEMS"
        Me.dgcPrecio_tabla_items.Name = "dgcPrecio_tabla_items"
        Me.dgcPrecio_tabla_items.Visible = False
        '
        'dgcCodigo_lista_precios
        '
        Me.dgcCodigo_lista_precios.DataPropertyName = "CODIGO_LISTA_PRECIOS"
        Me.dgcCodigo_lista_precios.HeaderText = "CODIGO LISTA PRECIOS"
        Me.dgcCodigo_lista_precios.Name = "dgcCodigo_lista_precios"
        Me.dgcCodigo_lista_precios.Visible = False
        '
        'dgcNumero_lote
        '
        Me.dgcNumero_lote.DataPropertyName = "NUMERO_LOTE"
        Me.dgcNumero_lote.HeaderText = "NUMERO LOTE"
        Me.dgcNumero_lote.Name = "dgcNumero_lote"
        Me.dgcNumero_lote.Visible = False
        '
        'txtImporte_descuento
        '
        Me.txtImporte_descuento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_descuento.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtImporte_descuento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_descuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_descuento.ForeColor = System.Drawing.Color.White
        Me.txtImporte_descuento.Location = New System.Drawing.Point(128, 553)
        Me.txtImporte_descuento.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtImporte_descuento.Name = "txtImporte_descuento"
        Me.txtImporte_descuento.Size = New System.Drawing.Size(140, 32)
        Me.txtImporte_descuento.TabIndex = 90148
        Me.txtImporte_descuento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(128, 533)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(140, 52)
        Me.Label9.TabIndex = 90149
        Me.Label9.Text = "DESCUENTO/REC"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(5, 309)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(142, 17)
        Me.Label4.TabIndex = 90151
        Me.Label4.Text = "% DESCUENTO/REC"
        '
        'txtPorcentaje_descuento
        '
        Me.txtPorcentaje_descuento.Location = New System.Drawing.Point(236, 305)
        Me.txtPorcentaje_descuento.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPorcentaje_descuento.Name = "txtPorcentaje_descuento"
        Me.txtPorcentaje_descuento.Size = New System.Drawing.Size(132, 22)
        Me.txtPorcentaje_descuento.TabIndex = 7
        Me.txtPorcentaje_descuento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "earth_view.ico")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MonedaToolStripButton1, Me.ToolStripSeparator8, Me.ClientesToolStripDropDownButton1, Me.ToolStripSeparator5, Me.AsociarComprobantesToolStripButton1, Me.ToolStripSeparator3, Me.BuscarItemVentaToolStripButton1, Me.ToolStripSeparator4, Me.ModificarToolStripButton, Me.QuitarToolStripButton, Me.ToolStripSeparator1, Me.ImpuestosToolStripButton1, Me.ToolStripSeparator2, Me.ImputacionPedidosToolStripButton1, Me.ImputarRemitosToolStripButton1, Me.ImputarFacturaConDiferenciasToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 46)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1507, 31)
        Me.ToolStrip1.TabIndex = 90154
        Me.ToolStrip1.Text = "ToolStrip2"
        '
        'MonedaToolStripButton1
        '
        Me.MonedaToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MonedaLocalToolStripMenuItem, Me.TipoMonedaExtranjeraToolStripMenuItem})
        Me.MonedaToolStripButton1.Image = My.Resources.Resources.moneda
        Me.MonedaToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MonedaToolStripButton1.Name = "MonedaToolStripButton1"
        Me.MonedaToolStripButton1.Size = New System.Drawing.Size(98, 28)
        Me.MonedaToolStripButton1.Text = "Moneda"
        '
        'MonedaLocalToolStripMenuItem
        '
        Me.MonedaLocalToolStripMenuItem.Name = "MonedaLocalToolStripMenuItem"
        Me.MonedaLocalToolStripMenuItem.Size = New System.Drawing.Size(209, 26)
        Me.MonedaLocalToolStripMenuItem.Text = "Moneda local"
        '
        'TipoMonedaExtranjeraToolStripMenuItem
        '
        Me.TipoMonedaExtranjeraToolStripMenuItem.Name = "TipoMonedaExtranjeraToolStripMenuItem"
        Me.TipoMonedaExtranjeraToolStripMenuItem.Size = New System.Drawing.Size(209, 26)
        Me.TipoMonedaExtranjeraToolStripMenuItem.Text = "Moneda extranjera"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 31)
        '
        'ClientesToolStripDropDownButton1
        '
        Me.ClientesToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClientesToolStripMenuItem, Me.AgregarClienteToolStripMenuItem, Me.DesdeServidorAFIPToolStripMenuItem, Me.ToolStripSeparator6, Me.BeneficioDto5672019ToolStripMenuItem})
        Me.ClientesToolStripDropDownButton1.Image = My.Resources.Resources.CP_09
        Me.ClientesToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ClientesToolStripDropDownButton1.Name = "ClientesToolStripDropDownButton1"
        Me.ClientesToolStripDropDownButton1.Size = New System.Drawing.Size(95, 28)
        Me.ClientesToolStripDropDownButton1.Text = "Clientes"
        '
        'ClientesToolStripMenuItem
        '
        Me.ClientesToolStripMenuItem.Image = My.Resources.Resources.CP_09
        Me.ClientesToolStripMenuItem.Name = "ClientesToolStripMenuItem"
        Me.ClientesToolStripMenuItem.Size = New System.Drawing.Size(255, 26)
        Me.ClientesToolStripMenuItem.Text = "&Clientes"
        '
        'AgregarClienteToolStripMenuItem
        '
        Me.AgregarClienteToolStripMenuItem.Image = My.Resources.Resources.document_new
        Me.AgregarClienteToolStripMenuItem.Name = "AgregarClienteToolStripMenuItem"
        Me.AgregarClienteToolStripMenuItem.Size = New System.Drawing.Size(255, 26)
        Me.AgregarClienteToolStripMenuItem.Text = "&Agregar cliente"
        '
        'DesdeServidorAFIPToolStripMenuItem
        '
        Me.DesdeServidorAFIPToolStripMenuItem.Image = My.Resources.Resources.Net16
        Me.DesdeServidorAFIPToolStripMenuItem.Name = "DesdeServidorAFIPToolStripMenuItem"
        Me.DesdeServidorAFIPToolStripMenuItem.Size = New System.Drawing.Size(255, 26)
        Me.DesdeServidorAFIPToolStripMenuItem.Text = "&Desde el Servidor de AFIP"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(252, 6)
        '
        'BeneficioDto5672019ToolStripMenuItem
        '
        Me.BeneficioDto5672019ToolStripMenuItem.Name = "BeneficioDto5672019ToolStripMenuItem"
        Me.BeneficioDto5672019ToolStripMenuItem.Size = New System.Drawing.Size(255, 26)
        Me.BeneficioDto5672019ToolStripMenuItem.Text = "Beneficio dto. 567/2019"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 31)
        '
        'AsociarComprobantesToolStripButton1
        '
        Me.AsociarComprobantesToolStripButton1.Image = My.Resources.Resources.document_attachment
        Me.AsociarComprobantesToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AsociarComprobantesToolStripButton1.Name = "AsociarComprobantesToolStripButton1"
        Me.AsociarComprobantesToolStripButton1.Size = New System.Drawing.Size(146, 28)
        Me.AsociarComprobantesToolStripButton1.Text = "&Comp. asociados"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'BuscarItemVentaToolStripButton1
        '
        Me.BuscarItemVentaToolStripButton1.Image = My.Resources.Resources.CP_09
        Me.BuscarItemVentaToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BuscarItemVentaToolStripButton1.Name = "BuscarItemVentaToolStripButton1"
        Me.BuscarItemVentaToolStripButton1.Size = New System.Drawing.Size(85, 28)
        Me.BuscarItemVentaToolStripButton1.Text = "&Items    "
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 31)
        '
        'ModificarToolStripButton
        '
        Me.ModificarToolStripButton.Image = My.Resources.Resources.pencil
        Me.ModificarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarToolStripButton.Name = "ModificarToolStripButton"
        Me.ModificarToolStripButton.Size = New System.Drawing.Size(97, 28)
        Me.ModificarToolStripButton.Text = "&Modificar"
        '
        'QuitarToolStripButton
        '
        Me.QuitarToolStripButton.Image = My.Resources.Resources.Cancelar
        Me.QuitarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuitarToolStripButton.Name = "QuitarToolStripButton"
        Me.QuitarToolStripButton.Size = New System.Drawing.Size(74, 28)
        Me.QuitarToolStripButton.Text = "&Quitar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'ImpuestosToolStripButton1
        '
        Me.ImpuestosToolStripButton1.Image = My.Resources.Resources.percent
        Me.ImpuestosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImpuestosToolStripButton1.Name = "ImpuestosToolStripButton1"
        Me.ImpuestosToolStripButton1.Size = New System.Drawing.Size(101, 28)
        Me.ImpuestosToolStripButton1.Text = "&Impuestos"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'ImputacionPedidosToolStripButton1
        '
        Me.ImputacionPedidosToolStripButton1.Image = My.Resources.Resources.paperclip
        Me.ImputacionPedidosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImputacionPedidosToolStripButton1.Name = "ImputacionPedidosToolStripButton1"
        Me.ImputacionPedidosToolStripButton1.Size = New System.Drawing.Size(143, 28)
        Me.ImputacionPedidosToolStripButton1.Text = "Imputar pedidos"
        '
        'ImputarRemitosToolStripButton1
        '
        Me.ImputarRemitosToolStripButton1.Image = My.Resources.Resources.paperclip
        Me.ImputarRemitosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImputarRemitosToolStripButton1.Name = "ImputarRemitosToolStripButton1"
        Me.ImputarRemitosToolStripButton1.Size = New System.Drawing.Size(139, 28)
        Me.ImputarRemitosToolStripButton1.Text = "Imputar remitos"
        '
        'ImputarFacturaConDiferenciasToolStripButton1
        '
        Me.ImputarFacturaConDiferenciasToolStripButton1.Image = My.Resources.Resources.paperclip
        Me.ImputarFacturaConDiferenciasToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImputarFacturaConDiferenciasToolStripButton1.Name = "ImputarFacturaConDiferenciasToolStripButton1"
        Me.ImputarFacturaConDiferenciasToolStripButton1.Size = New System.Drawing.Size(174, 28)
        Me.ImputarFacturaConDiferenciasToolStripButton1.Text = "&Diferencia de precios"
        '
        'PanelEscaner
        '
        Me.PanelEscaner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelEscaner.Controls.Add(Me.Panel3)
        Me.PanelEscaner.Controls.Add(Me.txtEscaner)
        Me.PanelEscaner.Location = New System.Drawing.Point(0, 588)
        Me.PanelEscaner.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelEscaner.Name = "PanelEscaner"
        Me.PanelEscaner.Size = New System.Drawing.Size(776, 51)
        Me.PanelEscaner.TabIndex = 90155
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackgroundImage = My.Resources.Resources.scanner_barcode
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Location = New System.Drawing.Point(671, -2)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(59, 49)
        Me.Panel3.TabIndex = 1
        '
        'txtEscaner
        '
        Me.txtEscaner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtEscaner.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEscaner.Location = New System.Drawing.Point(4, 10)
        Me.txtEscaner.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEscaner.Name = "txtEscaner"
        Me.txtEscaner.Size = New System.Drawing.Size(657, 34)
        Me.txtEscaner.TabIndex = 0
        '
        'txtImporte_impuesto_th
        '
        Me.txtImporte_impuesto_th.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_impuesto_th.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtImporte_impuesto_th.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_impuesto_th.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_impuesto_th.ForeColor = System.Drawing.Color.White
        Me.txtImporte_impuesto_th.Location = New System.Drawing.Point(699, 553)
        Me.txtImporte_impuesto_th.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtImporte_impuesto_th.Name = "txtImporte_impuesto_th"
        Me.txtImporte_impuesto_th.Size = New System.Drawing.Size(159, 32)
        Me.txtImporte_impuesto_th.TabIndex = 90162
        Me.txtImporte_impuesto_th.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label32.BackColor = System.Drawing.Color.White
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(699, 533)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(159, 52)
        Me.Label32.TabIndex = 90163
        Me.Label32.Text = "IMPUESTO DC"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtImporte_impuesto_iclygn
        '
        Me.txtImporte_impuesto_iclygn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_impuesto_iclygn.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtImporte_impuesto_iclygn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_impuesto_iclygn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_impuesto_iclygn.ForeColor = System.Drawing.Color.White
        Me.txtImporte_impuesto_iclygn.Location = New System.Drawing.Point(560, 553)
        Me.txtImporte_impuesto_iclygn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtImporte_impuesto_iclygn.Name = "txtImporte_impuesto_iclygn"
        Me.txtImporte_impuesto_iclygn.Size = New System.Drawing.Size(136, 32)
        Me.txtImporte_impuesto_iclygn.TabIndex = 90160
        Me.txtImporte_impuesto_iclygn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label29.BackColor = System.Drawing.Color.White
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(560, 533)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(136, 52)
        Me.Label29.TabIndex = 90161
        Me.Label29.Text = "IMPUESTO ITC"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'StatusStrip2
        '
        Me.StatusStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel5, Me.NumeroVendedorToolStripStatusLabel6, Me.ToolStripStatusLabel10, Me.PuntoVentaToolStripStatusLabel2, Me.ToolStripStatusLabel4, Me.NumeroCajaToolStripStatusLabel5, Me.ResumenCuentaToolStripStatusLabel2_titulo, Me.ResumenCuentaToolStripStatusLabel2, Me.CantidadEscaner1ToolStripStatusLabel, Me.CantidadEscaner2ToolStripStatusLabel})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 646)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip2.Size = New System.Drawing.Size(1360, 29)
        Me.StatusStrip2.TabIndex = 90164
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(94, 24)
        Me.ToolStripStatusLabel5.Text = "VENDEDOR:"
        '
        'NumeroVendedorToolStripStatusLabel6
        '
        Me.NumeroVendedorToolStripStatusLabel6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.NumeroVendedorToolStripStatusLabel6.Name = "NumeroVendedorToolStripStatusLabel6"
        Me.NumeroVendedorToolStripStatusLabel6.Size = New System.Drawing.Size(101, 24)
        Me.NumeroVendedorToolStripStatusLabel6.Text = "                       "
        Me.NumeroVendedorToolStripStatusLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel10.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(30, 24)
        Me.ToolStripStatusLabel10.Text = "PV"
        '
        'PuntoVentaToolStripStatusLabel2
        '
        Me.PuntoVentaToolStripStatusLabel2.AutoSize = False
        Me.PuntoVentaToolStripStatusLabel2.BackColor = System.Drawing.Color.White
        Me.PuntoVentaToolStripStatusLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.PuntoVentaToolStripStatusLabel2.Name = "PuntoVentaToolStripStatusLabel2"
        Me.PuntoVentaToolStripStatusLabel2.Size = New System.Drawing.Size(50, 24)
        Me.PuntoVentaToolStripStatusLabel2.Text = "00000"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(48, 24)
        Me.ToolStripStatusLabel4.Text = "CAJA"
        '
        'NumeroCajaToolStripStatusLabel5
        '
        Me.NumeroCajaToolStripStatusLabel5.AutoSize = False
        Me.NumeroCajaToolStripStatusLabel5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.NumeroCajaToolStripStatusLabel5.Name = "NumeroCajaToolStripStatusLabel5"
        Me.NumeroCajaToolStripStatusLabel5.Size = New System.Drawing.Size(50, 24)
        '
        'ResumenCuentaToolStripStatusLabel2_titulo
        '
        Me.ResumenCuentaToolStripStatusLabel2_titulo.BackColor = System.Drawing.SystemColors.Control
        Me.ResumenCuentaToolStripStatusLabel2_titulo.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ResumenCuentaToolStripStatusLabel2_titulo.Name = "ResumenCuentaToolStripStatusLabel2_titulo"
        Me.ResumenCuentaToolStripStatusLabel2_titulo.Size = New System.Drawing.Size(72, 24)
        Me.ResumenCuentaToolStripStatusLabel2_titulo.Text = "SALDO   "
        Me.ResumenCuentaToolStripStatusLabel2_titulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ResumenCuentaToolStripStatusLabel2
        '
        Me.ResumenCuentaToolStripStatusLabel2.AutoSize = False
        Me.ResumenCuentaToolStripStatusLabel2.BackColor = System.Drawing.Color.White
        Me.ResumenCuentaToolStripStatusLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ResumenCuentaToolStripStatusLabel2.Name = "ResumenCuentaToolStripStatusLabel2"
        Me.ResumenCuentaToolStripStatusLabel2.Size = New System.Drawing.Size(100, 24)
        Me.ResumenCuentaToolStripStatusLabel2.Text = "0.00"
        Me.ResumenCuentaToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CantidadEscaner1ToolStripStatusLabel
        '
        Me.CantidadEscaner1ToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.CantidadEscaner1ToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.CantidadEscaner1ToolStripStatusLabel.Name = "CantidadEscaner1ToolStripStatusLabel"
        Me.CantidadEscaner1ToolStripStatusLabel.Size = New System.Drawing.Size(87, 24)
        Me.CantidadEscaner1ToolStripStatusLabel.Text = "CANTIDAD"
        '
        'CantidadEscaner2ToolStripStatusLabel
        '
        Me.CantidadEscaner2ToolStripStatusLabel.AutoSize = False
        Me.CantidadEscaner2ToolStripStatusLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CantidadEscaner2ToolStripStatusLabel.Name = "CantidadEscaner2ToolStripStatusLabel"
        Me.CantidadEscaner2ToolStripStatusLabel.Size = New System.Drawing.Size(100, 24)
        Me.CantidadEscaner2ToolStripStatusLabel.Text = "0.00"
        Me.CantidadEscaner2ToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdBuscarCliente
        '
        Me.cmdBuscarCliente.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCliente.BackgroundImage = CType(resources.GetObject("cmdBuscarCliente.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCliente.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCliente.ImageKey = "(ninguno)"
        Me.cmdBuscarCliente.Location = New System.Drawing.Point(351, 87)
        Me.cmdBuscarCliente.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdBuscarCliente.Name = "cmdBuscarCliente"
        Me.cmdBuscarCliente.Size = New System.Drawing.Size(27, 22)
        Me.cmdBuscarCliente.TabIndex = 10101
        Me.cmdBuscarCliente.TabStop = False
        Me.cmdBuscarCliente.UseVisualStyleBackColor = False
        '
        'DataSetORDENES_PAGO1
        '
        Me.DataSetORDENES_PAGO1.DataSetName = "DataSetORDENES_PAGO"
        Me.DataSetORDENES_PAGO1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'frmMovimientos_ventas_facturas_A
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1360, 704)
        Me.Controls.Add(Me.StatusStrip2)
        Me.Controls.Add(Me.txtImporte_impuesto_th)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.txtImporte_impuesto_iclygn)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtPorcentaje_descuento)
        Me.Controls.Add(Me.txtImporte_descuento)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmdNuevo_cliente)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.txtImporte_otros_impuestos)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.txtCodigo_lista_precios)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtImporte_impuestos_internos)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtCodigo_provincia)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtPiso)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtNumero_casa)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtDpto)
        Me.Controls.Add(Me.txtImporte_subtotal)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtImporte_iva)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.opCliente_eventual)
        Me.Controls.Add(Me.opCliente_registrado)
        Me.Controls.Add(Me.txtNumero_cliente)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmdBuscarCliente)
        Me.Controls.Add(Me.txtCP)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtLocalidad)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtImporte_total)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtTipo_condicion_venta)
        Me.Controls.Add(Me.txtNumero_documento)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtTipo_condicion_iva)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTipo_documento)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtCalle)
        Me.Controls.Add(Me.PanelEscaner)
        Me.Controls.Add(Me.PanelCargaAutomatico)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimizeBox = False
        Me.Name = "frmMovimientos_ventas_facturas_A"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Facturación"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.PanelCargaAutomatico.ResumeLayout(False)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelEscaner.ResumeLayout(False)
        Me.PanelEscaner.PerformLayout()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        CType(Me.DataSetORDENES_PAGO1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
