<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_archivos_costos_cuentas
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ExcelToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImputable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.RegistrosToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SaveDlg = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExcelToolStripButton, Me.ToolStripSeparator1, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(700, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'ExcelToolStripButton
        '
        Me.ExcelToolStripButton.Name = "ExcelToolStripButton"
        Me.ExcelToolStripButton.Size = New System.Drawing.Size(37, 22)
        Me.ExcelToolStripButton.Text = "&Excel"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Size = New System.Drawing.Size(33, 22)
        Me.SalirToolStripButton.Text = "&Salir"
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcCodigo, Me.dgcDescripcion, Me.dgcImputable})
        Me.dg.Location = New System.Drawing.Point(12, 35)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.RowHeadersVisible = False
        Me.dg.Size = New System.Drawing.Size(676, 360)
        Me.dg.TabIndex = 1
        '
        'dgcCodigo
        '
        Me.dgcCodigo.DataPropertyName = "CODIGO"
        Me.dgcCodigo.HeaderText = "CODIGO"
        Me.dgcCodigo.Name = "dgcCodigo"
        Me.dgcCodigo.ReadOnly = True
        Me.dgcCodigo.Width = 120
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        Me.dgcDescripcion.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 360
        '
        'dgcImputable
        '
        Me.dgcImputable.DataPropertyName = "IMPUTABLE"
        Me.dgcImputable.HeaderText = "IMPUTABLE"
        Me.dgcImputable.Name = "dgcImputable"
        Me.dgcImputable.ReadOnly = True
        Me.dgcImputable.Width = 80
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(613, 401)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalir.TabIndex = 2
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegistrosToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 430)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(700, 22)
        Me.StatusStrip1.TabIndex = 3
        '
        'RegistrosToolStripStatusLabel
        '
        Me.RegistrosToolStripStatusLabel.Name = "RegistrosToolStripStatusLabel"
        Me.RegistrosToolStripStatusLabel.Size = New System.Drawing.Size(0, 17)
        '
        'frmListados_archivos_costos_cuentas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(700, 452)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmListados_archivos_costos_cuentas"
        Me.Text = "LISTADOS > ARCHIVOS > COSTOS > CUENTAS DE COSTOS"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ExcelToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents dgcCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImputable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents RegistrosToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SaveDlg As System.Windows.Forms.SaveFileDialog
End Class
