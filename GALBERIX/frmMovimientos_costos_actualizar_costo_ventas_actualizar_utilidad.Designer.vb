<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMovimientos_costos_actualizar_costo_ventas_actualizar_utilidad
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
        Me.Label_txtPorcentaje_utilidad = New System.Windows.Forms.Label()
        Me.txtPorcentaje_utilidad = New System.Windows.Forms.TextBox()
        Me.Label_txtFecha = New System.Windows.Forms.Label()
        Me.txtFecha = New System.Windows.Forms.MaskedTextBox()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_txtPorcentaje_utilidad
        '
        Me.Label_txtPorcentaje_utilidad.AutoSize = True
        Me.Label_txtPorcentaje_utilidad.Location = New System.Drawing.Point(12, 18)
        Me.Label_txtPorcentaje_utilidad.Name = "Label_txtPorcentaje_utilidad"
        Me.Label_txtPorcentaje_utilidad.TabIndex = 100
        Me.Label_txtPorcentaje_utilidad.Text = "Porcentaje de utilidad:"
        '
        'txtPorcentaje_utilidad
        '
        Me.txtPorcentaje_utilidad.Location = New System.Drawing.Point(150, 15)
        Me.txtPorcentaje_utilidad.Name = "txtPorcentaje_utilidad"
        Me.txtPorcentaje_utilidad.Size = New System.Drawing.Size(100, 20)
        Me.txtPorcentaje_utilidad.TabIndex = 0
        Me.txtPorcentaje_utilidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_txtFecha
        '
        Me.Label_txtFecha.AutoSize = True
        Me.Label_txtFecha.Location = New System.Drawing.Point(12, 48)
        Me.Label_txtFecha.Name = "Label_txtFecha"
        Me.Label_txtFecha.TabIndex = 101
        Me.Label_txtFecha.Text = "Fecha del precio de compra:"
        '
        'txtFecha
        '
        Me.txtFecha.Location = New System.Drawing.Point(150, 45)
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(100, 20)
        Me.txtFecha.TabIndex = 1
        Me.txtFecha.Mask = "00/00/0000"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(100, 80)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(75, 25)
        Me.cmdAceptar.TabIndex = 2
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(181, 80)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancelar.TabIndex = 3
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'frmMovimientos_costos_actualizar_costo_ventas_actualizar_utilidad
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(270, 120)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.txtPorcentaje_utilidad)
        Me.Controls.Add(Me.Label_txtPorcentaje_utilidad)
        Me.Controls.Add(Me.txtFecha)
        Me.Controls.Add(Me.Label_txtFecha)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMovimientos_costos_actualizar_costo_ventas_actualizar_utilidad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Actualizar porcentaje de utilidad"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label_txtPorcentaje_utilidad As System.Windows.Forms.Label
    Friend WithEvents txtPorcentaje_utilidad As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtFecha As System.Windows.Forms.Label
    Friend WithEvents txtFecha As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
