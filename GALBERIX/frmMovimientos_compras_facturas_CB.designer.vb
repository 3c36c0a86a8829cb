Partial Class frmMovimientos_compras_facturas_CB
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_compras_facturas_CB))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtCondicion_iva = New System.Windows.Forms.ComboBox()
        Me.txtNumero_documento = New System.Windows.Forms.TextBox()
        Me.txtImporte_total = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtImporte_otros_tributos = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdNuevo_proveedor = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtCondicion_venta = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_pagado = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_saldo_ctacte = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.AlmacenToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.opProveedorEventual = New System.Windows.Forms.RadioButton()
        Me.opProveedor_registrado = New System.Windows.Forms.RadioButton()
        Me.txtNumero_proveedor = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.PanelCargaManual = New System.Windows.Forms.Panel()
        Me.cmdGrabar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.txtFecha = New System.Windows.Forms.MaskedTextBox()
        Me.txtNumero1 = New System.Windows.Forms.TextBox()
        Me.txtNumero2 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtTipo_comprobante_afip = New System.Windows.Forms.TextBox()
        Me.txtTipo_comprobante = New System.Windows.Forms.ComboBox()
        Me.cmdBuscarTipoComprobante = New System.Windows.Forms.Button()
        Me.dtpFecha_contable = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtFecha_contable = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AgregarItemVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgregarConceptoGastoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarImporteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcRenglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_concepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcUnidad_medida_compra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.AgregarItemVentaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.CodigoItemProveedorToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AgregarConceptoGastoToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpuestosToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ImputarOrdenesCompraToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImputarRecepcionToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.txtImporte_subtotal = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCodigo_jurisdiccion = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtNumero_despacho = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtCodigo_destinacion = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtTipo_aduana = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtNumero_insciibb = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtTipo_documento = New System.Windows.Forms.ComboBox()
        Me.cmdBuscarProveedor = New System.Windows.Forms.Button()
        Me.txtImporte_percepcion_municipal = New System.Windows.Forms.Label()
        Me.txtImporte_percepcion_iibb = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.PanelCargaManual.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCondicion_iva
        '
        Me.txtCondicion_iva.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCondicion_iva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCondicion_iva.FormattingEnabled = True
        Me.txtCondicion_iva.Location = New System.Drawing.Point(177, 195)
        Me.txtCondicion_iva.Name = "txtCondicion_iva"
        Me.txtCondicion_iva.Size = New System.Drawing.Size(330, 21)
        Me.txtCondicion_iva.TabIndex = 7
        '
        'txtNumero_documento
        '
        Me.txtNumero_documento.Location = New System.Drawing.Point(177, 171)
        Me.txtNumero_documento.MaxLength = 15
        Me.txtNumero_documento.Name = "txtNumero_documento"
        Me.txtNumero_documento.Size = New System.Drawing.Size(106, 20)
        Me.txtNumero_documento.TabIndex = 5
        '
        'txtImporte_total
        '
        Me.txtImporte_total.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_total.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtImporte_total.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_total.ForeColor = System.Drawing.Color.White
        Me.txtImporte_total.Location = New System.Drawing.Point(875, 468)
        Me.txtImporte_total.Name = "txtImporte_total"
        Me.txtImporte_total.Size = New System.Drawing.Size(105, 26)
        Me.txtImporte_total.TabIndex = 10054
        Me.txtImporte_total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label23.BackColor = System.Drawing.Color.White
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(875, 452)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(105, 42)
        Me.Label23.TabIndex = 10055
        Me.Label23.Text = "TOTAL"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(119, 452)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 42)
        Me.Label8.TabIndex = 10161
        Me.Label8.Text = "PERCEPCION IIBB"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Label8, "Impuestos internos y otros que suman al total pero no tienen IVA.")
        '
        'txtImporte_otros_tributos
        '
        Me.txtImporte_otros_tributos.ForeColor = System.Drawing.Color.Navy
        Me.txtImporte_otros_tributos.Location = New System.Drawing.Point(379, 473)
        Me.txtImporte_otros_tributos.Name = "txtImporte_otros_tributos"
        Me.txtImporte_otros_tributos.Size = New System.Drawing.Size(118, 20)
        Me.txtImporte_otros_tributos.TabIndex = 18
        Me.txtImporte_otros_tributos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtImporte_otros_tributos, "Conceptos que no forma la base para el IVA pero incrementan el monto del total de" &
        " la factura (ej. impuestos internos)")
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(379, 452)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(118, 42)
        Me.Label9.TabIndex = 10163
        Me.Label9.Text = "OTROS IMPUESTOS"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Label9, "Impuestos internos y otros que suman al total pero no tienen IVA.")
        '
        'cmdNuevo_proveedor
        '
        Me.cmdNuevo_proveedor.BackColor = System.Drawing.Color.Transparent
        Me.cmdNuevo_proveedor.BackgroundImage = My.Resources.Resources.document_new
        Me.cmdNuevo_proveedor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNuevo_proveedor.FlatAppearance.BorderSize = 0
        Me.cmdNuevo_proveedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo_proveedor.ImageKey = "CP 09.ico"
        Me.cmdNuevo_proveedor.Location = New System.Drawing.Point(289, 122)
        Me.cmdNuevo_proveedor.Name = "cmdNuevo_proveedor"
        Me.cmdNuevo_proveedor.Size = New System.Drawing.Size(20, 18)
        Me.cmdNuevo_proveedor.TabIndex = 10197
        Me.cmdNuevo_proveedor.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdNuevo_proveedor, "Permite agregar un proveedor nuevo.")
        Me.cmdNuevo_proveedor.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label27.BackColor = System.Drawing.Color.White
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(230, 452)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(146, 42)
        Me.Label27.TabIndex = 90173
        Me.Label27.Text = "PERCEPCION MUNICIPAL"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Label27, "Impuestos internos y otros que suman al total pero no tienen IVA.")
        '
        'txtCondicion_venta
        '
        Me.txtCondicion_venta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCondicion_venta.FormattingEnabled = True
        Me.txtCondicion_venta.Location = New System.Drawing.Point(686, 146)
        Me.txtCondicion_venta.Name = "txtCondicion_venta"
        Me.txtCondicion_venta.Size = New System.Drawing.Size(304, 21)
        Me.txtCondicion_venta.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(5, 178)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 10065
        Me.Label7.Text = "CUIT"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(5, 151)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(147, 13)
        Me.Label1.TabIndex = 10066
        Me.Label1.Text = "NOMBRE O RAZON SOCIAL"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(5, 200)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 13)
        Me.Label3.TabIndex = 10067
        Me.Label3.Text = "CONDICION IVA"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(521, 157)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 13)
        Me.Label6.TabIndex = 10069
        Me.Label6.Text = "CONDICION DE VENTA"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel7, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel3, Me.txtImporte_pagado, Me.ToolStripStatusLabel4, Me.txtImporte_saldo_ctacte, Me.ToolStripStatusLabel5, Me.AlmacenToolStripStatusLabel6})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 548)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(994, 24)
        Me.StatusStrip1.TabIndex = 10070
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(94, 19)
        Me.ToolStripStatusLabel2.Text = "F12 -> Terminar"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel7.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(82, 19)
        Me.ToolStripStatusLabel7.Text = "INS - Agregar"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel6.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(160, 19)
        Me.ToolStripStatusLabel6.Text = "CTRL + INS - Cód.proveedor"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.AutoSize = False
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(120, 19)
        Me.ToolStripStatusLabel3.Text = "IMPORTE PAGADO: "
        Me.ToolStripStatusLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtImporte_pagado
        '
        Me.txtImporte_pagado.AutoSize = False
        Me.txtImporte_pagado.BackColor = System.Drawing.Color.White
        Me.txtImporte_pagado.Name = "txtImporte_pagado"
        Me.txtImporte_pagado.Size = New System.Drawing.Size(90, 19)
        Me.txtImporte_pagado.Text = "0.00"
        Me.txtImporte_pagado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.AutoSize = False
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(110, 19)
        Me.ToolStripStatusLabel4.Text = "IMPORTE CTA.CTE"
        Me.ToolStripStatusLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtImporte_saldo_ctacte
        '
        Me.txtImporte_saldo_ctacte.AutoSize = False
        Me.txtImporte_saldo_ctacte.BackColor = System.Drawing.Color.White
        Me.txtImporte_saldo_ctacte.Name = "txtImporte_saldo_ctacte"
        Me.txtImporte_saldo_ctacte.Size = New System.Drawing.Size(90, 19)
        Me.txtImporte_saldo_ctacte.Text = "0.00"
        Me.txtImporte_saldo_ctacte.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(67, 19)
        Me.ToolStripStatusLabel5.Text = "ALMACEN"
        Me.ToolStripStatusLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AlmacenToolStripStatusLabel6
        '
        Me.AlmacenToolStripStatusLabel6.BackColor = System.Drawing.Color.White
        Me.AlmacenToolStripStatusLabel6.Name = "AlmacenToolStripStatusLabel6"
        Me.AlmacenToolStripStatusLabel6.Size = New System.Drawing.Size(31, 19)
        Me.AlmacenToolStripStatusLabel6.Text = "0000"
        Me.AlmacenToolStripStatusLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'opProveedorEventual
        '
        Me.opProveedorEventual.AutoSize = True
        Me.opProveedorEventual.ForeColor = System.Drawing.Color.Navy
        Me.opProveedorEventual.Location = New System.Drawing.Point(430, 121)
        Me.opProveedorEventual.Name = "opProveedorEventual"
        Me.opProveedorEventual.Size = New System.Drawing.Size(67, 17)
        Me.opProveedorEventual.TabIndex = 10104
        Me.opProveedorEventual.Text = "Eventual"
        Me.opProveedorEventual.UseVisualStyleBackColor = True
        '
        'opProveedor_registrado
        '
        Me.opProveedor_registrado.AutoSize = True
        Me.opProveedor_registrado.Checked = True
        Me.opProveedor_registrado.ForeColor = System.Drawing.Color.Navy
        Me.opProveedor_registrado.Location = New System.Drawing.Point(349, 121)
        Me.opProveedor_registrado.Name = "opProveedor_registrado"
        Me.opProveedor_registrado.Size = New System.Drawing.Size(76, 17)
        Me.opProveedor_registrado.TabIndex = 10103
        Me.opProveedor_registrado.TabStop = True
        Me.opProveedor_registrado.Text = "Registrado"
        Me.opProveedor_registrado.UseVisualStyleBackColor = True
        '
        'txtNumero_proveedor
        '
        Me.txtNumero_proveedor.Location = New System.Drawing.Point(177, 120)
        Me.txtNumero_proveedor.MaxLength = 10
        Me.txtNumero_proveedor.Name = "txtNumero_proveedor"
        Me.txtNumero_proveedor.Size = New System.Drawing.Size(80, 20)
        Me.txtNumero_proveedor.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(5, 125)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 13)
        Me.Label14.TabIndex = 10102
        Me.Label14.Text = "Nº DE PROVEEDOR"
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(994, 37)
        Me.txtTitulo.TabIndex = 0
        Me.txtTitulo.Text = "COMPROBANTE DE COMPRA B/C"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDescripcion
        '
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Location = New System.Drawing.Point(686, 222)
        Me.txtDescripcion.MaxLength = 160
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(304, 20)
        Me.txtDescripcion.TabIndex = 15
        '
        'PanelCargaManual
        '
        Me.PanelCargaManual.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCargaManual.BackColor = System.Drawing.SystemColors.Control
        Me.PanelCargaManual.Controls.Add(Me.cmdGrabar)
        Me.PanelCargaManual.Controls.Add(Me.cmdCancelar)
        Me.PanelCargaManual.Location = New System.Drawing.Point(0, 497)
        Me.PanelCargaManual.Name = "PanelCargaManual"
        Me.PanelCargaManual.Size = New System.Drawing.Size(988, 51)
        Me.PanelCargaManual.TabIndex = 10126
        '
        'cmdGrabar
        '
        Me.cmdGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrabar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGrabar.Location = New System.Drawing.Point(776, 9)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(100, 28)
        Me.cmdGrabar.TabIndex = 103
        Me.cmdGrabar.Text = "&Grabar"
        Me.cmdGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrabar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.Location = New System.Drawing.Point(882, 9)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 105
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'dtpFecha
        '
        Me.dtpFecha.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha.Location = New System.Drawing.Point(756, 122)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha.TabIndex = 2
        Me.dtpFecha.TabStop = False
        '
        'txtFecha
        '
        Me.txtFecha.Location = New System.Drawing.Point(686, 122)
        Me.txtFecha.Mask = "00/00/0000"
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(76, 20)
        Me.txtFecha.TabIndex = 10
        '
        'txtNumero1
        '
        Me.txtNumero1.Location = New System.Drawing.Point(240, 13)
        Me.txtNumero1.MaxLength = 5
        Me.txtNumero1.Name = "txtNumero1"
        Me.txtNumero1.Size = New System.Drawing.Size(46, 20)
        Me.txtNumero1.TabIndex = 3
        '
        'txtNumero2
        '
        Me.txtNumero2.Location = New System.Drawing.Point(292, 13)
        Me.txtNumero2.MaxLength = 8
        Me.txtNumero2.Name = "txtNumero2"
        Me.txtNumero2.Size = New System.Drawing.Size(87, 20)
        Me.txtNumero2.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtTipo_comprobante_afip)
        Me.Panel1.Controls.Add(Me.txtTipo_comprobante)
        Me.Panel1.Controls.Add(Me.cmdBuscarTipoComprobante)
        Me.Panel1.Controls.Add(Me.dtpFecha_contable)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.txtNumero1)
        Me.Panel1.Controls.Add(Me.txtNumero2)
        Me.Panel1.Controls.Add(Me.txtFecha_contable)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(-5, 65)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(999, 50)
        Me.Panel1.TabIndex = 0
        '
        'txtTipo_comprobante_afip
        '
        Me.txtTipo_comprobante_afip.Location = New System.Drawing.Point(432, 13)
        Me.txtTipo_comprobante_afip.MaxLength = 15
        Me.txtTipo_comprobante_afip.Name = "txtTipo_comprobante_afip"
        Me.txtTipo_comprobante_afip.Size = New System.Drawing.Size(54, 20)
        Me.txtTipo_comprobante_afip.TabIndex = 5
        '
        'txtTipo_comprobante
        '
        Me.txtTipo_comprobante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_comprobante.FormattingEnabled = True
        Me.txtTipo_comprobante.Location = New System.Drawing.Point(527, 13)
        Me.txtTipo_comprobante.Name = "txtTipo_comprobante"
        Me.txtTipo_comprobante.Size = New System.Drawing.Size(466, 21)
        Me.txtTipo_comprobante.TabIndex = 10199
        Me.txtTipo_comprobante.TabStop = False
        '
        'cmdBuscarTipoComprobante
        '
        Me.cmdBuscarTipoComprobante.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarTipoComprobante.BackgroundImage = CType(resources.GetObject("cmdBuscarTipoComprobante.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarTipoComprobante.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarTipoComprobante.FlatAppearance.BorderSize = 0
        Me.cmdBuscarTipoComprobante.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarTipoComprobante.ImageKey = "(ninguno)"
        Me.cmdBuscarTipoComprobante.Location = New System.Drawing.Point(490, 15)
        Me.cmdBuscarTipoComprobante.Name = "cmdBuscarTipoComprobante"
        Me.cmdBuscarTipoComprobante.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarTipoComprobante.TabIndex = 10198
        Me.cmdBuscarTipoComprobante.TabStop = False
        Me.cmdBuscarTipoComprobante.UseVisualStyleBackColor = False
        '
        'dtpFecha_contable
        '
        Me.dtpFecha_contable.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha_contable.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha_contable.Location = New System.Drawing.Point(185, 13)
        Me.dtpFecha_contable.Name = "dtpFecha_contable"
        Me.dtpFecha_contable.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha_contable.TabIndex = 10189
        Me.dtpFecha_contable.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(397, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 10147
        Me.Label2.Text = "TIPO"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(218, 19)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(19, 13)
        Me.Label20.TabIndex = 10136
        Me.Label20.Text = "Nº"
        '
        'txtFecha_contable
        '
        Me.txtFecha_contable.Location = New System.Drawing.Point(120, 13)
        Me.txtFecha_contable.Mask = "00/00/0000"
        Me.txtFecha_contable.Name = "txtFecha_contable"
        Me.txtFecha_contable.Size = New System.Drawing.Size(84, 20)
        Me.txtFecha_contable.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 13)
        Me.Label4.TabIndex = 10173
        Me.Label4.Text = "FECHA CONTABLE"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(521, 125)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(128, 13)
        Me.Label17.TabIndex = 10134
        Me.Label17.Text = "FECHA COMPROBANTE"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarItemVentaToolStripMenuItem, Me.AgregarConceptoGastoToolStripMenuItem1, Me.ModificarImporteToolStripMenuItem, Me.QuitarToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(175, 92)
        '
        'AgregarItemVentaToolStripMenuItem
        '
        Me.AgregarItemVentaToolStripMenuItem.Image = My.Resources.Resources.document_new
        Me.AgregarItemVentaToolStripMenuItem.Name = "AgregarItemVentaToolStripMenuItem"
        Me.AgregarItemVentaToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.AgregarItemVentaToolStripMenuItem.Text = "&Item"
        '
        'AgregarConceptoGastoToolStripMenuItem1
        '
        Me.AgregarConceptoGastoToolStripMenuItem1.Image = My.Resources.Resources.document_new
        Me.AgregarConceptoGastoToolStripMenuItem1.Name = "AgregarConceptoGastoToolStripMenuItem1"
        Me.AgregarConceptoGastoToolStripMenuItem1.Size = New System.Drawing.Size(174, 22)
        Me.AgregarConceptoGastoToolStripMenuItem1.Text = "&Concepto de gasto"
        '
        'ModificarImporteToolStripMenuItem
        '
        Me.ModificarImporteToolStripMenuItem.Image = My.Resources.Resources.document_edit
        Me.ModificarImporteToolStripMenuItem.Name = "ModificarImporteToolStripMenuItem"
        Me.ModificarImporteToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ModificarImporteToolStripMenuItem.Text = "&Modificar"
        '
        'QuitarToolStripMenuItem
        '
        Me.QuitarToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.QuitarToolStripMenuItem.Name = "QuitarToolStripMenuItem"
        Me.QuitarToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.QuitarToolStripMenuItem.Text = "&Quitar"
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcRenglon, Me.dgcTipo_concepto, Me.dgcDescripcion_tipo_item, Me.dgcCodigo, Me.dgcDescripcion, Me.dgcUnidad_medida_compra, Me.dgcCantidad, Me.dgcPrecio, Me.dgcImporte_total, Me.dgcDetalle})
        Me.dg.ContextMenuStrip = Me.ContextMenuStrip2
        Me.dg.Location = New System.Drawing.Point(-3, 276)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.RowHeadersWidth = 22
        Me.dg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg.Size = New System.Drawing.Size(997, 170)
        Me.dg.TabIndex = 10129
        '
        'dgcRenglon
        '
        Me.dgcRenglon.DataPropertyName = "RENGLON"
        Me.dgcRenglon.HeaderText = "RENGLON"
        Me.dgcRenglon.Name = "dgcRenglon"
        Me.dgcRenglon.ReadOnly = True
        Me.dgcRenglon.Visible = False
        '
        'dgcTipo_concepto
        '
        Me.dgcTipo_concepto.DataPropertyName = "TIPO_CONCEPTO"
        Me.dgcTipo_concepto.HeaderText = "TIPO_CONCEPTO"
        Me.dgcTipo_concepto.Name = "dgcTipo_concepto"
        Me.dgcTipo_concepto.ReadOnly = True
        Me.dgcTipo_concepto.Visible = False
        Me.dgcTipo_concepto.Width = 25
        '
        'dgcDescripcion_tipo_item
        '
        Me.dgcDescripcion_tipo_item.DataPropertyName = "DESCRIPCION_TIPO_CONCEPTO"
        Me.dgcDescripcion_tipo_item.HeaderText = "TIPO"
        Me.dgcDescripcion_tipo_item.Name = "dgcDescripcion_tipo_item"
        Me.dgcDescripcion_tipo_item.ReadOnly = True
        Me.dgcDescripcion_tipo_item.Width = 40
        '
        'dgcCodigo
        '
        Me.dgcCodigo.DataPropertyName = "CODIGO"
        Me.dgcCodigo.HeaderText = "CODIGO"
        Me.dgcCodigo.Name = "dgcCodigo"
        Me.dgcCodigo.ReadOnly = True
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        Me.dgcDescripcion.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 330
        '
        'dgcUnidad_medida_compra
        '
        Me.dgcUnidad_medida_compra.DataPropertyName = "UNIDAD_MEDIDA_COMPRA"
        Me.dgcUnidad_medida_compra.HeaderText = "UNIDAD"
        Me.dgcUnidad_medida_compra.Name = "dgcUnidad_medida_compra"
        Me.dgcUnidad_medida_compra.ReadOnly = True
        '
        'dgcCantidad
        '
        Me.dgcCantidad.DataPropertyName = "CANTIDAD"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcCantidad.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgcCantidad.HeaderText = "CANTIDAD"
        Me.dgcCantidad.Name = "dgcCantidad"
        Me.dgcCantidad.ReadOnly = True
        '
        'dgcPrecio
        '
        Me.dgcPrecio.DataPropertyName = "PRECIO"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcPrecio.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgcPrecio.HeaderText = "PRECIO"
        Me.dgcPrecio.Name = "dgcPrecio"
        Me.dgcPrecio.ReadOnly = True
        '
        'dgcImporte_total
        '
        Me.dgcImporte_total.DataPropertyName = "IMPORTE_TOTAL"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcImporte_total.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgcImporte_total.HeaderText = "TOTAL"
        Me.dgcImporte_total.Name = "dgcImporte_total"
        Me.dgcImporte_total.ReadOnly = True
        '
        'dgcDetalle
        '
        Me.dgcDetalle.DataPropertyName = "DETALLE"
        Me.dgcDetalle.HeaderText = "DETALLE"
        Me.dgcDetalle.Name = "dgcDetalle"
        Me.dgcDetalle.ReadOnly = True
        Me.dgcDetalle.Width = 400
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarItemVentaToolStripButton, Me.ToolStripSeparator7, Me.CodigoItemProveedorToolStripButton1, Me.ToolStripSeparator3, Me.AgregarConceptoGastoToolStripButton1, Me.ToolStripSeparator4, Me.ModificarToolStripButton, Me.ToolStripSeparator2, Me.QuitarToolStripButton, Me.ToolStripSeparator1, Me.ToolStripSeparator6, Me.ImpuestosToolStripButton1, Me.ImputarOrdenesCompraToolStripButton1, Me.ToolStripSeparator5, Me.ImputarRecepcionToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 38)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(997, 25)
        Me.ToolStrip1.TabIndex = 16
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'AgregarItemVentaToolStripButton
        '
        Me.AgregarItemVentaToolStripButton.Image = My.Resources.Resources.document_new
        Me.AgregarItemVentaToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AgregarItemVentaToolStripButton.Name = "AgregarItemVentaToolStripButton"
        Me.AgregarItemVentaToolStripButton.Size = New System.Drawing.Size(56, 22)
        Me.AgregarItemVentaToolStripButton.Text = "&Items"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'CodigoItemProveedorToolStripButton1
        '
        Me.CodigoItemProveedorToolStripButton1.Image = My.Resources.Resources.document_new
        Me.CodigoItemProveedorToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CodigoItemProveedorToolStripButton1.Name = "CodigoItemProveedorToolStripButton1"
        Me.CodigoItemProveedorToolStripButton1.Size = New System.Drawing.Size(142, 22)
        Me.CodigoItemProveedorToolStripButton1.Text = "&Código del proveedor"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'AgregarConceptoGastoToolStripButton1
        '
        Me.AgregarConceptoGastoToolStripButton1.Image = My.Resources.Resources.document_new
        Me.AgregarConceptoGastoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AgregarConceptoGastoToolStripButton1.Name = "AgregarConceptoGastoToolStripButton1"
        Me.AgregarConceptoGastoToolStripButton1.Size = New System.Drawing.Size(127, 22)
        Me.AgregarConceptoGastoToolStripButton1.Text = "&Concepto de gasto"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ModificarToolStripButton
        '
        Me.ModificarToolStripButton.Image = My.Resources.Resources.pencil
        Me.ModificarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarToolStripButton.Name = "ModificarToolStripButton"
        Me.ModificarToolStripButton.Size = New System.Drawing.Size(78, 22)
        Me.ModificarToolStripButton.Text = "&Modificar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'QuitarToolStripButton
        '
        Me.QuitarToolStripButton.Image = My.Resources.Resources.delete
        Me.QuitarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuitarToolStripButton.Name = "QuitarToolStripButton"
        Me.QuitarToolStripButton.Size = New System.Drawing.Size(60, 22)
        Me.QuitarToolStripButton.Text = "&Quitar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ImpuestosToolStripButton1
        '
        Me.ImpuestosToolStripButton1.Image = My.Resources.Resources.percent
        Me.ImpuestosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImpuestosToolStripButton1.Name = "ImpuestosToolStripButton1"
        Me.ImpuestosToolStripButton1.Size = New System.Drawing.Size(69, 22)
        Me.ImpuestosToolStripButton1.Text = "&Tributos"
        '
        'ImputarOrdenesCompraToolStripButton1
        '
        Me.ImputarOrdenesCompraToolStripButton1.Image = My.Resources.Resources.paperclip
        Me.ImputarOrdenesCompraToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImputarOrdenesCompraToolStripButton1.Name = "ImputarOrdenesCompraToolStripButton1"
        Me.ImputarOrdenesCompraToolStripButton1.Size = New System.Drawing.Size(120, 22)
        Me.ImputarOrdenesCompraToolStripButton1.Text = "&Orden de compra"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ImputarRecepcionToolStripButton1
        '
        Me.ImputarRecepcionToolStripButton1.Image = My.Resources.Resources.index_down
        Me.ImputarRecepcionToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImputarRecepcionToolStripButton1.Name = "ImputarRecepcionToolStripButton1"
        Me.ImputarRecepcionToolStripButton1.Size = New System.Drawing.Size(124, 22)
        Me.ImputarRecepcionToolStripButton1.Text = "Imputar recepción"
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(177, 146)
        Me.txtNombre.MaxLength = 50
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(330, 20)
        Me.txtNombre.TabIndex = 4
        '
        'txtImporte_subtotal
        '
        Me.txtImporte_subtotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_subtotal.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtImporte_subtotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_subtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_subtotal.ForeColor = System.Drawing.Color.White
        Me.txtImporte_subtotal.Location = New System.Drawing.Point(8, 468)
        Me.txtImporte_subtotal.Name = "txtImporte_subtotal"
        Me.txtImporte_subtotal.Size = New System.Drawing.Size(105, 26)
        Me.txtImporte_subtotal.TabIndex = 10132
        Me.txtImporte_subtotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(8, 452)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 42)
        Me.Label5.TabIndex = 10133
        Me.Label5.Text = "SUBTOTAL"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCodigo_jurisdiccion
        '
        Me.txtCodigo_jurisdiccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_jurisdiccion.FormattingEnabled = True
        Me.txtCodigo_jurisdiccion.Location = New System.Drawing.Point(177, 220)
        Me.txtCodigo_jurisdiccion.Name = "txtCodigo_jurisdiccion"
        Me.txtCodigo_jurisdiccion.Size = New System.Drawing.Size(330, 21)
        Me.txtCodigo_jurisdiccion.TabIndex = 8
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(4, 224)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(82, 13)
        Me.Label28.TabIndex = 10187
        Me.Label28.Text = "JURISDICCION"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(521, 228)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.TabIndex = 10188
        Me.Label10.Text = "DESCRIPCION"
        '
        'txtNumero_despacho
        '
        Me.txtNumero_despacho.Location = New System.Drawing.Point(866, 196)
        Me.txtNumero_despacho.MaxLength = 7
        Me.txtNumero_despacho.Name = "txtNumero_despacho"
        Me.txtNumero_despacho.Size = New System.Drawing.Size(124, 20)
        Me.txtNumero_despacho.TabIndex = 14
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(768, 199)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(81, 13)
        Me.Label26.TabIndex = 10192
        Me.Label26.Text = "Nº DESPACHO"
        '
        'txtCodigo_destinacion
        '
        Me.txtCodigo_destinacion.Location = New System.Drawing.Point(686, 196)
        Me.txtCodigo_destinacion.MaxLength = 4
        Me.txtCodigo_destinacion.Name = "txtCodigo_destinacion"
        Me.txtCodigo_destinacion.Size = New System.Drawing.Size(76, 20)
        Me.txtCodigo_destinacion.TabIndex = 13
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(521, 198)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 13)
        Me.Label25.TabIndex = 10191
        Me.Label25.Text = "DESTINACION"
        '
        'txtTipo_aduana
        '
        Me.txtTipo_aduana.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_aduana.FormattingEnabled = True
        Me.txtTipo_aduana.Location = New System.Drawing.Point(686, 171)
        Me.txtTipo_aduana.Name = "txtTipo_aduana"
        Me.txtTipo_aduana.Size = New System.Drawing.Size(304, 21)
        Me.txtTipo_aduana.TabIndex = 12
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(521, 176)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(97, 13)
        Me.Label24.TabIndex = 10194
        Me.Label24.Text = "CODIGO ADUANA"
        '
        'txtNumero_insciibb
        '
        Me.txtNumero_insciibb.Location = New System.Drawing.Point(176, 245)
        Me.txtNumero_insciibb.MaxLength = 15
        Me.txtNumero_insciibb.Name = "txtNumero_insciibb"
        Me.txtNumero_insciibb.Size = New System.Drawing.Size(107, 20)
        Me.txtNumero_insciibb.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(4, 246)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 13)
        Me.Label11.TabIndex = 10196
        Me.Label11.Text = "NUMERO EN IIBB"
        '
        'txtTipo_documento
        '
        Me.txtTipo_documento.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipo_documento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_documento.FormattingEnabled = True
        Me.txtTipo_documento.Location = New System.Drawing.Point(289, 171)
        Me.txtTipo_documento.Name = "txtTipo_documento"
        Me.txtTipo_documento.Size = New System.Drawing.Size(218, 21)
        Me.txtTipo_documento.TabIndex = 6
        '
        'cmdBuscarProveedor
        '
        Me.cmdBuscarProveedor.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarProveedor.BackgroundImage = CType(resources.GetObject("cmdBuscarProveedor.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarProveedor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarProveedor.FlatAppearance.BorderSize = 0
        Me.cmdBuscarProveedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarProveedor.ImageKey = "(ninguno)"
        Me.cmdBuscarProveedor.Location = New System.Drawing.Point(263, 122)
        Me.cmdBuscarProveedor.Name = "cmdBuscarProveedor"
        Me.cmdBuscarProveedor.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarProveedor.TabIndex = 10101
        Me.cmdBuscarProveedor.TabStop = False
        Me.cmdBuscarProveedor.UseVisualStyleBackColor = False
        '
        'txtImporte_percepcion_municipal
        '
        Me.txtImporte_percepcion_municipal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_percepcion_municipal.Location = New System.Drawing.Point(230, 473)
        Me.txtImporte_percepcion_municipal.Name = "txtImporte_percepcion_municipal"
        Me.txtImporte_percepcion_municipal.Size = New System.Drawing.Size(146, 20)
        Me.txtImporte_percepcion_municipal.TabIndex = 90174
        Me.txtImporte_percepcion_municipal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtImporte_percepcion_iibb
        '
        Me.txtImporte_percepcion_iibb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_percepcion_iibb.Location = New System.Drawing.Point(119, 473)
        Me.txtImporte_percepcion_iibb.Name = "txtImporte_percepcion_iibb"
        Me.txtImporte_percepcion_iibb.Size = New System.Drawing.Size(105, 20)
        Me.txtImporte_percepcion_iibb.TabIndex = 90175
        Me.txtImporte_percepcion_iibb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmMovimientos_compras_facturas_CB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(994, 572)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtImporte_percepcion_iibb)
        Me.Controls.Add(Me.txtImporte_percepcion_municipal)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtTipo_documento)
        Me.Controls.Add(Me.cmdNuevo_proveedor)
        Me.Controls.Add(Me.txtNumero_insciibb)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.dtpFecha)
        Me.Controls.Add(Me.txtTipo_aduana)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtNumero_despacho)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtCodigo_destinacion)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtCodigo_jurisdiccion)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.txtImporte_otros_tributos)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtImporte_subtotal)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.opProveedorEventual)
        Me.Controls.Add(Me.opProveedor_registrado)
        Me.Controls.Add(Me.txtNumero_proveedor)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmdBuscarProveedor)
        Me.Controls.Add(Me.txtImporte_total)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtCondicion_venta)
        Me.Controls.Add(Me.txtNumero_documento)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtCondicion_iva)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.PanelCargaManual)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.txtFecha)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_compras_facturas_CB"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Comprobante de compra"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.PanelCargaManual.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
