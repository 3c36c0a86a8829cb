<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ventas_facturas_items_base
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtTotal_neto = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPorcentaje_bonificacion = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPrecio_neto = New System.Windows.Forms.TextBox()
        Me.txtLeyenda_precio = New System.Windows.Forms.Label()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtUnidad_medida = New System.Windows.Forms.Label()
        Me.txtTipo_unidad_medida = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPorcentaje_iva = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PanelBonificacion = New System.Windows.Forms.Panel()
        Me.txtImporte_bonificacion = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtLongitud_descripcion = New System.Windows.Forms.Label()
        Me.cmdBuscar_unidad_medida = New System.Windows.Forms.Button()
        Me.cmdBuscar_item_venta = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.EstadoPrecioToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTipo_porcentaje_iva = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtPorcentaje_impuesto_interno = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImpuesto_iclygn = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImpuesto_interno_fijo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtNumero_lote = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtPrecio_tabla_items = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImpuesto_th = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtDescripcion_tipo_porcentaje_iva = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.PanelBonificacion.SuspendLayout()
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
        Me.txtCodigo.Location = New System.Drawing.Point(156, 23)
        Me.txtCodigo.MaxLength = 12
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(108, 20)
        Me.txtCodigo.TabIndex = 10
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
        Me.cmdCancelar.Location = New System.Drawing.Point(595, 10)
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
        Me.cmdAceptar.Location = New System.Drawing.Point(484, 10)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(105, 28)
        Me.cmdAceptar.TabIndex = 10
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'txtTotal_neto
        '
        Me.txtTotal_neto.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotal_neto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_neto.ForeColor = System.Drawing.Color.Black
        Me.txtTotal_neto.Location = New System.Drawing.Point(156, 335)
        Me.txtTotal_neto.Name = "txtTotal_neto"
        Me.txtTotal_neto.Size = New System.Drawing.Size(108, 20)
        Me.txtTotal_neto.TabIndex = 18
        Me.txtTotal_neto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(14, 339)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "TOTAL NETO"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(272, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "%"
        '
        'txtPorcentaje_bonificacion
        '
        Me.txtPorcentaje_bonificacion.Location = New System.Drawing.Point(156, 12)
        Me.txtPorcentaje_bonificacion.Name = "txtPorcentaje_bonificacion"
        Me.txtPorcentaje_bonificacion.Size = New System.Drawing.Size(108, 20)
        Me.txtPorcentaje_bonificacion.TabIndex = 50
        Me.txtPorcentaje_bonificacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(14, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "% BONIFICACION"
        '
        'txtPrecio_neto
        '
        Me.txtPrecio_neto.Location = New System.Drawing.Point(156, 209)
        Me.txtPrecio_neto.Name = "txtPrecio_neto"
        Me.txtPrecio_neto.Size = New System.Drawing.Size(108, 20)
        Me.txtPrecio_neto.TabIndex = 40
        Me.txtPrecio_neto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeyenda_precio
        '
        Me.txtLeyenda_precio.AutoSize = True
        Me.txtLeyenda_precio.ForeColor = System.Drawing.Color.Navy
        Me.txtLeyenda_precio.Location = New System.Drawing.Point(14, 213)
        Me.txtLeyenda_precio.Name = "txtLeyenda_precio"
        Me.txtLeyenda_precio.Size = New System.Drawing.Size(80, 13)
        Me.txtLeyenda_precio.TabIndex = 11
        Me.txtLeyenda_precio.Text = "PRECIO NETO"
        '
        'txtCantidad
        '
        Me.txtCantidad.Location = New System.Drawing.Point(156, 180)
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(108, 20)
        Me.txtCantidad.TabIndex = 30
        Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(14, 183)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "CANTIDAD"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Location = New System.Drawing.Point(0, 379)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(703, 47)
        Me.Panel1.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(14, 133)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "UNIDAD DE MEDIDA"
        '
        'txtUnidad_medida
        '
        Me.txtUnidad_medida.BackColor = System.Drawing.SystemColors.Control
        Me.txtUnidad_medida.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtUnidad_medida.Location = New System.Drawing.Point(156, 130)
        Me.txtUnidad_medida.Name = "txtUnidad_medida"
        Me.txtUnidad_medida.Size = New System.Drawing.Size(519, 20)
        Me.txtUnidad_medida.TabIndex = 22
        Me.txtUnidad_medida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTipo_unidad_medida
        '
        Me.txtTipo_unidad_medida.BackColor = System.Drawing.SystemColors.Control
        Me.txtTipo_unidad_medida.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTipo_unidad_medida.Location = New System.Drawing.Point(156, 130)
        Me.txtTipo_unidad_medida.Name = "txtTipo_unidad_medida"
        Me.txtTipo_unidad_medida.Size = New System.Drawing.Size(66, 20)
        Me.txtTipo_unidad_medida.TabIndex = 24
        Me.txtTipo_unidad_medida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescripcion
        '
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Location = New System.Drawing.Point(156, 50)
        Me.txtDescripcion.MaxLength = 255
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescripcion.Size = New System.Drawing.Size(545, 77)
        Me.txtDescripcion.TabIndex = 20
        Me.txtDescripcion.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(682, 205)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 13)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "%"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(425, 213)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 13)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "% IVA"
        '
        'txtPorcentaje_iva
        '
        Me.txtPorcentaje_iva.BackColor = System.Drawing.SystemColors.Control
        Me.txtPorcentaje_iva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtPorcentaje_iva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPorcentaje_iva.Location = New System.Drawing.Point(568, 209)
        Me.txtPorcentaje_iva.Name = "txtPorcentaje_iva"
        Me.txtPorcentaje_iva.Size = New System.Drawing.Size(108, 20)
        Me.txtPorcentaje_iva.TabIndex = 30
        Me.txtPorcentaje_iva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Location = New System.Drawing.Point(17, 162)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(683, 1)
        Me.Panel2.TabIndex = 39
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Location = New System.Drawing.Point(12, 244)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(683, 1)
        Me.Panel3.TabIndex = 40
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Location = New System.Drawing.Point(12, 310)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(683, 1)
        Me.Panel4.TabIndex = 41
        '
        'PanelBonificacion
        '
        Me.PanelBonificacion.Controls.Add(Me.txtImporte_bonificacion)
        Me.PanelBonificacion.Controls.Add(Me.Label8)
        Me.PanelBonificacion.Controls.Add(Me.txtPorcentaje_bonificacion)
        Me.PanelBonificacion.Controls.Add(Me.Label5)
        Me.PanelBonificacion.Controls.Add(Me.Label6)
        Me.PanelBonificacion.Location = New System.Drawing.Point(0, 252)
        Me.PanelBonificacion.Name = "PanelBonificacion"
        Me.PanelBonificacion.Size = New System.Drawing.Size(714, 49)
        Me.PanelBonificacion.TabIndex = 4
        '
        'txtImporte_bonificacion
        '
        Me.txtImporte_bonificacion.Location = New System.Drawing.Point(567, 12)
        Me.txtImporte_bonificacion.Name = "txtImporte_bonificacion"
        Me.txtImporte_bonificacion.Size = New System.Drawing.Size(108, 20)
        Me.txtImporte_bonificacion.TabIndex = 60
        Me.txtImporte_bonificacion.TabStop = False
        Me.txtImporte_bonificacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(425, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "BONIFICACION"
        '
        'txtLongitud_descripcion
        '
        Me.txtLongitud_descripcion.Location = New System.Drawing.Point(584, 26)
        Me.txtLongitud_descripcion.Name = "txtLongitud_descripcion"
        Me.txtLongitud_descripcion.Size = New System.Drawing.Size(116, 20)
        Me.txtLongitud_descripcion.TabIndex = 10110
        Me.txtLongitud_descripcion.Text = "0/255"
        Me.txtLongitud_descripcion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdBuscar_unidad_medida
        '
        Me.cmdBuscar_unidad_medida.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscar_unidad_medida.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscar_unidad_medida.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscar_unidad_medida.FlatAppearance.BorderSize = 0
        Me.cmdBuscar_unidad_medida.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar_unidad_medida.ImageKey = "CP 09.ico"
        Me.cmdBuscar_unidad_medida.Location = New System.Drawing.Point(681, 133)
        Me.cmdBuscar_unidad_medida.Name = "cmdBuscar_unidad_medida"
        Me.cmdBuscar_unidad_medida.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_unidad_medida.TabIndex = 23
        Me.cmdBuscar_unidad_medida.TabStop = False
        Me.cmdBuscar_unidad_medida.UseVisualStyleBackColor = False
        '
        'cmdBuscar_item_venta
        '
        Me.cmdBuscar_item_venta.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscar_item_venta.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscar_item_venta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscar_item_venta.FlatAppearance.BorderSize = 0
        Me.cmdBuscar_item_venta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar_item_venta.ImageKey = "CP 09.ico"
        Me.cmdBuscar_item_venta.Location = New System.Drawing.Point(271, 23)
        Me.cmdBuscar_item_venta.Name = "cmdBuscar_item_venta"
        Me.cmdBuscar_item_venta.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_item_venta.TabIndex = 1
        Me.cmdBuscar_item_venta.TabStop = False
        Me.cmdBuscar_item_venta.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.EstadoPrecioToolStripStatusLabel1, Me.txtTipo_porcentaje_iva, Me.txtPorcentaje_impuesto_interno, Me.txtImpuesto_iclygn, Me.txtImpuesto_interno_fijo, Me.txtNumero_lote, Me.txtPrecio_tabla_items, Me.txtImpuesto_th})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 425)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(703, 24)
        Me.StatusStrip1.TabIndex = 10116
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(74, 19)
        Me.ToolStripStatusLabel2.Text = "ESC -> Salir  "
        '
        'EstadoPrecioToolStripStatusLabel1
        '
        Me.EstadoPrecioToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.EstadoPrecioToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.EstadoPrecioToolStripStatusLabel1.ForeColor = System.Drawing.Color.Black
        Me.EstadoPrecioToolStripStatusLabel1.Name = "EstadoPrecioToolStripStatusLabel1"
        Me.EstadoPrecioToolStripStatusLabel1.Size = New System.Drawing.Size(191, 19)
        Me.EstadoPrecioToolStripStatusLabel1.Text = "EstadoPrecioToolStripStatusLabel1"
        '
        'txtTipo_porcentaje_iva
        '
        Me.txtTipo_porcentaje_iva.Name = "txtTipo_porcentaje_iva"
        Me.txtTipo_porcentaje_iva.Size = New System.Drawing.Size(125, 19)
        Me.txtTipo_porcentaje_iva.Text = "txtTipo_porcentaje_iva"
        Me.txtTipo_porcentaje_iva.Visible = False
        '
        'txtPorcentaje_impuesto_interno
        '
        Me.txtPorcentaje_impuesto_interno.Name = "txtPorcentaje_impuesto_interno"
        Me.txtPorcentaje_impuesto_interno.Size = New System.Drawing.Size(175, 19)
        Me.txtPorcentaje_impuesto_interno.Text = "txtPorcentaje_impuesto_interno"
        Me.txtPorcentaje_impuesto_interno.Visible = False
        '
        'txtImpuesto_iclygn
        '
        Me.txtImpuesto_iclygn.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.txtImpuesto_iclygn.Name = "txtImpuesto_iclygn"
        Me.txtImpuesto_iclygn.Size = New System.Drawing.Size(112, 19)
        Me.txtImpuesto_iclygn.Text = "txtImpuesto_iclygn"
        Me.txtImpuesto_iclygn.Visible = False
        '
        'txtImpuesto_interno_fijo
        '
        Me.txtImpuesto_interno_fijo.Name = "txtImpuesto_interno_fijo"
        Me.txtImpuesto_interno_fijo.Size = New System.Drawing.Size(129, 19)
        Me.txtImpuesto_interno_fijo.Text = "txtImpuesto_iterno_fijo"
        Me.txtImpuesto_interno_fijo.Visible = False
        '
        'txtNumero_lote
        '
        Me.txtNumero_lote.AutoSize = False
        Me.txtNumero_lote.Name = "txtNumero_lote"
        Me.txtNumero_lote.Size = New System.Drawing.Size(100, 19)
        Me.txtNumero_lote.Visible = False
        '
        'txtPrecio_tabla_items
        '
        Me.txtPrecio_tabla_items.Name = "txtPrecio_tabla_items"
        Me.txtPrecio_tabla_items.Size = New System.Drawing.Size(119, 19)
        Me.txtPrecio_tabla_items.Text = "txtPrecio_tabla_items"
        Me.txtPrecio_tabla_items.Visible = False
        '
        'txtImpuesto_th
        '
        Me.txtImpuesto_th.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.txtImpuesto_th.Name = "txtImpuesto_th"
        Me.txtImpuesto_th.Size = New System.Drawing.Size(91, 19)
        Me.txtImpuesto_th.Text = "txtImpuesto_th"
        Me.txtImpuesto_th.Visible = False
        '
        'txtDescripcion_tipo_porcentaje_iva
        '
        Me.txtDescripcion_tipo_porcentaje_iva.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescripcion_tipo_porcentaje_iva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtDescripcion_tipo_porcentaje_iva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDescripcion_tipo_porcentaje_iva.Location = New System.Drawing.Point(568, 176)
        Me.txtDescripcion_tipo_porcentaje_iva.Name = "txtDescripcion_tipo_porcentaje_iva"
        Me.txtDescripcion_tipo_porcentaje_iva.Size = New System.Drawing.Size(108, 20)
        Me.txtDescripcion_tipo_porcentaje_iva.TabIndex = 10121
        Me.txtDescripcion_tipo_porcentaje_iva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(425, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 13)
        Me.Label3.TabIndex = 10120
        Me.Label3.Text = "TIPO PORCENTAJE IVA"
        '
        'frmMovimientos_ventas_facturas_items_base
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(703, 449)
        Me.Controls.Add(Me.txtDescripcion_tipo_porcentaje_iva)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtLongitud_descripcion)
        Me.Controls.Add(Me.PanelBonificacion)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtUnidad_medida)
        Me.Controls.Add(Me.txtPorcentaje_iva)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.txtTipo_unidad_medida)
        Me.Controls.Add(Me.cmdBuscar_unidad_medida)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtTotal_neto)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtCantidad)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtLeyenda_precio)
        Me.Controls.Add(Me.txtPrecio_neto)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdBuscar_item_venta)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_ventas_facturas_items_base"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Item de venta"
        Me.Panel1.ResumeLayout(False)
        Me.PanelBonificacion.ResumeLayout(False)
        Me.PanelBonificacion.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscar_item_venta As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_neto As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPorcentaje_bonificacion As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPrecio_neto As System.Windows.Forms.TextBox
    Friend WithEvents txtLeyenda_precio As System.Windows.Forms.Label
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtUnidad_medida As System.Windows.Forms.Label
    Friend WithEvents cmdBuscar_unidad_medida As System.Windows.Forms.Button
    Friend WithEvents txtTipo_unidad_medida As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPorcentaje_iva As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PanelBonificacion As System.Windows.Forms.Panel
    Friend WithEvents txtLongitud_descripcion As System.Windows.Forms.Label
    Friend WithEvents txtImporte_bonificacion As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents EstadoPrecioToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTipo_porcentaje_iva As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtPorcentaje_impuesto_interno As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtPrecio_tabla_items As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtImpuesto_interno_fijo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtImpuesto_th As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtImpuesto_iclygn As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtNumero_lote As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtDescripcion_tipo_porcentaje_iva As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
