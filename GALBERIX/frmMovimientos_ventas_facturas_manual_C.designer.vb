Partial Class frmMovimientos_ventas_facturas_manual_C
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_ventas_facturas_manual_C))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtTipo_condicion_iva = New System.Windows.Forms.ComboBox()
        Me.txtNumero_documento = New System.Windows.Forms.TextBox()
        Me.txtTipo_documento = New System.Windows.Forms.ComboBox()
        Me.txtImporte_total = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmdNuevo_cliente = New System.Windows.Forms.Button()
        Me.txtCondicion_venta = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtSigno_moneda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTipo_moneda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtCotizacion_moneda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtCalle = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtLocalidad = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCP = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.opClienteEventual = New System.Windows.Forms.RadioButton()
        Me.opCliente_registrado = New System.Windows.Forms.RadioButton()
        Me.txtNumero_cliente = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.txtFecha_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_vencimiento_pago = New System.Windows.Forms.MaskedTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtConcepto = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFecha_desde = New System.Windows.Forms.MaskedTextBox()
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
        Me.cmdBuscarTipoComprobante = New System.Windows.Forms.Button()
        Me.txtTipo_comprobante = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtTipo_regimen = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AgregarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarImporteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcRenglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_um = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_bonificacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRelleno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtNombre = New System.Windows.Forms.ComboBox()
        Me.txtPiso = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtNumero_casa = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtDpto = New System.Windows.Forms.TextBox()
        Me.txtCodigo_provincia = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtNumero_vendedor = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtImporte_subtotal = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtImporte_descuento = New System.Windows.Forms.TextBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.MonedaToolStripButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.MonedaLocalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipoMonedaExtranjeraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClientesToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.PadrónDeClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgregarClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesdeServidorAFIPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AsociarComprobantesToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.AgregarToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitarToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.cmdBuscarCliente = New System.Windows.Forms.Button()
        Me.ListaPreciosToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtCodigoListaPreciosToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1.SuspendLayout()
        Me.PanelCargaManual.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTipo_condicion_iva
        '
        Me.txtTipo_condicion_iva.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTipo_condicion_iva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_condicion_iva.FormattingEnabled = True
        Me.txtTipo_condicion_iva.Location = New System.Drawing.Point(177, 180)
        Me.txtTipo_condicion_iva.Name = "txtTipo_condicion_iva"
        Me.txtTipo_condicion_iva.Size = New System.Drawing.Size(320, 21)
        Me.txtTipo_condicion_iva.TabIndex = 7
        '
        'txtNumero_documento
        '
        Me.txtNumero_documento.Location = New System.Drawing.Point(176, 154)
        Me.txtNumero_documento.MaxLength = 15
        Me.txtNumero_documento.Name = "txtNumero_documento"
        Me.txtNumero_documento.Size = New System.Drawing.Size(151, 20)
        Me.txtNumero_documento.TabIndex = 5
        '
        'txtTipo_documento
        '
        Me.txtTipo_documento.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipo_documento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_documento.FormattingEnabled = True
        Me.txtTipo_documento.Location = New System.Drawing.Point(334, 154)
        Me.txtTipo_documento.Name = "txtTipo_documento"
        Me.txtTipo_documento.Size = New System.Drawing.Size(163, 21)
        Me.txtTipo_documento.TabIndex = 6
        '
        'txtImporte_total
        '
        Me.txtImporte_total.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_total.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtImporte_total.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_total.ForeColor = System.Drawing.Color.White
        Me.txtImporte_total.Location = New System.Drawing.Point(883, 468)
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
        Me.Label23.Location = New System.Drawing.Point(883, 452)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(105, 42)
        Me.Label23.TabIndex = 10055
        Me.Label23.Text = "TOTAL"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(113, 451)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(90, 42)
        Me.Label28.TabIndex = 90159
        Me.Label28.Text = "DESCUENTO"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Label28, "Impuestos internos y otros que suman al total pero no tienen IVA.")
        '
        'cmdNuevo_cliente
        '
        Me.cmdNuevo_cliente.BackColor = System.Drawing.Color.Transparent
        Me.cmdNuevo_cliente.BackgroundImage = My.Resources.Resources.document_new
        Me.cmdNuevo_cliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNuevo_cliente.FlatAppearance.BorderSize = 0
        Me.cmdNuevo_cliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo_cliente.ImageKey = "CP 09.ico"
        Me.cmdNuevo_cliente.Location = New System.Drawing.Point(289, 105)
        Me.cmdNuevo_cliente.Name = "cmdNuevo_cliente"
        Me.cmdNuevo_cliente.Size = New System.Drawing.Size(20, 18)
        Me.cmdNuevo_cliente.TabIndex = 5
        Me.cmdNuevo_cliente.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdNuevo_cliente, "Permite agregar un cliente nuevo.")
        Me.cmdNuevo_cliente.UseVisualStyleBackColor = False
        '
        'txtCondicion_venta
        '
        Me.txtCondicion_venta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCondicion_venta.FormattingEnabled = True
        Me.txtCondicion_venta.Location = New System.Drawing.Point(650, 159)
        Me.txtCondicion_venta.Name = "txtCondicion_venta"
        Me.txtCondicion_venta.Size = New System.Drawing.Size(338, 21)
        Me.txtCondicion_venta.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 157)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(146, 13)
        Me.Label7.TabIndex = 10065
        Me.Label7.Text = "NUMERO DE DOCUMENTO"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(8, 133)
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
        Me.Label3.Location = New System.Drawing.Point(8, 183)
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
        Me.Label6.Location = New System.Drawing.Point(514, 165)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 13)
        Me.Label6.TabIndex = 10069
        Me.Label6.Text = "CONDICION DE VENTA"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.txtSigno_moneda, Me.txtTipo_moneda, Me.ToolStripStatusLabel4, Me.txtCotizacion_moneda, Me.ToolStripStatusLabel5, Me.txtCodigoListaPreciosToolStripStatusLabel6})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 548)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(994, 24)
        Me.StatusStrip1.TabIndex = 10070
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(72, 19)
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
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(62, 19)
        Me.ToolStripStatusLabel3.Text = "MONEDA"
        '
        'txtSigno_moneda
        '
        Me.txtSigno_moneda.AutoSize = False
        Me.txtSigno_moneda.Name = "txtSigno_moneda"
        Me.txtSigno_moneda.Size = New System.Drawing.Size(50, 19)
        Me.txtSigno_moneda.Text = "PES"
        Me.txtSigno_moneda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTipo_moneda
        '
        Me.txtTipo_moneda.AutoSize = False
        Me.txtTipo_moneda.Name = "txtTipo_moneda"
        Me.txtTipo_moneda.Size = New System.Drawing.Size(50, 19)
        Me.txtTipo_moneda.Text = "001"
        Me.txtTipo_moneda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtTipo_moneda.Visible = False
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(76, 19)
        Me.ToolStripStatusLabel4.Text = "COTIZACION"
        '
        'txtCotizacion_moneda
        '
        Me.txtCotizacion_moneda.AutoSize = False
        Me.txtCotizacion_moneda.Name = "txtCotizacion_moneda"
        Me.txtCotizacion_moneda.Size = New System.Drawing.Size(50, 19)
        Me.txtCotizacion_moneda.Text = "1"
        Me.txtCotizacion_moneda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCalle
        '
        Me.txtCalle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCalle.Location = New System.Drawing.Point(177, 205)
        Me.txtCalle.MaxLength = 50
        Me.txtCalle.Name = "txtCalle"
        Me.txtCalle.Size = New System.Drawing.Size(320, 20)
        Me.txtCalle.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(8, 208)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 10081
        Me.Label11.Text = "CALLE"
        '
        'txtLocalidad
        '
        Me.txtLocalidad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocalidad.Location = New System.Drawing.Point(177, 254)
        Me.txtLocalidad.MaxLength = 40
        Me.txtLocalidad.Name = "txtLocalidad"
        Me.txtLocalidad.Size = New System.Drawing.Size(192, 20)
        Me.txtLocalidad.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(8, 257)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 13)
        Me.Label12.TabIndex = 10083
        Me.Label12.Text = "LOCALIDAD"
        '
        'txtCP
        '
        Me.txtCP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCP.Location = New System.Drawing.Point(430, 257)
        Me.txtCP.MaxLength = 5
        Me.txtCP.Name = "txtCP"
        Me.txtCP.Size = New System.Drawing.Size(67, 20)
        Me.txtCP.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(380, 257)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 13)
        Me.Label13.TabIndex = 10085
        Me.Label13.Text = "CP"
        '
        'opClienteEventual
        '
        Me.opClienteEventual.AutoSize = True
        Me.opClienteEventual.ForeColor = System.Drawing.Color.Navy
        Me.opClienteEventual.Location = New System.Drawing.Point(430, 103)
        Me.opClienteEventual.Name = "opClienteEventual"
        Me.opClienteEventual.Size = New System.Drawing.Size(67, 17)
        Me.opClienteEventual.TabIndex = 10104
        Me.opClienteEventual.Text = "Eventual"
        Me.opClienteEventual.UseVisualStyleBackColor = True
        '
        'opCliente_registrado
        '
        Me.opCliente_registrado.AutoSize = True
        Me.opCliente_registrado.Checked = True
        Me.opCliente_registrado.ForeColor = System.Drawing.Color.Navy
        Me.opCliente_registrado.Location = New System.Drawing.Point(321, 103)
        Me.opCliente_registrado.Name = "opCliente_registrado"
        Me.opCliente_registrado.Size = New System.Drawing.Size(106, 17)
        Me.opCliente_registrado.TabIndex = 10103
        Me.opCliente_registrado.TabStop = True
        Me.opCliente_registrado.Text = "Cliente registrado"
        Me.opCliente_registrado.UseVisualStyleBackColor = True
        '
        'txtNumero_cliente
        '
        Me.txtNumero_cliente.Location = New System.Drawing.Point(177, 105)
        Me.txtNumero_cliente.MaxLength = 10
        Me.txtNumero_cliente.Name = "txtNumero_cliente"
        Me.txtNumero_cliente.Size = New System.Drawing.Size(80, 20)
        Me.txtNumero_cliente.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(8, 107)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 13)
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
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(994, 37)
        Me.txtTitulo.TabIndex = 10105
        Me.txtTitulo.Text = "COMPROBANTE DE VENTA TIPO C"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFecha_hasta
        '
        Me.txtFecha_hasta.Location = New System.Drawing.Point(910, 210)
        Me.txtFecha_hasta.Mask = "00/00/0000"
        Me.txtFecha_hasta.Name = "txtFecha_hasta"
        Me.txtFecha_hasta.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_hasta.TabIndex = 20
        '
        'txtFecha_vencimiento_pago
        '
        Me.txtFecha_vencimiento_pago.Location = New System.Drawing.Point(650, 235)
        Me.txtFecha_vencimiento_pago.Mask = "00/00/0000"
        Me.txtFecha_vencimiento_pago.Name = "txtFecha_vencimiento_pago"
        Me.txtFecha_vencimiento_pago.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_vencimiento_pago.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(514, 238)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(114, 13)
        Me.Label9.TabIndex = 10114
        Me.Label9.Text = "VENCIMIENTO PAGO"
        '
        'txtConcepto
        '
        Me.txtConcepto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtConcepto.FormattingEnabled = True
        Me.txtConcepto.Location = New System.Drawing.Point(650, 184)
        Me.txtConcepto.Name = "txtConcepto"
        Me.txtConcepto.Size = New System.Drawing.Size(338, 21)
        Me.txtConcepto.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(834, 213)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 10113
        Me.Label8.Text = "HASTA"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(514, 186)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 10111
        Me.Label4.Text = "CONCEPTO"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(514, 213)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 13)
        Me.Label5.TabIndex = 10112
        Me.Label5.Text = "PERIODO DESDE"
        '
        'txtFecha_desde
        '
        Me.txtFecha_desde.Location = New System.Drawing.Point(650, 210)
        Me.txtFecha_desde.Mask = "00/00/0000"
        Me.txtFecha_desde.Name = "txtFecha_desde"
        Me.txtFecha_desde.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_desde.TabIndex = 19
        '
        'txtDescripcion
        '
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Location = New System.Drawing.Point(650, 257)
        Me.txtDescripcion.MaxLength = 200
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescripcion.Size = New System.Drawing.Size(338, 43)
        Me.txtDescripcion.TabIndex = 22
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
        Me.cmdGrabar.Location = New System.Drawing.Point(777, 9)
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
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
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
        Me.dtpFecha.Location = New System.Drawing.Point(127, 5)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha.TabIndex = 2
        Me.dtpFecha.TabStop = False
        '
        'txtFecha
        '
        Me.txtFecha.Location = New System.Drawing.Point(61, 5)
        Me.txtFecha.Mask = "00/00/0000"
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha.TabIndex = 2
        '
        'txtNumero1
        '
        Me.txtNumero1.Location = New System.Drawing.Point(187, 4)
        Me.txtNumero1.MaxLength = 5
        Me.txtNumero1.Name = "txtNumero1"
        Me.txtNumero1.Size = New System.Drawing.Size(58, 20)
        Me.txtNumero1.TabIndex = 3
        '
        'txtNumero2
        '
        Me.txtNumero2.Location = New System.Drawing.Point(251, 4)
        Me.txtNumero2.MaxLength = 8
        Me.txtNumero2.Name = "txtNumero2"
        Me.txtNumero2.Size = New System.Drawing.Size(87, 20)
        Me.txtNumero2.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtTipo_comprobante_afip)
        Me.Panel1.Controls.Add(Me.cmdBuscarTipoComprobante)
        Me.Panel1.Controls.Add(Me.txtTipo_comprobante)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.dtpFecha)
        Me.Panel1.Controls.Add(Me.txtNumero1)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.txtNumero2)
        Me.Panel1.Controls.Add(Me.txtFecha)
        Me.Panel1.Location = New System.Drawing.Point(-5, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(999, 30)
        Me.Panel1.TabIndex = 0
        '
        'txtTipo_comprobante_afip
        '
        Me.txtTipo_comprobante_afip.Location = New System.Drawing.Point(412, 4)
        Me.txtTipo_comprobante_afip.MaxLength = 15
        Me.txtTipo_comprobante_afip.Name = "txtTipo_comprobante_afip"
        Me.txtTipo_comprobante_afip.Size = New System.Drawing.Size(58, 20)
        Me.txtTipo_comprobante_afip.TabIndex = 5
        '
        'cmdBuscarTipoComprobante
        '
        Me.cmdBuscarTipoComprobante.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarTipoComprobante.BackgroundImage = CType(resources.GetObject("cmdBuscarTipoComprobante.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarTipoComprobante.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarTipoComprobante.FlatAppearance.BorderSize = 0
        Me.cmdBuscarTipoComprobante.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarTipoComprobante.ImageKey = "(ninguno)"
        Me.cmdBuscarTipoComprobante.Location = New System.Drawing.Point(476, 5)
        Me.cmdBuscarTipoComprobante.Name = "cmdBuscarTipoComprobante"
        Me.cmdBuscarTipoComprobante.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarTipoComprobante.TabIndex = 10205
        Me.cmdBuscarTipoComprobante.TabStop = False
        Me.cmdBuscarTipoComprobante.UseVisualStyleBackColor = False
        '
        'txtTipo_comprobante
        '
        Me.txtTipo_comprobante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_comprobante.FormattingEnabled = True
        Me.txtTipo_comprobante.Location = New System.Drawing.Point(502, 4)
        Me.txtTipo_comprobante.Name = "txtTipo_comprobante"
        Me.txtTipo_comprobante.Size = New System.Drawing.Size(491, 21)
        Me.txtTipo_comprobante.TabIndex = 6
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(348, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(58, 13)
        Me.Label18.TabIndex = 10151
        Me.Label18.Text = "TIPO AFIP"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(162, 7)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(19, 13)
        Me.Label20.TabIndex = 10136
        Me.Label20.Text = "Nº"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(11, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(42, 13)
        Me.Label17.TabIndex = 10134
        Me.Label17.Text = "FECHA"
        '
        'txtTipo_regimen
        '
        Me.txtTipo_regimen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_regimen.FormattingEnabled = True
        Me.txtTipo_regimen.IntegralHeight = False
        Me.txtTipo_regimen.Location = New System.Drawing.Point(650, 134)
        Me.txtTipo_regimen.Name = "txtTipo_regimen"
        Me.txtTipo_regimen.Size = New System.Drawing.Size(338, 21)
        Me.txtTipo_regimen.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(514, 137)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 10128
        Me.Label2.Text = "REGIMEN"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarToolStripMenuItem, Me.ModificarImporteToolStripMenuItem, Me.QuitarToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(126, 70)
        '
        'AgregarToolStripMenuItem
        '
        Me.AgregarToolStripMenuItem.Image = My.Resources.Resources.document_new
        Me.AgregarToolStripMenuItem.Name = "AgregarToolStripMenuItem"
        Me.AgregarToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.AgregarToolStripMenuItem.Text = "&Agregar"
        '
        'ModificarImporteToolStripMenuItem
        '
        Me.ModificarImporteToolStripMenuItem.Image = My.Resources.Resources.document_edit
        Me.ModificarImporteToolStripMenuItem.Name = "ModificarImporteToolStripMenuItem"
        Me.ModificarImporteToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.ModificarImporteToolStripMenuItem.Text = "&Modificar"
        '
        'QuitarToolStripMenuItem
        '
        Me.QuitarToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.QuitarToolStripMenuItem.Name = "QuitarToolStripMenuItem"
        Me.QuitarToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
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
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcRenglon, Me.dgcCodigo, Me.dgcDescripcion, Me.dgcDescripcion_tipo_um, Me.dgcCantidad, Me.dgcPrecio, Me.dgcPorcentaje_bonificacion, Me.dgcImporte_total, Me.dgcRelleno})
        Me.dg.ContextMenuStrip = Me.ContextMenuStrip2
        Me.dg.EnableHeadersVisualStyles = False
        Me.dg.Location = New System.Drawing.Point(-3, 309)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.RowHeadersWidth = 22
        Me.dg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg.Size = New System.Drawing.Size(997, 137)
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
        Me.dgcDescripcion.Width = 370
        '
        'dgcDescripcion_tipo_um
        '
        Me.dgcDescripcion_tipo_um.DataPropertyName = "UNIDAD_MEDIDA"
        Me.dgcDescripcion_tipo_um.HeaderText = "UM"
        Me.dgcDescripcion_tipo_um.Name = "dgcDescripcion_tipo_um"
        Me.dgcDescripcion_tipo_um.ReadOnly = True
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
        'dgcPorcentaje_bonificacion
        '
        Me.dgcPorcentaje_bonificacion.DataPropertyName = "PORCENTAJE_BONIFICACION"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcPorcentaje_bonificacion.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgcPorcentaje_bonificacion.HeaderText = "% BONIF."
        Me.dgcPorcentaje_bonificacion.Name = "dgcPorcentaje_bonificacion"
        Me.dgcPorcentaje_bonificacion.ReadOnly = True
        '
        'dgcImporte_total
        '
        Me.dgcImporte_total.DataPropertyName = "IMPORTE_TOTAL"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcImporte_total.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgcImporte_total.HeaderText = "TOTAL"
        Me.dgcImporte_total.Name = "dgcImporte_total"
        Me.dgcImporte_total.ReadOnly = True
        '
        'dgcRelleno
        '
        Me.dgcRelleno.HeaderText = ""
        Me.dgcRelleno.Name = "dgcRelleno"
        Me.dgcRelleno.ReadOnly = True
        Me.dgcRelleno.Width = 10000
        '
        'txtNombre
        '
        Me.txtNombre.FormattingEnabled = True
        Me.txtNombre.Items.AddRange(New Object() {"CONSUMIDOR FINAL"})
        Me.txtNombre.Location = New System.Drawing.Point(177, 129)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(320, 21)
        Me.txtNombre.TabIndex = 4
        '
        'txtPiso
        '
        Me.txtPiso.Location = New System.Drawing.Point(290, 231)
        Me.txtPiso.MaxLength = 5
        Me.txtPiso.Name = "txtPiso"
        Me.txtPiso.Size = New System.Drawing.Size(81, 20)
        Me.txtPiso.TabIndex = 10
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(252, 236)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(32, 13)
        Me.Label22.TabIndex = 10188
        Me.Label22.Text = "PISO"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(8, 235)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(50, 13)
        Me.Label24.TabIndex = 10187
        Me.Label24.Text = "Nº CASA"
        '
        'txtNumero_casa
        '
        Me.txtNumero_casa.Location = New System.Drawing.Point(177, 231)
        Me.txtNumero_casa.MaxLength = 6
        Me.txtNumero_casa.Name = "txtNumero_casa"
        Me.txtNumero_casa.Size = New System.Drawing.Size(62, 20)
        Me.txtNumero_casa.TabIndex = 9
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(380, 234)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(37, 13)
        Me.Label25.TabIndex = 10189
        Me.Label25.Text = "DPTO"
        '
        'txtDpto
        '
        Me.txtDpto.Location = New System.Drawing.Point(430, 229)
        Me.txtDpto.MaxLength = 5
        Me.txtDpto.Name = "txtDpto"
        Me.txtDpto.Size = New System.Drawing.Size(67, 20)
        Me.txtDpto.TabIndex = 11
        '
        'txtCodigo_provincia
        '
        Me.txtCodigo_provincia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_provincia.FormattingEnabled = True
        Me.txtCodigo_provincia.Location = New System.Drawing.Point(177, 282)
        Me.txtCodigo_provincia.Name = "txtCodigo_provincia"
        Me.txtCodigo_provincia.Size = New System.Drawing.Size(320, 21)
        Me.txtCodigo_provincia.TabIndex = 14
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(8, 285)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(65, 13)
        Me.Label26.TabIndex = 10191
        Me.Label26.Text = "PROVINCIA"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(514, 260)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.TabIndex = 10192
        Me.Label10.Text = "DESCRIPCION"
        '
        'txtNumero_vendedor
        '
        Me.txtNumero_vendedor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtNumero_vendedor.FormattingEnabled = True
        Me.txtNumero_vendedor.ItemHeight = 13
        Me.txtNumero_vendedor.Location = New System.Drawing.Point(650, 110)
        Me.txtNumero_vendedor.Name = "txtNumero_vendedor"
        Me.txtNumero_vendedor.Size = New System.Drawing.Size(338, 21)
        Me.txtNumero_vendedor.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(514, 113)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 13)
        Me.Label15.TabIndex = 10202
        Me.Label15.Text = "VENDEDOR"
        '
        'txtImporte_subtotal
        '
        Me.txtImporte_subtotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_subtotal.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtImporte_subtotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_subtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_subtotal.ForeColor = System.Drawing.Color.White
        Me.txtImporte_subtotal.Location = New System.Drawing.Point(2, 468)
        Me.txtImporte_subtotal.Name = "txtImporte_subtotal"
        Me.txtImporte_subtotal.Size = New System.Drawing.Size(105, 26)
        Me.txtImporte_subtotal.TabIndex = 90156
        Me.txtImporte_subtotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(2, 452)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(105, 42)
        Me.Label16.TabIndex = 90157
        Me.Label16.Text = "SUBTOTAL"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtImporte_descuento
        '
        Me.txtImporte_descuento.ForeColor = System.Drawing.Color.Navy
        Me.txtImporte_descuento.Location = New System.Drawing.Point(113, 472)
        Me.txtImporte_descuento.Name = "txtImporte_descuento"
        Me.txtImporte_descuento.Size = New System.Drawing.Size(90, 20)
        Me.txtImporte_descuento.TabIndex = 90158
        Me.txtImporte_descuento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MonedaToolStripButton1, Me.ToolStripSeparator8, Me.ClientesToolStripDropDownButton1, Me.ToolStripSeparator3, Me.AsociarComprobantesToolStripButton1, Me.ToolStripSeparator4, Me.AgregarToolStripButton1, Me.ToolStripSeparator1, Me.ModificarToolStripButton2, Me.ToolStripSeparator2, Me.QuitarToolStripButton3, Me.ToolStripSeparator5, Me.ListaPreciosToolStripButton1})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 37)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(994, 25)
        Me.ToolStrip2.TabIndex = 90160
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'MonedaToolStripButton1
        '
        Me.MonedaToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MonedaLocalToolStripMenuItem, Me.TipoMonedaExtranjeraToolStripMenuItem})
        Me.MonedaToolStripButton1.Image = My.Resources.Resources.moneda
        Me.MonedaToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MonedaToolStripButton1.Name = "MonedaToolStripButton1"
        Me.MonedaToolStripButton1.Size = New System.Drawing.Size(80, 22)
        Me.MonedaToolStripButton1.Text = "Moneda"
        '
        'MonedaLocalToolStripMenuItem
        '
        Me.MonedaLocalToolStripMenuItem.Name = "MonedaLocalToolStripMenuItem"
        Me.MonedaLocalToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.MonedaLocalToolStripMenuItem.Text = "Moneda local"
        '
        'TipoMonedaExtranjeraToolStripMenuItem
        '
        Me.TipoMonedaExtranjeraToolStripMenuItem.Name = "TipoMonedaExtranjeraToolStripMenuItem"
        Me.TipoMonedaExtranjeraToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.TipoMonedaExtranjeraToolStripMenuItem.Text = "Moneda extranjera"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ClientesToolStripDropDownButton1
        '
        Me.ClientesToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PadrónDeClientesToolStripMenuItem, Me.AgregarClienteToolStripMenuItem, Me.DesdeServidorAFIPToolStripMenuItem})
        Me.ClientesToolStripDropDownButton1.Image = My.Resources.Resources.CP_09
        Me.ClientesToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ClientesToolStripDropDownButton1.Name = "ClientesToolStripDropDownButton1"
        Me.ClientesToolStripDropDownButton1.Size = New System.Drawing.Size(78, 22)
        Me.ClientesToolStripDropDownButton1.Text = "Clientes"
        '
        'PadrónDeClientesToolStripMenuItem
        '
        Me.PadrónDeClientesToolStripMenuItem.Image = My.Resources.Resources.CP_09
        Me.PadrónDeClientesToolStripMenuItem.Name = "PadrónDeClientesToolStripMenuItem"
        Me.PadrónDeClientesToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.PadrónDeClientesToolStripMenuItem.Text = "&Clientes"
        '
        'AgregarClienteToolStripMenuItem
        '
        Me.AgregarClienteToolStripMenuItem.Image = My.Resources.Resources.document_new
        Me.AgregarClienteToolStripMenuItem.Name = "AgregarClienteToolStripMenuItem"
        Me.AgregarClienteToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.AgregarClienteToolStripMenuItem.Text = "&Agregar cliente"
        '
        'DesdeServidorAFIPToolStripMenuItem
        '
        Me.DesdeServidorAFIPToolStripMenuItem.Image = My.Resources.Resources.Net16
        Me.DesdeServidorAFIPToolStripMenuItem.Name = "DesdeServidorAFIPToolStripMenuItem"
        Me.DesdeServidorAFIPToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.DesdeServidorAFIPToolStripMenuItem.Text = "&Desde el Servidor de AFIP"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'AsociarComprobantesToolStripButton1
        '
        Me.AsociarComprobantesToolStripButton1.Image = My.Resources.Resources.document_attachment
        Me.AsociarComprobantesToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AsociarComprobantesToolStripButton1.Name = "AsociarComprobantesToolStripButton1"
        Me.AsociarComprobantesToolStripButton1.Size = New System.Drawing.Size(155, 22)
        Me.AsociarComprobantesToolStripButton1.Text = "&Asociar comprobantes..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'AgregarToolStripButton1
        '
        Me.AgregarToolStripButton1.Image = My.Resources.Resources.document_new
        Me.AgregarToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AgregarToolStripButton1.Name = "AgregarToolStripButton1"
        Me.AgregarToolStripButton1.Size = New System.Drawing.Size(56, 22)
        Me.AgregarToolStripButton1.Text = "&Items"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ModificarToolStripButton2
        '
        Me.ModificarToolStripButton2.Image = My.Resources.Resources.pencil
        Me.ModificarToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarToolStripButton2.Name = "ModificarToolStripButton2"
        Me.ModificarToolStripButton2.Size = New System.Drawing.Size(78, 22)
        Me.ModificarToolStripButton2.Text = "&Modificar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'QuitarToolStripButton3
        '
        Me.QuitarToolStripButton3.Image = My.Resources.Resources.delete
        Me.QuitarToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuitarToolStripButton3.Name = "QuitarToolStripButton3"
        Me.QuitarToolStripButton3.Size = New System.Drawing.Size(60, 22)
        Me.QuitarToolStripButton3.Text = "&Quitar"
        '
        'cmdBuscarCliente
        '
        Me.cmdBuscarCliente.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCliente.BackgroundImage = CType(resources.GetObject("cmdBuscarCliente.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCliente.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCliente.ImageKey = "(ninguno)"
        Me.cmdBuscarCliente.Location = New System.Drawing.Point(263, 105)
        Me.cmdBuscarCliente.Name = "cmdBuscarCliente"
        Me.cmdBuscarCliente.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCliente.TabIndex = 4
        Me.cmdBuscarCliente.TabStop = False
        Me.cmdBuscarCliente.UseVisualStyleBackColor = False
        '
        'ListaPreciosToolStripButton1
        '
        Me.ListaPreciosToolStripButton1.Image = My.Resources.Resources.CP_09
        Me.ListaPreciosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ListaPreciosToolStripButton1.Name = "ListaPreciosToolStripButton1"
        Me.ListaPreciosToolStripButton1.Size = New System.Drawing.Size(108, 22)
        Me.ListaPreciosToolStripButton1.Text = "&Lista de precios"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(84, 19)
        Me.ToolStripStatusLabel5.Text = "LISTA PRECIOS"
        '
        'txtCodigoListaPreciosToolStripStatusLabel6
        '
        Me.txtCodigoListaPreciosToolStripStatusLabel6.AutoSize = False
        Me.txtCodigoListaPreciosToolStripStatusLabel6.Name = "txtCodigoListaPreciosToolStripStatusLabel6"
        Me.txtCodigoListaPreciosToolStripStatusLabel6.Size = New System.Drawing.Size(50, 19)
        Me.txtCodigoListaPreciosToolStripStatusLabel6.Text = "1"
        Me.txtCodigoListaPreciosToolStripStatusLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmMovimientos_ventas_facturas_manual_C
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(994, 572)
        Me.ControlBox = False
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.txtImporte_descuento)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.txtImporte_subtotal)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cmdNuevo_cliente)
        Me.Controls.Add(Me.txtNumero_vendedor)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtCodigo_provincia)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtPiso)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtNumero_casa)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtDpto)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTipo_regimen)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.txtFecha_hasta)
        Me.Controls.Add(Me.txtFecha_vencimiento_pago)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtConcepto)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtFecha_desde)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.opClienteEventual)
        Me.Controls.Add(Me.opCliente_registrado)
        Me.Controls.Add(Me.txtNumero_cliente)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmdBuscarCliente)
        Me.Controls.Add(Me.txtCP)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtLocalidad)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtCalle)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtImporte_total)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtCondicion_venta)
        Me.Controls.Add(Me.txtNumero_documento)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtTipo_condicion_iva)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTipo_documento)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.PanelCargaManual)
        Me.Controls.Add(Me.dg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMovimientos_ventas_facturas_manual_C"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ingreso manual de comprobantes"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.PanelCargaManual.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
