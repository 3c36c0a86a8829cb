<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMovimientos_compras_recepcion_grabar_item_inexistente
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
        Me.Label_txtDescripcion = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label_txtCodigo_barras = New System.Windows.Forms.Label()
        Me.txtCodigo_barras = New System.Windows.Forms.TextBox()
        Me.Label_txtUnidad_medida = New System.Windows.Forms.Label()
        Me.txtUnidad_medida = New System.Windows.Forms.TextBox()
        Me.Label_txtCantidad_aceptado = New System.Windows.Forms.Label()
        Me.txtCantidad_aceptado = New System.Windows.Forms.TextBox()
        Me.Label_txtCantidad_rechazado = New System.Windows.Forms.Label()
        Me.txtCantidad_rechazado = New System.Windows.Forms.TextBox()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_txtDescripcion
        '
        Me.Label_txtDescripcion.AutoSize = True
        Me.Label_txtDescripcion.Location = New System.Drawing.Point(12, 18)
        Me.Label_txtDescripcion.Name = "Label_txtDescripcion"
        Me.Label_txtDescripcion.TabIndex = 100
        Me.Label_txtDescripcion.Text = "Descripción:"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(150, 15)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(250, 20)
        Me.txtDescripcion.TabIndex = 0
        '
        'Label_txtCodigo_barras
        '
        Me.Label_txtCodigo_barras.AutoSize = True
        Me.Label_txtCodigo_barras.Location = New System.Drawing.Point(12, 48)
        Me.Label_txtCodigo_barras.Name = "Label_txtCodigo_barras"
        Me.Label_txtCodigo_barras.TabIndex = 101
        Me.Label_txtCodigo_barras.Text = "Código de barras:"
        '
        'txtCodigo_barras
        '
        Me.txtCodigo_barras.Location = New System.Drawing.Point(150, 45)
        Me.txtCodigo_barras.Name = "txtCodigo_barras"
        Me.txtCodigo_barras.Size = New System.Drawing.Size(250, 20)
        Me.txtCodigo_barras.TabIndex = 1
        '
        'Label_txtUnidad_medida
        '
        Me.Label_txtUnidad_medida.AutoSize = True
        Me.Label_txtUnidad_medida.Location = New System.Drawing.Point(12, 78)
        Me.Label_txtUnidad_medida.Name = "Label_txtUnidad_medida"
        Me.Label_txtUnidad_medida.TabIndex = 102
        Me.Label_txtUnidad_medida.Text = "Unidad de medida:"
        '
        'txtUnidad_medida
        '
        Me.txtUnidad_medida.Location = New System.Drawing.Point(150, 75)
        Me.txtUnidad_medida.Name = "txtUnidad_medida"
        Me.txtUnidad_medida.Size = New System.Drawing.Size(250, 20)
        Me.txtUnidad_medida.TabIndex = 2
        '
        'Label_txtCantidad_aceptado
        '
        Me.Label_txtCantidad_aceptado.AutoSize = True
        Me.Label_txtCantidad_aceptado.Location = New System.Drawing.Point(12, 108)
        Me.Label_txtCantidad_aceptado.Name = "Label_txtCantidad_aceptado"
        Me.Label_txtCantidad_aceptado.TabIndex = 103
        Me.Label_txtCantidad_aceptado.Text = "Cantidad aceptada:"
        '
        'txtCantidad_aceptado
        '
        Me.txtCantidad_aceptado.Location = New System.Drawing.Point(150, 105)
        Me.txtCantidad_aceptado.Name = "txtCantidad_aceptado"
        Me.txtCantidad_aceptado.Size = New System.Drawing.Size(250, 20)
        Me.txtCantidad_aceptado.TabIndex = 3
        '
        'Label_txtCantidad_rechazado
        '
        Me.Label_txtCantidad_rechazado.AutoSize = True
        Me.Label_txtCantidad_rechazado.Location = New System.Drawing.Point(12, 138)
        Me.Label_txtCantidad_rechazado.Name = "Label_txtCantidad_rechazado"
        Me.Label_txtCantidad_rechazado.TabIndex = 104
        Me.Label_txtCantidad_rechazado.Text = "Cantidad rechazada:"
        '
        'txtCantidad_rechazado
        '
        Me.txtCantidad_rechazado.Location = New System.Drawing.Point(150, 135)
        Me.txtCantidad_rechazado.Name = "txtCantidad_rechazado"
        Me.txtCantidad_rechazado.Size = New System.Drawing.Size(250, 20)
        Me.txtCantidad_rechazado.TabIndex = 4
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(250, 170)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(75, 25)
        Me.cmdAceptar.TabIndex = 5
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(331, 170)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancelar.TabIndex = 6
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'frmMovimientos_compras_recepcion_grabar_item_inexistente
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(420, 210)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Label_txtDescripcion)
        Me.Controls.Add(Me.txtCodigo_barras)
        Me.Controls.Add(Me.Label_txtCodigo_barras)
        Me.Controls.Add(Me.txtUnidad_medida)
        Me.Controls.Add(Me.Label_txtUnidad_medida)
        Me.Controls.Add(Me.txtCantidad_aceptado)
        Me.Controls.Add(Me.Label_txtCantidad_aceptado)
        Me.Controls.Add(Me.txtCantidad_rechazado)
        Me.Controls.Add(Me.Label_txtCantidad_rechazado)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMovimientos_compras_recepcion_grabar_item_inexistente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recepción - Item sin código"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label_txtDescripcion As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtCodigo_barras As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_barras As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtUnidad_medida As System.Windows.Forms.Label
    Friend WithEvents txtUnidad_medida As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtCantidad_aceptado As System.Windows.Forms.Label
    Friend WithEvents txtCantidad_aceptado As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtCantidad_rechazado As System.Windows.Forms.Label
    Friend WithEvents txtCantidad_rechazado As System.Windows.Forms.TextBox
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
