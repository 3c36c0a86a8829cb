<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_stock_transacciones
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_stock_transacciones))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NuevoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.FiltroHoyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEstaSemanaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteMesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteAñoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarParametrizadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConsultasToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AjusteAutomáticoDeStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.AjusteAutomaticoToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerToolStripButton3 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.VerCuadricualaUsuarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerCuadriculaPredeterminadaToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerGuardarCuadriculaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NuevoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RegistrosToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgcRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_comprobante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcComprobante_letra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcComprobante_numero1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcComprobante_numero2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcF_alta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcF_modi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoToolStripButton, Me.ToolStripSeparator1, Me.ModificarToolStripButton, Me.ToolStripSeparator2, Me.BorrarToolStripButton, Me.ToolStripSeparator3, Me.BuscarToolStripDropDownButton, Me.ToolStripSeparator4, Me.ConsultasToolStripDropDownButton1, Me.ToolStripSeparator6, Me.AjusteAutomaticoToolStripButton1, Me.ToolStripSeparator9, Me.VerToolStripButton3, Me.ToolStripSeparator5, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(1, 37)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1243, 25)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'NuevoToolStripButton
        '
        Me.NuevoToolStripButton.Image = CType(resources.GetObject("NuevoToolStripButton.Image"), System.Drawing.Image)
        Me.NuevoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NuevoToolStripButton.Name = "NuevoToolStripButton"
        Me.NuevoToolStripButton.Size = New System.Drawing.Size(62, 22)
        Me.NuevoToolStripButton.Text = "&Nuevo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ModificarToolStripButton
        '
        Me.ModificarToolStripButton.Image = My.Resources.Resources.pencil
        Me.ModificarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarToolStripButton.Name = "ModificarToolStripButton"
        Me.ModificarToolStripButton.Size = New System.Drawing.Size(78, 22)
        Me.ModificarToolStripButton.Text = "&Modificar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BorrarToolStripButton
        '
        Me.BorrarToolStripButton.Image = My.Resources.Resources.Cancelar
        Me.BorrarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BorrarToolStripButton.Name = "BorrarToolStripButton"
        Me.BorrarToolStripButton.Size = New System.Drawing.Size(59, 22)
        Me.BorrarToolStripButton.Text = "&Borrar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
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
        Me.BuscarParametrizadoToolStripMenuItem.Name = "BuscarParametrizadoToolStripMenuItem"
        Me.BuscarParametrizadoToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.BuscarParametrizadoToolStripMenuItem.Text = "&Parametrizado"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ConsultasToolStripDropDownButton1
        '
        Me.ConsultasToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AjusteAutomáticoDeStockToolStripMenuItem})
        Me.ConsultasToolStripDropDownButton1.Image = My.Resources.Resources.pen_blue
        Me.ConsultasToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ConsultasToolStripDropDownButton1.Name = "ConsultasToolStripDropDownButton1"
        Me.ConsultasToolStripDropDownButton1.Size = New System.Drawing.Size(88, 22)
        Me.ConsultasToolStripDropDownButton1.Text = "&Consultas"
        '
        'AjusteAutomáticoDeStockToolStripMenuItem
        '
        Me.AjusteAutomáticoDeStockToolStripMenuItem.Name = "AjusteAutomáticoDeStockToolStripMenuItem"
        Me.AjusteAutomáticoDeStockToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.AjusteAutomáticoDeStockToolStripMenuItem.Text = "&Ajuste automático de stock"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'AjusteAutomaticoToolStripButton1
        '
        Me.AjusteAutomaticoToolStripButton1.Image = CType(resources.GetObject("AjusteAutomaticoToolStripButton1.Image"), System.Drawing.Image)
        Me.AjusteAutomaticoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AjusteAutomaticoToolStripButton1.Name = "AjusteAutomaticoToolStripButton1"
        Me.AjusteAutomaticoToolStripButton1.Size = New System.Drawing.Size(172, 22)
        Me.AjusteAutomaticoToolStripButton1.Text = "&Ajuste automático de Stock"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'VerToolStripButton3
        '
        Me.VerToolStripButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerCuadricualaUsuarioToolStripMenuItem, Me.VerCuadriculaPredeterminadaToolStripMenuItem2, Me.ToolStripSeparator15, Me.VerGuardarCuadriculaToolStripMenuItem})
        Me.VerToolStripButton3.Image = My.Resources.Resources.photo_scenery
        Me.VerToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VerToolStripButton3.Name = "VerToolStripButton3"
        Me.VerToolStripButton3.Size = New System.Drawing.Size(52, 22)
        Me.VerToolStripButton3.Text = "Ver"
        '
        'VerCuadricualaUsuarioToolStripMenuItem
        '
        Me.VerCuadricualaUsuarioToolStripMenuItem.Image = My.Resources.Resources.table_view
        Me.VerCuadricualaUsuarioToolStripMenuItem.Name = "VerCuadricualaUsuarioToolStripMenuItem"
        Me.VerCuadricualaUsuarioToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.VerCuadricualaUsuarioToolStripMenuItem.Text = "&Cuadrícula del usuario"
        '
        'VerCuadriculaPredeterminadaToolStripMenuItem2
        '
        Me.VerCuadriculaPredeterminadaToolStripMenuItem2.Image = My.Resources.Resources.table_sql
        Me.VerCuadriculaPredeterminadaToolStripMenuItem2.Name = "VerCuadriculaPredeterminadaToolStripMenuItem2"
        Me.VerCuadriculaPredeterminadaToolStripMenuItem2.Size = New System.Drawing.Size(235, 22)
        Me.VerCuadriculaPredeterminadaToolStripMenuItem2.Text = "&Cuadrícula predeterminada"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(232, 6)
        '
        'VerGuardarCuadriculaToolStripMenuItem
        '
        Me.VerGuardarCuadriculaToolStripMenuItem.Image = My.Resources.Resources.disk_blue
        Me.VerGuardarCuadriculaToolStripMenuItem.Name = "VerGuardarCuadriculaToolStripMenuItem"
        Me.VerGuardarCuadriculaToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.VerGuardarCuadriculaToolStripMenuItem.Text = "&Guardar cuadrícula del usuario"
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
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg.ColumnHeadersHeight = 40
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.dgcRegistro, Me.dgcFecha, Me.dgcNumero_comprobante, Me.dgcComprobante_letra, Me.dgcComprobante_numero1, Me.dgcComprobante_numero2, Me.dgcNombre, Me.dgcDescripcion, Me.dgcF_alta, Me.dgcF_modi, Me.dgcUsuario})
        Me.dg.ContextMenuStrip = Me.ContextMenuStrip2
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg.EnableHeadersVisualStyles = False
        Me.dg.Location = New System.Drawing.Point(1, 65)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dg.RowTemplate.Height = 30
        Me.dg.Size = New System.Drawing.Size(1242, 564)
        Me.dg.TabIndex = 5
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoToolStripMenuItem2, Me.ModificarToolStripMenuItem2, Me.BorrarToolStripMenuItem2})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(126, 70)
        '
        'NuevoToolStripMenuItem2
        '
        Me.NuevoToolStripMenuItem2.Image = My.Resources.Resources.document_new
        Me.NuevoToolStripMenuItem2.Name = "NuevoToolStripMenuItem2"
        Me.NuevoToolStripMenuItem2.Size = New System.Drawing.Size(125, 22)
        Me.NuevoToolStripMenuItem2.Text = "&Nuevo"
        '
        'ModificarToolStripMenuItem2
        '
        Me.ModificarToolStripMenuItem2.Image = My.Resources.Resources.document_edit
        Me.ModificarToolStripMenuItem2.Name = "ModificarToolStripMenuItem2"
        Me.ModificarToolStripMenuItem2.Size = New System.Drawing.Size(125, 22)
        Me.ModificarToolStripMenuItem2.Text = "&Modificar"
        '
        'BorrarToolStripMenuItem2
        '
        Me.BorrarToolStripMenuItem2.Image = My.Resources.Resources.delete
        Me.BorrarToolStripMenuItem2.Name = "BorrarToolStripMenuItem2"
        Me.BorrarToolStripMenuItem2.Size = New System.Drawing.Size(125, 22)
        Me.BorrarToolStripMenuItem2.Text = "&Borrar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.RegistrosToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 630)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1243, 24)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.AutoSize = False
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(70, 19)
        Me.ToolStripStatusLabel2.Text = "REGISTROS"
        '
        'RegistrosToolStripStatusLabel
        '
        Me.RegistrosToolStripStatusLabel.AutoSize = False
        Me.RegistrosToolStripStatusLabel.BackColor = System.Drawing.Color.White
        Me.RegistrosToolStripStatusLabel.Name = "RegistrosToolStripStatusLabel"
        Me.RegistrosToolStripStatusLabel.Size = New System.Drawing.Size(70, 19)
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(1243, 37)
        Me.txtTitulo.TabIndex = 10107
        Me.txtTitulo.Text = "ASIENTOS EN STOCK"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(0, 792)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalir.TabIndex = 10108
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "BORRADO"
        Me.Column1.Frozen = True
        Me.Column1.HeaderText = "  *"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column1.Width = 30
        '
        'dgcRegistro
        '
        Me.dgcRegistro.DataPropertyName = "REGISTRO"
        Me.dgcRegistro.Frozen = True
        Me.dgcRegistro.HeaderText = "REGISTRO"
        Me.dgcRegistro.Name = "dgcRegistro"
        Me.dgcRegistro.ReadOnly = True
        Me.dgcRegistro.Visible = False
        '
        'dgcFecha
        '
        Me.dgcFecha.DataPropertyName = "FECHA"
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.dgcFecha.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgcFecha.Frozen = True
        Me.dgcFecha.HeaderText = "FECHA"
        Me.dgcFecha.Name = "dgcFecha"
        Me.dgcFecha.ReadOnly = True
        '
        'dgcNumero_comprobante
        '
        Me.dgcNumero_comprobante.DataPropertyName = "NOMBRE_COMPROBANTE"
        DataGridViewCellStyle5.Format = "00000000"
        Me.dgcNumero_comprobante.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgcNumero_comprobante.Frozen = True
        Me.dgcNumero_comprobante.HeaderText = "TIPO DE OPERACION"
        Me.dgcNumero_comprobante.Name = "dgcNumero_comprobante"
        Me.dgcNumero_comprobante.ReadOnly = True
        Me.dgcNumero_comprobante.Width = 150
        '
        'dgcComprobante_letra
        '
        Me.dgcComprobante_letra.DataPropertyName = "COMPROBANTE_LETRA"
        Me.dgcComprobante_letra.Frozen = True
        Me.dgcComprobante_letra.HeaderText = "LETRA"
        Me.dgcComprobante_letra.Name = "dgcComprobante_letra"
        Me.dgcComprobante_letra.ReadOnly = True
        '
        'dgcComprobante_numero1
        '
        Me.dgcComprobante_numero1.DataPropertyName = "COMPROBANTE_NUMERO1"
        DataGridViewCellStyle6.Format = "00000"
        Me.dgcComprobante_numero1.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgcComprobante_numero1.Frozen = True
        Me.dgcComprobante_numero1.HeaderText = "PUNTO VENTA"
        Me.dgcComprobante_numero1.Name = "dgcComprobante_numero1"
        Me.dgcComprobante_numero1.ReadOnly = True
        Me.dgcComprobante_numero1.Width = 120
        '
        'dgcComprobante_numero2
        '
        Me.dgcComprobante_numero2.DataPropertyName = "COMPROBANTE_NUMERO2"
        DataGridViewCellStyle7.Format = "00000000"
        Me.dgcComprobante_numero2.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgcComprobante_numero2.Frozen = True
        Me.dgcComprobante_numero2.HeaderText = "NUMERO"
        Me.dgcComprobante_numero2.Name = "dgcComprobante_numero2"
        Me.dgcComprobante_numero2.ReadOnly = True
        '
        'dgcNombre
        '
        Me.dgcNombre.DataPropertyName = "NOMBRE"
        Me.dgcNombre.HeaderText = "NOMBRE"
        Me.dgcNombre.Name = "dgcNombre"
        Me.dgcNombre.ReadOnly = True
        Me.dgcNombre.Width = 250
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        Me.dgcDescripcion.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 3000
        '
        'dgcF_alta
        '
        Me.dgcF_alta.DataPropertyName = "F_ALTA"
        Me.dgcF_alta.HeaderText = "F_ALTA"
        Me.dgcF_alta.Name = "dgcF_alta"
        Me.dgcF_alta.ReadOnly = True
        '
        'dgcF_modi
        '
        Me.dgcF_modi.DataPropertyName = "F_MODI"
        Me.dgcF_modi.HeaderText = "F_MODI"
        Me.dgcF_modi.Name = "dgcF_modi"
        Me.dgcF_modi.ReadOnly = True
        '
        'dgcUsuario
        '
        Me.dgcUsuario.DataPropertyName = "USUARIO"
        Me.dgcUsuario.HeaderText = "USUARIO"
        Me.dgcUsuario.Name = "dgcUsuario"
        Me.dgcUsuario.ReadOnly = True
        '
        'frmMovimientos_stock_transacciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(1243, 654)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_stock_transacciones"
        Me.Text = "Asientos en Stock"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents NuevoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModificarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BorrarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BuscarToolStripDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents FiltroHoyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEstaSemanaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEsteMesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEsteAñoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BuscarParametrizadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents RegistrosToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NuevoToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificarToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjusteAutomaticoToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConsultasToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AjusteAutomáticoDeStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerToolStripButton3 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents VerCuadricualaUsuarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerCuadriculaPredeterminadaToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerGuardarCuadriculaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgcRegistro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_comprobante As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcComprobante_letra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcComprobante_numero1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcComprobante_numero2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcF_alta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcF_modi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcUsuario As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
