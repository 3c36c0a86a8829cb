<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_parametros_local_alertas_precios_vencidos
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
        Me.chkAlerta_por_precio_vencido = New System.Windows.Forms.CheckBox()
        Me.cmdAplicar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkAlerta_por_precio_vencido
        '
        Me.chkAlerta_por_precio_vencido.AutoSize = True
        Me.chkAlerta_por_precio_vencido.Location = New System.Drawing.Point(12, 15)
        Me.chkAlerta_por_precio_vencido.Name = "chkAlerta_por_precio_vencido"
        Me.chkAlerta_por_precio_vencido.Size = New System.Drawing.Size(400, 17)
        Me.chkAlerta_por_precio_vencido.TabIndex = 0
        Me.chkAlerta_por_precio_vencido.Text = "Alertar cuando el precio de venta está vencido"
        Me.chkAlerta_por_precio_vencido.UseVisualStyleBackColor = True
        '
        'cmdAplicar
        '
        Me.cmdAplicar.Location = New System.Drawing.Point(320, 55)
        Me.cmdAplicar.Name = "cmdAplicar"
        Me.cmdAplicar.Size = New System.Drawing.Size(95, 32)
        Me.cmdAplicar.TabIndex = 2
        Me.cmdAplicar.Text = "&Aplicar"
        Me.cmdAplicar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(421, 55)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(95, 32)
        Me.cmdCancelar.TabIndex = 3
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'frmArchivos_parametros_local_alertas_precios_vencidos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(530, 100)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAplicar)
        Me.Controls.Add(Me.chkAlerta_por_precio_vencido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArchivos_parametros_local_alertas_precios_vencidos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ALERTA DE PRECIOS VENCIDOS"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkAlerta_por_precio_vencido As System.Windows.Forms.CheckBox
    Friend WithEvents cmdAplicar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
