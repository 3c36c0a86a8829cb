<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_parametros_habilita_registro_costos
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
        Me.chkHabilitar_registro_costos = New System.Windows.Forms.CheckBox()
        Me.chkSolicitar_destino_costo_factura_compra = New System.Windows.Forms.CheckBox()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkHabilitar_registro_costos
        '
        Me.chkHabilitar_registro_costos.AutoSize = True
        Me.chkHabilitar_registro_costos.Location = New System.Drawing.Point(12, 15)
        Me.chkHabilitar_registro_costos.Name = "chkHabilitar_registro_costos"
        Me.chkHabilitar_registro_costos.Size = New System.Drawing.Size(237, 17)
        Me.chkHabilitar_registro_costos.TabIndex = 0
        Me.chkHabilitar_registro_costos.Text = "Habilitar el registro de costos"
        Me.chkHabilitar_registro_costos.UseVisualStyleBackColor = True
        '
        'chkSolicitar_destino_costo_factura_compra
        '
        Me.chkSolicitar_destino_costo_factura_compra.AutoSize = True
        Me.chkSolicitar_destino_costo_factura_compra.Location = New System.Drawing.Point(12, 43)
        Me.chkSolicitar_destino_costo_factura_compra.Name = "chkSolicitar_destino_costo_factura_compra"
        Me.chkSolicitar_destino_costo_factura_compra.Size = New System.Drawing.Size(384, 17)
        Me.chkSolicitar_destino_costo_factura_compra.TabIndex = 1
        Me.chkSolicitar_destino_costo_factura_compra.Text = "Solicitar el destino del costo en facturas de compra"
        Me.chkSolicitar_destino_costo_factura_compra.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(306, 76)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(95, 32)
        Me.cmdAceptar.TabIndex = 2
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(407, 76)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(95, 32)
        Me.cmdCancelar.TabIndex = 3
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'frmArchivos_parametros_habilita_registro_costos
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(520, 120)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.chkSolicitar_destino_costo_factura_compra)
        Me.Controls.Add(Me.chkHabilitar_registro_costos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArchivos_parametros_habilita_registro_costos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ARCHIVOS > PARAMETROS > REGISTRO DE COSTOS"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkHabilitar_registro_costos As System.Windows.Forms.CheckBox
    Friend WithEvents chkSolicitar_destino_costo_factura_compra As System.Windows.Forms.CheckBox
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
