<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_clientes_grabar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_clientes_grabar))
        Me.txtNumero_documento = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTipo_documento = New System.Windows.Forms.ComboBox()
        Me.txtCondicion_iva = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdGrabar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.txtCodigo_provincia = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCP = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtLocalidad = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCalle = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtMail = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtTipo_condicion_venta = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNumero_insciibb = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTe = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDpto = New System.Windows.Forms.TextBox()
        Me.txtPiso = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtNumero_casa = New System.Windows.Forms.TextBox()
        Me.txtCodigo_lista_precios = New System.Windows.Forms.TextBox()
        Me.txtDescripcion_lista_precios = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTipo_condicion_iibb = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageGeneral = New System.Windows.Forms.TabPage()
        Me.txtContacto = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtPorcentaje_descuento = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmdBuscarListaPrecios = New System.Windows.Forms.Button()
        Me.TabPageImpuestos = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPageCategoriaImpuesto = New System.Windows.Forms.TabPage()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TabPageExclusionImpuestos = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dgImpuestos = New System.Windows.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TabPageTipoCuentaCorriente = New System.Windows.Forms.TabPage()
        Me.txtPorcentaje_recargo_ctacte = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtImporte_credito = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtTipo_cuenta_corriente = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TabPageOtros = New System.Windows.Forms.TabPage()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtNombreGrupo1 = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.chkAdmite_documento_repetido = New System.Windows.Forms.CheckBox()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageGeneral.SuspendLayout()
        Me.TabPageImpuestos.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPageCategoriaImpuesto.SuspendLayout()
        Me.TabPageExclusionImpuestos.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgImpuestos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageTipoCuentaCorriente.SuspendLayout()
        Me.TabPageOtros.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNumero_documento
        '
        Me.txtNumero_documento.Location = New System.Drawing.Point(170, 65)
        Me.txtNumero_documento.MaxLength = 15
        Me.txtNumero_documento.Name = "txtNumero_documento"
        Me.txtNumero_documento.Size = New System.Drawing.Size(125, 20)
        Me.txtNumero_documento.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(12, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(146, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "NUMERO DE DOCUMENTO"
        '
        'txtTipo_documento
        '
        Me.txtTipo_documento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_documento.FormattingEnabled = True
        Me.txtTipo_documento.Location = New System.Drawing.Point(301, 64)
        Me.txtTipo_documento.Name = "txtTipo_documento"
        Me.txtTipo_documento.Size = New System.Drawing.Size(326, 21)
        Me.txtTipo_documento.TabIndex = 3
        '
        'txtCondicion_iva
        '
        Me.txtCondicion_iva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCondicion_iva.FormattingEnabled = True
        Me.txtCondicion_iva.Location = New System.Drawing.Point(164, 37)
        Me.txtCondicion_iva.Name = "txtCondicion_iva"
        Me.txtCondicion_iva.Size = New System.Drawing.Size(421, 21)
        Me.txtCondicion_iva.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(6, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "CONDICION DE IVA"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "NOMBRE"
        '
        'txtNombre
        '
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Location = New System.Drawing.Point(170, 38)
        Me.txtNombre.MaxLength = 40
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(457, 20)
        Me.txtNombre.TabIndex = 1
        '
        'txtNumero
        '
        Me.txtNumero.Location = New System.Drawing.Point(170, 12)
        Me.txtNumero.MaxLength = 6
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(125, 20)
        Me.txtNumero.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtNumero, "Puede aceptar la numeración automática o bien introducir otro número de su perfer" & _
        "encia")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "NUMERO DE CLIENTE"
        '
        'cmdGrabar
        '
        Me.cmdGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrabar.Location = New System.Drawing.Point(415, 8)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(105, 28)
        Me.cmdGrabar.TabIndex = 0
        Me.cmdGrabar.Text = "&Grabar"
        Me.cmdGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrabar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(526, 8)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(105, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'txtCodigo_provincia
        '
        Me.txtCodigo_provincia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_provincia.FormattingEnabled = True
        Me.txtCodigo_provincia.Location = New System.Drawing.Point(169, 140)
        Me.txtCodigo_provincia.Name = "txtCodigo_provincia"
        Me.txtCodigo_provincia.Size = New System.Drawing.Size(421, 21)
        Me.txtCodigo_provincia.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(10, 146)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "PROVINCIA"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(10, 119)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "CODIGO POSTAL"
        '
        'txtCP
        '
        Me.txtCP.Location = New System.Drawing.Point(169, 112)
        Me.txtCP.MaxLength = 5
        Me.txtCP.Name = "txtCP"
        Me.txtCP.Size = New System.Drawing.Size(93, 20)
        Me.txtCP.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.txtCP, "Código postal")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(10, 93)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "LOCALIDAD"
        '
        'txtLocalidad
        '
        Me.txtLocalidad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocalidad.Location = New System.Drawing.Point(169, 86)
        Me.txtLocalidad.MaxLength = 40
        Me.txtLocalidad.Name = "txtLocalidad"
        Me.txtLocalidad.Size = New System.Drawing.Size(422, 20)
        Me.txtLocalidad.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(10, 37)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "CALLE/LOTE/..."
        '
        'txtCalle
        '
        Me.txtCalle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCalle.Location = New System.Drawing.Point(169, 30)
        Me.txtCalle.MaxLength = 40
        Me.txtCalle.Name = "txtCalle"
        Me.txtCalle.Size = New System.Drawing.Size(422, 20)
        Me.txtCalle.TabIndex = 7
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'txtMail
        '
        Me.txtMail.Location = New System.Drawing.Point(169, 223)
        Me.txtMail.MaxLength = 255
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(421, 20)
        Me.txtMail.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(10, 225)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "E-MAIL"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 551)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(642, 24)
        Me.StatusStrip1.TabIndex = 12
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(94, 19)
        Me.ToolStripStatusLabel2.Text = "F12 -> Terminar"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdGrabar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 506)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(642, 45)
        Me.Panel1.TabIndex = 100
        '
        'txtTipo_condicion_venta
        '
        Me.txtTipo_condicion_venta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_condicion_venta.FormattingEnabled = True
        Me.txtTipo_condicion_venta.Location = New System.Drawing.Point(169, 170)
        Me.txtTipo_condicion_venta.Name = "txtTipo_condicion_venta"
        Me.txtTipo_condicion_venta.Size = New System.Drawing.Size(421, 21)
        Me.txtTipo_condicion_venta.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(10, 173)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 13)
        Me.Label5.TabIndex = 10071
        Me.Label5.Text = "CONDICION DE VENTA"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(6, 99)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(109, 13)
        Me.Label7.TabIndex = 10073
        Me.Label7.Text = "Nº DE INSC. EN IIBB"
        '
        'txtNumero_insciibb
        '
        Me.txtNumero_insciibb.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNumero_insciibb.Location = New System.Drawing.Point(164, 94)
        Me.txtNumero_insciibb.MaxLength = 15
        Me.txtNumero_insciibb.Name = "txtNumero_insciibb"
        Me.txtNumero_insciibb.Size = New System.Drawing.Size(176, 20)
        Me.txtNumero_insciibb.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(10, 199)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 10075
        Me.Label8.Text = "TELEFONO"
        '
        'txtTe
        '
        Me.txtTe.Location = New System.Drawing.Point(169, 197)
        Me.txtTe.MaxLength = 50
        Me.txtTe.Name = "txtTe"
        Me.txtTe.Size = New System.Drawing.Size(421, 20)
        Me.txtTe.TabIndex = 15
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(468, 59)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 13)
        Me.Label19.TabIndex = 10110
        Me.Label19.Text = "DPTO"
        '
        'txtDpto
        '
        Me.txtDpto.Location = New System.Drawing.Point(528, 56)
        Me.txtDpto.MaxLength = 5
        Me.txtDpto.Name = "txtDpto"
        Me.txtDpto.Size = New System.Drawing.Size(62, 20)
        Me.txtDpto.TabIndex = 10
        '
        'txtPiso
        '
        Me.txtPiso.Location = New System.Drawing.Point(377, 56)
        Me.txtPiso.MaxLength = 5
        Me.txtPiso.Name = "txtPiso"
        Me.txtPiso.Size = New System.Drawing.Size(81, 20)
        Me.txtPiso.TabIndex = 9
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(328, 59)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 13)
        Me.Label18.TabIndex = 10109
        Me.Label18.Text = "PISO"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(10, 63)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(50, 13)
        Me.Label17.TabIndex = 10108
        Me.Label17.Text = "Nº CASA"
        '
        'txtNumero_casa
        '
        Me.txtNumero_casa.Location = New System.Drawing.Point(169, 56)
        Me.txtNumero_casa.MaxLength = 6
        Me.txtNumero_casa.Name = "txtNumero_casa"
        Me.txtNumero_casa.Size = New System.Drawing.Size(62, 20)
        Me.txtNumero_casa.TabIndex = 8
        '
        'txtCodigo_lista_precios
        '
        Me.txtCodigo_lista_precios.Location = New System.Drawing.Point(169, 308)
        Me.txtCodigo_lista_precios.Name = "txtCodigo_lista_precios"
        Me.txtCodigo_lista_precios.Size = New System.Drawing.Size(66, 20)
        Me.txtCodigo_lista_precios.TabIndex = 18
        '
        'txtDescripcion_lista_precios
        '
        Me.txtDescripcion_lista_precios.BackColor = System.Drawing.Color.White
        Me.txtDescripcion_lista_precios.Location = New System.Drawing.Point(268, 308)
        Me.txtDescripcion_lista_precios.Name = "txtDescripcion_lista_precios"
        Me.txtDescripcion_lista_precios.Size = New System.Drawing.Size(323, 20)
        Me.txtDescripcion_lista_precios.TabIndex = 10173
        Me.txtDescripcion_lista_precios.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(10, 311)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 13)
        Me.Label13.TabIndex = 10172
        Me.Label13.Text = "LISTA DE PRECIOS"
        '
        'txtTipo_condicion_iibb
        '
        Me.txtTipo_condicion_iibb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_condicion_iibb.FormattingEnabled = True
        Me.txtTipo_condicion_iibb.Location = New System.Drawing.Point(164, 64)
        Me.txtTipo_condicion_iibb.Name = "txtTipo_condicion_iibb"
        Me.txtTipo_condicion_iibb.Size = New System.Drawing.Size(421, 21)
        Me.txtTipo_condicion_iibb.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(6, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 13)
        Me.Label14.TabIndex = 10175
        Me.Label14.Text = "CONDICION EN IIBB"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageGeneral)
        Me.TabControl1.Controls.Add(Me.TabPageImpuestos)
        Me.TabControl1.Controls.Add(Me.TabPageTipoCuentaCorriente)
        Me.TabControl1.Controls.Add(Me.TabPageOtros)
        Me.TabControl1.Location = New System.Drawing.Point(15, 100)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(616, 400)
        Me.TabControl1.TabIndex = 4
        Me.TabControl1.TabStop = False
        '
        'TabPageGeneral
        '
        Me.TabPageGeneral.Controls.Add(Me.txtContacto)
        Me.TabPageGeneral.Controls.Add(Me.Label30)
        Me.TabPageGeneral.Controls.Add(Me.Label22)
        Me.TabPageGeneral.Controls.Add(Me.txtPorcentaje_descuento)
        Me.TabPageGeneral.Controls.Add(Me.Label21)
        Me.TabPageGeneral.Controls.Add(Me.Label20)
        Me.TabPageGeneral.Controls.Add(Me.txtCalle)
        Me.TabPageGeneral.Controls.Add(Me.txtCodigo_lista_precios)
        Me.TabPageGeneral.Controls.Add(Me.Label9)
        Me.TabPageGeneral.Controls.Add(Me.cmdBuscarListaPrecios)
        Me.TabPageGeneral.Controls.Add(Me.txtLocalidad)
        Me.TabPageGeneral.Controls.Add(Me.txtDescripcion_lista_precios)
        Me.TabPageGeneral.Controls.Add(Me.Label10)
        Me.TabPageGeneral.Controls.Add(Me.Label13)
        Me.TabPageGeneral.Controls.Add(Me.txtCP)
        Me.TabPageGeneral.Controls.Add(Me.Label19)
        Me.TabPageGeneral.Controls.Add(Me.Label11)
        Me.TabPageGeneral.Controls.Add(Me.txtDpto)
        Me.TabPageGeneral.Controls.Add(Me.Label12)
        Me.TabPageGeneral.Controls.Add(Me.txtPiso)
        Me.TabPageGeneral.Controls.Add(Me.txtMail)
        Me.TabPageGeneral.Controls.Add(Me.Label18)
        Me.TabPageGeneral.Controls.Add(Me.txtCodigo_provincia)
        Me.TabPageGeneral.Controls.Add(Me.Label17)
        Me.TabPageGeneral.Controls.Add(Me.Label6)
        Me.TabPageGeneral.Controls.Add(Me.txtNumero_casa)
        Me.TabPageGeneral.Controls.Add(Me.Label5)
        Me.TabPageGeneral.Controls.Add(Me.Label8)
        Me.TabPageGeneral.Controls.Add(Me.txtTipo_condicion_venta)
        Me.TabPageGeneral.Controls.Add(Me.txtTe)
        Me.TabPageGeneral.Location = New System.Drawing.Point(4, 22)
        Me.TabPageGeneral.Name = "TabPageGeneral"
        Me.TabPageGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageGeneral.Size = New System.Drawing.Size(608, 374)
        Me.TabPageGeneral.TabIndex = 0
        Me.TabPageGeneral.Text = "General"
        Me.TabPageGeneral.UseVisualStyleBackColor = True
        '
        'txtContacto
        '
        Me.txtContacto.Location = New System.Drawing.Point(169, 249)
        Me.txtContacto.MaxLength = 255
        Me.txtContacto.Name = "txtContacto"
        Me.txtContacto.Size = New System.Drawing.Size(421, 20)
        Me.txtContacto.TabIndex = 17
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(10, 251)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(66, 13)
        Me.Label30.TabIndex = 10182
        Me.Label30.Text = "CONTACTO"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.SteelBlue
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label22.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(2, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(603, 23)
        Me.Label22.TabIndex = 10181
        Me.Label22.Text = "Domicilio, telefono y e-mail"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPorcentaje_descuento
        '
        Me.txtPorcentaje_descuento.Location = New System.Drawing.Point(169, 335)
        Me.txtPorcentaje_descuento.Name = "txtPorcentaje_descuento"
        Me.txtPorcentaje_descuento.Size = New System.Drawing.Size(92, 20)
        Me.txtPorcentaje_descuento.TabIndex = 19
        Me.txtPorcentaje_descuento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.SteelBlue
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label21.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(3, 277)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(603, 23)
        Me.Label21.TabIndex = 10179
        Me.Label21.Text = "Precios de venta"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(11, 338)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(85, 13)
        Me.Label20.TabIndex = 10175
        Me.Label20.Text = "% DESCUENTO"
        '
        'cmdBuscarListaPrecios
        '
        Me.cmdBuscarListaPrecios.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarListaPrecios.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscarListaPrecios.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarListaPrecios.FlatAppearance.BorderSize = 0
        Me.cmdBuscarListaPrecios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarListaPrecios.ImageKey = "CP 09.ico"
        Me.cmdBuscarListaPrecios.Location = New System.Drawing.Point(241, 308)
        Me.cmdBuscarListaPrecios.Name = "cmdBuscarListaPrecios"
        Me.cmdBuscarListaPrecios.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarListaPrecios.TabIndex = 10174
        Me.cmdBuscarListaPrecios.TabStop = False
        Me.cmdBuscarListaPrecios.UseVisualStyleBackColor = False
        '
        'TabPageImpuestos
        '
        Me.TabPageImpuestos.Controls.Add(Me.TabControl2)
        Me.TabPageImpuestos.Location = New System.Drawing.Point(4, 22)
        Me.TabPageImpuestos.Name = "TabPageImpuestos"
        Me.TabPageImpuestos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageImpuestos.Size = New System.Drawing.Size(608, 374)
        Me.TabPageImpuestos.TabIndex = 1
        Me.TabPageImpuestos.Text = "Impuestos"
        Me.TabPageImpuestos.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPageCategoriaImpuesto)
        Me.TabControl2.Controls.Add(Me.TabPageExclusionImpuestos)
        Me.TabControl2.Location = New System.Drawing.Point(6, 6)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(599, 326)
        Me.TabControl2.TabIndex = 10187
        '
        'TabPageCategoriaImpuesto
        '
        Me.TabPageCategoriaImpuesto.Controls.Add(Me.Label23)
        Me.TabPageCategoriaImpuesto.Controls.Add(Me.Label3)
        Me.TabPageCategoriaImpuesto.Controls.Add(Me.Label7)
        Me.TabPageCategoriaImpuesto.Controls.Add(Me.txtNumero_insciibb)
        Me.TabPageCategoriaImpuesto.Controls.Add(Me.txtCondicion_iva)
        Me.TabPageCategoriaImpuesto.Controls.Add(Me.Label14)
        Me.TabPageCategoriaImpuesto.Controls.Add(Me.txtTipo_condicion_iibb)
        Me.TabPageCategoriaImpuesto.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCategoriaImpuesto.Name = "TabPageCategoriaImpuesto"
        Me.TabPageCategoriaImpuesto.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCategoriaImpuesto.Size = New System.Drawing.Size(591, 300)
        Me.TabPageCategoriaImpuesto.TabIndex = 0
        Me.TabPageCategoriaImpuesto.Text = "Categoría"
        Me.TabPageCategoriaImpuesto.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.BackColor = System.Drawing.Color.SteelBlue
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(0, 11)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(585, 23)
        Me.Label23.TabIndex = 10182
        Me.Label23.Text = "Categoría IVA e IIBB"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageExclusionImpuestos
        '
        Me.TabPageExclusionImpuestos.Controls.Add(Me.Panel5)
        Me.TabPageExclusionImpuestos.Controls.Add(Me.Panel2)
        Me.TabPageExclusionImpuestos.Controls.Add(Me.dgImpuestos)
        Me.TabPageExclusionImpuestos.Controls.Add(Me.Label15)
        Me.TabPageExclusionImpuestos.Location = New System.Drawing.Point(4, 22)
        Me.TabPageExclusionImpuestos.Name = "TabPageExclusionImpuestos"
        Me.TabPageExclusionImpuestos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageExclusionImpuestos.Size = New System.Drawing.Size(591, 300)
        Me.TabPageExclusionImpuestos.TabIndex = 1
        Me.TabPageExclusionImpuestos.Text = "Exclusión de Impuestos"
        Me.TabPageExclusionImpuestos.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LightGray
        Me.Panel5.Location = New System.Drawing.Point(3, 37)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(589, 1)
        Me.Panel5.TabIndex = 10182
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Maroon
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Location = New System.Drawing.Point(3, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(582, 25)
        Me.Panel2.TabIndex = 10186
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(220, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(152, 13)
        Me.Label16.TabIndex = 10184
        Me.Label16.Text = "EXCLUSION DE IMPUESTOS"
        '
        'dgImpuestos
        '
        Me.dgImpuestos.AllowUserToAddRows = False
        Me.dgImpuestos.AllowUserToDeleteRows = False
        Me.dgImpuestos.BackgroundColor = System.Drawing.Color.White
        Me.dgImpuestos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgImpuestos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgImpuestos.ColumnHeadersVisible = False
        Me.dgImpuestos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.dgImpuestos.Location = New System.Drawing.Point(3, 44)
        Me.dgImpuestos.Name = "dgImpuestos"
        Me.dgImpuestos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgImpuestos.Size = New System.Drawing.Size(582, 206)
        Me.dgImpuestos.TabIndex = 10183
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "EXCLUIR"
        Me.DataGridViewCheckBoxColumn1.HeaderText = ""
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Width = 40
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "CODIGO"
        Me.DataGridViewTextBoxColumn1.HeaderText = "CODIGO"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "DESCRIPCION"
        Me.DataGridViewTextBoxColumn2.HeaderText = "DESCRIPCION"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 300
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = ""
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 500
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(3, 253)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(582, 39)
        Me.Label15.TabIndex = 10185
        Me.Label15.Text = resources.GetString("Label15.Text")
        '
        'TabPageTipoCuentaCorriente
        '
        Me.TabPageTipoCuentaCorriente.Controls.Add(Me.txtPorcentaje_recargo_ctacte)
        Me.TabPageTipoCuentaCorriente.Controls.Add(Me.Label29)
        Me.TabPageTipoCuentaCorriente.Controls.Add(Me.Label28)
        Me.TabPageTipoCuentaCorriente.Controls.Add(Me.Label27)
        Me.TabPageTipoCuentaCorriente.Controls.Add(Me.txtImporte_credito)
        Me.TabPageTipoCuentaCorriente.Controls.Add(Me.Label24)
        Me.TabPageTipoCuentaCorriente.Controls.Add(Me.Label26)
        Me.TabPageTipoCuentaCorriente.Controls.Add(Me.txtTipo_cuenta_corriente)
        Me.TabPageTipoCuentaCorriente.Controls.Add(Me.Label25)
        Me.TabPageTipoCuentaCorriente.Location = New System.Drawing.Point(4, 22)
        Me.TabPageTipoCuentaCorriente.Name = "TabPageTipoCuentaCorriente"
        Me.TabPageTipoCuentaCorriente.Size = New System.Drawing.Size(608, 374)
        Me.TabPageTipoCuentaCorriente.TabIndex = 2
        Me.TabPageTipoCuentaCorriente.Text = "Tipo cuenta corriente"
        Me.TabPageTipoCuentaCorriente.UseVisualStyleBackColor = True
        '
        'txtPorcentaje_recargo_ctacte
        '
        Me.txtPorcentaje_recargo_ctacte.Location = New System.Drawing.Point(179, 200)
        Me.txtPorcentaje_recargo_ctacte.Name = "txtPorcentaje_recargo_ctacte"
        Me.txtPorcentaje_recargo_ctacte.Size = New System.Drawing.Size(92, 20)
        Me.txtPorcentaje_recargo_ctacte.TabIndex = 20
        Me.txtPorcentaje_recargo_ctacte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(7, 203)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(166, 13)
        Me.Label29.TabIndex = 10183
        Me.Label29.Text = "% RECARGO POR VTA CTACTE"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(3, 118)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(600, 39)
        Me.Label28.TabIndex = 10185
        Me.Label28.Text = "Establezca el importe máximo admitido como deuda en cuenta corriente. En caso de q" & _
    "ue no desee establecer un límite indique cero (0.00)."
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(0, 82)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(603, 23)
        Me.Label27.TabIndex = 10184
        Me.Label27.Text = "Límite de crédito"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtImporte_credito
        '
        Me.txtImporte_credito.Location = New System.Drawing.Point(151, 160)
        Me.txtImporte_credito.Name = "txtImporte_credito"
        Me.txtImporte_credito.Size = New System.Drawing.Size(112, 20)
        Me.txtImporte_credito.TabIndex = 1
        Me.txtImporte_credito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(7, 163)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(107, 13)
        Me.Label24.TabIndex = 10182
        Me.Label24.Text = "IMPORTE CREDITO"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(7, 34)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(79, 13)
        Me.Label26.TabIndex = 10183
        Me.Label26.Text = "TIPO CUENTA"
        '
        'txtTipo_cuenta_corriente
        '
        Me.txtTipo_cuenta_corriente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_cuenta_corriente.FormattingEnabled = True
        Me.txtTipo_cuenta_corriente.Location = New System.Drawing.Point(151, 31)
        Me.txtTipo_cuenta_corriente.Name = "txtTipo_cuenta_corriente"
        Me.txtTipo_cuenta_corriente.Size = New System.Drawing.Size(443, 21)
        Me.txtTipo_cuenta_corriente.TabIndex = 0
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(0, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(603, 23)
        Me.Label25.TabIndex = 10182
        Me.Label25.Text = "Cuenta corriente"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageOtros
        '
        Me.TabPageOtros.Controls.Add(Me.txtObservaciones)
        Me.TabPageOtros.Controls.Add(Me.Label32)
        Me.TabPageOtros.Controls.Add(Me.txtNombreGrupo1)
        Me.TabPageOtros.Controls.Add(Me.Label31)
        Me.TabPageOtros.Location = New System.Drawing.Point(4, 22)
        Me.TabPageOtros.Name = "TabPageOtros"
        Me.TabPageOtros.Size = New System.Drawing.Size(608, 374)
        Me.TabPageOtros.TabIndex = 3
        Me.TabPageOtros.Text = "Otros"
        Me.TabPageOtros.UseVisualStyleBackColor = True
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Location = New System.Drawing.Point(10, 110)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(584, 250)
        Me.txtObservaciones.TabIndex = 10252
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Location = New System.Drawing.Point(7, 83)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(587, 23)
        Me.Label32.TabIndex = 10251
        Me.Label32.Text = "Observaciones"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNombreGrupo1
        '
        Me.txtNombreGrupo1.FormattingEnabled = True
        Me.txtNombreGrupo1.Location = New System.Drawing.Point(10, 38)
        Me.txtNombreGrupo1.MaxLength = 50
        Me.txtNombreGrupo1.Name = "txtNombreGrupo1"
        Me.txtNombreGrupo1.Size = New System.Drawing.Size(584, 21)
        Me.txtNombreGrupo1.TabIndex = 10250
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Location = New System.Drawing.Point(7, 12)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(587, 23)
        Me.Label31.TabIndex = 10249
        Me.Label31.Text = "Grupo 1"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkAdmite_documento_repetido
        '
        Me.chkAdmite_documento_repetido.AutoSize = True
        Me.chkAdmite_documento_repetido.Location = New System.Drawing.Point(420, 12)
        Me.chkAdmite_documento_repetido.Name = "chkAdmite_documento_repetido"
        Me.chkAdmite_documento_repetido.Size = New System.Drawing.Size(207, 17)
        Me.chkAdmite_documento_repetido.TabIndex = 102
        Me.chkAdmite_documento_repetido.Text = "&Admite duplicar número de documento"
        Me.chkAdmite_documento_repetido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAdmite_documento_repetido.UseVisualStyleBackColor = True
        '
        'frmArchivos_clientes_grabar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(642, 575)
        Me.Controls.Add(Me.chkAdmite_documento_repetido)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txtNumero_documento)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtTipo_documento)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNumero)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmArchivos_clientes_grabar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cliente"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageGeneral.ResumeLayout(False)
        Me.TabPageGeneral.PerformLayout()
        Me.TabPageImpuestos.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPageCategoriaImpuesto.ResumeLayout(False)
        Me.TabPageCategoriaImpuesto.PerformLayout()
        Me.TabPageExclusionImpuestos.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dgImpuestos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageTipoCuentaCorriente.ResumeLayout(False)
        Me.TabPageTipoCuentaCorriente.PerformLayout()
        Me.TabPageOtros.ResumeLayout(False)
        Me.TabPageOtros.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdGrabar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCondicion_iva As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_documento As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_documento As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCP As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtLocalidad As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCalle As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigo_provincia As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtMail As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtTipo_condicion_venta As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_insciibb As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTe As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtDpto As System.Windows.Forms.TextBox
    Friend WithEvents txtPiso As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_casa As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigo_lista_precios As System.Windows.Forms.TextBox
    Friend WithEvents cmdBuscarListaPrecios As System.Windows.Forms.Button
    Friend WithEvents txtDescripcion_lista_precios As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_condicion_iibb As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageGeneral As System.Windows.Forms.TabPage
    Friend WithEvents TabPageImpuestos As System.Windows.Forms.TabPage
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents dgImpuestos As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageCategoriaImpuesto As System.Windows.Forms.TabPage
    Friend WithEvents TabPageExclusionImpuestos As System.Windows.Forms.TabPage
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtPorcentaje_descuento As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents chkAdmite_documento_repetido As System.Windows.Forms.CheckBox
    Friend WithEvents txtImporte_credito As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TabPageTipoCuentaCorriente As System.Windows.Forms.TabPage
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_cuenta_corriente As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtPorcentaje_recargo_ctacte As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtContacto As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TabPageOtros As System.Windows.Forms.TabPage
    Friend WithEvents txtNombreGrupo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
End Class
