<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuscar_items_venta_con_precio1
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
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtTipo_porcentaje_iva = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCodigo_familia = New System.Windows.Forms.TextBox()
        Me.cmdBuscarFamilia = New System.Windows.Forms.Button()
        Me.txtDescripcion_familia = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtCodigo_barra = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCodigo_compra = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkEnviar_a_balanzas = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkNo_enviar_a_balanzas = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFecha_costo_desde = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_costo_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtFecha_precio_venta_desde = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_precio_venta_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTipo_actualizacion_precio = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkInactivos = New System.Windows.Forms.CheckBox()
        Me.chkActivos = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTipo_porcentaje_iva_567 = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDescripcion
        '
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Location = New System.Drawing.Point(141, 104)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(463, 20)
        Me.txtDescripcion.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(17, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "DESCRIPCION"
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(141, 71)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(18, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "CODIGO"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 518)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(613, 55)
        Me.Panel1.TabIndex = 15
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(493, 15)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(105, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAceptar.Location = New System.Drawing.Point(382, 15)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(105, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'txtTipo_porcentaje_iva
        '
        Me.txtTipo_porcentaje_iva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_porcentaje_iva.FormattingEnabled = True
        Me.txtTipo_porcentaje_iva.Location = New System.Drawing.Point(141, 172)
        Me.txtTipo_porcentaje_iva.Name = "txtTipo_porcentaje_iva"
        Me.txtTipo_porcentaje_iva.Size = New System.Drawing.Size(463, 21)
        Me.txtTipo_porcentaje_iva.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(18, 175)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 10112
        Me.Label4.Text = "TIPO ALICUOTA"
        '
        'txtCodigo_familia
        '
        Me.txtCodigo_familia.Location = New System.Drawing.Point(141, 140)
        Me.txtCodigo_familia.Name = "txtCodigo_familia"
        Me.txtCodigo_familia.Size = New System.Drawing.Size(66, 20)
        Me.txtCodigo_familia.TabIndex = 2
        '
        'cmdBuscarFamilia
        '
        Me.cmdBuscarFamilia.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarFamilia.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscarFamilia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarFamilia.FlatAppearance.BorderSize = 0
        Me.cmdBuscarFamilia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarFamilia.ImageKey = "CP 09.ico"
        Me.cmdBuscarFamilia.Location = New System.Drawing.Point(211, 140)
        Me.cmdBuscarFamilia.Name = "cmdBuscarFamilia"
        Me.cmdBuscarFamilia.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarFamilia.TabIndex = 10170
        Me.cmdBuscarFamilia.TabStop = False
        Me.cmdBuscarFamilia.UseVisualStyleBackColor = False
        '
        'txtDescripcion_familia
        '
        Me.txtDescripcion_familia.BackColor = System.Drawing.Color.White
        Me.txtDescripcion_familia.Location = New System.Drawing.Point(238, 140)
        Me.txtDescripcion_familia.Name = "txtDescripcion_familia"
        Me.txtDescripcion_familia.Size = New System.Drawing.Size(366, 20)
        Me.txtDescripcion_familia.TabIndex = 10169
        Me.txtDescripcion_familia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(20, 143)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(111, 13)
        Me.Label11.TabIndex = 10168
        Me.Label11.Text = "CODIGO DE FAMILIA"
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = My.Resources.Resources.CP_09
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Location = New System.Drawing.Point(18, 10)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(36, 33)
        Me.Panel4.TabIndex = 10171
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(79, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(159, 32)
        Me.Label3.TabIndex = 10172
        Me.Label3.Text = "Buscar item"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(613, 60)
        Me.Panel2.TabIndex = 10173
        '
        'txtCodigo_barra
        '
        Me.txtCodigo_barra.Location = New System.Drawing.Point(141, 229)
        Me.txtCodigo_barra.Name = "txtCodigo_barra"
        Me.txtCodigo_barra.Size = New System.Drawing.Size(463, 20)
        Me.txtCodigo_barra.TabIndex = 10010
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(18, 234)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 13)
        Me.Label5.TabIndex = 10174
        Me.Label5.Text = "CODIGO DE BARRA"
        '
        'txtCodigo_compra
        '
        Me.txtCodigo_compra.Location = New System.Drawing.Point(141, 257)
        Me.txtCodigo_compra.Name = "txtCodigo_compra"
        Me.txtCodigo_compra.Size = New System.Drawing.Size(463, 20)
        Me.txtCodigo_compra.TabIndex = 10050
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(18, 262)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 13)
        Me.Label6.TabIndex = 10176
        Me.Label6.Text = "CODIGO COMPRA"
        '
        'chkEnviar_a_balanzas
        '
        Me.chkEnviar_a_balanzas.AutoSize = True
        Me.chkEnviar_a_balanzas.Checked = True
        Me.chkEnviar_a_balanzas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnviar_a_balanzas.Location = New System.Drawing.Point(141, 287)
        Me.chkEnviar_a_balanzas.Name = "chkEnviar_a_balanzas"
        Me.chkEnviar_a_balanzas.Size = New System.Drawing.Size(56, 17)
        Me.chkEnviar_a_balanzas.TabIndex = 10060
        Me.chkEnviar_a_balanzas.Text = "&Enviar"
        Me.chkEnviar_a_balanzas.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(20, 288)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(116, 13)
        Me.Label7.TabIndex = 10178
        Me.Label7.Text = "ENVIAR A BALANZAS"
        '
        'chkNo_enviar_a_balanzas
        '
        Me.chkNo_enviar_a_balanzas.AutoSize = True
        Me.chkNo_enviar_a_balanzas.Checked = True
        Me.chkNo_enviar_a_balanzas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNo_enviar_a_balanzas.Location = New System.Drawing.Point(211, 287)
        Me.chkNo_enviar_a_balanzas.Name = "chkNo_enviar_a_balanzas"
        Me.chkNo_enviar_a_balanzas.Size = New System.Drawing.Size(72, 17)
        Me.chkNo_enviar_a_balanzas.TabIndex = 10070
        Me.chkNo_enviar_a_balanzas.Text = "&No enviar"
        Me.chkNo_enviar_a_balanzas.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(12, 443)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(586, 23)
        Me.Label8.TabIndex = 10236
        Me.Label8.Text = "Fecha de ultima compra"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFecha_costo_desde
        '
        Me.txtFecha_costo_desde.Location = New System.Drawing.Point(135, 476)
        Me.txtFecha_costo_desde.Mask = "00/00/0000"
        Me.txtFecha_costo_desde.Name = "txtFecha_costo_desde"
        Me.txtFecha_costo_desde.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_costo_desde.TabIndex = 10130
        '
        'txtFecha_costo_hasta
        '
        Me.txtFecha_costo_hasta.Location = New System.Drawing.Point(426, 476)
        Me.txtFecha_costo_hasta.Mask = "00/00/0000"
        Me.txtFecha_costo_hasta.Name = "txtFecha_costo_hasta"
        Me.txtFecha_costo_hasta.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_costo_hasta.TabIndex = 10140
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(12, 479)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 13)
        Me.Label20.TabIndex = 10239
        Me.Label20.Text = "DESDE"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(355, 479)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 13)
        Me.Label21.TabIndex = 10240
        Me.Label21.Text = "HASTA"
        '
        'txtFecha_precio_venta_desde
        '
        Me.txtFecha_precio_venta_desde.Location = New System.Drawing.Point(138, 414)
        Me.txtFecha_precio_venta_desde.Mask = "00/00/0000"
        Me.txtFecha_precio_venta_desde.Name = "txtFecha_precio_venta_desde"
        Me.txtFecha_precio_venta_desde.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_precio_venta_desde.TabIndex = 10110
        '
        'txtFecha_precio_venta_hasta
        '
        Me.txtFecha_precio_venta_hasta.Location = New System.Drawing.Point(429, 417)
        Me.txtFecha_precio_venta_hasta.Mask = "00/00/0000"
        Me.txtFecha_precio_venta_hasta.Name = "txtFecha_precio_venta_hasta"
        Me.txtFecha_precio_venta_hasta.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_precio_venta_hasta.TabIndex = 10120
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(15, 417)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 13)
        Me.Label9.TabIndex = 10244
        Me.Label9.Text = "DESDE"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(358, 420)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 10245
        Me.Label10.Text = "HASTA"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(15, 380)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(586, 23)
        Me.Label12.TabIndex = 10241
        Me.Label12.Text = "Fecha de actualización de precio de venta"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(17, 320)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(586, 23)
        Me.Label13.TabIndex = 10246
        Me.Label13.Text = "Tipo de actualización de precios"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTipo_actualizacion_precio
        '
        Me.txtTipo_actualizacion_precio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_actualizacion_precio.FormattingEnabled = True
        Me.txtTipo_actualizacion_precio.Location = New System.Drawing.Point(137, 351)
        Me.txtTipo_actualizacion_precio.Name = "txtTipo_actualizacion_precio"
        Me.txtTipo_actualizacion_precio.Size = New System.Drawing.Size(463, 21)
        Me.txtTipo_actualizacion_precio.TabIndex = 10100
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(14, 354)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 13)
        Me.Label14.TabIndex = 10248
        Me.Label14.Text = "TIPO ACTUALIZACION"
        '
        'chkInactivos
        '
        Me.chkInactivos.AutoSize = True
        Me.chkInactivos.Checked = True
        Me.chkInactivos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInactivos.ForeColor = System.Drawing.Color.Navy
        Me.chkInactivos.Location = New System.Drawing.Point(534, 287)
        Me.chkInactivos.Name = "chkInactivos"
        Me.chkInactivos.Size = New System.Drawing.Size(69, 17)
        Me.chkInactivos.TabIndex = 10090
        Me.chkInactivos.TabStop = False
        Me.chkInactivos.Text = "&Inactivos"
        Me.chkInactivos.UseVisualStyleBackColor = True
        '
        'chkActivos
        '
        Me.chkActivos.AutoSize = True
        Me.chkActivos.Checked = True
        Me.chkActivos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActivos.ForeColor = System.Drawing.Color.Navy
        Me.chkActivos.Location = New System.Drawing.Point(455, 287)
        Me.chkActivos.Name = "chkActivos"
        Me.chkActivos.Size = New System.Drawing.Size(61, 17)
        Me.chkActivos.TabIndex = 10080
        Me.chkActivos.TabStop = False
        Me.chkActivos.Text = "&Activos"
        Me.chkActivos.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(366, 288)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 13)
        Me.Label15.TabIndex = 10257
        Me.Label15.Text = "VISIBILIDAD"
        '
        'txtTipo_porcentaje_iva_567
        '
        Me.txtTipo_porcentaje_iva_567.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_porcentaje_iva_567.FormattingEnabled = True
        Me.txtTipo_porcentaje_iva_567.Location = New System.Drawing.Point(141, 199)
        Me.txtTipo_porcentaje_iva_567.Name = "txtTipo_porcentaje_iva_567"
        Me.txtTipo_porcentaje_iva_567.Size = New System.Drawing.Size(463, 21)
        Me.txtTipo_porcentaje_iva_567.TabIndex = 10000
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(18, 202)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(89, 13)
        Me.Label16.TabIndex = 10259
        Me.Label16.Text = "% IVA DCTO 567"
        '
        'frmBuscar_items_venta_con_precio1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(613, 573)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtTipo_porcentaje_iva_567)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.chkInactivos)
        Me.Controls.Add(Me.chkActivos)
        Me.Controls.Add(Me.txtTipo_actualizacion_precio)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtFecha_precio_venta_desde)
        Me.Controls.Add(Me.txtFecha_precio_venta_hasta)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtFecha_costo_desde)
        Me.Controls.Add(Me.txtFecha_costo_hasta)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.chkNo_enviar_a_balanzas)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.chkEnviar_a_balanzas)
        Me.Controls.Add(Me.txtCodigo_compra)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCodigo_barra)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtCodigo_familia)
        Me.Controls.Add(Me.cmdBuscarFamilia)
        Me.Controls.Add(Me.txtDescripcion_familia)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtTipo_porcentaje_iva)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBuscar_items_venta_con_precio1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Buscar Item"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents txtTipo_porcentaje_iva As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_familia As System.Windows.Forms.TextBox
    Friend WithEvents cmdBuscarFamilia As System.Windows.Forms.Button
    Friend WithEvents txtDescripcion_familia As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtCodigo_barra As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_compra As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkEnviar_a_balanzas As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkNo_enviar_a_balanzas As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_costo_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_costo_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_precio_venta_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_precio_venta_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_actualizacion_precio As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkInactivos As System.Windows.Forms.CheckBox
    Friend WithEvents chkActivos As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_porcentaje_iva_567 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
