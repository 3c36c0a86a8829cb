<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormHelp1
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
        Me.txtAyuda = New System.Windows.Forms.TextBox()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtAyuda
        '
        Me.txtAyuda.Location = New System.Drawing.Point(12, 12)
        Me.txtAyuda.Size = New System.Drawing.Size(480, 20)
        Me.txtAyuda.TabIndex = 0
        Me.txtAyuda.Multiline = True
        Me.txtAyuda.ReadOnly = True
        Me.txtAyuda.Size = New System.Drawing.Size(480, 180)
        Me.txtAyuda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAyuda.Text = "CTRL + ALT + INSERT: desactiva el filtro de tipo externo 1001 (notas de débito y crédito en comprobantes de tipo pedido)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTRL + ALT + FIN: restablece el filtro de tipo externo 1001." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTRL + ALT + INICIO: desactiva el filtro de tipo interno 2 (FE de comprobantes de cuenta corriente)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTRL + ALT + AV PAG: restablece el filtro de tipo interno 2." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTRL + ALT + F1: esta ayuda."
        Me.txtAyuda.Name = "txtAyuda"
        '
        'cmdCerrar
        '
        Me.cmdCerrar.Location = New System.Drawing.Point(398, 203)
        Me.cmdCerrar.Size = New System.Drawing.Size(94, 28)
        Me.cmdCerrar.TabIndex = 1
        Me.cmdCerrar.Text = "&Cerrar"
        Me.cmdCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Name = "cmdCerrar"
        '
        'FormHelp1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 241)
        Me.Controls.Add(Me.cmdCerrar)
        Me.Controls.Add(Me.txtAyuda)
        Me.AcceptButton = Me.cmdCerrar
        Me.CancelButton = Me.cmdCerrar
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormHelp1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ayuda: teclas especiales"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtAyuda As System.Windows.Forms.TextBox
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
End Class
