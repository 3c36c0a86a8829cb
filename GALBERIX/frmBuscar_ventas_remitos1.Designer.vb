<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuscar_ventas_remitos1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuscar_ventas_remitos1))
        Me.txtNumero1 = New System.Windows.Forms.TextBox()
        Me.txtNumero2 = New System.Windows.Forms.TextBox()
        Me.txtNumero_cliente = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNumero_documento = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCondicion_iva = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCondicion_venta = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtNombre_cliente = New System.Windows.Forms.Label()
        Me.chkAnulado = New System.Windows.Forms.CheckBox()
        Me.chkNoanulados = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtFecha_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_desde = New System.Windows.Forms.MaskedTextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtTipo_forma_emision = New System.Windows.Forms.ComboBox()
        Me.txtTipo_documento = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLetra = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtNumero2_hasta = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTipo_destino = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNumero_unidad_negocio = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtNumero_transportista = New System.Windows.Forms.TextBox()
        Me.txtNombre_transportista = New System.Windows.Forms.Label()
        Me.cmdBuscarTransportista = New System.Windows.Forms.Button()
        Me.cmdBuscarCliente = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNumero1
        '
        Me.txtNumero1.Location = New System.Drawing.Point(190, 259)
        Me.txtNumero1.Name = "txtNumero1"
        Me.txtNumero1.Size = New System.Drawing.Size(50, 20)
        Me.txtNumero1.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtNumero1, "Punto de venta")
        '
        'txtNumero2
        '
        Me.txtNumero2.Location = New System.Drawing.Point(244, 259)
        Me.txtNumero2.Name = "txtNumero2"
        Me.txtNumero2.Size = New System.Drawing.Size(94, 20)
        Me.txtNumero2.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtNumero2, "Número de comprobante")
        '
        'txtNumero_cliente
        '
        Me.txtNumero_cliente.Location = New System.Drawing.Point(167, 75)
        Me.txtNumero_cliente.MaxLength = 10
        Me.txtNumero_cliente.Name = "txtNumero_cliente"
        Me.txtNumero_cliente.Size = New System.Drawing.Size(80, 20)
        Me.txtNumero_cliente.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(9, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 10106
        Me.Label5.Text = "Nº DE CLIENTE"
        '
        'txtNumero_documento
        '
        Me.txtNumero_documento.Location = New System.Drawing.Point(167, 132)
        Me.txtNumero_documento.MaxLength = 15
        Me.txtNumero_documento.Name = "txtNumero_documento"
        Me.txtNumero_documento.Size = New System.Drawing.Size(125, 20)
        Me.txtNumero_documento.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(9, 134)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 13)
        Me.Label7.TabIndex = 10111
        Me.Label7.Text = "Nº DE DOCUMENTO"
        '
        'txtCondicion_iva
        '
        Me.txtCondicion_iva.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCondicion_iva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCondicion_iva.FormattingEnabled = True
        Me.txtCondicion_iva.Location = New System.Drawing.Point(167, 103)
        Me.txtCondicion_iva.Name = "txtCondicion_iva"
        Me.txtCondicion_iva.Size = New System.Drawing.Size(396, 21)
        Me.txtCondicion_iva.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(9, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 13)
        Me.Label8.TabIndex = 10113
        Me.Label8.Text = "CONDICION IVA"
        '
        'txtCondicion_venta
        '
        Me.txtCondicion_venta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCondicion_venta.FormattingEnabled = True
        Me.txtCondicion_venta.Location = New System.Drawing.Point(167, 290)
        Me.txtCondicion_venta.Name = "txtCondicion_venta"
        Me.txtCondicion_venta.Size = New System.Drawing.Size(396, 21)
        Me.txtCondicion_venta.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(9, 295)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(124, 13)
        Me.Label9.TabIndex = 10115
        Me.Label9.Text = "CONDICION DE VENTA"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(167, 317)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(396, 20)
        Me.txtDescripcion.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(9, 319)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 13)
        Me.Label15.TabIndex = 10126
        Me.Label15.Text = "DESCRIPCION"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Location = New System.Drawing.Point(-2, 469)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(578, 50)
        Me.Panel1.TabIndex = 9999
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancelar.Location = New System.Drawing.Point(461, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(110, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAceptar.Location = New System.Drawing.Point(344, 10)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(110, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'txtNombre_cliente
        '
        Me.txtNombre_cliente.BackColor = System.Drawing.Color.Transparent
        Me.txtNombre_cliente.Location = New System.Drawing.Point(298, 75)
        Me.txtNombre_cliente.Name = "txtNombre_cliente"
        Me.txtNombre_cliente.Size = New System.Drawing.Size(265, 20)
        Me.txtNombre_cliente.TabIndex = 10132
        Me.txtNombre_cliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkAnulado
        '
        Me.chkAnulado.AutoSize = True
        Me.chkAnulado.Checked = True
        Me.chkAnulado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAnulado.Location = New System.Drawing.Point(261, 378)
        Me.chkAnulado.Name = "chkAnulado"
        Me.chkAnulado.Size = New System.Drawing.Size(70, 17)
        Me.chkAnulado.TabIndex = 14
        Me.chkAnulado.TabStop = False
        Me.chkAnulado.Text = "&Anulados"
        Me.chkAnulado.UseVisualStyleBackColor = True
        '
        'chkNoanulados
        '
        Me.chkNoanulados.AutoSize = True
        Me.chkNoanulados.Checked = True
        Me.chkNoanulados.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNoanulados.Location = New System.Drawing.Point(169, 378)
        Me.chkNoanulados.Name = "chkNoanulados"
        Me.chkNoanulados.Size = New System.Drawing.Size(86, 17)
        Me.chkNoanulados.TabIndex = 13
        Me.chkNoanulados.TabStop = False
        Me.chkNoanulados.Text = "&No anulados"
        Me.chkNoanulados.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(9, 231)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 13)
        Me.Label20.TabIndex = 10140
        Me.Label20.Text = "DESDE"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(409, 231)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 13)
        Me.Label21.TabIndex = 10144
        Me.Label21.Text = "HASTA"
        '
        'txtFecha_hasta
        '
        Me.txtFecha_hasta.Location = New System.Drawing.Point(485, 228)
        Me.txtFecha_hasta.Mask = "00/00/0000"
        Me.txtFecha_hasta.Name = "txtFecha_hasta"
        Me.txtFecha_hasta.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_hasta.TabIndex = 6
        '
        'txtFecha_desde
        '
        Me.txtFecha_desde.Location = New System.Drawing.Point(167, 228)
        Me.txtFecha_desde.Mask = "00/00/0000"
        Me.txtFecha_desde.Name = "txtFecha_desde"
        Me.txtFecha_desde.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_desde.TabIndex = 5
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(9, 348)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(111, 13)
        Me.Label22.TabIndex = 10146
        Me.Label22.Text = "FORMA DE EMISION"
        '
        'txtTipo_forma_emision
        '
        Me.txtTipo_forma_emision.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTipo_forma_emision.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_forma_emision.FormattingEnabled = True
        Me.txtTipo_forma_emision.Location = New System.Drawing.Point(167, 345)
        Me.txtTipo_forma_emision.Name = "txtTipo_forma_emision"
        Me.txtTipo_forma_emision.Size = New System.Drawing.Size(396, 21)
        Me.txtTipo_forma_emision.TabIndex = 13
        '
        'txtTipo_documento
        '
        Me.txtTipo_documento.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipo_documento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_documento.FormattingEnabled = True
        Me.txtTipo_documento.Location = New System.Drawing.Point(298, 132)
        Me.txtTipo_documento.Name = "txtTipo_documento"
        Me.txtTipo_documento.Size = New System.Drawing.Size(265, 21)
        Me.txtTipo_documento.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(12, 262)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 13)
        Me.Label1.TabIndex = 10165
        Me.Label1.Text = "Nº DE COMPROBANTE"
        '
        'txtLetra
        '
        Me.txtLetra.Location = New System.Drawing.Point(167, 259)
        Me.txtLetra.MaxLength = 1
        Me.txtLetra.Name = "txtLetra"
        Me.txtLetra.Size = New System.Drawing.Size(19, 20)
        Me.txtLetra.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtLetra, "Letra del comprobante")
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Atención"
        '
        'txtNumero2_hasta
        '
        Me.txtNumero2_hasta.Location = New System.Drawing.Point(469, 259)
        Me.txtNumero2_hasta.Name = "txtNumero2_hasta"
        Me.txtNumero2_hasta.Size = New System.Drawing.Size(94, 20)
        Me.txtNumero2_hasta.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtNumero2_hasta, "Número de comprobante")
        '
        'Label32
        '
        Me.Label32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Location = New System.Drawing.Point(6, 9)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(557, 23)
        Me.Label32.TabIndex = 10250
        Me.Label32.Text = "Datos del cliente y/o destino"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Location = New System.Drawing.Point(8, 193)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(557, 23)
        Me.Label3.TabIndex = 10252
        Me.Label3.Text = "Datos del comprobante   "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(392, 262)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 10256
        Me.Label6.Text = "Nº HASTA"
        '
        'txtTipo_destino
        '
        Me.txtTipo_destino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_destino.FormattingEnabled = True
        Me.txtTipo_destino.Location = New System.Drawing.Point(167, 48)
        Me.txtTipo_destino.Name = "txtTipo_destino"
        Me.txtTipo_destino.Size = New System.Drawing.Size(396, 21)
        Me.txtTipo_destino.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(9, 53)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 13)
        Me.Label10.TabIndex = 10258
        Me.Label10.Text = "TIPO DESTINO"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Location = New System.Drawing.Point(9, 406)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(557, 23)
        Me.Label2.TabIndex = 10253
        Me.Label2.Text = "Número unidad de negocio"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(9, 443)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 13)
        Me.Label4.TabIndex = 10255
        Me.Label4.Text = "Nº DE UNIDAD DE NEGOCIO"
        '
        'txtNumero_unidad_negocio
        '
        Me.txtNumero_unidad_negocio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtNumero_unidad_negocio.FormattingEnabled = True
        Me.txtNumero_unidad_negocio.Location = New System.Drawing.Point(167, 438)
        Me.txtNumero_unidad_negocio.Name = "txtNumero_unidad_negocio"
        Me.txtNumero_unidad_negocio.Size = New System.Drawing.Size(396, 21)
        Me.txtNumero_unidad_negocio.TabIndex = 14
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(9, 161)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(131, 13)
        Me.Label11.TabIndex = 10261
        Me.Label11.Text = "Nº DE TRANSPORTISTA"
        '
        'txtNumero_transportista
        '
        Me.txtNumero_transportista.Location = New System.Drawing.Point(167, 158)
        Me.txtNumero_transportista.MaxLength = 10
        Me.txtNumero_transportista.Name = "txtNumero_transportista"
        Me.txtNumero_transportista.Size = New System.Drawing.Size(80, 20)
        Me.txtNumero_transportista.TabIndex = 4
        '
        'txtNombre_transportista
        '
        Me.txtNombre_transportista.BackColor = System.Drawing.Color.Transparent
        Me.txtNombre_transportista.Location = New System.Drawing.Point(300, 158)
        Me.txtNombre_transportista.Name = "txtNombre_transportista"
        Me.txtNombre_transportista.Size = New System.Drawing.Size(265, 20)
        Me.txtNombre_transportista.TabIndex = 10262
        Me.txtNombre_transportista.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBuscarTransportista
        '
        Me.cmdBuscarTransportista.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarTransportista.BackgroundImage = CType(resources.GetObject("cmdBuscarTransportista.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarTransportista.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarTransportista.FlatAppearance.BorderSize = 0
        Me.cmdBuscarTransportista.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarTransportista.ImageKey = "(ninguno)"
        Me.cmdBuscarTransportista.Location = New System.Drawing.Point(254, 158)
        Me.cmdBuscarTransportista.Name = "cmdBuscarTransportista"
        Me.cmdBuscarTransportista.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarTransportista.TabIndex = 10260
        Me.cmdBuscarTransportista.TabStop = False
        Me.cmdBuscarTransportista.UseVisualStyleBackColor = False
        '
        'cmdBuscarCliente
        '
        Me.cmdBuscarCliente.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCliente.BackgroundImage = CType(resources.GetObject("cmdBuscarCliente.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCliente.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCliente.ImageKey = "(ninguno)"
        Me.cmdBuscarCliente.Location = New System.Drawing.Point(252, 75)
        Me.cmdBuscarCliente.Name = "cmdBuscarCliente"
        Me.cmdBuscarCliente.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCliente.TabIndex = 10104
        Me.cmdBuscarCliente.TabStop = False
        Me.cmdBuscarCliente.UseVisualStyleBackColor = False
        '
        'frmBuscar_ventas_remitos1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(578, 519)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtNumero_transportista)
        Me.Controls.Add(Me.txtNombre_transportista)
        Me.Controls.Add(Me.cmdBuscarTransportista)
        Me.Controls.Add(Me.txtTipo_destino)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtNumero2_hasta)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtNumero_unidad_negocio)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.txtLetra)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTipo_forma_emision)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtCondicion_iva)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtNumero_cliente)
        Me.Controls.Add(Me.txtTipo_documento)
        Me.Controls.Add(Me.txtNumero_documento)
        Me.Controls.Add(Me.txtNombre_cliente)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdBuscarCliente)
        Me.Controls.Add(Me.txtNumero1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtCondicion_venta)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtNumero2)
        Me.Controls.Add(Me.chkAnulado)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.chkNoanulados)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtFecha_hasta)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.txtFecha_desde)
        Me.Controls.Add(Me.Label15)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmBuscar_ventas_remitos1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Buscar remito de venta"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNumero1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero_cliente As System.Windows.Forms.TextBox
    Friend WithEvents cmdBuscarCliente As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_documento As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCondicion_iva As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCondicion_venta As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents txtNombre_cliente As System.Windows.Forms.Label
    Friend WithEvents chkAnulado As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoanulados As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_forma_emision As System.Windows.Forms.ComboBox
    Friend WithEvents txtTipo_documento As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLetra As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNumero2_hasta As System.Windows.Forms.TextBox
    Friend WithEvents txtTipo_destino As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_unidad_negocio As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_transportista As System.Windows.Forms.TextBox
    Friend WithEvents txtNombre_transportista As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarTransportista As System.Windows.Forms.Button
End Class
