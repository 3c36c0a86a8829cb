<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ventas_facturas_manual_dialogo_tipo_comprobante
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
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TipoAToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ComprobanteAoMToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TipoBToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TipoCToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ComprobanteBoCToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 489)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(462, 24)
        Me.StatusStrip1.TabIndex = 16
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(72, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelar.Location = New System.Drawing.Point(12, 416)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(445, 65)
        Me.cmdCancelar.TabIndex = 2
        Me.cmdCancelar.Text = "&Cancelar     "
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TipoAToolStripButton1, Me.ComprobanteAoMToolStripSeparator1, Me.TipoBToolStripButton1, Me.ToolStripSeparator1, Me.TipoCToolStripButton1, Me.ComprobanteBoCToolStripSeparator3})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(16, 53)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(441, 360)
        Me.ToolStrip1.TabIndex = 10143
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TipoAToolStripButton1
        '
        Me.TipoAToolStripButton1.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.TipoAToolStripButton1.Image = My.Resources.Resources.arrow_right_blue
        Me.TipoAToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TipoAToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TipoAToolStripButton1.Name = "TipoAToolStripButton1"
        Me.TipoAToolStripButton1.Padding = New System.Windows.Forms.Padding(15)
        Me.TipoAToolStripButton1.Size = New System.Drawing.Size(439, 52)
        Me.TipoAToolStripButton1.Text = "&Comprobante tipo A, M, y otros con IVA discriminado"
        Me.TipoAToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComprobanteAoMToolStripSeparator1
        '
        Me.ComprobanteAoMToolStripSeparator1.Name = "ComprobanteAoMToolStripSeparator1"
        Me.ComprobanteAoMToolStripSeparator1.Size = New System.Drawing.Size(439, 6)
        '
        'TipoBToolStripButton1
        '
        Me.TipoBToolStripButton1.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.TipoBToolStripButton1.Image = My.Resources.Resources.arrow_right_blue
        Me.TipoBToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TipoBToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TipoBToolStripButton1.Name = "TipoBToolStripButton1"
        Me.TipoBToolStripButton1.Padding = New System.Windows.Forms.Padding(15)
        Me.TipoBToolStripButton1.Size = New System.Drawing.Size(439, 52)
        Me.TipoBToolStripButton1.Text = "&Comprobante tipo B, E y otros sin discriminación de IVA"
        Me.TipoBToolStripButton1.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(439, 6)
        '
        'TipoCToolStripButton1
        '
        Me.TipoCToolStripButton1.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.TipoCToolStripButton1.Image = My.Resources.Resources.arrow_right_blue
        Me.TipoCToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TipoCToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TipoCToolStripButton1.Name = "TipoCToolStripButton1"
        Me.TipoCToolStripButton1.Padding = New System.Windows.Forms.Padding(15)
        Me.TipoCToolStripButton1.Size = New System.Drawing.Size(439, 52)
        Me.TipoCToolStripButton1.Text = "&Comprobante tipo C"
        Me.TipoCToolStripButton1.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'ComprobanteBoCToolStripSeparator3
        '
        Me.ComprobanteBoCToolStripSeparator3.Name = "ComprobanteBoCToolStripSeparator3"
        Me.ComprobanteBoCToolStripSeparator3.Size = New System.Drawing.Size(439, 6)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Location = New System.Drawing.Point(17, 41)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(436, 1)
        Me.Panel1.TabIndex = 10142
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(198, 29)
        Me.Label2.TabIndex = 10141
        Me.Label2.Text = "&Tipo de comprobante"
        '
        'frmMovimientos_ventas_facturas_manual_dialogo_tipo_comprobante
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(462, 513)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frmMovimientos_ventas_facturas_manual_dialogo_tipo_comprobante"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tipo de comprobante"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TipoAToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComprobanteAoMToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TipoCToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComprobanteBoCToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TipoBToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
