<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_parametros_servidorSMTP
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
        Me.txtSmtp_host = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSmtp_port = New System.Windows.Forms.TextBox()
        Me.chkSmtp_enable_ssl = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSmtp_mail = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSmtp_username = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSmtp_password = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSmtp_mensaje_subject = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSmtp_mensaje_body = New System.Windows.Forms.TextBox()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Servidor (host):"
        '
        'txtSmtp_host
        '
        Me.txtSmtp_host.Location = New System.Drawing.Point(200, 15)
        Me.txtSmtp_host.Name = "txtSmtp_host"
        Me.txtSmtp_host.Size = New System.Drawing.Size(200, 20)
        Me.txtSmtp_host.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Puerto:"
        '
        'txtSmtp_port
        '
        Me.txtSmtp_port.Location = New System.Drawing.Point(200, 45)
        Me.txtSmtp_port.Name = "txtSmtp_port"
        Me.txtSmtp_port.Size = New System.Drawing.Size(200, 20)
        Me.txtSmtp_port.TabIndex = 3
        '
        'chkSmtp_enable_ssl
        '
        Me.chkSmtp_enable_ssl.AutoSize = True
        Me.chkSmtp_enable_ssl.Location = New System.Drawing.Point(12, 75)
        Me.chkSmtp_enable_ssl.Name = "chkSmtp_enable_ssl"
        Me.chkSmtp_enable_ssl.Size = New System.Drawing.Size(76, 17)
        Me.chkSmtp_enable_ssl.TabIndex = 4
        Me.chkSmtp_enable_ssl.Text = "Usar SSL"
        Me.chkSmtp_enable_ssl.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Correo del remitente:"
        '
        'txtSmtp_mail
        '
        Me.txtSmtp_mail.Location = New System.Drawing.Point(200, 103)
        Me.txtSmtp_mail.Name = "txtSmtp_mail"
        Me.txtSmtp_mail.Size = New System.Drawing.Size(200, 20)
        Me.txtSmtp_mail.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Usuario:"
        '
        'txtSmtp_username
        '
        Me.txtSmtp_username.Location = New System.Drawing.Point(200, 133)
        Me.txtSmtp_username.Name = "txtSmtp_username"
        Me.txtSmtp_username.Size = New System.Drawing.Size(200, 20)
        Me.txtSmtp_username.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 166)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Contraseña:"
        '
        'txtSmtp_password
        '
        Me.txtSmtp_password.Location = New System.Drawing.Point(200, 163)
        Me.txtSmtp_password.Name = "txtSmtp_password"
        Me.txtSmtp_password.Size = New System.Drawing.Size(200, 20)
        Me.txtSmtp_password.TabIndex = 10
        Me.txtSmtp_password.UseSystemPasswordChar = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 196)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(114, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Asunto del mensaje:"
        '
        'txtSmtp_mensaje_subject
        '
        Me.txtSmtp_mensaje_subject.Location = New System.Drawing.Point(200, 193)
        Me.txtSmtp_mensaje_subject.Name = "txtSmtp_mensaje_subject"
        Me.txtSmtp_mensaje_subject.Size = New System.Drawing.Size(200, 20)
        Me.txtSmtp_mensaje_subject.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 226)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(108, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Texto del mensaje:"
        '
        'txtSmtp_mensaje_body
        '
        Me.txtSmtp_mensaje_body.Location = New System.Drawing.Point(200, 223)
        Me.txtSmtp_mensaje_body.Name = "txtSmtp_mensaje_body"
        Me.txtSmtp_mensaje_body.Size = New System.Drawing.Size(200, 60)
        Me.txtSmtp_mensaje_body.TabIndex = 14
        Me.txtSmtp_mensaje_body.Multiline = True
        Me.txtSmtp_mensaje_body.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(306, 298)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(95, 32)
        Me.cmdAceptar.TabIndex = 15
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(407, 298)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(95, 32)
        Me.cmdCancelar.TabIndex = 16
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'frmArchivos_parametros_servidorSMTP
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(520, 342)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.txtSmtp_mensaje_body)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtSmtp_mensaje_subject)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtSmtp_password)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtSmtp_username)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSmtp_mail)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkSmtp_enable_ssl)
        Me.Controls.Add(Me.txtSmtp_port)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSmtp_host)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArchivos_parametros_servidorSMTP"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ARCHIVOS > PARAMETROS > SERVIDOR SMTP"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSmtp_host As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSmtp_port As System.Windows.Forms.TextBox
    Friend WithEvents chkSmtp_enable_ssl As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSmtp_mail As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSmtp_username As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSmtp_password As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSmtp_mensaje_subject As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSmtp_mensaje_body As System.Windows.Forms.TextBox
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
