<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHabilitacionLicenciaUso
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
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNumeroLlave = New System.Windows.Forms.Label()
        Me.cmdRemoto = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtTitulo
        '
        Me.txtTitulo.Location = New System.Drawing.Point(12, 12)
        Me.txtTitulo.Size = New System.Drawing.Size(480, 20)
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtTitulo.Text = "El período de Licencia de Uso ha expirado."
        Me.txtTitulo.Name = "txtTitulo"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 44)
        Me.Label1.Size = New System.Drawing.Size(480, 100)
        Me.Label1.Text = "La habilitación remota solicita al servidor de licencias la renovación del período de uso grabado en la llave HARDKey." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Si no es posible, cancele y comuníquese con el soporte técnico del sistema indicando el número de llave."
        Me.Label1.Name = "Label1"
        '
        'txtNumeroLlave
        '
        Me.txtNumeroLlave.Location = New System.Drawing.Point(12, 150)
        Me.txtNumeroLlave.Size = New System.Drawing.Size(480, 13)
        Me.txtNumeroLlave.Text = ""
        Me.txtNumeroLlave.Name = "txtNumeroLlave"
        '
        'cmdRemoto
        '
        Me.cmdRemoto.Location = New System.Drawing.Point(268, 181)
        Me.cmdRemoto.Size = New System.Drawing.Size(94, 28)
        Me.cmdRemoto.TabIndex = 0
        Me.cmdRemoto.Text = "&Habilitación remota"
        Me.cmdRemoto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRemoto.Size = New System.Drawing.Size(130, 28)
        Me.cmdRemoto.Location = New System.Drawing.Point(262, 181)
        Me.cmdRemoto.Name = "cmdRemoto"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(398, 181)
        Me.cmdCancelar.Size = New System.Drawing.Size(94, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Name = "cmdCancelar"
        '
        'frmHabilitacionLicenciaUso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 221)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdRemoto)
        Me.Controls.Add(Me.txtNumeroLlave)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTitulo)
        Me.CancelButton = Me.cmdCancelar
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHabilitacionLicenciaUso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Habilitacion de licencia de uso (HARDKey)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNumeroLlave As System.Windows.Forms.Label
    Friend WithEvents cmdRemoto As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
