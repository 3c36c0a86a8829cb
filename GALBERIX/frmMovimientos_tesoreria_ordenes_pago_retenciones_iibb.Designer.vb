<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_tesoreria_ordenes_pago_retenciones_iibb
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcCodigo_jurisdiccion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo_regimen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_neto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_retenido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_certificado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TotalToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dg
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcCodigo_jurisdiccion, Me.dgcDescripcion, Me.dgcCodigo_regimen, Me.dgcPorcentaje, Me.dgcImporte_neto, Me.dgcImporte_retenido, Me.dgcNumero_certificado})
        Me.dg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dg.Location = New System.Drawing.Point(0, 0)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.RowHeadersVisible = False
        Me.dg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg.Size = New System.Drawing.Size(724, 259)
        Me.dg.TabIndex = 0
        '
        'dgcCodigo_jurisdiccion
        '
        Me.dgcCodigo_jurisdiccion.DataPropertyName = "CODIGO_JURISDICCION"
        Me.dgcCodigo_jurisdiccion.HeaderText = "Jurisdicción"
        Me.dgcCodigo_jurisdiccion.Name = "dgcCodigo_jurisdiccion"
        Me.dgcCodigo_jurisdiccion.ReadOnly = True
        Me.dgcCodigo_jurisdiccion.Width = 80
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        Me.dgcDescripcion.HeaderText = "Descripción"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 200
        '
        'dgcCodigo_regimen
        '
        Me.dgcCodigo_regimen.DataPropertyName = "CODIGO_REGIMEN"
        Me.dgcCodigo_regimen.HeaderText = "Régimen"
        Me.dgcCodigo_regimen.Name = "dgcCodigo_regimen"
        Me.dgcCodigo_regimen.ReadOnly = True
        Me.dgcCodigo_regimen.Width = 60
        '
        'dgcPorcentaje
        '
        Me.dgcPorcentaje.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgcPorcentaje.DataPropertyName = "PORCENTAJE"
        Me.dgcPorcentaje.HeaderText = "%"
        Me.dgcPorcentaje.Name = "dgcPorcentaje"
        Me.dgcPorcentaje.ReadOnly = True
        Me.dgcPorcentaje.Width = 60
        '
        'dgcImporte_neto
        '
        Me.dgcImporte_neto.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgcImporte_neto.DataPropertyName = "IMPORTE_NETO"
        Me.dgcImporte_neto.HeaderText = "Base imponible"
        Me.dgcImporte_neto.Name = "dgcImporte_neto"
        Me.dgcImporte_neto.ReadOnly = True
        Me.dgcImporte_neto.Width = 100
        '
        'dgcImporte_retenido
        '
        Me.dgcImporte_retenido.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgcImporte_retenido.DataPropertyName = "IMPORTE_RETENIDO"
        Me.dgcImporte_retenido.HeaderText = "Retenido"
        Me.dgcImporte_retenido.Name = "dgcImporte_retenido"
        Me.dgcImporte_retenido.ReadOnly = True
        Me.dgcImporte_retenido.Width = 100
        '
        'dgcNumero_certificado
        '
        Me.dgcNumero_certificado.DataPropertyName = "NUMERO_CERTIFICADO"
        Me.dgcNumero_certificado.HeaderText = "Certificado"
        Me.dgcNumero_certificado.Name = "dgcNumero_certificado"
        Me.dgcNumero_certificado.ReadOnly = True
        Me.dgcNumero_certificado.Width = 90
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.TotalToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 299)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(724, 22)
        Me.StatusStrip1.TabIndex = 2
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(85, 17)
        Me.ToolStripStatusLabel1.Text = "Total retenido:"
        '
        'TotalToolStripStatusLabel
        '
        Me.TotalToolStripStatusLabel.Name = "TotalToolStripStatusLabel"
        Me.TotalToolStripStatusLabel.Size = New System.Drawing.Size(28, 17)
        Me.TotalToolStripStatusLabel.Text = "0.00"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdCerrar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 259)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(724, 40)
        Me.Panel1.TabIndex = 1
        '
        'cmdCerrar
        '
        Me.cmdCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Location = New System.Drawing.Point(637, 8)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(75, 25)
        Me.cmdCerrar.TabIndex = 0
        Me.cmdCerrar.Text = "&Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'frmMovimientos_tesoreria_ordenes_pago_retenciones_iibb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(724, 321)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "frmMovimientos_tesoreria_ordenes_pago_retenciones_iibb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Órdenes de pago - Retenciones de ingresos brutos"
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents dgcCodigo_jurisdiccion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo_regimen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_neto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_retenido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_certificado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TotalToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
End Class
