Partial Class frmMovimientos_ordenes_pago_grabar
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_ordenes_pago_grabar))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AgregarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarImporteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageFacturas = New System.Windows.Forms.TabPage()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtDescripcion_regimen_retencion_ganancias = New System.Windows.Forms.Label()
        Me.cmdBuscarCodigoRegimenRetencionGanancias = New System.Windows.Forms.Button()
        Me.txtCodigo_regimen_retencion_ganancias = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.AgregarFacturaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarRenglonToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.dgCOMPRAS_FACTURAS = New System.Windows.Forms.DataGridView()
        Me.dgcRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_comprobante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_comprobante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcSaldo_factura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPageOtrosConceptos = New System.Windows.Forms.TabPage()
        Me.dgORDENES_PAGO_OTROS_CONCEPTOS = New System.Windows.Forms.DataGridView()
        Me.dgcOtros_conceptos_renglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcOtros_conceptos_detalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcOtros_conceptos_importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OtrosConceptosToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.AgregarOtrosConceptosToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarOtrosConceptosToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitarOtrosConceptosToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.TabPageAdelantosCtacte = New System.Windows.Forms.TabPage()
        Me.txtImporte_adelanto_ctacte = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TabPageImputacionAdelantos = New System.Windows.Forms.TabPage()
        Me.dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA = New System.Windows.Forms.DataGridView()
        Me.dgcRegistro_orden_pago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.AgregarImputacionPagosCuentaToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarImputacionAdelantosToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.QuitarImputacionAdelantosToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PuntoVentaToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NumeroCajaToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdGrabar = New System.Windows.Forms.Button()
        Me.txtNumero_documento = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.opEventual = New System.Windows.Forms.RadioButton()
        Me.opProveedor = New System.Windows.Forms.RadioButton()
        Me.txtNumero_proveedor = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.txtTipo_documento = New System.Windows.Forms.ComboBox()
        Me.txtTotal_importe_imputaciones_pago_a_cuenta = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTotal_otros = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTotal_facturas = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTotal_orden_pago = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtCodigo_provincia = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtPiso = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtNumero_casa = New System.Windows.Forms.TextBox()
        Me.txtCP = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtLocalidad = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCalle = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtDpto = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdNuevo_proveedor = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCodigo_imputacion = New System.Windows.Forms.TextBox()
        Me.txtDescripcion_imputacion = New System.Windows.Forms.Label()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtResumenDeudaToolStrip = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtSaldoAdelantosToolStrip = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_adelanto = New System.Windows.Forms.Label()
        Me.cmdBuscarCuentaContable = New System.Windows.Forms.Button()
        Me.cmdBuscarCuenta = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageFacturas.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dgCOMPRAS_FACTURAS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageOtrosConceptos.SuspendLayout()
        CType(Me.dgORDENES_PAGO_OTROS_CONCEPTOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OtrosConceptosToolStrip2.SuspendLayout()
        Me.TabPageAdelantosCtacte.SuspendLayout()
        Me.TabPageImputacionAdelantos.SuspendLayout()
        CType(Me.dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.SuspendLayout()
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(4, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 10063
        Me.Label2.Text = "NOMBRE"
        'txtNombre
        Me.txtNombre.Location = New System.Drawing.Point(136, 79)
        Me.txtNombre.MaxLength = 40
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(347, 20)
        Me.txtNombre.TabIndex = 2
        'txtDescripcion
        Me.txtDescripcion.Location = New System.Drawing.Point(136, 133)
        Me.txtDescripcion.MaxLength = 160
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(347, 20)
        Me.txtDescripcion.TabIndex = 5
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(4, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 10070
        Me.Label3.Text = "DESCRIPCION"
        'ContextMenuStrip1
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarToolStripMenuItem, Me.ModificarImporteToolStripMenuItem, Me.BorrarToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(171, 70)
        'AgregarToolStripMenuItem
        Me.AgregarToolStripMenuItem.Image = My.Resources.Resources.document_new
        Me.AgregarToolStripMenuItem.Name = "AgregarToolStripMenuItem"
        Me.AgregarToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.AgregarToolStripMenuItem.Text = "&Agregar"
        'ModificarImporteToolStripMenuItem
        Me.ModificarImporteToolStripMenuItem.Image = My.Resources.Resources.document_edit
        Me.ModificarImporteToolStripMenuItem.Name = "ModificarImporteToolStripMenuItem"
        Me.ModificarImporteToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ModificarImporteToolStripMenuItem.Text = "&Modificar importe"
        'BorrarToolStripMenuItem
        Me.BorrarToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.BorrarToolStripMenuItem.Name = "BorrarToolStripMenuItem"
        Me.BorrarToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.BorrarToolStripMenuItem.Text = "&Quitar"
        'TabControl1
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPageFacturas)
        Me.TabControl1.Controls.Add(Me.TabPageOtrosConceptos)
        Me.TabControl1.Controls.Add(Me.TabPageAdelantosCtacte)
        Me.TabControl1.Controls.Add(Me.TabPageImputacionAdelantos)
        Me.TabControl1.Location = New System.Drawing.Point(0, 179)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1005, 270)
        Me.TabControl1.TabIndex = 16
        'TabPageFacturas
        Me.TabPageFacturas.Controls.Add(Me.Label16)
        Me.TabPageFacturas.Controls.Add(Me.txtDescripcion_regimen_retencion_ganancias)
        Me.TabPageFacturas.Controls.Add(Me.cmdBuscarCodigoRegimenRetencionGanancias)
        Me.TabPageFacturas.Controls.Add(Me.txtCodigo_regimen_retencion_ganancias)
        Me.TabPageFacturas.Controls.Add(Me.ToolStrip1)
        Me.TabPageFacturas.Controls.Add(Me.dgCOMPRAS_FACTURAS)
        Me.TabPageFacturas.Location = New System.Drawing.Point(4, 22)
        Me.TabPageFacturas.Name = "TabPageFacturas"
        Me.TabPageFacturas.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageFacturas.Size = New System.Drawing.Size(997, 244)
        Me.TabPageFacturas.TabIndex = 0
        Me.TabPageFacturas.Text = "Facturas"
        Me.TabPageFacturas.UseVisualStyleBackColor = True
        'Label16
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(8, 217)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(111, 13)
        Me.Label16.TabIndex = 10237
        Me.Label16.Text = "REGIMEN RET. GAN"
        'txtDescripcion_regimen_retencion_ganancias
        Me.txtDescripcion_regimen_retencion_ganancias.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion_regimen_retencion_ganancias.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtDescripcion_regimen_retencion_ganancias.Location = New System.Drawing.Point(254, 213)
        Me.txtDescripcion_regimen_retencion_ganancias.Name = "txtDescripcion_regimen_retencion_ganancias"
        Me.txtDescripcion_regimen_retencion_ganancias.Size = New System.Drawing.Size(737, 20)
        Me.txtDescripcion_regimen_retencion_ganancias.TabIndex = 10236
        Me.txtDescripcion_regimen_retencion_ganancias.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'cmdBuscarCodigoRegimenRetencionGanancias
        Me.cmdBuscarCodigoRegimenRetencionGanancias.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdBuscarCodigoRegimenRetencionGanancias.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCodigoRegimenRetencionGanancias.BackgroundImage = CType(resources.GetObject("cmdBuscarCodigoRegimenRetencionGanancias.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCodigoRegimenRetencionGanancias.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCodigoRegimenRetencionGanancias.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCodigoRegimenRetencionGanancias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCodigoRegimenRetencionGanancias.ImageKey = "(ninguno)"
        Me.cmdBuscarCodigoRegimenRetencionGanancias.Location = New System.Drawing.Point(225, 213)
        Me.cmdBuscarCodigoRegimenRetencionGanancias.Name = "cmdBuscarCodigoRegimenRetencionGanancias"
        Me.cmdBuscarCodigoRegimenRetencionGanancias.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCodigoRegimenRetencionGanancias.TabIndex = 10235
        Me.cmdBuscarCodigoRegimenRetencionGanancias.TabStop = False
        Me.cmdBuscarCodigoRegimenRetencionGanancias.UseVisualStyleBackColor = False
        'txtCodigo_regimen_retencion_ganancias
        Me.txtCodigo_regimen_retencion_ganancias.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCodigo_regimen_retencion_ganancias.Location = New System.Drawing.Point(142, 213)
        Me.txtCodigo_regimen_retencion_ganancias.MaxLength = 14
        Me.txtCodigo_regimen_retencion_ganancias.Name = "txtCodigo_regimen_retencion_ganancias"
        Me.txtCodigo_regimen_retencion_ganancias.Size = New System.Drawing.Size(77, 20)
        Me.txtCodigo_regimen_retencion_ganancias.TabIndex = 10233
        'ToolStrip1
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarFacturaToolStripButton, Me.ToolStripSeparator5, Me.ModificarRenglonToolStripButton, Me.ToolStripSeparator2, Me.QuitarToolStripButton, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(991, 25)
        Me.ToolStrip1.TabIndex = 15
        Me.ToolStrip1.Text = "ToolStrip1"
        'AgregarFacturaToolStripButton
        Me.AgregarFacturaToolStripButton.Image = My.Resources.Resources.document_new
        Me.AgregarFacturaToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AgregarFacturaToolStripButton.Name = "AgregarFacturaToolStripButton"
        Me.AgregarFacturaToolStripButton.Size = New System.Drawing.Size(69, 22)
        Me.AgregarFacturaToolStripButton.Text = "&Agregar"
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        'ModificarRenglonToolStripButton
        Me.ModificarRenglonToolStripButton.Image = My.Resources.Resources.pencil
        Me.ModificarRenglonToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarRenglonToolStripButton.Name = "ModificarRenglonToolStripButton"
        Me.ModificarRenglonToolStripButton.Size = New System.Drawing.Size(78, 22)
        Me.ModificarRenglonToolStripButton.Text = "&Modificar"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        'QuitarToolStripButton
        Me.QuitarToolStripButton.Image = My.Resources.Resources.Cancelar
        Me.QuitarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuitarToolStripButton.Name = "QuitarToolStripButton"
        Me.QuitarToolStripButton.Size = New System.Drawing.Size(60, 22)
        Me.QuitarToolStripButton.Text = "&Quitar"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'dgCOMPRAS_FACTURAS
        Me.dgCOMPRAS_FACTURAS.AllowUserToAddRows = False
        Me.dgCOMPRAS_FACTURAS.AllowUserToDeleteRows = False
        Me.dgCOMPRAS_FACTURAS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCOMPRAS_FACTURAS.BackgroundColor = System.Drawing.Color.White
        Me.dgCOMPRAS_FACTURAS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgCOMPRAS_FACTURAS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCOMPRAS_FACTURAS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcRegistro, Me.dgcDescripcion_tipo_comprobante, Me.dgcTipo_comprobante, Me.dgcFecha, Me.dgcNumero1, Me.dgcNumero2, Me.dgcImporte, Me.dgcDescripcion, Me.dgcSaldo_factura})
        Me.dgCOMPRAS_FACTURAS.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgCOMPRAS_FACTURAS.Location = New System.Drawing.Point(3, 31)
        Me.dgCOMPRAS_FACTURAS.Name = "dgCOMPRAS_FACTURAS"
        Me.dgCOMPRAS_FACTURAS.ReadOnly = True
        Me.dgCOMPRAS_FACTURAS.RowHeadersWidth = 30
        Me.dgCOMPRAS_FACTURAS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgCOMPRAS_FACTURAS.Size = New System.Drawing.Size(991, 174)
        Me.dgCOMPRAS_FACTURAS.TabIndex = 10075
        'dgcRegistro
        Me.dgcRegistro.DataPropertyName = "REGISTRO"
        Me.dgcRegistro.HeaderText = "REGISTRO"
        Me.dgcRegistro.Name = "dgcRegistro"
        Me.dgcRegistro.ReadOnly = True
        Me.dgcRegistro.Visible = False
        'dgcDescripcion_tipo_comprobante
        Me.dgcDescripcion_tipo_comprobante.DataPropertyName = "DESCRIPCION_CORTA_TIPO_COMPROBANTE"
        Me.dgcDescripcion_tipo_comprobante.HeaderText = "TIPO"
        Me.dgcDescripcion_tipo_comprobante.Name = "dgcDescripcion_tipo_comprobante"
        Me.dgcDescripcion_tipo_comprobante.ReadOnly = True
        'dgcTipo_comprobante
        Me.dgcTipo_comprobante.DataPropertyName = "TIPO_COMPROBANTE"
        Me.dgcTipo_comprobante.HeaderText = "TIPO COMPROBANTE"
        Me.dgcTipo_comprobante.Name = "dgcTipo_comprobante"
        Me.dgcTipo_comprobante.ReadOnly = True
        Me.dgcTipo_comprobante.Visible = False
        'dgcFecha
        Me.dgcFecha.DataPropertyName = "FECHA"
        DataGridViewCellStyle1.Format = "d"
        Me.dgcFecha.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgcFecha.HeaderText = "FECHA"
        Me.dgcFecha.Name = "dgcFecha"
        Me.dgcFecha.ReadOnly = True
        'dgcNumero1
        Me.dgcNumero1.DataPropertyName = "NUMERO1"
        DataGridViewCellStyle2.Format = "00000"
        Me.dgcNumero1.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgcNumero1.HeaderText = "PUNTO VENTA"
        Me.dgcNumero1.Name = "dgcNumero1"
        Me.dgcNumero1.ReadOnly = True
        Me.dgcNumero1.Width = 125
        'dgcNumero2
        Me.dgcNumero2.DataPropertyName = "NUMERO2"
        DataGridViewCellStyle3.Format = "00000000"
        Me.dgcNumero2.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgcNumero2.HeaderText = "NUMERO"
        Me.dgcNumero2.Name = "dgcNumero2"
        Me.dgcNumero2.ReadOnly = True
        'dgcImporte
        Me.dgcImporte.DataPropertyName = "IMPORTE"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "###,###,##0.00"
        Me.dgcImporte.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgcImporte.HeaderText = "IMPORTE"
        Me.dgcImporte.Name = "dgcImporte"
        Me.dgcImporte.ReadOnly = True
        'dgcDescripcion
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        Me.dgcDescripcion.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 400
        'dgcSaldo_factura
        Me.dgcSaldo_factura.DataPropertyName = "SALDO_FACTURA"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "###,###,##0.00"
        Me.dgcSaldo_factura.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgcSaldo_factura.HeaderText = "SALDO"
        Me.dgcSaldo_factura.Name = "dgcSaldo_factura"
        Me.dgcSaldo_factura.ReadOnly = True
        Me.dgcSaldo_factura.Visible = False
        'TabPageOtrosConceptos
        Me.TabPageOtrosConceptos.Controls.Add(Me.dgORDENES_PAGO_OTROS_CONCEPTOS)
        Me.TabPageOtrosConceptos.Controls.Add(Me.OtrosConceptosToolStrip2)
        Me.TabPageOtrosConceptos.Location = New System.Drawing.Point(4, 22)
        Me.TabPageOtrosConceptos.Name = "TabPageOtrosConceptos"
        Me.TabPageOtrosConceptos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageOtrosConceptos.Size = New System.Drawing.Size(997, 244)
        Me.TabPageOtrosConceptos.TabIndex = 1
        Me.TabPageOtrosConceptos.Text = "Otros conceptos"
        Me.TabPageOtrosConceptos.UseVisualStyleBackColor = True
        'dgORDENES_PAGO_OTROS_CONCEPTOS
        Me.dgORDENES_PAGO_OTROS_CONCEPTOS.AllowUserToAddRows = False
        Me.dgORDENES_PAGO_OTROS_CONCEPTOS.AllowUserToDeleteRows = False
        Me.dgORDENES_PAGO_OTROS_CONCEPTOS.BackgroundColor = System.Drawing.Color.White
        Me.dgORDENES_PAGO_OTROS_CONCEPTOS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgORDENES_PAGO_OTROS_CONCEPTOS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgORDENES_PAGO_OTROS_CONCEPTOS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcOtros_conceptos_renglon, Me.dgcOtros_conceptos_detalle, Me.dgcOtros_conceptos_importe})
        Me.dgORDENES_PAGO_OTROS_CONCEPTOS.Location = New System.Drawing.Point(6, 31)
        Me.dgORDENES_PAGO_OTROS_CONCEPTOS.Name = "dgORDENES_PAGO_OTROS_CONCEPTOS"
        Me.dgORDENES_PAGO_OTROS_CONCEPTOS.ReadOnly = True
        Me.dgORDENES_PAGO_OTROS_CONCEPTOS.Size = New System.Drawing.Size(972, 198)
        Me.dgORDENES_PAGO_OTROS_CONCEPTOS.TabIndex = 10075
        'dgcOtros_conceptos_renglon
        Me.dgcOtros_conceptos_renglon.DataPropertyName = "RENGLON"
        Me.dgcOtros_conceptos_renglon.HeaderText = "RENGLON"
        Me.dgcOtros_conceptos_renglon.Name = "dgcOtros_conceptos_renglon"
        Me.dgcOtros_conceptos_renglon.ReadOnly = True
        Me.dgcOtros_conceptos_renglon.Visible = False
        Me.dgcOtros_conceptos_renglon.Width = 5
        'dgcOtros_conceptos_detalle
        Me.dgcOtros_conceptos_detalle.DataPropertyName = "DETALLE"
        Me.dgcOtros_conceptos_detalle.HeaderText = "DETALLE"
        Me.dgcOtros_conceptos_detalle.Name = "dgcOtros_conceptos_detalle"
        Me.dgcOtros_conceptos_detalle.ReadOnly = True
        Me.dgcOtros_conceptos_detalle.Width = 820
        'dgcOtros_conceptos_importe
        Me.dgcOtros_conceptos_importe.DataPropertyName = "IMPORTE"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "###,###,###,##0.00"
        Me.dgcOtros_conceptos_importe.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgcOtros_conceptos_importe.HeaderText = "IMPORTE"
        Me.dgcOtros_conceptos_importe.Name = "dgcOtros_conceptos_importe"
        Me.dgcOtros_conceptos_importe.ReadOnly = True
        'OtrosConceptosToolStrip2
        Me.OtrosConceptosToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarOtrosConceptosToolStripButton, Me.ToolStripSeparator3, Me.ModificarOtrosConceptosToolStripButton, Me.ToolStripSeparator4, Me.QuitarOtrosConceptosToolStripButton})
        Me.OtrosConceptosToolStrip2.Location = New System.Drawing.Point(3, 3)
        Me.OtrosConceptosToolStrip2.Name = "OtrosConceptosToolStrip2"
        Me.OtrosConceptosToolStrip2.Size = New System.Drawing.Size(991, 25)
        Me.OtrosConceptosToolStrip2.TabIndex = 10074
        Me.OtrosConceptosToolStrip2.Text = "ToolStrip2"
        'AgregarOtrosConceptosToolStripButton
        Me.AgregarOtrosConceptosToolStripButton.Image = My.Resources.Resources.document_new
        Me.AgregarOtrosConceptosToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AgregarOtrosConceptosToolStripButton.Name = "AgregarOtrosConceptosToolStripButton"
        Me.AgregarOtrosConceptosToolStripButton.Size = New System.Drawing.Size(69, 22)
        Me.AgregarOtrosConceptosToolStripButton.Text = "&Agregar"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        'ModificarOtrosConceptosToolStripButton
        Me.ModificarOtrosConceptosToolStripButton.Image = My.Resources.Resources.pencil
        Me.ModificarOtrosConceptosToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarOtrosConceptosToolStripButton.Name = "ModificarOtrosConceptosToolStripButton"
        Me.ModificarOtrosConceptosToolStripButton.Size = New System.Drawing.Size(78, 22)
        Me.ModificarOtrosConceptosToolStripButton.Text = "&Modificar"
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        'QuitarOtrosConceptosToolStripButton
        Me.QuitarOtrosConceptosToolStripButton.Image = My.Resources.Resources.Cancelar
        Me.QuitarOtrosConceptosToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuitarOtrosConceptosToolStripButton.Name = "QuitarOtrosConceptosToolStripButton"
        Me.QuitarOtrosConceptosToolStripButton.Size = New System.Drawing.Size(60, 22)
        Me.QuitarOtrosConceptosToolStripButton.Text = "&Quitar"
        'TabPageAdelantosCtacte
        Me.TabPageAdelantosCtacte.Controls.Add(Me.txtImporte_adelanto_ctacte)
        Me.TabPageAdelantosCtacte.Controls.Add(Me.Label14)
        Me.TabPageAdelantosCtacte.Location = New System.Drawing.Point(4, 22)
        Me.TabPageAdelantosCtacte.Name = "TabPageAdelantosCtacte"
        Me.TabPageAdelantosCtacte.Size = New System.Drawing.Size(997, 244)
        Me.TabPageAdelantosCtacte.TabIndex = 3
        Me.TabPageAdelantosCtacte.Text = "Adelantos en cta cte"
        Me.TabPageAdelantosCtacte.UseVisualStyleBackColor = True
        'txtImporte_adelanto_ctacte
        Me.txtImporte_adelanto_ctacte.Location = New System.Drawing.Point(151, 13)
        Me.txtImporte_adelanto_ctacte.Name = "txtImporte_adelanto_ctacte"
        Me.txtImporte_adelanto_ctacte.Size = New System.Drawing.Size(106, 20)
        Me.txtImporte_adelanto_ctacte.TabIndex = 10245
        Me.txtImporte_adelanto_ctacte.Text = "0.00"
        Me.txtImporte_adelanto_ctacte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtImporte_adelanto_ctacte, "Ingrese aquí el monto que no pudo imputar en facturas. Dicho monto quedará como cr" & _
                "édito a favor del cliente.")
        'Label14
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(8, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(157, 20)
        Me.Label14.TabIndex = 10195
        Me.Label14.Text = "ADELANTOS EN CTA CTE"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TabPageImputacionAdelantos
        Me.TabPageImputacionAdelantos.Controls.Add(Me.dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA)
        Me.TabPageImputacionAdelantos.Controls.Add(Me.ToolStrip2)
        Me.TabPageImputacionAdelantos.Location = New System.Drawing.Point(4, 22)
        Me.TabPageImputacionAdelantos.Name = "TabPageImputacionAdelantos"
        Me.TabPageImputacionAdelantos.Size = New System.Drawing.Size(997, 244)
        Me.TabPageImputacionAdelantos.TabIndex = 2
        Me.TabPageImputacionAdelantos.Text = "Imputación de adelantos"
        Me.TabPageImputacionAdelantos.UseVisualStyleBackColor = True
        'dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA
        Me.dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.AllowUserToAddRows = False
        Me.dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.AllowUserToDeleteRows = False
        Me.dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.BackgroundColor = System.Drawing.Color.White
        Me.dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcRegistro_orden_pago, Me.DataGridViewTextBoxColumn2, Me.Column1, Me.DataGridViewTextBoxColumn3, Me.Column3, Me.Column2})
        Me.dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.Location = New System.Drawing.Point(3, 29)
        Me.dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.Name = "dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA"
        Me.dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.ReadOnly = True
        Me.dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.RowHeadersWidth = 30
        Me.dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.Size = New System.Drawing.Size(975, 212)
        Me.dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.TabIndex = 10079
        'dgcRegistro_orden_pago
        Me.dgcRegistro_orden_pago.DataPropertyName = "REGISTRO_ORDEN_PAGO"
        Me.dgcRegistro_orden_pago.HeaderText = "REGISTRO"
        Me.dgcRegistro_orden_pago.Name = "dgcRegistro_orden_pago"
        Me.dgcRegistro_orden_pago.ReadOnly = True
        Me.dgcRegistro_orden_pago.Visible = False
        'DataGridViewTextBoxColumn2
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "NUMERO1"
        DataGridViewCellStyle7.Format = "00000"
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn2.HeaderText = "PUNTO VENTA"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 120
        'Column1
        Me.Column1.DataPropertyName = "NUMERO2"
        DataGridViewCellStyle8.Format = "00000000"
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column1.HeaderText = "NUMERO"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        'DataGridViewTextBoxColumn3
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "IMPORTE"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "###,###,##0.00"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn3.HeaderText = "IMPORTE"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 120
        'Column3
        Me.Column3.DataPropertyName = "DESCRIPCION"
        Me.Column3.HeaderText = "DESCRIPCION"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 400
        'Column2
        Me.Column2.HeaderText = ""
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 1000
        'ToolStrip2
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarImputacionPagosCuentaToolStripButton1, Me.ToolStripSeparator6, Me.ModificarImputacionAdelantosToolStripButton2, Me.QuitarImputacionAdelantosToolStripButton3, Me.ToolStripSeparator7})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(997, 25)
        Me.ToolStrip2.TabIndex = 10078
        Me.ToolStrip2.Text = "ToolStrip2"
        'AgregarImputacionPagosCuentaToolStripButton1
        Me.AgregarImputacionPagosCuentaToolStripButton1.Image = My.Resources.Resources.document_new
        Me.AgregarImputacionPagosCuentaToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AgregarImputacionPagosCuentaToolStripButton1.Name = "AgregarImputacionPagosCuentaToolStripButton1"
        Me.AgregarImputacionPagosCuentaToolStripButton1.Size = New System.Drawing.Size(69, 22)
        Me.AgregarImputacionPagosCuentaToolStripButton1.Text = "&Agregar"
        'ToolStripSeparator6
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        'ModificarImputacionAdelantosToolStripButton2
        Me.ModificarImputacionAdelantosToolStripButton2.Image = My.Resources.Resources.pencil
        Me.ModificarImputacionAdelantosToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarImputacionAdelantosToolStripButton2.Name = "ModificarImputacionAdelantosToolStripButton2"
        Me.ModificarImputacionAdelantosToolStripButton2.Size = New System.Drawing.Size(78, 22)
        Me.ModificarImputacionAdelantosToolStripButton2.Text = "&Modificar"
        'QuitarImputacionAdelantosToolStripButton3
        Me.QuitarImputacionAdelantosToolStripButton3.Image = My.Resources.Resources.delete
        Me.QuitarImputacionAdelantosToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuitarImputacionAdelantosToolStripButton3.Name = "QuitarImputacionAdelantosToolStripButton3"
        Me.QuitarImputacionAdelantosToolStripButton3.Size = New System.Drawing.Size(60, 22)
        Me.QuitarImputacionAdelantosToolStripButton3.Text = "&Quitar"
        'ToolStripSeparator7
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        'StatusStrip1
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.PuntoVentaToolStripStatusLabel2, Me.ToolStripStatusLabel6, Me.NumeroCajaToolStripStatusLabel7})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 583)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1000, 24)
        Me.StatusStrip1.TabIndex = 10076
        Me.StatusStrip1.Text = "StatusStrip1"
        'ToolStripStatusLabel1
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        'ToolStripStatusLabel2
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(94, 19)
        Me.ToolStripStatusLabel2.Text = "F12 -> Terminar"
        'ToolStripStatusLabel3
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(104, 19)
        Me.ToolStripStatusLabel3.Text = "PUNTO DE VENTA"
        Me.ToolStripStatusLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'PuntoVentaToolStripStatusLabel2
        Me.PuntoVentaToolStripStatusLabel2.AutoSize = False
        Me.PuntoVentaToolStripStatusLabel2.BackColor = System.Drawing.Color.White
        Me.PuntoVentaToolStripStatusLabel2.Name = "PuntoVentaToolStripStatusLabel2"
        Me.PuntoVentaToolStripStatusLabel2.Size = New System.Drawing.Size(70, 19)
        Me.PuntoVentaToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'ToolStripStatusLabel6
        Me.ToolStripStatusLabel6.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel6.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(110, 19)
        Me.ToolStripStatusLabel6.Text = "NUMERO DE CAJA"
        Me.ToolStripStatusLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'NumeroCajaToolStripStatusLabel7
        Me.NumeroCajaToolStripStatusLabel7.AutoSize = False
        Me.NumeroCajaToolStripStatusLabel7.BackColor = System.Drawing.Color.White
        Me.NumeroCajaToolStripStatusLabel7.Name = "NumeroCajaToolStripStatusLabel7"
        Me.NumeroCajaToolStripStatusLabel7.Size = New System.Drawing.Size(50, 19)
        Me.NumeroCajaToolStripStatusLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Panel1
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdGrabar)
        Me.Panel1.Location = New System.Drawing.Point(-2, 512)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1017, 47)
        Me.Panel1.TabIndex = 10078
        'cmdCancelar
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.Location = New System.Drawing.Point(882, 9)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 106
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        'cmdGrabar
        Me.cmdGrabar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrabar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGrabar.Location = New System.Drawing.Point(769, 9)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(100, 28)
        Me.cmdGrabar.TabIndex = 104
        Me.cmdGrabar.Text = "&Grabar"
        Me.cmdGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrabar.UseVisualStyleBackColor = True
        'txtNumero_documento
        Me.txtNumero_documento.Location = New System.Drawing.Point(136, 105)
        Me.txtNumero_documento.MaxLength = 15
        Me.txtNumero_documento.Name = "txtNumero_documento"
        Me.txtNumero_documento.Size = New System.Drawing.Size(99, 20)
        Me.txtNumero_documento.TabIndex = 3
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(4, 108)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 13)
        Me.Label9.TabIndex = 10094
        Me.Label9.Text = "NUMERO DOCUMENTO"
        'opEventual
        Me.opEventual.AutoSize = True
        Me.opEventual.Location = New System.Drawing.Point(416, 48)
        Me.opEventual.Name = "opEventual"
        Me.opEventual.Size = New System.Drawing.Size(67, 17)
        Me.opEventual.TabIndex = 10099
        Me.opEventual.Text = "Eventual"
        Me.opEventual.UseVisualStyleBackColor = True
        'opProveedor
        Me.opProveedor.AutoSize = True
        Me.opProveedor.Checked = True
        Me.opProveedor.Location = New System.Drawing.Point(336, 48)
        Me.opProveedor.Name = "opProveedor"
        Me.opProveedor.Size = New System.Drawing.Size(74, 17)
        Me.opProveedor.TabIndex = 10098
        Me.opProveedor.TabStop = True
        Me.opProveedor.Text = "Proveedor"
        Me.opProveedor.UseVisualStyleBackColor = True
        'txtNumero_proveedor
        Me.txtNumero_proveedor.Location = New System.Drawing.Point(136, 52)
        Me.txtNumero_proveedor.MaxLength = 10
        Me.txtNumero_proveedor.Name = "txtNumero_proveedor"
        Me.txtNumero_proveedor.Size = New System.Drawing.Size(80, 20)
        Me.txtNumero_proveedor.TabIndex = 1
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(4, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 13)
        Me.Label1.TabIndex = 10097
        Me.Label1.Text = "Nº DE PROVEEDOR"
        'txtTitulo
        Me.txtTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(1000, 37)
        Me.txtTitulo.TabIndex = 10106
        Me.txtTitulo.Text = "ORDEN DE PAGO"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'txtTipo_documento
        Me.txtTipo_documento.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipo_documento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_documento.FormattingEnabled = True
        Me.txtTipo_documento.Location = New System.Drawing.Point(241, 105)
        Me.txtTipo_documento.Name = "txtTipo_documento"
        Me.txtTipo_documento.Size = New System.Drawing.Size(242, 21)
        Me.txtTipo_documento.TabIndex = 4
        'txtTotal_importe_imputaciones_pago_a_cuenta
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.ForeColor = System.Drawing.Color.White
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.Location = New System.Drawing.Point(377, 480)
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.Name = "txtTotal_importe_imputaciones_pago_a_cuenta"
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.Size = New System.Drawing.Size(121, 26)
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.TabIndex = 10206
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label6
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(377, 450)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(121, 54)
        Me.Label6.TabIndex = 10207
        Me.Label6.Text = "ADELANTOS IMPUTADOS"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label10
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(253, 450)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(121, 54)
        Me.Label10.TabIndex = 10204
        Me.Label10.Text = "ADELANTOS"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        'txtTotal_otros
        Me.txtTotal_otros.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_otros.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_otros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_otros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_otros.ForeColor = System.Drawing.Color.White
        Me.txtTotal_otros.Location = New System.Drawing.Point(131, 480)
        Me.txtTotal_otros.Name = "txtTotal_otros"
        Me.txtTotal_otros.Size = New System.Drawing.Size(119, 26)
        Me.txtTotal_otros.TabIndex = 10202
        Me.txtTotal_otros.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label7
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(130, 450)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(121, 54)
        Me.Label7.TabIndex = 10203
        Me.Label7.Text = "OTROS CONCEPTOS"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        'txtTotal_facturas
        Me.txtTotal_facturas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_facturas.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_facturas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_facturas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_facturas.ForeColor = System.Drawing.Color.White
        Me.txtTotal_facturas.Location = New System.Drawing.Point(4, 480)
        Me.txtTotal_facturas.Name = "txtTotal_facturas"
        Me.txtTotal_facturas.Size = New System.Drawing.Size(121, 26)
        Me.txtTotal_facturas.TabIndex = 10200
        Me.txtTotal_facturas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label5
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(3, 450)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(121, 54)
        Me.Label5.TabIndex = 10201
        Me.Label5.Text = "FACTURAS"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        'txtTotal_orden_pago
        Me.txtTotal_orden_pago.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_orden_pago.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_orden_pago.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_orden_pago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_orden_pago.ForeColor = System.Drawing.Color.White
        Me.txtTotal_orden_pago.Location = New System.Drawing.Point(891, 480)
        Me.txtTotal_orden_pago.Name = "txtTotal_orden_pago"
        Me.txtTotal_orden_pago.Size = New System.Drawing.Size(105, 26)
        Me.txtTotal_orden_pago.TabIndex = 10208
        Me.txtTotal_orden_pago.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label23
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.BackColor = System.Drawing.Color.White
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(891, 450)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(105, 54)
        Me.Label23.TabIndex = 10209
        Me.Label23.Text = "TOTAL"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        'txtCodigo_provincia
        Me.txtCodigo_provincia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_provincia.FormattingEnabled = True
        Me.txtCodigo_provincia.Location = New System.Drawing.Point(598, 127)
        Me.txtCodigo_provincia.Name = "txtCodigo_provincia"
        Me.txtCodigo_provincia.Size = New System.Drawing.Size(366, 21)
        Me.txtCodigo_provincia.TabIndex = 12
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(511, 132)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(65, 13)
        Me.Label26.TabIndex = 10223
        Me.Label26.Text = "PROVINCIA"
        'txtPiso
        Me.txtPiso.Location = New System.Drawing.Point(757, 73)
        Me.txtPiso.MaxLength = 5
        Me.txtPiso.Name = "txtPiso"
        Me.txtPiso.Size = New System.Drawing.Size(81, 20)
        Me.txtPiso.TabIndex = 8
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(701, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 10221
        Me.Label4.Text = "PISO"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(511, 76)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 13)
        Me.Label15.TabIndex = 10220
        Me.Label15.Text = "Nº CASA"
        'txtNumero_casa
        Me.txtNumero_casa.Location = New System.Drawing.Point(598, 73)
        Me.txtNumero_casa.MaxLength = 6
        Me.txtNumero_casa.Name = "txtNumero_casa"
        Me.txtNumero_casa.Size = New System.Drawing.Size(62, 20)
        Me.txtNumero_casa.TabIndex = 7
        'txtCP
        Me.txtCP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCP.Location = New System.Drawing.Point(902, 101)
        Me.txtCP.MaxLength = 5
        Me.txtCP.Name = "txtCP"
        Me.txtCP.Size = New System.Drawing.Size(62, 20)
        Me.txtCP.TabIndex = 11
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(847, 104)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 13)
        Me.Label13.TabIndex = 10219
        Me.Label13.Text = "CP"
        'txtLocalidad
        Me.txtLocalidad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocalidad.Location = New System.Drawing.Point(598, 102)
        Me.txtLocalidad.MaxLength = 40
        Me.txtLocalidad.Name = "txtLocalidad"
        Me.txtLocalidad.Size = New System.Drawing.Size(240, 20)
        Me.txtLocalidad.TabIndex = 10
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(511, 106)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 13)
        Me.Label12.TabIndex = 10218
        Me.Label12.Text = "LOCALIDAD"
        'txtCalle
        Me.txtCalle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCalle.Location = New System.Drawing.Point(598, 47)
        Me.txtCalle.MaxLength = 50
        Me.txtCalle.Name = "txtCalle"
        Me.txtCalle.Size = New System.Drawing.Size(369, 20)
        Me.txtCalle.TabIndex = 6
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(511, 51)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 10217
        Me.Label11.Text = "CALLE"
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(847, 80)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(37, 13)
        Me.Label22.TabIndex = 10222
        Me.Label22.Text = "DPTO"
        'txtDpto
        Me.txtDpto.Location = New System.Drawing.Point(902, 73)
        Me.txtDpto.MaxLength = 5
        Me.txtDpto.Name = "txtDpto"
        Me.txtDpto.Size = New System.Drawing.Size(62, 20)
        Me.txtDpto.TabIndex = 9
        'cmdNuevo_proveedor
        Me.cmdNuevo_proveedor.BackColor = System.Drawing.Color.Transparent
        Me.cmdNuevo_proveedor.BackgroundImage = My.Resources.Resources.document_new
        Me.cmdNuevo_proveedor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNuevo_proveedor.FlatAppearance.BorderSize = 0
        Me.cmdNuevo_proveedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo_proveedor.ImageKey = "CP 09.ico"
        Me.cmdNuevo_proveedor.Location = New System.Drawing.Point(241, 52)
        Me.cmdNuevo_proveedor.Name = "cmdNuevo_proveedor"
        Me.cmdNuevo_proveedor.Size = New System.Drawing.Size(20, 18)
        Me.cmdNuevo_proveedor.TabIndex = 2
        Me.cmdNuevo_proveedor.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdNuevo_proveedor, "Permite agregar un cliente nuevo.")
        Me.cmdNuevo_proveedor.UseVisualStyleBackColor = False
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(511, 157)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 13)
        Me.Label8.TabIndex = 10229
        Me.Label8.Text = "IMPUTACION"
        'txtCodigo_imputacion
        Me.txtCodigo_imputacion.Location = New System.Drawing.Point(598, 153)
        Me.txtCodigo_imputacion.MaxLength = 14
        Me.txtCodigo_imputacion.Name = "txtCodigo_imputacion"
        Me.txtCodigo_imputacion.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_imputacion.TabIndex = 13
        'txtDescripcion_imputacion
        Me.txtDescripcion_imputacion.Location = New System.Drawing.Point(733, 151)
        Me.txtDescripcion_imputacion.Name = "txtDescripcion_imputacion"
        Me.txtDescripcion_imputacion.Size = New System.Drawing.Size(231, 20)
        Me.txtDescripcion_imputacion.TabIndex = 10232
        Me.txtDescripcion_imputacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'StatusStrip2
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel5, Me.txtResumenDeudaToolStrip, Me.ToolStripStatusLabel4, Me.txtSaldoAdelantosToolStrip})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 559)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(1000, 24)
        Me.StatusStrip2.TabIndex = 10233
        Me.StatusStrip2.Text = "StatusStrip2"
        'ToolStripStatusLabel5
        Me.ToolStripStatusLabel5.AutoSize = False
        Me.ToolStripStatusLabel5.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel5.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(50, 19)
        Me.ToolStripStatusLabel5.Text = "DEUDA  "
        Me.ToolStripStatusLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtResumenDeudaToolStrip
        Me.txtResumenDeudaToolStrip.AutoSize = False
        Me.txtResumenDeudaToolStrip.BackColor = System.Drawing.Color.White
        Me.txtResumenDeudaToolStrip.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtResumenDeudaToolStrip.ForeColor = System.Drawing.Color.Navy
        Me.txtResumenDeudaToolStrip.Name = "txtResumenDeudaToolStrip"
        Me.txtResumenDeudaToolStrip.Size = New System.Drawing.Size(100, 19)
        Me.txtResumenDeudaToolStrip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ToolStripStatusLabel4
        Me.ToolStripStatusLabel4.AutoSize = False
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(120, 19)
        Me.ToolStripStatusLabel4.Text = "PAGOS A CUENTA "
        Me.ToolStripStatusLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtSaldoAdelantosToolStrip
        Me.txtSaldoAdelantosToolStrip.AutoSize = False
        Me.txtSaldoAdelantosToolStrip.BackColor = System.Drawing.Color.White
        Me.txtSaldoAdelantosToolStrip.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtSaldoAdelantosToolStrip.ForeColor = System.Drawing.Color.Maroon
        Me.txtSaldoAdelantosToolStrip.Name = "txtSaldoAdelantosToolStrip"
        Me.txtSaldoAdelantosToolStrip.Size = New System.Drawing.Size(100, 19)
        Me.txtSaldoAdelantosToolStrip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtImporte_adelanto
        Me.txtImporte_adelanto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_adelanto.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_adelanto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_adelanto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_adelanto.ForeColor = System.Drawing.Color.White
        Me.txtImporte_adelanto.Location = New System.Drawing.Point(253, 480)
        Me.txtImporte_adelanto.Name = "txtImporte_adelanto"
        Me.txtImporte_adelanto.Size = New System.Drawing.Size(121, 26)
        Me.txtImporte_adelanto.TabIndex = 10245
        Me.txtImporte_adelanto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmdBuscarCuentaContable
        Me.cmdBuscarCuentaContable.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCuentaContable.BackgroundImage = CType(resources.GetObject("cmdBuscarCuentaContable.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCuentaContable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCuentaContable.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCuentaContable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCuentaContable.ImageKey = "(ninguno)"
        Me.cmdBuscarCuentaContable.Location = New System.Drawing.Point(704, 153)
        Me.cmdBuscarCuentaContable.Name = "cmdBuscarCuentaContable"
        Me.cmdBuscarCuentaContable.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCuentaContable.TabIndex = 10231
        Me.cmdBuscarCuentaContable.TabStop = False
        Me.cmdBuscarCuentaContable.UseVisualStyleBackColor = False
        'cmdBuscarCuenta
        Me.cmdBuscarCuenta.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCuenta.BackgroundImage = CType(resources.GetObject("cmdBuscarCuenta.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCuenta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCuenta.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCuenta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCuenta.ImageKey = "(ninguno)"
        Me.cmdBuscarCuenta.Location = New System.Drawing.Point(218, 52)
        Me.cmdBuscarCuenta.Name = "cmdBuscarCuenta"
        Me.cmdBuscarCuenta.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCuenta.TabIndex = 1
        Me.cmdBuscarCuenta.TabStop = False
        Me.cmdBuscarCuenta.UseVisualStyleBackColor = False
        'frmMovimientos_ordenes_pago_grabar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 607)
        Me.Controls.Add(Me.txtImporte_adelanto)
        Me.Controls.Add(Me.StatusStrip2)
        Me.Controls.Add(Me.txtDescripcion_imputacion)
        Me.Controls.Add(Me.cmdBuscarCuentaContable)
        Me.Controls.Add(Me.txtCodigo_imputacion)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCodigo_provincia)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.cmdNuevo_proveedor)
        Me.Controls.Add(Me.txtPiso)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtNumero_casa)
        Me.Controls.Add(Me.txtCP)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtLocalidad)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtCalle)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtDpto)
        Me.Controls.Add(Me.txtTotal_orden_pago)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtTotal_importe_imputaciones_pago_a_cuenta)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtTotal_otros)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTotal_facturas)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.opEventual)
        Me.Controls.Add(Me.opProveedor)
        Me.Controls.Add(Me.txtNumero_proveedor)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdBuscarCuenta)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtTipo_documento)
        Me.Controls.Add(Me.txtNumero_documento)
        Me.Controls.Add(Me.Label9)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMovimientos_ordenes_pago_grabar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Orden de pago"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageFacturas.ResumeLayout(False)
        Me.TabPageFacturas.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dgCOMPRAS_FACTURAS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageOtrosConceptos.ResumeLayout(False)
        Me.TabPageOtrosConceptos.PerformLayout()
        CType(Me.dgORDENES_PAGO_OTROS_CONCEPTOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OtrosConceptosToolStrip2.ResumeLayout(False)
        Me.OtrosConceptosToolStrip2.PerformLayout()
        Me.TabPageAdelantosCtacte.ResumeLayout(False)
        Me.TabPageAdelantosCtacte.PerformLayout()
        Me.TabPageImputacionAdelantos.ResumeLayout(False)
        Me.TabPageImputacionAdelantos.PerformLayout()
        CType(Me.dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
