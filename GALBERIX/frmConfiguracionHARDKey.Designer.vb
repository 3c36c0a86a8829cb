<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfiguracionHARDKey
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbLocal = New System.Windows.Forms.RadioButton()
        Me.rbLan = New System.Windows.Forms.RadioButton()
        Me.rbIP = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(300, 13)
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Indique dónde está conectada la llave HARDKey:"
        Me.Label1.Name = "Label1"
        '
        'rbLocal
        '
        Me.rbLocal.Location = New System.Drawing.Point(24, 38)
        Me.rbLocal.Size = New System.Drawing.Size(360, 17)
        Me.rbLocal.TabIndex = 0
        Me.rbLocal.AutoSize = True
        Me.rbLocal.Text = "En esta PC (LOCAL)"
        Me.rbLocal.Name = "rbLocal"
        '
        'rbLan
        '
        Me.rbLan.Location = New System.Drawing.Point(24, 62)
        Me.rbLan.Size = New System.Drawing.Size(360, 17)
        Me.rbLan.TabIndex = 1
        Me.rbLan.AutoSize = True
        Me.rbLan.Text = "En un Servidor de llave de la red local (LAN)"
        Me.rbLan.Name = "rbLan"
        '
        'rbIP
        '
        Me.rbIP.Location = New System.Drawing.Point(24, 86)
        Me.rbIP.Size = New System.Drawing.Size(360, 17)
        Me.rbIP.TabIndex = 2
        Me.rbIP.AutoSize = True
        Me.rbIP.Text = "En un Servidor de llave con dirección IP fija (IP)"
        Me.rbIP.Name = "rbIP"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(42, 116)
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Dirección IP:"
        Me.Label2.Name = "Label2"
        '
        'txtIP
        '
        Me.txtIP.Location = New System.Drawing.Point(130, 113)
        Me.txtIP.Size = New System.Drawing.Size(160, 20)
        Me.txtIP.TabIndex = 3
        Me.txtIP.Name = "txtIP"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(218, 161)
        Me.cmdAceptar.Size = New System.Drawing.Size(94, 28)
        Me.cmdAceptar.TabIndex = 4
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.Name = "cmdAceptar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(318, 161)
        Me.cmdCancelar.Size = New System.Drawing.Size(94, 28)
        Me.cmdCancelar.TabIndex = 5
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Name = "cmdCancelar"
        '
        'frmConfiguracionHARDKey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 201)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.txtIP)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.rbIP)
        Me.Controls.Add(Me.rbLan)
        Me.Controls.Add(Me.rbLocal)
        Me.Controls.Add(Me.Label1)
        Me.AcceptButton = Me.cmdAceptar
        Me.CancelButton = Me.cmdCancelar
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfiguracionHARDKey"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración de la llave HARDKey"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbLocal As System.Windows.Forms.RadioButton
    Friend WithEvents rbLan As System.Windows.Forms.RadioButton
    Friend WithEvents rbIP As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
