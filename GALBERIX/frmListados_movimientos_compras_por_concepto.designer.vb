Partial Class frmListados_movimientos_compras_por_concepto
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListados_movimientos_compras_por_concepto))
        Me.Label3 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.PantallaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ImpresoraToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExcelToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.ItemsDeVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ComprobantesDeCompraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.SeleccionarTodoToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.DeseleccionarTodoToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.dtpDesde = New System.Windows.Forms.DateTimePicker
        Me.dtpHasta = New System.Windows.Forms.DateTimePicker
        Me.txtFecha_hasta = New System.Windows.Forms.MaskedTextBox
        Me.txtFecha_desde = New System.Windows.Forms.MaskedTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.SaveDlg = New System.Windows.Forms.SaveFileDialog
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.TituloFiltroToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ProcesandoToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.cmdSalir = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPageItemsVenta = New System.Windows.Forms.TabPage
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPageItemsVentaNoagrupado = New System.Windows.Forms.TabPage
        Me.TabPageItemsVentaPorFamilia = New System.Windows.Forms.TabPage
        Me.lvItemsFamilia = New System.Windows.Forms.ListView
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.TabPageItemsVentaPorProveedor = New System.Windows.Forms.TabPage
        Me.lvItemsPorProveedores = New System.Windows.Forms.ListView
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.lvcNumero_proveedor = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.lvcNombre = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.TabPageItemsVentaPorMes = New System.Windows.Forms.TabPage
        Me.lvItemsPorMes = New System.Windows.Forms.ListView
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.TabPageItemsVentaPorAlmacen = New System.Windows.Forms.TabPage
        Me.lvItemsPorAlmacen = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.TabPageConceptosGasto = New System.Windows.Forms.TabPage
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageItemsVenta.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPageItemsVentaPorFamilia.SuspendLayout()
        Me.TabPageItemsVentaPorProveedor.SuspendLayout()
        Me.TabPageItemsVentaPorMes.SuspendLayout()
        Me.TabPageItemsVentaPorAlmacen.SuspendLayout()
        Me.TabPageConceptosGasto.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(984, 33)
        Me.Label3.TabIndex = 10120
        Me.Label3.Text = "LISTADO DE COMPROBANTES DE COMPRA POR CONCEPTO"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PantallaToolStripButton, Me.ToolStripSeparator10, Me.ImpresoraToolStripButton, Me.ToolStripSeparator1, Me.ExcelToolStripButton, Me.ToolStripSeparator5, Me.ToolStripDropDownButton1, Me.ToolStripSeparator4, Me.SeleccionarTodoToolStripButton, Me.DeseleccionarTodoToolStripButton, Me.ToolStripSeparator3, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1031, 25)
        Me.ToolStrip1.TabIndex = 10121
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'PantallaToolStripButton
        '
        Me.PantallaToolStripButton.Image = CType(resources.GetObject("PantallaToolStripButton.Image"), System.Drawing.Image)
        Me.PantallaToolStripButton.ImageTransparentColor = System.Drawing.Color.Linen
        Me.PantallaToolStripButton.Name = "PantallaToolStripButton"
        Me.PantallaToolStripButton.Size = New System.Drawing.Size(69, 22)
        Me.PantallaToolStripButton.Text = "&Pantalla"
        Me.PantallaToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ImpresoraToolStripButton
        '
        Me.ImpresoraToolStripButton.Image = CType(resources.GetObject("ImpresoraToolStripButton.Image"), System.Drawing.Image)
        Me.ImpresoraToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImpresoraToolStripButton.Name = "ImpresoraToolStripButton"
        Me.ImpresoraToolStripButton.Size = New System.Drawing.Size(80, 22)
        Me.ImpresoraToolStripButton.Text = "&Impresora"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ExcelToolStripButton
        '
        Me.ExcelToolStripButton.Image = CType(resources.GetObject("ExcelToolStripButton.Image"), System.Drawing.Image)
        Me.ExcelToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExcelToolStripButton.Name = "ExcelToolStripButton"
        Me.ExcelToolStripButton.Size = New System.Drawing.Size(108, 22)
        Me.ExcelToolStripButton.Text = "Microsoft Excel"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemsDeVentaToolStripMenuItem, Me.ComprobantesDeCompraToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.CP_09
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(71, 22)
        Me.ToolStripDropDownButton1.Text = "&Buscar"
        '
        'ItemsDeVentaToolStripMenuItem
        '
        Me.ItemsDeVentaToolStripMenuItem.Name = "ItemsDeVentaToolStripMenuItem"
        Me.ItemsDeVentaToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ItemsDeVentaToolStripMenuItem.Text = "&Items de venta"
        '
        'ComprobantesDeCompraToolStripMenuItem
        '
        Me.ComprobantesDeCompraToolStripMenuItem.Name = "ComprobantesDeCompraToolStripMenuItem"
        Me.ComprobantesDeCompraToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ComprobantesDeCompraToolStripMenuItem.Text = "&Comprobantes de compra"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'SeleccionarTodoToolStripButton
        '
        Me.SeleccionarTodoToolStripButton.Image = My.Resources.Resources.check
        Me.SeleccionarTodoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SeleccionarTodoToolStripButton.Name = "SeleccionarTodoToolStripButton"
        Me.SeleccionarTodoToolStripButton.Size = New System.Drawing.Size(115, 22)
        Me.SeleccionarTodoToolStripButton.Text = "Seleccionar todo"
        '
        'DeseleccionarTodoToolStripButton
        '
        Me.DeseleccionarTodoToolStripButton.Image = My.Resources.Resources.selection
        Me.DeseleccionarTodoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeseleccionarTodoToolStripButton.Name = "DeseleccionarTodoToolStripButton"
        Me.DeseleccionarTodoToolStripButton.Size = New System.Drawing.Size(74, 22)
        Me.DeseleccionarTodoToolStripButton.Text = "Ninguno"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Image = My.Resources.Resources.shell32_221
        Me.SalirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton.Text = "&Salir"
        '
        'dtpDesde
        '
        Me.dtpDesde.CustomFormat = "dd/MM/yyyy"
        Me.dtpDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDesde.Location = New System.Drawing.Point(143, 98)
        Me.dtpDesde.Name = "dtpDesde"
        Me.dtpDesde.Size = New System.Drawing.Size(19, 20)
        Me.dtpDesde.TabIndex = 3
        '
        'dtpHasta
        '
        Me.dtpHasta.CustomFormat = "dd/MM/yyyy"
        Me.dtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHasta.Location = New System.Drawing.Point(392, 98)
        Me.dtpHasta.Name = "dtpHasta"
        Me.dtpHasta.Size = New System.Drawing.Size(19, 20)
        Me.dtpHasta.TabIndex = 2
        '
        'txtFecha_hasta
        '
        Me.txtFecha_hasta.Location = New System.Drawing.Point(324, 98)
        Me.txtFecha_hasta.Mask = "00/00/0000"
        Me.txtFecha_hasta.Name = "txtFecha_hasta"
        Me.txtFecha_hasta.Size = New System.Drawing.Size(87, 20)
        Me.txtFecha_hasta.TabIndex = 1
        '
        'txtFecha_desde
        '
        Me.txtFecha_desde.Location = New System.Drawing.Point(75, 98)
        Me.txtFecha_desde.Mask = "00/00/0000"
        Me.txtFecha_desde.Name = "txtFecha_desde"
        Me.txtFecha_desde.Size = New System.Drawing.Size(87, 20)
        Me.txtFecha_desde.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(262, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "HASTA"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "DESDE"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.TituloFiltroToolStripStatusLabel, Me.ProcesandoToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 508)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
        Me.StatusStrip1.TabIndex = 10133
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(62, 19)
        Me.ToolStripStatusLabel.Text = "ESC->Salir"
        '
        'TituloFiltroToolStripStatusLabel
        '
        Me.TituloFiltroToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TituloFiltroToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.TituloFiltroToolStripStatusLabel.Name = "TituloFiltroToolStripStatusLabel"
        Me.TituloFiltroToolStripStatusLabel.Size = New System.Drawing.Size(260, 19)
        Me.TituloFiltroToolStripStatusLabel.Text = "                                                                                   "
        '
        'ProcesandoToolStripStatusLabel
        '
        Me.ProcesandoToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ProcesandoToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ProcesandoToolStripStatusLabel.Name = "ProcesandoToolStripStatusLabel"
        Me.ProcesandoToolStripStatusLabel.Size = New System.Drawing.Size(101, 19)
        Me.ProcesandoToolStripStatusLabel.Text = "                              "
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(0, 600)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(100, 27)
        Me.cmdSalir.TabIndex = 10134
        Me.cmdSalir.TabStop = False
        Me.cmdSalir.Text = "&Salir                "
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(367, 13)
        Me.Label5.TabIndex = 10139
        Me.Label5.Text = "Productos comprados para la reventa o items de materia prima p/producción"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(255, 13)
        Me.Label6.TabIndex = 10140
        Me.Label6.Text = "Serivios de todo tipo necesarios para la organización"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(314, 13)
        Me.Label7.TabIndex = 10139
        Me.Label7.Text = "Ingrese el período indicando las fechas contables desde y hasta."
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPageItemsVenta)
        Me.TabControl1.Controls.Add(Me.TabPageConceptosGasto)
        Me.TabControl1.Location = New System.Drawing.Point(0, 135)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(984, 370)
        Me.TabControl1.TabIndex = 10141
        '
        'TabPageItemsVenta
        '
        Me.TabPageItemsVenta.Controls.Add(Me.TabControl2)
        Me.TabPageItemsVenta.Controls.Add(Me.Label5)
        Me.TabPageItemsVenta.Location = New System.Drawing.Point(4, 22)
        Me.TabPageItemsVenta.Name = "TabPageItemsVenta"
        Me.TabPageItemsVenta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageItemsVenta.Size = New System.Drawing.Size(976, 344)
        Me.TabPageItemsVenta.TabIndex = 0
        Me.TabPageItemsVenta.Text = "Items de venta"
        Me.TabPageItemsVenta.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPageItemsVentaNoagrupado)
        Me.TabControl2.Controls.Add(Me.TabPageItemsVentaPorFamilia)
        Me.TabControl2.Controls.Add(Me.TabPageItemsVentaPorProveedor)
        Me.TabControl2.Controls.Add(Me.TabPageItemsVentaPorMes)
        Me.TabControl2.Controls.Add(Me.TabPageItemsVentaPorAlmacen)
        Me.TabControl2.Location = New System.Drawing.Point(9, 43)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(961, 295)
        Me.TabControl2.TabIndex = 10140
        '
        'TabPageItemsVentaNoagrupado
        '
        Me.TabPageItemsVentaNoagrupado.Location = New System.Drawing.Point(4, 22)
        Me.TabPageItemsVentaNoagrupado.Name = "TabPageItemsVentaNoagrupado"
        Me.TabPageItemsVentaNoagrupado.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageItemsVentaNoagrupado.Size = New System.Drawing.Size(953, 269)
        Me.TabPageItemsVentaNoagrupado.TabIndex = 0
        Me.TabPageItemsVentaNoagrupado.Text = "No agrupado"
        Me.TabPageItemsVentaNoagrupado.UseVisualStyleBackColor = True
        '
        'TabPageItemsVentaPorFamilia
        '
        Me.TabPageItemsVentaPorFamilia.Controls.Add(Me.lvItemsFamilia)
        Me.TabPageItemsVentaPorFamilia.Location = New System.Drawing.Point(4, 22)
        Me.TabPageItemsVentaPorFamilia.Name = "TabPageItemsVentaPorFamilia"
        Me.TabPageItemsVentaPorFamilia.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageItemsVentaPorFamilia.Size = New System.Drawing.Size(953, 269)
        Me.TabPageItemsVentaPorFamilia.TabIndex = 1
        Me.TabPageItemsVentaPorFamilia.Text = "Por familia de item"
        Me.TabPageItemsVentaPorFamilia.UseVisualStyleBackColor = True
        '
        'lvItemsFamilia
        '
        Me.lvItemsFamilia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvItemsFamilia.CheckBoxes = True
        Me.lvItemsFamilia.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21})
        Me.lvItemsFamilia.FullRowSelect = True
        Me.lvItemsFamilia.GridLines = True
        Me.lvItemsFamilia.HideSelection = False
        Me.lvItemsFamilia.Location = New System.Drawing.Point(4, 6)
        Me.lvItemsFamilia.Name = "lvItemsFamilia"
        Me.lvItemsFamilia.Size = New System.Drawing.Size(945, 257)
        Me.lvItemsFamilia.TabIndex = 95
        Me.lvItemsFamilia.UseCompatibleStateImageBehavior = False
        Me.lvItemsFamilia.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = ""
        Me.ColumnHeader19.Width = 30
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "CODIGO"
        Me.ColumnHeader20.Width = 120
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "DESCRIPCION"
        Me.ColumnHeader21.Width = 400
        '
        'TabPageItemsVentaPorProveedor
        '
        Me.TabPageItemsVentaPorProveedor.Controls.Add(Me.lvItemsPorProveedores)
        Me.TabPageItemsVentaPorProveedor.Location = New System.Drawing.Point(4, 22)
        Me.TabPageItemsVentaPorProveedor.Name = "TabPageItemsVentaPorProveedor"
        Me.TabPageItemsVentaPorProveedor.Size = New System.Drawing.Size(953, 269)
        Me.TabPageItemsVentaPorProveedor.TabIndex = 3
        Me.TabPageItemsVentaPorProveedor.Text = "Por proveedor"
        Me.TabPageItemsVentaPorProveedor.UseVisualStyleBackColor = True
        '
        'lvItemsPorProveedores
        '
        Me.lvItemsPorProveedores.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvItemsPorProveedores.CheckBoxes = True
        Me.lvItemsPorProveedores.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.lvcNumero_proveedor, Me.lvcNombre})
        Me.lvItemsPorProveedores.FullRowSelect = True
        Me.lvItemsPorProveedores.GridLines = True
        Me.lvItemsPorProveedores.HideSelection = False
        Me.lvItemsPorProveedores.Location = New System.Drawing.Point(3, 3)
        Me.lvItemsPorProveedores.Name = "lvItemsPorProveedores"
        Me.lvItemsPorProveedores.Size = New System.Drawing.Size(947, 263)
        Me.lvItemsPorProveedores.TabIndex = 92
        Me.lvItemsPorProveedores.UseCompatibleStateImageBehavior = False
        Me.lvItemsPorProveedores.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = ""
        Me.ColumnHeader8.Width = 20
        '
        'lvcNumero_proveedor
        '
        Me.lvcNumero_proveedor.Text = "Nº DE PROVEEDOR"
        Me.lvcNumero_proveedor.Width = 120
        '
        'lvcNombre
        '
        Me.lvcNombre.Text = "NOMBRE"
        Me.lvcNombre.Width = 400
        '
        'TabPageItemsVentaPorMes
        '
        Me.TabPageItemsVentaPorMes.Controls.Add(Me.lvItemsPorMes)
        Me.TabPageItemsVentaPorMes.Location = New System.Drawing.Point(4, 22)
        Me.TabPageItemsVentaPorMes.Name = "TabPageItemsVentaPorMes"
        Me.TabPageItemsVentaPorMes.Size = New System.Drawing.Size(953, 269)
        Me.TabPageItemsVentaPorMes.TabIndex = 4
        Me.TabPageItemsVentaPorMes.Text = "Por mes"
        Me.TabPageItemsVentaPorMes.UseVisualStyleBackColor = True
        '
        'lvItemsPorMes
        '
        Me.lvItemsPorMes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvItemsPorMes.CheckBoxes = True
        Me.lvItemsPorMes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader12})
        Me.lvItemsPorMes.FullRowSelect = True
        Me.lvItemsPorMes.GridLines = True
        Me.lvItemsPorMes.HideSelection = False
        Me.lvItemsPorMes.Location = New System.Drawing.Point(4, 3)
        Me.lvItemsPorMes.Name = "lvItemsPorMes"
        Me.lvItemsPorMes.Size = New System.Drawing.Size(946, 263)
        Me.lvItemsPorMes.TabIndex = 93
        Me.lvItemsPorMes.UseCompatibleStateImageBehavior = False
        Me.lvItemsPorMes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = ""
        Me.ColumnHeader10.Width = 30
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "MES"
        Me.ColumnHeader12.Width = 100
        '
        'TabPageItemsVentaPorAlmacen
        '
        Me.TabPageItemsVentaPorAlmacen.Controls.Add(Me.lvItemsPorAlmacen)
        Me.TabPageItemsVentaPorAlmacen.Location = New System.Drawing.Point(4, 22)
        Me.TabPageItemsVentaPorAlmacen.Name = "TabPageItemsVentaPorAlmacen"
        Me.TabPageItemsVentaPorAlmacen.Size = New System.Drawing.Size(953, 269)
        Me.TabPageItemsVentaPorAlmacen.TabIndex = 5
        Me.TabPageItemsVentaPorAlmacen.Text = "Por almacén"
        Me.TabPageItemsVentaPorAlmacen.UseVisualStyleBackColor = True
        '
        'lvItemsPorAlmacen
        '
        Me.lvItemsPorAlmacen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvItemsPorAlmacen.CheckBoxes = True
        Me.lvItemsPorAlmacen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvItemsPorAlmacen.FullRowSelect = True
        Me.lvItemsPorAlmacen.GridLines = True
        Me.lvItemsPorAlmacen.HideSelection = False
        Me.lvItemsPorAlmacen.Location = New System.Drawing.Point(4, 6)
        Me.lvItemsPorAlmacen.Name = "lvItemsPorAlmacen"
        Me.lvItemsPorAlmacen.Size = New System.Drawing.Size(945, 257)
        Me.lvItemsPorAlmacen.TabIndex = 96
        Me.lvItemsPorAlmacen.UseCompatibleStateImageBehavior = False
        Me.lvItemsPorAlmacen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 30
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "CODIGO"
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "DESCRIPCION"
        Me.ColumnHeader3.Width = 400
        '
        'TabPageConceptosGasto
        '
        Me.TabPageConceptosGasto.Controls.Add(Me.Label6)
        Me.TabPageConceptosGasto.Location = New System.Drawing.Point(4, 22)
        Me.TabPageConceptosGasto.Name = "TabPageConceptosGasto"
        Me.TabPageConceptosGasto.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageConceptosGasto.Size = New System.Drawing.Size(976, 344)
        Me.TabPageConceptosGasto.TabIndex = 1
        Me.TabPageConceptosGasto.Text = "Conceptos de gastos"
        Me.TabPageConceptosGasto.UseVisualStyleBackColor = True
        '
        'frmListados_movimientos_compras_por_concepto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(984, 532)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.dtpDesde)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.dtpHasta)
        Me.Controls.Add(Me.txtFecha_hasta)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtFecha_desde)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Name = "frmListados_movimientos_compras_por_concepto"
        Me.Text = "Listado de comprobantes de compra por concepto"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageItemsVenta.ResumeLayout(False)
        Me.TabPageItemsVenta.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPageItemsVentaPorFamilia.ResumeLayout(False)
        Me.TabPageItemsVentaPorProveedor.ResumeLayout(False)
        Me.TabPageItemsVentaPorMes.ResumeLayout(False)
        Me.TabPageItemsVentaPorAlmacen.ResumeLayout(False)
        Me.TabPageConceptosGasto.ResumeLayout(False)
        Me.TabPageConceptosGasto.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
End Class
