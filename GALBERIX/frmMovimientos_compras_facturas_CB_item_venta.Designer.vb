<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMovimientos_compras_facturas_CB_item_venta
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
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtImporte_total = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPrecio = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdBuscarItemVenta = New System.Windows.Forms.Button()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtUnidad_medida = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.cmdNuevo_item_venta = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtCantidad_ingresada_stock = New System.Windows.Forms.TextBox()
        Me.txtCoeficiente_unidad_medida = New System.Windows.Forms.TextBox()
        Me.txtCodigo_item_proveedor = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtUnidad_medida_compra = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPorcentaje_bonificacion = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtImporte_bonificacion = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout
        Me.Panel6.SuspendLayout
        Me.Panel10.SuspendLayout
        Me.SuspendLayout
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(14, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "DESCRIPCION"
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(179, 9)
        Me.txtCodigo.MaxLength = 12
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(108, 20)
        Me.txtCodigo.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(14, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "CODIGO"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(596, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(105, 28)
        Me.cmdCancelar.TabIndex = 11
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = true
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAceptar.Location = New System.Drawing.Point(485, 10)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(105, 28)
        Me.cmdAceptar.TabIndex = 10
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = true
        '
        'txtImporte_total
        '
        Me.txtImporte_total.BackColor = System.Drawing.SystemColors.Control
        Me.txtImporte_total.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_total.ForeColor = System.Drawing.Color.Black
        Me.txtImporte_total.Location = New System.Drawing.Point(179, 384)
        Me.txtImporte_total.Name = "txtImporte_total"
        Me.txtImporte_total.Size = New System.Drawing.Size(108, 20)
        Me.txtImporte_total.TabIndex = 18
        Me.txtImporte_total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(19, 388)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "TOTAL"
        '
        'txtPrecio
        '
        Me.txtPrecio.Location = New System.Drawing.Point(179, 277)
        Me.txtPrecio.Name = "txtPrecio"
        Me.txtPrecio.Size = New System.Drawing.Size(108, 20)
        Me.txtPrecio.TabIndex = 5
        Me.txtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(14, 280)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "PRECIO UNITARIO"
        '
        'txtCantidad
        '
        Me.txtCantidad.Location = New System.Drawing.Point(179, 251)
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(108, 20)
        Me.txtCantidad.TabIndex = 4
        Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(14, 254)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "CANTIDAD"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 425)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(704, 47)
        Me.Panel1.TabIndex = 19
        '
        'cmdBuscarItemVenta
        '
        Me.cmdBuscarItemVenta.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarItemVenta.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscarItemVenta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarItemVenta.FlatAppearance.BorderSize = 0
        Me.cmdBuscarItemVenta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarItemVenta.ImageKey = "CP 09.ico"
        Me.cmdBuscarItemVenta.Location = New System.Drawing.Point(292, 9)
        Me.cmdBuscarItemVenta.Name = "cmdBuscarItemVenta"
        Me.cmdBuscarItemVenta.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarItemVenta.TabIndex = 12
        Me.cmdBuscarItemVenta.TabStop = false
        Me.cmdBuscarItemVenta.UseVisualStyleBackColor = false
        '
        'txtDescripcion
        '
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Location = New System.Drawing.Point(179, 38)
        Me.txtDescripcion.MaxLength = 255
        Me.txtDescripcion.Multiline = true
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescripcion.Size = New System.Drawing.Size(519, 77)
        Me.txtDescripcion.TabIndex = 1
        Me.txtDescripcion.TabStop = false
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(14, 125)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 13)
        Me.Label8.TabIndex = 10118
        Me.Label8.Text = "UM DE VENTA"
        '
        'txtUnidad_medida
        '
        Me.txtUnidad_medida.BackColor = System.Drawing.SystemColors.Control
        Me.txtUnidad_medida.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtUnidad_medida.Location = New System.Drawing.Point(179, 121)
        Me.txtUnidad_medida.Name = "txtUnidad_medida"
        Me.txtUnidad_medida.Size = New System.Drawing.Size(519, 20)
        Me.txtUnidad_medida.TabIndex = 10117
        Me.txtUnidad_medida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Location = New System.Drawing.Point(17, 199)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(680, 1)
        Me.Panel6.TabIndex = 27
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel7.Location = New System.Drawing.Point(0, 101)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(589, 1)
        Me.Panel7.TabIndex = 26
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel10.Controls.Add(Me.Panel11)
        Me.Panel10.Location = New System.Drawing.Point(12, 374)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(680, 1)
        Me.Panel10.TabIndex = 28
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel11.Location = New System.Drawing.Point(0, 101)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(589, 1)
        Me.Panel11.TabIndex = 26
        '
        'cmdNuevo_item_venta
        '
        Me.cmdNuevo_item_venta.BackColor = System.Drawing.Color.Transparent
        Me.cmdNuevo_item_venta.BackgroundImage = My.Resources.Resources.document_new
        Me.cmdNuevo_item_venta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNuevo_item_venta.FlatAppearance.BorderSize = 0
        Me.cmdNuevo_item_venta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo_item_venta.ImageKey = "CP 09.ico"
        Me.cmdNuevo_item_venta.Location = New System.Drawing.Point(318, 9)
        Me.cmdNuevo_item_venta.Name = "cmdNuevo_item_venta"
        Me.cmdNuevo_item_venta.Size = New System.Drawing.Size(20, 18)
        Me.cmdNuevo_item_venta.TabIndex = 10128
        Me.cmdNuevo_item_venta.TabStop = false
        Me.ToolTip1.SetToolTip(Me.cmdNuevo_item_venta, "Agrega un nuevo item de venta.")
        Me.cmdNuevo_item_venta.UseVisualStyleBackColor = false
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = true
        Me.ToolTip1.ToolTipTitle = "INFORMACION"
        '
        'txtCantidad_ingresada_stock
        '
        Me.txtCantidad_ingresada_stock.Location = New System.Drawing.Point(589, 253)
        Me.txtCantidad_ingresada_stock.MaxLength = 20
        Me.txtCantidad_ingresada_stock.Name = "txtCantidad_ingresada_stock"
        Me.txtCantidad_ingresada_stock.Size = New System.Drawing.Size(108, 20)
        Me.txtCantidad_ingresada_stock.TabIndex = 9
        Me.txtCantidad_ingresada_stock.TabStop = false
        Me.txtCantidad_ingresada_stock.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtCantidad_ingresada_stock, "Indique la relación cuantitativa existente entre la unidad de medida de compra y"& _ 
        " la de venta.")
        '
        'txtCoeficiente_unidad_medida
        '
        Me.txtCoeficiente_unidad_medida.Location = New System.Drawing.Point(589, 280)
        Me.txtCoeficiente_unidad_medida.Name = "txtCoeficiente_unidad_medida"
        Me.txtCoeficiente_unidad_medida.Size = New System.Drawing.Size(108, 20)
        Me.txtCoeficiente_unidad_medida.TabIndex = 10
        Me.txtCoeficiente_unidad_medida.TabStop = false
        Me.txtCoeficiente_unidad_medida.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtCoeficiente_unidad_medida, "Indique las unidades a sumar al stock. Por ejemplo si compra 2 bultos de 10 unida"& _ 
        "des cada uno debe indicar 20.")
        '
        'txtCodigo_item_proveedor
        '
        Me.txtCodigo_item_proveedor.Location = New System.Drawing.Point(179, 149)
        Me.txtCodigo_item_proveedor.MaxLength = 20
        Me.txtCodigo_item_proveedor.Name = "txtCodigo_item_proveedor"
        Me.txtCodigo_item_proveedor.Size = New System.Drawing.Size(518, 20)
        Me.txtCodigo_item_proveedor.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtCodigo_item_proveedor, "Indicando el código que le asigno el proveedor en el futuro le será posible indicar"& _ 
        " este y la carga será más directa.")
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(357, 253)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(148, 13)
        Me.Label5.TabIndex = 10130
        Me.Label5.Text = "UNIDADES QUE INGRESAN"
        '
        'txtUnidad_medida_compra
        '
        Me.txtUnidad_medida_compra.FormattingEnabled = true
        Me.txtUnidad_medida_compra.Location = New System.Drawing.Point(179, 224)
        Me.txtUnidad_medida_compra.MaxLength = 30
        Me.txtUnidad_medida_compra.Name = "txtUnidad_medida_compra"
        Me.txtUnidad_medida_compra.Size = New System.Drawing.Size(519, 21)
        Me.txtUnidad_medida_compra.TabIndex = 3
        Me.txtUnidad_medida_compra.TabStop = false
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(14, 227)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 13)
        Me.Label6.TabIndex = 10134
        Me.Label6.Text = "UNIDAD DE COMPRA"
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(357, 280)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(140, 13)
        Me.Label9.TabIndex = 10136
        Me.Label9.Text = "COEFICIENTE DE UNIDAD"
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(14, 153)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 13)
        Me.Label7.TabIndex = 10137
        Me.Label7.Text = "CODIGO DEL PROVEEDOR"
        '
        'txtPorcentaje_bonificacion
        '
        Me.txtPorcentaje_bonificacion.Location = New System.Drawing.Point(179, 301)
        Me.txtPorcentaje_bonificacion.Name = "txtPorcentaje_bonificacion"
        Me.txtPorcentaje_bonificacion.Size = New System.Drawing.Size(108, 20)
        Me.txtPorcentaje_bonificacion.TabIndex = 6
        Me.txtPorcentaje_bonificacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = true
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(14, 304)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 13)
        Me.Label14.TabIndex = 10142
        Me.Label14.Text = "% BONIFICACION"
        '
        'txtImporte_bonificacion
        '
        Me.txtImporte_bonificacion.Location = New System.Drawing.Point(179, 327)
        Me.txtImporte_bonificacion.Name = "txtImporte_bonificacion"
        Me.txtImporte_bonificacion.Size = New System.Drawing.Size(108, 20)
        Me.txtImporte_bonificacion.TabIndex = 7
        Me.txtImporte_bonificacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(14, 330)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(91, 13)
        Me.Label15.TabIndex = 10144
        Me.Label15.Text = "$ BONIFICACION"
        '
        'frmMovimientos_compras_facturas_CB_item_venta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(704, 472)
        Me.Controls.Add(Me.txtImporte_bonificacion)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtPorcentaje_bonificacion)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtCodigo_item_proveedor)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtCoeficiente_unidad_medida)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtUnidad_medida_compra)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCantidad_ingresada_stock)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdNuevo_item_venta)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtUnidad_medida)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtImporte_total)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtCantidad)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtPrecio)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdBuscarItemVenta)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = true
        Me.Name = "frmMovimientos_compras_facturas_CB_item_venta"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Item de venta"
        Me.Panel1.ResumeLayout(false)
        Me.Panel6.ResumeLayout(false)
        Me.Panel10.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarItemVenta As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_total As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtUnidad_medida As Label
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Panel11 As Panel
    Friend WithEvents cmdNuevo_item_venta As Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtCantidad_ingresada_stock As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtUnidad_medida_compra As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtCoeficiente_unidad_medida As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtCodigo_item_proveedor As TextBox
    Friend WithEvents txtPorcentaje_bonificacion As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtImporte_bonificacion As TextBox
    Friend WithEvents Label15 As Label
End Class
