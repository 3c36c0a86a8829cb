<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPV_Archivos_parametros_servidor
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
        Me.txtServidor_sqlserver_central = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtInstancia_sqlserver_central = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNombre_base_datos_central = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtLogin_name_sqlserver_central = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPassword_sqlserver_central = New System.Windows.Forms.TextBox()
        Me.cmdAplicar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Servidor:"
        '
        'txtServidor_sqlserver_central
        '
        Me.txtServidor_sqlserver_central.Location = New System.Drawing.Point(200, 15)
        Me.txtServidor_sqlserver_central.Name = "txtServidor_sqlserver_central"
        Me.txtServidor_sqlserver_central.Size = New System.Drawing.Size(320, 20)
        Me.txtServidor_sqlserver_central.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Instancia:"
        '
        'txtInstancia_sqlserver_central
        '
        Me.txtInstancia_sqlserver_central.Location = New System.Drawing.Point(200, 45)
        Me.txtInstancia_sqlserver_central.Name = "txtInstancia_sqlserver_central"
        Me.txtInstancia_sqlserver_central.Size = New System.Drawing.Size(320, 20)
        Me.txtInstancia_sqlserver_central.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Base de datos:"
        '
        'txtNombre_base_datos_central
        '
        Me.txtNombre_base_datos_central.Location = New System.Drawing.Point(200, 75)
        Me.txtNombre_base_datos_central.Name = "txtNombre_base_datos_central"
        Me.txtNombre_base_datos_central.Size = New System.Drawing.Size(320, 20)
        Me.txtNombre_base_datos_central.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Usuario:"
        '
        'txtLogin_name_sqlserver_central
        '
        Me.txtLogin_name_sqlserver_central.Location = New System.Drawing.Point(200, 105)
        Me.txtLogin_name_sqlserver_central.Name = "txtLogin_name_sqlserver_central"
        Me.txtLogin_name_sqlserver_central.Size = New System.Drawing.Size(320, 20)
        Me.txtLogin_name_sqlserver_central.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Contraseña:"
        '
        'txtPassword_sqlserver_central
        '
        Me.txtPassword_sqlserver_central.Location = New System.Drawing.Point(200, 135)
        Me.txtPassword_sqlserver_central.UseSystemPasswordChar = True
        Me.txtPassword_sqlserver_central.Name = "txtPassword_sqlserver_central"
        Me.txtPassword_sqlserver_central.Size = New System.Drawing.Size(320, 20)
        Me.txtPassword_sqlserver_central.TabIndex = 9
        '
        'cmdAplicar
        '
        Me.cmdAplicar.Location = New System.Drawing.Point(320, 175)
        Me.cmdAplicar.Name = "cmdAplicar"
        Me.cmdAplicar.Size = New System.Drawing.Size(95, 32)
        Me.cmdAplicar.TabIndex = 10
        Me.cmdAplicar.Text = "&Aplicar"
        Me.cmdAplicar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(421, 175)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(95, 32)
        Me.cmdCancelar.TabIndex = 11
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'frmPV_Archivos_parametros_servidor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(530, 220)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAplicar)
        Me.Controls.Add(Me.txtServidor_sqlserver_central)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtInstancia_sqlserver_central)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNombre_base_datos_central)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtLogin_name_sqlserver_central)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtPassword_sqlserver_central)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPV_Archivos_parametros_servidor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CONEXION CON EL SERVIDOR CENTRAL"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtServidor_sqlserver_central As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtInstancia_sqlserver_central As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNombre_base_datos_central As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtLogin_name_sqlserver_central As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPassword_sqlserver_central As System.Windows.Forms.TextBox
    Friend WithEvents cmdAplicar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
