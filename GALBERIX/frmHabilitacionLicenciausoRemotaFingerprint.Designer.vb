<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHabilitacionLicenciausoRemotaFingerprint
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
        Me.txtNumeroAbonado = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFingerprint = New System.Windows.Forms.TextBox()
        Me.txtEstado = New System.Windows.Forms.Label()
        Me.cmdSolicitar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Número de abonado:"
        Me.Label1.Name = "Label1"
        '
        'txtNumeroAbonado
        '
        Me.txtNumeroAbonado.Location = New System.Drawing.Point(160, 12)
        Me.txtNumeroAbonado.Size = New System.Drawing.Size(180, 20)
        Me.txtNumeroAbonado.TabIndex = 0
        Me.txtNumeroAbonado.ReadOnly = True
        Me.txtNumeroAbonado.Name = "txtNumeroAbonado"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Fingerprint de esta PC:"
        Me.Label2.Name = "Label2"
        '
        'txtFingerprint
        '
        Me.txtFingerprint.Location = New System.Drawing.Point(160, 42)
        Me.txtFingerprint.Size = New System.Drawing.Size(180, 20)
        Me.txtFingerprint.TabIndex = 1
        Me.txtFingerprint.ReadOnly = True
        Me.txtFingerprint.Name = "txtFingerprint"
        '
        'txtEstado
        '
        Me.txtEstado.Location = New System.Drawing.Point(12, 80)
        Me.txtEstado.Size = New System.Drawing.Size(480, 60)
        Me.txtEstado.Text = "Haga click en Solicitar para pedir al servidor de licencias la renovación de la licencia de esta PC."
        Me.txtEstado.Name = "txtEstado"
        '
        'cmdSolicitar
        '
        Me.cmdSolicitar.Location = New System.Drawing.Point(298, 161)
        Me.cmdSolicitar.Size = New System.Drawing.Size(94, 28)
        Me.cmdSolicitar.TabIndex = 2
        Me.cmdSolicitar.Text = "&Solicitar"
        Me.cmdSolicitar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSolicitar.Name = "cmdSolicitar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(398, 161)
        Me.cmdCancelar.Size = New System.Drawing.Size(94, 28)
        Me.cmdCancelar.TabIndex = 3
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Name = "cmdCancelar"
        '
        'frmHabilitacionLicenciausoRemotaFingerprint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 201)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdSolicitar)
        Me.Controls.Add(Me.txtEstado)
        Me.Controls.Add(Me.txtFingerprint)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNumeroAbonado)
        Me.Controls.Add(Me.Label1)
        Me.AcceptButton = Me.cmdSolicitar
        Me.CancelButton = Me.cmdCancelar
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHabilitacionLicenciausoRemotaFingerprint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Habilitación remota de licencia (fingerprint)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNumeroAbonado As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFingerprint As System.Windows.Forms.TextBox
    Friend WithEvents txtEstado As System.Windows.Forms.Label
    Friend WithEvents cmdSolicitar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
