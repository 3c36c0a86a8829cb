<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMovimientos_ventas_facturas_dialogo_comprobantes_asociados2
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
        Me.Label_txtTipo = New System.Windows.Forms.Label()
        Me.txtTipo = New System.Windows.Forms.ComboBox()
        Me.Label_txtNumero_de_punto_de_venta = New System.Windows.Forms.Label()
        Me.txtNumero_de_punto_de_venta = New System.Windows.Forms.TextBox()
        Me.Label_txtNumero_de_comprobante = New System.Windows.Forms.Label()
        Me.txtNumero_de_comprobante = New System.Windows.Forms.TextBox()
        Me.Label_txtNumero_cuit = New System.Windows.Forms.Label()
        Me.txtNumero_cuit = New System.Windows.Forms.TextBox()
        Me.Label_txtFecha = New System.Windows.Forms.Label()
        Me.txtFecha = New System.Windows.Forms.MaskedTextBox()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_txtTipo
        '
        Me.Label_txtTipo.AutoSize = True
        Me.Label_txtTipo.Location = New System.Drawing.Point(12, 18)
        Me.Label_txtTipo.Name = "Label_txtTipo"
        Me.Label_txtTipo.TabIndex = 100
        Me.Label_txtTipo.Text = "Tipo de comprobante:"
        '
        'txtTipo
        '
        Me.txtTipo.Location = New System.Drawing.Point(150, 15)
        Me.txtTipo.Name = "txtTipo"
        Me.txtTipo.Size = New System.Drawing.Size(250, 20)
        Me.txtTipo.TabIndex = 0
        Me.txtTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label_txtNumero_de_punto_de_venta
        '
        Me.Label_txtNumero_de_punto_de_venta.AutoSize = True
        Me.Label_txtNumero_de_punto_de_venta.Location = New System.Drawing.Point(12, 48)
        Me.Label_txtNumero_de_punto_de_venta.Name = "Label_txtNumero_de_punto_de_venta"
        Me.Label_txtNumero_de_punto_de_venta.TabIndex = 101
        Me.Label_txtNumero_de_punto_de_venta.Text = "Punto de venta:"
        '
        'txtNumero_de_punto_de_venta
        '
        Me.txtNumero_de_punto_de_venta.Location = New System.Drawing.Point(150, 45)
        Me.txtNumero_de_punto_de_venta.Name = "txtNumero_de_punto_de_venta"
        Me.txtNumero_de_punto_de_venta.Size = New System.Drawing.Size(250, 20)
        Me.txtNumero_de_punto_de_venta.TabIndex = 1
        Me.txtNumero_de_punto_de_venta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_txtNumero_de_comprobante
        '
        Me.Label_txtNumero_de_comprobante.AutoSize = True
        Me.Label_txtNumero_de_comprobante.Location = New System.Drawing.Point(12, 78)
        Me.Label_txtNumero_de_comprobante.Name = "Label_txtNumero_de_comprobante"
        Me.Label_txtNumero_de_comprobante.TabIndex = 102
        Me.Label_txtNumero_de_comprobante.Text = "Número:"
        '
        'txtNumero_de_comprobante
        '
        Me.txtNumero_de_comprobante.Location = New System.Drawing.Point(150, 75)
        Me.txtNumero_de_comprobante.Name = "txtNumero_de_comprobante"
        Me.txtNumero_de_comprobante.Size = New System.Drawing.Size(250, 20)
        Me.txtNumero_de_comprobante.TabIndex = 2
        Me.txtNumero_de_comprobante.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_txtNumero_cuit
        '
        Me.Label_txtNumero_cuit.AutoSize = True
        Me.Label_txtNumero_cuit.Location = New System.Drawing.Point(12, 108)
        Me.Label_txtNumero_cuit.Name = "Label_txtNumero_cuit"
        Me.Label_txtNumero_cuit.TabIndex = 103
        Me.Label_txtNumero_cuit.Text = "CUIT del emisor:"
        '
        'txtNumero_cuit
        '
        Me.txtNumero_cuit.Location = New System.Drawing.Point(150, 105)
        Me.txtNumero_cuit.Name = "txtNumero_cuit"
        Me.txtNumero_cuit.Size = New System.Drawing.Size(250, 20)
        Me.txtNumero_cuit.TabIndex = 3
        Me.txtNumero_cuit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_txtFecha
        '
        Me.Label_txtFecha.AutoSize = True
        Me.Label_txtFecha.Location = New System.Drawing.Point(12, 138)
        Me.Label_txtFecha.Name = "Label_txtFecha"
        Me.Label_txtFecha.TabIndex = 104
        Me.Label_txtFecha.Text = "Fecha:"
        '
        'txtFecha
        '
        Me.txtFecha.Location = New System.Drawing.Point(150, 135)
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(250, 20)
        Me.txtFecha.TabIndex = 4
        Me.txtFecha.Mask = "00/00/0000"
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
        'frmMovimientos_ventas_facturas_dialogo_comprobantes_asociados2
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(420, 210)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.txtTipo)
        Me.Controls.Add(Me.Label_txtTipo)
        Me.Controls.Add(Me.txtNumero_de_punto_de_venta)
        Me.Controls.Add(Me.Label_txtNumero_de_punto_de_venta)
        Me.Controls.Add(Me.txtNumero_de_comprobante)
        Me.Controls.Add(Me.Label_txtNumero_de_comprobante)
        Me.Controls.Add(Me.txtNumero_cuit)
        Me.Controls.Add(Me.Label_txtNumero_cuit)
        Me.Controls.Add(Me.txtFecha)
        Me.Controls.Add(Me.Label_txtFecha)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMovimientos_ventas_facturas_dialogo_comprobantes_asociados2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Comprobante asociado"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label_txtTipo As System.Windows.Forms.Label
    Friend WithEvents txtTipo As System.Windows.Forms.ComboBox
    Friend WithEvents Label_txtNumero_de_punto_de_venta As System.Windows.Forms.Label
    Friend WithEvents txtNumero_de_punto_de_venta As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtNumero_de_comprobante As System.Windows.Forms.Label
    Friend WithEvents txtNumero_de_comprobante As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtNumero_cuit As System.Windows.Forms.Label
    Friend WithEvents txtNumero_cuit As System.Windows.Forms.TextBox
    Friend WithEvents Label_txtFecha As System.Windows.Forms.Label
    Friend WithEvents txtFecha As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
