Partial Class frmMovimientos_recibos_grabar
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_recibos_grabar))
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
        Me.dgFACTURAS = New System.Windows.Forms.DataGridView()
        Me.dgcNumero_local_factura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRegistro_factura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_comprobante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_comprobante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_pesos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcSaldo_factura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.AgregarFacturaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarFacturaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitarFacturaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.CalcularDiferenciaCambioToolStripLabel2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.CalcularDiferenciaDeCambioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoCalcularDiferenciaDeCambioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.LabelDiferenciaCambioToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtImporte_adelanto_diferencia_cambio = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabPageValesCompra = New System.Windows.Forms.TabPage()
        Me.dgVALES_COMPRA = New System.Windows.Forms.DataGridView()
        Me.dgcRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.AgregarValesCreditoToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarValesCreditoToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitarValesCreditoToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.TabPageOtrosConceptos = New System.Windows.Forms.TabPage()
        Me.dgOTROS_CONCEPTOS = New System.Windows.Forms.DataGridView()
        Me.dgcOtros_conceptos_renglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcOtros_conceptos_detalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcOtros_conceptos_importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OtrosConceptosToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.AgregarOtrosConceptosToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarOtrosConceptosToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.QuitarOtrosConceptosToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabPageAdelantoCtacte = New System.Windows.Forms.TabPage()
        Me.txtImporte_adelanto_ctacte = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabPageImputacionAdelantos = New System.Windows.Forms.TabPage()
        Me.dgIMPUTACION_PAGOS_A_CUENTA = New System.Windows.Forms.DataGridView()
        Me.dgcRegistro_recibo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.AgregarImputacionPagosCuentaToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarImputacionPagosCuentaToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.QuitarImputacionPagosCuentaToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PuntoVentaToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NumeroCajaToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtSigno_moneda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTipo_moneda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtCotizacion_moneda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdGrabar = New System.Windows.Forms.Button()
        Me.txtTotal_recibo = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtTotal_facturas = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTotal_otros = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNumero_documento = New System.Windows.Forms.TextBox()
        Me.txtTipo_documento = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.opClienteEventual = New System.Windows.Forms.RadioButton()
        Me.opCliente_registrado = New System.Windows.Forms.RadioButton()
        Me.txtNumero_cliente = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdNuevo_cliente = New System.Windows.Forms.Button()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.txtDpto = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCalle = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtLocalidad = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCP = New System.Windows.Forms.TextBox()
        Me.txtNumero_casa = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPiso = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtCodigo_provincia = New System.Windows.Forms.ComboBox()
        Me.txtImporte_pagos_a_cuenta_imputados = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDescripcion_imputacion = New System.Windows.Forms.Label()
        Me.txtCodigo_imputacion = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtDeudaToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtPagosacuentaToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTotal_tiques = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtTotal_vales_compra = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmdBuscarCuentaContable = New System.Windows.Forms.Button()
        Me.cmdBuscarCliente = New System.Windows.Forms.Button()
        Me.txtImporte_adelanto = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.MonedaToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.MonedaLocalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipoMonedaExtranjeraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageFacturas.SuspendLayout()
        CType(Me.dgFACTURAS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.TabPageValesCompra.SuspendLayout()
        CType(Me.dgVALES_COMPRA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip4.SuspendLayout()
        Me.TabPageOtrosConceptos.SuspendLayout()
        CType(Me.dgOTROS_CONCEPTOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OtrosConceptosToolStrip2.SuspendLayout()
        Me.TabPageAdelantoCtacte.SuspendLayout()
        Me.TabPageImputacionAdelantos.SuspendLayout()
        CType(Me.dgIMPUTACION_PAGOS_A_CUENTA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(7, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 10063
        Me.Label2.Text = "NOMBRE"
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(111, 108)
        Me.txtNombre.MaxLength = 40
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(320, 20)
        Me.txtNombre.TabIndex = 2
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(111, 162)
        Me.txtDescripcion.MaxLength = 160
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(320, 20)
        Me.txtDescripcion.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(7, 165)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 10070
        Me.Label3.Text = "DESCRIPCION"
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
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPageFacturas)
        Me.TabControl1.Controls.Add(Me.TabPageValesCompra)
        Me.TabControl1.Controls.Add(Me.TabPageOtrosConceptos)
        Me.TabControl1.Controls.Add(Me.TabPageAdelantoCtacte)
        Me.TabControl1.Controls.Add(Me.TabPageImputacionAdelantos)
        Me.TabControl1.Location = New System.Drawing.Point(0, 196)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(995, 247)
        Me.TabControl1.TabIndex = 14
        Me.TabControl1.TabStop = False
        '
        'TabPageFacturas
        '
        Me.TabPageFacturas.Controls.Add(Me.dgFACTURAS)
        Me.TabPageFacturas.Controls.Add(Me.ToolStrip1)
        Me.TabPageFacturas.Location = New System.Drawing.Point(4, 22)
        Me.TabPageFacturas.Name = "TabPageFacturas"
        Me.TabPageFacturas.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageFacturas.Size = New System.Drawing.Size(987, 221)
        Me.TabPageFacturas.TabIndex = 0
        Me.TabPageFacturas.Text = "Facturas"
        Me.TabPageFacturas.UseVisualStyleBackColor = True
        '
        'dgFACTURAS
        '
        Me.dgFACTURAS.AllowUserToAddRows = False
        Me.dgFACTURAS.AllowUserToDeleteRows = False
        Me.dgFACTURAS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgFACTURAS.BackgroundColor = System.Drawing.Color.White
        Me.dgFACTURAS.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgFACTURAS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgFACTURAS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgFACTURAS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcNumero_local_factura, Me.dgcRegistro_factura, Me.dgcTipo_comprobante, Me.dgcDescripcion_tipo_comprobante, Me.dgcFecha, Me.dgcNumero1, Me.dgcNumero2, Me.Column6, Me.dgcImporte, Me.Column4, Me.dgcImporte_pesos, Me.Column5, Me.dgcDescripcion, Me.dgcSaldo_factura})
        Me.dgFACTURAS.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgFACTURAS.Location = New System.Drawing.Point(3, 31)
        Me.dgFACTURAS.Name = "dgFACTURAS"
        Me.dgFACTURAS.ReadOnly = True
        Me.dgFACTURAS.RowHeadersWidth = 30
        Me.dgFACTURAS.Size = New System.Drawing.Size(975, 184)
        Me.dgFACTURAS.TabIndex = 10074
        '
        'dgcNumero_local_factura
        '
        Me.dgcNumero_local_factura.DataPropertyName = "NUMERO_LOCAL_FACTURA"
        Me.dgcNumero_local_factura.HeaderText = "NUMERO_LOCAL"
        Me.dgcNumero_local_factura.Name = "dgcNumero_local_factura"
        Me.dgcNumero_local_factura.ReadOnly = True
        Me.dgcNumero_local_factura.Visible = False
        '
        'dgcRegistro_factura
        '
        Me.dgcRegistro_factura.DataPropertyName = "REGISTRO_FACTURA"
        Me.dgcRegistro_factura.HeaderText = "REGISTRO"
        Me.dgcRegistro_factura.Name = "dgcRegistro_factura"
        Me.dgcRegistro_factura.ReadOnly = True
        Me.dgcRegistro_factura.Visible = False
        '
        'dgcTipo_comprobante
        '
        Me.dgcTipo_comprobante.DataPropertyName = "TIPO_COMPROBANTE"
        Me.dgcTipo_comprobante.HeaderText = "TIPO COMPROBANTE"
        Me.dgcTipo_comprobante.Name = "dgcTipo_comprobante"
        Me.dgcTipo_comprobante.ReadOnly = True
        Me.dgcTipo_comprobante.Visible = False
        '
        'dgcDescripcion_tipo_comprobante
        '
        Me.dgcDescripcion_tipo_comprobante.DataPropertyName = "DESCRIPCION_CORTA_TIPO_COMPROBANTE"
        Me.dgcDescripcion_tipo_comprobante.HeaderText = "TIPO"
        Me.dgcDescripcion_tipo_comprobante.Name = "dgcDescripcion_tipo_comprobante"
        Me.dgcDescripcion_tipo_comprobante.ReadOnly = True
        '
        'dgcFecha
        '
        Me.dgcFecha.DataPropertyName = "FECHA"
        DataGridViewCellStyle15.Format = "dd/MM/yyyy"
        Me.dgcFecha.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgcFecha.HeaderText = "FECHA"
        Me.dgcFecha.Name = "dgcFecha"
        Me.dgcFecha.ReadOnly = True
        '
        'dgcNumero1
        '
        Me.dgcNumero1.DataPropertyName = "NUMERO1"
        DataGridViewCellStyle16.Format = "00000"
        Me.dgcNumero1.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgcNumero1.HeaderText = "PUNTO VENTA"
        Me.dgcNumero1.Name = "dgcNumero1"
        Me.dgcNumero1.ReadOnly = True
        Me.dgcNumero1.Width = 125
        '
        'dgcNumero2
        '
        Me.dgcNumero2.DataPropertyName = "NUMERO2"
        DataGridViewCellStyle17.Format = "00000000"
        Me.dgcNumero2.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgcNumero2.HeaderText = "NUMERO"
        Me.dgcNumero2.Name = "dgcNumero2"
        Me.dgcNumero2.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "SIGNO_MONEDA"
        Me.Column6.HeaderText = "MONEDA"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 60
        '
        'dgcImporte
        '
        Me.dgcImporte.DataPropertyName = "IMPORTE"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "###,###,##0.00"
        Me.dgcImporte.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgcImporte.HeaderText = "UNIDADES"
        Me.dgcImporte.Name = "dgcImporte"
        Me.dgcImporte.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "COTIZACION_MONEDA_FACTURA"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "###,###,##0.00"
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle19
        Me.Column4.HeaderText = "COTIZA $"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'dgcImporte_pesos
        '
        Me.dgcImporte_pesos.DataPropertyName = "IMPORTE_PESOS"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "###,###,##0.00"
        Me.dgcImporte_pesos.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgcImporte_pesos.HeaderText = "IMPORTE $"
        Me.dgcImporte_pesos.Name = "dgcImporte_pesos"
        Me.dgcImporte_pesos.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "IMPORTE_DIFERENCIA_CAMBIO"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "###,###,##0.00"
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle21
        Me.Column5.HeaderText = "DIF. CAMBIO$"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 5
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        Me.dgcDescripcion.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 10000
        '
        'dgcSaldo_factura
        '
        Me.dgcSaldo_factura.DataPropertyName = "SALDO_FACTURA"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "###,###,##0.00"
        Me.dgcSaldo_factura.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgcSaldo_factura.HeaderText = "SALDO"
        Me.dgcSaldo_factura.Name = "dgcSaldo_factura"
        Me.dgcSaldo_factura.ReadOnly = True
        Me.dgcSaldo_factura.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarFacturaToolStripButton, Me.ToolStripSeparator2, Me.ModificarFacturaToolStripButton, Me.ToolStripSeparator1, Me.QuitarFacturaToolStripButton, Me.ToolStripSeparator7, Me.CalcularDiferenciaCambioToolStripLabel2, Me.ToolStripSeparator11, Me.LabelDiferenciaCambioToolStripLabel1, Me.txtImporte_adelanto_diferencia_cambio, Me.ToolStripSeparator8})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(981, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'AgregarFacturaToolStripButton
        '
        Me.AgregarFacturaToolStripButton.Image = My.Resources.Resources.document_new
        Me.AgregarFacturaToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AgregarFacturaToolStripButton.Name = "AgregarFacturaToolStripButton"
        Me.AgregarFacturaToolStripButton.Size = New System.Drawing.Size(69, 22)
        Me.AgregarFacturaToolStripButton.Text = "&Agregar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ModificarFacturaToolStripButton
        '
        Me.ModificarFacturaToolStripButton.Image = My.Resources.Resources.document_edit
        Me.ModificarFacturaToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarFacturaToolStripButton.Name = "ModificarFacturaToolStripButton"
        Me.ModificarFacturaToolStripButton.Size = New System.Drawing.Size(78, 22)
        Me.ModificarFacturaToolStripButton.Text = "&Modificar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'QuitarFacturaToolStripButton
        '
        Me.QuitarFacturaToolStripButton.Image = My.Resources.Resources.delete
        Me.QuitarFacturaToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuitarFacturaToolStripButton.Name = "QuitarFacturaToolStripButton"
        Me.QuitarFacturaToolStripButton.Size = New System.Drawing.Size(60, 22)
        Me.QuitarFacturaToolStripButton.Text = "&Quitar"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'CalcularDiferenciaCambioToolStripLabel2
        '
        Me.CalcularDiferenciaCambioToolStripLabel2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalcularDiferenciaDeCambioToolStripMenuItem, Me.NoCalcularDiferenciaDeCambioToolStripMenuItem})
        Me.CalcularDiferenciaCambioToolStripLabel2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CalcularDiferenciaCambioToolStripLabel2.Name = "CalcularDiferenciaCambioToolStripLabel2"
        Me.CalcularDiferenciaCambioToolStripLabel2.Size = New System.Drawing.Size(138, 22)
        Me.CalcularDiferenciaCambioToolStripLabel2.Text = "Diferencia de cambio  "
        Me.CalcularDiferenciaCambioToolStripLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CalcularDiferenciaDeCambioToolStripMenuItem
        '
        Me.CalcularDiferenciaDeCambioToolStripMenuItem.Checked = True
        Me.CalcularDiferenciaDeCambioToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.CalcularDiferenciaDeCambioToolStripMenuItem.Name = "CalcularDiferenciaDeCambioToolStripMenuItem"
        Me.CalcularDiferenciaDeCambioToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.CalcularDiferenciaDeCambioToolStripMenuItem.Text = "Calcular"
        '
        'NoCalcularDiferenciaDeCambioToolStripMenuItem
        '
        Me.NoCalcularDiferenciaDeCambioToolStripMenuItem.Name = "NoCalcularDiferenciaDeCambioToolStripMenuItem"
        Me.NoCalcularDiferenciaDeCambioToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.NoCalcularDiferenciaDeCambioToolStripMenuItem.Text = "No calcular"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'LabelDiferenciaCambioToolStripLabel1
        '
        Me.LabelDiferenciaCambioToolStripLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDiferenciaCambioToolStripLabel1.Name = "LabelDiferenciaCambioToolStripLabel1"
        Me.LabelDiferenciaCambioToolStripLabel1.Size = New System.Drawing.Size(108, 22)
        Me.LabelDiferenciaCambioToolStripLabel1.Text = "DIF. DE CAMBIO : $"
        '
        'txtImporte_adelanto_diferencia_cambio
        '
        Me.txtImporte_adelanto_diferencia_cambio.AutoSize = False
        Me.txtImporte_adelanto_diferencia_cambio.BackColor = System.Drawing.Color.White
        Me.txtImporte_adelanto_diferencia_cambio.Name = "txtImporte_adelanto_diferencia_cambio"
        Me.txtImporte_adelanto_diferencia_cambio.Size = New System.Drawing.Size(100, 22)
        Me.txtImporte_adelanto_diferencia_cambio.Text = "0.00"
        Me.txtImporte_adelanto_diferencia_cambio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'TabPageValesCompra
        '
        Me.TabPageValesCompra.Controls.Add(Me.dgVALES_COMPRA)
        Me.TabPageValesCompra.Controls.Add(Me.ToolStrip4)
        Me.TabPageValesCompra.Location = New System.Drawing.Point(4, 22)
        Me.TabPageValesCompra.Name = "TabPageValesCompra"
        Me.TabPageValesCompra.Size = New System.Drawing.Size(987, 271)
        Me.TabPageValesCompra.TabIndex = 4
        Me.TabPageValesCompra.Text = "Vales de compra"
        Me.TabPageValesCompra.UseVisualStyleBackColor = True
        '
        'dgVALES_COMPRA
        '
        Me.dgVALES_COMPRA.AllowUserToAddRows = False
        Me.dgVALES_COMPRA.AllowUserToDeleteRows = False
        Me.dgVALES_COMPRA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgVALES_COMPRA.BackgroundColor = System.Drawing.Color.White
        Me.dgVALES_COMPRA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgVALES_COMPRA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgVALES_COMPRA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcRegistro, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15})
        Me.dgVALES_COMPRA.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgVALES_COMPRA.Location = New System.Drawing.Point(3, 29)
        Me.dgVALES_COMPRA.Name = "dgVALES_COMPRA"
        Me.dgVALES_COMPRA.ReadOnly = True
        Me.dgVALES_COMPRA.RowHeadersWidth = 30
        Me.dgVALES_COMPRA.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgVALES_COMPRA.Size = New System.Drawing.Size(975, 185)
        Me.dgVALES_COMPRA.TabIndex = 10076
        '
        'dgcRegistro
        '
        Me.dgcRegistro.DataPropertyName = "REGISTRO"
        Me.dgcRegistro.HeaderText = "REGISTRO"
        Me.dgcRegistro.Name = "dgcRegistro"
        Me.dgcRegistro.ReadOnly = True
        Me.dgcRegistro.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "SERIE"
        Me.DataGridViewTextBoxColumn1.HeaderText = "SERIE"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "NUMERO"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "00000000"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn4.HeaderText = "NUMERO"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "FECHA"
        DataGridViewCellStyle24.Format = "d"
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn5.HeaderText = "FECHA"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "IMPORTE"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "###,###,##0.00"
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn14.HeaderText = "IMPORTE"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "DESCRIPCION"
        Me.DataGridViewTextBoxColumn15.HeaderText = "OBSERVACIONES"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Width = 400
        '
        'ToolStrip4
        '
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarValesCreditoToolStripButton1, Me.ToolStripSeparator9, Me.ModificarValesCreditoToolStripButton2, Me.ToolStripSeparator10, Me.QuitarValesCreditoToolStripButton3})
        Me.ToolStrip4.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(987, 25)
        Me.ToolStrip4.TabIndex = 1
        Me.ToolStrip4.TabStop = True
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'AgregarValesCreditoToolStripButton1
        '
        Me.AgregarValesCreditoToolStripButton1.Image = My.Resources.Resources.document_new
        Me.AgregarValesCreditoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AgregarValesCreditoToolStripButton1.Name = "AgregarValesCreditoToolStripButton1"
        Me.AgregarValesCreditoToolStripButton1.Size = New System.Drawing.Size(69, 22)
        Me.AgregarValesCreditoToolStripButton1.Text = "&Agregar"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ModificarValesCreditoToolStripButton2
        '
        Me.ModificarValesCreditoToolStripButton2.Image = My.Resources.Resources.document_edit
        Me.ModificarValesCreditoToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarValesCreditoToolStripButton2.Name = "ModificarValesCreditoToolStripButton2"
        Me.ModificarValesCreditoToolStripButton2.Size = New System.Drawing.Size(78, 22)
        Me.ModificarValesCreditoToolStripButton2.Text = "&Modificar"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'QuitarValesCreditoToolStripButton3
        '
        Me.QuitarValesCreditoToolStripButton3.Image = My.Resources.Resources.delete
        Me.QuitarValesCreditoToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuitarValesCreditoToolStripButton3.Name = "QuitarValesCreditoToolStripButton3"
        Me.QuitarValesCreditoToolStripButton3.Size = New System.Drawing.Size(60, 22)
        Me.QuitarValesCreditoToolStripButton3.Text = "&Quitar"
        '
        'TabPageOtrosConceptos
        '
        Me.TabPageOtrosConceptos.Controls.Add(Me.dgOTROS_CONCEPTOS)
        Me.TabPageOtrosConceptos.Controls.Add(Me.OtrosConceptosToolStrip2)
        Me.TabPageOtrosConceptos.Location = New System.Drawing.Point(4, 22)
        Me.TabPageOtrosConceptos.Name = "TabPageOtrosConceptos"
        Me.TabPageOtrosConceptos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageOtrosConceptos.Size = New System.Drawing.Size(987, 271)
        Me.TabPageOtrosConceptos.TabIndex = 1
        Me.TabPageOtrosConceptos.Text = "Otros conceptos"
        Me.TabPageOtrosConceptos.UseVisualStyleBackColor = True
        '
        'dgOTROS_CONCEPTOS
        '
        Me.dgOTROS_CONCEPTOS.AllowUserToAddRows = False
        Me.dgOTROS_CONCEPTOS.AllowUserToDeleteRows = False
        Me.dgOTROS_CONCEPTOS.BackgroundColor = System.Drawing.Color.White
        Me.dgOTROS_CONCEPTOS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgOTROS_CONCEPTOS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgOTROS_CONCEPTOS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcOtros_conceptos_renglon, Me.dgcOtros_conceptos_detalle, Me.dgcOtros_conceptos_importe})
        Me.dgOTROS_CONCEPTOS.Location = New System.Drawing.Point(4, 31)
        Me.dgOTROS_CONCEPTOS.Name = "dgOTROS_CONCEPTOS"
        Me.dgOTROS_CONCEPTOS.ReadOnly = True
        Me.dgOTROS_CONCEPTOS.Size = New System.Drawing.Size(972, 151)
        Me.dgOTROS_CONCEPTOS.TabIndex = 10076
        '
        'dgcOtros_conceptos_renglon
        '
        Me.dgcOtros_conceptos_renglon.DataPropertyName = "RENGLON"
        Me.dgcOtros_conceptos_renglon.HeaderText = "RENGLON"
        Me.dgcOtros_conceptos_renglon.Name = "dgcOtros_conceptos_renglon"
        Me.dgcOtros_conceptos_renglon.ReadOnly = True
        Me.dgcOtros_conceptos_renglon.Visible = False
        Me.dgcOtros_conceptos_renglon.Width = 5
        '
        'dgcOtros_conceptos_detalle
        '
        Me.dgcOtros_conceptos_detalle.DataPropertyName = "DETALLE"
        Me.dgcOtros_conceptos_detalle.HeaderText = "DETALLE"
        Me.dgcOtros_conceptos_detalle.Name = "dgcOtros_conceptos_detalle"
        Me.dgcOtros_conceptos_detalle.ReadOnly = True
        Me.dgcOtros_conceptos_detalle.Width = 820
        '
        'dgcOtros_conceptos_importe
        '
        Me.dgcOtros_conceptos_importe.DataPropertyName = "IMPORTE"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "###,###,###,##0.00"
        Me.dgcOtros_conceptos_importe.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgcOtros_conceptos_importe.HeaderText = "IMPORTE"
        Me.dgcOtros_conceptos_importe.Name = "dgcOtros_conceptos_importe"
        Me.dgcOtros_conceptos_importe.ReadOnly = True
        '
        'OtrosConceptosToolStrip2
        '
        Me.OtrosConceptosToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarOtrosConceptosToolStripButton, Me.ToolStripSeparator3, Me.ModificarOtrosConceptosToolStripButton, Me.QuitarOtrosConceptosToolStripButton, Me.ToolStripSeparator4})
        Me.OtrosConceptosToolStrip2.Location = New System.Drawing.Point(3, 3)
        Me.OtrosConceptosToolStrip2.Name = "OtrosConceptosToolStrip2"
        Me.OtrosConceptosToolStrip2.Size = New System.Drawing.Size(981, 25)
        Me.OtrosConceptosToolStrip2.TabIndex = 10074
        Me.OtrosConceptosToolStrip2.Text = "ToolStrip2"
        '
        'AgregarOtrosConceptosToolStripButton
        '
        Me.AgregarOtrosConceptosToolStripButton.Image = My.Resources.Resources.document_new
        Me.AgregarOtrosConceptosToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AgregarOtrosConceptosToolStripButton.Name = "AgregarOtrosConceptosToolStripButton"
        Me.AgregarOtrosConceptosToolStripButton.Size = New System.Drawing.Size(69, 22)
        Me.AgregarOtrosConceptosToolStripButton.Text = "&Agregar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ModificarOtrosConceptosToolStripButton
        '
        Me.ModificarOtrosConceptosToolStripButton.Image = My.Resources.Resources.document_edit
        Me.ModificarOtrosConceptosToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarOtrosConceptosToolStripButton.Name = "ModificarOtrosConceptosToolStripButton"
        Me.ModificarOtrosConceptosToolStripButton.Size = New System.Drawing.Size(78, 22)
        Me.ModificarOtrosConceptosToolStripButton.Text = "&Modificar"
        '
        'QuitarOtrosConceptosToolStripButton
        '
        Me.QuitarOtrosConceptosToolStripButton.Image = My.Resources.Resources.delete
        Me.QuitarOtrosConceptosToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuitarOtrosConceptosToolStripButton.Name = "QuitarOtrosConceptosToolStripButton"
        Me.QuitarOtrosConceptosToolStripButton.Size = New System.Drawing.Size(60, 22)
        Me.QuitarOtrosConceptosToolStripButton.Text = "&Quitar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TabPageAdelantoCtacte
        '
        Me.TabPageAdelantoCtacte.Controls.Add(Me.txtImporte_adelanto_ctacte)
        Me.TabPageAdelantoCtacte.Controls.Add(Me.Label10)
        Me.TabPageAdelantoCtacte.Location = New System.Drawing.Point(4, 22)
        Me.TabPageAdelantoCtacte.Name = "TabPageAdelantoCtacte"
        Me.TabPageAdelantoCtacte.Size = New System.Drawing.Size(987, 271)
        Me.TabPageAdelantoCtacte.TabIndex = 5
        Me.TabPageAdelantoCtacte.Text = "Adelanto en cta cte"
        Me.TabPageAdelantoCtacte.UseVisualStyleBackColor = True
        '
        'txtImporte_adelanto_ctacte
        '
        Me.txtImporte_adelanto_ctacte.Location = New System.Drawing.Point(169, 14)
        Me.txtImporte_adelanto_ctacte.Name = "txtImporte_adelanto_ctacte"
        Me.txtImporte_adelanto_ctacte.Size = New System.Drawing.Size(106, 20)
        Me.txtImporte_adelanto_ctacte.TabIndex = 10244
        Me.txtImporte_adelanto_ctacte.Text = "0.00"
        Me.txtImporte_adelanto_ctacte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtImporte_adelanto_ctacte, "Ingrese aquí el monto que no pudo imputar en facturas. Dicho monto quedará como c" &
        "rédito a favor del cliente.")
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(6, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(157, 20)
        Me.Label10.TabIndex = 10194
        Me.Label10.Text = "ADELANTOS EN CTA CTE"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageImputacionAdelantos
        '
        Me.TabPageImputacionAdelantos.Controls.Add(Me.dgIMPUTACION_PAGOS_A_CUENTA)
        Me.TabPageImputacionAdelantos.Controls.Add(Me.ToolStrip2)
        Me.TabPageImputacionAdelantos.Location = New System.Drawing.Point(4, 22)
        Me.TabPageImputacionAdelantos.Name = "TabPageImputacionAdelantos"
        Me.TabPageImputacionAdelantos.Size = New System.Drawing.Size(987, 271)
        Me.TabPageImputacionAdelantos.TabIndex = 2
        Me.TabPageImputacionAdelantos.Text = "Imputacion de adelantos"
        Me.TabPageImputacionAdelantos.UseVisualStyleBackColor = True
        '
        'dgIMPUTACION_PAGOS_A_CUENTA
        '
        Me.dgIMPUTACION_PAGOS_A_CUENTA.AllowUserToAddRows = False
        Me.dgIMPUTACION_PAGOS_A_CUENTA.AllowUserToDeleteRows = False
        Me.dgIMPUTACION_PAGOS_A_CUENTA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgIMPUTACION_PAGOS_A_CUENTA.BackgroundColor = System.Drawing.Color.White
        Me.dgIMPUTACION_PAGOS_A_CUENTA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgIMPUTACION_PAGOS_A_CUENTA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgIMPUTACION_PAGOS_A_CUENTA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcRegistro_recibo, Me.DataGridViewTextBoxColumn2, Me.Column1, Me.DataGridViewTextBoxColumn3, Me.Column3, Me.Column2})
        Me.dgIMPUTACION_PAGOS_A_CUENTA.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgIMPUTACION_PAGOS_A_CUENTA.Location = New System.Drawing.Point(3, 29)
        Me.dgIMPUTACION_PAGOS_A_CUENTA.Name = "dgIMPUTACION_PAGOS_A_CUENTA"
        Me.dgIMPUTACION_PAGOS_A_CUENTA.ReadOnly = True
        Me.dgIMPUTACION_PAGOS_A_CUENTA.RowHeadersWidth = 30
        Me.dgIMPUTACION_PAGOS_A_CUENTA.Size = New System.Drawing.Size(975, 185)
        Me.dgIMPUTACION_PAGOS_A_CUENTA.TabIndex = 10076
        '
        'dgcRegistro_recibo
        '
        Me.dgcRegistro_recibo.DataPropertyName = "REGISTRO_RECIBO"
        Me.dgcRegistro_recibo.HeaderText = "REGISTRO"
        Me.dgcRegistro_recibo.Name = "dgcRegistro_recibo"
        Me.dgcRegistro_recibo.ReadOnly = True
        Me.dgcRegistro_recibo.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "NUMERO1"
        DataGridViewCellStyle27.Format = "00000"
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridViewTextBoxColumn2.HeaderText = "PUNTO VENTA"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 120
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "NUMERO2"
        DataGridViewCellStyle28.Format = "00000000"
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle28
        Me.Column1.HeaderText = "NUMERO"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "IMPORTE"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "###,###,##0.00"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewTextBoxColumn3.HeaderText = "IMPORTE"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 120
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "DESCRIPCION"
        Me.Column3.HeaderText = "DESCRIPCION"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 250
        '
        'Column2
        '
        Me.Column2.HeaderText = ""
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 1000
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarImputacionPagosCuentaToolStripButton1, Me.ToolStripSeparator5, Me.ModificarImputacionPagosCuentaToolStripButton2, Me.QuitarImputacionPagosCuentaToolStripButton3, Me.ToolStripSeparator6})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(987, 25)
        Me.ToolStrip2.TabIndex = 10075
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'AgregarImputacionPagosCuentaToolStripButton1
        '
        Me.AgregarImputacionPagosCuentaToolStripButton1.Image = My.Resources.Resources.document_new
        Me.AgregarImputacionPagosCuentaToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AgregarImputacionPagosCuentaToolStripButton1.Name = "AgregarImputacionPagosCuentaToolStripButton1"
        Me.AgregarImputacionPagosCuentaToolStripButton1.Size = New System.Drawing.Size(69, 22)
        Me.AgregarImputacionPagosCuentaToolStripButton1.Text = "&Agregar"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ModificarImputacionPagosCuentaToolStripButton2
        '
        Me.ModificarImputacionPagosCuentaToolStripButton2.Image = My.Resources.Resources.document_edit
        Me.ModificarImputacionPagosCuentaToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarImputacionPagosCuentaToolStripButton2.Name = "ModificarImputacionPagosCuentaToolStripButton2"
        Me.ModificarImputacionPagosCuentaToolStripButton2.Size = New System.Drawing.Size(78, 22)
        Me.ModificarImputacionPagosCuentaToolStripButton2.Text = "&Modificar"
        '
        'QuitarImputacionPagosCuentaToolStripButton3
        '
        Me.QuitarImputacionPagosCuentaToolStripButton3.Image = My.Resources.Resources.delete
        Me.QuitarImputacionPagosCuentaToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuitarImputacionPagosCuentaToolStripButton3.Name = "QuitarImputacionPagosCuentaToolStripButton3"
        Me.QuitarImputacionPagosCuentaToolStripButton3.Size = New System.Drawing.Size(60, 22)
        Me.QuitarImputacionPagosCuentaToolStripButton3.Text = "&Quitar"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel7, Me.PuntoVentaToolStripStatusLabel2, Me.ToolStripStatusLabel6, Me.NumeroCajaToolStripStatusLabel7, Me.ToolStripStatusLabel5, Me.txtSigno_moneda, Me.txtTipo_moneda, Me.ToolStripStatusLabel8, Me.txtCotizacion_moneda})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 583)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1000, 24)
        Me.StatusStrip1.TabIndex = 10076
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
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
        Me.ToolStripStatusLabel7.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel7.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(107, 19)
        Me.ToolStripStatusLabel7.Text = "PUNTO DE VENTA:"
        '
        'PuntoVentaToolStripStatusLabel2
        '
        Me.PuntoVentaToolStripStatusLabel2.AutoSize = False
        Me.PuntoVentaToolStripStatusLabel2.BackColor = System.Drawing.Color.White
        Me.PuntoVentaToolStripStatusLabel2.Name = "PuntoVentaToolStripStatusLabel2"
        Me.PuntoVentaToolStripStatusLabel2.Size = New System.Drawing.Size(70, 19)
        Me.PuntoVentaToolStripStatusLabel2.Text = "                    "
        Me.PuntoVentaToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel6.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(110, 19)
        Me.ToolStripStatusLabel6.Text = "NUMERO DE CAJA"
        Me.ToolStripStatusLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumeroCajaToolStripStatusLabel7
        '
        Me.NumeroCajaToolStripStatusLabel7.AutoSize = False
        Me.NumeroCajaToolStripStatusLabel7.BackColor = System.Drawing.Color.White
        Me.NumeroCajaToolStripStatusLabel7.Name = "NumeroCajaToolStripStatusLabel7"
        Me.NumeroCajaToolStripStatusLabel7.Size = New System.Drawing.Size(50, 19)
        Me.NumeroCajaToolStripStatusLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(62, 19)
        Me.ToolStripStatusLabel5.Text = "MONEDA"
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
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(56, 19)
        Me.ToolStripStatusLabel8.Text = "COTIZA $"
        '
        'txtCotizacion_moneda
        '
        Me.txtCotizacion_moneda.AutoSize = False
        Me.txtCotizacion_moneda.Name = "txtCotizacion_moneda"
        Me.txtCotizacion_moneda.Size = New System.Drawing.Size(50, 19)
        Me.txtCotizacion_moneda.Text = "1"
        Me.txtCotizacion_moneda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdGrabar)
        Me.Panel1.Location = New System.Drawing.Point(-2, 510)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 47)
        Me.Panel1.TabIndex = 10078
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.Location = New System.Drawing.Point(897, 9)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 105
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdGrabar
        '
        Me.cmdGrabar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrabar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGrabar.Location = New System.Drawing.Point(781, 9)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(100, 28)
        Me.cmdGrabar.TabIndex = 106
        Me.cmdGrabar.Text = "&Grabar"
        Me.cmdGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrabar.UseVisualStyleBackColor = True
        '
        'txtTotal_recibo
        '
        Me.txtTotal_recibo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_recibo.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_recibo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_recibo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_recibo.ForeColor = System.Drawing.Color.White
        Me.txtTotal_recibo.Location = New System.Drawing.Point(890, 478)
        Me.txtTotal_recibo.Name = "txtTotal_recibo"
        Me.txtTotal_recibo.Size = New System.Drawing.Size(105, 26)
        Me.txtTotal_recibo.TabIndex = 10080
        Me.txtTotal_recibo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.BackColor = System.Drawing.Color.White
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(890, 447)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(105, 54)
        Me.Label23.TabIndex = 10081
        Me.Label23.Text = "TOTAL ($)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotal_facturas
        '
        Me.txtTotal_facturas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_facturas.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_facturas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_facturas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_facturas.ForeColor = System.Drawing.Color.White
        Me.txtTotal_facturas.Location = New System.Drawing.Point(3, 478)
        Me.txtTotal_facturas.Name = "txtTotal_facturas"
        Me.txtTotal_facturas.Size = New System.Drawing.Size(105, 26)
        Me.txtTotal_facturas.TabIndex = 10082
        Me.txtTotal_facturas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(3, 447)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 54)
        Me.Label5.TabIndex = 10083
        Me.Label5.Text = "FACTURAS"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotal_otros
        '
        Me.txtTotal_otros.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_otros.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_otros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_otros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_otros.ForeColor = System.Drawing.Color.White
        Me.txtTotal_otros.Location = New System.Drawing.Point(328, 477)
        Me.txtTotal_otros.Name = "txtTotal_otros"
        Me.txtTotal_otros.Size = New System.Drawing.Size(105, 26)
        Me.txtTotal_otros.TabIndex = 10084
        Me.txtTotal_otros.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(328, 446)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 54)
        Me.Label7.TabIndex = 10085
        Me.Label7.Text = "OTROS CONCEPTOS"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNumero_documento
        '
        Me.txtNumero_documento.Location = New System.Drawing.Point(111, 136)
        Me.txtNumero_documento.MaxLength = 15
        Me.txtNumero_documento.Name = "txtNumero_documento"
        Me.txtNumero_documento.Size = New System.Drawing.Size(125, 20)
        Me.txtNumero_documento.TabIndex = 3
        '
        'txtTipo_documento
        '
        Me.txtTipo_documento.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipo_documento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_documento.FormattingEnabled = True
        Me.txtTipo_documento.Location = New System.Drawing.Point(242, 135)
        Me.txtTipo_documento.Name = "txtTipo_documento"
        Me.txtTipo_documento.Size = New System.Drawing.Size(189, 21)
        Me.txtTipo_documento.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(7, 139)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 13)
        Me.Label9.TabIndex = 10094
        Me.Label9.Text = "DOCUMENTO"
        '
        'opClienteEventual
        '
        Me.opClienteEventual.AutoSize = True
        Me.opClienteEventual.Location = New System.Drawing.Point(369, 80)
        Me.opClienteEventual.Name = "opClienteEventual"
        Me.opClienteEventual.Size = New System.Drawing.Size(67, 17)
        Me.opClienteEventual.TabIndex = 10099
        Me.opClienteEventual.Text = "Eventual"
        Me.opClienteEventual.UseVisualStyleBackColor = True
        '
        'opCliente_registrado
        '
        Me.opCliente_registrado.AutoSize = True
        Me.opCliente_registrado.Checked = True
        Me.opCliente_registrado.Location = New System.Drawing.Point(286, 80)
        Me.opCliente_registrado.Name = "opCliente_registrado"
        Me.opCliente_registrado.Size = New System.Drawing.Size(76, 17)
        Me.opCliente_registrado.TabIndex = 10098
        Me.opCliente_registrado.TabStop = True
        Me.opCliente_registrado.Text = "Registrado"
        Me.opCliente_registrado.UseVisualStyleBackColor = True
        '
        'txtNumero_cliente
        '
        Me.txtNumero_cliente.Location = New System.Drawing.Point(111, 82)
        Me.txtNumero_cliente.MaxLength = 10
        Me.txtNumero_cliente.Name = "txtNumero_cliente"
        Me.txtNumero_cliente.Size = New System.Drawing.Size(80, 20)
        Me.txtNumero_cliente.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(7, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 10097
        Me.Label1.Text = "Nº DE CLIENTE"
        '
        'cmdNuevo_cliente
        '
        Me.cmdNuevo_cliente.BackColor = System.Drawing.Color.Transparent
        Me.cmdNuevo_cliente.BackgroundImage = My.Resources.Resources.document_new
        Me.cmdNuevo_cliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNuevo_cliente.FlatAppearance.BorderSize = 0
        Me.cmdNuevo_cliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo_cliente.ImageKey = "CP 09.ico"
        Me.cmdNuevo_cliente.Location = New System.Drawing.Point(220, 82)
        Me.cmdNuevo_cliente.Name = "cmdNuevo_cliente"
        Me.cmdNuevo_cliente.Size = New System.Drawing.Size(20, 18)
        Me.cmdNuevo_cliente.TabIndex = 2
        Me.cmdNuevo_cliente.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdNuevo_cliente, "Permite agregar un cliente nuevo.")
        Me.cmdNuevo_cliente.UseVisualStyleBackColor = False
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
        Me.txtTitulo.Size = New System.Drawing.Size(1000, 37)
        Me.txtTitulo.TabIndex = 10106
        Me.txtTitulo.Text = "RECIBOS X"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDpto
        '
        Me.txtDpto.Location = New System.Drawing.Point(923, 102)
        Me.txtDpto.MaxLength = 5
        Me.txtDpto.Name = "txtDpto"
        Me.txtDpto.Size = New System.Drawing.Size(62, 20)
        Me.txtDpto.TabIndex = 9
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(867, 105)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(37, 13)
        Me.Label22.TabIndex = 10189
        Me.Label22.Text = "DPTO"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(504, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 10184
        Me.Label6.Text = "CALLE"
        '
        'txtCalle
        '
        Me.txtCalle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCalle.Location = New System.Drawing.Point(616, 79)
        Me.txtCalle.MaxLength = 50
        Me.txtCalle.Name = "txtCalle"
        Me.txtCalle.Size = New System.Drawing.Size(369, 20)
        Me.txtCalle.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(504, 134)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 13)
        Me.Label12.TabIndex = 10185
        Me.Label12.Text = "LOCALIDAD"
        '
        'txtLocalidad
        '
        Me.txtLocalidad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocalidad.Location = New System.Drawing.Point(616, 129)
        Me.txtLocalidad.MaxLength = 40
        Me.txtLocalidad.Name = "txtLocalidad"
        Me.txtLocalidad.Size = New System.Drawing.Size(240, 20)
        Me.txtLocalidad.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(867, 132)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 13)
        Me.Label13.TabIndex = 10186
        Me.Label13.Text = "CP"
        '
        'txtCP
        '
        Me.txtCP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCP.Location = New System.Drawing.Point(922, 129)
        Me.txtCP.MaxLength = 5
        Me.txtCP.Name = "txtCP"
        Me.txtCP.Size = New System.Drawing.Size(62, 20)
        Me.txtCP.TabIndex = 11
        '
        'txtNumero_casa
        '
        Me.txtNumero_casa.Location = New System.Drawing.Point(616, 102)
        Me.txtNumero_casa.MaxLength = 6
        Me.txtNumero_casa.Name = "txtNumero_casa"
        Me.txtNumero_casa.Size = New System.Drawing.Size(110, 20)
        Me.txtNumero_casa.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(504, 108)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 13)
        Me.Label15.TabIndex = 10187
        Me.Label15.Text = "Nº CASA"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(739, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 10188
        Me.Label4.Text = "PISO"
        '
        'txtPiso
        '
        Me.txtPiso.Location = New System.Drawing.Point(777, 102)
        Me.txtPiso.MaxLength = 5
        Me.txtPiso.Name = "txtPiso"
        Me.txtPiso.Size = New System.Drawing.Size(81, 20)
        Me.txtPiso.TabIndex = 8
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(504, 163)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(65, 13)
        Me.Label26.TabIndex = 10192
        Me.Label26.Text = "PROVINCIA"
        '
        'txtCodigo_provincia
        '
        Me.txtCodigo_provincia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_provincia.FormattingEnabled = True
        Me.txtCodigo_provincia.Location = New System.Drawing.Point(616, 158)
        Me.txtCodigo_provincia.Name = "txtCodigo_provincia"
        Me.txtCodigo_provincia.Size = New System.Drawing.Size(369, 21)
        Me.txtCodigo_provincia.TabIndex = 12
        '
        'txtImporte_pagos_a_cuenta_imputados
        '
        Me.txtImporte_pagos_a_cuenta_imputados.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_pagos_a_cuenta_imputados.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_pagos_a_cuenta_imputados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_pagos_a_cuenta_imputados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_pagos_a_cuenta_imputados.ForeColor = System.Drawing.Color.DarkRed
        Me.txtImporte_pagos_a_cuenta_imputados.Location = New System.Drawing.Point(544, 477)
        Me.txtImporte_pagos_a_cuenta_imputados.Name = "txtImporte_pagos_a_cuenta_imputados"
        Me.txtImporte_pagos_a_cuenta_imputados.Size = New System.Drawing.Size(105, 26)
        Me.txtImporte_pagos_a_cuenta_imputados.TabIndex = 10196
        Me.txtImporte_pagos_a_cuenta_imputados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Location = New System.Drawing.Point(544, 446)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 54)
        Me.Label11.TabIndex = 10197
        Me.Label11.Text = "ADELANTOS IMPUTADOS"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDescripcion_imputacion
        '
        Me.txtDescripcion_imputacion.Location = New System.Drawing.Point(751, 185)
        Me.txtDescripcion_imputacion.Name = "txtDescripcion_imputacion"
        Me.txtDescripcion_imputacion.Size = New System.Drawing.Size(231, 20)
        Me.txtDescripcion_imputacion.TabIndex = 10236
        Me.txtDescripcion_imputacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigo_imputacion
        '
        Me.txtCodigo_imputacion.Location = New System.Drawing.Point(616, 187)
        Me.txtCodigo_imputacion.MaxLength = 14
        Me.txtCodigo_imputacion.Name = "txtCodigo_imputacion"
        Me.txtCodigo_imputacion.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_imputacion.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(504, 191)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 13)
        Me.Label8.TabIndex = 10234
        Me.Label8.Text = "IMPUTACION"
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.txtDeudaToolStripStatusLabel, Me.ToolStripStatusLabel4, Me.txtPagosacuentaToolStripStatusLabel})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 559)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(1000, 24)
        Me.StatusStrip2.TabIndex = 10237
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.AutoSize = False
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(50, 19)
        Me.ToolStripStatusLabel3.Text = "DEUDA"
        Me.ToolStripStatusLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDeudaToolStripStatusLabel
        '
        Me.txtDeudaToolStripStatusLabel.AutoSize = False
        Me.txtDeudaToolStripStatusLabel.BackColor = System.Drawing.Color.White
        Me.txtDeudaToolStripStatusLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtDeudaToolStripStatusLabel.ForeColor = System.Drawing.Color.Navy
        Me.txtDeudaToolStripStatusLabel.Name = "txtDeudaToolStripStatusLabel"
        Me.txtDeudaToolStripStatusLabel.Size = New System.Drawing.Size(100, 19)
        Me.txtDeudaToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.AutoSize = False
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(110, 19)
        Me.ToolStripStatusLabel4.Text = "PAGOS A CUENTA "
        Me.ToolStripStatusLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPagosacuentaToolStripStatusLabel
        '
        Me.txtPagosacuentaToolStripStatusLabel.AutoSize = False
        Me.txtPagosacuentaToolStripStatusLabel.BackColor = System.Drawing.Color.White
        Me.txtPagosacuentaToolStripStatusLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPagosacuentaToolStripStatusLabel.ForeColor = System.Drawing.Color.Maroon
        Me.txtPagosacuentaToolStripStatusLabel.Name = "txtPagosacuentaToolStripStatusLabel"
        Me.txtPagosacuentaToolStripStatusLabel.Size = New System.Drawing.Size(100, 19)
        Me.txtPagosacuentaToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotal_tiques
        '
        Me.txtTotal_tiques.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_tiques.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_tiques.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_tiques.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_tiques.ForeColor = System.Drawing.Color.White
        Me.txtTotal_tiques.Location = New System.Drawing.Point(111, 477)
        Me.txtTotal_tiques.Name = "txtTotal_tiques"
        Me.txtTotal_tiques.Size = New System.Drawing.Size(105, 26)
        Me.txtTotal_tiques.TabIndex = 10238
        Me.txtTotal_tiques.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(111, 446)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(105, 54)
        Me.Label16.TabIndex = 10239
        Me.Label16.Text = "TIQUES CONS. FINAL"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotal_vales_compra
        '
        Me.txtTotal_vales_compra.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_vales_compra.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_vales_compra.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_vales_compra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_vales_compra.ForeColor = System.Drawing.Color.White
        Me.txtTotal_vales_compra.Location = New System.Drawing.Point(219, 477)
        Me.txtTotal_vales_compra.Name = "txtTotal_vales_compra"
        Me.txtTotal_vales_compra.Size = New System.Drawing.Size(105, 26)
        Me.txtTotal_vales_compra.TabIndex = 10240
        Me.txtTotal_vales_compra.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(219, 446)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(105, 54)
        Me.Label17.TabIndex = 10241
        Me.Label17.Text = "VALES DE COMPRA"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdBuscarCuentaContable
        '
        Me.cmdBuscarCuentaContable.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCuentaContable.BackgroundImage = CType(resources.GetObject("cmdBuscarCuentaContable.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCuentaContable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCuentaContable.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCuentaContable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCuentaContable.ImageKey = "(ninguno)"
        Me.cmdBuscarCuentaContable.Location = New System.Drawing.Point(722, 187)
        Me.cmdBuscarCuentaContable.Name = "cmdBuscarCuentaContable"
        Me.cmdBuscarCuentaContable.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCuentaContable.TabIndex = 10235
        Me.cmdBuscarCuentaContable.TabStop = False
        Me.cmdBuscarCuentaContable.UseVisualStyleBackColor = False
        '
        'cmdBuscarCliente
        '
        Me.cmdBuscarCliente.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCliente.BackgroundImage = CType(resources.GetObject("cmdBuscarCliente.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCliente.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCliente.ImageKey = "(ninguno)"
        Me.cmdBuscarCliente.Location = New System.Drawing.Point(197, 82)
        Me.cmdBuscarCliente.Name = "cmdBuscarCliente"
        Me.cmdBuscarCliente.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCliente.TabIndex = 1
        Me.cmdBuscarCliente.TabStop = False
        Me.cmdBuscarCliente.UseVisualStyleBackColor = False
        '
        'txtImporte_adelanto
        '
        Me.txtImporte_adelanto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_adelanto.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_adelanto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_adelanto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_adelanto.ForeColor = System.Drawing.Color.White
        Me.txtImporte_adelanto.Location = New System.Drawing.Point(435, 477)
        Me.txtImporte_adelanto.Name = "txtImporte_adelanto"
        Me.txtImporte_adelanto.Size = New System.Drawing.Size(105, 26)
        Me.txtImporte_adelanto.TabIndex = 10244
        Me.txtImporte_adelanto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label20.BackColor = System.Drawing.Color.White
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(435, 446)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(105, 54)
        Me.Label20.TabIndex = 10245
        Me.Label20.Text = "TOTAL ADELANTOS"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MonedaToolStripDropDownButton1})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 37)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(1000, 25)
        Me.ToolStrip3.TabIndex = 10246
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'MonedaToolStripDropDownButton1
        '
        Me.MonedaToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MonedaLocalToolStripMenuItem, Me.TipoMonedaExtranjeraToolStripMenuItem})
        Me.MonedaToolStripDropDownButton1.Image = My.Resources.Resources.moneda
        Me.MonedaToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MonedaToolStripDropDownButton1.Name = "MonedaToolStripDropDownButton1"
        Me.MonedaToolStripDropDownButton1.Size = New System.Drawing.Size(80, 22)
        Me.MonedaToolStripDropDownButton1.Text = "&Moneda"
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
        'frmMovimientos_recibos_grabar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 607)
        Me.ControlBox = False
        Me.Controls.Add(Me.ToolStrip3)
        Me.Controls.Add(Me.txtImporte_adelanto)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtTotal_vales_compra)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtTotal_tiques)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.StatusStrip2)
        Me.Controls.Add(Me.txtDescripcion_imputacion)
        Me.Controls.Add(Me.cmdBuscarCuentaContable)
        Me.Controls.Add(Me.txtCodigo_imputacion)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmdNuevo_cliente)
        Me.Controls.Add(Me.txtImporte_pagos_a_cuenta_imputados)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtCodigo_provincia)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtPiso)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtNumero_casa)
        Me.Controls.Add(Me.txtCP)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtLocalidad)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtCalle)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtDpto)
        Me.Controls.Add(Me.opClienteEventual)
        Me.Controls.Add(Me.opCliente_registrado)
        Me.Controls.Add(Me.txtNumero_cliente)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdBuscarCliente)
        Me.Controls.Add(Me.txtTotal_otros)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTotal_facturas)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtTotal_recibo)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtNumero_documento)
        Me.Controls.Add(Me.txtTipo_documento)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMovimientos_recibos_grabar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Recibos X"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageFacturas.ResumeLayout(False)
        Me.TabPageFacturas.PerformLayout()
        CType(Me.dgFACTURAS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPageValesCompra.ResumeLayout(False)
        Me.TabPageValesCompra.PerformLayout()
        CType(Me.dgVALES_COMPRA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.TabPageOtrosConceptos.ResumeLayout(False)
        Me.TabPageOtrosConceptos.PerformLayout()
        CType(Me.dgOTROS_CONCEPTOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OtrosConceptosToolStrip2.ResumeLayout(False)
        Me.OtrosConceptosToolStrip2.PerformLayout()
        Me.TabPageAdelantoCtacte.ResumeLayout(False)
        Me.TabPageAdelantoCtacte.PerformLayout()
        Me.TabPageImputacionAdelantos.ResumeLayout(False)
        Me.TabPageImputacionAdelantos.PerformLayout()
        CType(Me.dgIMPUTACION_PAGOS_A_CUENTA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
