<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNuevaVersion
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
        Me.txtVersion = New System.Windows.Forms.Label()
        Me.txtFecha = New System.Windows.Forms.Label()
        Me.txtDetalles = New System.Windows.Forms.TextBox()
        Me.chkMostrarSiempre = New System.Windows.Forms.CheckBox()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtVersion
        '
        Me.txtVersion.Location = New System.Drawing.Point(12, 12)
        Me.txtVersion.Size = New System.Drawing.Size(480, 20)
        Me.txtVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtVersion.Text = ""
        Me.txtVersion.Name = "txtVersion"
        '
        'txtFecha
        '
        Me.txtFecha.Location = New System.Drawing.Point(12, 36)
        Me.txtFecha.Size = New System.Drawing.Size(480, 16)
        Me.txtFecha.Text = ""
        Me.txtFecha.Name = "txtFecha"
        '
        'txtDetalles
        '
        Me.txtDetalles.Location = New System.Drawing.Point(12, 60)
        Me.txtDetalles.Size = New System.Drawing.Size(480, 20)
        Me.txtDetalles.TabIndex = 0
        Me.txtDetalles.Multiline = True
        Me.txtDetalles.ReadOnly = True
        Me.txtDetalles.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDetalles.Size = New System.Drawing.Size(480, 225)
        Me.txtDetalles.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDetalles.Name = "txtDetalles"
        '
        'chkMostrarSiempre
        '
        Me.chkMostrarSiempre.Location = New System.Drawing.Point(12, 305)
        Me.chkMostrarSiempre.Size = New System.Drawing.Size(260, 17)
        Me.chkMostrarSiempre.TabIndex = 1
        Me.chkMostrarSiempre.AutoSize = True
        Me.chkMostrarSiempre.Text = "Informar siempre que haya una versión nueva"
        Me.chkMostrarSiempre.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMostrarSiempre.Name = "chkMostrarSiempre"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(398, 300)
        Me.cmdAceptar.Size = New System.Drawing.Size(94, 28)
        Me.cmdAceptar.TabIndex = 2
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.Name = "cmdAceptar"
        '
        'frmNuevaVersion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 341)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.chkMostrarSiempre)
        Me.Controls.Add(Me.txtDetalles)
        Me.Controls.Add(Me.txtFecha)
        Me.Controls.Add(Me.txtVersion)
        Me.AcceptButton = Me.cmdAceptar
        Me.CancelButton = Me.cmdAceptar
        Me.MinimizeBox = False
        Me.Name = "frmNuevaVersion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nueva versión disponible"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtVersion As System.Windows.Forms.Label
    Friend WithEvents txtFecha As System.Windows.Forms.Label
    Friend WithEvents txtDetalles As System.Windows.Forms.TextBox
    Friend WithEvents chkMostrarSiempre As System.Windows.Forms.CheckBox
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
End Class
