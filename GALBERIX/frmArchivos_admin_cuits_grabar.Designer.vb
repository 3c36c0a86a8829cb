<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_admin_cuits_grabar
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
        Me.components = New System.ComponentModel.Container()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCuit = New System.Windows.Forms.TextBox()
        Me.txtCondicion_iva = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNumero_ingresos_brutos = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFecha_inicio_actividad = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtActividad = New System.Windows.Forms.TextBox()
        Me.txtDomicilio = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtLocalidad = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCP = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtLeyenda_factura1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtLeyenda_factura2 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtLeyenda_contacto1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtLeyenda_contacto2 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCodigo_provincia = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtNumero_inscripcion_rpc = New System.Windows.Forms.TextBox()
        Me.txtLeyenda_otros1 = New System.Windows.Forms.TextBox()
        Me.txtNumero_cbu = New System.Windows.Forms.TextBox()
        Me.txtAlias_cbu = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageGeneral = New System.Windows.Forms.TabPage()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtTipo_ingresos_brutos = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TabPageDomicilio = New System.Windows.Forms.TabPage()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtSector = New System.Windows.Forms.TextBox()
        Me.txtManzana = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtTorre = New System.Windows.Forms.TextBox()
        Me.txtCalle = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDpto = New System.Windows.Forms.TextBox()
        Me.txtPiso = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtNumero_casa = New System.Windows.Forms.TextBox()
        Me.TabPageLeyendas = New System.Windows.Forms.TabPage()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtDomicilio2 = New System.Windows.Forms.TextBox()
        Me.TabPageYerbaMate = New System.Windows.Forms.TabPage()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtNumero_operador_inym = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtLeyenda_obligada_facturas_a = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageGeneral.SuspendLayout()
        Me.TabPageDomicilio.SuspendLayout()
        Me.TabPageLeyendas.SuspendLayout()
        Me.TabPageYerbaMate.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(13, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "NOMBRE"
        '
        'txtNombre
        '
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Location = New System.Drawing.Point(156, 20)
        Me.txtNombre.MaxLength = 80
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(422, 20)
        Me.txtNombre.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(13, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "CUIT"
        '
        'txtCuit
        '
        Me.txtCuit.Location = New System.Drawing.Point(156, 51)
        Me.txtCuit.MaxLength = 11
        Me.txtCuit.Name = "txtCuit"
        Me.txtCuit.Size = New System.Drawing.Size(125, 20)
        Me.txtCuit.TabIndex = 1
        '
        'txtCondicion_iva
        '
        Me.txtCondicion_iva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCondicion_iva.FormattingEnabled = True
        Me.txtCondicion_iva.Location = New System.Drawing.Point(156, 125)
        Me.txtCondicion_iva.Name = "txtCondicion_iva"
        Me.txtCondicion_iva.Size = New System.Drawing.Size(421, 21)
        Me.txtCondicion_iva.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(13, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "CONDICION IVA"
        '
        'txtNumero_ingresos_brutos
        '
        Me.txtNumero_ingresos_brutos.Location = New System.Drawing.Point(156, 152)
        Me.txtNumero_ingresos_brutos.MaxLength = 15
        Me.txtNumero_ingresos_brutos.Name = "txtNumero_ingresos_brutos"
        Me.txtNumero_ingresos_brutos.Size = New System.Drawing.Size(125, 20)
        Me.txtNumero_ingresos_brutos.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(13, 155)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Nº INGRESOS BRUTOS"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(13, 183)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(140, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "FECHA DE INICIO DE ACT."
        '
        'txtFecha_inicio_actividad
        '
        Me.txtFecha_inicio_actividad.Location = New System.Drawing.Point(156, 178)
        Me.txtFecha_inicio_actividad.Mask = "00/00/0000"
        Me.txtFecha_inicio_actividad.Name = "txtFecha_inicio_actividad"
        Me.txtFecha_inicio_actividad.Size = New System.Drawing.Size(82, 20)
        Me.txtFecha_inicio_actividad.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(13, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "ACTIVIDAD"
        '
        'txtActividad
        '
        Me.txtActividad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtActividad.Location = New System.Drawing.Point(156, 205)
        Me.txtActividad.MaxLength = 128
        Me.txtActividad.Name = "txtActividad"
        Me.txtActividad.Size = New System.Drawing.Size(422, 20)
        Me.txtActividad.TabIndex = 6
        '
        'txtDomicilio
        '
        Me.txtDomicilio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDomicilio.Location = New System.Drawing.Point(154, 53)
        Me.txtDomicilio.MaxLength = 50
        Me.txtDomicilio.Name = "txtDomicilio"
        Me.txtDomicilio.Size = New System.Drawing.Size(421, 20)
        Me.txtDomicilio.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(11, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(127, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "DOMICILIO RENGLON 1"
        '
        'txtLocalidad
        '
        Me.txtLocalidad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocalidad.Location = New System.Drawing.Point(162, 160)
        Me.txtLocalidad.MaxLength = 50
        Me.txtLocalidad.Name = "txtLocalidad"
        Me.txtLocalidad.Size = New System.Drawing.Size(289, 20)
        Me.txtLocalidad.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(11, 167)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "LOCALIDAD"
        '
        'txtCP
        '
        Me.txtCP.Location = New System.Drawing.Point(521, 160)
        Me.txtCP.MaxLength = 6
        Me.txtCP.Name = "txtCP"
        Me.txtCP.Size = New System.Drawing.Size(62, 20)
        Me.txtCP.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(461, 163)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 13)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "CP"
        '
        'txtLeyenda_factura1
        '
        Me.txtLeyenda_factura1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLeyenda_factura1.Location = New System.Drawing.Point(155, 154)
        Me.txtLeyenda_factura1.MaxLength = 80
        Me.txtLeyenda_factura1.Name = "txtLeyenda_factura1"
        Me.txtLeyenda_factura1.Size = New System.Drawing.Size(422, 20)
        Me.txtLeyenda_factura1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtLeyenda_factura1, "ej: ESTUDIO CONTABLE")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(12, 161)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(125, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "LEYENDA FACTURA (1)"
        '
        'txtLeyenda_factura2
        '
        Me.txtLeyenda_factura2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLeyenda_factura2.Location = New System.Drawing.Point(155, 183)
        Me.txtLeyenda_factura2.MaxLength = 80
        Me.txtLeyenda_factura2.Name = "txtLeyenda_factura2"
        Me.txtLeyenda_factura2.Size = New System.Drawing.Size(422, 20)
        Me.txtLeyenda_factura2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtLeyenda_factura2, "ej: IMPUESTOS-SUELDOS-CONTABILIDAD")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(12, 190)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(125, 13)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "LEYENDA FACTURA (2)"
        '
        'txtLeyenda_contacto1
        '
        Me.txtLeyenda_contacto1.Location = New System.Drawing.Point(155, 255)
        Me.txtLeyenda_contacto1.MaxLength = 60
        Me.txtLeyenda_contacto1.Name = "txtLeyenda_contacto1"
        Me.txtLeyenda_contacto1.Size = New System.Drawing.Size(422, 20)
        Me.txtLeyenda_contacto1.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtLeyenda_contacto1, "ej: email:mimail@mihost.com.ar")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(12, 262)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(134, 13)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "LEYENDA CONTACTO (1)"
        '
        'txtLeyenda_contacto2
        '
        Me.txtLeyenda_contacto2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLeyenda_contacto2.Location = New System.Drawing.Point(155, 285)
        Me.txtLeyenda_contacto2.MaxLength = 60
        Me.txtLeyenda_contacto2.Name = "txtLeyenda_contacto2"
        Me.txtLeyenda_contacto2.Size = New System.Drawing.Size(421, 20)
        Me.txtLeyenda_contacto2.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtLeyenda_contacto2, "ej: TE/FAX: 123654/1548979")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(12, 290)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(134, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "LEYENDA CONTACTO (2)"
        '
        'txtCodigo_provincia
        '
        Me.txtCodigo_provincia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_provincia.FormattingEnabled = True
        Me.txtCodigo_provincia.Location = New System.Drawing.Point(162, 189)
        Me.txtCodigo_provincia.Name = "txtCodigo_provincia"
        Me.txtCodigo_provincia.Size = New System.Drawing.Size(421, 21)
        Me.txtCodigo_provincia.TabIndex = 9
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(11, 196)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 13)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "PROVINCIA"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Location = New System.Drawing.Point(0, 455)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(632, 43)
        Me.Panel2.TabIndex = 10095
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(517, 8)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAceptar.Location = New System.Drawing.Point(411, 8)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(100, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 499)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(632, 24)
        Me.StatusStrip1.TabIndex = 10096
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(72, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'txtNumero_inscripcion_rpc
        '
        Me.txtNumero_inscripcion_rpc.Location = New System.Drawing.Point(156, 231)
        Me.txtNumero_inscripcion_rpc.MaxLength = 13
        Me.txtNumero_inscripcion_rpc.Name = "txtNumero_inscripcion_rpc"
        Me.txtNumero_inscripcion_rpc.Size = New System.Drawing.Size(125, 20)
        Me.txtNumero_inscripcion_rpc.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtNumero_inscripcion_rpc, "Nº de inscripción en el registro público de comercio")
        '
        'txtLeyenda_otros1
        '
        Me.txtLeyenda_otros1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLeyenda_otros1.Location = New System.Drawing.Point(154, 314)
        Me.txtLeyenda_otros1.MaxLength = 80
        Me.txtLeyenda_otros1.Name = "txtLeyenda_otros1"
        Me.txtLeyenda_otros1.Size = New System.Drawing.Size(422, 20)
        Me.txtLeyenda_otros1.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtLeyenda_otros1, "Este item se imprime en la cabecera de los comprobantes. Puede usarlo para incluir" & _
        " leyendas obligadas por los entes recaudadores.")
        '
        'txtNumero_cbu
        '
        Me.txtNumero_cbu.Location = New System.Drawing.Point(156, 296)
        Me.txtNumero_cbu.MaxLength = 22
        Me.txtNumero_cbu.Name = "txtNumero_cbu"
        Me.txtNumero_cbu.Size = New System.Drawing.Size(149, 20)
        Me.txtNumero_cbu.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtNumero_cbu, "Nº de inscripción en el registro público de comercio")
        '
        'txtAlias_cbu
        '
        Me.txtAlias_cbu.Location = New System.Drawing.Point(156, 322)
        Me.txtAlias_cbu.MaxLength = 255
        Me.txtAlias_cbu.Name = "txtAlias_cbu"
        Me.txtAlias_cbu.Size = New System.Drawing.Size(422, 20)
        Me.txtAlias_cbu.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtAlias_cbu, "Nº de inscripción en el registro público de comercio")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(13, 234)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 13)
        Me.Label14.TabIndex = 10101
        Me.Label14.Text = "Nº INSCIP. RPC"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(11, 316)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(113, 13)
        Me.Label17.TabIndex = 10106
        Me.Label17.Text = "LEYENDA OTROS (1)"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageGeneral)
        Me.TabControl1.Controls.Add(Me.TabPageDomicilio)
        Me.TabControl1.Controls.Add(Me.TabPageLeyendas)
        Me.TabControl1.Controls.Add(Me.TabPageYerbaMate)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(608, 437)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabStop = False
        '
        'TabPageGeneral
        '
        Me.TabPageGeneral.Controls.Add(Me.Label35)
        Me.TabPageGeneral.Controls.Add(Me.txtTipo_ingresos_brutos)
        Me.TabPageGeneral.Controls.Add(Me.txtAlias_cbu)
        Me.TabPageGeneral.Controls.Add(Me.Label34)
        Me.TabPageGeneral.Controls.Add(Me.txtNumero_cbu)
        Me.TabPageGeneral.Controls.Add(Me.Label33)
        Me.TabPageGeneral.Controls.Add(Me.Label32)
        Me.TabPageGeneral.Controls.Add(Me.Label29)
        Me.TabPageGeneral.Controls.Add(Me.txtNombre)
        Me.TabPageGeneral.Controls.Add(Me.txtNumero_inscripcion_rpc)
        Me.TabPageGeneral.Controls.Add(Me.Label2)
        Me.TabPageGeneral.Controls.Add(Me.Label14)
        Me.TabPageGeneral.Controls.Add(Me.Label1)
        Me.TabPageGeneral.Controls.Add(Me.txtCuit)
        Me.TabPageGeneral.Controls.Add(Me.Label3)
        Me.TabPageGeneral.Controls.Add(Me.txtActividad)
        Me.TabPageGeneral.Controls.Add(Me.txtCondicion_iva)
        Me.TabPageGeneral.Controls.Add(Me.Label6)
        Me.TabPageGeneral.Controls.Add(Me.Label4)
        Me.TabPageGeneral.Controls.Add(Me.txtFecha_inicio_actividad)
        Me.TabPageGeneral.Controls.Add(Me.txtNumero_ingresos_brutos)
        Me.TabPageGeneral.Controls.Add(Me.Label5)
        Me.TabPageGeneral.Location = New System.Drawing.Point(4, 22)
        Me.TabPageGeneral.Name = "TabPageGeneral"
        Me.TabPageGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageGeneral.Size = New System.Drawing.Size(600, 349)
        Me.TabPageGeneral.TabIndex = 0
        Me.TabPageGeneral.Text = "General"
        Me.TabPageGeneral.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(320, 155)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(69, 13)
        Me.Label35.TabIndex = 10262
        Me.Label35.Text = "CATEGORIA"
        '
        'txtTipo_ingresos_brutos
        '
        Me.txtTipo_ingresos_brutos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_ingresos_brutos.FormattingEnabled = True
        Me.txtTipo_ingresos_brutos.Location = New System.Drawing.Point(395, 152)
        Me.txtTipo_ingresos_brutos.Name = "txtTipo_ingresos_brutos"
        Me.txtTipo_ingresos_brutos.Size = New System.Drawing.Size(183, 21)
        Me.txtTipo_ingresos_brutos.TabIndex = 4
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(13, 325)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(69, 13)
        Me.Label34.TabIndex = 10260
        Me.Label34.Text = "ALICAS CBU"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(13, 299)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(62, 13)
        Me.Label33.TabIndex = 10258
        Me.Label33.Text = "Nº DE CBU"
        '
        'Label32
        '
        Me.Label32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Location = New System.Drawing.Point(13, 265)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(573, 23)
        Me.Label32.TabIndex = 10256
        Me.Label32.Text = "CBU necesario para Facturas de crédito"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Location = New System.Drawing.Point(13, 86)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(573, 23)
        Me.Label29.TabIndex = 10255
        Me.Label29.Text = "Datos impositivos"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageDomicilio
        '
        Me.TabPageDomicilio.Controls.Add(Me.Label22)
        Me.TabPageDomicilio.Controls.Add(Me.Label25)
        Me.TabPageDomicilio.Controls.Add(Me.txtSector)
        Me.TabPageDomicilio.Controls.Add(Me.txtManzana)
        Me.TabPageDomicilio.Controls.Add(Me.Label24)
        Me.TabPageDomicilio.Controls.Add(Me.Label23)
        Me.TabPageDomicilio.Controls.Add(Me.txtTorre)
        Me.TabPageDomicilio.Controls.Add(Me.txtCalle)
        Me.TabPageDomicilio.Controls.Add(Me.Label18)
        Me.TabPageDomicilio.Controls.Add(Me.Label19)
        Me.TabPageDomicilio.Controls.Add(Me.txtDpto)
        Me.TabPageDomicilio.Controls.Add(Me.txtPiso)
        Me.TabPageDomicilio.Controls.Add(Me.Label20)
        Me.TabPageDomicilio.Controls.Add(Me.Label21)
        Me.TabPageDomicilio.Controls.Add(Me.txtNumero_casa)
        Me.TabPageDomicilio.Controls.Add(Me.txtCodigo_provincia)
        Me.TabPageDomicilio.Controls.Add(Me.txtLocalidad)
        Me.TabPageDomicilio.Controls.Add(Me.Label9)
        Me.TabPageDomicilio.Controls.Add(Me.Label16)
        Me.TabPageDomicilio.Controls.Add(Me.Label8)
        Me.TabPageDomicilio.Controls.Add(Me.txtCP)
        Me.TabPageDomicilio.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDomicilio.Name = "TabPageDomicilio"
        Me.TabPageDomicilio.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDomicilio.Size = New System.Drawing.Size(600, 349)
        Me.TabPageDomicilio.TabIndex = 1
        Me.TabPageDomicilio.Text = "Domicilio comercial"
        Me.TabPageDomicilio.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Location = New System.Drawing.Point(11, 13)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(573, 23)
        Me.Label22.TabIndex = 10254
        Me.Label22.Text = "Dirección del establecimiento"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(11, 115)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(51, 13)
        Me.Label25.TabIndex = 10125
        Me.Label25.Text = "SECTOR"
        '
        'txtSector
        '
        Me.txtSector.Location = New System.Drawing.Point(163, 108)
        Me.txtSector.MaxLength = 6
        Me.txtSector.Name = "txtSector"
        Me.txtSector.Size = New System.Drawing.Size(62, 20)
        Me.txtSector.TabIndex = 4
        '
        'txtManzana
        '
        Me.txtManzana.Location = New System.Drawing.Point(522, 112)
        Me.txtManzana.MaxLength = 5
        Me.txtManzana.Name = "txtManzana"
        Me.txtManzana.Size = New System.Drawing.Size(62, 20)
        Me.txtManzana.TabIndex = 6
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(439, 115)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 13)
        Me.Label24.TabIndex = 10123
        Me.Label24.Text = "MANZANA"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(282, 115)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(45, 13)
        Me.Label23.TabIndex = 10121
        Me.Label23.Text = "TORRE"
        '
        'txtTorre
        '
        Me.txtTorre.Location = New System.Drawing.Point(346, 112)
        Me.txtTorre.MaxLength = 5
        Me.txtTorre.Name = "txtTorre"
        Me.txtTorre.Size = New System.Drawing.Size(81, 20)
        Me.txtTorre.TabIndex = 5
        '
        'txtCalle
        '
        Me.txtCalle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCalle.Location = New System.Drawing.Point(162, 52)
        Me.txtCalle.MaxLength = 50
        Me.txtCalle.Name = "txtCalle"
        Me.txtCalle.Size = New System.Drawing.Size(422, 20)
        Me.txtCalle.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(11, 59)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 13)
        Me.Label18.TabIndex = 10111
        Me.Label18.Text = "CALLE"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(462, 81)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 13)
        Me.Label19.TabIndex = 10118
        Me.Label19.Text = "DPTO"
        '
        'txtDpto
        '
        Me.txtDpto.Location = New System.Drawing.Point(522, 78)
        Me.txtDpto.MaxLength = 5
        Me.txtDpto.Name = "txtDpto"
        Me.txtDpto.Size = New System.Drawing.Size(62, 20)
        Me.txtDpto.TabIndex = 3
        '
        'txtPiso
        '
        Me.txtPiso.Location = New System.Drawing.Point(346, 78)
        Me.txtPiso.MaxLength = 5
        Me.txtPiso.Name = "txtPiso"
        Me.txtPiso.Size = New System.Drawing.Size(81, 20)
        Me.txtPiso.TabIndex = 2
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(282, 81)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 13)
        Me.Label20.TabIndex = 10117
        Me.Label20.Text = "PISO"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(11, 85)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(50, 13)
        Me.Label21.TabIndex = 10116
        Me.Label21.Text = "Nº CASA"
        '
        'txtNumero_casa
        '
        Me.txtNumero_casa.Location = New System.Drawing.Point(163, 78)
        Me.txtNumero_casa.MaxLength = 6
        Me.txtNumero_casa.Name = "txtNumero_casa"
        Me.txtNumero_casa.Size = New System.Drawing.Size(62, 20)
        Me.txtNumero_casa.TabIndex = 1
        '
        'TabPageLeyendas
        '
        Me.TabPageLeyendas.Controls.Add(Me.txtLeyenda_obligada_facturas_a)
        Me.TabPageLeyendas.Controls.Add(Me.Label37)
        Me.TabPageLeyendas.Controls.Add(Me.Label36)
        Me.TabPageLeyendas.Controls.Add(Me.Label28)
        Me.TabPageLeyendas.Controls.Add(Me.Label27)
        Me.TabPageLeyendas.Controls.Add(Me.Label15)
        Me.TabPageLeyendas.Controls.Add(Me.Label26)
        Me.TabPageLeyendas.Controls.Add(Me.txtDomicilio2)
        Me.TabPageLeyendas.Controls.Add(Me.txtLeyenda_otros1)
        Me.TabPageLeyendas.Controls.Add(Me.Label7)
        Me.TabPageLeyendas.Controls.Add(Me.Label17)
        Me.TabPageLeyendas.Controls.Add(Me.txtDomicilio)
        Me.TabPageLeyendas.Controls.Add(Me.Label10)
        Me.TabPageLeyendas.Controls.Add(Me.txtLeyenda_factura1)
        Me.TabPageLeyendas.Controls.Add(Me.Label11)
        Me.TabPageLeyendas.Controls.Add(Me.txtLeyenda_factura2)
        Me.TabPageLeyendas.Controls.Add(Me.Label12)
        Me.TabPageLeyendas.Controls.Add(Me.txtLeyenda_contacto1)
        Me.TabPageLeyendas.Controls.Add(Me.txtLeyenda_contacto2)
        Me.TabPageLeyendas.Controls.Add(Me.Label13)
        Me.TabPageLeyendas.Location = New System.Drawing.Point(4, 22)
        Me.TabPageLeyendas.Name = "TabPageLeyendas"
        Me.TabPageLeyendas.Size = New System.Drawing.Size(600, 411)
        Me.TabPageLeyendas.TabIndex = 2
        Me.TabPageLeyendas.Text = "Leyendas en comprobantes"
        Me.TabPageLeyendas.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Location = New System.Drawing.Point(13, 119)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(564, 23)
        Me.Label28.TabIndex = 10255
        Me.Label28.Text = "En estas leyendas puede incluir texto libre indicando su especialidad u otro dato" & _
            " de interes."
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Location = New System.Drawing.Point(13, 218)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(564, 23)
        Me.Label27.TabIndex = 10254
        Me.Label27.Text = "En leyenda de factura puede colocar telefonos, e-mails y/o URL de web."
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Location = New System.Drawing.Point(12, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(564, 23)
        Me.Label15.TabIndex = 10253
        Me.Label15.Text = "Domicilio que imprime en comprobantes. Debajo de estos se imprimen localidad y pr" & _
            "ovincia."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(11, 82)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(127, 13)
        Me.Label26.TabIndex = 10108
        Me.Label26.Text = "DOMICILIO RENGLON 2"
        '
        'txtDomicilio2
        '
        Me.txtDomicilio2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDomicilio2.Location = New System.Drawing.Point(154, 79)
        Me.txtDomicilio2.MaxLength = 50
        Me.txtDomicilio2.Name = "txtDomicilio2"
        Me.txtDomicilio2.Size = New System.Drawing.Size(421, 20)
        Me.txtDomicilio2.TabIndex = 1
        '
        'TabPageYerbaMate
        '
        Me.TabPageYerbaMate.Controls.Add(Me.Label30)
        Me.TabPageYerbaMate.Controls.Add(Me.Label31)
        Me.TabPageYerbaMate.Controls.Add(Me.txtNumero_operador_inym)
        Me.TabPageYerbaMate.Location = New System.Drawing.Point(4, 22)
        Me.TabPageYerbaMate.Name = "TabPageYerbaMate"
        Me.TabPageYerbaMate.Size = New System.Drawing.Size(600, 349)
        Me.TabPageYerbaMate.TabIndex = 3
        Me.TabPageYerbaMate.Text = "Producción de Yerba Mate"
        Me.TabPageYerbaMate.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(6, 9)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(580, 20)
        Me.Label30.TabIndex = 10186
        Me.Label30.Text = "Datos del registro en INYM"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(14, 45)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(137, 13)
        Me.Label31.TabIndex = 10185
        Me.Label31.Text = "NÚMERO DE OPERADOR"
        '
        'txtNumero_operador_inym
        '
        Me.txtNumero_operador_inym.Location = New System.Drawing.Point(169, 41)
        Me.txtNumero_operador_inym.MaxLength = 10
        Me.txtNumero_operador_inym.Name = "txtNumero_operador_inym"
        Me.txtNumero_operador_inym.Size = New System.Drawing.Size(129, 20)
        Me.txtNumero_operador_inym.TabIndex = 10184
        '
        'Label36
        '
        Me.Label36.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.Location = New System.Drawing.Point(13, 343)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(564, 23)
        Me.Label36.TabIndex = 10256
        Me.Label36.Text = "Leyenda obligada en facturas A"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLeyenda_obligada_facturas_a
        '
        Me.txtLeyenda_obligada_facturas_a.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLeyenda_obligada_facturas_a.Location = New System.Drawing.Point(155, 379)
        Me.txtLeyenda_obligada_facturas_a.MaxLength = 50
        Me.txtLeyenda_obligada_facturas_a.Name = "txtLeyenda_obligada_facturas_a"
        Me.txtLeyenda_obligada_facturas_a.Size = New System.Drawing.Size(422, 20)
        Me.txtLeyenda_obligada_facturas_a.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtLeyenda_obligada_facturas_a, "Este item se imprime en la cabecera de los comprobantes. Puede usarlo para incluir" & _
        " leyendas obligadas por los entes recaudadores.")
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(12, 381)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(113, 13)
        Me.Label37.TabIndex = 10258
        Me.Label37.Text = "LEYENDA OTROS (1)"
        '
        'frmArchivos_admin_cuits_grabar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(632, 523)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmArchivos_admin_cuits_grabar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CUIT"
        Me.Panel2.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageGeneral.ResumeLayout(False)
        Me.TabPageGeneral.PerformLayout()
        Me.TabPageDomicilio.ResumeLayout(False)
        Me.TabPageDomicilio.PerformLayout()
        Me.TabPageLeyendas.ResumeLayout(False)
        Me.TabPageLeyendas.PerformLayout()
        Me.TabPageYerbaMate.ResumeLayout(False)
        Me.TabPageYerbaMate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCuit As System.Windows.Forms.TextBox
    Friend WithEvents txtCondicion_iva As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_ingresos_brutos As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_inicio_actividad As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtActividad As System.Windows.Forms.TextBox
    Friend WithEvents txtDomicilio As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLocalidad As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCP As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtLeyenda_factura1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtLeyenda_factura2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtLeyenda_contacto1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtLeyenda_contacto2 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_provincia As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtNumero_inscripcion_rpc As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtLeyenda_otros1 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageGeneral As System.Windows.Forms.TabPage
    Friend WithEvents TabPageDomicilio As System.Windows.Forms.TabPage
    Friend WithEvents txtCalle As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtDpto As System.Windows.Forms.TextBox
    Friend WithEvents txtPiso As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_casa As System.Windows.Forms.TextBox
    Friend WithEvents TabPageLeyendas As System.Windows.Forms.TabPage
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtTorre As System.Windows.Forms.TextBox
    Friend WithEvents txtManzana As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtSector As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtDomicilio2 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TabPageYerbaMate As System.Windows.Forms.TabPage
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_operador_inym As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero_cbu As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtAlias_cbu As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_ingresos_brutos As System.Windows.Forms.ComboBox
    Friend WithEvents txtLeyenda_obligada_facturas_a As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
End Class
