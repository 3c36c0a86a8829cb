<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_items_venta_grabar_impuesto_interno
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPorcentaje_impuesto_interno = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtImpuesto_interno_fijo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtImporte_impuesto_clygn = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtImporte_impuesto_th = New System.Windows.Forms.TextBox()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Impuesto interno (%):"
        '
        'txtPorcentaje_impuesto_interno
        '
        Me.txtPorcentaje_impuesto_interno.Location = New System.Drawing.Point(200, 15)
        Me.txtPorcentaje_impuesto_interno.Name = "txtPorcentaje_impuesto_interno"
        Me.txtPorcentaje_impuesto_interno.Size = New System.Drawing.Size(120, 20)
        Me.txtPorcentaje_impuesto_interno.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Impuesto interno fijo:"
        '
        'txtImpuesto_interno_fijo
        '
        Me.txtImpuesto_interno_fijo.Location = New System.Drawing.Point(200, 45)
        Me.txtImpuesto_interno_fijo.Name = "txtImpuesto_interno_fijo"
        Me.txtImpuesto_interno_fijo.Size = New System.Drawing.Size(120, 20)
        Me.txtImpuesto_interno_fijo.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(156, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Impuesto cultural (CLyGN):"
        '
        'txtImporte_impuesto_clygn
        '
        Me.txtImporte_impuesto_clygn.Location = New System.Drawing.Point(200, 75)
        Me.txtImporte_impuesto_clygn.Name = "txtImporte_impuesto_clygn"
        Me.txtImporte_impuesto_clygn.Size = New System.Drawing.Size(120, 20)
        Me.txtImporte_impuesto_clygn.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Impuesto turístico (TH):"
        '
        'txtImporte_impuesto_th
        '
        Me.txtImporte_impuesto_th.Location = New System.Drawing.Point(200, 105)
        Me.txtImporte_impuesto_th.Name = "txtImporte_impuesto_th"
        Me.txtImporte_impuesto_th.Size = New System.Drawing.Size(120, 20)
        Me.txtImporte_impuesto_th.TabIndex = 7
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(246, 140)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(95, 32)
        Me.cmdAceptar.TabIndex = 8
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(347, 140)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(95, 32)
        Me.cmdCancelar.TabIndex = 9
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'frmArchivos_items_venta_grabar_impuesto_interno
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(460, 184)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.txtImporte_impuesto_th)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtImporte_impuesto_clygn)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtImpuesto_interno_fijo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPorcentaje_impuesto_interno)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArchivos_items_venta_grabar_impuesto_interno"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ARCHIVOS > ITEMS DE VENTA > IMPUESTOS INTERNOS"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPorcentaje_impuesto_interno As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtImpuesto_interno_fijo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_impuesto_clygn As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_impuesto_th As System.Windows.Forms.TextBox
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
