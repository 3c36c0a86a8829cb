<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ventas_facturas_items_final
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPorcentaje_bonificacion = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPrecio_final = New System.Windows.Forms.TextBox()
        Me.txtLeyenda_precio = New System.Windows.Forms.Label()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtUnidad_medida = New System.Windows.Forms.Label()
        Me.txtTipo_unidad_medida = New System.Windows.Forms.Label()
        Me.cmdBuscarTipoUnidadMedida = New System.Windows.Forms.Button()
        Me.cmdBuscar_item_venta = New System.Windows.Forms.Button()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPorcentaje_iva = New System.Windows.Forms.Label()
        Me.txtImporte_total = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.PanelBonificacion = New System.Windows.Forms.Panel()
        Me.txtImporte_bonificacion = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtLongitud_descripcion = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.EstadoPrecioToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTipo_porcentaje_iva = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtPorcentaje_impuesto_interno = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImpuesto_interno_fijo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImpuesto_iclygn = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImpuesto_th = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtNumero_lote = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtPrecio_tabla_items = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDescripcion_tipo_porcentaje_iva = New System.Windows.Forms.Label()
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
        Me.txtCodigo.Location = New System.Drawing.Point(154, 23)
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
        Me.cmdCancelar.Location = New System.Drawing.Point(603, 10)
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
        Me.cmdAceptar.Location = New System.Drawing.Point(492, 10)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(105, 28)
        Me.cmdAceptar.TabIndex = 10
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(267, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "%"
        '
        'txtPorcentaje_bonificacion
        '
        Me.txtPorcentaje_bonificacion.Location = New System.Drawing.Point(153, 16)
        Me.txtPorcentaje_bonificacion.Name = "txtPorcentaje_bonificacion"
        Me.txtPorcentaje_bonificacion.Size = New System.Drawing.Size(108, 20)
        Me.txtPorcentaje_bonificacion.TabIndex = 50
        Me.txtPorcentaje_bonificacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(15, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "% BONIFICACION"
        '
        'txtPrecio_final
        '
        Me.txtPrecio_final.Location = New System.Drawing.Point(154, 218)
        Me.txtPrecio_final.Name = "txtPrecio_final"
        Me.txtPrecio_final.Size = New System.Drawing.Size(108, 20)
        Me.txtPrecio_final.TabIndex = 40
        Me.txtPrecio_final.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeyenda_precio
        '
        Me.txtLeyenda_precio.AutoSize = True
        Me.txtLeyenda_precio.ForeColor = System.Drawing.Color.Navy
        Me.txtLeyenda_precio.Location = New System.Drawing.Point(14, 221)
        Me.txtLeyenda_precio.Name = "txtLeyenda_precio"
        Me.txtLeyenda_precio.Size = New System.Drawing.Size(80, 13)
        Me.txtLeyenda_precio.TabIndex = 11
        Me.txtLeyenda_precio.Text = "PRECIO FINAL"
        '
        'txtCantidad
        '
        Me.txtCantidad.Location = New System.Drawing.Point(154, 192)
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(108, 20)
        Me.txtCantidad.TabIndex = 30
        Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(14, 195)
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
        Me.Panel1.Location = New System.Drawing.Point(0, 406)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(711, 47)
        Me.Panel1.TabIndex = 0
        '
        'txtUnidad_medida
        '
        Me.txtUnidad_medida.BackColor = System.Drawing.SystemColors.Control
        Me.txtUnidad_medida.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtUnidad_medida.Location = New System.Drawing.Point(154, 133)
        Me.txtUnidad_medida.Name = "txtUnidad_medida"
        Me.txtUnidad_medida.Size = New System.Drawing.Size(521, 20)
        Me.txtUnidad_medida.TabIndex = 22
        Me.txtUnidad_medida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTipo_unidad_medida
        '
        Me.txtTipo_unidad_medida.BackColor = System.Drawing.SystemColors.Control
        Me.txtTipo_unidad_medida.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTipo_unidad_medida.Location = New System.Drawing.Point(154, 133)
        Me.txtTipo_unidad_medida.Name = "txtTipo_unidad_medida"
        Me.txtTipo_unidad_medida.Size = New System.Drawing.Size(66, 20)
        Me.txtTipo_unidad_medida.TabIndex = 24
        Me.txtTipo_unidad_medida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBuscarTipoUnidadMedida
        '
        Me.cmdBuscarTipoUnidadMedida.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarTipoUnidadMedida.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscarTipoUnidadMedida.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarTipoUnidadMedida.FlatAppearance.BorderSize = 0
        Me.cmdBuscarTipoUnidadMedida.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarTipoUnidadMedida.ImageKey = "CP 09.ico"
        Me.cmdBuscarTipoUnidadMedida.Location = New System.Drawing.Point(681, 134)
        Me.cmdBuscarTipoUnidadMedida.Name = "cmdBuscarTipoUnidadMedida"
        Me.cmdBuscarTipoUnidadMedida.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarTipoUnidadMedida.TabIndex = 23
        Me.cmdBuscarTipoUnidadMedida.TabStop = False
        Me.cmdBuscarTipoUnidadMedida.UseVisualStyleBackColor = False
        '
        'cmdBuscar_item_venta
        '
        Me.cmdBuscar_item_venta.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscar_item_venta.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscar_item_venta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscar_item_venta.FlatAppearance.BorderSize = 0
        Me.cmdBuscar_item_venta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar_item_venta.ImageKey = "CP 09.ico"
        Me.cmdBuscar_item_venta.Location = New System.Drawing.Point(268, 23)
        Me.cmdBuscar_item_venta.Name = "cmdBuscar_item_venta"
        Me.cmdBuscar_item_venta.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_item_venta.TabIndex = 1
        Me.cmdBuscar_item_venta.TabStop = False
        Me.cmdBuscar_item_venta.UseVisualStyleBackColor = False
        '
        'txtDescripcion
        '
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Location = New System.Drawing.Point(154, 50)
        Me.txtDescripcion.MaxLength = 255
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescripcion.Size = New System.Drawing.Size(548, 77)
        Me.txtDescripcion.TabIndex = 20
        Me.txtDescripcion.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(683, 217)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 13)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "%"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(427, 217)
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
        Me.txtPorcentaje_iva.Location = New System.Drawing.Point(567, 214)
        Me.txtPorcentaje_iva.Name = "txtPorcentaje_iva"
        Me.txtPorcentaje_iva.Size = New System.Drawing.Size(108, 20)
        Me.txtPorcentaje_iva.TabIndex = 30
        Me.txtPorcentaje_iva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtImporte_total
        '
        Me.txtImporte_total.BackColor = System.Drawing.SystemColors.Control
        Me.txtImporte_total.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_total.ForeColor = System.Drawing.Color.Black
        Me.txtImporte_total.Location = New System.Drawing.Point(154, 355)
        Me.txtImporte_total.Name = "txtImporte_total"
        Me.txtImporte_total.Size = New System.Drawing.Size(108, 20)
        Me.txtImporte_total.TabIndex = 32
        Me.txtImporte_total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(14, 359)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 13)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "TOTAL"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Location = New System.Drawing.Point(23, 172)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(683, 1)
        Me.Panel2.TabIndex = 40
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(14, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 13)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "UNIDAD DE MEDIDA"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Location = New System.Drawing.Point(17, 253)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(683, 1)
        Me.Panel3.TabIndex = 42
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LightGray
        Me.Panel5.Location = New System.Drawing.Point(12, 329)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(683, 1)
        Me.Panel5.TabIndex = 44
        '
        'PanelBonificacion
        '
        Me.PanelBonificacion.Controls.Add(Me.txtImporte_bonificacion)
        Me.PanelBonificacion.Controls.Add(Me.Label8)
        Me.PanelBonificacion.Controls.Add(Me.Label5)
        Me.PanelBonificacion.Controls.Add(Me.txtPorcentaje_bonificacion)
        Me.PanelBonificacion.Controls.Add(Me.Label6)
        Me.PanelBonificacion.Location = New System.Drawing.Point(0, 264)
        Me.PanelBonificacion.Name = "PanelBonificacion"
        Me.PanelBonificacion.Size = New System.Drawing.Size(716, 50)
        Me.PanelBonificacion.TabIndex = 5
        '
        'txtImporte_bonificacion
        '
        Me.txtImporte_bonificacion.Location = New System.Drawing.Point(567, 16)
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
        Me.Label8.Location = New System.Drawing.Point(425, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "BONIFICACION"
        '
        'txtLongitud_descripcion
        '
        Me.txtLongitud_descripcion.Location = New System.Drawing.Point(587, 27)
        Me.txtLongitud_descripcion.Name = "txtLongitud_descripcion"
        Me.txtLongitud_descripcion.Size = New System.Drawing.Size(116, 20)
        Me.txtLongitud_descripcion.TabIndex = 10111
        Me.txtLongitud_descripcion.Text = "0/255"
        Me.txtLongitud_descripcion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.EstadoPrecioToolStripStatusLabel1, Me.txtTipo_porcentaje_iva, Me.txtPorcentaje_impuesto_interno, Me.txtImpuesto_interno_fijo, Me.txtImpuesto_iclygn, Me.txtImpuesto_th, Me.txtNumero_lote, Me.txtPrecio_tabla_items, Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 454)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(711, 24)
        Me.StatusStrip1.TabIndex = 10117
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
        Me.txtTipo_porcentaje_iva.Size = New System.Drawing.Size(175, 19)
        Me.txtTipo_porcentaje_iva.Text = "txtPorcentaje_impuesto_interno"
        Me.txtTipo_porcentaje_iva.Visible = False
        '
        'txtPorcentaje_impuesto_interno
        '
        Me.txtPorcentaje_impuesto_interno.Name = "txtPorcentaje_impuesto_interno"
        Me.txtPorcentaje_impuesto_interno.Size = New System.Drawing.Size(175, 19)
        Me.txtPorcentaje_impuesto_interno.Text = "txtPorcentaje_impuesto_interno"
        Me.txtPorcentaje_impuesto_interno.Visible = False
        '
        'txtImpuesto_interno_fijo
        '
        Me.txtImpuesto_interno_fijo.Name = "txtImpuesto_interno_fijo"
        Me.txtImpuesto_interno_fijo.Size = New System.Drawing.Size(129, 19)
        Me.txtImpuesto_interno_fijo.Text = "txtImpuesto_iterno_fijo"
        Me.txtImpuesto_interno_fijo.Visible = False
        '
        'txtImpuesto_iclygn
        '
        Me.txtImpuesto_iclygn.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.txtImpuesto_iclygn.Name = "txtImpuesto_iclygn"
        Me.txtImpuesto_iclygn.Size = New System.Drawing.Size(112, 19)
        Me.txtImpuesto_iclygn.Text = "txtImpuesto_iclygn"
        Me.txtImpuesto_iclygn.Visible = False
        '
        'txtImpuesto_th
        '
        Me.txtImpuesto_th.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.txtImpuesto_th.Name = "txtImpuesto_th"
        Me.txtImpuesto_th.Size = New System.Drawing.Size(91, 19)
        Me.txtImpuesto_th.Text = "txtImpuesto_th"
        Me.txtImpuesto_th.Visible = False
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
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(112, 19)
        Me.ToolStripStatusLabel1.Text = "txtImpuesto_iclygn"
        Me.ToolStripStatusLabel1.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(425, 190)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 13)
        Me.Label3.TabIndex = 10118
        Me.Label3.Text = "TIPO PORCENTAJE IVA"
        '
        'txtDescripcion_tipo_porcentaje_iva
        '
        Me.txtDescripcion_tipo_porcentaje_iva.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescripcion_tipo_porcentaje_iva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtDescripcion_tipo_porcentaje_iva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDescripcion_tipo_porcentaje_iva.Location = New System.Drawing.Point(567, 185)
        Me.txtDescripcion_tipo_porcentaje_iva.Name = "txtDescripcion_tipo_porcentaje_iva"
        Me.txtDescripcion_tipo_porcentaje_iva.Size = New System.Drawing.Size(108, 20)
        Me.txtDescripcion_tipo_porcentaje_iva.TabIndex = 10119
        Me.txtDescripcion_tipo_porcentaje_iva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmMovimientos_ventas_facturas_items_final
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(711, 478)
        Me.Controls.Add(Me.txtDescripcion_tipo_porcentaje_iva)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtLongitud_descripcion)
        Me.Controls.Add(Me.PanelBonificacion)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.txtUnidad_medida)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtImporte_total)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtPorcentaje_iva)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.txtTipo_unidad_medida)
        Me.Controls.Add(Me.cmdBuscarTipoUnidadMedida)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtCantidad)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtLeyenda_precio)
        Me.Controls.Add(Me.txtPrecio_final)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdBuscar_item_venta)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_ventas_facturas_items_final"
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
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPorcentaje_bonificacion As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPrecio_final As System.Windows.Forms.TextBox
    Friend WithEvents txtLeyenda_precio As System.Windows.Forms.Label
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtUnidad_medida As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarTipoUnidadMedida As System.Windows.Forms.Button
    Friend WithEvents txtTipo_unidad_medida As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPorcentaje_iva As System.Windows.Forms.Label
    Friend WithEvents txtImporte_total As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents PanelBonificacion As System.Windows.Forms.Panel
    Friend WithEvents txtLongitud_descripcion As System.Windows.Forms.Label
    Friend WithEvents txtImporte_bonificacion As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents EstadoPrecioToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtPorcentaje_impuesto_interno As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtImpuesto_interno_fijo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtImpuesto_iclygn As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtImpuesto_th As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtPrecio_tabla_items As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtNumero_lote As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_porcentaje_iva As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtDescripcion_tipo_porcentaje_iva As System.Windows.Forms.Label
End Class
