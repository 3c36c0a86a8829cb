<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAyudaFingerprint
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtVencimiento = New System.Windows.Forms.TextBox()
        Me.cmdCerrar = New System.Windows.Forms.Button()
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
        Me.txtNumeroAbonado.Size = New System.Drawing.Size(250, 20)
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
        Me.txtFingerprint.Size = New System.Drawing.Size(250, 20)
        Me.txtFingerprint.TabIndex = 1
        Me.txtFingerprint.ReadOnly = True
        Me.txtFingerprint.Name = "txtFingerprint"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Size = New System.Drawing.Size(140, 13)
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Vencimiento de la licencia:"
        Me.Label3.Name = "Label3"
        '
        'txtVencimiento
        '
        Me.txtVencimiento.Location = New System.Drawing.Point(160, 72)
        Me.txtVencimiento.Size = New System.Drawing.Size(250, 20)
        Me.txtVencimiento.TabIndex = 2
        Me.txtVencimiento.ReadOnly = True
        Me.txtVencimiento.Name = "txtVencimiento"
        '
        'cmdCerrar
        '
        Me.cmdCerrar.Location = New System.Drawing.Point(318, 111)
        Me.cmdCerrar.Size = New System.Drawing.Size(94, 28)
        Me.cmdCerrar.TabIndex = 3
        Me.cmdCerrar.Text = "&Cerrar"
        Me.cmdCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Name = "cmdCerrar"
        '
        'frmAyudaFingerprint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 151)
        Me.Controls.Add(Me.cmdCerrar)
        Me.Controls.Add(Me.txtVencimiento)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtFingerprint)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNumeroAbonado)
        Me.Controls.Add(Me.Label1)
        Me.CancelButton = Me.cmdCerrar
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAyudaFingerprint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fingerprint de hardware"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNumeroAbonado As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFingerprint As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtVencimiento As System.Windows.Forms.TextBox
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
End Class
