<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_movimientos_costos_costo_total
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListados_movimientos_costos_costo_total))
        Me.dtpHasta = New System.Windows.Forms.DateTimePicker()
        Me.dtpDesde = New System.Windows.Forms.DateTimePicker()
        Me.txtFecha_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFecha_desde = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.CalculoToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.CancelarProcesoToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.PantallaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExcelToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtTipo_costo = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNivel_cuenta = New System.Windows.Forms.ComboBox()
        Me.txtNivel_centro_costo = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PBToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ProcesandoToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkExluir_centro_costo_sin_movimiento = New System.Windows.Forms.CheckBox()
        Me.chkExcluir_cuentas_sin_movimientos = New System.Windows.Forms.CheckBox()
        Me.lvFiltroCentrosCosto = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CentrosCostoTodoToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CentrosCostoNingunoToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtpHasta
        '
        Me.dtpHasta.CustomFormat = "dd/MM/yyyy"
        Me.dtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHasta.Location = New System.Drawing.Point(348, 117)
        Me.dtpHasta.Name = "dtpHasta"
        Me.dtpHasta.Size = New System.Drawing.Size(19, 20)
        Me.dtpHasta.TabIndex = 10149
        '
        'dtpDesde
        '
        Me.dtpDesde.CustomFormat = "dd/MM/yyyy"
        Me.dtpDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDesde.Location = New System.Drawing.Point(151, 117)
        Me.dtpDesde.Name = "dtpDesde"
        Me.dtpDesde.Size = New System.Drawing.Size(19, 20)
        Me.dtpDesde.TabIndex = 10148
        '
        'txtFecha_hasta
        '
        Me.txtFecha_hasta.Location = New System.Drawing.Point(273, 117)
        Me.txtFecha_hasta.Mask = "00/00/0000"
        Me.txtFecha_hasta.Name = "txtFecha_hasta"
        Me.txtFecha_hasta.Size = New System.Drawing.Size(94, 20)
        Me.txtFecha_hasta.TabIndex = 10145
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(222, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 10147
        Me.Label2.Text = "HASTA"
        '
        'txtFecha_desde
        '
        Me.txtFecha_desde.Location = New System.Drawing.Point(74, 117)
        Me.txtFecha_desde.Mask = "00/00/0000"
        Me.txtFecha_desde.Name = "txtFecha_desde"
        Me.txtFecha_desde.Size = New System.Drawing.Size(96, 20)
        Me.txtFecha_desde.TabIndex = 10144
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(22, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 10146
        Me.Label4.Text = "DESDE"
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
        Me.Label3.TabIndex = 10150
        Me.Label3.Text = "INFORME DE COSTO TOTAL"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalculoToolStripButton1, Me.CancelarProcesoToolStripButton1, Me.ToolStripSeparator3, Me.PantallaToolStripButton, Me.ToolStripSeparator10, Me.ExcelToolStripButton, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.txtTipo_costo, Me.ToolStripSeparator1, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 10151
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'CalculoToolStripButton1
        '
        Me.CalculoToolStripButton1.Image = My.Resources.Resources.Media01
        Me.CalculoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Linen
        Me.CalculoToolStripButton1.Name = "CalculoToolStripButton1"
        Me.CalculoToolStripButton1.Size = New System.Drawing.Size(67, 22)
        Me.CalculoToolStripButton1.Text = "&Cálculo"
        Me.CalculoToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CancelarProcesoToolStripButton1
        '
        Me.CancelarProcesoToolStripButton1.Image = My.Resources.Resources.parar
        Me.CancelarProcesoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Linen
        Me.CancelarProcesoToolStripButton1.Name = "CancelarProcesoToolStripButton1"
        Me.CancelarProcesoToolStripButton1.Size = New System.Drawing.Size(67, 22)
        Me.CancelarProcesoToolStripButton1.Text = "&Cálculo"
        Me.CancelarProcesoToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CancelarProcesoToolStripButton1.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'PantallaToolStripButton
        '
        Me.PantallaToolStripButton.Enabled = False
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
        'ExcelToolStripButton
        '
        Me.ExcelToolStripButton.Enabled = False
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
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(140, 22)
        Me.ToolStripLabel1.Text = "Tipo de centro de costo   "
        '
        'txtTipo_costo
        '
        Me.txtTipo_costo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_costo.Items.AddRange(New Object() {"", "1 - Costos de operación", "2 - Costos de producción"})
        Me.txtTipo_costo.Name = "txtTipo_costo"
        Me.txtTipo_costo.Size = New System.Drawing.Size(200, 25)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Image = My.Resources.Resources.shell32_221
        Me.SalirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton.Text = "&Salir"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(12, 78)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(500, 20)
        Me.Label8.TabIndex = 10234
        Me.Label8.Text = "Período bajo análisis"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(500, 20)
        Me.Label1.TabIndex = 10235
        Me.Label1.Text = "Nivel de profundidad de cuentas"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(518, 78)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(454, 20)
        Me.Label5.TabIndex = 10236
        Me.Label5.Text = "Nivel de profundidad de centros de costo"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(12, 192)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 10237
        Me.Label6.Text = "NIVEL"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(518, 124)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 10238
        Me.Label7.Text = "NIVEL"
        '
        'txtNivel_cuenta
        '
        Me.txtNivel_cuenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtNivel_cuenta.FormattingEnabled = True
        Me.txtNivel_cuenta.Location = New System.Drawing.Point(57, 189)
        Me.txtNivel_cuenta.Name = "txtNivel_cuenta"
        Me.txtNivel_cuenta.Size = New System.Drawing.Size(455, 21)
        Me.txtNivel_cuenta.TabIndex = 10239
        '
        'txtNivel_centro_costo
        '
        Me.txtNivel_centro_costo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtNivel_centro_costo.FormattingEnabled = True
        Me.txtNivel_centro_costo.Location = New System.Drawing.Point(562, 118)
        Me.txtNivel_centro_costo.Name = "txtNivel_centro_costo"
        Me.txtNivel_centro_costo.Size = New System.Drawing.Size(410, 21)
        Me.txtNivel_centro_costo.TabIndex = 10240
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(521, 273)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(451, 20)
        Me.Label9.TabIndex = 10241
        Me.Label9.Text = "Cuentas sin movimiento"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.PBToolStripProgressBar1, Me.ProcesandoToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 543)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
        Me.StatusStrip1.TabIndex = 10243
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(62, 19)
        Me.ToolStripStatusLabel.Text = "ESC->Salir"
        '
        'PBToolStripProgressBar1
        '
        Me.PBToolStripProgressBar1.Name = "PBToolStripProgressBar1"
        Me.PBToolStripProgressBar1.Size = New System.Drawing.Size(400, 18)
        '
        'ProcesandoToolStripStatusLabel
        '
        Me.ProcesandoToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ProcesandoToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ProcesandoToolStripStatusLabel.Name = "ProcesandoToolStripStatusLabel"
        Me.ProcesandoToolStripStatusLabel.Size = New System.Drawing.Size(101, 19)
        Me.ProcesandoToolStripStatusLabel.Text = "                              "
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(521, 155)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(451, 20)
        Me.Label12.TabIndex = 10264
        Me.Label12.Text = "Excluir centros de costo sin movimientos"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkExluir_centro_costo_sin_movimiento
        '
        Me.chkExluir_centro_costo_sin_movimiento.AutoSize = True
        Me.chkExluir_centro_costo_sin_movimiento.ForeColor = System.Drawing.Color.Navy
        Me.chkExluir_centro_costo_sin_movimiento.Location = New System.Drawing.Point(524, 192)
        Me.chkExluir_centro_costo_sin_movimiento.Name = "chkExluir_centro_costo_sin_movimiento"
        Me.chkExluir_centro_costo_sin_movimiento.Size = New System.Drawing.Size(216, 17)
        Me.chkExluir_centro_costo_sin_movimiento.TabIndex = 10265
        Me.chkExluir_centro_costo_sin_movimiento.Text = "Excluir centros de costo sin movimientos"
        Me.chkExluir_centro_costo_sin_movimiento.UseVisualStyleBackColor = True
        '
        'chkExcluir_cuentas_sin_movimientos
        '
        Me.chkExcluir_cuentas_sin_movimientos.AutoSize = True
        Me.chkExcluir_cuentas_sin_movimientos.ForeColor = System.Drawing.Color.Navy
        Me.chkExcluir_cuentas_sin_movimientos.Location = New System.Drawing.Point(524, 309)
        Me.chkExcluir_cuentas_sin_movimientos.Name = "chkExcluir_cuentas_sin_movimientos"
        Me.chkExcluir_cuentas_sin_movimientos.Size = New System.Drawing.Size(175, 17)
        Me.chkExcluir_cuentas_sin_movimientos.TabIndex = 10242
        Me.chkExcluir_cuentas_sin_movimientos.Text = "&Excluir cuentas sin movimientos"
        Me.chkExcluir_cuentas_sin_movimientos.UseVisualStyleBackColor = True
        '
        'lvFiltroCentrosCosto
        '
        Me.lvFiltroCentrosCosto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvFiltroCentrosCosto.CheckBoxes = True
        Me.lvFiltroCentrosCosto.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvFiltroCentrosCosto.FullRowSelect = True
        Me.lvFiltroCentrosCosto.HideSelection = False
        Me.lvFiltroCentrosCosto.Location = New System.Drawing.Point(15, 309)
        Me.lvFiltroCentrosCosto.Name = "lvFiltroCentrosCosto"
        Me.lvFiltroCentrosCosto.Size = New System.Drawing.Size(497, 173)
        Me.lvFiltroCentrosCosto.TabIndex = 10268
        Me.lvFiltroCentrosCosto.UseCompatibleStateImageBehavior = False
        Me.lvFiltroCentrosCosto.View = System.Windows.Forms.View.Details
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
        Me.ColumnHeader3.Width = 350
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Width = 0
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator4, Me.CentrosCostoTodoToolStripButton1, Me.ToolStripSeparator5, Me.CentrosCostoNingunoToolStripButton2})
        Me.ToolStrip2.Location = New System.Drawing.Point(15, 268)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(497, 25)
        Me.ToolStrip2.TabIndex = 10269
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripLabel2.Text = "Centros de costo"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'CentrosCostoTodoToolStripButton1
        '
        Me.CentrosCostoTodoToolStripButton1.Image = My.Resources.Resources.check
        Me.CentrosCostoTodoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CentrosCostoTodoToolStripButton1.Name = "CentrosCostoTodoToolStripButton1"
        Me.CentrosCostoTodoToolStripButton1.Size = New System.Drawing.Size(53, 22)
        Me.CentrosCostoTodoToolStripButton1.Text = "&Todo"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'CentrosCostoNingunoToolStripButton2
        '
        Me.CentrosCostoNingunoToolStripButton2.Image = My.Resources.Resources.selection
        Me.CentrosCostoNingunoToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CentrosCostoNingunoToolStripButton2.Name = "CentrosCostoNingunoToolStripButton2"
        Me.CentrosCostoNingunoToolStripButton2.Size = New System.Drawing.Size(74, 22)
        Me.CentrosCostoNingunoToolStripButton2.Text = "Ninguno"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(12, 485)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(500, 20)
        Me.Label11.TabIndex = 10270
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmListados_movimientos_costos_costo_total
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(984, 567)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lvFiltroCentrosCosto)
        Me.Controls.Add(Me.chkExluir_centro_costo_sin_movimiento)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.chkExcluir_cuentas_sin_movimientos)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtNivel_centro_costo)
        Me.Controls.Add(Me.txtNivel_cuenta)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpHasta)
        Me.Controls.Add(Me.dtpDesde)
        Me.Controls.Add(Me.txtFecha_hasta)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFecha_desde)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Name = "frmListados_movimientos_costos_costo_total"
        Me.Text = "Informe de costo total"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFecha_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents PantallaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExcelToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CalculoToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNivel_cuenta As System.Windows.Forms.ComboBox
    Friend WithEvents txtNivel_centro_costo As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProcesandoToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PBToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents CancelarProcesoToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkExluir_centro_costo_sin_movimiento As System.Windows.Forms.CheckBox
    Friend WithEvents chkExcluir_cuentas_sin_movimientos As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtTipo_costo As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lvFiltroCentrosCosto As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CentrosCostoTodoToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CentrosCostoNingunoToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
