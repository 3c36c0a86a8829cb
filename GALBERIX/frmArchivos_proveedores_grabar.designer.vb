<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_proveedores_grabar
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtNumero_documento = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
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
        Me.txtCondicion_venta = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNumero_insciibb = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTe = New System.Windows.Forms.TextBox()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDpto = New System.Windows.Forms.TextBox()
        Me.txtPiso = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtNumero_casa = New System.Windows.Forms.TextBox()
        Me.txtTipo_documento = New System.Windows.Forms.ComboBox()
        Me.TabContro1 = New System.Windows.Forms.TabControl()
        Me.TabPageGeneral = New System.Windows.Forms.TabPage()
        Me.TabPageContabilidad = New System.Windows.Forms.TabPage()
        Me.txtDescripcion_imputacion = New System.Windows.Forms.Label()
        Me.cmdBuscarCodigoCuenta = New System.Windows.Forms.Button()
        Me.txtCodigo_imputacion = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TabPageImpuestos = New System.Windows.Forms.TabPage()
        Me.chkInscripto_convenio_multilateral = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TabPageYerbaMate = New System.Windows.Forms.TabPage()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ModificarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.dgOPERADOR_INYM = New System.Windows.Forms.DataGridView()
        Me.dgcTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_operador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TabPageOtros = New System.Windows.Forms.TabPage()
        Me.txtNombreGrupo1 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabContro1.SuspendLayout()
        Me.TabPageGeneral.SuspendLayout()
        Me.TabPageContabilidad.SuspendLayout()
        Me.TabPageImpuestos.SuspendLayout()
        Me.TabPageYerbaMate.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dgOPERADOR_INYM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageOtros.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNumero_documento
        '
        Me.txtNumero_documento.Location = New System.Drawing.Point(171, 13)
        Me.txtNumero_documento.MaxLength = 15
        Me.txtNumero_documento.Name = "txtNumero_documento"
        Me.txtNumero_documento.Size = New System.Drawing.Size(101, 20)
        Me.txtNumero_documento.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(16, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(146, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "NUMERO DE DOCUMENTO"
        '
        'txtCondicion_iva
        '
        Me.txtCondicion_iva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCondicion_iva.FormattingEnabled = True
        Me.txtCondicion_iva.Location = New System.Drawing.Point(171, 39)
        Me.txtCondicion_iva.Name = "txtCondicion_iva"
        Me.txtCondicion_iva.Size = New System.Drawing.Size(421, 21)
        Me.txtCondicion_iva.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(16, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "CONDICION IVA"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(12, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "NOMBRE"
        '
        'txtNombre
        '
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Location = New System.Drawing.Point(167, 67)
        Me.txtNombre.MaxLength = 40
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(459, 20)
        Me.txtNombre.TabIndex = 1
        '
        'txtNumero
        '
        Me.txtNumero.Location = New System.Drawing.Point(167, 41)
        Me.txtNumero.MaxLength = 6
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(101, 20)
        Me.txtNumero.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtNumero, "Puede aceptar la numeración automática o bien introducir otro número de su perferen" & _
        "cia")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(12, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "NUMERO"
        '
        'cmdGrabar
        '
        Me.cmdGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrabar.Location = New System.Drawing.Point(416, 7)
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
        Me.cmdCancelar.Location = New System.Drawing.Point(527, 7)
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
        Me.txtCodigo_provincia.Location = New System.Drawing.Point(171, 199)
        Me.txtCodigo_provincia.Name = "txtCodigo_provincia"
        Me.txtCodigo_provincia.Size = New System.Drawing.Size(421, 21)
        Me.txtCodigo_provincia.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(16, 202)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "PROVINCIA"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(16, 178)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "CODIGO POSTAL"
        '
        'txtCP
        '
        Me.txtCP.Location = New System.Drawing.Point(171, 171)
        Me.txtCP.MaxLength = 6
        Me.txtCP.Name = "txtCP"
        Me.txtCP.Size = New System.Drawing.Size(125, 20)
        Me.txtCP.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtCP, "Código postal")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(16, 152)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "LOCALIDAD"
        '
        'txtLocalidad
        '
        Me.txtLocalidad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocalidad.Location = New System.Drawing.Point(171, 145)
        Me.txtLocalidad.MaxLength = 50
        Me.txtLocalidad.Name = "txtLocalidad"
        Me.txtLocalidad.Size = New System.Drawing.Size(422, 20)
        Me.txtLocalidad.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(16, 101)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "CALLE"
        '
        'txtCalle
        '
        Me.txtCalle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCalle.Location = New System.Drawing.Point(171, 94)
        Me.txtCalle.MaxLength = 50
        Me.txtCalle.Name = "txtCalle"
        Me.txtCalle.Size = New System.Drawing.Size(422, 20)
        Me.txtCalle.TabIndex = 6
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'txtMail
        '
        Me.txtMail.Location = New System.Drawing.Point(171, 281)
        Me.txtMail.MaxLength = 255
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(423, 20)
        Me.txtMail.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(16, 283)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "E-MAIL"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 489)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(641, 24)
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
        Me.Panel1.Location = New System.Drawing.Point(0, 444)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(641, 45)
        Me.Panel1.TabIndex = 100
        '
        'txtCondicion_venta
        '
        Me.txtCondicion_venta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCondicion_venta.FormattingEnabled = True
        Me.txtCondicion_venta.Location = New System.Drawing.Point(171, 228)
        Me.txtCondicion_venta.Name = "txtCondicion_venta"
        Me.txtCondicion_venta.Size = New System.Drawing.Size(423, 21)
        Me.txtCondicion_venta.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(16, 234)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 13)
        Me.Label5.TabIndex = 10071
        Me.Label5.Text = "CONDICION DE VENTA"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(16, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 13)
        Me.Label7.TabIndex = 10073
        Me.Label7.Text = "Nº INSC. IIBB"
        '
        'txtNumero_insciibb
        '
        Me.txtNumero_insciibb.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNumero_insciibb.Location = New System.Drawing.Point(171, 68)
        Me.txtNumero_insciibb.MaxLength = 15
        Me.txtNumero_insciibb.Name = "txtNumero_insciibb"
        Me.txtNumero_insciibb.Size = New System.Drawing.Size(176, 20)
        Me.txtNumero_insciibb.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(16, 257)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 10075
        Me.Label8.Text = "TELEFONO"
        '
        'txtTe
        '
        Me.txtTe.Location = New System.Drawing.Point(171, 255)
        Me.txtTe.MaxLength = 50
        Me.txtTe.Name = "txtTe"
        Me.txtTe.Size = New System.Drawing.Size(423, 20)
        Me.txtTe.TabIndex = 14
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(641, 30)
        Me.txtTitulo.TabIndex = 10078
        Me.txtTitulo.Text = "PROVEEDOR"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(470, 122)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 13)
        Me.Label19.TabIndex = 10116
        Me.Label19.Text = "DPTO"
        '
        'txtDpto
        '
        Me.txtDpto.Location = New System.Drawing.Point(530, 119)
        Me.txtDpto.MaxLength = 5
        Me.txtDpto.Name = "txtDpto"
        Me.txtDpto.Size = New System.Drawing.Size(62, 20)
        Me.txtDpto.TabIndex = 9
        '
        'txtPiso
        '
        Me.txtPiso.Location = New System.Drawing.Point(379, 117)
        Me.txtPiso.MaxLength = 5
        Me.txtPiso.Name = "txtPiso"
        Me.txtPiso.Size = New System.Drawing.Size(81, 20)
        Me.txtPiso.TabIndex = 8
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(330, 122)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 13)
        Me.Label18.TabIndex = 10115
        Me.Label18.Text = "PISO"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(16, 126)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(50, 13)
        Me.Label17.TabIndex = 10114
        Me.Label17.Text = "Nº CASA"
        '
        'txtNumero_casa
        '
        Me.txtNumero_casa.Location = New System.Drawing.Point(171, 119)
        Me.txtNumero_casa.MaxLength = 6
        Me.txtNumero_casa.Name = "txtNumero_casa"
        Me.txtNumero_casa.Size = New System.Drawing.Size(62, 20)
        Me.txtNumero_casa.TabIndex = 7
        '
        'txtTipo_documento
        '
        Me.txtTipo_documento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_documento.FormattingEnabled = True
        Me.txtTipo_documento.Location = New System.Drawing.Point(278, 12)
        Me.txtTipo_documento.Name = "txtTipo_documento"
        Me.txtTipo_documento.Size = New System.Drawing.Size(315, 21)
        Me.txtTipo_documento.TabIndex = 3
        '
        'TabContro1
        '
        Me.TabContro1.Controls.Add(Me.TabPageGeneral)
        Me.TabContro1.Controls.Add(Me.TabPageContabilidad)
        Me.TabContro1.Controls.Add(Me.TabPageImpuestos)
        Me.TabContro1.Controls.Add(Me.TabPageYerbaMate)
        Me.TabContro1.Controls.Add(Me.TabPageOtros)
        Me.TabContro1.Location = New System.Drawing.Point(12, 96)
        Me.TabContro1.Name = "TabContro1"
        Me.TabContro1.SelectedIndex = 0
        Me.TabContro1.Size = New System.Drawing.Size(618, 342)
        Me.TabContro1.TabIndex = 2
        Me.TabContro1.TabStop = False
        '
        'TabPageGeneral
        '
        Me.TabPageGeneral.Controls.Add(Me.Label4)
        Me.TabPageGeneral.Controls.Add(Me.txtTipo_documento)
        Me.TabPageGeneral.Controls.Add(Me.Label3)
        Me.TabPageGeneral.Controls.Add(Me.Label19)
        Me.TabPageGeneral.Controls.Add(Me.txtCalle)
        Me.TabPageGeneral.Controls.Add(Me.txtDpto)
        Me.TabPageGeneral.Controls.Add(Me.txtCondicion_iva)
        Me.TabPageGeneral.Controls.Add(Me.txtPiso)
        Me.TabPageGeneral.Controls.Add(Me.Label9)
        Me.TabPageGeneral.Controls.Add(Me.Label18)
        Me.TabPageGeneral.Controls.Add(Me.txtLocalidad)
        Me.TabPageGeneral.Controls.Add(Me.Label17)
        Me.TabPageGeneral.Controls.Add(Me.Label10)
        Me.TabPageGeneral.Controls.Add(Me.txtNumero_casa)
        Me.TabPageGeneral.Controls.Add(Me.txtCP)
        Me.TabPageGeneral.Controls.Add(Me.Label11)
        Me.TabPageGeneral.Controls.Add(Me.Label8)
        Me.TabPageGeneral.Controls.Add(Me.Label12)
        Me.TabPageGeneral.Controls.Add(Me.txtTe)
        Me.TabPageGeneral.Controls.Add(Me.txtNumero_documento)
        Me.TabPageGeneral.Controls.Add(Me.Label7)
        Me.TabPageGeneral.Controls.Add(Me.txtMail)
        Me.TabPageGeneral.Controls.Add(Me.txtNumero_insciibb)
        Me.TabPageGeneral.Controls.Add(Me.txtCodigo_provincia)
        Me.TabPageGeneral.Controls.Add(Me.txtCondicion_venta)
        Me.TabPageGeneral.Controls.Add(Me.Label6)
        Me.TabPageGeneral.Controls.Add(Me.Label5)
        Me.TabPageGeneral.Location = New System.Drawing.Point(4, 22)
        Me.TabPageGeneral.Name = "TabPageGeneral"
        Me.TabPageGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageGeneral.Size = New System.Drawing.Size(610, 316)
        Me.TabPageGeneral.TabIndex = 0
        Me.TabPageGeneral.Text = "General"
        Me.TabPageGeneral.UseVisualStyleBackColor = True
        '
        'TabPageContabilidad
        '
        Me.TabPageContabilidad.Controls.Add(Me.txtDescripcion_imputacion)
        Me.TabPageContabilidad.Controls.Add(Me.cmdBuscarCodigoCuenta)
        Me.TabPageContabilidad.Controls.Add(Me.txtCodigo_imputacion)
        Me.TabPageContabilidad.Controls.Add(Me.Label16)
        Me.TabPageContabilidad.Controls.Add(Me.Label15)
        Me.TabPageContabilidad.Controls.Add(Me.Label13)
        Me.TabPageContabilidad.Location = New System.Drawing.Point(4, 22)
        Me.TabPageContabilidad.Name = "TabPageContabilidad"
        Me.TabPageContabilidad.Size = New System.Drawing.Size(610, 316)
        Me.TabPageContabilidad.TabIndex = 2
        Me.TabPageContabilidad.Text = "Imputación contable"
        Me.TabPageContabilidad.UseVisualStyleBackColor = True
        '
        'txtDescripcion_imputacion
        '
        Me.txtDescripcion_imputacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion_imputacion.Location = New System.Drawing.Point(207, 83)
        Me.txtDescripcion_imputacion.Name = "txtDescripcion_imputacion"
        Me.txtDescripcion_imputacion.Size = New System.Drawing.Size(394, 20)
        Me.txtDescripcion_imputacion.TabIndex = 10250
        Me.txtDescripcion_imputacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBuscarCodigoCuenta
        '
        Me.cmdBuscarCodigoCuenta.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCodigoCuenta.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscarCodigoCuenta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCodigoCuenta.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCodigoCuenta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCodigoCuenta.ImageKey = "(ninguno)"
        Me.cmdBuscarCodigoCuenta.Location = New System.Drawing.Point(180, 83)
        Me.cmdBuscarCodigoCuenta.Name = "cmdBuscarCodigoCuenta"
        Me.cmdBuscarCodigoCuenta.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCodigoCuenta.TabIndex = 10249
        Me.cmdBuscarCodigoCuenta.TabStop = False
        Me.cmdBuscarCodigoCuenta.UseVisualStyleBackColor = False
        '
        'txtCodigo_imputacion
        '
        Me.txtCodigo_imputacion.Location = New System.Drawing.Point(74, 83)
        Me.txtCodigo_imputacion.MaxLength = 12
        Me.txtCodigo_imputacion.Name = "txtCodigo_imputacion"
        Me.txtCodigo_imputacion.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_imputacion.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(4, 86)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 13)
        Me.Label16.TabIndex = 10248
        Me.Label16.Text = "CODIGO"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(597, 40)
        Me.Label15.TabIndex = 10246
        Me.Label15.Text = "Será necesario si utiliza el módulo de generar asientos contables. Si no establec" & _
            "e un código el sistema utilizará el indicado en la configuración de imputaciones" & _
            "."
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Location = New System.Drawing.Point(3, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(600, 23)
        Me.Label13.TabIndex = 10245
        Me.Label13.Text = "Código de cuenta contable. "
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageImpuestos
        '
        Me.TabPageImpuestos.Controls.Add(Me.chkInscripto_convenio_multilateral)
        Me.TabPageImpuestos.Controls.Add(Me.Label20)
        Me.TabPageImpuestos.Location = New System.Drawing.Point(4, 22)
        Me.TabPageImpuestos.Name = "TabPageImpuestos"
        Me.TabPageImpuestos.Size = New System.Drawing.Size(610, 316)
        Me.TabPageImpuestos.TabIndex = 3
        Me.TabPageImpuestos.Text = "Impuestos"
        Me.TabPageImpuestos.UseVisualStyleBackColor = True
        '
        'chkInscripto_convenio_multilateral
        '
        Me.chkInscripto_convenio_multilateral.AutoSize = True
        Me.chkInscripto_convenio_multilateral.ForeColor = System.Drawing.Color.Navy
        Me.chkInscripto_convenio_multilateral.Location = New System.Drawing.Point(10, 45)
        Me.chkInscripto_convenio_multilateral.Name = "chkInscripto_convenio_multilateral"
        Me.chkInscripto_convenio_multilateral.Size = New System.Drawing.Size(180, 17)
        Me.chkInscripto_convenio_multilateral.TabIndex = 10247
        Me.chkInscripto_convenio_multilateral.Text = "Inscripto en convenio multilateral"
        Me.chkInscripto_convenio_multilateral.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Location = New System.Drawing.Point(7, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(600, 23)
        Me.Label20.TabIndex = 10246
        Me.Label20.Text = "Ingresos brutos"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageYerbaMate
        '
        Me.TabPageYerbaMate.Controls.Add(Me.ToolStrip1)
        Me.TabPageYerbaMate.Controls.Add(Me.dgOPERADOR_INYM)
        Me.TabPageYerbaMate.Controls.Add(Me.Label14)
        Me.TabPageYerbaMate.Location = New System.Drawing.Point(4, 22)
        Me.TabPageYerbaMate.Name = "TabPageYerbaMate"
        Me.TabPageYerbaMate.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageYerbaMate.Size = New System.Drawing.Size(610, 316)
        Me.TabPageYerbaMate.TabIndex = 1
        Me.TabPageYerbaMate.Text = "Productor de yerba mate"
        Me.TabPageYerbaMate.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModificarToolStripButton, Me.ToolStripSeparator4, Me.BorrarToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(600, 25)
        Me.ToolStrip1.TabIndex = 10185
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ModificarToolStripButton
        '
        Me.ModificarToolStripButton.Image = My.Resources.Resources.pencil
        Me.ModificarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarToolStripButton.Name = "ModificarToolStripButton"
        Me.ModificarToolStripButton.Size = New System.Drawing.Size(78, 22)
        Me.ModificarToolStripButton.Text = "&Modificar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'BorrarToolStripButton
        '
        Me.BorrarToolStripButton.Image = My.Resources.Resources.delete
        Me.BorrarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BorrarToolStripButton.Name = "BorrarToolStripButton"
        Me.BorrarToolStripButton.Size = New System.Drawing.Size(59, 22)
        Me.BorrarToolStripButton.Text = "&Borrar"
        '
        'dgOPERADOR_INYM
        '
        Me.dgOPERADOR_INYM.AllowUserToAddRows = False
        Me.dgOPERADOR_INYM.AllowUserToDeleteRows = False
        Me.dgOPERADOR_INYM.BackgroundColor = System.Drawing.Color.White
        Me.dgOPERADOR_INYM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgOPERADOR_INYM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgOPERADOR_INYM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcTipo, Me.dgcDescripcion, Me.dgcNumero_operador, Me.Column9})
        Me.dgOPERADOR_INYM.Location = New System.Drawing.Point(3, 60)
        Me.dgOPERADOR_INYM.Name = "dgOPERADOR_INYM"
        Me.dgOPERADOR_INYM.RowHeadersWidth = 35
        Me.dgOPERADOR_INYM.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.White
        Me.dgOPERADOR_INYM.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgOPERADOR_INYM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgOPERADOR_INYM.Size = New System.Drawing.Size(600, 241)
        Me.dgOPERADOR_INYM.TabIndex = 10184
        '
        'dgcTipo
        '
        Me.dgcTipo.DataPropertyName = "TIPO"
        Me.dgcTipo.HeaderText = "CODIGO"
        Me.dgcTipo.Name = "dgcTipo"
        Me.dgcTipo.ReadOnly = True
        Me.dgcTipo.Width = 70
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        Me.dgcDescripcion.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 350
        '
        'dgcNumero_operador
        '
        Me.dgcNumero_operador.DataPropertyName = "NUMERO_OPERADOR"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Format = "###,###,##0.00"
        Me.dgcNumero_operador.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgcNumero_operador.HeaderText = "NUMERO"
        Me.dgcNumero_operador.Name = "dgcNumero_operador"
        Me.dgcNumero_operador.Width = 120
        '
        'Column9
        '
        Me.Column9.HeaderText = ""
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 500
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(6, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(598, 20)
        Me.Label14.TabIndex = 10183
        Me.Label14.Text = "Número de operador INYM"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageOtros
        '
        Me.TabPageOtros.Controls.Add(Me.txtNombreGrupo1)
        Me.TabPageOtros.Controls.Add(Me.Label21)
        Me.TabPageOtros.Location = New System.Drawing.Point(4, 22)
        Me.TabPageOtros.Name = "TabPageOtros"
        Me.TabPageOtros.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageOtros.Size = New System.Drawing.Size(610, 316)
        Me.TabPageOtros.TabIndex = 4
        Me.TabPageOtros.Text = "Otros"
        Me.TabPageOtros.UseVisualStyleBackColor = True
        '
        'txtNombreGrupo1
        '
        Me.txtNombreGrupo1.FormattingEnabled = True
        Me.txtNombreGrupo1.Location = New System.Drawing.Point(10, 41)
        Me.txtNombreGrupo1.MaxLength = 50
        Me.txtNombreGrupo1.Name = "txtNombreGrupo1"
        Me.txtNombreGrupo1.Size = New System.Drawing.Size(597, 21)
        Me.txtNombreGrupo1.TabIndex = 10248
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Location = New System.Drawing.Point(7, 14)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(600, 23)
        Me.Label21.TabIndex = 10247
        Me.Label21.Text = "Grupo 1"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmArchivos_proveedores_grabar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(641, 513)
        Me.Controls.Add(Me.TabContro1)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNumero)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArchivos_proveedores_grabar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Proveedor"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabContro1.ResumeLayout(False)
        Me.TabPageGeneral.ResumeLayout(False)
        Me.TabPageGeneral.PerformLayout()
        Me.TabPageContabilidad.ResumeLayout(False)
        Me.TabPageContabilidad.PerformLayout()
        Me.TabPageImpuestos.ResumeLayout(False)
        Me.TabPageImpuestos.PerformLayout()
        Me.TabPageYerbaMate.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dgOPERADOR_INYM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageOtros.ResumeLayout(False)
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
    Friend WithEvents txtCondicion_venta As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_insciibb As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTe As System.Windows.Forms.TextBox
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtDpto As System.Windows.Forms.TextBox
    Friend WithEvents txtPiso As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_casa As System.Windows.Forms.TextBox
    Friend WithEvents txtTipo_documento As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TabContro1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageGeneral As System.Windows.Forms.TabPage
    Friend WithEvents TabPageYerbaMate As System.Windows.Forms.TabPage
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dgOPERADOR_INYM As System.Windows.Forms.DataGridView
    Friend WithEvents dgcTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_operador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ModificarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BorrarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPageContabilidad As System.Windows.Forms.TabPage
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion_imputacion As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarCodigoCuenta As System.Windows.Forms.Button
    Friend WithEvents txtCodigo_imputacion As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TabPageImpuestos As System.Windows.Forms.TabPage
    Friend WithEvents chkInscripto_convenio_multilateral As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TabPageOtros As System.Windows.Forms.TabPage
    Friend WithEvents txtNombreGrupo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
End Class
