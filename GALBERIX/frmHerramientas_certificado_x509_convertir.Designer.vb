<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHerramientas_certificado_x509_convertir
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
        Me.txtCertificado = New System.Windows.Forms.TextBox()
        Me.cmdExaminarCertificado = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtClave = New System.Windows.Forms.TextBox()
        Me.cmdExaminarClave = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.cmdConvertir = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Certificado de AFIP (.crt):"
        '
        'txtCertificado
        '
        Me.txtCertificado.Location = New System.Drawing.Point(160, 15)
        Me.txtCertificado.Name = "txtCertificado"
        Me.txtCertificado.Size = New System.Drawing.Size(290, 20)
        Me.txtCertificado.TabIndex = 1
        '
        'cmdExaminarCertificado
        '
        Me.cmdExaminarCertificado.Location = New System.Drawing.Point(456, 10)
        Me.cmdExaminarCertificado.Name = "cmdExaminarCertificado"
        Me.cmdExaminarCertificado.Size = New System.Drawing.Size(95, 32)
        Me.cmdExaminarCertificado.TabIndex = 2
        Me.cmdExaminarCertificado.Text = "E&xaminar..."
        Me.cmdExaminarCertificado.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Clave privada (.key):"
        '
        'txtClave
        '
        Me.txtClave.Location = New System.Drawing.Point(160, 53)
        Me.txtClave.Name = "txtClave"
        Me.txtClave.Size = New System.Drawing.Size(290, 20)
        Me.txtClave.TabIndex = 4
        '
        'cmdExaminarClave
        '
        Me.cmdExaminarClave.Location = New System.Drawing.Point(456, 48)
        Me.cmdExaminarClave.Name = "cmdExaminarClave"
        Me.cmdExaminarClave.Size = New System.Drawing.Size(95, 32)
        Me.cmdExaminarClave.TabIndex = 5
        Me.cmdExaminarClave.Text = "&Examinar..."
        Me.cmdExaminarClave.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(142, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Contraseña del .pfx:"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(160, 91)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(200, 20)
        Me.txtPassword.TabIndex = 7
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'cmdConvertir
        '
        Me.cmdConvertir.Location = New System.Drawing.Point(355, 126)
        Me.cmdConvertir.Name = "cmdConvertir"
        Me.cmdConvertir.Size = New System.Drawing.Size(95, 32)
        Me.cmdConvertir.TabIndex = 8
        Me.cmdConvertir.Text = "C&onvertir"
        Me.cmdConvertir.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(456, 126)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(95, 32)
        Me.cmdCancelar.TabIndex = 9
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'frmHerramientas_certificado_x509_convertir
        '
        Me.AcceptButton = Me.cmdConvertir
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(563, 170)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdConvertir)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdExaminarClave)
        Me.Controls.Add(Me.txtClave)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdExaminarCertificado)
        Me.Controls.Add(Me.txtCertificado)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHerramientas_certificado_x509_convertir"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HERRAMIENTAS > CERTIFICADO DIGITAL X509 > CONVERTIR"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCertificado As System.Windows.Forms.TextBox
    Friend WithEvents cmdExaminarCertificado As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtClave As System.Windows.Forms.TextBox
    Friend WithEvents cmdExaminarClave As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents cmdConvertir As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
