<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_pv_cierre_z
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_pv_cierre_z))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RegistrosToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TotalToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirZToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.NuevoToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.FiltroHoyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEstaSemanaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteMesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteAñoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ElMesPasadoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarParametrizadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerToolStripButton3 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.VerCuadricualaUsuarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerCuadriculaPredeterminadaToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerGuardarCuadriculaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcNumero_local = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total_facturado_df = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total_iva_df = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total_tributos_df = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total_facturado_nc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total_iva_nc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total_tributos_nc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total_facturado_df_s = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total_iva_df_s = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total_tributros_df_s = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total_facturado_nc_s = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total_iva_nc_s = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total_tributos_cf_s = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImprimirControlZToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.txtTitulo.Size = New System.Drawing.Size(1097, 33)
        Me.txtTitulo.TabIndex = 10074
        Me.txtTitulo.Text = "CIERRES Z"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.RegistrosToolStripStatusLabel, Me.TotalToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 535)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1097, 24)
        Me.StatusStrip1.TabIndex = 10075
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'RegistrosToolStripStatusLabel
        '
        Me.RegistrosToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.RegistrosToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.RegistrosToolStripStatusLabel.Name = "RegistrosToolStripStatusLabel"
        Me.RegistrosToolStripStatusLabel.Size = New System.Drawing.Size(114, 19)
        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS:              "
        '
        'TotalToolStripStatusLabel2
        '
        Me.TotalToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.TotalToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.TotalToolStripStatusLabel2.Name = "TotalToolStripStatusLabel2"
        Me.TotalToolStripStatusLabel2.Size = New System.Drawing.Size(133, 19)
        Me.TotalToolStripStatusLabel2.Text = "TOTAL:                             "
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ImprimirZToolStripButton1, Me.ToolStripSeparator5, Me.ImprimirControlZToolStripButton1, Me.ToolStripSeparator9, Me.NuevoToolStripButton1, Me.ToolStripSeparator12, Me.ModificarToolStripButton1, Me.ToolStripSeparator2, Me.BorrarToolStripButton1, Me.ToolStripSeparator4, Me.BuscarToolStripDropDownButton, Me.ToolStripSeparator3, Me.VerToolStripButton3, Me.ToolStripSeparator6, Me.SalirToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1097, 25)
        Me.ToolStrip1.TabIndex = 10077
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ImprimirZToolStripButton1
        '
        Me.ImprimirZToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.Print
        Me.ImprimirZToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImprimirZToolStripButton1.Name = "ImprimirZToolStripButton1"
        Me.ImprimirZToolStripButton1.Size = New System.Drawing.Size(73, 22)
        Me.ImprimirZToolStripButton1.Text = "&Imprimir"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'NuevoToolStripButton1
        '
        Me.NuevoToolStripButton1.Image = CType(resources.GetObject("NuevoToolStripButton1.Image"), System.Drawing.Image)
        Me.NuevoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NuevoToolStripButton1.Name = "NuevoToolStripButton1"
        Me.NuevoToolStripButton1.Size = New System.Drawing.Size(62, 22)
        Me.NuevoToolStripButton1.Text = "&Nuevo"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ModificarToolStripButton1
        '
        Me.ModificarToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.document_edit
        Me.ModificarToolStripButton1.Name = "ModificarToolStripButton1"
        Me.ModificarToolStripButton1.Size = New System.Drawing.Size(78, 22)
        Me.ModificarToolStripButton1.Text = "&Modificar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BorrarToolStripButton1
        '
        Me.BorrarToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.delete
        Me.BorrarToolStripButton1.Name = "BorrarToolStripButton1"
        Me.BorrarToolStripButton1.Size = New System.Drawing.Size(59, 22)
        Me.BorrarToolStripButton1.Text = "&Borrar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'BuscarToolStripDropDownButton
        '
        Me.BuscarToolStripDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FiltroHoyToolStripMenuItem, Me.FiltroEstaSemanaToolStripMenuItem, Me.FiltroEsteMesToolStripMenuItem, Me.FiltroEsteAñoToolStripMenuItem, Me.ToolStripSeparator8, Me.ElMesPasadoToolStripMenuItem1, Me.ToolStripSeparator7, Me.BuscarParametrizadoToolStripMenuItem})
        Me.BuscarToolStripDropDownButton.Image = Global.GALBERIX.My.Resources.Resources.CP_09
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
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(147, 6)
        '
        'ElMesPasadoToolStripMenuItem1
        '
        Me.ElMesPasadoToolStripMenuItem1.Name = "ElMesPasadoToolStripMenuItem1"
        Me.ElMesPasadoToolStripMenuItem1.Size = New System.Drawing.Size(150, 22)
        Me.ElMesPasadoToolStripMenuItem1.Text = "&El mes pasado"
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'VerToolStripButton3
        '
        Me.VerToolStripButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerCuadricualaUsuarioToolStripMenuItem, Me.VerCuadriculaPredeterminadaToolStripMenuItem2, Me.ToolStripSeparator15, Me.VerGuardarCuadriculaToolStripMenuItem})
        Me.VerToolStripButton3.Image = Global.GALBERIX.My.Resources.Resources.photo_scenery
        Me.VerToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VerToolStripButton3.Name = "VerToolStripButton3"
        Me.VerToolStripButton3.Size = New System.Drawing.Size(52, 22)
        Me.VerToolStripButton3.Text = "Ver"
        '
        'VerCuadricualaUsuarioToolStripMenuItem
        '
        Me.VerCuadricualaUsuarioToolStripMenuItem.Image = Global.GALBERIX.My.Resources.Resources.table_view
        Me.VerCuadricualaUsuarioToolStripMenuItem.Name = "VerCuadricualaUsuarioToolStripMenuItem"
        Me.VerCuadricualaUsuarioToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.VerCuadricualaUsuarioToolStripMenuItem.Text = "&Cuadrícula del usuario"
        '
        'VerCuadriculaPredeterminadaToolStripMenuItem2
        '
        Me.VerCuadriculaPredeterminadaToolStripMenuItem2.Image = Global.GALBERIX.My.Resources.Resources.table_sql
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
        Me.VerGuardarCuadriculaToolStripMenuItem.Image = Global.GALBERIX.My.Resources.Resources.disk_blue
        Me.VerGuardarCuadriculaToolStripMenuItem.Name = "VerGuardarCuadriculaToolStripMenuItem"
        Me.VerGuardarCuadriculaToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.VerGuardarCuadriculaToolStripMenuItem.Text = "&Guardar cuadrícula del usuario"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton1
        '
        Me.SalirToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.shell32_221
        Me.SalirToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton1.Name = "SalirToolStripButton1"
        Me.SalirToolStripButton1.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton1.Text = "&Salir"
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dg.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcNumero_local, Me.dgcRegistro, Me.Column1, Me.Column2, Me.Column3, Me.Column12, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.dgcImporte_total_facturado_df, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.dgcImporte_total_iva_df, Me.Column14, Me.Column15, Me.dgcImporte_total_tributos_df, Me.dgcImporte_total_facturado_nc, Me.dgcImporte_total_iva_nc, Me.Column18, Me.Column19, Me.dgcImporte_total_tributos_nc, Me.dgcImporte_total_facturado_df_s, Me.dgcImporte_total_iva_df_s, Me.Column29, Me.Column30, Me.dgcImporte_total_tributros_df_s, Me.dgcImporte_total_facturado_nc_s, Me.dgcImporte_total_iva_nc_s, Me.Column33, Me.Column34, Me.dgcImporte_total_tributos_cf_s, Me.Column20, Me.Column21, Me.Column22})
        Me.dg.Location = New System.Drawing.Point(0, 62)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.RowTemplate.Height = 30
        Me.dg.Size = New System.Drawing.Size(1097, 470)
        Me.dg.TabIndex = 10078
        '
        'dgcNumero_local
        '
        Me.dgcNumero_local.DataPropertyName = "NUMERO_LOCAL"
        Me.dgcNumero_local.Frozen = True
        Me.dgcNumero_local.HeaderText = "Nº LOCAL"
        Me.dgcNumero_local.Name = "dgcNumero_local"
        Me.dgcNumero_local.ReadOnly = True
        Me.dgcNumero_local.Width = 75
        '
        'dgcRegistro
        '
        Me.dgcRegistro.DataPropertyName = "REGISTRO"
        Me.dgcRegistro.Frozen = True
        Me.dgcRegistro.HeaderText = "REGISTRO"
        Me.dgcRegistro.Name = "dgcRegistro"
        Me.dgcRegistro.ReadOnly = True
        Me.dgcRegistro.Width = 88
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "FECHA"
        DataGridViewCellStyle2.Format = "dd/MM/yyyy"
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column1.Frozen = True
        Me.Column1.HeaderText = "FECHA"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 67
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "NUMERO1"
        DataGridViewCellStyle3.Format = "00000"
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column2.Frozen = True
        Me.Column2.HeaderText = "NUMERO1"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 86
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "NUMERO2"
        DataGridViewCellStyle4.Format = "00000000"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column3.Frozen = True
        Me.Column3.HeaderText = "NUMERO2"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 86
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "ERROR_IVA"
        Me.Column12.HeaderText = "ERROR IVA"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column12.Width = 84
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "NUMERO_ULTIMO_DF_BC"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "00000000"
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column4.HeaderText = "NUMERO ULTIMO DF BC"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 86
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "NUMERO_ULTIMO_DF_A"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "00000000"
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column5.HeaderText = "NUMERO ULTIMO DF A"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 83
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "NUMERO_ULTIMO_NC_BC"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "00000000"
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column6.HeaderText = "NUMERO ULTIMO NC BC"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 87
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "NUMERO_ULTIMO_NC_A"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "00000000"
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column7.HeaderText = "NUMERO ULTIMO NC A"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 84
        '
        'dgcImporte_total_facturado_df
        '
        Me.dgcImporte_total_facturado_df.DataPropertyName = "IMPORTE_TOTAL_FACTURADO_DF"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "#,###,###,##0.00"
        Me.dgcImporte_total_facturado_df.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgcImporte_total_facturado_df.HeaderText = "IMPORTE TOTAL FACTURADO DF"
        Me.dgcImporte_total_facturado_df.Name = "dgcImporte_total_facturado_df"
        Me.dgcImporte_total_facturado_df.ReadOnly = True
        Me.dgcImporte_total_facturado_df.Width = 186
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "CANTIDAD_DF_BC"
        Me.Column8.HeaderText = "CANTIDAD DF BC"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 98
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "CANTIDAD_DF_A"
        Me.Column9.HeaderText = "CANTIDAD DF A"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 96
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "CANTIDAD_NC_BC"
        Me.Column10.HeaderText = "CANTIDAD NC BC"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 99
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "CANTIDAD_NC_A"
        Me.Column11.HeaderText = "CANTIDAD NC A"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Width = 96
        '
        'dgcImporte_total_iva_df
        '
        Me.dgcImporte_total_iva_df.DataPropertyName = "IMPORTE_TOTAL_IVA_DF"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "#,###,###,##0.00"
        Me.dgcImporte_total_iva_df.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgcImporte_total_iva_df.HeaderText = "IMPORTE TOTAL IVA DF"
        Me.dgcImporte_total_iva_df.Name = "dgcImporte_total_iva_df"
        Me.dgcImporte_total_iva_df.ReadOnly = True
        Me.dgcImporte_total_iva_df.Width = 83
        '
        'Column14
        '
        Me.Column14.DataPropertyName = "IMPORTE_TOTAL_IMPUESTOS_INTERNOS_DF"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "#,###,###,##0.00"
        Me.Column14.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column14.HeaderText = "IMPORTE TOTAL IMPUESTOS INTERNOS DF"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Width = 141
        '
        'Column15
        '
        Me.Column15.DataPropertyName = "IMPORTE_TOTAL_PERCEPCIONES_DF"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "#,###,###,##0.00"
        Me.Column15.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column15.HeaderText = "IMPORTE TOTAL PERCEPCIONES DF"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Width = 121
        '
        'dgcImporte_total_tributos_df
        '
        Me.dgcImporte_total_tributos_df.DataPropertyName = "IMPORTE_TOTAL_TRIBUTOS_DF"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "#,###,###,##0.00"
        Me.dgcImporte_total_tributos_df.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgcImporte_total_tributos_df.HeaderText = "IMPORTE TOTAL TRIBUTOS DF"
        Me.dgcImporte_total_tributos_df.Name = "dgcImporte_total_tributos_df"
        Me.dgcImporte_total_tributos_df.ReadOnly = True
        Me.dgcImporte_total_tributos_df.Width = 112
        '
        'dgcImporte_total_facturado_nc
        '
        Me.dgcImporte_total_facturado_nc.DataPropertyName = "IMPORTE_TOTAL_FACTURADO_NC"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "#,###,###,##0.00"
        Me.dgcImporte_total_facturado_nc.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgcImporte_total_facturado_nc.HeaderText = "IMPORTE TOTAL FACTURADO NC"
        Me.dgcImporte_total_facturado_nc.Name = "dgcImporte_total_facturado_nc"
        Me.dgcImporte_total_facturado_nc.ReadOnly = True
        Me.dgcImporte_total_facturado_nc.Width = 187
        '
        'dgcImporte_total_iva_nc
        '
        Me.dgcImporte_total_iva_nc.DataPropertyName = "IMPORTE_TOTAL_IVA_NC"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "#,###,###,##0.00"
        Me.dgcImporte_total_iva_nc.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgcImporte_total_iva_nc.HeaderText = "IMPORTE TOTAL IVA NC"
        Me.dgcImporte_total_iva_nc.Name = "dgcImporte_total_iva_nc"
        Me.dgcImporte_total_iva_nc.ReadOnly = True
        Me.dgcImporte_total_iva_nc.Width = 83
        '
        'Column18
        '
        Me.Column18.DataPropertyName = "IMPORTE_TOTAL_IMPUESTOS_INTERNOS_NC"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "#,###,###,##0.00"
        Me.Column18.DefaultCellStyle = DataGridViewCellStyle16
        Me.Column18.HeaderText = "IMPORTE TOTAL IMPUESTOS INTERNOS NC"
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        Me.Column18.Width = 143
        '
        'Column19
        '
        Me.Column19.DataPropertyName = "IMPORTE_TOTAL_PERCEPCIONES_NC"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "#,###,###,##0.00"
        Me.Column19.DefaultCellStyle = DataGridViewCellStyle17
        Me.Column19.HeaderText = "IMPORTE TOTAL PERCEPCIONES NC"
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        Me.Column19.Width = 122
        '
        'dgcImporte_total_tributos_nc
        '
        Me.dgcImporte_total_tributos_nc.DataPropertyName = "IMPORTE_TOTAL_TRIBUTOS_NC"
        Me.dgcImporte_total_tributos_nc.HeaderText = "IMPORTE TOTAL TRIBUTOS NC"
        Me.dgcImporte_total_tributos_nc.Name = "dgcImporte_total_tributos_nc"
        Me.dgcImporte_total_tributos_nc.ReadOnly = True
        Me.dgcImporte_total_tributos_nc.Width = 112
        '
        'dgcImporte_total_facturado_df_s
        '
        Me.dgcImporte_total_facturado_df_s.DataPropertyName = "IMPORTE_TOTAL_FACTURADO_DF_S"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "#,###,###,##0.00"
        Me.dgcImporte_total_facturado_df_s.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgcImporte_total_facturado_df_s.HeaderText = "IMPORTE TOTAL FACTURADO DF S"
        Me.dgcImporte_total_facturado_df_s.Name = "dgcImporte_total_facturado_df_s"
        Me.dgcImporte_total_facturado_df_s.ReadOnly = True
        Me.dgcImporte_total_facturado_df_s.Width = 174
        '
        'dgcImporte_total_iva_df_s
        '
        Me.dgcImporte_total_iva_df_s.DataPropertyName = "IMPORTE_TOTAL_IVA_DF_S"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "#,###,###,##0.00"
        Me.dgcImporte_total_iva_df_s.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgcImporte_total_iva_df_s.HeaderText = "IMPORTE TOTAL IVA DF S"
        Me.dgcImporte_total_iva_df_s.Name = "dgcImporte_total_iva_df_s"
        Me.dgcImporte_total_iva_df_s.ReadOnly = True
        Me.dgcImporte_total_iva_df_s.Width = 83
        '
        'Column29
        '
        Me.Column29.DataPropertyName = "IMPORTE_TOTAL_IMPUESTOS_INTERNOS_DF_S"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "#,###,###,##0.00"
        Me.Column29.DefaultCellStyle = DataGridViewCellStyle20
        Me.Column29.HeaderText = "IMPORTE TOTAL IMPUESTOS_INTERNOS DF S"
        Me.Column29.Name = "Column29"
        Me.Column29.ReadOnly = True
        Me.Column29.Width = 168
        '
        'Column30
        '
        Me.Column30.DataPropertyName = "IMPORTE_TOTAL_PERCEPCIONES_DF_S"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "#,###,###,##0.00"
        Me.Column30.DefaultCellStyle = DataGridViewCellStyle21
        Me.Column30.HeaderText = "IMPORTE TOTAL PERCEPCIONES DF S"
        Me.Column30.Name = "Column30"
        Me.Column30.ReadOnly = True
        Me.Column30.Width = 130
        '
        'dgcImporte_total_tributros_df_s
        '
        Me.dgcImporte_total_tributros_df_s.DataPropertyName = "IMPORTE_TOTAL_TRIBUTOS_DF_S"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "#,###,###,##0.00"
        Me.dgcImporte_total_tributros_df_s.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgcImporte_total_tributros_df_s.HeaderText = "IMPORTE TOTAL TRIBUTOS DF S"
        Me.dgcImporte_total_tributros_df_s.Name = "dgcImporte_total_tributros_df_s"
        Me.dgcImporte_total_tributros_df_s.ReadOnly = True
        Me.dgcImporte_total_tributros_df_s.Width = 164
        '
        'dgcImporte_total_facturado_nc_s
        '
        Me.dgcImporte_total_facturado_nc_s.DataPropertyName = "IMPORTE_TOTAL_FACTURADO_NC_S"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "#,###,###,##0.00"
        Me.dgcImporte_total_facturado_nc_s.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgcImporte_total_facturado_nc_s.HeaderText = "IMPORTE TOTAL FACTURADO NC S"
        Me.dgcImporte_total_facturado_nc_s.Name = "dgcImporte_total_facturado_nc_s"
        Me.dgcImporte_total_facturado_nc_s.ReadOnly = True
        Me.dgcImporte_total_facturado_nc_s.Width = 174
        '
        'dgcImporte_total_iva_nc_s
        '
        Me.dgcImporte_total_iva_nc_s.DataPropertyName = "IMPORTE_TOTAL_IVA_NC_S"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "#,###,###,##0.00"
        Me.dgcImporte_total_iva_nc_s.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgcImporte_total_iva_nc_s.HeaderText = "IMPORTE TOTAL IVA NC S"
        Me.dgcImporte_total_iva_nc_s.Name = "dgcImporte_total_iva_nc_s"
        Me.dgcImporte_total_iva_nc_s.ReadOnly = True
        Me.dgcImporte_total_iva_nc_s.Width = 83
        '
        'Column33
        '
        Me.Column33.DataPropertyName = "IMPORTE_TOTAL_IMPUESTOS_INTERNOS_NC_S"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "#,###,###,##0.00"
        Me.Column33.DefaultCellStyle = DataGridViewCellStyle25
        Me.Column33.HeaderText = "IMPORTE TOTAL IMPUESTOS_INTERNOS NC S"
        Me.Column33.Name = "Column33"
        Me.Column33.ReadOnly = True
        Me.Column33.Width = 168
        '
        'Column34
        '
        Me.Column34.DataPropertyName = "IMPORTE_TOTAL_PERCEPCIONES_NC_S"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "#,###,###,##0.00"
        Me.Column34.DefaultCellStyle = DataGridViewCellStyle26
        Me.Column34.HeaderText = "IMPORTE TOTAL PERCEPCIONES NC S"
        Me.Column34.Name = "Column34"
        Me.Column34.ReadOnly = True
        Me.Column34.Width = 131
        '
        'dgcImporte_total_tributos_cf_s
        '
        Me.dgcImporte_total_tributos_cf_s.DataPropertyName = "IMPORTE_TOTAL_TRIBUTOS_NC_S"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "#,###,###,##0.00"
        Me.dgcImporte_total_tributos_cf_s.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgcImporte_total_tributos_cf_s.HeaderText = "IMPORTE TOTAL TRIBUTOS NC S"
        Me.dgcImporte_total_tributos_cf_s.Name = "dgcImporte_total_tributos_cf_s"
        Me.dgcImporte_total_tributos_cf_s.ReadOnly = True
        Me.dgcImporte_total_tributos_cf_s.Width = 164
        '
        'Column20
        '
        Me.Column20.DataPropertyName = "F_ALTA"
        Me.Column20.HeaderText = "F_ALTA"
        Me.Column20.Name = "Column20"
        Me.Column20.ReadOnly = True
        Me.Column20.Width = 71
        '
        'Column21
        '
        Me.Column21.DataPropertyName = "F_MODI"
        Me.Column21.HeaderText = "F_MODI"
        Me.Column21.Name = "Column21"
        Me.Column21.ReadOnly = True
        Me.Column21.Width = 72
        '
        'Column22
        '
        Me.Column22.DataPropertyName = "USUARIO"
        Me.Column22.HeaderText = "USUARIO"
        Me.Column22.Name = "Column22"
        Me.Column22.ReadOnly = True
        Me.Column22.Width = 81
        '
        'ImprimirControlZToolStripButton1
        '
        Me.ImprimirControlZToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.Print
        Me.ImprimirControlZToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImprimirControlZToolStripButton1.Name = "ImprimirControlZToolStripButton1"
        Me.ImprimirControlZToolStripButton1.Size = New System.Drawing.Size(77, 22)
        Me.ImprimirControlZToolStripButton1.Text = "Control Z"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'frmMovimientos_pv_cierre_z
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1097, 559)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.dg)
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_pv_cierre_z"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cierres Z"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RegistrosToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TotalToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BuscarToolStripDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents FiltroHoyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEstaSemanaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEsteMesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEsteAñoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BuscarParametrizadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModificarToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BorrarToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ElMesPasadoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirZToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dgcNumero_local As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRegistro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total_facturado_df As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total_iva_df As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total_tributos_df As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total_facturado_nc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total_iva_nc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total_tributos_nc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total_facturado_df_s As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total_iva_df_s As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total_tributros_df_s As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total_facturado_nc_s As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total_iva_nc_s As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total_tributos_cf_s As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VerToolStripButton3 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents VerCuadricualaUsuarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerCuadriculaPredeterminadaToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerGuardarCuadriculaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImprimirControlZToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
End Class
