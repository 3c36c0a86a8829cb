<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuscar_tiquets_bascula1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuscar_tiquets_bascula1))
        Me.txtNumero_bascula = New System.Windows.Forms.TextBox()
        Me.txtNumero_tique = New System.Windows.Forms.TextBox()
        Me.txtNumero_proveedor = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNumero_documento = New System.Windows.Forms.TextBox()
        Me.txtTipo_documento = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtNombre = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtFecha_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_desde = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTipo_productor = New System.Windows.Forms.ComboBox()
        Me.cmdBuscarProveedor = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtConductor = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtDominio_acoplado = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDominio = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkAnulado = New System.Windows.Forms.CheckBox()
        Me.chkActivo = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNumero_liquidacion_compra_numero2 = New System.Windows.Forms.TextBox()
        Me.txtNumero_liquidacion_compra_numero1 = New System.Windows.Forms.TextBox()
        Me.txtNumero_liquidacion_compra_letra = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtFecha_liquidacion_compra_desde = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_liquidacion_compra_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.Label()
        Me.txtCodigo_materia_prima = New System.Windows.Forms.TextBox()
        Me.cmdBuscarMateriaPrima = New System.Windows.Forms.Button()
        Me.lblProveedor = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNumero_bascula
        '
        Me.txtNumero_bascula.Location = New System.Drawing.Point(152, 249)
        Me.txtNumero_bascula.MaxLength = 5
        Me.txtNumero_bascula.Name = "txtNumero_bascula"
        Me.txtNumero_bascula.Size = New System.Drawing.Size(45, 20)
        Me.txtNumero_bascula.TabIndex = 5
        '
        'txtNumero_tique
        '
        Me.txtNumero_tique.Location = New System.Drawing.Point(204, 249)
        Me.txtNumero_tique.Name = "txtNumero_tique"
        Me.txtNumero_tique.Size = New System.Drawing.Size(94, 20)
        Me.txtNumero_tique.TabIndex = 6
        '
        'txtNumero_proveedor
        '
        Me.txtNumero_proveedor.Location = New System.Drawing.Point(152, 131)
        Me.txtNumero_proveedor.MaxLength = 10
        Me.txtNumero_proveedor.Name = "txtNumero_proveedor"
        Me.txtNumero_proveedor.Size = New System.Drawing.Size(80, 20)
        Me.txtNumero_proveedor.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(10, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 13)
        Me.Label5.TabIndex = 10106
        Me.Label5.Text = "Nº DE PROVEE./CHACRA"
        '
        'txtNumero_documento
        '
        Me.txtNumero_documento.Location = New System.Drawing.Point(152, 158)
        Me.txtNumero_documento.MaxLength = 15
        Me.txtNumero_documento.Name = "txtNumero_documento"
        Me.txtNumero_documento.Size = New System.Drawing.Size(125, 20)
        Me.txtNumero_documento.TabIndex = 3
        '
        'txtTipo_documento
        '
        Me.txtTipo_documento.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipo_documento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_documento.FormattingEnabled = True
        Me.txtTipo_documento.Location = New System.Drawing.Point(283, 158)
        Me.txtTipo_documento.Name = "txtTipo_documento"
        Me.txtTipo_documento.Size = New System.Drawing.Size(265, 21)
        Me.txtTipo_documento.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(10, 160)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 13)
        Me.Label7.TabIndex = 10111
        Me.Label7.Text = "Nº DE DOCUMENTO"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Location = New System.Drawing.Point(-2, 548)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(558, 50)
        Me.Panel1.TabIndex = 9999
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancelar.Location = New System.Drawing.Point(441, 10)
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
        Me.cmdAceptar.Location = New System.Drawing.Point(324, 10)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(110, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'txtNombre
        '
        Me.txtNombre.BackColor = System.Drawing.Color.Transparent
        Me.txtNombre.Location = New System.Drawing.Point(283, 131)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(265, 20)
        Me.txtNombre.TabIndex = 10132
        Me.txtNombre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(10, 225)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 13)
        Me.Label20.TabIndex = 10140
        Me.Label20.Text = "DESDE"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(414, 228)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 13)
        Me.Label21.TabIndex = 10144
        Me.Label21.Text = "HASTA"
        '
        'txtFecha_hasta
        '
        Me.txtFecha_hasta.Location = New System.Drawing.Point(470, 225)
        Me.txtFecha_hasta.Mask = "00/00/0000"
        Me.txtFecha_hasta.Name = "txtFecha_hasta"
        Me.txtFecha_hasta.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_hasta.TabIndex = 5
        '
        'txtFecha_desde
        '
        Me.txtFecha_desde.Location = New System.Drawing.Point(152, 222)
        Me.txtFecha_desde.Mask = "00/00/0000"
        Me.txtFecha_desde.Name = "txtFecha_desde"
        Me.txtFecha_desde.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_desde.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(10, 252)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 13)
        Me.Label1.TabIndex = 10163
        Me.Label1.Text = "Nº DE COMPROBANTE"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(10, 105)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 13)
        Me.Label13.TabIndex = 10205
        Me.Label13.Text = "TIPO PRODUCTOR"
        '
        'txtTipo_productor
        '
        Me.txtTipo_productor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_productor.FormattingEnabled = True
        Me.txtTipo_productor.Location = New System.Drawing.Point(152, 102)
        Me.txtTipo_productor.Name = "txtTipo_productor"
        Me.txtTipo_productor.Size = New System.Drawing.Size(397, 21)
        Me.txtTipo_productor.TabIndex = 1
        '
        'cmdBuscarProveedor
        '
        Me.cmdBuscarProveedor.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarProveedor.BackgroundImage = CType(resources.GetObject("cmdBuscarProveedor.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarProveedor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarProveedor.FlatAppearance.BorderSize = 0
        Me.cmdBuscarProveedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarProveedor.ImageKey = "(ninguno)"
        Me.cmdBuscarProveedor.Location = New System.Drawing.Point(237, 131)
        Me.cmdBuscarProveedor.Name = "cmdBuscarProveedor"
        Me.cmdBuscarProveedor.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarProveedor.TabIndex = 10104
        Me.cmdBuscarProveedor.TabStop = False
        Me.cmdBuscarProveedor.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(3, 71)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(545, 23)
        Me.Label8.TabIndex = 10202
        Me.Label8.Text = "Proveedor"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(3, 192)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(545, 23)
        Me.Label19.TabIndex = 10206
        Me.Label19.Text = "Datos del comprobante"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtConductor
        '
        Me.txtConductor.Location = New System.Drawing.Point(134, 311)
        Me.txtConductor.MaxLength = 50
        Me.txtConductor.Name = "txtConductor"
        Me.txtConductor.Size = New System.Drawing.Size(414, 20)
        Me.txtConductor.TabIndex = 7
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(10, 311)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(76, 13)
        Me.Label22.TabIndex = 10213
        Me.Label22.Text = "CONDUCTOR"
        '
        'txtDominio_acoplado
        '
        Me.txtDominio_acoplado.Location = New System.Drawing.Point(440, 336)
        Me.txtDominio_acoplado.MaxLength = 20
        Me.txtDominio_acoplado.Name = "txtDominio_acoplado"
        Me.txtDominio_acoplado.Size = New System.Drawing.Size(108, 20)
        Me.txtDominio_acoplado.TabIndex = 9
        Me.txtDominio_acoplado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(330, 340)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(93, 13)
        Me.Label11.TabIndex = 10212
        Me.Label11.Text = "DOM ACOPLADO"
        '
        'txtDominio
        '
        Me.txtDominio.Location = New System.Drawing.Point(134, 336)
        Me.txtDominio.MaxLength = 10
        Me.txtDominio.Name = "txtDominio"
        Me.txtDominio.Size = New System.Drawing.Size(108, 20)
        Me.txtDominio.TabIndex = 8
        Me.txtDominio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(10, 340)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 13)
        Me.Label10.TabIndex = 10211
        Me.Label10.Text = "DOMINIO"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(3, 282)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(545, 23)
        Me.Label9.TabIndex = 10210
        Me.Label9.Text = "Datos del transporte"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(3, 364)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(545, 23)
        Me.Label2.TabIndex = 10214
        Me.Label2.Text = "Estado"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkAnulado
        '
        Me.chkAnulado.AutoSize = True
        Me.chkAnulado.Checked = True
        Me.chkAnulado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAnulado.Location = New System.Drawing.Point(143, 394)
        Me.chkAnulado.Name = "chkAnulado"
        Me.chkAnulado.Size = New System.Drawing.Size(70, 17)
        Me.chkAnulado.TabIndex = 11
        Me.chkAnulado.TabStop = False
        Me.chkAnulado.Text = "&Anulados"
        Me.chkAnulado.UseVisualStyleBackColor = True
        '
        'chkActivo
        '
        Me.chkActivo.AutoSize = True
        Me.chkActivo.Checked = True
        Me.chkActivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActivo.Location = New System.Drawing.Point(13, 394)
        Me.chkActivo.Name = "chkActivo"
        Me.chkActivo.Size = New System.Drawing.Size(86, 17)
        Me.chkActivo.TabIndex = 10
        Me.chkActivo.TabStop = False
        Me.chkActivo.Text = "&No anulados"
        Me.chkActivo.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(3, 427)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(545, 23)
        Me.Label3.TabIndex = 10215
        Me.Label3.Text = "Número de liquidación de compra"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(10, 459)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(123, 13)
        Me.Label4.TabIndex = 10218
        Me.Label4.Text = "Nº DE COMPROBANTE"
        '
        'txtNumero_liquidacion_compra_numero2
        '
        Me.txtNumero_liquidacion_compra_numero2.Location = New System.Drawing.Point(204, 456)
        Me.txtNumero_liquidacion_compra_numero2.MaxLength = 8
        Me.txtNumero_liquidacion_compra_numero2.Name = "txtNumero_liquidacion_compra_numero2"
        Me.txtNumero_liquidacion_compra_numero2.Size = New System.Drawing.Size(94, 20)
        Me.txtNumero_liquidacion_compra_numero2.TabIndex = 11
        '
        'txtNumero_liquidacion_compra_numero1
        '
        Me.txtNumero_liquidacion_compra_numero1.Location = New System.Drawing.Point(152, 456)
        Me.txtNumero_liquidacion_compra_numero1.MaxLength = 5
        Me.txtNumero_liquidacion_compra_numero1.Name = "txtNumero_liquidacion_compra_numero1"
        Me.txtNumero_liquidacion_compra_numero1.Size = New System.Drawing.Size(45, 20)
        Me.txtNumero_liquidacion_compra_numero1.TabIndex = 10
        '
        'txtNumero_liquidacion_compra_letra
        '
        Me.txtNumero_liquidacion_compra_letra.Location = New System.Drawing.Point(304, 456)
        Me.txtNumero_liquidacion_compra_letra.MaxLength = 1
        Me.txtNumero_liquidacion_compra_letra.Name = "txtNumero_liquidacion_compra_letra"
        Me.txtNumero_liquidacion_compra_letra.Size = New System.Drawing.Size(24, 20)
        Me.txtNumero_liquidacion_compra_letra.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(3, 486)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(545, 23)
        Me.Label6.TabIndex = 10219
        Me.Label6.Text = "Fecha de liquidación de compra"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFecha_liquidacion_compra_desde
        '
        Me.txtFecha_liquidacion_compra_desde.Location = New System.Drawing.Point(153, 516)
        Me.txtFecha_liquidacion_compra_desde.Mask = "00/00/0000"
        Me.txtFecha_liquidacion_compra_desde.Name = "txtFecha_liquidacion_compra_desde"
        Me.txtFecha_liquidacion_compra_desde.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_liquidacion_compra_desde.TabIndex = 13
        '
        'txtFecha_liquidacion_compra_hasta
        '
        Me.txtFecha_liquidacion_compra_hasta.Location = New System.Drawing.Point(471, 519)
        Me.txtFecha_liquidacion_compra_hasta.Mask = "00/00/0000"
        Me.txtFecha_liquidacion_compra_hasta.Name = "txtFecha_liquidacion_compra_hasta"
        Me.txtFecha_liquidacion_compra_hasta.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_liquidacion_compra_hasta.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(11, 519)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 10222
        Me.Label12.Text = "DESDE"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(415, 522)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 13)
        Me.Label14.TabIndex = 10223
        Me.Label14.Text = "HASTA"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(3, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(545, 23)
        Me.Label15.TabIndex = 10224
        Me.Label15.Text = "Materia prima"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescripcion
        '
        Me.txtDescripcion.BackColor = System.Drawing.Color.White
        Me.txtDescripcion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtDescripcion.Location = New System.Drawing.Point(201, 40)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(345, 20)
        Me.txtDescripcion.TabIndex = 10235
        Me.txtDescripcion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigo_materia_prima
        '
        Me.txtCodigo_materia_prima.Location = New System.Drawing.Point(96, 41)
        Me.txtCodigo_materia_prima.Name = "txtCodigo_materia_prima"
        Me.txtCodigo_materia_prima.Size = New System.Drawing.Size(72, 20)
        Me.txtCodigo_materia_prima.TabIndex = 0
        '
        'cmdBuscarMateriaPrima
        '
        Me.cmdBuscarMateriaPrima.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarMateriaPrima.BackgroundImage = CType(resources.GetObject("cmdBuscarMateriaPrima.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarMateriaPrima.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarMateriaPrima.FlatAppearance.BorderSize = 0
        Me.cmdBuscarMateriaPrima.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarMateriaPrima.ImageKey = "(ninguno)"
        Me.cmdBuscarMateriaPrima.Location = New System.Drawing.Point(175, 42)
        Me.cmdBuscarMateriaPrima.Name = "cmdBuscarMateriaPrima"
        Me.cmdBuscarMateriaPrima.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarMateriaPrima.TabIndex = 10233
        Me.cmdBuscarMateriaPrima.TabStop = False
        Me.cmdBuscarMateriaPrima.UseVisualStyleBackColor = False
        '
        'lblProveedor
        '
        Me.lblProveedor.AutoSize = True
        Me.lblProveedor.ForeColor = System.Drawing.Color.Navy
        Me.lblProveedor.Location = New System.Drawing.Point(10, 45)
        Me.lblProveedor.Name = "lblProveedor"
        Me.lblProveedor.Size = New System.Drawing.Size(49, 13)
        Me.lblProveedor.TabIndex = 10234
        Me.lblProveedor.Text = "CODIGO"
        '
        'frmBuscar_tiquets_bascula1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(558, 598)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.txtCodigo_materia_prima)
        Me.Controls.Add(Me.cmdBuscarMateriaPrima)
        Me.Controls.Add(Me.lblProveedor)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtFecha_liquidacion_compra_desde)
        Me.Controls.Add(Me.txtFecha_liquidacion_compra_hasta)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtNumero_liquidacion_compra_letra)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNumero_liquidacion_compra_numero2)
        Me.Controls.Add(Me.txtNumero_liquidacion_compra_numero1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkAnulado)
        Me.Controls.Add(Me.chkActivo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtConductor)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtDominio_acoplado)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtDominio)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.txtFecha_desde)
        Me.Controls.Add(Me.txtTipo_productor)
        Me.Controls.Add(Me.txtFecha_hasta)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtNumero_tique)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtNumero_bascula)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtTipo_documento)
        Me.Controls.Add(Me.cmdBuscarProveedor)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtNumero_documento)
        Me.Controls.Add(Me.txtNumero_proveedor)
        Me.ForeColor = System.Drawing.Color.Navy
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmBuscar_tiquets_bascula1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Buscar Tiques de báscula"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtNumero_bascula As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero_tique As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero_proveedor As System.Windows.Forms.TextBox
    Friend WithEvents cmdBuscarProveedor As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_documento As System.Windows.Forms.TextBox
    Friend WithEvents txtTipo_documento As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents txtNombre As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_productor As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtConductor As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtDominio_acoplado As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDominio As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkAnulado As System.Windows.Forms.CheckBox
    Friend WithEvents chkActivo As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_liquidacion_compra_numero2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero_liquidacion_compra_numero1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero_liquidacion_compra_letra As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_liquidacion_compra_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_liquidacion_compra_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_materia_prima As System.Windows.Forms.TextBox
    Friend WithEvents cmdBuscarMateriaPrima As System.Windows.Forms.Button
    Friend WithEvents lblProveedor As System.Windows.Forms.Label
End Class
