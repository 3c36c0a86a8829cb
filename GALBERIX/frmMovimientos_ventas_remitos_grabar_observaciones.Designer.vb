<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMovimientos_ventas_remitos_grabar_observaciones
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
        Me.Label_txtObservaciones1 = New System.Windows.Forms.Label()
        Me.txtObservaciones1 = New System.Windows.Forms.TextBox()
        Me.Label_txtObservaciones2 = New System.Windows.Forms.Label()
        Me.txtObservaciones2 = New System.Windows.Forms.TextBox()
        Me.Label_txtObservaciones3 = New System.Windows.Forms.Label()
        Me.txtObservaciones3 = New System.Windows.Forms.TextBox()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_txtObservaciones1
        '
        Me.Label_txtObservaciones1.AutoSize = True
        Me.Label_txtObservaciones1.Location = New System.Drawing.Point(12, 18)
        Me.Label_txtObservaciones1.Name = "Label_txtObservaciones1"
        Me.Label_txtObservaciones1.TabIndex = 100
        Me.Label_txtObservaciones1.Text = "Observaciones:"
        '
        'txtObservaciones1
        '
        Me.txtObservaciones1.Location = New System.Drawing.Point(150, 15)
        Me.txtObservaciones1.Name = "txtObservaciones1"
        Me.txtObservaciones1.Size = New System.Drawing.Size(400, 20)
        Me.txtObservaciones1.TabIndex = 0
        '
        'Label_txtObservaciones2
        '
        Me.Label_txtObservaciones2.AutoSize = True
        Me.Label_txtObservaciones2.Location = New System.Drawing.Point(12, 48)
        Me.Label_txtObservaciones2.Name = "Label_txtObservaciones2"
        Me.Label_txtObservaciones2.TabIndex = 101
        Me.Label_txtObservaciones2.Text = ""
        '
        'txtObservaciones2
        '
        Me.txtObservaciones2.Location = New System.Drawing.Point(150, 45)
        Me.txtObservaciones2.Name = "txtObservaciones2"
        Me.txtObservaciones2.Size = New System.Drawing.Size(400, 20)
        Me.txtObservaciones2.TabIndex = 1
        '
        'Label_txtObservaciones3
        '
        Me.Label_txtObservaciones3.AutoSize = True
        Me.Label_txtObservaciones3.Location = New System.Drawing.Point(12, 78)
        Me.Label_txtObservaciones3.Name = "Label_txtObservaciones3"
        Me.Label_txtObservaciones3.TabIndex = 102
        Me.Label_txtObservaciones3.Text = ""
        '
        'txtObservaciones3
        '
        Me.txtObservaciones3.Location = New System.Drawing.Point(150, 75)
        Me.txtObservaciones3.Name = "txtObservaciones3"
        Me.txtObservaciones3.Size = New System.Drawing.Size(400, 20)
        Me.txtObservaciones3.TabIndex = 2
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(400, 110)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(75, 25)
        Me.cmdAceptar.TabIndex = 3
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(481, 110)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancelar.TabIndex = 4
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'frmMovimientos_ventas_remitos_grabar_observaciones
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(570, 150)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.txtObservaciones1)
        Me.Controls.Add(Me.Label_txtObservaciones1)
        Me.Controls.Add(Me.txtObservaciones2)
        Me.Controls.Add(Me.Label_txtObservaciones2)
        Me.Controls.Add(Me.txtObservaciones3)
        Me.Controls.Add(Me.Label_txtObservaciones3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMovimientos_ventas_remitos_grabar_observaciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Observaciones del remito"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label_txtObservaciones1 As System.Windows.Forms.Label
    Friend WithEvents txtObservaciones1 As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtObservaciones2 As System.Windows.Forms.Label
    Friend WithEvents txtObservaciones2 As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtObservaciones3 As System.Windows.Forms.Label
    Friend WithEvents txtObservaciones3 As System.Windows.Forms.TextBox
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
