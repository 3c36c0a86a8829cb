<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPV_Movimientos_punto_venta_tipo_comprobante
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
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TiqueToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TiqueFacturaBToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.FacturaCToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.FacturaBToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelar.Location = New System.Drawing.Point(257, 13)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(236, 57)
        Me.cmdCancelar.TabIndex = 30
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.LightGray
        Me.Panel6.Location = New System.Drawing.Point(12, 63)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(800, 1)
        Me.Panel6.TabIndex = 10139
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Location = New System.Drawing.Point(-3, 490)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(734, 83)
        Me.Panel1.TabIndex = 10140
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TiqueToolStripButton1, Me.ToolStripSeparator1, Me.TiqueFacturaBToolStripButton3, Me.ToolStripSeparator2, Me.FacturaCToolStripButton1, Me.FacturaBToolStripButton2})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(12, 67)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(701, 170)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip3"
        '
        'TiqueToolStripButton1
        '
        Me.TiqueToolStripButton1.AutoSize = False
        Me.TiqueToolStripButton1.Image = My.Resources.Resources.arrow_right_blue
        Me.TiqueToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TiqueToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TiqueToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TiqueToolStripButton1.Name = "TiqueToolStripButton1"
        Me.TiqueToolStripButton1.Size = New System.Drawing.Size(700, 36)
        Me.TiqueToolStripButton1.Text = "1 - TIQUE CONSUMIDOR FINAL"
        Me.TiqueToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(699, 6)
        '
        'TiqueFacturaBToolStripButton3
        '
        Me.TiqueFacturaBToolStripButton3.Image = My.Resources.Resources.arrow_right_blue
        Me.TiqueFacturaBToolStripButton3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TiqueFacturaBToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TiqueFacturaBToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TiqueFacturaBToolStripButton3.Name = "TiqueFacturaBToolStripButton3"
        Me.TiqueFacturaBToolStripButton3.Size = New System.Drawing.Size(699, 36)
        Me.TiqueFacturaBToolStripButton3.Text = "2 - TIQUE FACTURA B"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(699, 6)
        '
        'FacturaCToolStripButton1
        '
        Me.FacturaCToolStripButton1.Image = My.Resources.Resources.arrow_right_blue
        Me.FacturaCToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FacturaCToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FacturaCToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FacturaCToolStripButton1.Name = "FacturaCToolStripButton1"
        Me.FacturaCToolStripButton1.Size = New System.Drawing.Size(699, 36)
        Me.FacturaCToolStripButton1.Text = "3 - FACTURA ELECTRONICA C"
        '
        'FacturaBToolStripButton2
        '
        Me.FacturaBToolStripButton2.Image = My.Resources.Resources.arrow_right_blue
        Me.FacturaBToolStripButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FacturaBToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FacturaBToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FacturaBToolStripButton2.Name = "FacturaBToolStripButton2"
        Me.FacturaBToolStripButton2.Size = New System.Drawing.Size(699, 36)
        Me.FacturaBToolStripButton2.Text = "3 - FACTURA ELECTRONICA B"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(12, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(701, 40)
        Me.Label16.TabIndex = 10141
        Me.Label16.Text = "TIPO DE COMPROBANTE"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmPV_Movimientos_punto_venta_tipo_comprobante
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(729, 572)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmPV_Movimientos_punto_venta_tipo_comprobante"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TiqueToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FacturaBToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TiqueFacturaBToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FacturaCToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
