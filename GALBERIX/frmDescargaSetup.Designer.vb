<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDescargaSetup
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
        Me.txtVersionInstalada = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtVersionReciente = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDestino = New System.Windows.Forms.TextBox()
        Me.pb = New System.Windows.Forms.ProgressBar()
        Me.cmdDescargar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Versión instalada:"
        Me.Label1.Name = "Label1"
        '
        'txtVersionInstalada
        '
        Me.txtVersionInstalada.Location = New System.Drawing.Point(150, 15)
        Me.txtVersionInstalada.Size = New System.Drawing.Size(380, 13)
        Me.txtVersionInstalada.Text = ""
        Me.txtVersionInstalada.Name = "txtVersionInstalada"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 38)
        Me.Label2.Size = New System.Drawing.Size(110, 13)
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Versión más reciente:"
        Me.Label2.Name = "Label2"
        '
        'txtVersionReciente
        '
        Me.txtVersionReciente.Location = New System.Drawing.Point(150, 38)
        Me.txtVersionReciente.Size = New System.Drawing.Size(380, 13)
        Me.txtVersionReciente.Text = ""
        Me.txtVersionReciente.Name = "txtVersionReciente"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 65)
        Me.Label3.Size = New System.Drawing.Size(110, 13)
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Descargar desde:"
        Me.Label3.Name = "Label3"
        '
        'txtURL
        '
        Me.txtURL.Location = New System.Drawing.Point(150, 62)
        Me.txtURL.Size = New System.Drawing.Size(382, 20)
        Me.txtURL.TabIndex = 0
        Me.txtURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtURL.Name = "txtURL"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 94)
        Me.Label4.Size = New System.Drawing.Size(110, 13)
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Guardar en:"
        Me.Label4.Name = "Label4"
        '
        'txtDestino
        '
        Me.txtDestino.Location = New System.Drawing.Point(150, 91)
        Me.txtDestino.Size = New System.Drawing.Size(382, 20)
        Me.txtDestino.TabIndex = 1
        Me.txtDestino.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDestino.Name = "txtDestino"
        '
        'pb
        '
        Me.pb.Location = New System.Drawing.Point(12, 125)
        Me.pb.Size = New System.Drawing.Size(520, 20)
        Me.pb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb.Name = "pb"
        '
        'cmdDescargar
        '
        Me.cmdDescargar.Location = New System.Drawing.Point(338, 171)
        Me.cmdDescargar.Size = New System.Drawing.Size(94, 28)
        Me.cmdDescargar.TabIndex = 2
        Me.cmdDescargar.Text = "&Descargar"
        Me.cmdDescargar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDescargar.Name = "cmdDescargar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(438, 171)
        Me.cmdCancelar.Size = New System.Drawing.Size(94, 28)
        Me.cmdCancelar.TabIndex = 3
        Me.cmdCancelar.Text = "&Cerrar"
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Name = "cmdCancelar"
        '
        'frmDescargaSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 211)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdDescargar)
        Me.Controls.Add(Me.pb)
        Me.Controls.Add(Me.txtDestino)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtURL)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtVersionReciente)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtVersionInstalada)
        Me.Controls.Add(Me.Label1)
        Me.AcceptButton = Me.cmdDescargar
        Me.CancelButton = Me.cmdCancelar
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDescargaSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Descargar actualización"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtVersionInstalada As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtVersionReciente As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDestino As System.Windows.Forms.TextBox
    Friend WithEvents pb As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdDescargar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
