<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_stock_transacciones_grabar
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_stock_transacciones_grabar))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFecha = New System.Windows.Forms.MaskedTextBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.IngresoToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EgresoToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AgregarIngresoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgregarEgresoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarImporteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdGrabar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.opEventual = New System.Windows.Forms.RadioButton()
        Me.opClienteRegistrado = New System.Windows.Forms.RadioButton()
        Me.txtNumero_cliente_proveedor = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtNumero_documento = New System.Windows.Forms.TextBox()
        Me.txtTipo_documento = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtNombre_comprobante = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNumero1 = New System.Windows.Forms.TextBox()
        Me.txtNumero2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.opProveedorRegistrado = New System.Windows.Forms.RadioButton()
        Me.StockStatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdBuscarClienteProveero = New System.Windows.Forms.Button()
        Me.dgcRenglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_um = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCantidad_ingreso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcEgreso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.StockStatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(13, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 10090
        Me.Label3.Text = "FECHA"
        '
        'txtFecha
        '
        Me.txtFecha.Location = New System.Drawing.Point(152, 14)
        Me.txtFecha.Mask = "00/00/0000"
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(84, 20)
        Me.txtFecha.TabIndex = 0
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(151, 140)
        Me.txtNombre.MaxLength = 40
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(422, 20)
        Me.txtNombre.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(13, 143)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 10101
        Me.Label5.Text = "NOMBRE"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.IngresoToolStripButton2, Me.ToolStripSeparator1, Me.EgresoToolStripButton1, Me.ToolStripSeparator4, Me.ModificarToolStripButton, Me.ToolStripSeparator2, Me.QuitarToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 30)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(983, 30)
        Me.ToolStrip1.TabIndex = 7
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 30)
        '
        'IngresoToolStripButton2
        '
        Me.IngresoToolStripButton2.Image = My.Resources.Resources.document_new
        Me.IngresoToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.IngresoToolStripButton2.Name = "IngresoToolStripButton2"
        Me.IngresoToolStripButton2.Size = New System.Drawing.Size(66, 27)
        Me.IngresoToolStripButton2.Text = "&Ingreso"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 30)
        '
        'EgresoToolStripButton1
        '
        Me.EgresoToolStripButton1.Image = My.Resources.Resources.document_new
        Me.EgresoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EgresoToolStripButton1.Name = "EgresoToolStripButton1"
        Me.EgresoToolStripButton1.Size = New System.Drawing.Size(62, 27)
        Me.EgresoToolStripButton1.Text = "&Egreso"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 30)
        '
        'ModificarToolStripButton
        '
        Me.ModificarToolStripButton.Image = My.Resources.Resources.pencil
        Me.ModificarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarToolStripButton.Name = "ModificarToolStripButton"
        Me.ModificarToolStripButton.Size = New System.Drawing.Size(78, 27)
        Me.ModificarToolStripButton.Text = "&Modificar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 30)
        '
        'QuitarToolStripButton
        '
        Me.QuitarToolStripButton.Image = My.Resources.Resources.delete
        Me.QuitarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuitarToolStripButton.Name = "QuitarToolStripButton"
        Me.QuitarToolStripButton.Size = New System.Drawing.Size(60, 27)
        Me.QuitarToolStripButton.Text = "&Quitar"
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcRenglon, Me.dgcCodigo, Me.dgcDescripcion, Me.dgcDescripcion_tipo_um, Me.Column2, Me.dgcCantidad_ingreso, Me.dgcEgreso, Me.Column5, Me.Column1, Me.Column3, Me.Column4})
        Me.dg.Location = New System.Drawing.Point(3, 233)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.RowTemplate.Height = 30
        Me.dg.Size = New System.Drawing.Size(980, 253)
        Me.dg.TabIndex = 8
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarIngresoToolStripMenuItem, Me.AgregarEgresoToolStripMenuItem1, Me.ModificarImporteToolStripMenuItem, Me.QuitarToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(171, 92)
        '
        'AgregarIngresoToolStripMenuItem
        '
        Me.AgregarIngresoToolStripMenuItem.Image = My.Resources.Resources.document_new
        Me.AgregarIngresoToolStripMenuItem.Name = "AgregarIngresoToolStripMenuItem"
        Me.AgregarIngresoToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.AgregarIngresoToolStripMenuItem.Text = "&Agregar Ingreso"
        '
        'AgregarEgresoToolStripMenuItem1
        '
        Me.AgregarEgresoToolStripMenuItem1.Image = My.Resources.Resources.document_new
        Me.AgregarEgresoToolStripMenuItem1.Name = "AgregarEgresoToolStripMenuItem1"
        Me.AgregarEgresoToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.AgregarEgresoToolStripMenuItem1.Text = "&Agregar Egreso"
        '
        'ModificarImporteToolStripMenuItem
        '
        Me.ModificarImporteToolStripMenuItem.Image = My.Resources.Resources.document_edit
        Me.ModificarImporteToolStripMenuItem.Name = "ModificarImporteToolStripMenuItem"
        Me.ModificarImporteToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ModificarImporteToolStripMenuItem.Text = "&Modificar importe"
        '
        'QuitarToolStripMenuItem
        '
        Me.QuitarToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.QuitarToolStripMenuItem.Name = "QuitarToolStripMenuItem"
        Me.QuitarToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.QuitarToolStripMenuItem.Text = "&Quitar"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.cmdGrabar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Location = New System.Drawing.Point(0, 492)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(983, 44)
        Me.Panel2.TabIndex = 10103
        '
        'cmdGrabar
        '
        Me.cmdGrabar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrabar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGrabar.Location = New System.Drawing.Point(772, 7)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(100, 28)
        Me.cmdGrabar.TabIndex = 0
        Me.cmdGrabar.Text = "&Grabar"
        Me.cmdGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrabar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.Location = New System.Drawing.Point(878, 7)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'dtpFecha
        '
        Me.dtpFecha.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha.Location = New System.Drawing.Point(217, 14)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha.TabIndex = 10104
        Me.dtpFecha.TabStop = False
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(983, 30)
        Me.txtTitulo.TabIndex = 10105
        Me.txtTitulo.Text = "ASIENTO DE STOCK"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opEventual
        '
        Me.opEventual.AutoSize = True
        Me.opEventual.Location = New System.Drawing.Point(506, 115)
        Me.opEventual.Name = "opEventual"
        Me.opEventual.Size = New System.Drawing.Size(67, 17)
        Me.opEventual.TabIndex = 10107
        Me.opEventual.Text = "Eventual"
        Me.opEventual.UseVisualStyleBackColor = True
        '
        'opClienteRegistrado
        '
        Me.opClienteRegistrado.AutoSize = True
        Me.opClienteRegistrado.Checked = True
        Me.opClienteRegistrado.Location = New System.Drawing.Point(265, 115)
        Me.opClienteRegistrado.Name = "opClienteRegistrado"
        Me.opClienteRegistrado.Size = New System.Drawing.Size(106, 17)
        Me.opClienteRegistrado.TabIndex = 10106
        Me.opClienteRegistrado.TabStop = True
        Me.opClienteRegistrado.Text = "Cliente registrado"
        Me.opClienteRegistrado.UseVisualStyleBackColor = True
        '
        'txtNumero_cliente_proveedor
        '
        Me.txtNumero_cliente_proveedor.Location = New System.Drawing.Point(151, 114)
        Me.txtNumero_cliente_proveedor.MaxLength = 10
        Me.txtNumero_cliente_proveedor.Name = "txtNumero_cliente_proveedor"
        Me.txtNumero_cliente_proveedor.Size = New System.Drawing.Size(80, 20)
        Me.txtNumero_cliente_proveedor.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(13, 117)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(116, 13)
        Me.Label14.TabIndex = 10110
        Me.Label14.Text = "Nº CTE/PROVEEDOR"
        '
        'txtNumero_documento
        '
        Me.txtNumero_documento.Location = New System.Drawing.Point(151, 167)
        Me.txtNumero_documento.MaxLength = 15
        Me.txtNumero_documento.Name = "txtNumero_documento"
        Me.txtNumero_documento.Size = New System.Drawing.Size(116, 20)
        Me.txtNumero_documento.TabIndex = 3
        '
        'txtTipo_documento
        '
        Me.txtTipo_documento.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipo_documento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_documento.FormattingEnabled = True
        Me.txtTipo_documento.Location = New System.Drawing.Point(275, 167)
        Me.txtTipo_documento.Name = "txtTipo_documento"
        Me.txtTipo_documento.Size = New System.Drawing.Size(298, 21)
        Me.txtTipo_documento.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(13, 167)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 13)
        Me.Label7.TabIndex = 10113
        Me.Label7.Text = "Nº DE DOCUMENTO"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.txtNombre_comprobante)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.txtNumero1)
        Me.Panel3.Controls.Add(Me.txtNumero2)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.dtpFecha)
        Me.Panel3.Controls.Add(Me.txtFecha)
        Me.Panel3.Location = New System.Drawing.Point(-3, 63)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(990, 45)
        Me.Panel3.TabIndex = 0
        '
        'txtNombre_comprobante
        '
        Me.txtNombre_comprobante.FormattingEnabled = True
        Me.txtNombre_comprobante.Location = New System.Drawing.Point(707, 13)
        Me.txtNombre_comprobante.MaxLength = 10
        Me.txtNombre_comprobante.Name = "txtNombre_comprobante"
        Me.txtNombre_comprobante.Size = New System.Drawing.Size(115, 21)
        Me.txtNombre_comprobante.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(540, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(161, 13)
        Me.Label4.TabIndex = 10141
        Me.Label4.Text = "TIPO Y Nº DE COMPROBANTE"
        '
        'txtNumero1
        '
        Me.txtNumero1.Location = New System.Drawing.Point(828, 14)
        Me.txtNumero1.MaxLength = 5
        Me.txtNumero1.Name = "txtNumero1"
        Me.txtNumero1.Size = New System.Drawing.Size(58, 20)
        Me.txtNumero1.TabIndex = 3
        '
        'txtNumero2
        '
        Me.txtNumero2.Location = New System.Drawing.Point(892, 14)
        Me.txtNumero2.MaxLength = 8
        Me.txtNumero2.Name = "txtNumero2"
        Me.txtNumero2.Size = New System.Drawing.Size(87, 20)
        Me.txtNumero2.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(13, 200)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 10115
        Me.Label2.Text = "DESCRIPCION"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(151, 197)
        Me.txtDescripcion.MaxLength = 50
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(422, 20)
        Me.txtDescripcion.TabIndex = 6
        '
        'opProveedorRegistrado
        '
        Me.opProveedorRegistrado.AutoSize = True
        Me.opProveedorRegistrado.Location = New System.Drawing.Point(377, 115)
        Me.opProveedorRegistrado.Name = "opProveedorRegistrado"
        Me.opProveedorRegistrado.Size = New System.Drawing.Size(123, 17)
        Me.opProveedorRegistrado.TabIndex = 10117
        Me.opProveedorRegistrado.Text = "Proveedor registrado"
        Me.opProveedorRegistrado.UseVisualStyleBackColor = True
        '
        'StockStatusStrip1
        '
        Me.StockStatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StockStatusStrip1.Location = New System.Drawing.Point(0, 538)
        Me.StockStatusStrip1.Name = "StockStatusStrip1"
        Me.StockStatusStrip1.Size = New System.Drawing.Size(983, 24)
        Me.StockStatusStrip1.TabIndex = 10118
        Me.StockStatusStrip1.Text = "StatusStrip1"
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
        'cmdBuscarClienteProveero
        '
        Me.cmdBuscarClienteProveero.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarClienteProveero.BackgroundImage = CType(resources.GetObject("cmdBuscarClienteProveero.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarClienteProveero.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarClienteProveero.FlatAppearance.BorderSize = 0
        Me.cmdBuscarClienteProveero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarClienteProveero.ImageKey = "(ninguno)"
        Me.cmdBuscarClienteProveero.Location = New System.Drawing.Point(239, 114)
        Me.cmdBuscarClienteProveero.Name = "cmdBuscarClienteProveero"
        Me.cmdBuscarClienteProveero.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarClienteProveero.TabIndex = 10109
        Me.cmdBuscarClienteProveero.TabStop = False
        Me.cmdBuscarClienteProveero.UseVisualStyleBackColor = False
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
        Me.dgcDescripcion.Width = 200
        '
        'dgcDescripcion_tipo_um
        '
        Me.dgcDescripcion_tipo_um.DataPropertyName = "UNIDAD_MEDIDA"
        Me.dgcDescripcion_tipo_um.HeaderText = "UNIDAD MEDIDA"
        Me.dgcDescripcion_tipo_um.Name = "dgcDescripcion_tipo_um"
        Me.dgcDescripcion_tipo_um.ReadOnly = True
        Me.dgcDescripcion_tipo_um.Width = 120
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "NUMERO_ALMACEN"
        Me.Column2.HeaderText = "Nº ALMACEN"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 80
        '
        'dgcCantidad_ingreso
        '
        Me.dgcCantidad_ingreso.DataPropertyName = "CANTIDAD_INGRESO"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "#,###,##0.00####;#,###,##0.00####; "
        Me.dgcCantidad_ingreso.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgcCantidad_ingreso.HeaderText = "INGRESO"
        Me.dgcCantidad_ingreso.Name = "dgcCantidad_ingreso"
        Me.dgcCantidad_ingreso.ReadOnly = True
        Me.dgcCantidad_ingreso.Width = 110
        '
        'dgcEgreso
        '
        Me.dgcEgreso.DataPropertyName = "CANTIDAD_EGRESO"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "#,###,##0.00####;#,###,##0.00####; "
        Me.dgcEgreso.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgcEgreso.HeaderText = "EGRESO"
        Me.dgcEgreso.Name = "dgcEgreso"
        Me.dgcEgreso.ReadOnly = True
        Me.dgcEgreso.Width = 110
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "TIPO_STOCK_ITEM"
        Me.Column5.HeaderText = "TIPO ITEM"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 140
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "NUMERO_LOTE"
        Me.Column1.HeaderText = "Nº DE LOTE"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "NOMBRE_PROVEEDOR"
        Me.Column3.HeaderText = "Nº PROVEEDOR"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 200
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "OBSERVACIONES"
        Me.Column4.HeaderText = "OBSERVACIONES"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 400
        '
        'frmMovimientos_stock_transacciones_grabar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(983, 562)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StockStatusStrip1)
        Me.Controls.Add(Me.opProveedorRegistrado)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.txtNumero_documento)
        Me.Controls.Add(Me.txtTipo_documento)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtNumero_cliente_proveedor)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmdBuscarClienteProveero)
        Me.Controls.Add(Me.opEventual)
        Me.Controls.Add(Me.opClienteRegistrado)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.dg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_stock_transacciones_grabar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Asiento de Stock"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.StockStatusStrip1.ResumeLayout(False)
        Me.StockStatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFecha As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdGrabar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AgregarIngresoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgregarEgresoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificarImporteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuitarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents opEventual As System.Windows.Forms.RadioButton
    Friend WithEvents opClienteRegistrado As System.Windows.Forms.RadioButton
    Friend WithEvents txtNumero_cliente_proveedor As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarClienteProveero As System.Windows.Forms.Button
    Friend WithEvents txtNumero_documento As System.Windows.Forms.TextBox
    Friend WithEvents txtTipo_documento As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtNumero1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents opProveedorRegistrado As System.Windows.Forms.RadioButton
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ModificarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents QuitarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StockStatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtNombre_comprobante As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents IngresoToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents EgresoToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dgcRenglon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_um As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad_ingreso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcEgreso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
