<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuscar_ventas_factura1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuscar_ventas_factura1))
        Me.txtNumero1 = New System.Windows.Forms.TextBox()
        Me.txtNumero2 = New System.Windows.Forms.TextBox()
        Me.txtNumero_cliente = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNumero_documento = New System.Windows.Forms.TextBox()
        Me.txtTipo_documento = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCondicion_iva = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCondicion_venta = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtConcepto = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtFecha_desde_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_desde_desde = New System.Windows.Forms.MaskedTextBox()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtTipo_comprobante = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtNombre_cliente = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFecha_hasta_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_hasta_desde = New System.Windows.Forms.MaskedTextBox()
        Me.chkAnulado = New System.Windows.Forms.CheckBox()
        Me.chkNoanulados = New System.Windows.Forms.CheckBox()
        Me.cmdBuscarCliente = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtFecha_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_desde = New System.Windows.Forms.MaskedTextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtTipo_forma_emision = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtTipo_regimen_facturacion = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLetra = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtFecha_recibo_desde = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_recibo_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtNumero_recibo_numero2 = New System.Windows.Forms.TextBox()
        Me.txtNumero_recibo_numero1 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNumero_vendedor = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtNumero1_cierrez = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtNumero2_cierrez = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.chkFalta_cobrar = New System.Windows.Forms.CheckBox()
        Me.chkCobrado = New System.Windows.Forms.CheckBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtNumero_cierre_caja = New System.Windows.Forms.TextBox()
        Me.txtNumero_caja = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtNumero_local = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabPageEstado = New System.Windows.Forms.TabPage()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtCodigo_estado = New System.Windows.Forms.ComboBox()
        Me.TabPageMoneda = New System.Windows.Forms.TabPage()
        Me.chkMoneda_extranjera = New System.Windows.Forms.CheckBox()
        Me.chkMoneda_local = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPageEstado.SuspendLayout()
        Me.TabPageMoneda.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNumero1
        '
        Me.txtNumero1.Location = New System.Drawing.Point(176, 221)
        Me.txtNumero1.MaxLength = 5
        Me.txtNumero1.Name = "txtNumero1"
        Me.txtNumero1.Size = New System.Drawing.Size(45, 20)
        Me.txtNumero1.TabIndex = 8
        '
        'txtNumero2
        '
        Me.txtNumero2.Location = New System.Drawing.Point(228, 221)
        Me.txtNumero2.Name = "txtNumero2"
        Me.txtNumero2.Size = New System.Drawing.Size(94, 20)
        Me.txtNumero2.TabIndex = 9
        '
        'txtNumero_cliente
        '
        Me.txtNumero_cliente.Location = New System.Drawing.Point(150, 43)
        Me.txtNumero_cliente.MaxLength = 10
        Me.txtNumero_cliente.Name = "txtNumero_cliente"
        Me.txtNumero_cliente.Size = New System.Drawing.Size(80, 20)
        Me.txtNumero_cliente.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(8, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 10106
        Me.Label5.Text = "Nº DE CLIENTE"
        '
        'txtNumero_documento
        '
        Me.txtNumero_documento.Location = New System.Drawing.Point(150, 100)
        Me.txtNumero_documento.MaxLength = 15
        Me.txtNumero_documento.Name = "txtNumero_documento"
        Me.txtNumero_documento.Size = New System.Drawing.Size(125, 20)
        Me.txtNumero_documento.TabIndex = 2
        '
        'txtTipo_documento
        '
        Me.txtTipo_documento.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipo_documento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_documento.FormattingEnabled = True
        Me.txtTipo_documento.Location = New System.Drawing.Point(281, 100)
        Me.txtTipo_documento.Name = "txtTipo_documento"
        Me.txtTipo_documento.Size = New System.Drawing.Size(260, 21)
        Me.txtTipo_documento.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 102)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 13)
        Me.Label7.TabIndex = 10111
        Me.Label7.Text = "Nº DE DOCUMENTO"
        '
        'txtCondicion_iva
        '
        Me.txtCondicion_iva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCondicion_iva.FormattingEnabled = True
        Me.txtCondicion_iva.Location = New System.Drawing.Point(150, 71)
        Me.txtCondicion_iva.Name = "txtCondicion_iva"
        Me.txtCondicion_iva.Size = New System.Drawing.Size(391, 21)
        Me.txtCondicion_iva.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(8, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 13)
        Me.Label8.TabIndex = 10113
        Me.Label8.Text = "CONDICION IVA"
        '
        'txtCondicion_venta
        '
        Me.txtCondicion_venta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCondicion_venta.FormattingEnabled = True
        Me.txtCondicion_venta.Location = New System.Drawing.Point(152, 248)
        Me.txtCondicion_venta.Name = "txtCondicion_venta"
        Me.txtCondicion_venta.Size = New System.Drawing.Size(389, 21)
        Me.txtCondicion_venta.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(8, 253)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(124, 13)
        Me.Label9.TabIndex = 10115
        Me.Label9.Text = "CONDICION DE VENTA"
        '
        'txtConcepto
        '
        Me.txtConcepto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtConcepto.FormattingEnabled = True
        Me.txtConcepto.Location = New System.Drawing.Point(152, 275)
        Me.txtConcepto.Name = "txtConcepto"
        Me.txtConcepto.Size = New System.Drawing.Size(389, 21)
        Me.txtConcepto.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(8, 277)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 10117
        Me.Label10.Text = "CONCEPTO"
        '
        'txtFecha_desde_hasta
        '
        Me.txtFecha_desde_hasta.Location = New System.Drawing.Point(463, 40)
        Me.txtFecha_desde_hasta.Mask = "00/00/0000"
        Me.txtFecha_desde_hasta.Name = "txtFecha_desde_hasta"
        Me.txtFecha_desde_hasta.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_desde_hasta.TabIndex = 13
        '
        'txtFecha_desde_desde
        '
        Me.txtFecha_desde_desde.Location = New System.Drawing.Point(143, 43)
        Me.txtFecha_desde_desde.Mask = "00/00/0000"
        Me.txtFecha_desde_desde.Name = "txtFecha_desde_desde"
        Me.txtFecha_desde_desde.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_desde_desde.TabIndex = 12
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(152, 303)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(389, 20)
        Me.txtDescripcion.TabIndex = 16
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(8, 305)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 13)
        Me.Label15.TabIndex = 10126
        Me.Label15.Text = "DESCRIPCION"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(10, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(44, 13)
        Me.Label16.TabIndex = 10127
        Me.Label16.Text = "DESDE"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(387, 45)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 13)
        Me.Label17.TabIndex = 10128
        Me.Label17.Text = "HASTA"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(8, 192)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(118, 13)
        Me.Label18.TabIndex = 10130
        Me.Label18.Text = "TIPO COMPROBANTE"
        '
        'txtTipo_comprobante
        '
        Me.txtTipo_comprobante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_comprobante.FormattingEnabled = True
        Me.txtTipo_comprobante.Location = New System.Drawing.Point(152, 190)
        Me.txtTipo_comprobante.Name = "txtTipo_comprobante"
        Me.txtTipo_comprobante.Size = New System.Drawing.Size(389, 21)
        Me.txtTipo_comprobante.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Location = New System.Drawing.Point(-2, 519)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(566, 50)
        Me.Panel1.TabIndex = 9999
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancelar.Location = New System.Drawing.Point(449, 10)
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
        Me.cmdAceptar.Location = New System.Drawing.Point(332, 10)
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
        Me.txtNombre_cliente.Location = New System.Drawing.Point(273, 43)
        Me.txtNombre_cliente.Name = "txtNombre_cliente"
        Me.txtNombre_cliente.Size = New System.Drawing.Size(265, 20)
        Me.txtNombre_cliente.TabIndex = 10132
        Me.txtNombre_cliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(387, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 10137
        Me.Label3.Text = "HASTA"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(10, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 10136
        Me.Label4.Text = "DESDE"
        '
        'txtFecha_hasta_hasta
        '
        Me.txtFecha_hasta_hasta.Location = New System.Drawing.Point(463, 103)
        Me.txtFecha_hasta_hasta.Mask = "00/00/0000"
        Me.txtFecha_hasta_hasta.Name = "txtFecha_hasta_hasta"
        Me.txtFecha_hasta_hasta.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_hasta_hasta.TabIndex = 15
        '
        'txtFecha_hasta_desde
        '
        Me.txtFecha_hasta_desde.Location = New System.Drawing.Point(143, 103)
        Me.txtFecha_hasta_desde.Mask = "00/00/0000"
        Me.txtFecha_hasta_desde.Name = "txtFecha_hasta_desde"
        Me.txtFecha_hasta_desde.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_hasta_desde.TabIndex = 14
        '
        'chkAnulado
        '
        Me.chkAnulado.AutoSize = True
        Me.chkAnulado.Checked = True
        Me.chkAnulado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAnulado.Location = New System.Drawing.Point(451, 190)
        Me.chkAnulado.Name = "chkAnulado"
        Me.chkAnulado.Size = New System.Drawing.Size(70, 17)
        Me.chkAnulado.TabIndex = 10138
        Me.chkAnulado.TabStop = False
        Me.chkAnulado.Text = "&Anulados"
        Me.chkAnulado.UseVisualStyleBackColor = True
        '
        'chkNoanulados
        '
        Me.chkNoanulados.AutoSize = True
        Me.chkNoanulados.Checked = True
        Me.chkNoanulados.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNoanulados.Location = New System.Drawing.Point(451, 164)
        Me.chkNoanulados.Name = "chkNoanulados"
        Me.chkNoanulados.Size = New System.Drawing.Size(86, 17)
        Me.chkNoanulados.TabIndex = 10139
        Me.chkNoanulados.TabStop = False
        Me.chkNoanulados.Text = "&No anulados"
        Me.chkNoanulados.UseVisualStyleBackColor = True
        '
        'cmdBuscarCliente
        '
        Me.cmdBuscarCliente.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCliente.BackgroundImage = CType(resources.GetObject("cmdBuscarCliente.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCliente.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCliente.ImageKey = "(ninguno)"
        Me.cmdBuscarCliente.Location = New System.Drawing.Point(235, 43)
        Me.cmdBuscarCliente.Name = "cmdBuscarCliente"
        Me.cmdBuscarCliente.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCliente.TabIndex = 10104
        Me.cmdBuscarCliente.TabStop = False
        Me.cmdBuscarCliente.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(8, 167)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 13)
        Me.Label20.TabIndex = 10140
        Me.Label20.Text = "DESDE"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(392, 167)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 13)
        Me.Label21.TabIndex = 10144
        Me.Label21.Text = "HASTA"
        '
        'txtFecha_hasta
        '
        Me.txtFecha_hasta.Location = New System.Drawing.Point(462, 160)
        Me.txtFecha_hasta.Mask = "00/00/0000"
        Me.txtFecha_hasta.Name = "txtFecha_hasta"
        Me.txtFecha_hasta.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_hasta.TabIndex = 5
        '
        'txtFecha_desde
        '
        Me.txtFecha_desde.Location = New System.Drawing.Point(152, 164)
        Me.txtFecha_desde.Mask = "00/00/0000"
        Me.txtFecha_desde.Name = "txtFecha_desde"
        Me.txtFecha_desde.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_desde.TabIndex = 4
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(10, 163)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(111, 13)
        Me.Label22.TabIndex = 10146
        Me.Label22.Text = "FORMA DE EMISION"
        '
        'txtTipo_forma_emision
        '
        Me.txtTipo_forma_emision.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_forma_emision.FormattingEnabled = True
        Me.txtTipo_forma_emision.Location = New System.Drawing.Point(158, 160)
        Me.txtTipo_forma_emision.Name = "txtTipo_forma_emision"
        Me.txtTipo_forma_emision.Size = New System.Drawing.Size(272, 21)
        Me.txtTipo_forma_emision.TabIndex = 17
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(10, 191)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(130, 13)
        Me.Label23.TabIndex = 10148
        Me.Label23.Text = "REG. DE FACTURACION"
        '
        'txtTipo_regimen_facturacion
        '
        Me.txtTipo_regimen_facturacion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtTipo_regimen_facturacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_regimen_facturacion.FormattingEnabled = True
        Me.txtTipo_regimen_facturacion.Location = New System.Drawing.Point(158, 187)
        Me.txtTipo_regimen_facturacion.Name = "txtTipo_regimen_facturacion"
        Me.txtTipo_regimen_facturacion.Size = New System.Drawing.Size(272, 21)
        Me.txtTipo_regimen_facturacion.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(8, 221)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 13)
        Me.Label1.TabIndex = 10163
        Me.Label1.Text = "Nº DE COMPROBANTE"
        '
        'txtLetra
        '
        Me.txtLetra.Location = New System.Drawing.Point(152, 221)
        Me.txtLetra.MaxLength = 1
        Me.txtLetra.Name = "txtLetra"
        Me.txtLetra.Size = New System.Drawing.Size(19, 20)
        Me.txtLetra.TabIndex = 7
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPageEstado)
        Me.TabControl1.Controls.Add(Me.TabPageMoneda)
        Me.TabControl1.Location = New System.Drawing.Point(-2, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(561, 518)
        Me.TabControl1.TabIndex = 1
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.txtFecha_recibo_desde)
        Me.TabPage1.Controls.Add(Me.txtFecha_recibo_hasta)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.txtNumero_recibo_numero2)
        Me.TabPage1.Controls.Add(Me.txtNumero_recibo_numero1)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtNumero_vendedor)
        Me.TabPage1.Controls.Add(Me.txtNombre_cliente)
        Me.TabPage1.Controls.Add(Me.txtLetra)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.cmdBuscarCliente)
        Me.TabPage1.Controls.Add(Me.txtNumero_documento)
        Me.TabPage1.Controls.Add(Me.txtTipo_documento)
        Me.TabPage1.Controls.Add(Me.txtNumero_cliente)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtCondicion_iva)
        Me.TabPage1.Controls.Add(Me.txtFecha_desde)
        Me.TabPage1.Controls.Add(Me.txtFecha_hasta)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.txtDescripcion)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.txtTipo_comprobante)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txtNumero2)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txtConcepto)
        Me.TabPage1.Controls.Add(Me.txtNumero1)
        Me.TabPage1.Controls.Add(Me.txtCondicion_venta)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(553, 492)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(10, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(531, 23)
        Me.Label14.TabIndex = 10244
        Me.Label14.Text = "Clientes"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(8, 129)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(533, 23)
        Me.Label12.TabIndex = 10243
        Me.Label12.Text = "Datos del comprobante"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFecha_recibo_desde
        '
        Me.txtFecha_recibo_desde.Location = New System.Drawing.Point(160, 451)
        Me.txtFecha_recibo_desde.Mask = "00/00/0000"
        Me.txtFecha_recibo_desde.Name = "txtFecha_recibo_desde"
        Me.txtFecha_recibo_desde.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_recibo_desde.TabIndex = 21
        '
        'txtFecha_recibo_hasta
        '
        Me.txtFecha_recibo_hasta.Location = New System.Drawing.Point(463, 455)
        Me.txtFecha_recibo_hasta.Mask = "00/00/0000"
        Me.txtFecha_recibo_hasta.Name = "txtFecha_recibo_hasta"
        Me.txtFecha_recibo_hasta.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_recibo_hasta.TabIndex = 22
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(8, 454)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 13)
        Me.Label13.TabIndex = 10241
        Me.Label13.Text = "DESDE"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(412, 458)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 13)
        Me.Label19.TabIndex = 10242
        Me.Label19.Text = "HASTA"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(8, 421)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(532, 23)
        Me.Label24.TabIndex = 10240
        Me.Label24.Text = "Fecha de recibo"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(8, 395)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(123, 13)
        Me.Label25.TabIndex = 10239
        Me.Label25.Text = "Nº DE COMPROBANTE"
        '
        'txtNumero_recibo_numero2
        '
        Me.txtNumero_recibo_numero2.Location = New System.Drawing.Point(211, 392)
        Me.txtNumero_recibo_numero2.MaxLength = 8
        Me.txtNumero_recibo_numero2.Name = "txtNumero_recibo_numero2"
        Me.txtNumero_recibo_numero2.Size = New System.Drawing.Size(94, 20)
        Me.txtNumero_recibo_numero2.TabIndex = 20
        '
        'txtNumero_recibo_numero1
        '
        Me.txtNumero_recibo_numero1.Location = New System.Drawing.Point(159, 392)
        Me.txtNumero_recibo_numero1.MaxLength = 5
        Me.txtNumero_recibo_numero1.Name = "txtNumero_recibo_numero1"
        Me.txtNumero_recibo_numero1.Size = New System.Drawing.Size(45, 20)
        Me.txtNumero_recibo_numero1.TabIndex = 19
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(8, 360)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(532, 23)
        Me.Label26.TabIndex = 10238
        Me.Label26.Text = "Puede localizar las facturas por los números de recibo vinculados"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 331)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 10165
        Me.Label2.Text = "VENDEDOR"
        '
        'txtNumero_vendedor
        '
        Me.txtNumero_vendedor.FormattingEnabled = True
        Me.txtNumero_vendedor.Location = New System.Drawing.Point(152, 329)
        Me.txtNumero_vendedor.Name = "txtNumero_vendedor"
        Me.txtNumero_vendedor.Size = New System.Drawing.Size(389, 21)
        Me.txtNumero_vendedor.TabIndex = 18
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtNumero1_cierrez)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Controls.Add(Me.txtNumero2_cierrez)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.chkFalta_cobrar)
        Me.TabPage2.Controls.Add(Me.chkCobrado)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.txtNumero_cierre_caja)
        Me.TabPage2.Controls.Add(Me.txtNumero_caja)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.txtNumero_local)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.txtFecha_desde_desde)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.txtFecha_hasta_desde)
        Me.TabPage2.Controls.Add(Me.txtTipo_forma_emision)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.txtFecha_hasta_hasta)
        Me.TabPage2.Controls.Add(Me.txtTipo_regimen_facturacion)
        Me.TabPage2.Controls.Add(Me.txtFecha_desde_hasta)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.chkAnulado)
        Me.TabPage2.Controls.Add(Me.chkNoanulados)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(553, 492)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Otros datos"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtNumero1_cierrez
        '
        Me.txtNumero1_cierrez.Location = New System.Drawing.Point(158, 401)
        Me.txtNumero1_cierrez.MaxLength = 5
        Me.txtNumero1_cierrez.Name = "txtNumero1_cierrez"
        Me.txtNumero1_cierrez.Size = New System.Drawing.Size(45, 20)
        Me.txtNumero1_cierrez.TabIndex = 23
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(10, 404)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(90, 13)
        Me.Label37.TabIndex = 10269
        Me.Label37.Text = "Nº DE CIERRE Z"
        '
        'txtNumero2_cierrez
        '
        Me.txtNumero2_cierrez.Location = New System.Drawing.Point(209, 401)
        Me.txtNumero2_cierrez.Name = "txtNumero2_cierrez"
        Me.txtNumero2_cierrez.Size = New System.Drawing.Size(104, 20)
        Me.txtNumero2_cierrez.TabIndex = 24
        '
        'Label36
        '
        Me.Label36.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.Location = New System.Drawing.Point(6, 370)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(538, 23)
        Me.Label36.TabIndex = 10267
        Me.Label36.Text = "Nº cierre Z"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkFalta_cobrar
        '
        Me.chkFalta_cobrar.AutoSize = True
        Me.chkFalta_cobrar.Checked = True
        Me.chkFalta_cobrar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFalta_cobrar.Location = New System.Drawing.Point(158, 459)
        Me.chkFalta_cobrar.Name = "chkFalta_cobrar"
        Me.chkFalta_cobrar.Size = New System.Drawing.Size(82, 17)
        Me.chkFalta_cobrar.TabIndex = 10265
        Me.chkFalta_cobrar.TabStop = False
        Me.chkFalta_cobrar.Text = "&Falta cobrar"
        Me.chkFalta_cobrar.UseVisualStyleBackColor = True
        '
        'chkCobrado
        '
        Me.chkCobrado.AutoSize = True
        Me.chkCobrado.Checked = True
        Me.chkCobrado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCobrado.Location = New System.Drawing.Point(9, 459)
        Me.chkCobrado.Name = "chkCobrado"
        Me.chkCobrado.Size = New System.Drawing.Size(66, 17)
        Me.chkCobrado.TabIndex = 10266
        Me.chkCobrado.TabStop = False
        Me.chkCobrado.Text = "&Cobrado"
        Me.chkCobrado.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Location = New System.Drawing.Point(6, 427)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(538, 23)
        Me.Label33.TabIndex = 10264
        Me.Label33.Text = "Pago"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(10, 342)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 13)
        Me.Label32.TabIndex = 10263
        Me.Label32.Text = "Nº DE CIERRE"
        '
        'txtNumero_cierre_caja
        '
        Me.txtNumero_cierre_caja.Location = New System.Drawing.Point(158, 339)
        Me.txtNumero_cierre_caja.Name = "txtNumero_cierre_caja"
        Me.txtNumero_cierre_caja.Size = New System.Drawing.Size(104, 20)
        Me.txtNumero_cierre_caja.TabIndex = 22
        '
        'txtNumero_caja
        '
        Me.txtNumero_caja.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtNumero_caja.FormattingEnabled = True
        Me.txtNumero_caja.Location = New System.Drawing.Point(158, 312)
        Me.txtNumero_caja.Name = "txtNumero_caja"
        Me.txtNumero_caja.Size = New System.Drawing.Size(383, 21)
        Me.txtNumero_caja.TabIndex = 20
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(10, 315)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(66, 13)
        Me.Label31.TabIndex = 10261
        Me.Label31.Text = "Nº DE CAJA"
        '
        'Label30
        '
        Me.Label30.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Location = New System.Drawing.Point(6, 280)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(538, 23)
        Me.Label30.TabIndex = 10259
        Me.Label30.Text = "Nº de caja y cierre"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumero_local
        '
        Me.txtNumero_local.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtNumero_local.FormattingEnabled = True
        Me.txtNumero_local.Location = New System.Drawing.Point(158, 249)
        Me.txtNumero_local.Name = "txtNumero_local"
        Me.txtNumero_local.Size = New System.Drawing.Size(383, 21)
        Me.txtNumero_local.TabIndex = 19
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(10, 254)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(56, 13)
        Me.Label28.TabIndex = 10258
        Me.Label28.Text = "Nº LOCAL"
        '
        'Label29
        '
        Me.Label29.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Location = New System.Drawing.Point(10, 217)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(538, 23)
        Me.Label29.TabIndex = 10257
        Me.Label29.Text = "Número de local"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(10, 132)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(538, 23)
        Me.Label11.TabIndex = 10246
        Me.Label11.Text = "Otros datos"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(10, 72)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(538, 23)
        Me.Label27.TabIndex = 10245
        Me.Label27.Text = "Período de servicio hasta"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(10, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(538, 23)
        Me.Label6.TabIndex = 10244
        Me.Label6.Text = "Período de servicio desde"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageEstado
        '
        Me.TabPageEstado.Controls.Add(Me.Label34)
        Me.TabPageEstado.Controls.Add(Me.txtCodigo_estado)
        Me.TabPageEstado.Location = New System.Drawing.Point(4, 22)
        Me.TabPageEstado.Name = "TabPageEstado"
        Me.TabPageEstado.Size = New System.Drawing.Size(553, 492)
        Me.TabPageEstado.TabIndex = 2
        Me.TabPageEstado.Text = "Estado"
        Me.TabPageEstado.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(10, 24)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(114, 13)
        Me.Label34.TabIndex = 10147
        Me.Label34.Text = "CODIGO DE ESTADO"
        '
        'txtCodigo_estado
        '
        Me.txtCodigo_estado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_estado.FormattingEnabled = True
        Me.txtCodigo_estado.Location = New System.Drawing.Point(10, 48)
        Me.txtCodigo_estado.Name = "txtCodigo_estado"
        Me.txtCodigo_estado.Size = New System.Drawing.Size(530, 21)
        Me.txtCodigo_estado.TabIndex = 10114
        '
        'TabPageMoneda
        '
        Me.TabPageMoneda.Controls.Add(Me.chkMoneda_extranjera)
        Me.TabPageMoneda.Controls.Add(Me.chkMoneda_local)
        Me.TabPageMoneda.Controls.Add(Me.Label35)
        Me.TabPageMoneda.Location = New System.Drawing.Point(4, 22)
        Me.TabPageMoneda.Name = "TabPageMoneda"
        Me.TabPageMoneda.Size = New System.Drawing.Size(553, 492)
        Me.TabPageMoneda.TabIndex = 3
        Me.TabPageMoneda.Text = "Moneda"
        Me.TabPageMoneda.UseVisualStyleBackColor = True
        '
        'chkMoneda_extranjera
        '
        Me.chkMoneda_extranjera.AutoSize = True
        Me.chkMoneda_extranjera.Checked = True
        Me.chkMoneda_extranjera.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMoneda_extranjera.Location = New System.Drawing.Point(160, 42)
        Me.chkMoneda_extranjera.Name = "chkMoneda_extranjera"
        Me.chkMoneda_extranjera.Size = New System.Drawing.Size(114, 17)
        Me.chkMoneda_extranjera.TabIndex = 10268
        Me.chkMoneda_extranjera.TabStop = False
        Me.chkMoneda_extranjera.Text = "&Moneda extranjera"
        Me.chkMoneda_extranjera.UseVisualStyleBackColor = True
        '
        'chkMoneda_local
        '
        Me.chkMoneda_local.AutoSize = True
        Me.chkMoneda_local.Checked = True
        Me.chkMoneda_local.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMoneda_local.Location = New System.Drawing.Point(11, 42)
        Me.chkMoneda_local.Name = "chkMoneda_local"
        Me.chkMoneda_local.Size = New System.Drawing.Size(90, 17)
        Me.chkMoneda_local.TabIndex = 10269
        Me.chkMoneda_local.TabStop = False
        Me.chkMoneda_local.Text = "&Moneda local"
        Me.chkMoneda_local.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.Location = New System.Drawing.Point(8, 10)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(538, 23)
        Me.Label35.TabIndex = 10267
        Me.Label35.Text = "Moneda"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmBuscar_ventas_factura1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(566, 569)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.Navy
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmBuscar_ventas_factura1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Buscar comprobante de venta"
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPageEstado.ResumeLayout(False)
        Me.TabPageEstado.PerformLayout()
        Me.TabPageMoneda.ResumeLayout(False)
        Me.TabPageMoneda.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents txtNumero1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero_cliente As System.Windows.Forms.TextBox
    Friend WithEvents cmdBuscarCliente As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_documento As System.Windows.Forms.TextBox
    Friend WithEvents txtTipo_documento As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCondicion_iva As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCondicion_venta As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtConcepto As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_desde_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_desde_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_comprobante As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents txtNombre_cliente As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_hasta_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_hasta_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chkAnulado As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoanulados As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_forma_emision As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_regimen_facturacion As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLetra As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_vendedor As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtFecha_recibo_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_recibo_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_recibo_numero2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero_recibo_numero1 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_local As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_caja As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_cierre_caja As System.Windows.Forms.TextBox
    Friend WithEvents chkFalta_cobrar As System.Windows.Forms.CheckBox
    Friend WithEvents chkCobrado As System.Windows.Forms.CheckBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TabPageEstado As System.Windows.Forms.TabPage
    Friend WithEvents txtCodigo_estado As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TabPageMoneda As System.Windows.Forms.TabPage
    Friend WithEvents chkMoneda_extranjera As System.Windows.Forms.CheckBox
    Friend WithEvents chkMoneda_local As System.Windows.Forms.CheckBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtNumero1_cierrez As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtNumero2_cierrez As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label

End Class
