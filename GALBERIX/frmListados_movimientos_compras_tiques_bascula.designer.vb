Partial Class frmListados_movimientos_compras_tiques_bascula
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListados_movimientos_compras_tiques_bascula))
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ActualizarToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.PantallaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresoraToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExcelToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarToolStripDropDownButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionarTodoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeseleccionarTodoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TituloFiltroToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProcesandoToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.TabPageProveedor = New System.Windows.Forms.TabPage()
        Me.lvProveedores = New System.Windows.Forms.ListView()
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageMateriaPrima = New System.Windows.Forms.TabPage()
        Me.lvMateriaPrima = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageCuadrillero = New System.Windows.Forms.TabPage()
        Me.lvCuadrilleros = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageChacra = New System.Windows.Forms.TabPage()
        Me.lvChacra = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageMes = New System.Windows.Forms.TabPage()
        Me.lvMeses = New System.Windows.Forms.ListView()
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageBascula = New System.Windows.Forms.TabPage()
        Me.lvBascula = New System.Windows.Forms.ListView()
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageGrupo1 = New System.Windows.Forms.TabPage()
        Me.lvGrupo1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageNoAgrupado = New System.Windows.Forms.TabPage()
        Me.dtpHasta = New System.Windows.Forms.DateTimePicker()
        Me.dtpDesde = New System.Windows.Forms.DateTimePicker()
        Me.txtFecha_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFecha_desde = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.TabPageProveedor.SuspendLayout()
        Me.TabPageMateriaPrima.SuspendLayout()
        Me.TabPageCuadrillero.SuspendLayout()
        Me.TabPageChacra.SuspendLayout()
        Me.TabPageMes.SuspendLayout()
        Me.TabPageBascula.SuspendLayout()
        Me.TabPageGrupo1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(0, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(984, 33)
        Me.Label19.TabIndex = 10076
        Me.Label19.Text = "LISTADO DE TIQUES DE BASCULA"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActualizarToolStripButton1, Me.ToolStripSeparator6, Me.PantallaToolStripButton, Me.ToolStripSeparator10, Me.ImpresoraToolStripButton, Me.ToolStripSeparator1, Me.ExcelToolStripButton, Me.ToolStripSeparator2, Me.BuscarToolStripDropDownButton, Me.ToolStripSeparator3, Me.SeleccionarTodoToolStripButton, Me.ToolStripSeparator4, Me.DeseleccionarTodoToolStripButton, Me.ToolStripSeparator5, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 10077
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ActualizarToolStripButton1
        '
        Me.ActualizarToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.RefreshArrow_Blue
        Me.ActualizarToolStripButton1.ImageTransparentColor = System.Drawing.Color.Linen
        Me.ActualizarToolStripButton1.Name = "ActualizarToolStripButton1"
        Me.ActualizarToolStripButton1.Size = New System.Drawing.Size(79, 22)
        Me.ActualizarToolStripButton1.Text = "&Actualizar"
        Me.ActualizarToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BuscarToolStripDropDownButton
        '
        Me.BuscarToolStripDropDownButton.Image = Global.GALBERIX.My.Resources.Resources.CP_09
        Me.BuscarToolStripDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BuscarToolStripDropDownButton.Name = "BuscarToolStripDropDownButton"
        Me.BuscarToolStripDropDownButton.Size = New System.Drawing.Size(62, 22)
        Me.BuscarToolStripDropDownButton.Text = "&Buscar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'SeleccionarTodoToolStripButton
        '
        Me.SeleccionarTodoToolStripButton.Image = Global.GALBERIX.My.Resources.Resources.check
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
        Me.DeseleccionarTodoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeseleccionarTodoToolStripButton.Name = "DeseleccionarTodoToolStripButton"
        Me.DeseleccionarTodoToolStripButton.Size = New System.Drawing.Size(119, 22)
        Me.DeseleccionarTodoToolStripButton.Text = "Seleccionar ninguno"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Image = Global.GALBERIX.My.Resources.Resources.shell32_221
        Me.SalirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton.Text = "&Salir"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.TituloFiltroToolStripStatusLabel, Me.ProcesandoToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 508)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
        Me.StatusStrip1.TabIndex = 10134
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
        'tc
        '
        Me.tc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tc.Controls.Add(Me.TabPageProveedor)
        Me.tc.Controls.Add(Me.TabPageGrupo1)
        Me.tc.Controls.Add(Me.TabPageMateriaPrima)
        Me.tc.Controls.Add(Me.TabPageCuadrillero)
        Me.tc.Controls.Add(Me.TabPageChacra)
        Me.tc.Controls.Add(Me.TabPageMes)
        Me.tc.Controls.Add(Me.TabPageBascula)
        Me.tc.Controls.Add(Me.TabPageNoAgrupado)
        Me.tc.Location = New System.Drawing.Point(16, 112)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(956, 393)
        Me.tc.TabIndex = 2
        '
        'TabPageProveedor
        '
        Me.TabPageProveedor.Controls.Add(Me.lvProveedores)
        Me.TabPageProveedor.Location = New System.Drawing.Point(4, 22)
        Me.TabPageProveedor.Name = "TabPageProveedor"
        Me.TabPageProveedor.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageProveedor.Size = New System.Drawing.Size(948, 367)
        Me.TabPageProveedor.TabIndex = 0
        Me.TabPageProveedor.Text = "Por proveedor"
        Me.TabPageProveedor.UseVisualStyleBackColor = True
        '
        'lvProveedores
        '
        Me.lvProveedores.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvProveedores.CheckBoxes = True
        Me.lvProveedores.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.lvProveedores.FullRowSelect = True
        Me.lvProveedores.GridLines = True
        Me.lvProveedores.HideSelection = False
        Me.lvProveedores.Location = New System.Drawing.Point(3, 6)
        Me.lvProveedores.Name = "lvProveedores"
        Me.lvProveedores.Size = New System.Drawing.Size(939, 355)
        Me.lvProveedores.TabIndex = 93
        Me.lvProveedores.UseCompatibleStateImageBehavior = False
        Me.lvProveedores.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = ""
        Me.ColumnHeader10.Width = 30
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Nº DE VENDEDOR"
        Me.ColumnHeader12.Width = 120
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "NOMBRE"
        Me.ColumnHeader13.Width = 400
        '
        'TabPageMateriaPrima
        '
        Me.TabPageMateriaPrima.Controls.Add(Me.lvMateriaPrima)
        Me.TabPageMateriaPrima.Location = New System.Drawing.Point(4, 22)
        Me.TabPageMateriaPrima.Name = "TabPageMateriaPrima"
        Me.TabPageMateriaPrima.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageMateriaPrima.Size = New System.Drawing.Size(948, 367)
        Me.TabPageMateriaPrima.TabIndex = 1
        Me.TabPageMateriaPrima.Text = "Por materia prima"
        Me.TabPageMateriaPrima.UseVisualStyleBackColor = True
        '
        'lvMateriaPrima
        '
        Me.lvMateriaPrima.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvMateriaPrima.CheckBoxes = True
        Me.lvMateriaPrima.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvMateriaPrima.FullRowSelect = True
        Me.lvMateriaPrima.GridLines = True
        Me.lvMateriaPrima.HideSelection = False
        Me.lvMateriaPrima.Location = New System.Drawing.Point(6, 6)
        Me.lvMateriaPrima.Name = "lvMateriaPrima"
        Me.lvMateriaPrima.Size = New System.Drawing.Size(936, 399)
        Me.lvMateriaPrima.TabIndex = 91
        Me.lvMateriaPrima.UseCompatibleStateImageBehavior = False
        Me.lvMateriaPrima.View = System.Windows.Forms.View.Details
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
        'TabPageCuadrillero
        '
        Me.TabPageCuadrillero.Controls.Add(Me.lvCuadrilleros)
        Me.TabPageCuadrillero.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCuadrillero.Name = "TabPageCuadrillero"
        Me.TabPageCuadrillero.Size = New System.Drawing.Size(948, 367)
        Me.TabPageCuadrillero.TabIndex = 2
        Me.TabPageCuadrillero.Text = "Cuadrillero"
        Me.TabPageCuadrillero.UseVisualStyleBackColor = True
        '
        'lvCuadrilleros
        '
        Me.lvCuadrilleros.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvCuadrilleros.CheckBoxes = True
        Me.lvCuadrilleros.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lvCuadrilleros.FullRowSelect = True
        Me.lvCuadrilleros.GridLines = True
        Me.lvCuadrilleros.HideSelection = False
        Me.lvCuadrilleros.Location = New System.Drawing.Point(6, 3)
        Me.lvCuadrilleros.Name = "lvCuadrilleros"
        Me.lvCuadrilleros.Size = New System.Drawing.Size(939, 402)
        Me.lvCuadrilleros.TabIndex = 94
        Me.lvCuadrilleros.UseCompatibleStateImageBehavior = False
        Me.lvCuadrilleros.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = ""
        Me.ColumnHeader4.Width = 30
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Nº DE CUADRILLERO"
        Me.ColumnHeader5.Width = 120
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "NOMBRE"
        Me.ColumnHeader6.Width = 400
        '
        'TabPageChacra
        '
        Me.TabPageChacra.Controls.Add(Me.lvChacra)
        Me.TabPageChacra.Location = New System.Drawing.Point(4, 22)
        Me.TabPageChacra.Name = "TabPageChacra"
        Me.TabPageChacra.Size = New System.Drawing.Size(948, 367)
        Me.TabPageChacra.TabIndex = 3
        Me.TabPageChacra.Text = "Por chacra propia"
        Me.TabPageChacra.UseVisualStyleBackColor = True
        '
        'lvChacra
        '
        Me.lvChacra.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvChacra.CheckBoxes = True
        Me.lvChacra.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.lvChacra.FullRowSelect = True
        Me.lvChacra.GridLines = True
        Me.lvChacra.HideSelection = False
        Me.lvChacra.Location = New System.Drawing.Point(5, 6)
        Me.lvChacra.Name = "lvChacra"
        Me.lvChacra.Size = New System.Drawing.Size(939, 361)
        Me.lvChacra.TabIndex = 94
        Me.lvChacra.UseCompatibleStateImageBehavior = False
        Me.lvChacra.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = ""
        Me.ColumnHeader7.Width = 30
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Nº DE CHACRA"
        Me.ColumnHeader8.Width = 120
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "DESCRIPCION"
        Me.ColumnHeader9.Width = 400
        '
        'TabPageMes
        '
        Me.TabPageMes.Controls.Add(Me.lvMeses)
        Me.TabPageMes.Location = New System.Drawing.Point(4, 22)
        Me.TabPageMes.Name = "TabPageMes"
        Me.TabPageMes.Size = New System.Drawing.Size(948, 367)
        Me.TabPageMes.TabIndex = 5
        Me.TabPageMes.Text = "Por mes"
        Me.TabPageMes.UseVisualStyleBackColor = True
        '
        'lvMeses
        '
        Me.lvMeses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvMeses.CheckBoxes = True
        Me.lvMeses.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader14})
        Me.lvMeses.FullRowSelect = True
        Me.lvMeses.GridLines = True
        Me.lvMeses.HideSelection = False
        Me.lvMeses.Location = New System.Drawing.Point(3, 3)
        Me.lvMeses.Name = "lvMeses"
        Me.lvMeses.Size = New System.Drawing.Size(942, 367)
        Me.lvMeses.TabIndex = 92
        Me.lvMeses.UseCompatibleStateImageBehavior = False
        Me.lvMeses.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = ""
        Me.ColumnHeader11.Width = 30
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "MES"
        Me.ColumnHeader14.Width = 100
        '
        'TabPageBascula
        '
        Me.TabPageBascula.Controls.Add(Me.lvBascula)
        Me.TabPageBascula.Location = New System.Drawing.Point(4, 22)
        Me.TabPageBascula.Name = "TabPageBascula"
        Me.TabPageBascula.Size = New System.Drawing.Size(948, 367)
        Me.TabPageBascula.TabIndex = 6
        Me.TabPageBascula.Text = "Por bascula"
        Me.TabPageBascula.UseVisualStyleBackColor = True
        '
        'lvBascula
        '
        Me.lvBascula.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvBascula.CheckBoxes = True
        Me.lvBascula.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20})
        Me.lvBascula.FullRowSelect = True
        Me.lvBascula.GridLines = True
        Me.lvBascula.HideSelection = False
        Me.lvBascula.Location = New System.Drawing.Point(5, 3)
        Me.lvBascula.Name = "lvBascula"
        Me.lvBascula.Size = New System.Drawing.Size(939, 361)
        Me.lvBascula.TabIndex = 95
        Me.lvBascula.UseCompatibleStateImageBehavior = False
        Me.lvBascula.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = ""
        Me.ColumnHeader18.Width = 30
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Nº DE BASCULA"
        Me.ColumnHeader19.Width = 120
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "DESCRIPCION"
        Me.ColumnHeader20.Width = 400
        '
        'TabPageGrupo1
        '
        Me.TabPageGrupo1.Controls.Add(Me.lvGrupo1)
        Me.TabPageGrupo1.Location = New System.Drawing.Point(4, 22)
        Me.TabPageGrupo1.Name = "TabPageGrupo1"
        Me.TabPageGrupo1.Size = New System.Drawing.Size(948, 367)
        Me.TabPageGrupo1.TabIndex = 4
        Me.TabPageGrupo1.Text = "Proveedor y Grupo 1"
        Me.TabPageGrupo1.UseVisualStyleBackColor = True
        '
        'lvGrupo1
        '
        Me.lvGrupo1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvGrupo1.CheckBoxes = True
        Me.lvGrupo1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader15, Me.ColumnHeader17})
        Me.lvGrupo1.FullRowSelect = True
        Me.lvGrupo1.GridLines = True
        Me.lvGrupo1.HideSelection = False
        Me.lvGrupo1.Location = New System.Drawing.Point(5, 3)
        Me.lvGrupo1.Name = "lvGrupo1"
        Me.lvGrupo1.Size = New System.Drawing.Size(939, 361)
        Me.lvGrupo1.TabIndex = 95
        Me.lvGrupo1.UseCompatibleStateImageBehavior = False
        Me.lvGrupo1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = ""
        Me.ColumnHeader15.Width = 30
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "DESCRIPCION"
        Me.ColumnHeader17.Width = 400
        '
        'TabPageNoAgrupado
        '
        Me.TabPageNoAgrupado.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNoAgrupado.Name = "TabPageNoAgrupado"
        Me.TabPageNoAgrupado.Size = New System.Drawing.Size(948, 367)
        Me.TabPageNoAgrupado.TabIndex = 7
        Me.TabPageNoAgrupado.Text = "No agrupado"
        Me.TabPageNoAgrupado.UseVisualStyleBackColor = True
        '
        'dtpHasta
        '
        Me.dtpHasta.CustomFormat = "dd/MM/yyyy"
        Me.dtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHasta.Location = New System.Drawing.Point(341, 71)
        Me.dtpHasta.Name = "dtpHasta"
        Me.dtpHasta.Size = New System.Drawing.Size(19, 20)
        Me.dtpHasta.TabIndex = 10141
        '
        'dtpDesde
        '
        Me.dtpDesde.CustomFormat = "dd/MM/yyyy"
        Me.dtpDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDesde.Location = New System.Drawing.Point(147, 71)
        Me.dtpDesde.Name = "dtpDesde"
        Me.dtpDesde.Size = New System.Drawing.Size(19, 20)
        Me.dtpDesde.TabIndex = 10140
        '
        'txtFecha_hasta
        '
        Me.txtFecha_hasta.Location = New System.Drawing.Point(274, 71)
        Me.txtFecha_hasta.Mask = "00/00/0000"
        Me.txtFecha_hasta.Name = "txtFecha_hasta"
        Me.txtFecha_hasta.Size = New System.Drawing.Size(86, 20)
        Me.txtFecha_hasta.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(223, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 10139
        Me.Label2.Text = "HASTA"
        '
        'txtFecha_desde
        '
        Me.txtFecha_desde.Location = New System.Drawing.Point(81, 71)
        Me.txtFecha_desde.Mask = "00/00/0000"
        Me.txtFecha_desde.Name = "txtFecha_desde"
        Me.txtFecha_desde.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_desde.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(20, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 10138
        Me.Label4.Text = "DESDE"
        '
        'frmListados_movimientos_compras_tiques_bascula
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(984, 532)
        Me.Controls.Add(Me.dtpHasta)
        Me.Controls.Add(Me.dtpDesde)
        Me.Controls.Add(Me.txtFecha_hasta)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFecha_desde)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label19)
        Me.KeyPreview = True
        Me.Name = "frmListados_movimientos_compras_tiques_bascula"
        Me.Text = "Listado de tiques de báscula"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.TabPageProveedor.ResumeLayout(False)
        Me.TabPageMateriaPrima.ResumeLayout(False)
        Me.TabPageCuadrillero.ResumeLayout(False)
        Me.TabPageChacra.ResumeLayout(False)
        Me.TabPageMes.ResumeLayout(False)
        Me.TabPageBascula.ResumeLayout(False)
        Me.TabPageGrupo1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
End Class
