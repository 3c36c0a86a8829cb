' InitializeComponent of the sales invoices listing, as the designer would write it for the controls that
' frmListados_movimientos_ventas_facturas.Designer.vb declares (the designer's file holds no InitializeComponent).
Partial Class frmListados_movimientos_ventas_facturas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.TabPageNoAgrupado = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPageCondicionIVA = New System.Windows.Forms.TabPage()
        Me.lvCondicion_iva = New System.Windows.Forms.ListView()
        Me.lvcAreas = New System.Windows.Forms.ColumnHeader()
        Me.lvcCondicion_iva_tipo = New System.Windows.Forms.ColumnHeader()
        Me.lvcCondicion_iva_descripcion = New System.Windows.Forms.ColumnHeader()
        Me.TabPageCondicionVenta = New System.Windows.Forms.TabPage()
        Me.lvCondicion_venta = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.PantallaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresoraToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExcelToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionarTodoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeseleccionarTodoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.txtFecha_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_desde = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpHasta = New System.Windows.Forms.DateTimePicker()
        Me.dtpDesde = New System.Windows.Forms.DateTimePicker()
        Me.TabPagePuntoVenta = New System.Windows.Forms.TabPage()
        Me.lvPuntos_de_venta = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.TabPageCliente = New System.Windows.Forms.TabPage()
        Me.lvClientes = New System.Windows.Forms.ListView()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.lvcNombre = New System.Windows.Forms.ColumnHeader()
        Me.lvcNumero_cliente = New System.Windows.Forms.ColumnHeader()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.BuscarToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.FiltroHoyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEstaSemanaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteMesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteAñoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarParametrizadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabPageMes = New System.Windows.Forms.TabPage()
        Me.lvPorMes = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TituloFiltroToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProcesandoToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabPageVendedor = New System.Windows.Forms.TabPage()
        Me.lvVendedores = New System.Windows.Forms.ListView()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.TabPageUnidadNegocio = New System.Windows.Forms.TabPage()
        Me.lvUnidadNegocios = New System.Windows.Forms.ListView()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.TabPageEstablecimiento = New System.Windows.Forms.TabPage()
        Me.lvEstablecimiento = New System.Windows.Forms.ListView()
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader()
        Me.TabPageProvincia = New System.Windows.Forms.TabPage()
        Me.lvPorProvincia = New System.Windows.Forms.ListView()
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader()
        Me.tc.SuspendLayout()
        Me.TabPageNoAgrupado.SuspendLayout()
        Me.TabPageCliente.SuspendLayout()
        Me.TabPagePuntoVenta.SuspendLayout()
        Me.TabPageCondicionIVA.SuspendLayout()
        Me.TabPageCondicionVenta.SuspendLayout()
        Me.TabPageProvincia.SuspendLayout()
        Me.TabPageMes.SuspendLayout()
        Me.TabPageVendedor.SuspendLayout()
        Me.TabPageUnidadNegocio.SuspendLayout()
        Me.TabPageEstablecimiento.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PantallaToolStripButton, Me.ToolStripSeparator10, Me.ImpresoraToolStripButton, Me.ToolStripSeparator1, Me.ExcelToolStripButton, Me.ToolStripSeparator2, Me.BuscarToolStripDropDownButton, Me.ToolStripSeparator5, Me.SeleccionarTodoToolStripButton, Me.ToolStripSeparator4, Me.DeseleccionarTodoToolStripButton, Me.ToolStripSeparator3, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(800, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'PantallaToolStripButton
        '
        Me.PantallaToolStripButton.Name = "PantallaToolStripButton"
        Me.PantallaToolStripButton.Text = "&Pantalla"
        '
        'ImpresoraToolStripButton
        '
        Me.ImpresoraToolStripButton.Name = "ImpresoraToolStripButton"
        Me.ImpresoraToolStripButton.Text = "&Impresora"
        '
        'ExcelToolStripButton
        '
        Me.ExcelToolStripButton.Name = "ExcelToolStripButton"
        Me.ExcelToolStripButton.Text = "&Excel"
        '
        'SeleccionarTodoToolStripButton
        '
        Me.SeleccionarTodoToolStripButton.Name = "SeleccionarTodoToolStripButton"
        Me.SeleccionarTodoToolStripButton.Text = "Seleccionar &todo"
        '
        'DeseleccionarTodoToolStripButton
        '
        Me.DeseleccionarTodoToolStripButton.Name = "DeseleccionarTodoToolStripButton"
        Me.DeseleccionarTodoToolStripButton.Text = "&Deseleccionar todo"
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Text = "&Salir"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'BuscarToolStripDropDownButton
        '
        Me.BuscarToolStripDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FiltroHoyToolStripMenuItem, Me.FiltroEstaSemanaToolStripMenuItem, Me.FiltroEsteMesToolStripMenuItem, Me.FiltroEsteAñoToolStripMenuItem, Me.ToolStripSeparator7, Me.BuscarParametrizadoToolStripMenuItem})
        Me.BuscarToolStripDropDownButton.Name = "BuscarToolStripDropDownButton"
        Me.BuscarToolStripDropDownButton.Text = "&Filtro"
        '
        'FiltroHoyToolStripMenuItem
        '
        Me.FiltroHoyToolStripMenuItem.Name = "FiltroHoyToolStripMenuItem"
        Me.FiltroHoyToolStripMenuItem.Text = "Hoy"
        '
        'FiltroEstaSemanaToolStripMenuItem
        '
        Me.FiltroEstaSemanaToolStripMenuItem.Name = "FiltroEstaSemanaToolStripMenuItem"
        Me.FiltroEstaSemanaToolStripMenuItem.Text = "Esta semana"
        '
        'FiltroEsteMesToolStripMenuItem
        '
        Me.FiltroEsteMesToolStripMenuItem.Name = "FiltroEsteMesToolStripMenuItem"
        Me.FiltroEsteMesToolStripMenuItem.Text = "Este mes"
        '
        'FiltroEsteAñoToolStripMenuItem
        '
        Me.FiltroEsteAñoToolStripMenuItem.Name = "FiltroEsteAñoToolStripMenuItem"
        Me.FiltroEsteAñoToolStripMenuItem.Text = "Este año"
        '
        'BuscarParametrizadoToolStripMenuItem
        '
        Me.BuscarParametrizadoToolStripMenuItem.Name = "BuscarParametrizadoToolStripMenuItem"
        Me.BuscarParametrizadoToolStripMenuItem.Text = "Establecer filtro..."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Desde:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(220, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Hasta:"
        '
        'txtFecha_desde
        '
        Me.txtFecha_desde.Location = New System.Drawing.Point(60, 35)
        Me.txtFecha_desde.Mask = "00/00/0000"
        Me.txtFecha_desde.Name = "txtFecha_desde"
        Me.txtFecha_desde.Size = New System.Drawing.Size(80, 20)
        Me.txtFecha_desde.ValidatingType = GetType(Date)
        '
        'dtpDesde
        '
        Me.dtpDesde.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDesde.Location = New System.Drawing.Point(142, 35)
        Me.dtpDesde.Name = "dtpDesde"
        Me.dtpDesde.Size = New System.Drawing.Size(18, 20)
        '
        'txtFecha_hasta
        '
        Me.txtFecha_hasta.Location = New System.Drawing.Point(268, 35)
        Me.txtFecha_hasta.Mask = "00/00/0000"
        Me.txtFecha_hasta.Name = "txtFecha_hasta"
        Me.txtFecha_hasta.Size = New System.Drawing.Size(80, 20)
        Me.txtFecha_hasta.ValidatingType = GetType(Date)
        '
        'dtpHasta
        '
        Me.dtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpHasta.Location = New System.Drawing.Point(350, 35)
        Me.dtpHasta.Name = "dtpHasta"
        Me.dtpHasta.Size = New System.Drawing.Size(18, 20)
        '
        'tc
        '
        Me.tc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tc.Controls.Add(Me.TabPageNoAgrupado)
        Me.tc.Controls.Add(Me.TabPageCliente)
        Me.tc.Controls.Add(Me.TabPagePuntoVenta)
        Me.tc.Controls.Add(Me.TabPageCondicionIVA)
        Me.tc.Controls.Add(Me.TabPageCondicionVenta)
        Me.tc.Controls.Add(Me.TabPageProvincia)
        Me.tc.Controls.Add(Me.TabPageMes)
        Me.tc.Controls.Add(Me.TabPageVendedor)
        Me.tc.Controls.Add(Me.TabPageUnidadNegocio)
        Me.tc.Controls.Add(Me.TabPageEstablecimiento)
        Me.tc.Location = New System.Drawing.Point(12, 65)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(776, 400)
        Me.tc.TabIndex = 1
        '
        'TabPageNoAgrupado
        '
        Me.TabPageNoAgrupado.Controls.Add(Me.Label2)
        Me.TabPageNoAgrupado.Controls.Add(Me.Label3)
        Me.TabPageNoAgrupado.Controls.Add(Me.Label19)
        Me.TabPageNoAgrupado.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNoAgrupado.Name = "TabPageNoAgrupado"
        Me.TabPageNoAgrupado.Size = New System.Drawing.Size(768, 374)
        Me.TabPageNoAgrupado.TabIndex = 0
        Me.TabPageNoAgrupado.Text = "NO AGRUPADO"
        Me.TabPageNoAgrupado.UseVisualStyleBackColor = True
        '
        'TabPageCliente
        '
        Me.TabPageCliente.Controls.Add(Me.lvClientes)
        Me.TabPageCliente.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCliente.Name = "TabPageCliente"
        Me.TabPageCliente.Size = New System.Drawing.Size(768, 374)
        Me.TabPageCliente.TabIndex = 1
        Me.TabPageCliente.Text = "POR CLIENTE"
        Me.TabPageCliente.UseVisualStyleBackColor = True
        '
        'lvClientes
        '
        Me.lvClientes.CheckBoxes = True
        Me.lvClientes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.lvcNumero_cliente, Me.lvcNombre, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvClientes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvClientes.FullRowSelect = True
        Me.lvClientes.Name = "lvClientes"
        Me.lvClientes.UseCompatibleStateImageBehavior = False
        Me.lvClientes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = ""
        Me.ColumnHeader8.Width = 25
        '
        'lvcNumero_cliente
        '
        Me.lvcNumero_cliente.Text = "NUMERO"
        Me.lvcNumero_cliente.Width = 80
        '
        'lvcNombre
        '
        Me.lvcNombre.Text = "NOMBRE"
        Me.lvcNombre.Width = 350
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = ""
        Me.ColumnHeader4.Width = 0
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = ""
        Me.ColumnHeader5.Width = 0
        '
        'TabPagePuntoVenta
        '
        Me.TabPagePuntoVenta.Controls.Add(Me.lvPuntos_de_venta)
        Me.TabPagePuntoVenta.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePuntoVenta.Name = "TabPagePuntoVenta"
        Me.TabPagePuntoVenta.Size = New System.Drawing.Size(768, 374)
        Me.TabPagePuntoVenta.TabIndex = 2
        Me.TabPagePuntoVenta.Text = "POR PUNTO DE VENTA"
        Me.TabPagePuntoVenta.UseVisualStyleBackColor = True
        '
        'lvPuntos_de_venta
        '
        Me.lvPuntos_de_venta.CheckBoxes = True
        Me.lvPuntos_de_venta.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader11, Me.ColumnHeader14})
        Me.lvPuntos_de_venta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvPuntos_de_venta.FullRowSelect = True
        Me.lvPuntos_de_venta.Name = "lvPuntos_de_venta"
        Me.lvPuntos_de_venta.UseCompatibleStateImageBehavior = False
        Me.lvPuntos_de_venta.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = ""
        Me.ColumnHeader7.Width = 25
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "PUNTO DE VENTA"
        Me.ColumnHeader11.Width = 110
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "OBSERVACIONES"
        Me.ColumnHeader14.Width = 300
        '
        'TabPageCondicionIVA
        '
        Me.TabPageCondicionIVA.Controls.Add(Me.lvCondicion_iva)
        Me.TabPageCondicionIVA.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCondicionIVA.Name = "TabPageCondicionIVA"
        Me.TabPageCondicionIVA.Size = New System.Drawing.Size(768, 374)
        Me.TabPageCondicionIVA.TabIndex = 3
        Me.TabPageCondicionIVA.Text = "POR CONDICION IVA"
        Me.TabPageCondicionIVA.UseVisualStyleBackColor = True
        '
        'lvCondicion_iva
        '
        Me.lvCondicion_iva.CheckBoxes = True
        Me.lvCondicion_iva.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvcAreas, Me.lvcCondicion_iva_tipo, Me.lvcCondicion_iva_descripcion})
        Me.lvCondicion_iva.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvCondicion_iva.FullRowSelect = True
        Me.lvCondicion_iva.Name = "lvCondicion_iva"
        Me.lvCondicion_iva.UseCompatibleStateImageBehavior = False
        Me.lvCondicion_iva.View = System.Windows.Forms.View.Details
        '
        'lvcAreas
        '
        Me.lvcAreas.Text = ""
        Me.lvcAreas.Width = 25
        '
        'lvcCondicion_iva_tipo
        '
        Me.lvcCondicion_iva_tipo.Text = "TIPO"
        Me.lvcCondicion_iva_tipo.Width = 60
        '
        'lvcCondicion_iva_descripcion
        '
        Me.lvcCondicion_iva_descripcion.Text = "DESCRIPCION"
        Me.lvcCondicion_iva_descripcion.Width = 300
        '
        'TabPageCondicionVenta
        '
        Me.TabPageCondicionVenta.Controls.Add(Me.lvCondicion_venta)
        Me.TabPageCondicionVenta.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCondicionVenta.Name = "TabPageCondicionVenta"
        Me.TabPageCondicionVenta.Size = New System.Drawing.Size(768, 374)
        Me.TabPageCondicionVenta.TabIndex = 4
        Me.TabPageCondicionVenta.Text = "POR CONDICION DE VENTA"
        Me.TabPageCondicionVenta.UseVisualStyleBackColor = True
        '
        'lvCondicion_venta
        '
        Me.lvCondicion_venta.CheckBoxes = True
        Me.lvCondicion_venta.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvCondicion_venta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvCondicion_venta.FullRowSelect = True
        Me.lvCondicion_venta.Name = "lvCondicion_venta"
        Me.lvCondicion_venta.UseCompatibleStateImageBehavior = False
        Me.lvCondicion_venta.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 25
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "TIPO"
        Me.ColumnHeader2.Width = 60
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "DESCRIPCION"
        Me.ColumnHeader3.Width = 300
        '
        'TabPageProvincia
        '
        Me.TabPageProvincia.Controls.Add(Me.lvPorProvincia)
        Me.TabPageProvincia.Location = New System.Drawing.Point(4, 22)
        Me.TabPageProvincia.Name = "TabPageProvincia"
        Me.TabPageProvincia.Size = New System.Drawing.Size(768, 374)
        Me.TabPageProvincia.TabIndex = 5
        Me.TabPageProvincia.Text = "POR PROVINCIA"
        Me.TabPageProvincia.UseVisualStyleBackColor = True
        '
        'lvPorProvincia
        '
        Me.lvPorProvincia.CheckBoxes = True
        Me.lvPorProvincia.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24})
        Me.lvPorProvincia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvPorProvincia.FullRowSelect = True
        Me.lvPorProvincia.Name = "lvPorProvincia"
        Me.lvPorProvincia.UseCompatibleStateImageBehavior = False
        Me.lvPorProvincia.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = ""
        Me.ColumnHeader22.Width = 25
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "CODIGO"
        Me.ColumnHeader23.Width = 60
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "PROVINCIA"
        Me.ColumnHeader24.Width = 300
        '
        'TabPageMes
        '
        Me.TabPageMes.Controls.Add(Me.lvPorMes)
        Me.TabPageMes.Location = New System.Drawing.Point(4, 22)
        Me.TabPageMes.Name = "TabPageMes"
        Me.TabPageMes.Size = New System.Drawing.Size(768, 374)
        Me.TabPageMes.TabIndex = 6
        Me.TabPageMes.Text = "POR MES"
        Me.TabPageMes.UseVisualStyleBackColor = True
        '
        'lvPorMes
        '
        Me.lvPorMes.CheckBoxes = True
        Me.lvPorMes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader9, Me.ColumnHeader18})
        Me.lvPorMes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvPorMes.FullRowSelect = True
        Me.lvPorMes.Name = "lvPorMes"
        Me.lvPorMes.UseCompatibleStateImageBehavior = False
        Me.lvPorMes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = ""
        Me.ColumnHeader6.Width = 25
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "MES"
        Me.ColumnHeader9.Width = 120
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = ""
        Me.ColumnHeader18.Width = 0
        '
        'TabPageVendedor
        '
        Me.TabPageVendedor.Controls.Add(Me.lvVendedores)
        Me.TabPageVendedor.Location = New System.Drawing.Point(4, 22)
        Me.TabPageVendedor.Name = "TabPageVendedor"
        Me.TabPageVendedor.Size = New System.Drawing.Size(768, 374)
        Me.TabPageVendedor.TabIndex = 7
        Me.TabPageVendedor.Text = "POR VENDEDOR"
        Me.TabPageVendedor.UseVisualStyleBackColor = True
        '
        'lvVendedores
        '
        Me.lvVendedores.CheckBoxes = True
        Me.lvVendedores.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.lvVendedores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvVendedores.FullRowSelect = True
        Me.lvVendedores.Name = "lvVendedores"
        Me.lvVendedores.UseCompatibleStateImageBehavior = False
        Me.lvVendedores.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = ""
        Me.ColumnHeader10.Width = 25
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "NUMERO"
        Me.ColumnHeader12.Width = 80
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "NOMBRE"
        Me.ColumnHeader13.Width = 300
        '
        'TabPageUnidadNegocio
        '
        Me.TabPageUnidadNegocio.Controls.Add(Me.lvUnidadNegocios)
        Me.TabPageUnidadNegocio.Location = New System.Drawing.Point(4, 22)
        Me.TabPageUnidadNegocio.Name = "TabPageUnidadNegocio"
        Me.TabPageUnidadNegocio.Size = New System.Drawing.Size(768, 374)
        Me.TabPageUnidadNegocio.TabIndex = 8
        Me.TabPageUnidadNegocio.Text = "POR UNIDAD DE NEGOCIO"
        Me.TabPageUnidadNegocio.UseVisualStyleBackColor = True
        '
        'lvUnidadNegocios
        '
        Me.lvUnidadNegocios.CheckBoxes = True
        Me.lvUnidadNegocios.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17})
        Me.lvUnidadNegocios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvUnidadNegocios.FullRowSelect = True
        Me.lvUnidadNegocios.Name = "lvUnidadNegocios"
        Me.lvUnidadNegocios.UseCompatibleStateImageBehavior = False
        Me.lvUnidadNegocios.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = ""
        Me.ColumnHeader15.Width = 25
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "NUMERO"
        Me.ColumnHeader16.Width = 80
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "DESCRIPCION"
        Me.ColumnHeader17.Width = 300
        '
        'TabPageEstablecimiento
        '
        Me.TabPageEstablecimiento.Controls.Add(Me.lvEstablecimiento)
        Me.TabPageEstablecimiento.Location = New System.Drawing.Point(4, 22)
        Me.TabPageEstablecimiento.Name = "TabPageEstablecimiento"
        Me.TabPageEstablecimiento.Size = New System.Drawing.Size(768, 374)
        Me.TabPageEstablecimiento.TabIndex = 9
        Me.TabPageEstablecimiento.Text = "POR ESTABLECIMIENTO"
        Me.TabPageEstablecimiento.UseVisualStyleBackColor = True
        '
        'lvEstablecimiento
        '
        Me.lvEstablecimiento.CheckBoxes = True
        Me.lvEstablecimiento.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21})
        Me.lvEstablecimiento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvEstablecimiento.FullRowSelect = True
        Me.lvEstablecimiento.Name = "lvEstablecimiento"
        Me.lvEstablecimiento.UseCompatibleStateImageBehavior = False
        Me.lvEstablecimiento.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = ""
        Me.ColumnHeader19.Width = 25
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "NUMERO"
        Me.ColumnHeader20.Width = 80
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "DESCRIPCION"
        Me.ColumnHeader21.Width = 300
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Todos los comprobantes del período, sin agrupar."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Marque la solapa del agrupamiento para elegir qué listar."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(15, 65)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = ""
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(713, 471)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalir.TabIndex = 2
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.TituloFiltroToolStripStatusLabel, Me.ProcesandoToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 500)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(800, 22)
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Text = "ESC = SALIR"
        '
        'TituloFiltroToolStripStatusLabel
        '
        Me.TituloFiltroToolStripStatusLabel.Name = "TituloFiltroToolStripStatusLabel"
        Me.TituloFiltroToolStripStatusLabel.Text = ""
        '
        'ProcesandoToolStripStatusLabel
        '
        Me.ProcesandoToolStripStatusLabel.Name = "ProcesandoToolStripStatusLabel"
        Me.ProcesandoToolStripStatusLabel.Text = ""
        '
        'frmListados_movimientos_ventas_facturas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(800, 522)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.dtpHasta)
        Me.Controls.Add(Me.txtFecha_hasta)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtpDesde)
        Me.Controls.Add(Me.txtFecha_desde)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "frmListados_movimientos_ventas_facturas"
        Me.Text = "LISTADOS > MOVIMIENTOS > VENTAS > FACTURAS"
        Me.TabPageNoAgrupado.ResumeLayout(False)
        Me.TabPageNoAgrupado.PerformLayout()
        Me.TabPageCliente.ResumeLayout(False)
        Me.TabPageCliente.PerformLayout()
        Me.TabPagePuntoVenta.ResumeLayout(False)
        Me.TabPagePuntoVenta.PerformLayout()
        Me.TabPageCondicionIVA.ResumeLayout(False)
        Me.TabPageCondicionIVA.PerformLayout()
        Me.TabPageCondicionVenta.ResumeLayout(False)
        Me.TabPageCondicionVenta.PerformLayout()
        Me.TabPageProvincia.ResumeLayout(False)
        Me.TabPageProvincia.PerformLayout()
        Me.TabPageMes.ResumeLayout(False)
        Me.TabPageMes.PerformLayout()
        Me.TabPageVendedor.ResumeLayout(False)
        Me.TabPageVendedor.PerformLayout()
        Me.TabPageUnidadNegocio.ResumeLayout(False)
        Me.TabPageUnidadNegocio.PerformLayout()
        Me.TabPageEstablecimiento.ResumeLayout(False)
        Me.TabPageEstablecimiento.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
