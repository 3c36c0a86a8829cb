<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ventas_facturacion_comision_venta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_ventas_facturacion_comision_venta))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtImporte_comision = New System.Windows.Forms.TextBox
        Me.txtNumero_proveedor = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmdBuscarProveedor = New System.Windows.Forms.Button
        Me.txtNombre_proveedor = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.txtImporte_neto = New System.Windows.Forms.ToolStripStatusLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdCancelar = New System.Windows.Forms.Button
        Me.cmdAceptar = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.PorcentajeSobreNetoToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ComoToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(15, 115)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 13)
        Me.Label1.TabIndex = 10067
        Me.Label1.Text = "COMISION FACTURA"
        '
        'txtImporte_comision
        '
        Me.txtImporte_comision.Location = New System.Drawing.Point(179, 112)
        Me.txtImporte_comision.Name = "txtImporte_comision"
        Me.txtImporte_comision.Size = New System.Drawing.Size(108, 20)
        Me.txtImporte_comision.TabIndex = 10104
        Me.txtImporte_comision.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNumero_proveedor
        '
        Me.txtNumero_proveedor.Location = New System.Drawing.Point(179, 81)
        Me.txtNumero_proveedor.MaxLength = 10
        Me.txtNumero_proveedor.Name = "txtNumero_proveedor"
        Me.txtNumero_proveedor.Size = New System.Drawing.Size(80, 20)
        Me.txtNumero_proveedor.TabIndex = 10103
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(15, 85)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 13)
        Me.Label14.TabIndex = 10105
        Me.Label14.Text = "Nº DE PROVEEDOR"
        '
        'cmdBuscarProveedor
        '
        Me.cmdBuscarProveedor.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarProveedor.BackgroundImage = CType(resources.GetObject("cmdBuscarProveedor.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarProveedor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarProveedor.FlatAppearance.BorderSize = 0
        Me.cmdBuscarProveedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarProveedor.ImageKey = "(ninguno)"
        Me.cmdBuscarProveedor.Location = New System.Drawing.Point(267, 83)
        Me.cmdBuscarProveedor.Name = "cmdBuscarProveedor"
        Me.cmdBuscarProveedor.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarProveedor.TabIndex = 10104
        Me.cmdBuscarProveedor.TabStop = False
        Me.cmdBuscarProveedor.UseVisualStyleBackColor = False
        '
        'txtNombre_proveedor
        '
        Me.txtNombre_proveedor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombre_proveedor.Location = New System.Drawing.Point(294, 84)
        Me.txtNombre_proveedor.Name = "txtNombre_proveedor"
        Me.txtNombre_proveedor.Size = New System.Drawing.Size(402, 23)
        Me.txtNombre_proveedor.TabIndex = 10107
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.txtImporte_neto})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 201)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(699, 24)
        Me.StatusStrip1.TabIndex = 10108
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(52, 19)
        Me.ToolStripStatusLabel1.Text = "ESC Salir"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(91, 19)
        Me.ToolStripStatusLabel2.Text = "IMPORTE NETO"
        '
        'txtImporte_neto
        '
        Me.txtImporte_neto.AutoSize = False
        Me.txtImporte_neto.Name = "txtImporte_neto"
        Me.txtImporte_neto.Size = New System.Drawing.Size(100, 19)
        Me.txtImporte_neto.Text = "0.00"
        Me.txtImporte_neto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 154)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(699, 47)
        Me.Panel1.TabIndex = 10109
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(591, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(105, 28)
        Me.cmdCancelar.TabIndex = 11
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAceptar.Location = New System.Drawing.Point(480, 10)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(105, 28)
        Me.cmdAceptar.TabIndex = 10
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(669, 33)
        Me.Label2.TabIndex = 10110
        Me.Label2.Text = "Indique el importe Neto de IVA en moneda local que corresponde a la comisión por " & _
            "venta de este comprobante. Indique comisión cero en caso que desee eliminar la co" & _
            "misión."
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PorcentajeSobreNetoToolStripButton1, Me.ToolStripSeparator1, Me.ComoToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(699, 25)
        Me.ToolStrip1.TabIndex = 10121
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'PorcentajeSobreNetoToolStripButton1
        '
        Me.PorcentajeSobreNetoToolStripButton1.Image = My.Resources.Resources.calculator
        Me.PorcentajeSobreNetoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PorcentajeSobreNetoToolStripButton1.Name = "PorcentajeSobreNetoToolStripButton1"
        Me.PorcentajeSobreNetoToolStripButton1.Size = New System.Drawing.Size(83, 22)
        Me.PorcentajeSobreNetoToolStripButton1.Text = "&Porcentaje"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ComoToolStripButton1
        '
        Me.ComoToolStripButton1.Image = My.Resources.Resources.help
        Me.ComoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ComoToolStripButton1.Name = "ComoToolStripButton1"
        Me.ComoToolStripButton1.Size = New System.Drawing.Size(99, 22)
        Me.ComoToolStripButton1.Text = "&Cómo trabaja"
        '
        'frmMovimientos_ventas_facturacion_comision_venta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(699, 225)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtNombre_proveedor)
        Me.Controls.Add(Me.txtNumero_proveedor)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmdBuscarProveedor)
        Me.Controls.Add(Me.txtImporte_comision)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMovimientos_ventas_facturacion_comision_venta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Liquidación de comision de venta"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_comision As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero_proveedor As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarProveedor As System.Windows.Forms.Button
    Friend WithEvents txtNombre_proveedor As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents PorcentajeSobreNetoToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtImporte_neto As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComoToolStripButton1 As System.Windows.Forms.ToolStripButton
End Class
