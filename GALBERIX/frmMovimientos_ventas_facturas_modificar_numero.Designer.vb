<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMovimientos_ventas_facturas_modificar_numero
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label_txtNumero1 = New System.Windows.Forms.Label()
        Me.txtNumero1 = New System.Windows.Forms.TextBox()
        Me.Label_txtNumero2 = New System.Windows.Forms.Label()
        Me.txtNumero2 = New System.Windows.Forms.TextBox()
        Me.Label_txtNumero2_hasta = New System.Windows.Forms.Label()
        Me.txtNumero2_hasta = New System.Windows.Forms.TextBox()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_txtNumero1
        '
        Me.Label_txtNumero1.AutoSize = True
        Me.Label_txtNumero1.Location = New System.Drawing.Point(12, 18)
        Me.Label_txtNumero1.Name = "Label_txtNumero1"
        Me.Label_txtNumero1.TabIndex = 100
        Me.Label_txtNumero1.Text = "Punto de venta:"
        '
        'txtNumero1
        '
        Me.txtNumero1.Location = New System.Drawing.Point(150, 15)
        Me.txtNumero1.Name = "txtNumero1"
        Me.txtNumero1.Size = New System.Drawing.Size(90, 20)
        Me.txtNumero1.TabIndex = 0
        Me.txtNumero1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_txtNumero2
        '
        Me.Label_txtNumero2.AutoSize = True
        Me.Label_txtNumero2.Location = New System.Drawing.Point(12, 48)
        Me.Label_txtNumero2.Name = "Label_txtNumero2"
        Me.Label_txtNumero2.TabIndex = 101
        Me.Label_txtNumero2.Text = "Número:"
        '
        'txtNumero2
        '
        Me.txtNumero2.Location = New System.Drawing.Point(150, 45)
        Me.txtNumero2.Name = "txtNumero2"
        Me.txtNumero2.Size = New System.Drawing.Size(90, 20)
        Me.txtNumero2.TabIndex = 1
        Me.txtNumero2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_txtNumero2_hasta
        '
        Me.Label_txtNumero2_hasta.AutoSize = True
        Me.Label_txtNumero2_hasta.Location = New System.Drawing.Point(12, 78)
        Me.Label_txtNumero2_hasta.Name = "Label_txtNumero2_hasta"
        Me.Label_txtNumero2_hasta.TabIndex = 102
        Me.Label_txtNumero2_hasta.Text = "Número hasta:"
        '
        'txtNumero2_hasta
        '
        Me.txtNumero2_hasta.Location = New System.Drawing.Point(150, 75)
        Me.txtNumero2_hasta.Name = "txtNumero2_hasta"
        Me.txtNumero2_hasta.Size = New System.Drawing.Size(90, 20)
        Me.txtNumero2_hasta.TabIndex = 2
        Me.txtNumero2_hasta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(90, 110)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(75, 25)
        Me.cmdAceptar.TabIndex = 3
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(171, 110)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancelar.TabIndex = 4
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'frmMovimientos_ventas_facturas_modificar_numero
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(260, 150)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.txtNumero1)
        Me.Controls.Add(Me.Label_txtNumero1)
        Me.Controls.Add(Me.txtNumero2)
        Me.Controls.Add(Me.Label_txtNumero2)
        Me.Controls.Add(Me.txtNumero2_hasta)
        Me.Controls.Add(Me.Label_txtNumero2_hasta)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMovimientos_ventas_facturas_modificar_numero"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modificar número de comprobante"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label_txtNumero1 As System.Windows.Forms.Label
    Friend WithEvents txtNumero1 As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtNumero2 As System.Windows.Forms.Label
    Friend WithEvents txtNumero2 As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtNumero2_hasta As System.Windows.Forms.Label
    Friend WithEvents txtNumero2_hasta As System.Windows.Forms.TextBox
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
