<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuscar_ventas_tiques_consumidor_final1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuscar_ventas_tiques_consumidor_final1))
        Me.txtNumero1 = New System.Windows.Forms.TextBox()
        Me.txtNumero2 = New System.Windows.Forms.TextBox()
        Me.txtNumero_cliente = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCondicion_venta = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtTipo_comprobante = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtNombre_cliente = New System.Windows.Forms.Label()
        Me.cmdBuscarCliente = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtFecha_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_desde = New System.Windows.Forms.MaskedTextBox()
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
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNumero1
        '
        Me.txtNumero1.Location = New System.Drawing.Point(176, 166)
        Me.txtNumero1.MaxLength = 5
        Me.txtNumero1.Name = "txtNumero1"
        Me.txtNumero1.Size = New System.Drawing.Size(45, 20)
        Me.txtNumero1.TabIndex = 8
        '
        'txtNumero2
        '
        Me.txtNumero2.Location = New System.Drawing.Point(228, 166)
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
        'txtCondicion_venta
        '
        Me.txtCondicion_venta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCondicion_venta.FormattingEnabled = True
        Me.txtCondicion_venta.Location = New System.Drawing.Point(152, 193)
        Me.txtCondicion_venta.Name = "txtCondicion_venta"
        Me.txtCondicion_venta.Size = New System.Drawing.Size(389, 21)
        Me.txtCondicion_venta.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(8, 198)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(124, 13)
        Me.Label9.TabIndex = 10115
        Me.Label9.Text = "CONDICION DE VENTA"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(8, 137)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(118, 13)
        Me.Label18.TabIndex = 10130
        Me.Label18.Text = "TIPO COMPROBANTE"
        '
        'txtTipo_comprobante
        '
        Me.txtTipo_comprobante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_comprobante.FormattingEnabled = True
        Me.txtTipo_comprobante.Location = New System.Drawing.Point(152, 135)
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
        Me.txtNombre_cliente.Location = New System.Drawing.Point(281, 43)
        Me.txtNombre_cliente.Name = "txtNombre_cliente"
        Me.txtNombre_cliente.Size = New System.Drawing.Size(265, 20)
        Me.txtNombre_cliente.TabIndex = 10132
        Me.txtNombre_cliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Label20.Location = New System.Drawing.Point(8, 112)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 13)
        Me.Label20.TabIndex = 10140
        Me.Label20.Text = "DESDE"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(392, 112)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 13)
        Me.Label21.TabIndex = 10144
        Me.Label21.Text = "HASTA"
        '
        'txtFecha_hasta
        '
        Me.txtFecha_hasta.Location = New System.Drawing.Point(462, 105)
        Me.txtFecha_hasta.Mask = "00/00/0000"
        Me.txtFecha_hasta.Name = "txtFecha_hasta"
        Me.txtFecha_hasta.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_hasta.TabIndex = 5
        '
        'txtFecha_desde
        '
        Me.txtFecha_desde.Location = New System.Drawing.Point(152, 109)
        Me.txtFecha_desde.Mask = "00/00/0000"
        Me.txtFecha_desde.Name = "txtFecha_desde"
        Me.txtFecha_desde.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_desde.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(8, 166)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 13)
        Me.Label1.TabIndex = 10163
        Me.Label1.Text = "Nº DE COMPROBANTE"
        '
        'txtLetra
        '
        Me.txtLetra.Location = New System.Drawing.Point(152, 166)
        Me.txtLetra.MaxLength = 1
        Me.txtLetra.Name = "txtLetra"
        Me.txtLetra.Size = New System.Drawing.Size(19, 20)
        Me.txtLetra.TabIndex = 7
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(-2, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(561, 523)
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
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.cmdBuscarCliente)
        Me.TabPage1.Controls.Add(Me.txtNumero_cliente)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtFecha_desde)
        Me.TabPage1.Controls.Add(Me.txtFecha_hasta)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.txtTipo_comprobante)
        Me.TabPage1.Controls.Add(Me.txtNumero2)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txtNumero1)
        Me.TabPage1.Controls.Add(Me.txtCondicion_venta)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(553, 497)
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
        Me.Label12.Location = New System.Drawing.Point(8, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(533, 23)
        Me.Label12.TabIndex = 10243
        Me.Label12.Text = "Datos del comprobante"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFecha_recibo_desde
        '
        Me.txtFecha_recibo_desde.Location = New System.Drawing.Point(160, 343)
        Me.txtFecha_recibo_desde.Mask = "00/00/0000"
        Me.txtFecha_recibo_desde.Name = "txtFecha_recibo_desde"
        Me.txtFecha_recibo_desde.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_recibo_desde.TabIndex = 21
        '
        'txtFecha_recibo_hasta
        '
        Me.txtFecha_recibo_hasta.Location = New System.Drawing.Point(463, 347)
        Me.txtFecha_recibo_hasta.Mask = "00/00/0000"
        Me.txtFecha_recibo_hasta.Name = "txtFecha_recibo_hasta"
        Me.txtFecha_recibo_hasta.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_recibo_hasta.TabIndex = 22
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(8, 346)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 13)
        Me.Label13.TabIndex = 10241
        Me.Label13.Text = "DESDE"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(412, 350)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 13)
        Me.Label19.TabIndex = 10242
        Me.Label19.Text = "HASTA"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(8, 313)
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
        Me.Label25.Location = New System.Drawing.Point(8, 287)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(123, 13)
        Me.Label25.TabIndex = 10239
        Me.Label25.Text = "Nº DE COMPROBANTE"
        '
        'txtNumero_recibo_numero2
        '
        Me.txtNumero_recibo_numero2.Location = New System.Drawing.Point(211, 284)
        Me.txtNumero_recibo_numero2.MaxLength = 8
        Me.txtNumero_recibo_numero2.Name = "txtNumero_recibo_numero2"
        Me.txtNumero_recibo_numero2.Size = New System.Drawing.Size(94, 20)
        Me.txtNumero_recibo_numero2.TabIndex = 20
        '
        'txtNumero_recibo_numero1
        '
        Me.txtNumero_recibo_numero1.Location = New System.Drawing.Point(159, 284)
        Me.txtNumero_recibo_numero1.MaxLength = 5
        Me.txtNumero_recibo_numero1.Name = "txtNumero_recibo_numero1"
        Me.txtNumero_recibo_numero1.Size = New System.Drawing.Size(45, 20)
        Me.txtNumero_recibo_numero1.TabIndex = 19
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(8, 252)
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
        Me.Label2.Location = New System.Drawing.Point(8, 223)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 10165
        Me.Label2.Text = "VENDEDOR"
        '
        'txtNumero_vendedor
        '
        Me.txtNumero_vendedor.FormattingEnabled = True
        Me.txtNumero_vendedor.Location = New System.Drawing.Point(152, 221)
        Me.txtNumero_vendedor.Name = "txtNumero_vendedor"
        Me.txtNumero_vendedor.Size = New System.Drawing.Size(389, 21)
        Me.txtNumero_vendedor.TabIndex = 18
        '
        'TabPage2
        '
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
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(553, 497)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Otros datos"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'chkFalta_cobrar
        '
        Me.chkFalta_cobrar.AutoSize = True
        Me.chkFalta_cobrar.Checked = True
        Me.chkFalta_cobrar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFalta_cobrar.Location = New System.Drawing.Point(157, 227)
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
        Me.chkCobrado.Location = New System.Drawing.Point(8, 227)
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
        Me.Label33.Location = New System.Drawing.Point(5, 195)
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
        Me.Label32.Location = New System.Drawing.Point(9, 157)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 13)
        Me.Label32.TabIndex = 10263
        Me.Label32.Text = "Nº DE CIERRE"
        '
        'txtNumero_cierre_caja
        '
        Me.txtNumero_cierre_caja.Location = New System.Drawing.Point(157, 154)
        Me.txtNumero_cierre_caja.Name = "txtNumero_cierre_caja"
        Me.txtNumero_cierre_caja.Size = New System.Drawing.Size(104, 20)
        Me.txtNumero_cierre_caja.TabIndex = 22
        '
        'txtNumero_caja
        '
        Me.txtNumero_caja.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtNumero_caja.FormattingEnabled = True
        Me.txtNumero_caja.Location = New System.Drawing.Point(157, 127)
        Me.txtNumero_caja.Name = "txtNumero_caja"
        Me.txtNumero_caja.Size = New System.Drawing.Size(383, 21)
        Me.txtNumero_caja.TabIndex = 20
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(9, 130)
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
        Me.Label30.Location = New System.Drawing.Point(5, 83)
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
        Me.txtNumero_local.Location = New System.Drawing.Point(157, 48)
        Me.txtNumero_local.Name = "txtNumero_local"
        Me.txtNumero_local.Size = New System.Drawing.Size(383, 21)
        Me.txtNumero_local.TabIndex = 19
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(9, 53)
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
        Me.Label29.Location = New System.Drawing.Point(9, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(538, 23)
        Me.Label29.TabIndex = 10257
        Me.Label29.Text = "Número de local"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmBuscar_ventas_tiques_consumidor_final1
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
        Me.Name = "frmBuscar_ventas_tiques_consumidor_final1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Buscar tiques consumidor final"
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtNumero1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero_cliente As System.Windows.Forms.TextBox
    Friend WithEvents cmdBuscarCliente As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCondicion_venta As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_comprobante As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents txtNombre_cliente As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_desde As System.Windows.Forms.MaskedTextBox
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
End Class
