<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_compras_recepcion_grabar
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_compras_recepcion_grabar))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AgregarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarImporteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdNuevo_proveedor = New System.Windows.Forms.Button()
        Me.StockStatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CantidadEscaner1ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CantidadEscaner2ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtNumero_proveedor = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PanelCargaAutomatico = New System.Windows.Forms.Panel()
        Me.cmdGrabar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcRenglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_concepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_um = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.BuscarItemVentaToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AgregarItemVentaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AgregarInexistenteToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImputarOrdenesCompraToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtNumero1 = New System.Windows.Forms.TextBox()
        Me.txtNumero2 = New System.Windows.Forms.TextBox()
        Me.txtFecha = New System.Windows.Forms.MaskedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTipo_comprobante = New System.Windows.Forms.ComboBox()
        Me.txtLetra = New System.Windows.Forms.TextBox()
        Me.txtFecha_recepcion = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpFecha_recepcion = New System.Windows.Forms.DateTimePicker()
        Me.PanelEscaner = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtEscaner = New System.Windows.Forms.TextBox()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.Label()
        Me.cmdBuscarProveedor = New System.Windows.Forms.Button()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StockStatusStrip1.SuspendLayout()
        Me.PanelCargaAutomatico.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelEscaner.SuspendLayout()
        Me.SuspendLayout()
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
        'cmdNuevo_proveedor
        '
        Me.cmdNuevo_proveedor.BackColor = System.Drawing.Color.Transparent
        Me.cmdNuevo_proveedor.BackgroundImage = My.Resources.Resources.document_new
        Me.cmdNuevo_proveedor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNuevo_proveedor.FlatAppearance.BorderSize = 0
        Me.cmdNuevo_proveedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo_proveedor.ImageKey = "CP 09.ico"
        Me.cmdNuevo_proveedor.Location = New System.Drawing.Point(248, 130)
        Me.cmdNuevo_proveedor.Name = "cmdNuevo_proveedor"
        Me.cmdNuevo_proveedor.Size = New System.Drawing.Size(20, 18)
        Me.cmdNuevo_proveedor.TabIndex = 5
        Me.cmdNuevo_proveedor.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdNuevo_proveedor, "Permite agregar un proveedor nuevo.")
        Me.cmdNuevo_proveedor.UseVisualStyleBackColor = False
        '
        'StockStatusStrip1
        '
        Me.StockStatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel2, Me.CantidadEscaner1ToolStripStatusLabel, Me.CantidadEscaner2ToolStripStatusLabel})
        Me.StockStatusStrip1.Location = New System.Drawing.Point(0, 548)
        Me.StockStatusStrip1.Name = "StockStatusStrip1"
        Me.StockStatusStrip1.Size = New System.Drawing.Size(990, 24)
        Me.StockStatusStrip1.TabIndex = 10070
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
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(95, 19)
        Me.ToolStripStatusLabel2.Text = "F12 -> Terminar"
        '
        'CantidadEscaner1ToolStripStatusLabel
        '
        Me.CantidadEscaner1ToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.CantidadEscaner1ToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.CantidadEscaner1ToolStripStatusLabel.Name = "CantidadEscaner1ToolStripStatusLabel"
        Me.CantidadEscaner1ToolStripStatusLabel.Size = New System.Drawing.Size(76, 19)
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
        'txtNumero_proveedor
        '
        Me.txtNumero_proveedor.Location = New System.Drawing.Point(136, 130)
        Me.txtNumero_proveedor.MaxLength = 10
        Me.txtNumero_proveedor.Name = "txtNumero_proveedor"
        Me.txtNumero_proveedor.Size = New System.Drawing.Size(80, 20)
        Me.txtNumero_proveedor.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(6, 133)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 13)
        Me.Label14.TabIndex = 10102
        Me.Label14.Text = "Nº DE PROVEEDOR"
        '
        'PanelCargaAutomatico
        '
        Me.PanelCargaAutomatico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCargaAutomatico.BackColor = System.Drawing.SystemColors.Control
        Me.PanelCargaAutomatico.Controls.Add(Me.cmdGrabar)
        Me.PanelCargaAutomatico.Controls.Add(Me.cmdCancelar)
        Me.PanelCargaAutomatico.Location = New System.Drawing.Point(745, 497)
        Me.PanelCargaAutomatico.Name = "PanelCargaAutomatico"
        Me.PanelCargaAutomatico.Size = New System.Drawing.Size(245, 51)
        Me.PanelCargaAutomatico.TabIndex = 10122
        '
        'cmdGrabar
        '
        Me.cmdGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrabar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGrabar.Location = New System.Drawing.Point(21, 12)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(101, 28)
        Me.cmdGrabar.TabIndex = 103
        Me.cmdGrabar.Text = "&Grabar"
        Me.cmdGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrabar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.Location = New System.Drawing.Point(128, 12)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(103, 28)
        Me.cmdCancelar.TabIndex = 10126
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcRenglon, Me.dgcTipo_concepto, Me.Column2, Me.dgcCodigo, Me.dgcDescripcion, Me.dgcDescripcion_tipo_um, Me.dgcCantidad, Me.Column1})
        Me.dg.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dg.Location = New System.Drawing.Point(3, 169)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.RowHeadersWidth = 22
        Me.dg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg.Size = New System.Drawing.Size(982, 322)
        Me.dg.TabIndex = 21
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
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "DESCRIPCION_TIPO_CONCEPTO"
        Me.Column2.HeaderText = "TIPO"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 40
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
        Me.dgcDescripcion.Width = 350
        '
        'dgcDescripcion_tipo_um
        '
        Me.dgcDescripcion_tipo_um.DataPropertyName = "UNIDAD_MEDIDA_COMPRA"
        Me.dgcDescripcion_tipo_um.HeaderText = "UNIDAD MEDIDA DE COMPRA"
        Me.dgcDescripcion_tipo_um.Name = "dgcDescripcion_tipo_um"
        Me.dgcDescripcion_tipo_um.ReadOnly = True
        Me.dgcDescripcion_tipo_um.Width = 200
        '
        'dgcCantidad
        '
        Me.dgcCantidad.DataPropertyName = "CANTIDAD_ACEPTADO"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "#,###,##0.00####"
        Me.dgcCantidad.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgcCantidad.HeaderText = "CANTIDAD ACEPTADA"
        Me.dgcCantidad.Name = "dgcCantidad"
        Me.dgcCantidad.ReadOnly = True
        Me.dgcCantidad.Width = 150
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "CANTIDAD_RECHAZADO"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "#,###,##0.00####"
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column1.HeaderText = "CANTIDAD RECHAZADA"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 160
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuscarItemVentaToolStripButton1, Me.ToolStripSeparator1, Me.AgregarItemVentaToolStripButton, Me.ToolStripSeparator3, Me.AgregarInexistenteToolStripButton1, Me.ToolStripSeparator4, Me.ModificarToolStripButton, Me.ToolStripSeparator2, Me.QuitarToolStripButton, Me.ToolStripSeparator5, Me.ImputarOrdenesCompraToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 37)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(990, 34)
        Me.ToolStrip1.TabIndex = 9999
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'BuscarItemVentaToolStripButton1
        '
        Me.BuscarItemVentaToolStripButton1.Image = My.Resources.Resources.CP_09
        Me.BuscarItemVentaToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BuscarItemVentaToolStripButton1.Name = "BuscarItemVentaToolStripButton1"
        Me.BuscarItemVentaToolStripButton1.Size = New System.Drawing.Size(89, 31)
        Me.BuscarItemVentaToolStripButton1.Text = "&Buscar item"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 34)
        '
        'AgregarItemVentaToolStripButton
        '
        Me.AgregarItemVentaToolStripButton.Image = My.Resources.Resources.document_new
        Me.AgregarItemVentaToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AgregarItemVentaToolStripButton.Name = "AgregarItemVentaToolStripButton"
        Me.AgregarItemVentaToolStripButton.Size = New System.Drawing.Size(69, 31)
        Me.AgregarItemVentaToolStripButton.Text = "&Agregar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 34)
        '
        'AgregarInexistenteToolStripButton1
        '
        Me.AgregarInexistenteToolStripButton1.Image = My.Resources.Resources.document_new
        Me.AgregarInexistenteToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AgregarInexistenteToolStripButton1.Name = "AgregarInexistenteToolStripButton1"
        Me.AgregarInexistenteToolStripButton1.Size = New System.Drawing.Size(128, 31)
        Me.AgregarInexistenteToolStripButton1.Text = "&Agregar inexistente"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 34)
        '
        'ModificarToolStripButton
        '
        Me.ModificarToolStripButton.Image = My.Resources.Resources.pencil
        Me.ModificarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarToolStripButton.Name = "ModificarToolStripButton"
        Me.ModificarToolStripButton.Size = New System.Drawing.Size(78, 31)
        Me.ModificarToolStripButton.Text = "&Modificar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 34)
        '
        'QuitarToolStripButton
        '
        Me.QuitarToolStripButton.Image = My.Resources.Resources.delete
        Me.QuitarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuitarToolStripButton.Name = "QuitarToolStripButton"
        Me.QuitarToolStripButton.Size = New System.Drawing.Size(60, 31)
        Me.QuitarToolStripButton.Text = "&Quitar"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 34)
        '
        'ImputarOrdenesCompraToolStripButton1
        '
        Me.ImputarOrdenesCompraToolStripButton1.Image = My.Resources.Resources.paperclip
        Me.ImputarOrdenesCompraToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImputarOrdenesCompraToolStripButton1.Name = "ImputarOrdenesCompraToolStripButton1"
        Me.ImputarOrdenesCompraToolStripButton1.Size = New System.Drawing.Size(158, 31)
        Me.ImputarOrdenesCompraToolStripButton1.Text = "Imputar órdenes compra"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Location = New System.Drawing.Point(0, 119)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(990, 1)
        Me.Panel2.TabIndex = 10194
        '
        'dtpFecha
        '
        Me.dtpFecha.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha.Location = New System.Drawing.Point(218, 86)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha.TabIndex = 10202
        Me.dtpFecha.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(250, 92)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(123, 13)
        Me.Label20.TabIndex = 10200
        Me.Label20.Text = "Nº DE COMPROBANTE"
        '
        'txtNumero1
        '
        Me.txtNumero1.Location = New System.Drawing.Point(407, 87)
        Me.txtNumero1.MaxLength = 5
        Me.txtNumero1.Name = "txtNumero1"
        Me.txtNumero1.Size = New System.Drawing.Size(58, 20)
        Me.txtNumero1.TabIndex = 2
        '
        'txtNumero2
        '
        Me.txtNumero2.Location = New System.Drawing.Point(471, 87)
        Me.txtNumero2.MaxLength = 8
        Me.txtNumero2.Name = "txtNumero2"
        Me.txtNumero2.Size = New System.Drawing.Size(87, 20)
        Me.txtNumero2.TabIndex = 3
        '
        'txtFecha
        '
        Me.txtFecha.Location = New System.Drawing.Point(147, 86)
        Me.txtFecha.Mask = "00/00/0000"
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(90, 20)
        Me.txtFecha.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(6, 92)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 13)
        Me.Label8.TabIndex = 10201
        Me.Label8.Text = "FECHA COMPROBANTE"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(649, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 10204
        Me.Label4.Text = "COMPROBANTE"
        '
        'txtTipo_comprobante
        '
        Me.txtTipo_comprobante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_comprobante.FormattingEnabled = True
        Me.txtTipo_comprobante.Location = New System.Drawing.Point(745, 89)
        Me.txtTipo_comprobante.Name = "txtTipo_comprobante"
        Me.txtTipo_comprobante.Size = New System.Drawing.Size(240, 21)
        Me.txtTipo_comprobante.TabIndex = 4
        '
        'txtLetra
        '
        Me.txtLetra.Location = New System.Drawing.Point(379, 87)
        Me.txtLetra.MaxLength = 1
        Me.txtLetra.Name = "txtLetra"
        Me.txtLetra.Size = New System.Drawing.Size(22, 20)
        Me.txtLetra.TabIndex = 1
        '
        'txtFecha_recepcion
        '
        Me.txtFecha_recepcion.Location = New System.Drawing.Point(894, 130)
        Me.txtFecha_recepcion.Mask = "00/00/0000"
        Me.txtFecha_recepcion.Name = "txtFecha_recepcion"
        Me.txtFecha_recepcion.Size = New System.Drawing.Size(90, 20)
        Me.txtFecha_recepcion.TabIndex = 19
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(777, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 13)
        Me.Label5.TabIndex = 10207
        Me.Label5.Text = "FECHA RECEPCION"
        '
        'dtpFecha_recepcion
        '
        Me.dtpFecha_recepcion.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha_recepcion.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha_recepcion.Location = New System.Drawing.Point(966, 130)
        Me.dtpFecha_recepcion.Name = "dtpFecha_recepcion"
        Me.dtpFecha_recepcion.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha_recepcion.TabIndex = 10208
        Me.dtpFecha_recepcion.TabStop = False
        '
        'PanelEscaner
        '
        Me.PanelEscaner.Controls.Add(Me.Panel4)
        Me.PanelEscaner.Controls.Add(Me.txtEscaner)
        Me.PanelEscaner.Location = New System.Drawing.Point(3, 500)
        Me.PanelEscaner.Name = "PanelEscaner"
        Me.PanelEscaner.Size = New System.Drawing.Size(736, 45)
        Me.PanelEscaner.TabIndex = 5
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = My.Resources.Resources.scanner_barcode
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Location = New System.Drawing.Point(689, 2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(44, 40)
        Me.Panel4.TabIndex = 1
        '
        'txtEscaner
        '
        Me.txtEscaner.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEscaner.Location = New System.Drawing.Point(3, 5)
        Me.txtEscaner.Name = "txtEscaner"
        Me.txtEscaner.Size = New System.Drawing.Size(680, 29)
        Me.txtEscaner.TabIndex = 0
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
        Me.txtTitulo.Size = New System.Drawing.Size(990, 37)
        Me.txtTitulo.TabIndex = 90158
        Me.txtTitulo.Text = "RECEPCION DE COMPRA"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(274, 129)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(465, 23)
        Me.txtNombre.TabIndex = 90159
        '
        'cmdBuscarProveedor
        '
        Me.cmdBuscarProveedor.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarProveedor.BackgroundImage = CType(resources.GetObject("cmdBuscarProveedor.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarProveedor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarProveedor.FlatAppearance.BorderSize = 0
        Me.cmdBuscarProveedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarProveedor.ImageKey = "(ninguno)"
        Me.cmdBuscarProveedor.Location = New System.Drawing.Point(222, 130)
        Me.cmdBuscarProveedor.Name = "cmdBuscarProveedor"
        Me.cmdBuscarProveedor.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarProveedor.TabIndex = 4
        Me.cmdBuscarProveedor.TabStop = False
        Me.cmdBuscarProveedor.UseVisualStyleBackColor = False
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(82, 19)
        Me.ToolStripStatusLabel3.Text = "INS - Agregar"
        '
        'frmMovimientos_compras_recepcion_grabar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(990, 572)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.PanelEscaner)
        Me.Controls.Add(Me.dtpFecha_recepcion)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtLetra)
        Me.Controls.Add(Me.txtTipo_comprobante)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdNuevo_proveedor)
        Me.Controls.Add(Me.dtpFecha)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtNumero1)
        Me.Controls.Add(Me.txtNumero2)
        Me.Controls.Add(Me.txtFecha)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtNumero_proveedor)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmdBuscarProveedor)
        Me.Controls.Add(Me.StockStatusStrip1)
        Me.Controls.Add(Me.PanelCargaAutomatico)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.txtFecha_recepcion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_compras_recepcion_grabar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Recepción de compra"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StockStatusStrip1.ResumeLayout(False)
        Me.StockStatusStrip1.PerformLayout()
        Me.PanelCargaAutomatico.ResumeLayout(False)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelEscaner.ResumeLayout(False)
        Me.PanelEscaner.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents StockStatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents txtNumero_proveedor As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents cmdBuscarProveedor As Button
    Friend WithEvents PanelCargaAutomatico As Panel
    Friend WithEvents cmdGrabar As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents AgregarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ModificarImporteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BorrarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents dg As DataGridView
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents AgregarItemVentaToolStripButton As ToolStripButton
    Friend WithEvents ModificarToolStripButton As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents QuitarToolStripButton As ToolStripButton
    Friend WithEvents Panel2 As Panel
    Friend WithEvents dtpFecha As DateTimePicker
    Friend WithEvents Label20 As Label
    Friend WithEvents txtNumero1 As TextBox
    Friend WithEvents txtNumero2 As TextBox
    Friend WithEvents txtFecha As MaskedTextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents cmdNuevo_proveedor As Button
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents Label4 As Label
    Friend WithEvents txtTipo_comprobante As ComboBox
    Friend WithEvents txtLetra As TextBox
    Friend WithEvents txtFecha_recepcion As MaskedTextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents dtpFecha_recepcion As DateTimePicker
    Friend WithEvents PanelEscaner As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents txtEscaner As TextBox
    Friend WithEvents CantidadEscaner1ToolStripStatusLabel As ToolStripStatusLabel
    Friend WithEvents CantidadEscaner2ToolStripStatusLabel As ToolStripStatusLabel
    Friend WithEvents txtTitulo As Label
    Friend WithEvents BuscarItemVentaToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents txtNombre As Label
    Friend WithEvents AgregarInexistenteToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ImputarOrdenesCompraToolStripButton1 As ToolStripButton
    Friend WithEvents dgcRenglon As DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_concepto As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo As DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_um As DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
End Class
