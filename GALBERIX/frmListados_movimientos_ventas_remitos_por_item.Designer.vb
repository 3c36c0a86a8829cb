Partial Class frmListados_movimientos_ventas_remitos_por_item
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListados_movimientos_ventas_remitos_por_item))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.PantallaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresoraToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExcelToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.FiltrosToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.BuscarParámetrosDeEncabezadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuscarParámetrosDeDetalleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.tc = New System.Windows.Forms.TabControl()
        Me.TabPageNoAgrupado = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPageFamilia = New System.Windows.Forms.TabPage()
        Me.lvFamilias = New System.Windows.Forms.ListView()
        Me.lvcAreas = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcCondicion_iva_tipo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcCondicion_iva_descripcion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageCliente = New System.Windows.Forms.TabPage()
        Me.lvClientes = New System.Windows.Forms.ListView()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.lvcNumero = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcNombre = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcTipo_destinatario = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcDescripcion_tipo_destinatario = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageVendedor = New System.Windows.Forms.TabPage()
        Me.lvVendedores = New System.Windows.Forms.ListView()
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageTiposDestinatario = New System.Windows.Forms.TabPage()
        Me.lvTiposDestinatario = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageEstablecimiento = New System.Windows.Forms.TabPage()
        Me.lvEstablecimiento = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageAlmacen = New System.Windows.Forms.TabPage()
        Me.lvAlmacen = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.TabPageNoAgrupado.SuspendLayout()
        Me.TabPageFamilia.SuspendLayout()
        Me.TabPageCliente.SuspendLayout()
        Me.TabPageVendedor.SuspendLayout()
        Me.TabPageTiposDestinatario.SuspendLayout()
        Me.TabPageEstablecimiento.SuspendLayout()
        Me.TabPageAlmacen.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(984, 33)
        Me.Label3.TabIndex = 10120
        Me.Label3.Text = "REMITOS POR ÍTEM"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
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
        'FiltrosToolStripDropDownButton
        '
        Me.FiltrosToolStripDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuscarParámetrosDeEncabezadoToolStripMenuItem, Me.BuscarParámetrosDeDetalleToolStripMenuItem})
        Me.FiltrosToolStripDropDownButton.Image = My.Resources.Resources.CP_09
        Me.FiltrosToolStripDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FiltrosToolStripDropDownButton.Name = "FiltrosToolStripDropDownButton"
        Me.FiltrosToolStripDropDownButton.Size = New System.Drawing.Size(71, 22)
        Me.FiltrosToolStripDropDownButton.Text = "&Buscar"
        '
        'BuscarParámetrosDeEncabezadoToolStripMenuItem
        '
        Me.BuscarParámetrosDeEncabezadoToolStripMenuItem.Name = "BuscarParámetrosDeEncabezadoToolStripMenuItem"
        Me.BuscarParámetrosDeEncabezadoToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.BuscarParámetrosDeEncabezadoToolStripMenuItem.Text = "Parámetros de remitos"
        '
        'BuscarParámetrosDeDetalleToolStripMenuItem
        '
        Me.BuscarParámetrosDeDetalleToolStripMenuItem.Name = "BuscarParámetrosDeDetalleToolStripMenuItem"
        Me.BuscarParámetrosDeDetalleToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.BuscarParámetrosDeDetalleToolStripMenuItem.Text = "Parámetros de Item"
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
        Me.dtpHasta.Location = New System.Drawing.Point(419, 73)
        Me.dtpHasta.Name = "dtpHasta"
        Me.dtpHasta.Size = New System.Drawing.Size(19, 20)
        Me.dtpHasta.TabIndex = 2
        '
        'txtFecha_hasta
        '
        Me.txtFecha_hasta.Location = New System.Drawing.Point(353, 73)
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
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(291, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "HASTA"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(3, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "DESDE"
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(0, 700)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(100, 27)
        Me.cmdSalir.TabIndex = 10122
        Me.cmdSalir.Text = "&Salir                "
        Me.cmdSalir.UseVisualStyleBackColor = True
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
        'tc
        '
        Me.tc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tc.Controls.Add(Me.TabPageNoAgrupado)
        Me.tc.Controls.Add(Me.TabPageFamilia)
        Me.tc.Controls.Add(Me.TabPageCliente)
        Me.tc.Controls.Add(Me.TabPageVendedor)
        Me.tc.Controls.Add(Me.TabPageTiposDestinatario)
        Me.tc.Controls.Add(Me.TabPageEstablecimiento)
        Me.tc.Controls.Add(Me.TabPageAlmacen)
        Me.tc.Location = New System.Drawing.Point(6, 117)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(978, 388)
        Me.tc.TabIndex = 10134
        '
        'TabPageNoAgrupado
        '
        Me.TabPageNoAgrupado.Controls.Add(Me.Label2)
        Me.TabPageNoAgrupado.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNoAgrupado.Name = "TabPageNoAgrupado"
        Me.TabPageNoAgrupado.Size = New System.Drawing.Size(970, 362)
        Me.TabPageNoAgrupado.TabIndex = 4
        Me.TabPageNoAgrupado.Text = "No agrupado"
        Me.TabPageNoAgrupado.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(17, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(299, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "No agrupado lista todos los movimientos sin parcializar totales."
        '
        'TabPageFamilia
        '
        Me.TabPageFamilia.Controls.Add(Me.lvFamilias)
        Me.TabPageFamilia.Location = New System.Drawing.Point(4, 22)
        Me.TabPageFamilia.Name = "TabPageFamilia"
        Me.TabPageFamilia.Size = New System.Drawing.Size(970, 362)
        Me.TabPageFamilia.TabIndex = 5
        Me.TabPageFamilia.Text = "Por familia de producto"
        Me.TabPageFamilia.UseVisualStyleBackColor = True
        '
        'lvFamilias
        '
        Me.lvFamilias.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvFamilias.CheckBoxes = True
        Me.lvFamilias.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvcAreas, Me.lvcCondicion_iva_tipo, Me.lvcCondicion_iva_descripcion})
        Me.lvFamilias.FullRowSelect = True
        Me.lvFamilias.GridLines = True
        Me.lvFamilias.HideSelection = False
        Me.lvFamilias.Location = New System.Drawing.Point(3, 3)
        Me.lvFamilias.Name = "lvFamilias"
        Me.lvFamilias.Size = New System.Drawing.Size(949, 356)
        Me.lvFamilias.TabIndex = 90
        Me.lvFamilias.UseCompatibleStateImageBehavior = False
        Me.lvFamilias.View = System.Windows.Forms.View.Details
        '
        'lvcAreas
        '
        Me.lvcAreas.Text = ""
        Me.lvcAreas.Width = 30
        '
        'lvcCondicion_iva_tipo
        '
        Me.lvcCondicion_iva_tipo.Text = "CODIGO"
        Me.lvcCondicion_iva_tipo.Width = 100
        '
        'lvcCondicion_iva_descripcion
        '
        Me.lvcCondicion_iva_descripcion.Text = "DESCRIPCION"
        Me.lvcCondicion_iva_descripcion.Width = 300
        '
        'TabPageCliente
        '
        Me.TabPageCliente.Controls.Add(Me.lvClientes)
        Me.TabPageCliente.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCliente.Name = "TabPageCliente"
        Me.TabPageCliente.Size = New System.Drawing.Size(970, 362)
        Me.TabPageCliente.TabIndex = 7
        Me.TabPageCliente.Text = "Por cliente"
        Me.TabPageCliente.UseVisualStyleBackColor = True
        '
        'lvClientes
        '
        Me.lvClientes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvClientes.CheckBoxes = True
        Me.lvClientes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.lvcNumero, Me.lvcNombre, Me.lvcTipo_destinatario, Me.lvcDescripcion_tipo_destinatario})
        Me.lvClientes.FullRowSelect = True
        Me.lvClientes.GridLines = True
        Me.lvClientes.HideSelection = False
        Me.lvClientes.Location = New System.Drawing.Point(3, 3)
        Me.lvClientes.Name = "lvClientes"
        Me.lvClientes.Size = New System.Drawing.Size(959, 356)
        Me.lvClientes.TabIndex = 92
        Me.lvClientes.UseCompatibleStateImageBehavior = False
        Me.lvClientes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = ""
        Me.ColumnHeader8.Width = 20
        '
        'lvcNumero
        '
        Me.lvcNumero.Text = "NUMERO"
        Me.lvcNumero.Width = 100
        '
        'lvcNombre
        '
        Me.lvcNombre.Text = "NOMBRE"
        Me.lvcNombre.Width = 400
        '
        'lvcTipo_destinatario
        '
        Me.lvcTipo_destinatario.Width = 0
        '
        'lvcDescripcion_tipo_destinatario
        '
        Me.lvcDescripcion_tipo_destinatario.Text = "TIPO DESTINO"
        Me.lvcDescripcion_tipo_destinatario.Width = 300
        '
        'TabPageVendedor
        '
        Me.TabPageVendedor.Controls.Add(Me.lvVendedores)
        Me.TabPageVendedor.Location = New System.Drawing.Point(4, 22)
        Me.TabPageVendedor.Name = "TabPageVendedor"
        Me.TabPageVendedor.Size = New System.Drawing.Size(970, 362)
        Me.TabPageVendedor.TabIndex = 6
        Me.TabPageVendedor.Text = "Por vendedor"
        Me.TabPageVendedor.UseVisualStyleBackColor = True
        '
        'lvVendedores
        '
        Me.lvVendedores.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvVendedores.CheckBoxes = True
        Me.lvVendedores.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.lvVendedores.FullRowSelect = True
        Me.lvVendedores.GridLines = True
        Me.lvVendedores.HideSelection = False
        Me.lvVendedores.Location = New System.Drawing.Point(3, 4)
        Me.lvVendedores.Name = "lvVendedores"
        Me.lvVendedores.Size = New System.Drawing.Size(949, 355)
        Me.lvVendedores.TabIndex = 93
        Me.lvVendedores.UseCompatibleStateImageBehavior = False
        Me.lvVendedores.View = System.Windows.Forms.View.Details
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
        'TabPageTiposDestinatario
        '
        Me.TabPageTiposDestinatario.Controls.Add(Me.lvTiposDestinatario)
        Me.TabPageTiposDestinatario.Location = New System.Drawing.Point(4, 22)
        Me.TabPageTiposDestinatario.Name = "TabPageTiposDestinatario"
        Me.TabPageTiposDestinatario.Size = New System.Drawing.Size(970, 362)
        Me.TabPageTiposDestinatario.TabIndex = 8
        Me.TabPageTiposDestinatario.Text = "Tipo destino"
        Me.TabPageTiposDestinatario.UseVisualStyleBackColor = True
        '
        'lvTiposDestinatario
        '
        Me.lvTiposDestinatario.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvTiposDestinatario.CheckBoxes = True
        Me.lvTiposDestinatario.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvTiposDestinatario.FullRowSelect = True
        Me.lvTiposDestinatario.GridLines = True
        Me.lvTiposDestinatario.HideSelection = False
        Me.lvTiposDestinatario.Location = New System.Drawing.Point(3, 4)
        Me.lvTiposDestinatario.Name = "lvTiposDestinatario"
        Me.lvTiposDestinatario.Size = New System.Drawing.Size(964, 355)
        Me.lvTiposDestinatario.TabIndex = 94
        Me.lvTiposDestinatario.UseCompatibleStateImageBehavior = False
        Me.lvTiposDestinatario.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 30
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "TIPO"
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "DESCRIPCION"
        Me.ColumnHeader3.Width = 400
        '
        'TabPageEstablecimiento
        '
        Me.TabPageEstablecimiento.Controls.Add(Me.lvEstablecimiento)
        Me.TabPageEstablecimiento.Location = New System.Drawing.Point(4, 22)
        Me.TabPageEstablecimiento.Name = "TabPageEstablecimiento"
        Me.TabPageEstablecimiento.Size = New System.Drawing.Size(970, 362)
        Me.TabPageEstablecimiento.TabIndex = 9
        Me.TabPageEstablecimiento.Text = "Por establecimiento"
        Me.TabPageEstablecimiento.UseVisualStyleBackColor = True
        '
        'lvEstablecimiento
        '
        Me.lvEstablecimiento.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvEstablecimiento.CheckBoxes = True
        Me.lvEstablecimiento.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lvEstablecimiento.FullRowSelect = True
        Me.lvEstablecimiento.GridLines = True
        Me.lvEstablecimiento.HideSelection = False
        Me.lvEstablecimiento.Location = New System.Drawing.Point(2, 3)
        Me.lvEstablecimiento.Name = "lvEstablecimiento"
        Me.lvEstablecimiento.Size = New System.Drawing.Size(968, 359)
        Me.lvEstablecimiento.TabIndex = 95
        Me.lvEstablecimiento.UseCompatibleStateImageBehavior = False
        Me.lvEstablecimiento.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = ""
        Me.ColumnHeader4.Width = 30
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "NUMRO"
        Me.ColumnHeader5.Width = 120
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "DESCRIPCION"
        Me.ColumnHeader6.Width = 400
        '
        'TabPageAlmacen
        '
        Me.TabPageAlmacen.Controls.Add(Me.lvAlmacen)
        Me.TabPageAlmacen.Location = New System.Drawing.Point(4, 22)
        Me.TabPageAlmacen.Name = "TabPageAlmacen"
        Me.TabPageAlmacen.Size = New System.Drawing.Size(970, 362)
        Me.TabPageAlmacen.TabIndex = 10
        Me.TabPageAlmacen.Text = "Por almacén"
        Me.TabPageAlmacen.UseVisualStyleBackColor = True
        '
        'lvAlmacen
        '
        Me.lvAlmacen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvAlmacen.CheckBoxes = True
        Me.lvAlmacen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader9, Me.ColumnHeader11})
        Me.lvAlmacen.FullRowSelect = True
        Me.lvAlmacen.GridLines = True
        Me.lvAlmacen.HideSelection = False
        Me.lvAlmacen.Location = New System.Drawing.Point(1, 2)
        Me.lvAlmacen.Name = "lvAlmacen"
        Me.lvAlmacen.Size = New System.Drawing.Size(968, 359)
        Me.lvAlmacen.TabIndex = 96
        Me.lvAlmacen.UseCompatibleStateImageBehavior = False
        Me.lvAlmacen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = ""
        Me.ColumnHeader7.Width = 30
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "NUMRO"
        Me.ColumnHeader9.Width = 120
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "DESCRIPCION"
        Me.ColumnHeader11.Width = 400
        '
        'frmListados_movimientos_ventas_remitos_por_item
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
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
        Me.Name = "frmListados_movimientos_ventas_remitos_por_item"
        Me.Text = "Remitos por Item"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.TabPageNoAgrupado.ResumeLayout(False)
        Me.TabPageNoAgrupado.PerformLayout()
        Me.TabPageFamilia.ResumeLayout(False)
        Me.TabPageCliente.ResumeLayout(False)
        Me.TabPageVendedor.ResumeLayout(False)
        Me.TabPageTiposDestinatario.ResumeLayout(False)
        Me.TabPageEstablecimiento.ResumeLayout(False)
        Me.TabPageAlmacen.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
