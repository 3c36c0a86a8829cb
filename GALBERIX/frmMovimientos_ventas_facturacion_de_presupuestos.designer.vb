<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ventas_facturacion_de_presupuestos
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.BuscarToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.FiltroHoyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEstaSemanaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteMesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteAñoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarParametrizadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.FacturarToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerToolStripButton3 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.VerCuadricualaUsuarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerCuadriculaPredeterminadaToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerGuardarCuadriculaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RegistrosToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TotalToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProcesoToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgresoToolStripProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcNumero_local = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_condicion_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCondicion_venta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNombre_provincia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcF_alta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcF_modi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtBuscar = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuscarToolStripDropDownButton, Me.ToolStripSeparator3, Me.FacturarToolStripButton2, Me.ToolStripSeparator8, Me.VerToolStripButton3, Me.ToolStripSeparator13, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(1264, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'BuscarToolStripDropDownButton
        '
        Me.BuscarToolStripDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FiltroHoyToolStripMenuItem, Me.FiltroEstaSemanaToolStripMenuItem, Me.FiltroEsteMesToolStripMenuItem, Me.FiltroEsteAñoToolStripMenuItem, Me.ToolStripSeparator14, Me.BuscarParametrizadoToolStripMenuItem})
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
        Me.FiltroHoyToolStripMenuItem.Text = "&Hoy F5"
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
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(147, 6)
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
        'FacturarToolStripButton2
        '
        Me.FacturarToolStripButton2.Image = My.Resources.Resources.document
        Me.FacturarToolStripButton2.Name = "FacturarToolStripButton2"
        Me.FacturarToolStripButton2.Size = New System.Drawing.Size(70, 22)
        Me.FacturarToolStripButton2.Text = "&Facturar"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Image = My.Resources.Resources.shell32_221
        Me.SalirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton.Text = "&Salir"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.RegistrosToolStripStatusLabel, Me.TotalToolStripStatusLabel2, Me.ProcesoToolStripStatusLabel, Me.ProgresoToolStripProgressBar})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 637)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1264, 24)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'RegistrosToolStripStatusLabel
        '
        Me.RegistrosToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.RegistrosToolStripStatusLabel.Name = "RegistrosToolStripStatusLabel"
        Me.RegistrosToolStripStatusLabel.Size = New System.Drawing.Size(114, 19)
        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS:              "
        '
        'TotalToolStripStatusLabel2
        '
        Me.TotalToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.TotalToolStripStatusLabel2.Name = "TotalToolStripStatusLabel2"
        Me.TotalToolStripStatusLabel2.Size = New System.Drawing.Size(133, 19)
        Me.TotalToolStripStatusLabel2.Text = "TOTAL:                             "
        '
        'ProcesoToolStripStatusLabel
        '
        Me.ProcesoToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ProcesoToolStripStatusLabel.Name = "ProcesoToolStripStatusLabel"
        Me.ProcesoToolStripStatusLabel.Size = New System.Drawing.Size(146, 19)
        Me.ProcesoToolStripStatusLabel.Text = "                                             "
        '
        'ProgresoToolStripProgressBar
        '
        Me.ProgresoToolStripProgressBar.Name = "ProgresoToolStripProgressBar"
        Me.ProgresoToolStripProgressBar.Size = New System.Drawing.Size(300, 18)
        Me.ProgresoToolStripProgressBar.Visible = False
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(0, 1388)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalir.TabIndex = 6
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.UseVisualStyleBackColor = True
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
        Me.txtTitulo.Size = New System.Drawing.Size(1264, 33)
        Me.txtTitulo.TabIndex = 10073
        Me.txtTitulo.Text = "FACTURACION DE PRESUPUESTOS"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        Me.dg.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dg.ColumnHeadersHeight = 40
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcNumero_local, Me.dgcRegistro, Me.dgcFecha, Me.dgcNumero1, Me.dgcNumero2, Me.dgcNombre, Me.dgcNumero_cliente, Me.dgcDescripcion_tipo_documento, Me.dgcNumero_documento, Me.dgcTipo_condicion_iva, Me.dgcCondicion_venta, Me.dgcNombre_provincia, Me.dgcTotal, Me.Column2, Me.Column4, Me.dgcDescripcion, Me.dgcF_alta, Me.dgcF_modi, Me.dgcUsuario})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle3
        Me.dg.EnableHeadersVisualStyles = False
        Me.dg.Location = New System.Drawing.Point(0, 98)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dg.RowTemplate.Height = 30
        Me.dg.Size = New System.Drawing.Size(1264, 536)
        Me.dg.TabIndex = 10074
        '
        'dgcNumero_local
        '
        Me.dgcNumero_local.DataPropertyName = "NUMERO_LOCAL"
        Me.dgcNumero_local.HeaderText = "Nº LOCAL"
        Me.dgcNumero_local.Name = "dgcNumero_local"
        Me.dgcNumero_local.ReadOnly = True
        Me.dgcNumero_local.Visible = False
        Me.dgcNumero_local.Width = 81
        '
        'dgcRegistro
        '
        Me.dgcRegistro.DataPropertyName = "REGISTRO"
        Me.dgcRegistro.HeaderText = "REGISTRO"
        Me.dgcRegistro.Name = "dgcRegistro"
        Me.dgcRegistro.ReadOnly = True
        Me.dgcRegistro.Width = 88
        '
        'dgcFecha
        '
        Me.dgcFecha.DataPropertyName = "FECHA"
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.dgcFecha.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgcFecha.HeaderText = "FECHA"
        Me.dgcFecha.Name = "dgcFecha"
        Me.dgcFecha.ReadOnly = True
        Me.dgcFecha.Width = 80
        '
        'dgcNumero1
        '
        Me.dgcNumero1.DataPropertyName = "NUMERO1"
        DataGridViewCellStyle6.Format = "00000"
        Me.dgcNumero1.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgcNumero1.HeaderText = "PUNTO VENTA"
        Me.dgcNumero1.Name = "dgcNumero1"
        Me.dgcNumero1.ReadOnly = True
        Me.dgcNumero1.Width = 90
        '
        'dgcNumero2
        '
        Me.dgcNumero2.DataPropertyName = "NUMERO2"
        DataGridViewCellStyle7.Format = "00000000"
        Me.dgcNumero2.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgcNumero2.HeaderText = "NUMERO"
        Me.dgcNumero2.Name = "dgcNumero2"
        Me.dgcNumero2.ReadOnly = True
        Me.dgcNumero2.Width = 80
        '
        'dgcNombre
        '
        Me.dgcNombre.DataPropertyName = "NOMBRE"
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgcNombre.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgcNombre.HeaderText = "NOMBRE"
        Me.dgcNombre.Name = "dgcNombre"
        Me.dgcNombre.ReadOnly = True
        Me.dgcNombre.Width = 200
        '
        'dgcNumero_cliente
        '
        Me.dgcNumero_cliente.DataPropertyName = "NUMERO_CLIENTE"
        Me.dgcNumero_cliente.HeaderText = "Nº CLIENTE"
        Me.dgcNumero_cliente.Name = "dgcNumero_cliente"
        Me.dgcNumero_cliente.ReadOnly = True
        '
        'dgcDescripcion_tipo_documento
        '
        Me.dgcDescripcion_tipo_documento.DataPropertyName = "DESCRIPCION_TIPO_DOCUMENTO"
        Me.dgcDescripcion_tipo_documento.HeaderText = "TIPO DOCUMENTO"
        Me.dgcDescripcion_tipo_documento.Name = "dgcDescripcion_tipo_documento"
        Me.dgcDescripcion_tipo_documento.ReadOnly = True
        Me.dgcDescripcion_tipo_documento.Width = 120
        '
        'dgcNumero_documento
        '
        Me.dgcNumero_documento.DataPropertyName = "NUMERO_DOCUMENTO"
        Me.dgcNumero_documento.FillWeight = 130.0!
        Me.dgcNumero_documento.HeaderText = "Nº DE DOCUMENTO"
        Me.dgcNumero_documento.Name = "dgcNumero_documento"
        Me.dgcNumero_documento.ReadOnly = True
        '
        'dgcTipo_condicion_iva
        '
        Me.dgcTipo_condicion_iva.DataPropertyName = "DESCRIPCION_CONDICION_IVA"
        Me.dgcTipo_condicion_iva.HeaderText = "CONDICION IVA"
        Me.dgcTipo_condicion_iva.Name = "dgcTipo_condicion_iva"
        Me.dgcTipo_condicion_iva.ReadOnly = True
        Me.dgcTipo_condicion_iva.Width = 150
        '
        'dgcCondicion_venta
        '
        Me.dgcCondicion_venta.DataPropertyName = "DESCRIPCION_CONDICION_VENTA"
        Me.dgcCondicion_venta.HeaderText = "CONDICION VENTA"
        Me.dgcCondicion_venta.Name = "dgcCondicion_venta"
        Me.dgcCondicion_venta.ReadOnly = True
        Me.dgcCondicion_venta.Width = 150
        '
        'dgcNombre_provincia
        '
        Me.dgcNombre_provincia.DataPropertyName = "NOMBRE_PROVINCIA"
        Me.dgcNombre_provincia.HeaderText = "PROVINCIA"
        Me.dgcNombre_provincia.Name = "dgcNombre_provincia"
        Me.dgcNombre_provincia.ReadOnly = True
        Me.dgcNombre_provincia.Width = 200
        '
        'dgcTotal
        '
        Me.dgcTotal.DataPropertyName = "IMPORTE_TOTAL"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.Format = "#,###,##0.00"
        Me.dgcTotal.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgcTotal.HeaderText = "TOTAL"
        Me.dgcTotal.Name = "dgcTotal"
        Me.dgcTotal.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "NUMERO_FACTURA"
        Me.Column2.HeaderText = "Nº DE FACTURA"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 200
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "NOMBRE_VENDEDOR"
        Me.Column4.HeaderText = "VENDEDOR"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 200
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        Me.dgcDescripcion.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 300
        '
        'dgcF_alta
        '
        Me.dgcF_alta.DataPropertyName = "F_ALTA"
        DataGridViewCellStyle10.Format = "dd/MM/yyyy HH:mm:ss"
        Me.dgcF_alta.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgcF_alta.HeaderText = "F_ALTA"
        Me.dgcF_alta.Name = "dgcF_alta"
        Me.dgcF_alta.ReadOnly = True
        Me.dgcF_alta.Width = 200
        '
        'dgcF_modi
        '
        Me.dgcF_modi.DataPropertyName = "F_MODI"
        DataGridViewCellStyle11.Format = "dd/MM/yyyy HH:mm:ss"
        Me.dgcF_modi.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgcF_modi.HeaderText = "F_MODI"
        Me.dgcF_modi.Name = "dgcF_modi"
        Me.dgcF_modi.ReadOnly = True
        Me.dgcF_modi.Width = 200
        '
        'dgcUsuario
        '
        Me.dgcUsuario.DataPropertyName = "USUARIO"
        Me.dgcUsuario.HeaderText = "USUARIO"
        Me.dgcUsuario.Name = "dgcUsuario"
        Me.dgcUsuario.ReadOnly = True
        Me.dgcUsuario.Width = 200
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtBuscar)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 58)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1264, 34)
        Me.Panel1.TabIndex = 0
        '
        'txtBuscar
        '
        Me.txtBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuscar.Location = New System.Drawing.Point(68, 7)
        Me.txtBuscar.Multiline = True
        Me.txtBuscar.Name = "txtBuscar"
        Me.txtBuscar.Size = New System.Drawing.Size(1193, 24)
        Me.txtBuscar.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(3, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 20)
        Me.Label2.TabIndex = 10154
        Me.Label2.Text = "Buscar"
        '
        'frmMovimientos_ventas_facturacion_de_presupuestos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(1264, 661)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.StatusStrip1)
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_ventas_facturacion_de_presupuestos"
        Me.Tag = ""
        Me.Text = "Facturación de presupuestos"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BuscarToolStripDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents FiltroHoyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEstaSemanaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEsteMesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEsteAñoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuscarParametrizadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents ProcesoToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProgresoToolStripProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents RegistrosToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TotalToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtBuscar As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents VerToolStripButton3 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents VerCuadricualaUsuarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerCuadriculaPredeterminadaToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerGuardarCuadriculaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturarToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dgcNumero_local As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRegistro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_documento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_documento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_condicion_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCondicion_venta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNombre_provincia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcF_alta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcF_modi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcUsuario As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
