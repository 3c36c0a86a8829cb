<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBase_datos_buscar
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
        Me.txtNombreServidor = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNombreInstancia = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtLogin_name = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNombre_base_datos = New System.Windows.Forms.TextBox()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Servidor SQL Server:"
        Me.Label1.Name = "Label1"
        '
        'txtNombreServidor
        '
        Me.txtNombreServidor.Location = New System.Drawing.Point(170, 12)
        Me.txtNombreServidor.Size = New System.Drawing.Size(260, 20)
        Me.txtNombreServidor.TabIndex = 0
        Me.txtNombreServidor.Text = "(local)"
        Me.txtNombreServidor.Name = "txtNombreServidor"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 44)
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Instancia:"
        Me.Label2.Name = "Label2"
        '
        'txtNombreInstancia
        '
        Me.txtNombreInstancia.Location = New System.Drawing.Point(170, 41)
        Me.txtNombreInstancia.Size = New System.Drawing.Size(260, 20)
        Me.txtNombreInstancia.TabIndex = 1
        Me.txtNombreInstancia.Name = "txtNombreInstancia"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 73)
        Me.Label3.Size = New System.Drawing.Size(120, 13)
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Usuario (login):"
        Me.Label3.Name = "Label3"
        '
        'txtLogin_name
        '
        Me.txtLogin_name.Location = New System.Drawing.Point(170, 70)
        Me.txtLogin_name.Size = New System.Drawing.Size(260, 20)
        Me.txtLogin_name.TabIndex = 2
        Me.txtLogin_name.Name = "txtLogin_name"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 102)
        Me.Label4.Size = New System.Drawing.Size(120, 13)
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Contraseña:"
        Me.Label4.Name = "Label4"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(170, 99)
        Me.txtPassword.Size = New System.Drawing.Size(260, 20)
        Me.txtPassword.TabIndex = 3
        Me.txtPassword.UseSystemPasswordChar = True
        Me.txtPassword.Name = "txtPassword"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 131)
        Me.Label5.Size = New System.Drawing.Size(150, 13)
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Nombre de la base de datos:"
        Me.Label5.Name = "Label5"
        '
        'txtNombre_base_datos
        '
        Me.txtNombre_base_datos.Location = New System.Drawing.Point(170, 128)
        Me.txtNombre_base_datos.Size = New System.Drawing.Size(260, 20)
        Me.txtNombre_base_datos.TabIndex = 4
        Me.txtNombre_base_datos.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre_base_datos.Name = "txtNombre_base_datos"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(238, 181)
        Me.cmdAceptar.Size = New System.Drawing.Size(94, 28)
        Me.cmdAceptar.TabIndex = 5
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.Name = "cmdAceptar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(338, 181)
        Me.cmdCancelar.Size = New System.Drawing.Size(94, 28)
        Me.cmdCancelar.TabIndex = 6
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Name = "cmdCancelar"
        '
        'frmBase_datos_buscar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 221)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.txtNombre_base_datos)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtLogin_name)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNombreInstancia)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNombreServidor)
        Me.Controls.Add(Me.Label1)
        Me.AcceptButton = Me.cmdAceptar
        Me.CancelButton = Me.cmdCancelar
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBase_datos_buscar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Conectar a una base de datos existente"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNombreServidor As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNombreInstancia As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtLogin_name As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNombre_base_datos As System.Windows.Forms.TextBox
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
