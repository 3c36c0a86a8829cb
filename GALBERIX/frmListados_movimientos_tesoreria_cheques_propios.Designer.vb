<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_movimientos_tesoreria_cheques_propios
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListados_movimientos_tesoreria_cheques_propios))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.PantallaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresoraToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExcelToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.dtpFecha_emision_desde = New System.Windows.Forms.DateTimePicker()
        Me.dtpFecha_emision_hasta = New System.Windows.Forms.DateTimePicker()
        Me.txtFecha_emision_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_emision_desde = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ESCToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpFecha_cobro_desde = New System.Windows.Forms.DateTimePicker()
        Me.dtpFecha_cobro_hasta = New System.Windows.Forms.DateTimePicker()
        Me.txtFecha_cobro_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_cobro_desde = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkPagoBancarioPendiente = New System.Windows.Forms.CheckBox()
        Me.chkPagoBancarioRealizado = New System.Windows.Forms.CheckBox()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.TabPagePorCuenta = New System.Windows.Forms.TabPage()
        Me.lv = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageNoAgrupado = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtFecha_pago_desde = New System.Windows.Forms.DateTimePicker()
        Me.dtFecha_pago_hasta = New System.Windows.Forms.DateTimePicker()
        Me.txtFecha_pago_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_pago_desde = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.TabPagePorCuenta.SuspendLayout()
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
        Me.Label1.Text = "LISTADO DE CHEQUES PROPIOS"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PantallaToolStripButton, Me.ToolStripSeparator10, Me.ImpresoraToolStripButton, Me.ToolStripSeparator1, Me.ExcelToolStripButton, Me.ToolStripSeparator3, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1063, 25)
        Me.ToolStrip1.TabIndex = 10077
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
        Me.ExcelToolStripButton.Size = New System.Drawing.Size(108, 22)
        Me.ExcelToolStripButton.Text = "Microsoft Excel"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Image = My.Resources.Resources.shell32_221
        Me.SalirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton.Text = "&Salir"
        '
        'dtpFecha_emision_desde
        '
        Me.dtpFecha_emision_desde.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha_emision_desde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha_emision_desde.Location = New System.Drawing.Point(148, 100)
        Me.dtpFecha_emision_desde.Name = "dtpFecha_emision_desde"
        Me.dtpFecha_emision_desde.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha_emision_desde.TabIndex = 3
        Me.dtpFecha_emision_desde.TabStop = False
        '
        'dtpFecha_emision_hasta
        '
        Me.dtpFecha_emision_hasta.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha_emision_hasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha_emision_hasta.Location = New System.Drawing.Point(325, 100)
        Me.dtpFecha_emision_hasta.Name = "dtpFecha_emision_hasta"
        Me.dtpFecha_emision_hasta.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha_emision_hasta.TabIndex = 2
        Me.dtpFecha_emision_hasta.TabStop = False
        '
        'txtFecha_emision_hasta
        '
        Me.txtFecha_emision_hasta.Location = New System.Drawing.Point(254, 100)
        Me.txtFecha_emision_hasta.Mask = "00/00/0000"
        Me.txtFecha_emision_hasta.Name = "txtFecha_emision_hasta"
        Me.txtFecha_emision_hasta.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_emision_hasta.TabIndex = 1
        '
        'txtFecha_emision_desde
        '
        Me.txtFecha_emision_desde.Location = New System.Drawing.Point(82, 100)
        Me.txtFecha_emision_desde.Mask = "00/00/0000"
        Me.txtFecha_emision_desde.Name = "txtFecha_emision_desde"
        Me.txtFecha_emision_desde.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_emision_desde.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(192, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "HASTA"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(15, 105)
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
        Me.cmdSalir.TabIndex = 10091
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ESCToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 508)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
        Me.StatusStrip1.TabIndex = 10120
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
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(12, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(476, 20)
        Me.Label8.TabIndex = 10233
        Me.Label8.Text = "Fecha de emisión"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(15, 143)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(473, 20)
        Me.Label3.TabIndex = 10235
        Me.Label3.Text = "Fecha para el cobro"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpFecha_cobro_desde
        '
        Me.dtpFecha_cobro_desde.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha_cobro_desde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha_cobro_desde.Location = New System.Drawing.Point(148, 170)
        Me.dtpFecha_cobro_desde.Name = "dtpFecha_cobro_desde"
        Me.dtpFecha_cobro_desde.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha_cobro_desde.TabIndex = 10241
        Me.dtpFecha_cobro_desde.TabStop = False
        '
        'dtpFecha_cobro_hasta
        '
        Me.dtpFecha_cobro_hasta.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha_cobro_hasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha_cobro_hasta.Location = New System.Drawing.Point(325, 170)
        Me.dtpFecha_cobro_hasta.Name = "dtpFecha_cobro_hasta"
        Me.dtpFecha_cobro_hasta.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha_cobro_hasta.TabIndex = 10240
        Me.dtpFecha_cobro_hasta.TabStop = False
        '
        'txtFecha_cobro_hasta
        '
        Me.txtFecha_cobro_hasta.Location = New System.Drawing.Point(259, 170)
        Me.txtFecha_cobro_hasta.Mask = "00/00/0000"
        Me.txtFecha_cobro_hasta.Name = "txtFecha_cobro_hasta"
        Me.txtFecha_cobro_hasta.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_cobro_hasta.TabIndex = 3
        '
        'txtFecha_cobro_desde
        '
        Me.txtFecha_cobro_desde.Location = New System.Drawing.Point(82, 170)
        Me.txtFecha_cobro_desde.Mask = "00/00/0000"
        Me.txtFecha_cobro_desde.Name = "txtFecha_cobro_desde"
        Me.txtFecha_cobro_desde.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_cobro_desde.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(197, 175)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 10238
        Me.Label5.Text = "HASTA"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(16, 175)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 10237
        Me.Label6.Text = "DESDE"
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(16, 208)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(472, 20)
        Me.Label7.TabIndex = 10242
        Me.Label7.Text = "Estado de pago o debito en la cuenta corriente"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPagoBancarioPendiente
        '
        Me.chkPagoBancarioPendiente.AutoSize = True
        Me.chkPagoBancarioPendiente.Checked = True
        Me.chkPagoBancarioPendiente.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPagoBancarioPendiente.Location = New System.Drawing.Point(19, 238)
        Me.chkPagoBancarioPendiente.Name = "chkPagoBancarioPendiente"
        Me.chkPagoBancarioPendiente.Size = New System.Drawing.Size(84, 17)
        Me.chkPagoBancarioPendiente.TabIndex = 10243
        Me.chkPagoBancarioPendiente.Text = "&No debitado"
        Me.chkPagoBancarioPendiente.UseVisualStyleBackColor = True
        '
        'chkPagoBancarioRealizado
        '
        Me.chkPagoBancarioRealizado.AutoSize = True
        Me.chkPagoBancarioRealizado.Checked = True
        Me.chkPagoBancarioRealizado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPagoBancarioRealizado.Location = New System.Drawing.Point(197, 238)
        Me.chkPagoBancarioRealizado.Name = "chkPagoBancarioRealizado"
        Me.chkPagoBancarioRealizado.Size = New System.Drawing.Size(169, 17)
        Me.chkPagoBancarioRealizado.TabIndex = 10244
        Me.chkPagoBancarioRealizado.Text = "&Debitado a la cuenta corriente"
        Me.chkPagoBancarioRealizado.UseVisualStyleBackColor = True
        '
        'tc
        '
        Me.tc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tc.Controls.Add(Me.TabPagePorCuenta)
        Me.tc.Controls.Add(Me.TabPageNoAgrupado)
        Me.tc.Location = New System.Drawing.Point(15, 279)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(969, 226)
        Me.tc.TabIndex = 10245
        '
        'TabPagePorCuenta
        '
        Me.TabPagePorCuenta.Controls.Add(Me.lv)
        Me.TabPagePorCuenta.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePorCuenta.Name = "TabPagePorCuenta"
        Me.TabPagePorCuenta.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePorCuenta.Size = New System.Drawing.Size(961, 200)
        Me.TabPagePorCuenta.TabIndex = 0
        Me.TabPagePorCuenta.Text = "Por cuenta"
        Me.TabPagePorCuenta.UseVisualStyleBackColor = True
        '
        'lv
        '
        Me.lv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lv.CheckBoxes = True
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lv.FullRowSelect = True
        Me.lv.GridLines = True
        Me.lv.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lv.HideSelection = False
        Me.lv.Location = New System.Drawing.Point(7, 7)
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(948, 187)
        Me.lv.TabIndex = 0
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 300
        '
        'TabPageNoAgrupado
        '
        Me.TabPageNoAgrupado.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNoAgrupado.Name = "TabPageNoAgrupado"
        Me.TabPageNoAgrupado.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNoAgrupado.Size = New System.Drawing.Size(961, 200)
        Me.TabPageNoAgrupado.TabIndex = 1
        Me.TabPageNoAgrupado.Text = "No agrupado"
        Me.TabPageNoAgrupado.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(494, 73)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(476, 20)
        Me.Label9.TabIndex = 10246
        Me.Label9.Text = "Fecha de débito en cuenta corriente"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtFecha_pago_desde
        '
        Me.dtFecha_pago_desde.CustomFormat = "dd/MM/yyyy"
        Me.dtFecha_pago_desde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFecha_pago_desde.Location = New System.Drawing.Point(628, 100)
        Me.dtFecha_pago_desde.Name = "dtFecha_pago_desde"
        Me.dtFecha_pago_desde.Size = New System.Drawing.Size(19, 20)
        Me.dtFecha_pago_desde.TabIndex = 10252
        Me.dtFecha_pago_desde.TabStop = False
        '
        'dtFecha_pago_hasta
        '
        Me.dtFecha_pago_hasta.CustomFormat = "dd/MM/yyyy"
        Me.dtFecha_pago_hasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFecha_pago_hasta.Location = New System.Drawing.Point(805, 100)
        Me.dtFecha_pago_hasta.Name = "dtFecha_pago_hasta"
        Me.dtFecha_pago_hasta.Size = New System.Drawing.Size(19, 20)
        Me.dtFecha_pago_hasta.TabIndex = 10251
        Me.dtFecha_pago_hasta.TabStop = False
        '
        'txtFecha_pago_hasta
        '
        Me.txtFecha_pago_hasta.Location = New System.Drawing.Point(734, 100)
        Me.txtFecha_pago_hasta.Mask = "00/00/0000"
        Me.txtFecha_pago_hasta.Name = "txtFecha_pago_hasta"
        Me.txtFecha_pago_hasta.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_pago_hasta.TabIndex = 5
        '
        'txtFecha_pago_desde
        '
        Me.txtFecha_pago_desde.Location = New System.Drawing.Point(562, 100)
        Me.txtFecha_pago_desde.Mask = "00/00/0000"
        Me.txtFecha_pago_desde.Name = "txtFecha_pago_desde"
        Me.txtFecha_pago_desde.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_pago_desde.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(672, 105)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 10250
        Me.Label10.Text = "HASTA"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(495, 105)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 13)
        Me.Label11.TabIndex = 10248
        Me.Label11.Text = "DESDE"
        '
        'frmListados_movimientos_tesoreria_cheques_propios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(984, 532)
        Me.Controls.Add(Me.dtFecha_pago_desde)
        Me.Controls.Add(Me.dtFecha_pago_hasta)
        Me.Controls.Add(Me.txtFecha_pago_hasta)
        Me.Controls.Add(Me.txtFecha_pago_desde)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.chkPagoBancarioRealizado)
        Me.Controls.Add(Me.chkPagoBancarioPendiente)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dtpFecha_cobro_desde)
        Me.Controls.Add(Me.dtpFecha_cobro_hasta)
        Me.Controls.Add(Me.txtFecha_cobro_hasta)
        Me.Controls.Add(Me.txtFecha_cobro_desde)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.dtpFecha_emision_desde)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.dtpFecha_emision_hasta)
        Me.Controls.Add(Me.txtFecha_emision_hasta)
        Me.Controls.Add(Me.txtFecha_emision_desde)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmListados_movimientos_tesoreria_cheques_propios"
        Me.Text = "Cheques propios"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.TabPagePorCuenta.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImpresoraToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExcelToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtpFecha_emision_desde As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFecha_emision_hasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFecha_emision_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_emision_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ESCToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpFecha_cobro_desde As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFecha_cobro_hasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFecha_cobro_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_cobro_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkPagoBancarioPendiente As System.Windows.Forms.CheckBox
    Friend WithEvents chkPagoBancarioRealizado As System.Windows.Forms.CheckBox
    Friend WithEvents PantallaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents TabPagePorCuenta As System.Windows.Forms.TabPage
    Friend WithEvents TabPageNoAgrupado As System.Windows.Forms.TabPage
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtFecha_pago_desde As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtFecha_pago_hasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFecha_pago_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_pago_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
