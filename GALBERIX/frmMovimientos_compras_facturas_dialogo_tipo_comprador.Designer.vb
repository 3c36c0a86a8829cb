<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_compras_facturas_dialogo_tipo_comprador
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
        Me.ComprobanteAoMToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ComprobanteAoMToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ComprobanteBoCToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ComprobanteBoCToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.LiquidcionCompraAToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.LiquidcionCompraAToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.LiquidcionCompraBToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.LiquidcionCompraBToolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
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
        Me.StatusStrip1.Size = New System.Drawing.Size(538, 24)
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
        Me.cmdCancelar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelar.Location = New System.Drawing.Point(12, 416)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(521, 65)
        Me.cmdCancelar.TabIndex = 2
        Me.cmdCancelar.Text = "&Cancelar     "
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComprobanteAoMToolStripButton1, Me.ComprobanteAoMToolStripSeparator1, Me.ComprobanteBoCToolStripButton1, Me.ComprobanteBoCToolStripSeparator3, Me.LiquidcionCompraAToolStripButton1, Me.LiquidcionCompraAToolStripSeparator4, Me.LiquidcionCompraBToolStripButton1, Me.LiquidcionCompraBToolStripSeparator})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(16, 53)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(517, 360)
        Me.ToolStrip1.TabIndex = 10143
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ComprobanteAoMToolStripButton1
        '
        Me.ComprobanteAoMToolStripButton1.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.ComprobanteAoMToolStripButton1.Image = My.Resources.Resources.arrow_right_blue
        Me.ComprobanteAoMToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ComprobanteAoMToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ComprobanteAoMToolStripButton1.Name = "ComprobanteAoMToolStripButton1"
        Me.ComprobanteAoMToolStripButton1.Padding = New System.Windows.Forms.Padding(15)
        Me.ComprobanteAoMToolStripButton1.Size = New System.Drawing.Size(515, 52)
        Me.ComprobanteAoMToolStripButton1.Text = "&Comprobantes ""A"" o ""M"""
        Me.ComprobanteAoMToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComprobanteAoMToolStripSeparator1
        '
        Me.ComprobanteAoMToolStripSeparator1.Name = "ComprobanteAoMToolStripSeparator1"
        Me.ComprobanteAoMToolStripSeparator1.Size = New System.Drawing.Size(515, 6)
        '
        'ComprobanteBoCToolStripButton1
        '
        Me.ComprobanteBoCToolStripButton1.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.ComprobanteBoCToolStripButton1.Image = My.Resources.Resources.arrow_right_blue
        Me.ComprobanteBoCToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ComprobanteBoCToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ComprobanteBoCToolStripButton1.Name = "ComprobanteBoCToolStripButton1"
        Me.ComprobanteBoCToolStripButton1.Padding = New System.Windows.Forms.Padding(15)
        Me.ComprobanteBoCToolStripButton1.Size = New System.Drawing.Size(515, 52)
        Me.ComprobanteBoCToolStripButton1.Text = "&Comprobantes ""B"" o ""C"" u otros que no cumplen la RG 1415"
        Me.ComprobanteBoCToolStripButton1.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'ComprobanteBoCToolStripSeparator3
        '
        Me.ComprobanteBoCToolStripSeparator3.Name = "ComprobanteBoCToolStripSeparator3"
        Me.ComprobanteBoCToolStripSeparator3.Size = New System.Drawing.Size(515, 6)
        '
        'LiquidcionCompraAToolStripButton1
        '
        Me.LiquidcionCompraAToolStripButton1.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.LiquidcionCompraAToolStripButton1.Image = My.Resources.Resources.arrow_right_blue
        Me.LiquidcionCompraAToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LiquidcionCompraAToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LiquidcionCompraAToolStripButton1.Name = "LiquidcionCompraAToolStripButton1"
        Me.LiquidcionCompraAToolStripButton1.Padding = New System.Windows.Forms.Padding(15)
        Me.LiquidcionCompraAToolStripButton1.Size = New System.Drawing.Size(515, 52)
        Me.LiquidcionCompraAToolStripButton1.Text = "&Liquidación de compra ""A"""
        Me.LiquidcionCompraAToolStripButton1.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'LiquidcionCompraAToolStripSeparator4
        '
        Me.LiquidcionCompraAToolStripSeparator4.Name = "LiquidcionCompraAToolStripSeparator4"
        Me.LiquidcionCompraAToolStripSeparator4.Size = New System.Drawing.Size(515, 6)
        '
        'LiquidcionCompraBToolStripButton1
        '
        Me.LiquidcionCompraBToolStripButton1.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.LiquidcionCompraBToolStripButton1.Image = My.Resources.Resources.arrow_right_blue
        Me.LiquidcionCompraBToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LiquidcionCompraBToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LiquidcionCompraBToolStripButton1.Name = "LiquidcionCompraBToolStripButton1"
        Me.LiquidcionCompraBToolStripButton1.Padding = New System.Windows.Forms.Padding(15)
        Me.LiquidcionCompraBToolStripButton1.Size = New System.Drawing.Size(515, 52)
        Me.LiquidcionCompraBToolStripButton1.Text = "&Liquidación de compra ""B"""
        Me.LiquidcionCompraBToolStripButton1.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'LiquidcionCompraBToolStripSeparator
        '
        Me.LiquidcionCompraBToolStripSeparator.Name = "LiquidcionCompraBToolStripSeparator"
        Me.LiquidcionCompraBToolStripSeparator.Size = New System.Drawing.Size(515, 6)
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
        'frmMovimientos_compras_facturas_dialogo_tipo_comprador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(538, 513)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frmMovimientos_compras_facturas_dialogo_tipo_comprador"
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
    Friend WithEvents ComprobanteAoMToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComprobanteAoMToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LiquidcionCompraAToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LiquidcionCompraAToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LiquidcionCompraBToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComprobanteBoCToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LiquidcionCompraBToolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComprobanteBoCToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
End Class
