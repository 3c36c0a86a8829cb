<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_movimientos_estadisticas_financiero_balanza_comercial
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListados_movimientos_estadisticas_financiero_balanza_comercial))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.dtpDesde = New System.Windows.Forms.DateTimePicker()
        Me.dtpHasta = New System.Windows.Forms.DateTimePicker()
        Me.txtPeriodo_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtPeriodo_desde = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tb = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtCodigo_familia = New System.Windows.Forms.TextBox()
        Me.cmdBuscarFamilia = New System.Windows.Forms.Button()
        Me.txtDescripcion_familia = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCodigo_item_venta = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPageCodigo = New System.Windows.Forms.TabPage()
        Me.dgCodigo = New System.Windows.Forms.DataGridView()
        Me.TabPageFamilia = New System.Windows.Forms.TabPage()
        Me.dgFamilia = New System.Windows.Forms.DataGridView()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.EjecutarToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExcelToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.tb.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPageCodigo.SuspendLayout()
        CType(Me.dgCodigo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageFamilia.SuspendLayout()
        CType(Me.dgFamilia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 539)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'dtpDesde
        '
        Me.dtpDesde.CustomFormat = "dd/MM/yyyy"
        Me.dtpDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDesde.Location = New System.Drawing.Point(141, 65)
        Me.dtpDesde.Name = "dtpDesde"
        Me.dtpDesde.Size = New System.Drawing.Size(19, 20)
        Me.dtpDesde.TabIndex = 9
        '
        'dtpHasta
        '
        Me.dtpHasta.CustomFormat = "dd/MM/yyyy"
        Me.dtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHasta.Location = New System.Drawing.Point(390, 65)
        Me.dtpHasta.Name = "dtpHasta"
        Me.dtpHasta.Size = New System.Drawing.Size(19, 20)
        Me.dtpHasta.TabIndex = 8
        '
        'txtPeriodo_hasta
        '
        Me.txtPeriodo_hasta.Location = New System.Drawing.Point(324, 65)
        Me.txtPeriodo_hasta.Mask = "00/0000"
        Me.txtPeriodo_hasta.Name = "txtPeriodo_hasta"
        Me.txtPeriodo_hasta.Size = New System.Drawing.Size(85, 20)
        Me.txtPeriodo_hasta.TabIndex = 6
        '
        'txtPeriodo_desde
        '
        Me.txtPeriodo_desde.Location = New System.Drawing.Point(75, 65)
        Me.txtPeriodo_desde.Mask = "00/0000"
        Me.txtPeriodo_desde.Name = "txtPeriodo_desde"
        Me.txtPeriodo_desde.Size = New System.Drawing.Size(85, 20)
        Me.txtPeriodo_desde.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(262, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "HASTA"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "DESDE"
        '
        'tb
        '
        Me.tb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb.Controls.Add(Me.TabPage3)
        Me.tb.Controls.Add(Me.TabPageCodigo)
        Me.tb.Controls.Add(Me.TabPageFamilia)
        Me.tb.Location = New System.Drawing.Point(0, 91)
        Me.tb.Name = "tb"
        Me.tb.SelectedIndex = 0
        Me.tb.Size = New System.Drawing.Size(984, 445)
        Me.tb.TabIndex = 10
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtCodigo_familia)
        Me.TabPage3.Controls.Add(Me.cmdBuscarFamilia)
        Me.TabPage3.Controls.Add(Me.txtDescripcion_familia)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.txtCodigo_item_venta)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(976, 419)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Filtros"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txtCodigo_familia
        '
        Me.txtCodigo_familia.Location = New System.Drawing.Point(197, 56)
        Me.txtCodigo_familia.Name = "txtCodigo_familia"
        Me.txtCodigo_familia.Size = New System.Drawing.Size(66, 20)
        Me.txtCodigo_familia.TabIndex = 10171
        '
        'cmdBuscarFamilia
        '
        Me.cmdBuscarFamilia.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarFamilia.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscarFamilia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarFamilia.FlatAppearance.BorderSize = 0
        Me.cmdBuscarFamilia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarFamilia.ImageKey = "CP 09.ico"
        Me.cmdBuscarFamilia.Location = New System.Drawing.Point(267, 56)
        Me.cmdBuscarFamilia.Name = "cmdBuscarFamilia"
        Me.cmdBuscarFamilia.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarFamilia.TabIndex = 10174
        Me.cmdBuscarFamilia.TabStop = False
        Me.cmdBuscarFamilia.UseVisualStyleBackColor = False
        '
        'txtDescripcion_familia
        '
        Me.txtDescripcion_familia.BackColor = System.Drawing.Color.White
        Me.txtDescripcion_familia.Location = New System.Drawing.Point(317, 52)
        Me.txtDescripcion_familia.Name = "txtDescripcion_familia"
        Me.txtDescripcion_familia.Size = New System.Drawing.Size(366, 20)
        Me.txtDescripcion_familia.TabIndex = 10173
        Me.txtDescripcion_familia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(16, 59)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(111, 13)
        Me.Label11.TabIndex = 10172
        Me.Label11.Text = "CODIGO DE FAMILIA"
        '
        'txtCodigo_item_venta
        '
        Me.txtCodigo_item_venta.Location = New System.Drawing.Point(197, 30)
        Me.txtCodigo_item_venta.Name = "txtCodigo_item_venta"
        Me.txtCodigo_item_venta.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_item_venta.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(16, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "CODIGO ITEM VENTA"
        '
        'TabPageCodigo
        '
        Me.TabPageCodigo.Controls.Add(Me.dgCodigo)
        Me.TabPageCodigo.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCodigo.Name = "TabPageCodigo"
        Me.TabPageCodigo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCodigo.Size = New System.Drawing.Size(976, 419)
        Me.TabPageCodigo.TabIndex = 0
        Me.TabPageCodigo.Text = "Codigo de Item"
        Me.TabPageCodigo.UseVisualStyleBackColor = True
        '
        'dgCodigo
        '
        Me.dgCodigo.AllowUserToAddRows = False
        Me.dgCodigo.AllowUserToDeleteRows = False
        Me.dgCodigo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCodigo.BackgroundColor = System.Drawing.Color.White
        Me.dgCodigo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgCodigo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCodigo.Location = New System.Drawing.Point(4, 6)
        Me.dgCodigo.Name = "dgCodigo"
        Me.dgCodigo.ReadOnly = True
        Me.dgCodigo.Size = New System.Drawing.Size(964, 407)
        Me.dgCodigo.TabIndex = 0
        '
        'TabPageFamilia
        '
        Me.TabPageFamilia.Controls.Add(Me.dgFamilia)
        Me.TabPageFamilia.Location = New System.Drawing.Point(4, 22)
        Me.TabPageFamilia.Name = "TabPageFamilia"
        Me.TabPageFamilia.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageFamilia.Size = New System.Drawing.Size(976, 419)
        Me.TabPageFamilia.TabIndex = 1
        Me.TabPageFamilia.Text = "Codigo de familia"
        Me.TabPageFamilia.UseVisualStyleBackColor = True
        '
        'dgFamilia
        '
        Me.dgFamilia.AllowUserToAddRows = False
        Me.dgFamilia.AllowUserToDeleteRows = False
        Me.dgFamilia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgFamilia.BackgroundColor = System.Drawing.Color.White
        Me.dgFamilia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgFamilia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgFamilia.Location = New System.Drawing.Point(6, 6)
        Me.dgFamilia.Name = "dgFamilia"
        Me.dgFamilia.ReadOnly = True
        Me.dgFamilia.Size = New System.Drawing.Size(964, 407)
        Me.dgFamilia.TabIndex = 1
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(984, 33)
        Me.txtTitulo.TabIndex = 0
        Me.txtTitulo.Text = "BALANCE COMERCIAL PERIODICO"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EjecutarToolStripButton1, Me.ToolStripSeparator1, Me.ExcelToolStripButton, Me.ToolStripSeparator2, Me.SalirToolStripButton2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 11
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'EjecutarToolStripButton1
        '
        Me.EjecutarToolStripButton1.Image = My.Resources.Resources.Media01
        Me.EjecutarToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EjecutarToolStripButton1.Name = "EjecutarToolStripButton1"
        Me.EjecutarToolStripButton1.Size = New System.Drawing.Size(69, 22)
        Me.EjecutarToolStripButton1.Text = "&Ejecutar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ExcelToolStripButton
        '
        Me.ExcelToolStripButton.Enabled = False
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
        'SalirToolStripButton2
        '
        Me.SalirToolStripButton2.Image = My.Resources.Resources.shell32_221
        Me.SalirToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton2.Name = "SalirToolStripButton2"
        Me.SalirToolStripButton2.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton2.Text = "&Salir"
        '
        'frmListados_movimientos_estadisticas_financiero_balanza_comercial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(984, 561)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.tb)
        Me.Controls.Add(Me.dtpDesde)
        Me.Controls.Add(Me.dtpHasta)
        Me.Controls.Add(Me.txtPeriodo_hasta)
        Me.Controls.Add(Me.txtPeriodo_desde)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.StatusStrip1)
        Me.KeyPreview = True
        Me.Name = "frmListados_movimientos_estadisticas_financiero_balanza_comercial"
        Me.Text = "Informe de balances comerciales periódicos"
        Me.tb.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPageCodigo.ResumeLayout(False)
        CType(Me.dgCodigo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageFamilia.ResumeLayout(False)
        CType(Me.dgFamilia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents dtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtPeriodo_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtPeriodo_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tb As System.Windows.Forms.TabControl
    Friend WithEvents TabPageCodigo As System.Windows.Forms.TabPage
    Friend WithEvents dgCodigo As System.Windows.Forms.DataGridView
    Friend WithEvents TabPageFamilia As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents dgFamilia As System.Windows.Forms.DataGridView
    Friend WithEvents txtCodigo_item_venta As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_familia As System.Windows.Forms.TextBox
    Friend WithEvents cmdBuscarFamilia As System.Windows.Forms.Button
    Friend WithEvents txtDescripcion_familia As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents EjecutarToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExcelToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton2 As System.Windows.Forms.ToolStripButton
End Class
