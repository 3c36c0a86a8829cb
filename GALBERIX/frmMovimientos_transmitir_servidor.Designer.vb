<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_transmitir_servidor
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblServidor = New System.Windows.Forms.Label()
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.cmdTransmitir = New System.Windows.Forms.Button()
        Me.cmdCerrar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblServidor
        '
        Me.lblServidor.Location = New System.Drawing.Point(12, 12)
        Me.lblServidor.Name = "lblServidor"
        Me.lblServidor.Size = New System.Drawing.Size(400, 20)
        Me.lblServidor.TabIndex = 0
        Me.lblServidor.Text = "Servidor central:"
        '
        'lstResultado
        '
        Me.lstResultado.Location = New System.Drawing.Point(12, 36)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(400, 160)
        Me.lstResultado.TabIndex = 1
        '
        'cmdTransmitir
        '
        Me.cmdTransmitir.Location = New System.Drawing.Point(206, 206)
        Me.cmdTransmitir.Name = "cmdTransmitir"
        Me.cmdTransmitir.Size = New System.Drawing.Size(100, 28)
        Me.cmdTransmitir.TabIndex = 2
        Me.cmdTransmitir.Text = "&Transmitir"
        Me.cmdTransmitir.UseVisualStyleBackColor = True
        '
        'cmdCerrar
        '
        Me.cmdCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCerrar.Location = New System.Drawing.Point(312, 206)
        Me.cmdCerrar.Name = "cmdCerrar"
        Me.cmdCerrar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCerrar.TabIndex = 3
        Me.cmdCerrar.Text = "&Cerrar"
        Me.cmdCerrar.UseVisualStyleBackColor = True
        '
        'frmMovimientos_transmitir_servidor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCerrar
        Me.ClientSize = New System.Drawing.Size(424, 246)
        Me.Controls.Add(Me.lblServidor)
        Me.Controls.Add(Me.lstResultado)
        Me.Controls.Add(Me.cmdTransmitir)
        Me.Controls.Add(Me.cmdCerrar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMovimientos_transmitir_servidor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PUNTO DE VENTA > Transmitir al servidor central"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblServidor As System.Windows.Forms.Label
    Friend WithEvents lstResultado As System.Windows.Forms.ListBox
    Friend WithEvents cmdTransmitir As System.Windows.Forms.Button
    Friend WithEvents cmdCerrar As System.Windows.Forms.Button
End Class
