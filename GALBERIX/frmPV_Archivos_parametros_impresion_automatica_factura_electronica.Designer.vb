<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPV_Archivos_parametros_impresion_automatica_factura_electronica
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
        Me.chkImprimir_automaticamente_factura_electronica_caja_consumidor_final = New System.Windows.Forms.CheckBox()
        Me.cmdAplicar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkImprimir_automaticamente_factura_electronica_caja_consumidor_final
        '
        Me.chkImprimir_automaticamente_factura_electronica_caja_consumidor_final.AutoSize = True
        Me.chkImprimir_automaticamente_factura_electronica_caja_consumidor_final.Location = New System.Drawing.Point(12, 15)
        Me.chkImprimir_automaticamente_factura_electronica_caja_consumidor_final.Name = "chkImprimir_automaticamente_factura_electronica_caja_consumidor_final"
        Me.chkImprimir_automaticamente_factura_electronica_caja_consumidor_final.Size = New System.Drawing.Size(400, 17)
        Me.chkImprimir_automaticamente_factura_electronica_caja_consumidor_final.TabIndex = 0
        Me.chkImprimir_automaticamente_factura_electronica_caja_consumidor_final.Text = "Imprimir automáticamente las facturas electrónicas en caja a consumidor final"
        Me.chkImprimir_automaticamente_factura_electronica_caja_consumidor_final.UseVisualStyleBackColor = True
        '
        'cmdAplicar
        '
        Me.cmdAplicar.Location = New System.Drawing.Point(320, 55)
        Me.cmdAplicar.Name = "cmdAplicar"
        Me.cmdAplicar.Size = New System.Drawing.Size(95, 32)
        Me.cmdAplicar.TabIndex = 2
        Me.cmdAplicar.Text = "&Aplicar"
        Me.cmdAplicar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(421, 55)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(95, 32)
        Me.cmdCancelar.TabIndex = 3
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'frmPV_Archivos_parametros_impresion_automatica_factura_electronica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(530, 100)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAplicar)
        Me.Controls.Add(Me.chkImprimir_automaticamente_factura_electronica_caja_consumidor_final)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPV_Archivos_parametros_impresion_automatica_factura_electronica"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IMPRESION AUTOMATICA DE FACTURAS ELECTRONICAS"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkImprimir_automaticamente_factura_electronica_caja_consumidor_final As System.Windows.Forms.CheckBox
    Friend WithEvents cmdAplicar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
