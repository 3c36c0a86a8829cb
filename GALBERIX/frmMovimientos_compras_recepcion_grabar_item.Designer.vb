<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_compras_recepcion_grabar_item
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
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtCantidad_aceptado = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdBuscarItem = New System.Windows.Forms.Button()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtCoeficiente_unidad_medida = New System.Windows.Forms.TextBox()
        Me.txtCantidad_rechazado = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtUnidad_medida = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtUnidad_medida_compra = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtUnidad_medida_compra1 = New System.Windows.Forms.Label()
        Me.txtUnidad_medida_compra2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtUnidad_medida_compra3 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(14, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "DESCRIPCION"
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(184, 23)
        Me.txtCodigo.MaxLength = 12
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(108, 20)
        Me.txtCodigo.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(14, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "CODIGO"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(606, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(105, 28)
        Me.cmdCancelar.TabIndex = 11
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAceptar.Location = New System.Drawing.Point(495, 10)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(105, 28)
        Me.cmdAceptar.TabIndex = 10
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'txtCantidad_aceptado
        '
        Me.txtCantidad_aceptado.Location = New System.Drawing.Point(184, 256)
        Me.txtCantidad_aceptado.Name = "txtCantidad_aceptado"
        Me.txtCantidad_aceptado.Size = New System.Drawing.Size(109, 20)
        Me.txtCantidad_aceptado.TabIndex = 3
        Me.txtCantidad_aceptado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtCantidad_aceptado, "Indique la cantidad que se acepta.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(14, 259)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "CANTIDAD ACEPTADA"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Location = New System.Drawing.Point(0, 438)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(714, 47)
        Me.Panel1.TabIndex = 19
        '
        'cmdBuscarItem
        '
        Me.cmdBuscarItem.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarItem.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscarItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarItem.FlatAppearance.BorderSize = 0
        Me.cmdBuscarItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarItem.ImageKey = "CP 09.ico"
        Me.cmdBuscarItem.Location = New System.Drawing.Point(299, 23)
        Me.cmdBuscarItem.Name = "cmdBuscarItem"
        Me.cmdBuscarItem.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarItem.TabIndex = 12
        Me.cmdBuscarItem.TabStop = False
        Me.cmdBuscarItem.UseVisualStyleBackColor = False
        '
        'txtDescripcion
        '
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Location = New System.Drawing.Point(184, 50)
        Me.txtDescripcion.MaxLength = 255
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescripcion.Size = New System.Drawing.Size(517, 86)
        Me.txtDescripcion.TabIndex = 1
        Me.txtDescripcion.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 486)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(714, 22)
        Me.StatusStrip1.TabIndex = 33
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(74, 17)
        Me.ToolStripStatusLabel2.Text = "ESC -> Salir  "
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 50000
        Me.ToolTip1.InitialDelay = 1
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipTitle = "INFORMACION"
        '
        'txtCoeficiente_unidad_medida
        '
        Me.txtCoeficiente_unidad_medida.Location = New System.Drawing.Point(184, 405)
        Me.txtCoeficiente_unidad_medida.MaxLength = 20
        Me.txtCoeficiente_unidad_medida.Name = "txtCoeficiente_unidad_medida"
        Me.txtCoeficiente_unidad_medida.Size = New System.Drawing.Size(108, 20)
        Me.txtCoeficiente_unidad_medida.TabIndex = 5
        Me.txtCoeficiente_unidad_medida.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtCoeficiente_unidad_medida, "Indique la relación cuantitativa existente entre la unidad de medida de compra y " &
        "la de venta.")
        '
        'txtCantidad_rechazado
        '
        Me.txtCantidad_rechazado.Location = New System.Drawing.Point(184, 294)
        Me.txtCantidad_rechazado.Name = "txtCantidad_rechazado"
        Me.txtCantidad_rechazado.Size = New System.Drawing.Size(109, 20)
        Me.txtCantidad_rechazado.TabIndex = 4
        Me.txtCantidad_rechazado.TabStop = False
        Me.txtCantidad_rechazado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtCantidad_rechazado, "Indicar la cantidad que se devuelve.")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(14, 152)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(146, 13)
        Me.Label8.TabIndex = 10118
        Me.Label8.Text = "UNIDAD MEDIDA INTERNO"
        '
        'txtUnidad_medida
        '
        Me.txtUnidad_medida.BackColor = System.Drawing.SystemColors.Control
        Me.txtUnidad_medida.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtUnidad_medida.Location = New System.Drawing.Point(184, 148)
        Me.txtUnidad_medida.Name = "txtUnidad_medida"
        Me.txtUnidad_medida.Size = New System.Drawing.Size(517, 20)
        Me.txtUnidad_medida.TabIndex = 10117
        Me.txtUnidad_medida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(14, 408)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 13)
        Me.Label5.TabIndex = 10130
        Me.Label5.Text = "CANTIDAD"
        '
        'txtUnidad_medida_compra
        '
        Me.txtUnidad_medida_compra.FormattingEnabled = True
        Me.txtUnidad_medida_compra.Location = New System.Drawing.Point(184, 181)
        Me.txtUnidad_medida_compra.Name = "txtUnidad_medida_compra"
        Me.txtUnidad_medida_compra.Size = New System.Drawing.Size(517, 21)
        Me.txtUnidad_medida_compra.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(14, 184)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(161, 13)
        Me.Label10.TabIndex = 10128
        Me.Label10.Text = "UNIDAD MEDIDA DE COMPRA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(14, 294)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 13)
        Me.Label3.TabIndex = 10132
        Me.Label3.Text = "CANTIDAD RECHAZADA"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Location = New System.Drawing.Point(14, 335)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(687, 23)
        Me.Label7.TabIndex = 10133
        Me.Label7.Text = "Compra por bulto, caja, pack etc"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(17, 367)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(685, 27)
        Me.Label9.TabIndex = 10134
        Me.Label9.Text = "En caso de que el comprobante del proveedor remito o factura exprese la venta en " &
    "unidades diferente a la de control de stock indique la cantidad por caja o paque" &
    "te que ingresa."
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Location = New System.Drawing.Point(14, 216)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(687, 23)
        Me.Label11.TabIndex = 10135
        Me.Label11.Text = "Establezca las cantdiades recibidas aceptadas y las rechazadas expresadas en la u" &
    "nidad de medida de compra"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUnidad_medida_compra1
        '
        Me.txtUnidad_medida_compra1.AutoSize = True
        Me.txtUnidad_medida_compra1.Location = New System.Drawing.Point(320, 262)
        Me.txtUnidad_medida_compra1.Name = "txtUnidad_medida_compra1"
        Me.txtUnidad_medida_compra1.Size = New System.Drawing.Size(160, 13)
        Me.txtUnidad_medida_compra1.TabIndex = 10136
        Me.txtUnidad_medida_compra1.Text = "En unidad de medida de compra"
        '
        'txtUnidad_medida_compra2
        '
        Me.txtUnidad_medida_compra2.AutoSize = True
        Me.txtUnidad_medida_compra2.Location = New System.Drawing.Point(320, 301)
        Me.txtUnidad_medida_compra2.Name = "txtUnidad_medida_compra2"
        Me.txtUnidad_medida_compra2.Size = New System.Drawing.Size(160, 13)
        Me.txtUnidad_medida_compra2.TabIndex = 10137
        Me.txtUnidad_medida_compra2.Text = "En unidad de medida de compra"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(320, 408)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 13)
        Me.Label6.TabIndex = 10138
        Me.Label6.Text = "Por cada :"
        '
        'txtUnidad_medida_compra3
        '
        Me.txtUnidad_medida_compra3.AutoSize = True
        Me.txtUnidad_medida_compra3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidad_medida_compra3.Location = New System.Drawing.Point(397, 408)
        Me.txtUnidad_medida_compra3.Name = "txtUnidad_medida_compra3"
        Me.txtUnidad_medida_compra3.Size = New System.Drawing.Size(160, 13)
        Me.txtUnidad_medida_compra3.TabIndex = 10139
        Me.txtUnidad_medida_compra3.Text = "En unidad de medida de compra"
        '
        'frmMovimientos_compras_recepcion_grabar_item
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(714, 508)
        Me.Controls.Add(Me.txtUnidad_medida_compra3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtUnidad_medida_compra2)
        Me.Controls.Add(Me.txtUnidad_medida_compra1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtCantidad_rechazado)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCoeficiente_unidad_medida)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtUnidad_medida_compra)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtUnidad_medida)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtCantidad_aceptado)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdBuscarItem)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtDescripcion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_compras_recepcion_grabar_item"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Producto"
        Me.Panel1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarItem As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCantidad_aceptado As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtUnidad_medida As System.Windows.Forms.Label
    Friend WithEvents txtCoeficiente_unidad_medida As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtUnidad_medida_compra As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCantidad_rechazado As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtUnidad_medida_compra1 As System.Windows.Forms.Label
    Friend WithEvents txtUnidad_medida_compra2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtUnidad_medida_compra3 As System.Windows.Forms.Label
End Class
