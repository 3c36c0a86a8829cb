<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMovimientos_compras_facturas_A_item_venta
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
        Me.txtImporte_neto = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPrecio = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtUnidad_medida = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtUnidad_medida_compra = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtTipo_porcentaje_iva = New System.Windows.Forms.ComboBox()
        Me.cmdNuevo_item_venta = New System.Windows.Forms.Button()
        Me.txtCantidad_ingresada_stock = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtCoeficiente_unidad_medida = New System.Windows.Forms.TextBox()
        Me.txtCodigo_item_proveedor = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdBusacarItemVentaCompleta = New System.Windows.Forms.Button()
        Me.txtImporte_iva = New System.Windows.Forms.TextBox()
        Me.txtImporte_iva_computable = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPorcentaje_bonificacion = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtImporte_bonificacion = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(12, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "DESCRIPCION"
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(182, 12)
        Me.txtCodigo.MaxLength = 12
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(108, 20)
        Me.txtCodigo.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(12, 12)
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
        Me.cmdCancelar.Location = New System.Drawing.Point(608, 10)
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
        Me.cmdAceptar.Location = New System.Drawing.Point(497, 10)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(105, 28)
        Me.cmdAceptar.TabIndex = 10
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'txtImporte_neto
        '
        Me.txtImporte_neto.BackColor = System.Drawing.SystemColors.Control
        Me.txtImporte_neto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_neto.ForeColor = System.Drawing.Color.Black
        Me.txtImporte_neto.Location = New System.Drawing.Point(182, 460)
        Me.txtImporte_neto.Name = "txtImporte_neto"
        Me.txtImporte_neto.Size = New System.Drawing.Size(144, 20)
        Me.txtImporte_neto.TabIndex = 18
        Me.txtImporte_neto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(12, 464)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "NETO"
        '
        'txtPrecio
        '
        Me.txtPrecio.Location = New System.Drawing.Point(182, 289)
        Me.txtPrecio.Name = "txtPrecio"
        Me.txtPrecio.Size = New System.Drawing.Size(144, 20)
        Me.txtPrecio.TabIndex = 30
        Me.txtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(12, 293)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "PRECIO UNITARIO"
        '
        'txtCantidad
        '
        Me.txtCantidad.Location = New System.Drawing.Point(182, 260)
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(144, 20)
        Me.txtCantidad.TabIndex = 20
        Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(12, 262)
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
        Me.Panel1.Location = New System.Drawing.Point(0, 493)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(716, 47)
        Me.Panel1.TabIndex = 1000
        '
        'txtUnidad_medida
        '
        Me.txtUnidad_medida.BackColor = System.Drawing.SystemColors.Control
        Me.txtUnidad_medida.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtUnidad_medida.Location = New System.Drawing.Point(182, 115)
        Me.txtUnidad_medida.Name = "txtUnidad_medida"
        Me.txtUnidad_medida.Size = New System.Drawing.Size(518, 20)
        Me.txtUnidad_medida.TabIndex = 22
        Me.txtUnidad_medida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescripcion
        '
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Location = New System.Drawing.Point(182, 40)
        Me.txtDescripcion.MaxLength = 255
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescripcion.Size = New System.Drawing.Size(518, 67)
        Me.txtDescripcion.TabIndex = 1
        Me.txtDescripcion.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(12, 371)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(76, 13)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "IMPORTE IVA"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(12, 143)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 13)
        Me.Label6.TabIndex = 10112
        Me.Label6.Text = "PORCENTAJE IVA"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(12, 119)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 13)
        Me.Label8.TabIndex = 10116
        Me.Label8.Text = "UM VENTA"
        '
        'txtUnidad_medida_compra
        '
        Me.txtUnidad_medida_compra.FormattingEnabled = True
        Me.txtUnidad_medida_compra.Location = New System.Drawing.Point(182, 233)
        Me.txtUnidad_medida_compra.MaxLength = 30
        Me.txtUnidad_medida_compra.Name = "txtUnidad_medida_compra"
        Me.txtUnidad_medida_compra.Size = New System.Drawing.Size(518, 21)
        Me.txtUnidad_medida_compra.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(12, 236)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(116, 13)
        Me.Label10.TabIndex = 10122
        Me.Label10.Text = "UNIDAD DE COMPRA"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Location = New System.Drawing.Point(12, 208)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(683, 1)
        Me.Panel4.TabIndex = 10118
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Location = New System.Drawing.Point(12, 443)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(683, 1)
        Me.Panel2.TabIndex = 10118
        '
        'txtTipo_porcentaje_iva
        '
        Me.txtTipo_porcentaje_iva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_porcentaje_iva.FormattingEnabled = True
        Me.txtTipo_porcentaje_iva.Location = New System.Drawing.Point(182, 139)
        Me.txtTipo_porcentaje_iva.Name = "txtTipo_porcentaje_iva"
        Me.txtTipo_porcentaje_iva.Size = New System.Drawing.Size(518, 21)
        Me.txtTipo_porcentaje_iva.TabIndex = 2
        '
        'cmdNuevo_item_venta
        '
        Me.cmdNuevo_item_venta.BackColor = System.Drawing.Color.Transparent
        Me.cmdNuevo_item_venta.BackgroundImage = Global.GALBERIX.My.Resources.Resources.document_new
        Me.cmdNuevo_item_venta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNuevo_item_venta.FlatAppearance.BorderSize = 0
        Me.cmdNuevo_item_venta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo_item_venta.ImageKey = "CP 09.ico"
        Me.cmdNuevo_item_venta.Location = New System.Drawing.Point(321, 12)
        Me.cmdNuevo_item_venta.Name = "cmdNuevo_item_venta"
        Me.cmdNuevo_item_venta.Size = New System.Drawing.Size(20, 18)
        Me.cmdNuevo_item_venta.TabIndex = 10124
        Me.cmdNuevo_item_venta.TabStop = False
        Me.cmdNuevo_item_venta.UseVisualStyleBackColor = False
        '
        'txtCantidad_ingresada_stock
        '
        Me.txtCantidad_ingresada_stock.Location = New System.Drawing.Point(556, 258)
        Me.txtCantidad_ingresada_stock.Name = "txtCantidad_ingresada_stock"
        Me.txtCantidad_ingresada_stock.Size = New System.Drawing.Size(144, 20)
        Me.txtCantidad_ingresada_stock.TabIndex = 80
        Me.txtCantidad_ingresada_stock.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtCantidad_ingresada_stock, "Indique las unidades a sumar al stock. Por ejemplo si compra 2 bultos de 10 unida" &
        "des cada uno debe indicar 20.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(344, 265)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(148, 13)
        Me.Label5.TabIndex = 10126
        Me.Label5.Text = "UNIDADES QUE INGRESAN"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "INFORMACION"
        '
        'txtCoeficiente_unidad_medida
        '
        Me.txtCoeficiente_unidad_medida.Location = New System.Drawing.Point(556, 285)
        Me.txtCoeficiente_unidad_medida.Name = "txtCoeficiente_unidad_medida"
        Me.txtCoeficiente_unidad_medida.Size = New System.Drawing.Size(144, 20)
        Me.txtCoeficiente_unidad_medida.TabIndex = 90
        Me.txtCoeficiente_unidad_medida.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtCoeficiente_unidad_medida, "Indique las unidades a sumar al stock. Por ejemplo si compra 2 bultos de 10 unida" &
        "des cada uno debe indicar 20.")
        '
        'txtCodigo_item_proveedor
        '
        Me.txtCodigo_item_proveedor.Location = New System.Drawing.Point(182, 167)
        Me.txtCodigo_item_proveedor.MaxLength = 20
        Me.txtCodigo_item_proveedor.Name = "txtCodigo_item_proveedor"
        Me.txtCodigo_item_proveedor.Size = New System.Drawing.Size(518, 20)
        Me.txtCodigo_item_proveedor.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtCodigo_item_proveedor, "Indicando el código que le asigno el proveedor en el futuro le será posible indic" &
        "ar este y la carga será más directa.")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(344, 292)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(140, 13)
        Me.Label9.TabIndex = 10129
        Me.Label9.Text = "COEFICIENTE DE UNIDAD"
        '
        'cmdBusacarItemVentaCompleta
        '
        Me.cmdBusacarItemVentaCompleta.BackColor = System.Drawing.Color.Transparent
        Me.cmdBusacarItemVentaCompleta.BackgroundImage = Global.GALBERIX.My.Resources.Resources.CP_09
        Me.cmdBusacarItemVentaCompleta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBusacarItemVentaCompleta.FlatAppearance.BorderSize = 0
        Me.cmdBusacarItemVentaCompleta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBusacarItemVentaCompleta.ImageKey = "CP 09.ico"
        Me.cmdBusacarItemVentaCompleta.Location = New System.Drawing.Point(297, 12)
        Me.cmdBusacarItemVentaCompleta.Name = "cmdBusacarItemVentaCompleta"
        Me.cmdBusacarItemVentaCompleta.Size = New System.Drawing.Size(20, 18)
        Me.cmdBusacarItemVentaCompleta.TabIndex = 10130
        Me.cmdBusacarItemVentaCompleta.TabStop = False
        Me.cmdBusacarItemVentaCompleta.UseVisualStyleBackColor = False
        '
        'txtImporte_iva
        '
        Me.txtImporte_iva.Location = New System.Drawing.Point(182, 364)
        Me.txtImporte_iva.Name = "txtImporte_iva"
        Me.txtImporte_iva.Size = New System.Drawing.Size(144, 20)
        Me.txtImporte_iva.TabIndex = 60
        Me.txtImporte_iva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtImporte_iva_computable
        '
        Me.txtImporte_iva_computable.Location = New System.Drawing.Point(182, 395)
        Me.txtImporte_iva_computable.Name = "txtImporte_iva_computable"
        Me.txtImporte_iva_computable.Size = New System.Drawing.Size(144, 20)
        Me.txtImporte_iva_computable.TabIndex = 70
        Me.txtImporte_iva_computable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(12, 398)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 13)
        Me.Label7.TabIndex = 10132
        Me.Label7.Text = "IVA COMPUTABLE"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(12, 169)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(144, 13)
        Me.Label12.TabIndex = 10139
        Me.Label12.Text = "CODIGO DEL PROVEEDOR"
        '
        'txtPorcentaje_bonificacion
        '
        Me.txtPorcentaje_bonificacion.Location = New System.Drawing.Point(182, 315)
        Me.txtPorcentaje_bonificacion.Name = "txtPorcentaje_bonificacion"
        Me.txtPorcentaje_bonificacion.Size = New System.Drawing.Size(144, 20)
        Me.txtPorcentaje_bonificacion.TabIndex = 40
        Me.txtPorcentaje_bonificacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(12, 322)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 13)
        Me.Label14.TabIndex = 10140
        Me.Label14.Text = "% BONIFICACION"
        '
        'txtImporte_bonificacion
        '
        Me.txtImporte_bonificacion.Location = New System.Drawing.Point(182, 341)
        Me.txtImporte_bonificacion.Name = "txtImporte_bonificacion"
        Me.txtImporte_bonificacion.Size = New System.Drawing.Size(144, 20)
        Me.txtImporte_bonificacion.TabIndex = 50
        Me.txtImporte_bonificacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(12, 348)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(91, 13)
        Me.Label15.TabIndex = 10142
        Me.Label15.Text = "$ BONIFICACION"
        '
        'frmMovimientos_compras_facturas_A_item_venta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(716, 540)
        Me.Controls.Add(Me.txtImporte_bonificacion)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtPorcentaje_bonificacion)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtCodigo_item_proveedor)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtImporte_iva_computable)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtImporte_iva)
        Me.Controls.Add(Me.cmdBusacarItemVentaCompleta)
        Me.Controls.Add(Me.txtCoeficiente_unidad_medida)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtCantidad_ingresada_stock)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdNuevo_item_venta)
        Me.Controls.Add(Me.txtTipo_porcentaje_iva)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.txtUnidad_medida_compra)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtImporte_neto)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtCantidad)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtPrecio)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtUnidad_medida)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_compras_facturas_A_item_venta"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Item de venta"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtCodigo As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents txtImporte_neto As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents txtPrecio As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtCantidad As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents txtUnidad_medida As Label
    Friend WithEvents txtDescripcion As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txtUnidad_medida_compra As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents txtTipo_porcentaje_iva As ComboBox
    Friend WithEvents cmdNuevo_item_venta As Button
    Friend WithEvents txtCantidad_ingresada_stock As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label9 As Label
    Friend WithEvents txtCoeficiente_unidad_medida As TextBox
    Friend WithEvents cmdBusacarItemVentaCompleta As Button
    Friend WithEvents txtImporte_iva As TextBox
    Friend WithEvents txtImporte_iva_computable As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtCodigo_item_proveedor As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtPorcentaje_bonificacion As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtImporte_bonificacion As TextBox
    Friend WithEvents Label15 As Label
End Class
