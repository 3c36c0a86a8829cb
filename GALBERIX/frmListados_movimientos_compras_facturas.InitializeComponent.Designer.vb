Partial Class frmListados_movimientos_compras_facturas
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListados_movimientos_compras_facturas))
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.SaveDlg = New System.Windows.Forms.SaveFileDialog()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.TabPageNoAgrupado = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPageProveedor = New System.Windows.Forms.TabPage()
        Me.lvProveedores = New System.Windows.Forms.ListView()
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcNumero_proveedor = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcNombre = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageCondicionIVA = New System.Windows.Forms.TabPage()
        Me.lvCondicion_iva = New System.Windows.Forms.ListView()
        Me.lvcAreas = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcAreas_codigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcAreas_descripcion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageCondicionVenta = New System.Windows.Forms.TabPage()
        Me.lvCondicion_venta = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageMes = New System.Windows.Forms.TabPage()
        Me.lvPorMes = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPagePorAlmacen = New System.Windows.Forms.TabPage()
        Me.lvPorAlmacen = New System.Windows.Forms.ListView()
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.PantallaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresoraToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExcelToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.FiltroHoyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEstaSemanaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteMesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteAñoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarParametrizadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionarTodoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeseleccionarTodoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.dtpDesde = New System.Windows.Forms.DateTimePicker()
        Me.dtpHasta = New System.Windows.Forms.DateTimePicker()
        Me.txtFecha_contable_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_contable_desde = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TituloToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProcesandoToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tc.SuspendLayout()
        Me.TabPageNoAgrupado.SuspendLayout()
        Me.TabPageProveedor.SuspendLayout()
        Me.TabPageCondicionIVA.SuspendLayout()
        Me.TabPageCondicionVenta.SuspendLayout()
        Me.TabPageMes.SuspendLayout()
        Me.TabPagePorAlmacen.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(256, 785)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(100, 27)
        Me.cmdSalir.TabIndex = 91
        Me.cmdSalir.Text = "&Salir                "
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'tc
        '
        Me.tc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tc.Controls.Add(Me.TabPageNoAgrupado)
        Me.tc.Controls.Add(Me.TabPageProveedor)
        Me.tc.Controls.Add(Me.TabPageCondicionIVA)
        Me.tc.Controls.Add(Me.TabPageCondicionVenta)
        Me.tc.Controls.Add(Me.TabPageMes)
        Me.tc.Controls.Add(Me.TabPagePorAlmacen)
        Me.tc.Location = New System.Drawing.Point(4, 130)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(972, 375)
        Me.tc.TabIndex = 92
        '
        'TabPageNoAgrupado
        '
        Me.TabPageNoAgrupado.Controls.Add(Me.Label2)
        Me.TabPageNoAgrupado.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNoAgrupado.Name = "TabPageNoAgrupado"
        Me.TabPageNoAgrupado.Size = New System.Drawing.Size(964, 349)
        Me.TabPageNoAgrupado.TabIndex = 4
        Me.TabPageNoAgrupado.Text = "No agrupado"
        Me.TabPageNoAgrupado.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(14, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(440, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "No hay agrupamiento. El listado se imprime por fecha y orden de aparición de compr" & _
    "obantes"
        '
        'TabPageProveedor
        '
        Me.TabPageProveedor.Controls.Add(Me.lvProveedores)
        Me.TabPageProveedor.Location = New System.Drawing.Point(4, 22)
        Me.TabPageProveedor.Name = "TabPageProveedor"
        Me.TabPageProveedor.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageProveedor.Size = New System.Drawing.Size(964, 349)
        Me.TabPageProveedor.TabIndex = 6
        Me.TabPageProveedor.Text = "Por proveedor"
        Me.TabPageProveedor.UseVisualStyleBackColor = True
        '
        'lvProveedores
        '
        Me.lvProveedores.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvProveedores.CheckBoxes = True
        Me.lvProveedores.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.lvcNumero_proveedor, Me.lvcNombre, Me.ColumnHeader7, Me.ColumnHeader5, Me.ColumnHeader4})
        Me.lvProveedores.FullRowSelect = True
        Me.lvProveedores.GridLines = True
        Me.lvProveedores.HideSelection = False
        Me.lvProveedores.Location = New System.Drawing.Point(8, 4)
        Me.lvProveedores.Name = "lvProveedores"
        Me.lvProveedores.Size = New System.Drawing.Size(949, 339)
        Me.lvProveedores.TabIndex = 91
        Me.lvProveedores.UseCompatibleStateImageBehavior = False
        Me.lvProveedores.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = ""
        Me.ColumnHeader8.Width = 30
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
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "TIPO_DOCUMENTO"
        Me.ColumnHeader7.Width = 0
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "TIPO DOCUMENTO"
        Me.ColumnHeader5.Width = 150
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "NUMERO DE DOCUMENTO"
        Me.ColumnHeader4.Width = 200
        '
        'TabPageCondicionIVA
        '
        Me.TabPageCondicionIVA.Controls.Add(Me.lvCondicion_iva)
        Me.TabPageCondicionIVA.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCondicionIVA.Name = "TabPageCondicionIVA"
        Me.TabPageCondicionIVA.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCondicionIVA.Size = New System.Drawing.Size(964, 349)
        Me.TabPageCondicionIVA.TabIndex = 1
        Me.TabPageCondicionIVA.Text = "Por condición en IVA"
        Me.TabPageCondicionIVA.UseVisualStyleBackColor = True
        '
        'lvCondicion_iva
        '
        Me.lvCondicion_iva.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvCondicion_iva.CheckBoxes = True
        Me.lvCondicion_iva.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvcAreas, Me.lvcAreas_codigo, Me.lvcAreas_descripcion})
        Me.lvCondicion_iva.FullRowSelect = True
        Me.lvCondicion_iva.GridLines = True
        Me.lvCondicion_iva.HideSelection = False
        Me.lvCondicion_iva.Location = New System.Drawing.Point(9, 6)
        Me.lvCondicion_iva.Name = "lvCondicion_iva"
        Me.lvCondicion_iva.Size = New System.Drawing.Size(949, 337)
        Me.lvCondicion_iva.TabIndex = 89
        Me.lvCondicion_iva.UseCompatibleStateImageBehavior = False
        Me.lvCondicion_iva.View = System.Windows.Forms.View.Details
        '
        'lvcAreas
        '
        Me.lvcAreas.Text = ""
        Me.lvcAreas.Width = 30
        '
        'lvcAreas_codigo
        '
        Me.lvcAreas_codigo.Text = "CODIGO"
        Me.lvcAreas_codigo.Width = 100
        '
        'lvcAreas_descripcion
        '
        Me.lvcAreas_descripcion.Text = "DESCRIPCION"
        Me.lvcAreas_descripcion.Width = 300
        '
        'TabPageCondicionVenta
        '
        Me.TabPageCondicionVenta.Controls.Add(Me.lvCondicion_venta)
        Me.TabPageCondicionVenta.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCondicionVenta.Name = "TabPageCondicionVenta"
        Me.TabPageCondicionVenta.Size = New System.Drawing.Size(964, 349)
        Me.TabPageCondicionVenta.TabIndex = 2
        Me.TabPageCondicionVenta.Text = "Por condición de venta"
        Me.TabPageCondicionVenta.UseVisualStyleBackColor = True
        '
        'lvCondicion_venta
        '
        Me.lvCondicion_venta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvCondicion_venta.CheckBoxes = True
        Me.lvCondicion_venta.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvCondicion_venta.FullRowSelect = True
        Me.lvCondicion_venta.GridLines = True
        Me.lvCondicion_venta.HideSelection = False
        Me.lvCondicion_venta.Location = New System.Drawing.Point(9, 6)
        Me.lvCondicion_venta.Name = "lvCondicion_venta"
        Me.lvCondicion_venta.Size = New System.Drawing.Size(949, 332)
        Me.lvCondicion_venta.TabIndex = 90
        Me.lvCondicion_venta.UseCompatibleStateImageBehavior = False
        Me.lvCondicion_venta.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 30
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "CODIGO"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "DESCRIPCION"
        Me.ColumnHeader3.Width = 300
        '
        'TabPageMes
        '
        Me.TabPageMes.Controls.Add(Me.lvPorMes)
        Me.TabPageMes.Location = New System.Drawing.Point(4, 22)
        Me.TabPageMes.Name = "TabPageMes"
        Me.TabPageMes.Size = New System.Drawing.Size(964, 349)
        Me.TabPageMes.TabIndex = 7
        Me.TabPageMes.Text = "Por mes"
        Me.TabPageMes.UseVisualStyleBackColor = True
        '
        'lvPorMes
        '
        Me.lvPorMes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvPorMes.CheckBoxes = True
        Me.lvPorMes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader9})
        Me.lvPorMes.FullRowSelect = True
        Me.lvPorMes.GridLines = True
        Me.lvPorMes.HideSelection = False
        Me.lvPorMes.Location = New System.Drawing.Point(8, 9)
        Me.lvPorMes.Name = "lvPorMes"
        Me.lvPorMes.Size = New System.Drawing.Size(949, 328)
        Me.lvPorMes.TabIndex = 91
        Me.lvPorMes.UseCompatibleStateImageBehavior = False
        Me.lvPorMes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = ""
        Me.ColumnHeader6.Width = 30
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "MES"
        Me.ColumnHeader9.Width = 100
        '
        'TabPagePorAlmacen
        '
        Me.TabPagePorAlmacen.Controls.Add(Me.lvPorAlmacen)
        Me.TabPagePorAlmacen.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePorAlmacen.Name = "TabPagePorAlmacen"
        Me.TabPagePorAlmacen.Size = New System.Drawing.Size(964, 349)
        Me.TabPagePorAlmacen.TabIndex = 8
        Me.TabPagePorAlmacen.Text = "Por almacén"
        Me.TabPagePorAlmacen.UseVisualStyleBackColor = True
        '
        'lvPorAlmacen
        '
        Me.lvPorAlmacen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvPorAlmacen.CheckBoxes = True
        Me.lvPorAlmacen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.lvPorAlmacen.FullRowSelect = True
        Me.lvPorAlmacen.GridLines = True
        Me.lvPorAlmacen.HideSelection = False
        Me.lvPorAlmacen.Location = New System.Drawing.Point(8, 6)
        Me.lvPorAlmacen.Name = "lvPorAlmacen"
        Me.lvPorAlmacen.Size = New System.Drawing.Size(949, 337)
        Me.lvPorAlmacen.TabIndex = 90
        Me.lvPorAlmacen.UseCompatibleStateImageBehavior = False
        Me.lvPorAlmacen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = ""
        Me.ColumnHeader10.Width = 30
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "CODIGO"
        Me.ColumnHeader11.Width = 100
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "DESCRIPCION"
        Me.ColumnHeader12.Width = 300
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PantallaToolStripButton, Me.ToolStripSeparator10, Me.ImpresoraToolStripButton, Me.ToolStripSeparator1, Me.ExcelToolStripButton, Me.ToolStripSeparator2, Me.BuscarToolStripDropDownButton, Me.ToolStripSeparator3, Me.SeleccionarTodoToolStripButton, Me.ToolStripSeparator4, Me.DeseleccionarTodoToolStripButton, Me.ToolStripSeparator5, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(-1, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(985, 25)
        Me.ToolStrip1.TabIndex = 93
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
        Me.ExcelToolStripButton.Size = New System.Drawing.Size(107, 22)
        Me.ExcelToolStripButton.Text = "Microsoft Excel"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BuscarToolStripDropDownButton
        '
        Me.BuscarToolStripDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FiltroHoyToolStripMenuItem, Me.FiltroEstaSemanaToolStripMenuItem, Me.FiltroEsteMesToolStripMenuItem, Me.FiltroEsteAñoToolStripMenuItem, Me.ToolStripSeparator7, Me.BuscarParametrizadoToolStripMenuItem})
        Me.BuscarToolStripDropDownButton.Image = My.Resources.Resources.CP_09
        Me.BuscarToolStripDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BuscarToolStripDropDownButton.Name = "BuscarToolStripDropDownButton"
        Me.BuscarToolStripDropDownButton.Size = New System.Drawing.Size(71, 22)
        Me.BuscarToolStripDropDownButton.Text = "&Buscar"
        '
        'FiltroHoyToolStripMenuItem
        '
        Me.FiltroHoyToolStripMenuItem.Name = "FiltroHoyToolStripMenuItem"
        Me.FiltroHoyToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.FiltroHoyToolStripMenuItem.Text = "&Hoy"
        '
        'FiltroEstaSemanaToolStripMenuItem
        '
        Me.FiltroEstaSemanaToolStripMenuItem.Name = "FiltroEstaSemanaToolStripMenuItem"
        Me.FiltroEstaSemanaToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.FiltroEstaSemanaToolStripMenuItem.Text = "&Esta semana"
        '
        'FiltroEsteMesToolStripMenuItem
        '
        Me.FiltroEsteMesToolStripMenuItem.Name = "FiltroEsteMesToolStripMenuItem"
        Me.FiltroEsteMesToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.FiltroEsteMesToolStripMenuItem.Text = "&Este mes"
        '
        'FiltroEsteAñoToolStripMenuItem
        '
        Me.FiltroEsteAñoToolStripMenuItem.Name = "FiltroEsteAñoToolStripMenuItem"
        Me.FiltroEsteAñoToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.FiltroEsteAñoToolStripMenuItem.Text = "&Este año"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(147, 6)
        '
        'BuscarParametrizadoToolStripMenuItem
        '
        Me.BuscarParametrizadoToolStripMenuItem.Image = My.Resources.Resources.CP_09
        Me.BuscarParametrizadoToolStripMenuItem.Name = "BuscarParametrizadoToolStripMenuItem"
        Me.BuscarParametrizadoToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.BuscarParametrizadoToolStripMenuItem.Text = "&Parametrizado"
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
        Me.DeseleccionarTodoToolStripButton.Size = New System.Drawing.Size(74, 22)
        Me.DeseleccionarTodoToolStripButton.Text = "Ninguno"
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
        Me.dtpDesde.Location = New System.Drawing.Point(141, 99)
        Me.dtpDesde.Name = "dtpDesde"
        Me.dtpDesde.Size = New System.Drawing.Size(19, 20)
        Me.dtpDesde.TabIndex = 3
        '
        'dtpHasta
        '
        Me.dtpHasta.CustomFormat = "dd/MM/yyyy"
        Me.dtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHasta.Location = New System.Drawing.Point(390, 99)
        Me.dtpHasta.Name = "dtpHasta"
        Me.dtpHasta.Size = New System.Drawing.Size(19, 20)
        Me.dtpHasta.TabIndex = 2
        '
        'txtFecha_contable_hasta
        '
        Me.txtFecha_contable_hasta.Location = New System.Drawing.Point(324, 99)
        Me.txtFecha_contable_hasta.Mask = "00/00/0000"
        Me.txtFecha_contable_hasta.Name = "txtFecha_contable_hasta"
        Me.txtFecha_contable_hasta.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_contable_hasta.TabIndex = 1
        '
        'txtFecha_contable_desde
        '
        Me.txtFecha_contable_desde.Location = New System.Drawing.Point(75, 99)
        Me.txtFecha_contable_desde.Mask = "00/00/0000"
        Me.txtFecha_contable_desde.Name = "txtFecha_contable_desde"
        Me.txtFecha_contable_desde.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_contable_desde.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(262, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "HASTA"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "DESDE"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(0, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(984, 33)
        Me.Label19.TabIndex = 10075
        Me.Label19.Text = "LISTADOS DE FACTURAS DE COMPRA"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.TituloToolStripStatusLabel, Me.ProcesandoToolStripStatusLabel})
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
        'TituloToolStripStatusLabel
        '
        Me.TituloToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TituloToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.TituloToolStripStatusLabel.Name = "TituloToolStripStatusLabel"
        Me.TituloToolStripStatusLabel.Size = New System.Drawing.Size(260, 19)
        Me.TituloToolStripStatusLabel.Text = "                                                                                   "
        '
        'ProcesandoToolStripStatusLabel
        '
        Me.ProcesandoToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ProcesandoToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ProcesandoToolStripStatusLabel.Name = "ProcesandoToolStripStatusLabel"
        Me.ProcesandoToolStripStatusLabel.Size = New System.Drawing.Size(101, 19)
        Me.ProcesandoToolStripStatusLabel.Text = "                              "
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(-1, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(985, 24)
        Me.Label3.TabIndex = 10134
        Me.Label3.Text = "Fecha contable"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmListados_movimientos_compras_facturas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(984, 532)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.dtpDesde)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.dtpHasta)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.txtFecha_contable_hasta)
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.txtFecha_contable_desde)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.Label4)
        Me.Name = "frmListados_movimientos_compras_facturas"
        Me.ShowInTaskbar = False
        Me.Text = "Listado de facturas de compra"
        Me.tc.ResumeLayout(False)
        Me.TabPageNoAgrupado.ResumeLayout(False)
        Me.TabPageNoAgrupado.PerformLayout()
        Me.TabPageProveedor.ResumeLayout(False)
        Me.TabPageCondicionIVA.ResumeLayout(False)
        Me.TabPageCondicionVenta.ResumeLayout(False)
        Me.TabPageMes.ResumeLayout(False)
        Me.TabPagePorAlmacen.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
