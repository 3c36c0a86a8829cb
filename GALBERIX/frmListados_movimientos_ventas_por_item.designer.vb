Partial Class frmListados_movimientos_ventas_por_item
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListados_movimientos_ventas_por_item))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.PantallaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresoraToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExcelToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.FiltrosToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ItemsDeVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprobantesDeVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionarTodoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeseleccionarTodoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.dtpDesde = New System.Windows.Forms.DateTimePicker()
        Me.dtpHasta = New System.Windows.Forms.DateTimePicker()
        Me.txtFecha_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_desde = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SaveDlg = New System.Windows.Forms.SaveFileDialog()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TituloFiltroToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProcesandoToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabPagePorCliente = New System.Windows.Forms.TabPage()
        Me.lvClientes = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.TabPageNoAgrupado = New System.Windows.Forms.TabPage()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.TabPageFamilia = New System.Windows.Forms.TabPage()
        Me.lvFamilia = New System.Windows.Forms.ListView()
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.TabPagePuntoVenta = New System.Windows.Forms.TabPage()
        Me.lvPuntos_de_venta = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.TabPageMes = New System.Windows.Forms.TabPage()
        Me.lvPorMes = New System.Windows.Forms.ListView()
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.TabPageUnidadNegocio = New System.Windows.Forms.TabPage()
        Me.lvUnidadNegocios = New System.Windows.Forms.ListView()
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.TabPageEstablecimiento = New System.Windows.Forms.TabPage()
        Me.lvEstablecimientos = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.TabPageAlmacen = New System.Windows.Forms.TabPage()
        Me.lvAlmacenes = New System.Windows.Forms.ListView()
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.TabPageTipoPorcentajeIVA = New System.Windows.Forms.TabPage()
        Me.lvTipoPorcentajeIVA = New System.Windows.Forms.ListView()
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.TabPageTipoComprobante = New System.Windows.Forms.TabPage()
        Me.lvTipoComprobante = New System.Windows.Forms.ListView()
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ToolStrip1.SuspendLayout
        Me.StatusStrip1.SuspendLayout
        Me.TabPagePorCliente.SuspendLayout
        Me.tc.SuspendLayout
        Me.TabPageFamilia.SuspendLayout
        Me.TabPagePuntoVenta.SuspendLayout
        Me.TabPageMes.SuspendLayout
        Me.TabPageUnidadNegocio.SuspendLayout
        Me.TabPageEstablecimiento.SuspendLayout
        Me.TabPageAlmacen.SuspendLayout
        Me.TabPageTipoPorcentajeIVA.SuspendLayout
        Me.TabPageTipoComprobante.SuspendLayout
        Me.SuspendLayout
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(50,Byte),Integer), CType(CType(100,Byte),Integer), CType(CType(150,Byte),Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(984, 33)
        Me.Label3.TabIndex = 10120
        Me.Label3.Text = "VENTAS POR ÍTEM"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = false
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PantallaToolStripButton, Me.ToolStripSeparator10, Me.ImpresoraToolStripButton, Me.ToolStripSeparator1, Me.ExcelToolStripButton, Me.ToolStripSeparator2, Me.FiltrosToolStripDropDownButton, Me.ToolStripSeparator3, Me.SeleccionarTodoToolStripButton, Me.ToolStripSeparator4, Me.DeseleccionarTodoToolStripButton, Me.ToolStripSeparator5, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 10121
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'PantallaToolStripButton
        '
        Me.PantallaToolStripButton.Image = CType(resources.GetObject("PantallaToolStripButton.Image"),System.Drawing.Image)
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
        Me.ImpresoraToolStripButton.Image = CType(resources.GetObject("ImpresoraToolStripButton.Image"),System.Drawing.Image)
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
        Me.ExcelToolStripButton.Image = CType(resources.GetObject("ExcelToolStripButton.Image"),System.Drawing.Image)
        Me.ExcelToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExcelToolStripButton.Name = "ExcelToolStripButton"
        Me.ExcelToolStripButton.Size = New System.Drawing.Size(108, 22)
        Me.ExcelToolStripButton.Text = "Microsoft Excel"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'FiltrosToolStripDropDownButton
        '
        Me.FiltrosToolStripDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemsDeVentaToolStripMenuItem, Me.ComprobantesDeVentaToolStripMenuItem})
        Me.FiltrosToolStripDropDownButton.Image = My.Resources.Resources.CP_09
        Me.FiltrosToolStripDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FiltrosToolStripDropDownButton.Name = "FiltrosToolStripDropDownButton"
        Me.FiltrosToolStripDropDownButton.Size = New System.Drawing.Size(71, 22)
        Me.FiltrosToolStripDropDownButton.Text = "&Buscar"
        '
        'ItemsDeVentaToolStripMenuItem
        '
        Me.ItemsDeVentaToolStripMenuItem.Name = "ItemsDeVentaToolStripMenuItem"
        Me.ItemsDeVentaToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ItemsDeVentaToolStripMenuItem.Text = "&Items de venta"
        '
        'ComprobantesDeVentaToolStripMenuItem
        '
        Me.ComprobantesDeVentaToolStripMenuItem.Name = "ComprobantesDeVentaToolStripMenuItem"
        Me.ComprobantesDeVentaToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ComprobantesDeVentaToolStripMenuItem.Text = "&Comprobantes de venta"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'SeleccionarTodoToolStripButton
        '
        Me.SeleccionarTodoToolStripButton.Image = My.Resources.Resources.check
        Me.SeleccionarTodoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SeleccionarTodoToolStripButton.Name = "SeleccionarTodoToolStripButton"
        Me.SeleccionarTodoToolStripButton.Size = New System.Drawing.Size(115, 22)
        Me.SeleccionarTodoToolStripButton.Text = "Seleccionar todo"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'DeseleccionarTodoToolStripButton
        '
        Me.DeseleccionarTodoToolStripButton.Image = My.Resources.Resources.selection
        Me.DeseleccionarTodoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeseleccionarTodoToolStripButton.Name = "DeseleccionarTodoToolStripButton"
        Me.DeseleccionarTodoToolStripButton.Size = New System.Drawing.Size(135, 22)
        Me.DeseleccionarTodoToolStripButton.Text = "Seleccionar ninguno"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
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
        Me.dtpDesde.Location = New System.Drawing.Point(136, 73)
        Me.dtpDesde.Name = "dtpDesde"
        Me.dtpDesde.Size = New System.Drawing.Size(19, 20)
        Me.dtpDesde.TabIndex = 3
        '
        'dtpHasta
        '
        Me.dtpHasta.CustomFormat = "dd/MM/yyyy"
        Me.dtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHasta.Location = New System.Drawing.Point(385, 73)
        Me.dtpHasta.Name = "dtpHasta"
        Me.dtpHasta.Size = New System.Drawing.Size(19, 20)
        Me.dtpHasta.TabIndex = 2
        '
        'txtFecha_hasta
        '
        Me.txtFecha_hasta.Location = New System.Drawing.Point(319, 73)
        Me.txtFecha_hasta.Mask = "00/00/0000"
        Me.txtFecha_hasta.Name = "txtFecha_hasta"
        Me.txtFecha_hasta.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_hasta.TabIndex = 1
        '
        'txtFecha_desde
        '
        Me.txtFecha_desde.Location = New System.Drawing.Point(70, 73)
        Me.txtFecha_desde.Mask = "00/00/0000"
        Me.txtFecha_desde.Name = "txtFecha_desde"
        Me.txtFecha_desde.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_desde.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(257, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "HASTA"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(3, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "DESDE"
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(0, 700)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(100, 27)
        Me.cmdSalir.TabIndex = 10122
        Me.cmdSalir.Text = "&Salir                "
        Me.cmdSalir.UseVisualStyleBackColor = true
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
        'TabPagePorCliente
        '
        Me.TabPagePorCliente.Controls.Add(Me.lvClientes)
        Me.TabPagePorCliente.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePorCliente.Name = "TabPagePorCliente"
        Me.TabPagePorCliente.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePorCliente.Size = New System.Drawing.Size(951, 360)
        Me.TabPagePorCliente.TabIndex = 1
        Me.TabPagePorCliente.Text = "Por cliente"
        Me.TabPagePorCliente.UseVisualStyleBackColor = true
        '
        'lvClientes
        '
        Me.lvClientes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lvClientes.CheckBoxes = true
        Me.lvClientes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvClientes.FullRowSelect = true
        Me.lvClientes.GridLines = true
        Me.lvClientes.HideSelection = false
        Me.lvClientes.Location = New System.Drawing.Point(3, 3)
        Me.lvClientes.MultiSelect = false
        Me.lvClientes.Name = "lvClientes"
        Me.lvClientes.Size = New System.Drawing.Size(945, 354)
        Me.lvClientes.TabIndex = 95
        Me.lvClientes.UseCompatibleStateImageBehavior = false
        Me.lvClientes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 30
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Nº CLIENTE"
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "NOMBRE"
        Me.ColumnHeader3.Width = 400
        '
        'TabPageNoAgrupado
        '
        Me.TabPageNoAgrupado.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNoAgrupado.Name = "TabPageNoAgrupado"
        Me.TabPageNoAgrupado.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNoAgrupado.Size = New System.Drawing.Size(951, 360)
        Me.TabPageNoAgrupado.TabIndex = 0
        Me.TabPageNoAgrupado.Text = "No agrupado"
        Me.TabPageNoAgrupado.UseVisualStyleBackColor = true
        '
        'tc
        '
        Me.tc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tc.Controls.Add(Me.TabPageNoAgrupado)
        Me.tc.Controls.Add(Me.TabPageFamilia)
        Me.tc.Controls.Add(Me.TabPagePorCliente)
        Me.tc.Controls.Add(Me.TabPagePuntoVenta)
        Me.tc.Controls.Add(Me.TabPageMes)
        Me.tc.Controls.Add(Me.TabPageUnidadNegocio)
        Me.tc.Controls.Add(Me.TabPageEstablecimiento)
        Me.tc.Controls.Add(Me.TabPageAlmacen)
        Me.tc.Controls.Add(Me.TabPageTipoPorcentajeIVA)
        Me.tc.Controls.Add(Me.TabPageTipoComprobante)
        Me.tc.Location = New System.Drawing.Point(13, 119)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(959, 386)
        Me.tc.TabIndex = 10134
        '
        'TabPageFamilia
        '
        Me.TabPageFamilia.Controls.Add(Me.lvFamilia)
        Me.TabPageFamilia.Location = New System.Drawing.Point(4, 22)
        Me.TabPageFamilia.Name = "TabPageFamilia"
        Me.TabPageFamilia.Size = New System.Drawing.Size(951, 360)
        Me.TabPageFamilia.TabIndex = 4
        Me.TabPageFamilia.Text = "Por familia"
        Me.TabPageFamilia.UseVisualStyleBackColor = true
        '
        'lvFamilia
        '
        Me.lvFamilia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lvFamilia.CheckBoxes = true
        Me.lvFamilia.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21})
        Me.lvFamilia.FullRowSelect = true
        Me.lvFamilia.GridLines = true
        Me.lvFamilia.HideSelection = false
        Me.lvFamilia.Location = New System.Drawing.Point(3, 3)
        Me.lvFamilia.MultiSelect = false
        Me.lvFamilia.Name = "lvFamilia"
        Me.lvFamilia.Size = New System.Drawing.Size(945, 354)
        Me.lvFamilia.TabIndex = 94
        Me.lvFamilia.UseCompatibleStateImageBehavior = false
        Me.lvFamilia.View = System.Windows.Forms.View.Details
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
        'TabPagePuntoVenta
        '
        Me.TabPagePuntoVenta.Controls.Add(Me.lvPuntos_de_venta)
        Me.TabPagePuntoVenta.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePuntoVenta.Name = "TabPagePuntoVenta"
        Me.TabPagePuntoVenta.Size = New System.Drawing.Size(951, 360)
        Me.TabPagePuntoVenta.TabIndex = 5
        Me.TabPagePuntoVenta.Text = "Por punto de venta"
        Me.TabPagePuntoVenta.UseVisualStyleBackColor = true
        '
        'lvPuntos_de_venta
        '
        Me.lvPuntos_de_venta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lvPuntos_de_venta.CheckBoxes = true
        Me.lvPuntos_de_venta.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader11, Me.ColumnHeader18})
        Me.lvPuntos_de_venta.FullRowSelect = true
        Me.lvPuntos_de_venta.GridLines = true
        Me.lvPuntos_de_venta.HideSelection = false
        Me.lvPuntos_de_venta.Location = New System.Drawing.Point(6, 6)
        Me.lvPuntos_de_venta.MultiSelect = false
        Me.lvPuntos_de_venta.Name = "lvPuntos_de_venta"
        Me.lvPuntos_de_venta.Size = New System.Drawing.Size(939, 348)
        Me.lvPuntos_de_venta.TabIndex = 92
        Me.lvPuntos_de_venta.UseCompatibleStateImageBehavior = false
        Me.lvPuntos_de_venta.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = ""
        Me.ColumnHeader7.Width = 30
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "PUNTO DE VENTA"
        Me.ColumnHeader11.Width = 150
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "DESCRIPCION"
        Me.ColumnHeader18.Width = 400
        '
        'TabPageMes
        '
        Me.TabPageMes.Controls.Add(Me.lvPorMes)
        Me.TabPageMes.Location = New System.Drawing.Point(4, 22)
        Me.TabPageMes.Name = "TabPageMes"
        Me.TabPageMes.Size = New System.Drawing.Size(951, 360)
        Me.TabPageMes.TabIndex = 7
        Me.TabPageMes.Text = "Por mes"
        Me.TabPageMes.UseVisualStyleBackColor = true
        '
        'lvPorMes
        '
        Me.lvPorMes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lvPorMes.CheckBoxes = true
        Me.lvPorMes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader12})
        Me.lvPorMes.FullRowSelect = true
        Me.lvPorMes.GridLines = true
        Me.lvPorMes.HideSelection = false
        Me.lvPorMes.Location = New System.Drawing.Point(3, 3)
        Me.lvPorMes.MultiSelect = false
        Me.lvPorMes.Name = "lvPorMes"
        Me.lvPorMes.Size = New System.Drawing.Size(945, 354)
        Me.lvPorMes.TabIndex = 92
        Me.lvPorMes.UseCompatibleStateImageBehavior = false
        Me.lvPorMes.View = System.Windows.Forms.View.Details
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
        'TabPageUnidadNegocio
        '
        Me.TabPageUnidadNegocio.Controls.Add(Me.lvUnidadNegocios)
        Me.TabPageUnidadNegocio.Location = New System.Drawing.Point(4, 22)
        Me.TabPageUnidadNegocio.Name = "TabPageUnidadNegocio"
        Me.TabPageUnidadNegocio.Size = New System.Drawing.Size(951, 360)
        Me.TabPageUnidadNegocio.TabIndex = 3
        Me.TabPageUnidadNegocio.Text = "Por unidad de negocio"
        Me.TabPageUnidadNegocio.UseVisualStyleBackColor = true
        '
        'lvUnidadNegocios
        '
        Me.lvUnidadNegocios.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lvUnidadNegocios.CheckBoxes = true
        Me.lvUnidadNegocios.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17})
        Me.lvUnidadNegocios.FullRowSelect = true
        Me.lvUnidadNegocios.GridLines = true
        Me.lvUnidadNegocios.HideSelection = false
        Me.lvUnidadNegocios.Location = New System.Drawing.Point(3, 3)
        Me.lvUnidadNegocios.MultiSelect = false
        Me.lvUnidadNegocios.Name = "lvUnidadNegocios"
        Me.lvUnidadNegocios.Size = New System.Drawing.Size(942, 354)
        Me.lvUnidadNegocios.TabIndex = 93
        Me.lvUnidadNegocios.UseCompatibleStateImageBehavior = false
        Me.lvUnidadNegocios.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = ""
        Me.ColumnHeader15.Width = 30
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Nº UNIDAD"
        Me.ColumnHeader16.Width = 100
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "DESCRIPCION"
        Me.ColumnHeader17.Width = 300
        '
        'TabPageEstablecimiento
        '
        Me.TabPageEstablecimiento.Controls.Add(Me.lvEstablecimientos)
        Me.TabPageEstablecimiento.Location = New System.Drawing.Point(4, 22)
        Me.TabPageEstablecimiento.Name = "TabPageEstablecimiento"
        Me.TabPageEstablecimiento.Size = New System.Drawing.Size(951, 360)
        Me.TabPageEstablecimiento.TabIndex = 6
        Me.TabPageEstablecimiento.Text = "Por establecimiento"
        Me.TabPageEstablecimiento.UseVisualStyleBackColor = true
        '
        'lvEstablecimientos
        '
        Me.lvEstablecimientos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lvEstablecimientos.CheckBoxes = true
        Me.lvEstablecimientos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lvEstablecimientos.FullRowSelect = true
        Me.lvEstablecimientos.GridLines = true
        Me.lvEstablecimientos.HideSelection = false
        Me.lvEstablecimientos.Location = New System.Drawing.Point(4, 3)
        Me.lvEstablecimientos.MultiSelect = false
        Me.lvEstablecimientos.Name = "lvEstablecimientos"
        Me.lvEstablecimientos.Size = New System.Drawing.Size(942, 354)
        Me.lvEstablecimientos.TabIndex = 94
        Me.lvEstablecimientos.UseCompatibleStateImageBehavior = false
        Me.lvEstablecimientos.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = ""
        Me.ColumnHeader4.Width = 30
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Nº ESTABLECIMIENTO"
        Me.ColumnHeader5.Width = 130
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "DESCRIPCION"
        Me.ColumnHeader6.Width = 400
        '
        'TabPageAlmacen
        '
        Me.TabPageAlmacen.Controls.Add(Me.lvAlmacenes)
        Me.TabPageAlmacen.Location = New System.Drawing.Point(4, 22)
        Me.TabPageAlmacen.Name = "TabPageAlmacen"
        Me.TabPageAlmacen.Size = New System.Drawing.Size(951, 360)
        Me.TabPageAlmacen.TabIndex = 8
        Me.TabPageAlmacen.Text = "Por almacén"
        Me.TabPageAlmacen.UseVisualStyleBackColor = true
        '
        'lvAlmacenes
        '
        Me.lvAlmacenes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lvAlmacenes.CheckBoxes = true
        Me.lvAlmacenes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader13})
        Me.lvAlmacenes.FullRowSelect = true
        Me.lvAlmacenes.GridLines = true
        Me.lvAlmacenes.HideSelection = false
        Me.lvAlmacenes.Location = New System.Drawing.Point(4, 3)
        Me.lvAlmacenes.MultiSelect = false
        Me.lvAlmacenes.Name = "lvAlmacenes"
        Me.lvAlmacenes.Size = New System.Drawing.Size(942, 354)
        Me.lvAlmacenes.TabIndex = 95
        Me.lvAlmacenes.UseCompatibleStateImageBehavior = false
        Me.lvAlmacenes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = ""
        Me.ColumnHeader8.Width = 30
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Nº ALMACEN"
        Me.ColumnHeader9.Width = 130
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "DESCRIPCION"
        Me.ColumnHeader13.Width = 400
        '
        'TabPageTipoPorcentajeIVA
        '
        Me.TabPageTipoPorcentajeIVA.Controls.Add(Me.lvTipoPorcentajeIVA)
        Me.TabPageTipoPorcentajeIVA.Location = New System.Drawing.Point(4, 22)
        Me.TabPageTipoPorcentajeIVA.Name = "TabPageTipoPorcentajeIVA"
        Me.TabPageTipoPorcentajeIVA.Size = New System.Drawing.Size(951, 360)
        Me.TabPageTipoPorcentajeIVA.TabIndex = 9
        Me.TabPageTipoPorcentajeIVA.Text = "Por el tipo de IVA"
        Me.TabPageTipoPorcentajeIVA.UseVisualStyleBackColor = true
        '
        'lvTipoPorcentajeIVA
        '
        Me.lvTipoPorcentajeIVA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lvTipoPorcentajeIVA.CheckBoxes = true
        Me.lvTipoPorcentajeIVA.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader14, Me.ColumnHeader22, Me.ColumnHeader23})
        Me.lvTipoPorcentajeIVA.FullRowSelect = true
        Me.lvTipoPorcentajeIVA.GridLines = true
        Me.lvTipoPorcentajeIVA.HideSelection = false
        Me.lvTipoPorcentajeIVA.Location = New System.Drawing.Point(3, 3)
        Me.lvTipoPorcentajeIVA.MultiSelect = false
        Me.lvTipoPorcentajeIVA.Name = "lvTipoPorcentajeIVA"
        Me.lvTipoPorcentajeIVA.Size = New System.Drawing.Size(945, 354)
        Me.lvTipoPorcentajeIVA.TabIndex = 95
        Me.lvTipoPorcentajeIVA.UseCompatibleStateImageBehavior = false
        Me.lvTipoPorcentajeIVA.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = ""
        Me.ColumnHeader14.Width = 30
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "TIPO"
        Me.ColumnHeader22.Width = 120
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "DESCRIPCION"
        Me.ColumnHeader23.Width = 400
        '
        'TabPageTipoComprobante
        '
        Me.TabPageTipoComprobante.Controls.Add(Me.lvTipoComprobante)
        Me.TabPageTipoComprobante.Location = New System.Drawing.Point(4, 22)
        Me.TabPageTipoComprobante.Name = "TabPageTipoComprobante"
        Me.TabPageTipoComprobante.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTipoComprobante.Size = New System.Drawing.Size(951, 360)
        Me.TabPageTipoComprobante.TabIndex = 10
        Me.TabPageTipoComprobante.Text = "Por tipo de comprobante"
        Me.TabPageTipoComprobante.UseVisualStyleBackColor = true
        '
        'lvTipoComprobante
        '
        Me.lvTipoComprobante.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lvTipoComprobante.CheckBoxes = true
        Me.lvTipoComprobante.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26})
        Me.lvTipoComprobante.FullRowSelect = true
        Me.lvTipoComprobante.GridLines = true
        Me.lvTipoComprobante.HideSelection = false
        Me.lvTipoComprobante.Location = New System.Drawing.Point(3, 3)
        Me.lvTipoComprobante.MultiSelect = false
        Me.lvTipoComprobante.Name = "lvTipoComprobante"
        Me.lvTipoComprobante.Size = New System.Drawing.Size(945, 354)
        Me.lvTipoComprobante.TabIndex = 96
        Me.lvTipoComprobante.UseCompatibleStateImageBehavior = false
        Me.lvTipoComprobante.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = ""
        Me.ColumnHeader24.Width = 30
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "TIPO"
        Me.ColumnHeader25.Width = 120
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "DESCRIPCION"
        Me.ColumnHeader26.Width = 400
        '
        'frmListados_movimientos_ventas_por_item
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(984, 532)
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.dtpDesde)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.dtpHasta)
        Me.Controls.Add(Me.txtFecha_hasta)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtFecha_desde)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Name = "frmListados_movimientos_ventas_por_item"
        Me.Text = "Ventas por Ítem"
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        Me.StatusStrip1.ResumeLayout(false)
        Me.StatusStrip1.PerformLayout
        Me.TabPagePorCliente.ResumeLayout(false)
        Me.tc.ResumeLayout(false)
        Me.TabPageFamilia.ResumeLayout(false)
        Me.TabPagePuntoVenta.ResumeLayout(false)
        Me.TabPageMes.ResumeLayout(false)
        Me.TabPageUnidadNegocio.ResumeLayout(false)
        Me.TabPageEstablecimiento.ResumeLayout(false)
        Me.TabPageAlmacen.ResumeLayout(false)
        Me.TabPageTipoPorcentajeIVA.ResumeLayout(false)
        Me.TabPageTipoComprobante.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class
