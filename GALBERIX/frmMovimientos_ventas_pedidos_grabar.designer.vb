Partial Class frmMovimientos_ventas_pedidos_grabar
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_ventas_pedidos_grabar))
        Me.txtTipo_condicion_iva = New System.Windows.Forms.ComboBox()
        Me.txtNumero_documento = New System.Windows.Forms.TextBox()
        Me.txtTipo_documento = New System.Windows.Forms.ComboBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AgregarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarImporteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtImporte_total = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdNuevo_cliente = New System.Windows.Forms.Button()
        Me.txtCondicion_venta = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtDescripcion_moneda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTipo_moneda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtCotizacion_moneda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PuntoVentaToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ErrorDatosToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ResumenCuentaToolStripStatusLabel2_titulo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ResumenCuentaToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CantidadEscaner1ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CantidadEscaner2ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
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
        Me.cmdGrabar = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ClientesToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.PadrónDeClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgregarClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesdeServidorAFIPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeneficioDto5672019ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TipoMonedaPesosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipoMonedaDolaresDOLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarItemVentaToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpuestosToolStripButton1 = New System.Windows.Forms.ToolStripButton()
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
        Me.txtCodigo_lista_precios = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtMail = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.txtImporte_otros_impuestos = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcValido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRenglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_unidad_medida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcUnidad_medida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio_neto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio_final = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_bonificacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_bonificacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_porcentaje_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_impuesto_interno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImpuesto_interno_fijo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImpuesto_iclygn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImpuesto_th = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdBuscarCliente = New System.Windows.Forms.Button()
        Me.txtImporte_descuento = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPorcentaje_descuento = New System.Windows.Forms.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtFecha = New System.Windows.Forms.MaskedTextBox()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtNumero1 = New System.Windows.Forms.TextBox()
        Me.txtNumero2 = New System.Windows.Forms.TextBox()
        Me.PanelNumero = New System.Windows.Forms.Panel()
        Me.txtFecha_vencimiento = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dpFecha_vencimiento = New System.Windows.Forms.DateTimePicker()
        Me.txtImporte_impuesto_th = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtImporte_impuesto_iclygn = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.PanelEscaner = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtEscaner = New System.Windows.Forms.TextBox()
        Me.txtNombre = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.PanelCargaAutomatico.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNumero.SuspendLayout()
        Me.PanelEscaner.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTipo_condicion_iva
        '
        Me.txtTipo_condicion_iva.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTipo_condicion_iva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_condicion_iva.FormattingEnabled = True
        Me.txtTipo_condicion_iva.Location = New System.Drawing.Point(177, 187)
        Me.txtTipo_condicion_iva.Name = "txtTipo_condicion_iva"
        Me.txtTipo_condicion_iva.Size = New System.Drawing.Size(320, 21)
        Me.txtTipo_condicion_iva.TabIndex = 4
        '
        'txtNumero_documento
        '
        Me.txtNumero_documento.Location = New System.Drawing.Point(177, 161)
        Me.txtNumero_documento.MaxLength = 15
        Me.txtNumero_documento.Name = "txtNumero_documento"
        Me.txtNumero_documento.Size = New System.Drawing.Size(106, 20)
        Me.txtNumero_documento.TabIndex = 3
        '
        'txtTipo_documento
        '
        Me.txtTipo_documento.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipo_documento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_documento.FormattingEnabled = True
        Me.txtTipo_documento.Location = New System.Drawing.Point(289, 160)
        Me.txtTipo_documento.Name = "txtTipo_documento"
        Me.txtTipo_documento.Size = New System.Drawing.Size(208, 21)
        Me.txtTipo_documento.TabIndex = 3
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarToolStripMenuItem, Me.ModificarImporteToolStripMenuItem, Me.BorrarToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(171, 70)
        '
        'AgregarToolStripMenuItem
        '
        Me.AgregarToolStripMenuItem.Image = My.Resources.Resources.document_new
        Me.AgregarToolStripMenuItem.Name = "AgregarToolStripMenuItem"
        Me.AgregarToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.AgregarToolStripMenuItem.Text = "&Agregar"
        '
        'ModificarImporteToolStripMenuItem
        '
        Me.ModificarImporteToolStripMenuItem.Image = My.Resources.Resources.document_edit
        Me.ModificarImporteToolStripMenuItem.Name = "ModificarImporteToolStripMenuItem"
        Me.ModificarImporteToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ModificarImporteToolStripMenuItem.Text = "&Modificar importe"
        '
        'BorrarToolStripMenuItem
        '
        Me.BorrarToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.BorrarToolStripMenuItem.Name = "BorrarToolStripMenuItem"
        Me.BorrarToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.BorrarToolStripMenuItem.Text = "&Quitar"
        '
        'txtImporte_total
        '
        Me.txtImporte_total.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_total.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtImporte_total.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_total.ForeColor = System.Drawing.Color.White
        Me.txtImporte_total.Location = New System.Drawing.Point(914, 474)
        Me.txtImporte_total.Name = "txtImporte_total"
        Me.txtImporte_total.Size = New System.Drawing.Size(105, 26)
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
        Me.Label23.Location = New System.Drawing.Point(914, 458)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(105, 42)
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
        Me.cmdNuevo_cliente.Location = New System.Drawing.Point(292, 86)
        Me.cmdNuevo_cliente.Name = "cmdNuevo_cliente"
        Me.cmdNuevo_cliente.Size = New System.Drawing.Size(20, 18)
        Me.cmdNuevo_cliente.TabIndex = 2
        Me.cmdNuevo_cliente.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdNuevo_cliente, "Permite agregar un cliente nuevo.")
        Me.cmdNuevo_cliente.UseVisualStyleBackColor = False
        '
        'txtCondicion_venta
        '
        Me.txtCondicion_venta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCondicion_venta.FormattingEnabled = True
        Me.txtCondicion_venta.Location = New System.Drawing.Point(177, 212)
        Me.txtCondicion_venta.Name = "txtCondicion_venta"
        Me.txtCondicion_venta.Size = New System.Drawing.Size(320, 21)
        Me.txtCondicion_venta.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(6, 163)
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
        Me.Label1.Location = New System.Drawing.Point(6, 137)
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
        Me.Label3.Location = New System.Drawing.Point(6, 190)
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
        Me.Label6.Location = New System.Drawing.Point(6, 216)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 13)
        Me.Label6.TabIndex = 10069
        Me.Label6.Text = "CONDICION DE VENTA"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel4, Me.txtDescripcion_moneda, Me.txtTipo_moneda, Me.ToolStripStatusLabel6, Me.txtCotizacion_moneda, Me.PuntoVentaToolStripStatusLabel2, Me.ErrorDatosToolStripStatusLabel2, Me.ResumenCuentaToolStripStatusLabel2_titulo, Me.ResumenCuentaToolStripStatusLabel2, Me.CantidadEscaner1ToolStripStatusLabel, Me.CantidadEscaner2ToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 548)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1024, 24)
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
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(82, 19)
        Me.ToolStripStatusLabel3.Text = "INS - Agregar"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(94, 19)
        Me.ToolStripStatusLabel2.Text = "F12 -> Terminar"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(62, 19)
        Me.ToolStripStatusLabel4.Text = "MONEDA"
        '
        'txtDescripcion_moneda
        '
        Me.txtDescripcion_moneda.AutoSize = False
        Me.txtDescripcion_moneda.Name = "txtDescripcion_moneda"
        Me.txtDescripcion_moneda.Size = New System.Drawing.Size(40, 19)
        Me.txtDescripcion_moneda.Text = "PES"
        Me.txtDescripcion_moneda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(56, 19)
        Me.ToolStripStatusLabel6.Text = "COTIZA $"
        '
        'txtCotizacion_moneda
        '
        Me.txtCotizacion_moneda.AutoSize = False
        Me.txtCotizacion_moneda.Name = "txtCotizacion_moneda"
        Me.txtCotizacion_moneda.Size = New System.Drawing.Size(50, 19)
        Me.txtCotizacion_moneda.Text = "1.0000"
        Me.txtCotizacion_moneda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PuntoVentaToolStripStatusLabel2
        '
        Me.PuntoVentaToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.PuntoVentaToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.PuntoVentaToolStripStatusLabel2.Name = "PuntoVentaToolStripStatusLabel2"
        Me.PuntoVentaToolStripStatusLabel2.Size = New System.Drawing.Size(52, 19)
        Me.PuntoVentaToolStripStatusLabel2.Text = "PUNTO:"
        '
        'ErrorDatosToolStripStatusLabel2
        '
        Me.ErrorDatosToolStripStatusLabel2.AutoSize = False
        Me.ErrorDatosToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ErrorDatosToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ErrorDatosToolStripStatusLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ErrorDatosToolStripStatusLabel2.Name = "ErrorDatosToolStripStatusLabel2"
        Me.ErrorDatosToolStripStatusLabel2.Size = New System.Drawing.Size(100, 19)
        Me.ErrorDatosToolStripStatusLabel2.Text = "                                                "
        '
        'ResumenCuentaToolStripStatusLabel2_titulo
        '
        Me.ResumenCuentaToolStripStatusLabel2_titulo.BackColor = System.Drawing.SystemColors.Control
        Me.ResumenCuentaToolStripStatusLabel2_titulo.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ResumenCuentaToolStripStatusLabel2_titulo.Name = "ResumenCuentaToolStripStatusLabel2_titulo"
        Me.ResumenCuentaToolStripStatusLabel2_titulo.Size = New System.Drawing.Size(66, 19)
        Me.ResumenCuentaToolStripStatusLabel2_titulo.Text = "SALDO     :"
        Me.ResumenCuentaToolStripStatusLabel2_titulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ResumenCuentaToolStripStatusLabel2
        '
        Me.ResumenCuentaToolStripStatusLabel2.AutoSize = False
        Me.ResumenCuentaToolStripStatusLabel2.BackColor = System.Drawing.Color.White
        Me.ResumenCuentaToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ResumenCuentaToolStripStatusLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ResumenCuentaToolStripStatusLabel2.Name = "ResumenCuentaToolStripStatusLabel2"
        Me.ResumenCuentaToolStripStatusLabel2.Size = New System.Drawing.Size(100, 19)
        Me.ResumenCuentaToolStripStatusLabel2.Text = "0.00"
        Me.ResumenCuentaToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CantidadEscaner1ToolStripStatusLabel
        '
        Me.CantidadEscaner1ToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.CantidadEscaner1ToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.CantidadEscaner1ToolStripStatusLabel.Name = "CantidadEscaner1ToolStripStatusLabel"
        Me.CantidadEscaner1ToolStripStatusLabel.Size = New System.Drawing.Size(75, 19)
        Me.CantidadEscaner1ToolStripStatusLabel.Text = "CANTIDAD: "
        '
        'CantidadEscaner2ToolStripStatusLabel
        '
        Me.CantidadEscaner2ToolStripStatusLabel.AutoSize = False
        Me.CantidadEscaner2ToolStripStatusLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CantidadEscaner2ToolStripStatusLabel.Name = "CantidadEscaner2ToolStripStatusLabel"
        Me.CantidadEscaner2ToolStripStatusLabel.Size = New System.Drawing.Size(100, 19)
        Me.CantidadEscaner2ToolStripStatusLabel.Text = "0.00"
        Me.CantidadEscaner2ToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCalle
        '
        Me.txtCalle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCalle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCalle.Location = New System.Drawing.Point(654, 132)
        Me.txtCalle.MaxLength = 50
        Me.txtCalle.Name = "txtCalle"
        Me.txtCalle.Size = New System.Drawing.Size(362, 20)
        Me.txtCalle.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(520, 138)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 10081
        Me.Label11.Text = "CALLE"
        '
        'txtLocalidad
        '
        Me.txtLocalidad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocalidad.Location = New System.Drawing.Point(654, 185)
        Me.txtLocalidad.MaxLength = 40
        Me.txtLocalidad.Name = "txtLocalidad"
        Me.txtLocalidad.Size = New System.Drawing.Size(194, 20)
        Me.txtLocalidad.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(520, 188)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 13)
        Me.Label12.TabIndex = 10083
        Me.Label12.Text = "LOCALIDAD"
        '
        'txtCP
        '
        Me.txtCP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCP.Location = New System.Drawing.Point(918, 185)
        Me.txtCP.MaxLength = 5
        Me.txtCP.Name = "txtCP"
        Me.txtCP.Size = New System.Drawing.Size(98, 20)
        Me.txtCP.TabIndex = 14
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(872, 188)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 13)
        Me.Label13.TabIndex = 10085
        Me.Label13.Text = "CP"
        '
        'opCliente_eventual
        '
        Me.opCliente_eventual.AutoSize = True
        Me.opCliente_eventual.ForeColor = System.Drawing.Color.Navy
        Me.opCliente_eventual.Location = New System.Drawing.Point(435, 87)
        Me.opCliente_eventual.Name = "opCliente_eventual"
        Me.opCliente_eventual.Size = New System.Drawing.Size(67, 17)
        Me.opCliente_eventual.TabIndex = 10104
        Me.opCliente_eventual.Text = "Eventual"
        Me.opCliente_eventual.UseVisualStyleBackColor = True
        '
        'opCliente_registrado
        '
        Me.opCliente_registrado.AutoSize = True
        Me.opCliente_registrado.Checked = True
        Me.opCliente_registrado.ForeColor = System.Drawing.Color.Navy
        Me.opCliente_registrado.Location = New System.Drawing.Point(326, 87)
        Me.opCliente_registrado.Name = "opCliente_registrado"
        Me.opCliente_registrado.Size = New System.Drawing.Size(106, 17)
        Me.opCliente_registrado.TabIndex = 10103
        Me.opCliente_registrado.TabStop = True
        Me.opCliente_registrado.Text = "Cliente registrado"
        Me.opCliente_registrado.UseVisualStyleBackColor = True
        '
        'txtNumero_cliente
        '
        Me.txtNumero_cliente.Location = New System.Drawing.Point(177, 86)
        Me.txtNumero_cliente.MaxLength = 10
        Me.txtNumero_cliente.Name = "txtNumero_cliente"
        Me.txtNumero_cliente.Size = New System.Drawing.Size(80, 20)
        Me.txtNumero_cliente.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(6, 90)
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
        Me.txtTitulo.Size = New System.Drawing.Size(1024, 37)
        Me.txtTitulo.TabIndex = 10105
        Me.txtTitulo.Text = "PEDIDOS"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelCargaAutomatico
        '
        Me.PanelCargaAutomatico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCargaAutomatico.BackColor = System.Drawing.SystemColors.Control
        Me.PanelCargaAutomatico.Controls.Add(Me.cmdCancelar)
        Me.PanelCargaAutomatico.Controls.Add(Me.cmdGrabar)
        Me.PanelCargaAutomatico.Location = New System.Drawing.Point(566, 500)
        Me.PanelCargaAutomatico.Name = "PanelCargaAutomatico"
        Me.PanelCargaAutomatico.Size = New System.Drawing.Size(458, 45)
        Me.PanelCargaAutomatico.TabIndex = 10122
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.Location = New System.Drawing.Point(343, 7)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(110, 28)
        Me.cmdCancelar.TabIndex = 10126
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdGrabar
        '
        Me.cmdGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrabar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGrabar.Location = New System.Drawing.Point(226, 7)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(110, 28)
        Me.cmdGrabar.TabIndex = 10128
        Me.cmdGrabar.Text = "&Grabar"
        Me.cmdGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrabar.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClientesToolStripDropDownButton1, Me.ToolStripSeparator3, Me.BuscarItemVentaToolStripButton1, Me.ToolStripSeparator4, Me.ModificarToolStripButton, Me.ToolStripSeparator2, Me.QuitarToolStripButton, Me.ToolStripSeparator1, Me.ImpuestosToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 37)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1020, 25)
        Me.ToolStrip1.TabIndex = 17
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ClientesToolStripDropDownButton1
        '
        Me.ClientesToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PadrónDeClientesToolStripMenuItem, Me.AgregarClienteToolStripMenuItem, Me.DesdeServidorAFIPToolStripMenuItem, Me.ToolStripSeparator5, Me.BeneficioDto5672019ToolStripMenuItem, Me.ToolStripSeparator6, Me.TipoMonedaPesosToolStripMenuItem, Me.TipoMonedaDolaresDOLToolStripMenuItem})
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
        Me.PadrónDeClientesToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.PadrónDeClientesToolStripMenuItem.Text = "&Clientes"
        '
        'AgregarClienteToolStripMenuItem
        '
        Me.AgregarClienteToolStripMenuItem.Image = My.Resources.Resources.document_new
        Me.AgregarClienteToolStripMenuItem.Name = "AgregarClienteToolStripMenuItem"
        Me.AgregarClienteToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.AgregarClienteToolStripMenuItem.Text = "&Agregar cliente"
        '
        'DesdeServidorAFIPToolStripMenuItem
        '
        Me.DesdeServidorAFIPToolStripMenuItem.Image = My.Resources.Resources.Net16
        Me.DesdeServidorAFIPToolStripMenuItem.Name = "DesdeServidorAFIPToolStripMenuItem"
        Me.DesdeServidorAFIPToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.DesdeServidorAFIPToolStripMenuItem.Text = "&Desde el Servidor de AFIP"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(310, 6)
        '
        'BeneficioDto5672019ToolStripMenuItem
        '
        Me.BeneficioDto5672019ToolStripMenuItem.Name = "BeneficioDto5672019ToolStripMenuItem"
        Me.BeneficioDto5672019ToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.BeneficioDto5672019ToolStripMenuItem.Text = "Beneficio dto. 567/2019 para Inscriptos en IVA"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(310, 6)
        '
        'TipoMonedaPesosToolStripMenuItem
        '
        Me.TipoMonedaPesosToolStripMenuItem.Name = "TipoMonedaPesosToolStripMenuItem"
        Me.TipoMonedaPesosToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.TipoMonedaPesosToolStripMenuItem.Text = "Moneda local"
        '
        'TipoMonedaDolaresDOLToolStripMenuItem
        '
        Me.TipoMonedaDolaresDOLToolStripMenuItem.Name = "TipoMonedaDolaresDOLToolStripMenuItem"
        Me.TipoMonedaDolaresDOLToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.TipoMonedaDolaresDOLToolStripMenuItem.Text = "Moneda extranjera U$S"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'BuscarItemVentaToolStripButton1
        '
        Me.BuscarItemVentaToolStripButton1.Image = My.Resources.Resources.CP_09
        Me.BuscarItemVentaToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BuscarItemVentaToolStripButton1.Name = "BuscarItemVentaToolStripButton1"
        Me.BuscarItemVentaToolStripButton1.Size = New System.Drawing.Size(56, 22)
        Me.BuscarItemVentaToolStripButton1.Text = "&Items"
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
        'ImpuestosToolStripButton1
        '
        Me.ImpuestosToolStripButton1.Image = My.Resources.Resources.percent
        Me.ImpuestosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImpuestosToolStripButton1.Name = "ImpuestosToolStripButton1"
        Me.ImpuestosToolStripButton1.Size = New System.Drawing.Size(82, 22)
        Me.ImpuestosToolStripButton1.Text = "&Impuestos"
        '
        'txtImporte_iva
        '
        Me.txtImporte_iva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_iva.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtImporte_iva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_iva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_iva.ForeColor = System.Drawing.Color.White
        Me.txtImporte_iva.Location = New System.Drawing.Point(205, 474)
        Me.txtImporte_iva.Name = "txtImporte_iva"
        Me.txtImporte_iva.Size = New System.Drawing.Size(105, 26)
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
        Me.Label16.Location = New System.Drawing.Point(205, 458)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(105, 42)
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
        Me.txtImporte_subtotal.Location = New System.Drawing.Point(3, 474)
        Me.txtImporte_subtotal.Name = "txtImporte_subtotal"
        Me.txtImporte_subtotal.Size = New System.Drawing.Size(90, 26)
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
        Me.Label17.Location = New System.Drawing.Point(3, 458)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 42)
        Me.Label17.TabIndex = 10132
        Me.Label17.Text = "SUBTOTAL"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPiso
        '
        Me.txtPiso.Location = New System.Drawing.Point(767, 161)
        Me.txtPiso.MaxLength = 5
        Me.txtPiso.Name = "txtPiso"
        Me.txtPiso.Size = New System.Drawing.Size(81, 20)
        Me.txtPiso.TabIndex = 11
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(729, 166)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(32, 13)
        Me.Label22.TabIndex = 10188
        Me.Label22.Text = "PISO"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(520, 165)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(50, 13)
        Me.Label24.TabIndex = 10187
        Me.Label24.Text = "Nº CASA"
        '
        'txtNumero_casa
        '
        Me.txtNumero_casa.Location = New System.Drawing.Point(654, 161)
        Me.txtNumero_casa.MaxLength = 6
        Me.txtNumero_casa.Name = "txtNumero_casa"
        Me.txtNumero_casa.Size = New System.Drawing.Size(62, 20)
        Me.txtNumero_casa.TabIndex = 10
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(868, 164)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(37, 13)
        Me.Label25.TabIndex = 10189
        Me.Label25.Text = "DPTO"
        '
        'txtDpto
        '
        Me.txtDpto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDpto.Location = New System.Drawing.Point(918, 159)
        Me.txtDpto.MaxLength = 5
        Me.txtDpto.Name = "txtDpto"
        Me.txtDpto.Size = New System.Drawing.Size(98, 20)
        Me.txtDpto.TabIndex = 12
        '
        'txtCodigo_provincia
        '
        Me.txtCodigo_provincia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodigo_provincia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_provincia.FormattingEnabled = True
        Me.txtCodigo_provincia.Location = New System.Drawing.Point(654, 212)
        Me.txtCodigo_provincia.Name = "txtCodigo_provincia"
        Me.txtCodigo_provincia.Size = New System.Drawing.Size(366, 21)
        Me.txtCodigo_provincia.TabIndex = 15
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(520, 215)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(65, 13)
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
        Me.txtImporte_impuestos_internos.Location = New System.Drawing.Point(313, 474)
        Me.txtImporte_impuestos_internos.Name = "txtImporte_impuestos_internos"
        Me.txtImporte_impuestos_internos.Size = New System.Drawing.Size(102, 26)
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
        Me.Label15.Location = New System.Drawing.Point(313, 458)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(102, 42)
        Me.Label15.TabIndex = 10196
        Me.Label15.Text = "IMPUESTOS  INT."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCodigo_lista_precios
        '
        Me.txtCodigo_lista_precios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_lista_precios.FormattingEnabled = True
        Me.txtCodigo_lista_precios.Location = New System.Drawing.Point(177, 239)
        Me.txtCodigo_lista_precios.Name = "txtCodigo_lista_precios"
        Me.txtCodigo_lista_precios.Size = New System.Drawing.Size(320, 21)
        Me.txtCodigo_lista_precios.TabIndex = 6
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(6, 242)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(105, 13)
        Me.Label18.TabIndex = 90124
        Me.Label18.Text = "LISTA DE PRECIOS"
        '
        'txtMail
        '
        Me.txtMail.AutoSize = True
        Me.txtMail.Location = New System.Drawing.Point(523, 266)
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(37, 13)
        Me.txtMail.TabIndex = 90126
        Me.txtMail.Text = "txtMail"
        Me.txtMail.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(520, 240)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.TabIndex = 90128
        Me.Label10.Text = "DESCRIPCION"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Location = New System.Drawing.Point(654, 239)
        Me.txtDescripcion.MaxLength = 200
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescripcion.Size = New System.Drawing.Size(365, 40)
        Me.txtDescripcion.TabIndex = 16
        '
        'txtImporte_otros_impuestos
        '
        Me.txtImporte_otros_impuestos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_otros_impuestos.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtImporte_otros_impuestos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_otros_impuestos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_otros_impuestos.ForeColor = System.Drawing.Color.White
        Me.txtImporte_otros_impuestos.Location = New System.Drawing.Point(628, 473)
        Me.txtImporte_otros_impuestos.Name = "txtImporte_otros_impuestos"
        Me.txtImporte_otros_impuestos.Size = New System.Drawing.Size(121, 26)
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
        Me.Label8.Location = New System.Drawing.Point(628, 457)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(121, 42)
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
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcValido, Me.dgcRenglon, Me.dgcCodigo, Me.dgcDescripcion, Me.dgcTipo_unidad_medida, Me.dgcUnidad_medida, Me.dgcCantidad, Me.dgcPrecio_neto, Me.dgcPrecio_final, Me.dgcPorcentaje_bonificacion, Me.dgcImporte_bonificacion, Me.dgcTipo_porcentaje_iva, Me.dgcPorcentaje_iva, Me.dgcImporte_total, Me.dgcPorcentaje_impuesto_interno, Me.dgcImpuesto_interno_fijo, Me.dgcImpuesto_iclygn, Me.dgcImpuesto_th})
        Me.dg.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle8
        Me.dg.GridColor = System.Drawing.SystemColors.ControlLight
        Me.dg.Location = New System.Drawing.Point(2, 300)
        Me.dg.MultiSelect = False
        Me.dg.Name = "dg"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg.RowHeadersWidth = 30
        Me.dg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dg.Size = New System.Drawing.Size(1023, 155)
        Me.dg.TabIndex = 16
        '
        'dgcValido
        '
        Me.dgcValido.DataPropertyName = "VALIDO"
        Me.dgcValido.HeaderText = "VALIDO"
        Me.dgcValido.Name = "dgcValido"
        Me.dgcValido.Visible = False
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
        Me.dgcDescripcion.Width = 150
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
        Me.dgcUnidad_medida.Width = 60
        '
        'dgcCantidad
        '
        Me.dgcCantidad.DataPropertyName = "CANTIDAD"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcCantidad.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgcCantidad.HeaderText = "CANTIDAD"
        Me.dgcCantidad.Name = "dgcCantidad"
        '
        'dgcPrecio_neto
        '
        Me.dgcPrecio_neto.DataPropertyName = "PRECIO_NETO"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcPrecio_neto.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgcPrecio_neto.HeaderText = "PRECIO (N)"
        Me.dgcPrecio_neto.Name = "dgcPrecio_neto"
        '
        'dgcPrecio_final
        '
        Me.dgcPrecio_final.DataPropertyName = "PRECIO_FINAL"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcPrecio_final.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgcPrecio_final.HeaderText = "PRECIO (F)"
        Me.dgcPrecio_final.Name = "dgcPrecio_final"
        '
        'dgcPorcentaje_bonificacion
        '
        Me.dgcPorcentaje_bonificacion.DataPropertyName = "PORCENTAJE_BONIFICACION"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcPorcentaje_bonificacion.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgcPorcentaje_bonificacion.HeaderText = "% BONIF."
        Me.dgcPorcentaje_bonificacion.Name = "dgcPorcentaje_bonificacion"
        Me.dgcPorcentaje_bonificacion.Width = 80
        '
        'dgcImporte_bonificacion
        '
        Me.dgcImporte_bonificacion.DataPropertyName = "IMPORTE_BONIFICACION"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcImporte_bonificacion.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgcImporte_bonificacion.HeaderText = "BONIF."
        Me.dgcImporte_bonificacion.Name = "dgcImporte_bonificacion"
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
        DataGridViewCellStyle9.Format = "###,##0.00"
        Me.dgcPorcentaje_iva.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgcPorcentaje_iva.HeaderText = "IVA %"
        Me.dgcPorcentaje_iva.Name = "dgcPorcentaje_iva"
        Me.dgcPorcentaje_iva.ReadOnly = True
        Me.dgcPorcentaje_iva.Width = 70
        '
        'dgcImporte_total
        '
        Me.dgcImporte_total.DataPropertyName = "IMPORTE_TOTAL"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcImporte_total.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgcImporte_total.HeaderText = "TOTAL"
        Me.dgcImporte_total.Name = "dgcImporte_total"
        Me.dgcImporte_total.ReadOnly = True
        '
        'dgcPorcentaje_impuesto_interno
        '
        Me.dgcPorcentaje_impuesto_interno.DataPropertyName = "PORCENTAJE_IMPUESTO_INTERNO"
        Me.dgcPorcentaje_impuesto_interno.HeaderText = "PORCENTAJE_IMPUESTO_INTERNO"
        Me.dgcPorcentaje_impuesto_interno.Name = "dgcPorcentaje_impuesto_interno"
        Me.dgcPorcentaje_impuesto_interno.Visible = False
        '
        'dgcImpuesto_interno_fijo
        '
        Me.dgcImpuesto_interno_fijo.DataPropertyName = "IMPUESTO_INTERNO_FIJO"
        Me.dgcImpuesto_interno_fijo.HeaderText = "IMPUESTO_INTERNO_FIJO"
        Me.dgcImpuesto_interno_fijo.Name = "dgcImpuesto_interno_fijo"
        Me.dgcImpuesto_interno_fijo.Visible = False
        '
        'dgcImpuesto_iclygn
        '
        Me.dgcImpuesto_iclygn.DataPropertyName = "IMPUESTO_ICLYGN"
        Me.dgcImpuesto_iclygn.HeaderText = "IMPUESTO_INTERNO_ICLYGN"
        Me.dgcImpuesto_iclygn.Name = "dgcImpuesto_iclygn"
        Me.dgcImpuesto_iclygn.Visible = False
        '
        'dgcImpuesto_th
        '
        Me.dgcImpuesto_th.DataPropertyName = "IMPUESTO_TH"
        Me.dgcImpuesto_th.HeaderText = "IMPUESTO_TH"
        Me.dgcImpuesto_th.Name = "dgcImpuesto_th"
        Me.dgcImpuesto_th.Visible = False
        '
        'cmdBuscarCliente
        '
        Me.cmdBuscarCliente.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCliente.BackgroundImage = CType(resources.GetObject("cmdBuscarCliente.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCliente.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCliente.ImageKey = "(ninguno)"
        Me.cmdBuscarCliente.Location = New System.Drawing.Point(263, 86)
        Me.cmdBuscarCliente.Name = "cmdBuscarCliente"
        Me.cmdBuscarCliente.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCliente.TabIndex = 10101
        Me.cmdBuscarCliente.TabStop = False
        Me.cmdBuscarCliente.UseVisualStyleBackColor = False
        '
        'txtImporte_descuento
        '
        Me.txtImporte_descuento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_descuento.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtImporte_descuento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_descuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_descuento.ForeColor = System.Drawing.Color.White
        Me.txtImporte_descuento.Location = New System.Drawing.Point(96, 474)
        Me.txtImporte_descuento.Name = "txtImporte_descuento"
        Me.txtImporte_descuento.Size = New System.Drawing.Size(105, 26)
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
        Me.Label9.Location = New System.Drawing.Point(96, 458)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(105, 42)
        Me.Label9.TabIndex = 90149
        Me.Label9.Text = "DESCUENTO"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(5, 269)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 90151
        Me.Label4.Text = "% DESCUENTO"
        '
        'txtPorcentaje_descuento
        '
        Me.txtPorcentaje_descuento.Location = New System.Drawing.Point(177, 266)
        Me.txtPorcentaje_descuento.Name = "txtPorcentaje_descuento"
        Me.txtPorcentaje_descuento.Size = New System.Drawing.Size(100, 20)
        Me.txtPorcentaje_descuento.TabIndex = 7
        Me.txtPorcentaje_descuento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "earth_view.ico")
        '
        'txtFecha
        '
        Me.txtFecha.Location = New System.Drawing.Point(62, 9)
        Me.txtFecha.Mask = "00/00/0000"
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(76, 20)
        Me.txtFecha.TabIndex = 90156
        '
        'dtpFecha
        '
        Me.dtpFecha.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha.Location = New System.Drawing.Point(142, 9)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha.TabIndex = 90155
        Me.dtpFecha.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(12, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 90157
        Me.Label2.Text = "FECHA"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(226, 12)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(123, 13)
        Me.Label20.TabIndex = 90160
        Me.Label20.Text = "Nº DE COMPROBANTE"
        '
        'txtNumero1
        '
        Me.txtNumero1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumero1.Location = New System.Drawing.Point(357, 10)
        Me.txtNumero1.MaxLength = 5
        Me.txtNumero1.Name = "txtNumero1"
        Me.txtNumero1.Size = New System.Drawing.Size(58, 20)
        Me.txtNumero1.TabIndex = 90158
        '
        'txtNumero2
        '
        Me.txtNumero2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumero2.Location = New System.Drawing.Point(421, 10)
        Me.txtNumero2.MaxLength = 8
        Me.txtNumero2.Name = "txtNumero2"
        Me.txtNumero2.Size = New System.Drawing.Size(87, 20)
        Me.txtNumero2.TabIndex = 90159
        '
        'PanelNumero
        '
        Me.PanelNumero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelNumero.Controls.Add(Me.txtFecha)
        Me.PanelNumero.Controls.Add(Me.Label20)
        Me.PanelNumero.Controls.Add(Me.Label2)
        Me.PanelNumero.Controls.Add(Me.txtNumero1)
        Me.PanelNumero.Controls.Add(Me.dtpFecha)
        Me.PanelNumero.Controls.Add(Me.txtNumero2)
        Me.PanelNumero.Location = New System.Drawing.Point(508, 77)
        Me.PanelNumero.Name = "PanelNumero"
        Me.PanelNumero.Size = New System.Drawing.Size(517, 40)
        Me.PanelNumero.TabIndex = 90161
        Me.PanelNumero.Visible = False
        '
        'txtFecha_vencimiento
        '
        Me.txtFecha_vencimiento.Location = New System.Drawing.Point(411, 265)
        Me.txtFecha_vencimiento.Mask = "00/00/0000"
        Me.txtFecha_vencimiento.Name = "txtFecha_vencimiento"
        Me.txtFecha_vencimiento.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_vencimiento.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(292, 269)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(111, 13)
        Me.Label5.TabIndex = 90164
        Me.Label5.Text = "F. DE VENCIMIENTO"
        '
        'dpFecha_vencimiento
        '
        Me.dpFecha_vencimiento.CustomFormat = "dd/MM/yyyy"
        Me.dpFecha_vencimiento.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpFecha_vencimiento.Location = New System.Drawing.Point(478, 265)
        Me.dpFecha_vencimiento.Name = "dpFecha_vencimiento"
        Me.dpFecha_vencimiento.Size = New System.Drawing.Size(19, 20)
        Me.dpFecha_vencimiento.TabIndex = 90162
        Me.dpFecha_vencimiento.TabStop = False
        '
        'txtImporte_impuesto_th
        '
        Me.txtImporte_impuesto_th.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_impuesto_th.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtImporte_impuesto_th.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_impuesto_th.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_impuesto_th.ForeColor = System.Drawing.Color.White
        Me.txtImporte_impuesto_th.Location = New System.Drawing.Point(523, 473)
        Me.txtImporte_impuesto_th.Name = "txtImporte_impuesto_th"
        Me.txtImporte_impuesto_th.Size = New System.Drawing.Size(102, 26)
        Me.txtImporte_impuesto_th.TabIndex = 90167
        Me.txtImporte_impuesto_th.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label32.BackColor = System.Drawing.Color.White
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(523, 457)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(102, 42)
        Me.Label32.TabIndex = 90168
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
        Me.txtImporte_impuesto_iclygn.Location = New System.Drawing.Point(419, 473)
        Me.txtImporte_impuesto_iclygn.Name = "txtImporte_impuesto_iclygn"
        Me.txtImporte_impuesto_iclygn.Size = New System.Drawing.Size(102, 26)
        Me.txtImporte_impuesto_iclygn.TabIndex = 90165
        Me.txtImporte_impuesto_iclygn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label29.BackColor = System.Drawing.Color.White
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(419, 457)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(102, 42)
        Me.Label29.TabIndex = 90166
        Me.Label29.Text = "IMPUESTO ITC"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PanelEscaner
        '
        Me.PanelEscaner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelEscaner.BackColor = System.Drawing.SystemColors.Control
        Me.PanelEscaner.Controls.Add(Me.Panel3)
        Me.PanelEscaner.Controls.Add(Me.txtEscaner)
        Me.PanelEscaner.Location = New System.Drawing.Point(2, 500)
        Me.PanelEscaner.Name = "PanelEscaner"
        Me.PanelEscaner.Size = New System.Drawing.Size(558, 45)
        Me.PanelEscaner.TabIndex = 90156
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = My.Resources.Resources.scanner_barcode
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Location = New System.Drawing.Point(503, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(44, 40)
        Me.Panel3.TabIndex = 1
        '
        'txtEscaner
        '
        Me.txtEscaner.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEscaner.Location = New System.Drawing.Point(3, 7)
        Me.txtEscaner.Name = "txtEscaner"
        Me.txtEscaner.Size = New System.Drawing.Size(494, 29)
        Me.txtEscaner.TabIndex = 0
        '
        'txtNombre
        '
        Me.txtNombre.FormattingEnabled = True
        Me.txtNombre.Items.AddRange(New Object() {"CONSUMIDOR FINAL"})
        Me.txtNombre.Location = New System.Drawing.Point(177, 133)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(320, 21)
        Me.txtNombre.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Location = New System.Drawing.Point(0, 120)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1024, 1)
        Me.Panel2.TabIndex = 10129
        '
        'frmMovimientos_ventas_pedidos_grabar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1024, 572)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.PanelEscaner)
        Me.Controls.Add(Me.txtImporte_impuesto_th)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.txtImporte_impuesto_iclygn)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dpFecha_vencimiento)
        Me.Controls.Add(Me.PanelNumero)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtPorcentaje_descuento)
        Me.Controls.Add(Me.txtImporte_descuento)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmdNuevo_cliente)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.txtImporte_otros_impuestos)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.txtMail)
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
        Me.Controls.Add(Me.txtCondicion_venta)
        Me.Controls.Add(Me.txtNumero_documento)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtTipo_condicion_iva)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTipo_documento)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.txtCalle)
        Me.Controls.Add(Me.PanelCargaAutomatico)
        Me.Controls.Add(Me.txtFecha_vencimiento)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMovimientos_ventas_pedidos_grabar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pedidos"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.PanelCargaAutomatico.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNumero.ResumeLayout(False)
        Me.PanelNumero.PerformLayout()
        Me.PanelEscaner.ResumeLayout(False)
        Me.PanelEscaner.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
