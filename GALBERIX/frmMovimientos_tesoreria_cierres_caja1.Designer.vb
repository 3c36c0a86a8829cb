<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_tesoreria_cierres_caja1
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
Me.txtTitulo = New System.Windows.Forms.Label()
Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
Me.ImprimirToolStripButton = New System.Windows.Forms.ToolStripButton()
Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
Me.PlanillaIngresosToolStripButton1 = New System.Windows.Forms.ToolStripButton()
Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
Me.txtParametrosToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
Me.dg1 = New System.Windows.Forms.DataGridView()
Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
Me.RegistrosToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
Me.ProcesandoToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
Me.dg2 = New System.Windows.Forms.DataGridView()
Me.dgcNumero_local = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.dgcRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.dgcNumero_cierre = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.dgcHora_cierre = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.dgcF_alta = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.dgcF_modi = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.dgcUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.cmdSalir = New System.Windows.Forms.Button()
Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
Me.Label1 = New System.Windows.Forms.Label()
Me.Label2 = New System.Windows.Forms.Label()
Me.dgcNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.ToolStrip1.SuspendLayout()
CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.StatusStrip1.SuspendLayout()
CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
Me.ToolStrip2.SuspendLayout()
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
Me.txtTitulo.Size = New System.Drawing.Size(1023, 33)
Me.txtTitulo.TabIndex = 0
Me.txtTitulo.Text = "CIERRES DE CAJA"
Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'ToolStrip1
'
Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.ToolStrip1.AutoSize = False
Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirToolStripButton, Me.ToolStripSeparator1, Me.PlanillaIngresosToolStripButton1, Me.ToolStripSeparator2, Me.txtParametrosToolStripComboBox1})
Me.ToolStrip1.Location = New System.Drawing.Point(0, 230)
Me.ToolStrip1.Name = "ToolStrip1"
Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
Me.ToolStrip1.Size = New System.Drawing.Size(1023, 25)
Me.ToolStrip1.TabIndex = 1
Me.ToolStrip1.Text = "ToolStrip1"
'
'ImprimirToolStripButton
'
Me.ImprimirToolStripButton.Image = Global.GALBERIX.My.Resources.Resources.Print
Me.ImprimirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
Me.ImprimirToolStripButton.Name = "ImprimirToolStripButton"
Me.ImprimirToolStripButton.Size = New System.Drawing.Size(73, 22)
Me.ImprimirToolStripButton.Text = "&Imprimir"
'
'ToolStripSeparator1
'
Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
'
'PlanillaIngresosToolStripButton1
'
Me.PlanillaIngresosToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.Excel1
Me.PlanillaIngresosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
Me.PlanillaIngresosToolStripButton1.Name = "PlanillaIngresosToolStripButton1"
Me.PlanillaIngresosToolStripButton1.Size = New System.Drawing.Size(128, 22)
Me.PlanillaIngresosToolStripButton1.Text = "&Planilla de ingresos"
'
'ToolStripSeparator2
'
Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
'
'txtParametrosToolStripComboBox1
'
Me.txtParametrosToolStripComboBox1.AutoSize = False
Me.txtParametrosToolStripComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.txtParametrosToolStripComboBox1.Items.AddRange(New Object() {"1 - Estándar", "2 - Parcial tipo 1", "3 - Parcial tipo 2"})
Me.txtParametrosToolStripComboBox1.Name = "txtParametrosToolStripComboBox1"
Me.txtParametrosToolStripComboBox1.Size = New System.Drawing.Size(200, 23)
'
'dg1
'
Me.dg1.AllowUserToAddRows = False
Me.dg1.AllowUserToDeleteRows = False
Me.dg1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.dg1.BackgroundColor = System.Drawing.Color.White
Me.dg1.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
Me.dg1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcNumero, Me.Column2})
Me.dg1.Location = New System.Drawing.Point(0, 88)
Me.dg1.Name = "dg1"
Me.dg1.ReadOnly = True
Me.dg1.RowTemplate.Height = 30
Me.dg1.Size = New System.Drawing.Size(1023, 116)
Me.dg1.TabIndex = 2
'
'StatusStrip1
'
Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.RegistrosToolStripStatusLabel, Me.ProcesandoToolStripStatusLabel})
Me.StatusStrip1.Location = New System.Drawing.Point(0, 491)
Me.StatusStrip1.Name = "StatusStrip1"
Me.StatusStrip1.Size = New System.Drawing.Size(1023, 24)
Me.StatusStrip1.TabIndex = 6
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
Me.RegistrosToolStripStatusLabel.Size = New System.Drawing.Size(115, 19)
Me.RegistrosToolStripStatusLabel.Text = "REGISTROS:              "
'
'ProcesandoToolStripStatusLabel
'
Me.ProcesandoToolStripStatusLabel.Name = "ProcesandoToolStripStatusLabel"
Me.ProcesandoToolStripStatusLabel.Size = New System.Drawing.Size(124, 19)
Me.ProcesandoToolStripStatusLabel.Text = "                                       "
'
'dg2
'
Me.dg2.AllowUserToAddRows = False
Me.dg2.AllowUserToDeleteRows = False
Me.dg2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.dg2.BackgroundColor = System.Drawing.Color.White
Me.dg2.BorderStyle = System.Windows.Forms.BorderStyle.None
DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
Me.dg2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
Me.dg2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcNumero_local, Me.dgcRegistro, Me.Column3, Me.Column1, Me.dgcNumero_cierre, Me.dgcHora_cierre, Me.Column4, Me.Column5, Me.dgcF_alta, Me.dgcF_modi, Me.dgcUsuario})
Me.dg2.Location = New System.Drawing.Point(0, 258)
Me.dg2.Name = "dg2"
Me.dg2.ReadOnly = True
Me.dg2.RowTemplate.Height = 30
Me.dg2.Size = New System.Drawing.Size(1023, 230)
Me.dg2.TabIndex = 7
'
'dgcNumero_local
'
Me.dgcNumero_local.DataPropertyName = "NUMERO_LOCAL"
Me.dgcNumero_local.HeaderText = "Nº LOCAL"
Me.dgcNumero_local.Name = "dgcNumero_local"
Me.dgcNumero_local.ReadOnly = True
'
'dgcRegistro
'
Me.dgcRegistro.DataPropertyName = "REGISTRO"
Me.dgcRegistro.HeaderText = "REGISTRO"
Me.dgcRegistro.Name = "dgcRegistro"
Me.dgcRegistro.ReadOnly = True
'
'Column3
'
Me.Column3.DataPropertyName = "NUMERO_CAJA"
Me.Column3.HeaderText = "Nº CAJA"
Me.Column3.Name = "Column3"
Me.Column3.ReadOnly = True
'
'Column1
'
Me.Column1.DataPropertyName = "DESCRIPCION_CAJA"
Me.Column1.HeaderText = "DESCRIPCION"
Me.Column1.Name = "Column1"
Me.Column1.ReadOnly = True
Me.Column1.Width = 200
'
'dgcNumero_cierre
'
Me.dgcNumero_cierre.DataPropertyName = "NUMERO_CIERRE"
Me.dgcNumero_cierre.HeaderText = "Nº DE CIERRE"
Me.dgcNumero_cierre.Name = "dgcNumero_cierre"
Me.dgcNumero_cierre.ReadOnly = True
'
'dgcHora_cierre
'
Me.dgcHora_cierre.DataPropertyName = "HORA_CIERRE"
DataGridViewCellStyle2.Format = "g"
DataGridViewCellStyle2.NullValue = Nothing
Me.dgcHora_cierre.DefaultCellStyle = DataGridViewCellStyle2
Me.dgcHora_cierre.HeaderText = "HORA CIERRE"
Me.dgcHora_cierre.Name = "dgcHora_cierre"
Me.dgcHora_cierre.ReadOnly = True
Me.dgcHora_cierre.Width = 130
'
'Column4
'
Me.Column4.DataPropertyName = "USUARIO"
Me.Column4.HeaderText = "USUARIO"
Me.Column4.Name = "Column4"
Me.Column4.ReadOnly = True
'
'Column5
'
Me.Column5.DataPropertyName = "NUMERO_TRANSMISION"
Me.Column5.HeaderText = "Nº TRANSMISION"
Me.Column5.Name = "Column5"
Me.Column5.ReadOnly = True
Me.Column5.Width = 120
'
'dgcF_alta
'
Me.dgcF_alta.DataPropertyName = "F_ALTA"
DataGridViewCellStyle3.Format = "dd/MM/yyyy HH:mm:ss"
Me.dgcF_alta.DefaultCellStyle = DataGridViewCellStyle3
Me.dgcF_alta.HeaderText = "F_ALTA"
Me.dgcF_alta.Name = "dgcF_alta"
Me.dgcF_alta.ReadOnly = True
Me.dgcF_alta.Width = 120
'
'dgcF_modi
'
Me.dgcF_modi.DataPropertyName = "F_MODI"
DataGridViewCellStyle4.Format = "dd/MM/yyyy HH:mm:ss"
Me.dgcF_modi.DefaultCellStyle = DataGridViewCellStyle4
Me.dgcF_modi.HeaderText = "F_MODI"
Me.dgcF_modi.Name = "dgcF_modi"
Me.dgcF_modi.ReadOnly = True
Me.dgcF_modi.Width = 120
'
'dgcUsuario
'
Me.dgcUsuario.DataPropertyName = "USUARIO"
Me.dgcUsuario.HeaderText = "USUARIO"
Me.dgcUsuario.Name = "dgcUsuario"
Me.dgcUsuario.ReadOnly = True
'
'cmdSalir
'
Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.cmdSalir.Location = New System.Drawing.Point(1050, 37)
Me.cmdSalir.Name = "cmdSalir"
Me.cmdSalir.Size = New System.Drawing.Size(75, 23)
Me.cmdSalir.TabIndex = 8
Me.cmdSalir.Text = "cmdSalir"
Me.cmdSalir.UseVisualStyleBackColor = True
'
'ToolStrip2
'
Me.ToolStrip2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.ToolStrip2.AutoSize = False
Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton5})
Me.ToolStrip2.Location = New System.Drawing.Point(0, 33)
Me.ToolStrip2.Name = "ToolStrip2"
Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
Me.ToolStrip2.Size = New System.Drawing.Size(1023, 25)
Me.ToolStrip2.TabIndex = 9
Me.ToolStrip2.Text = "ToolStrip2"
'
'ToolStripButton5
'
Me.ToolStripButton5.Image = Global.GALBERIX.My.Resources.Resources.shell32_221
Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
Me.ToolStripButton5.Name = "ToolStripButton5"
Me.ToolStripButton5.Size = New System.Drawing.Size(49, 22)
Me.ToolStripButton5.Text = "&Salir"
'
'Label1
'
Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Label1.Location = New System.Drawing.Point(0, 62)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(1023, 23)
Me.Label1.TabIndex = 10
Me.Label1.Text = "CAJAS"
Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'Label2
'
Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Label2.Location = New System.Drawing.Point(0, 207)
Me.Label2.Name = "Label2"
Me.Label2.Size = New System.Drawing.Size(1023, 23)
Me.Label2.TabIndex = 11
Me.Label2.Text = "CIERRES"
Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'dgcNumero
'
Me.dgcNumero.DataPropertyName = "NUMERO"
Me.dgcNumero.HeaderText = "NUMERO"
Me.dgcNumero.Name = "dgcNumero"
Me.dgcNumero.ReadOnly = True
'
'Column2
'
Me.Column2.DataPropertyName = "DESCRIPCION"
Me.Column2.HeaderText = "DESCRIPCION"
Me.Column2.Name = "Column2"
Me.Column2.ReadOnly = True
Me.Column2.Width = 300
'
'frmMovimientos_tesoreria_cierres_caja1
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.CancelButton = Me.cmdSalir
Me.ClientSize = New System.Drawing.Size(1023, 515)
Me.Controls.Add(Me.dg2)
Me.Controls.Add(Me.Label2)
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.ToolStrip2)
Me.Controls.Add(Me.cmdSalir)
Me.Controls.Add(Me.StatusStrip1)
Me.Controls.Add(Me.dg1)
Me.Controls.Add(Me.ToolStrip1)
Me.Controls.Add(Me.txtTitulo)
Me.KeyPreview = True
Me.Name = "frmMovimientos_tesoreria_cierres_caja1"
Me.Text = "Cierres de caja"
Me.ToolStrip1.ResumeLayout(False)
Me.ToolStrip1.PerformLayout()
CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
Me.StatusStrip1.ResumeLayout(False)
Me.StatusStrip1.PerformLayout()
CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
Me.ToolStrip2.ResumeLayout(False)
Me.ToolStrip2.PerformLayout()
Me.ResumeLayout(False)
Me.PerformLayout()

    End Sub
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ImprimirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RegistrosToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dg2 As System.Windows.Forms.DataGridView
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PlanillaIngresosToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ProcesandoToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtParametrosToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents dgcNumero_local As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRegistro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_cierre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcHora_cierre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcF_alta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcF_modi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcUsuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
