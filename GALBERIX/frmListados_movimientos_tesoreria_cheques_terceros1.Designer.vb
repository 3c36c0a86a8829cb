<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_movimientos_tesoreria_cheques_terceros1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListados_movimientos_tesoreria_cheques_terceros1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.PantallaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresoraToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExcelToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.FiltroHoyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEstaSemanaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteMesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteAñoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarParametrizadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.dtpDesde = New System.Windows.Forms.DateTimePicker()
        Me.dtpHasta = New System.Windows.Forms.DateTimePicker()
        Me.txtFecha_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_desde = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ESCToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TituloFiltroToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dtpFecha_emision_desde = New System.Windows.Forms.DateTimePicker()
        Me.dtpFecha_emision_hasta = New System.Windows.Forms.DateTimePicker()
        Me.txtFecha_emision_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_emision_desde = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtpFecha_cobro_desde = New System.Windows.Forms.DateTimePicker()
        Me.dtpFecha_cobro_hasta = New System.Windows.Forms.DateTimePicker()
        Me.txtFecha_cobro_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_cobro_desde = New System.Windows.Forms.MaskedTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkCobroPasado = New System.Windows.Forms.CheckBox()
        Me.chkCobroEnCartera = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDescripcion_cuenta = New System.Windows.Forms.Label()
        Me.txtCodigo_cuenta = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmdBuscarCuentaTesoreria = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.txtFecha_endoso_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_endoso_desde = New System.Windows.Forms.MaskedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(984, 33)
        Me.Label1.TabIndex = 10075
        Me.Label1.Text = "LISTADO DE CHEQUES DE TERCEROS"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PantallaToolStripButton, Me.ToolStripSeparator10, Me.ImpresoraToolStripButton, Me.ToolStripSeparator1, Me.ExcelToolStripButton, Me.ToolStripSeparator3, Me.ToolStripDropDownButton1, Me.ToolStripSeparator2, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(2377, 25)
        Me.ToolStrip1.TabIndex = 10077
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'PantallaToolStripButton
        '
        Me.PantallaToolStripButton.BackColor = System.Drawing.SystemColors.Control
        Me.PantallaToolStripButton.Image = My.Resources.Resources.monitor
        Me.PantallaToolStripButton.ImageTransparentColor = System.Drawing.Color.Linen
        Me.PantallaToolStripButton.Name = "PantallaToolStripButton"
        Me.PantallaToolStripButton.Size = New System.Drawing.Size(68, 22)
        Me.PantallaToolStripButton.Text = "&Mostrar"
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FiltroHoyToolStripMenuItem, Me.FiltroEstaSemanaToolStripMenuItem, Me.FiltroEsteMesToolStripMenuItem, Me.FiltroEsteAñoToolStripMenuItem, Me.ToolStripSeparator7, Me.BuscarParametrizadoToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.CP_09
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(71, 22)
        Me.ToolStripDropDownButton1.Text = "&Buscar"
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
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
        Me.dtpDesde.Location = New System.Drawing.Point(138, 104)
        Me.dtpDesde.Name = "dtpDesde"
        Me.dtpDesde.Size = New System.Drawing.Size(19, 20)
        Me.dtpDesde.TabIndex = 3
        '
        'dtpHasta
        '
        Me.dtpHasta.CustomFormat = "dd/MM/yyyy"
        Me.dtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHasta.Location = New System.Drawing.Point(339, 104)
        Me.dtpHasta.Name = "dtpHasta"
        Me.dtpHasta.Size = New System.Drawing.Size(19, 20)
        Me.dtpHasta.TabIndex = 2
        '
        'txtFecha_hasta
        '
        Me.txtFecha_hasta.Location = New System.Drawing.Point(273, 104)
        Me.txtFecha_hasta.Mask = "00/00/0000"
        Me.txtFecha_hasta.Name = "txtFecha_hasta"
        Me.txtFecha_hasta.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_hasta.TabIndex = 110
        '
        'txtFecha_desde
        '
        Me.txtFecha_desde.Location = New System.Drawing.Point(72, 104)
        Me.txtFecha_desde.Mask = "00/00/0000"
        Me.txtFecha_desde.Name = "txtFecha_desde"
        Me.txtFecha_desde.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_desde.TabIndex = 100
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(213, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "HASTA"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(5, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "DESDE"
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(0, 670)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalir.TabIndex = 10090
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ESCToolStripStatusLabel, Me.TituloFiltroToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 508)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
        Me.StatusStrip1.TabIndex = 10119
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ESCToolStripStatusLabel
        '
        Me.ESCToolStripStatusLabel.AutoSize = False
        Me.ESCToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ESCToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ESCToolStripStatusLabel.Name = "ESCToolStripStatusLabel"
        Me.ESCToolStripStatusLabel.Size = New System.Drawing.Size(72, 19)
        Me.ESCToolStripStatusLabel.Text = "ESC -> Salir"
        '
        'TituloFiltroToolStripStatusLabel
        '
        Me.TituloFiltroToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TituloFiltroToolStripStatusLabel.Name = "TituloFiltroToolStripStatusLabel"
        Me.TituloFiltroToolStripStatusLabel.Size = New System.Drawing.Size(247, 19)
        Me.TituloFiltroToolStripStatusLabel.Text = "                                                                                "
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(3, 220)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(969, 20)
        Me.Label8.TabIndex = 10234
        Me.Label8.Text = "Fecha de emisión del cheque"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpFecha_emision_desde
        '
        Me.dtpFecha_emision_desde.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha_emision_desde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha_emision_desde.Location = New System.Drawing.Point(138, 255)
        Me.dtpFecha_emision_desde.Name = "dtpFecha_emision_desde"
        Me.dtpFecha_emision_desde.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha_emision_desde.TabIndex = 10240
        Me.dtpFecha_emision_desde.TabStop = False
        '
        'dtpFecha_emision_hasta
        '
        Me.dtpFecha_emision_hasta.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha_emision_hasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha_emision_hasta.Location = New System.Drawing.Point(342, 255)
        Me.dtpFecha_emision_hasta.Name = "dtpFecha_emision_hasta"
        Me.dtpFecha_emision_hasta.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha_emision_hasta.TabIndex = 10239
        Me.dtpFecha_emision_hasta.TabStop = False
        '
        'txtFecha_emision_hasta
        '
        Me.txtFecha_emision_hasta.Location = New System.Drawing.Point(271, 255)
        Me.txtFecha_emision_hasta.Mask = "00/00/0000"
        Me.txtFecha_emision_hasta.Name = "txtFecha_emision_hasta"
        Me.txtFecha_emision_hasta.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_emision_hasta.TabIndex = 150
        '
        'txtFecha_emision_desde
        '
        Me.txtFecha_emision_desde.Location = New System.Drawing.Point(72, 255)
        Me.txtFecha_emision_desde.Mask = "00/00/0000"
        Me.txtFecha_emision_desde.Name = "txtFecha_emision_desde"
        Me.txtFecha_emision_desde.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_emision_desde.TabIndex = 140
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(213, 258)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 10237
        Me.Label3.Text = "HASTA"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(3, 258)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 10236
        Me.Label5.Text = "DESDE"
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(3, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(971, 20)
        Me.Label6.TabIndex = 10241
        Me.Label6.Text = "Fecha del comprobante de ingreso"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(3, 290)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(969, 20)
        Me.Label7.TabIndex = 10242
        Me.Label7.Text = "Fecha de cobro para cheques a plazo"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpFecha_cobro_desde
        '
        Me.dtpFecha_cobro_desde.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha_cobro_desde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha_cobro_desde.Location = New System.Drawing.Point(138, 325)
        Me.dtpFecha_cobro_desde.Name = "dtpFecha_cobro_desde"
        Me.dtpFecha_cobro_desde.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha_cobro_desde.TabIndex = 10248
        Me.dtpFecha_cobro_desde.TabStop = False
        '
        'dtpFecha_cobro_hasta
        '
        Me.dtpFecha_cobro_hasta.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha_cobro_hasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha_cobro_hasta.Location = New System.Drawing.Point(337, 325)
        Me.dtpFecha_cobro_hasta.Name = "dtpFecha_cobro_hasta"
        Me.dtpFecha_cobro_hasta.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha_cobro_hasta.TabIndex = 10247
        Me.dtpFecha_cobro_hasta.TabStop = False
        '
        'txtFecha_cobro_hasta
        '
        Me.txtFecha_cobro_hasta.Location = New System.Drawing.Point(271, 325)
        Me.txtFecha_cobro_hasta.Mask = "00/00/0000"
        Me.txtFecha_cobro_hasta.Name = "txtFecha_cobro_hasta"
        Me.txtFecha_cobro_hasta.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_cobro_hasta.TabIndex = 170
        '
        'txtFecha_cobro_desde
        '
        Me.txtFecha_cobro_desde.Location = New System.Drawing.Point(72, 325)
        Me.txtFecha_cobro_desde.Mask = "00/00/0000"
        Me.txtFecha_cobro_desde.Name = "txtFecha_cobro_desde"
        Me.txtFecha_cobro_desde.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_cobro_desde.TabIndex = 160
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(213, 328)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 10246
        Me.Label9.Text = "HASTA"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(3, 328)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 13)
        Me.Label10.TabIndex = 10245
        Me.Label10.Text = "DESDE"
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(5, 362)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(967, 20)
        Me.Label12.TabIndex = 10249
        Me.Label12.Text = "Estado actual del cheque"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCobroPasado
        '
        Me.chkCobroPasado.AutoSize = True
        Me.chkCobroPasado.Checked = True
        Me.chkCobroPasado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCobroPasado.Location = New System.Drawing.Point(107, 394)
        Me.chkCobroPasado.Name = "chkCobroPasado"
        Me.chkCobroPasado.Size = New System.Drawing.Size(62, 17)
        Me.chkCobroPasado.TabIndex = 190
        Me.chkCobroPasado.TabStop = False
        Me.chkCobroPasado.Text = "&Pasado"
        Me.chkCobroPasado.UseVisualStyleBackColor = True
        '
        'chkCobroEnCartera
        '
        Me.chkCobroEnCartera.AutoSize = True
        Me.chkCobroEnCartera.Checked = True
        Me.chkCobroEnCartera.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCobroEnCartera.Location = New System.Drawing.Point(11, 394)
        Me.chkCobroEnCartera.Name = "chkCobroEnCartera"
        Me.chkCobroEnCartera.Size = New System.Drawing.Size(75, 17)
        Me.chkCobroEnCartera.TabIndex = 180
        Me.chkCobroEnCartera.TabStop = False
        Me.chkCobroEnCartera.Text = "&En cartera"
        Me.chkCobroEnCartera.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(5, 429)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(967, 20)
        Me.Label13.TabIndex = 10252
        Me.Label13.Text = "Cuenta de tesoreria imputada"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescripcion_cuenta
        '
        Me.txtDescripcion_cuenta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion_cuenta.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.txtDescripcion_cuenta.Location = New System.Drawing.Point(245, 456)
        Me.txtDescripcion_cuenta.Name = "txtDescripcion_cuenta"
        Me.txtDescripcion_cuenta.Size = New System.Drawing.Size(727, 20)
        Me.txtDescripcion_cuenta.TabIndex = 10256
        Me.txtDescripcion_cuenta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigo_cuenta
        '
        Me.txtCodigo_cuenta.Location = New System.Drawing.Point(107, 457)
        Me.txtCodigo_cuenta.MaxLength = 14
        Me.txtCodigo_cuenta.Name = "txtCodigo_cuenta"
        Me.txtCodigo_cuenta.Size = New System.Drawing.Size(106, 20)
        Me.txtCodigo_cuenta.TabIndex = 200
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(5, 460)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(96, 13)
        Me.Label14.TabIndex = 10254
        Me.Label14.Text = "CODIGO CUENTA"
        '
        'cmdBuscarCuentaTesoreria
        '
        Me.cmdBuscarCuentaTesoreria.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCuentaTesoreria.BackgroundImage = CType(resources.GetObject("cmdBuscarCuentaTesoreria.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCuentaTesoreria.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCuentaTesoreria.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCuentaTesoreria.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCuentaTesoreria.ImageKey = "(ninguno)"
        Me.cmdBuscarCuentaTesoreria.Location = New System.Drawing.Point(219, 458)
        Me.cmdBuscarCuentaTesoreria.Name = "cmdBuscarCuentaTesoreria"
        Me.cmdBuscarCuentaTesoreria.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCuentaTesoreria.TabIndex = 10255
        Me.cmdBuscarCuentaTesoreria.TabStop = False
        Me.cmdBuscarCuentaTesoreria.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(3, 141)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(971, 20)
        Me.Label11.TabIndex = 10257
        Me.Label11.Text = "Fecha del comprobante de egreso"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(138, 179)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(19, 20)
        Me.DateTimePicker1.TabIndex = 10263
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(339, 179)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(19, 20)
        Me.DateTimePicker2.TabIndex = 10262
        '
        'txtFecha_endoso_hasta
        '
        Me.txtFecha_endoso_hasta.Location = New System.Drawing.Point(273, 179)
        Me.txtFecha_endoso_hasta.Mask = "00/00/0000"
        Me.txtFecha_endoso_hasta.Name = "txtFecha_endoso_hasta"
        Me.txtFecha_endoso_hasta.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_endoso_hasta.TabIndex = 130
        '
        'txtFecha_endoso_desde
        '
        Me.txtFecha_endoso_desde.Location = New System.Drawing.Point(72, 179)
        Me.txtFecha_endoso_desde.Mask = "00/00/0000"
        Me.txtFecha_endoso_desde.Name = "txtFecha_endoso_desde"
        Me.txtFecha_endoso_desde.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_endoso_desde.TabIndex = 120
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(213, 183)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 13)
        Me.Label15.TabIndex = 10261
        Me.Label15.Text = "HASTA"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(5, 183)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(44, 13)
        Me.Label16.TabIndex = 10259
        Me.Label16.Text = "DESDE"
        '
        'frmListados_movimientos_tesoreria_cheques_terceros1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(984, 532)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.txtFecha_endoso_hasta)
        Me.Controls.Add(Me.txtFecha_endoso_desde)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtDescripcion_cuenta)
        Me.Controls.Add(Me.cmdBuscarCuentaTesoreria)
        Me.Controls.Add(Me.txtCodigo_cuenta)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.chkCobroPasado)
        Me.Controls.Add(Me.chkCobroEnCartera)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.dtpFecha_cobro_desde)
        Me.Controls.Add(Me.dtpFecha_cobro_hasta)
        Me.Controls.Add(Me.txtFecha_cobro_hasta)
        Me.Controls.Add(Me.txtFecha_cobro_desde)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dtpFecha_emision_desde)
        Me.Controls.Add(Me.dtpFecha_emision_hasta)
        Me.Controls.Add(Me.txtFecha_emision_hasta)
        Me.Controls.Add(Me.txtFecha_emision_desde)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.dtpDesde)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.dtpHasta)
        Me.Controls.Add(Me.txtFecha_hasta)
        Me.Controls.Add(Me.txtFecha_desde)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmListados_movimientos_tesoreria_cheques_terceros1"
        Me.Text = "Cheques de terceros"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents PantallaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImpresoraToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExcelToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFecha_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ESCToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TituloFiltroToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtpFecha_emision_desde As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFecha_emision_hasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFecha_emision_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_emision_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtpFecha_cobro_desde As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFecha_cobro_hasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFecha_cobro_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_cobro_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkCobroPasado As System.Windows.Forms.CheckBox
    Friend WithEvents chkCobroEnCartera As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents FiltroHoyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEstaSemanaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEsteMesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEsteAñoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BuscarParametrizadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion_cuenta As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarCuentaTesoreria As System.Windows.Forms.Button
    Friend WithEvents txtCodigo_cuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFecha_endoso_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_endoso_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
