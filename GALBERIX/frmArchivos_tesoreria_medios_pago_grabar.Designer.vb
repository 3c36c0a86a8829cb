<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_tesoreria_medios_pago_grabar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_tesoreria_medios_pago_grabar))
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdGrabar = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTipo_medio_pago = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCodigo_cuenta_tesoreria = New System.Windows.Forms.ComboBox()
        Me.chkCobros = New System.Windows.Forms.CheckBox()
        Me.chkPagos = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdNuevo_cuenta_tesoreria = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkRetencion_ingresos_brutos_retener_siempre = New System.Windows.Forms.CheckBox()
        Me.chkRetencion_ganancias_retener_siempre = New System.Windows.Forms.CheckBox()
        Me.chkAdmiteVuelto = New System.Windows.Forms.CheckBox()
        Me.txtTipo_moneda = New System.Windows.Forms.ComboBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabPageTesoreria = New System.Windows.Forms.TabPage()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TabPageRetenciones = New System.Windows.Forms.TabPage()
        Me.TabControlRetenciones = New System.Windows.Forms.TabControl()
        Me.TabPageRetencionIIBB = New System.Windows.Forms.TabPage()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtRetencion_iibb_Codigo_regimen = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCodigo_jurisdiccion = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtRetencion_ingresos_brutos_retencion_minima = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtRetencion_ingresos_brutos_porcentaje = New System.Windows.Forms.TextBox()
        Me.TabPageRetencionGanancias = New System.Windows.Forms.TabPage()
        Me.txtRetencion_ganancias_concepto_retencion = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtRetencion_ganancias_importe_no_imponible = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtRetencion_ganancias_codigo_regimen = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtRetencion_ganancias_porcentaje = New System.Windows.Forms.TextBox()
        Me.TabPageRetencionIVA = New System.Windows.Forms.TabPage()
        Me.txtRetencion_iva_descripcion_regimen = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtRetencion_iva_codigo_regimen = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TabPageChequesPropios = New System.Windows.Forms.TabPage()
        Me.cmdBuscar_codigo_banco = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtCheques_propios_numero_cuenta = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtCheques_propios_codigo_banco = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtCheques_propios_codigo_sucursal = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPageTesoreria.SuspendLayout()
        Me.TabPageRetenciones.SuspendLayout()
        Me.TabControlRetenciones.SuspendLayout()
        Me.TabPageRetencionIIBB.SuspendLayout()
        Me.TabPageRetencionGanancias.SuspendLayout()
        Me.TabPageRetencionIVA.SuspendLayout()
        Me.TabPageChequesPropios.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(143, 12)
        Me.txtCodigo.MaxLength = 5
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo.TabIndex = 0
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(143, 38)
        Me.txtDescripcion.MaxLength = 60
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(430, 20)
        Me.txtDescripcion.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(13, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "DESCRIPCION"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(13, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "CODIGO"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdGrabar)
        Me.Panel1.Location = New System.Drawing.Point(0, 477)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(621, 45)
        Me.Panel1.TabIndex = 99
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(505, 7)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(105, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdGrabar
        '
        Me.cmdGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrabar.Location = New System.Drawing.Point(394, 7)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(105, 28)
        Me.cmdGrabar.TabIndex = 0
        Me.cmdGrabar.Text = "&Grabar"
        Me.cmdGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrabar.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(13, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "TIPO"
        '
        'txtTipo_medio_pago
        '
        Me.txtTipo_medio_pago.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_medio_pago.FormattingEnabled = True
        Me.txtTipo_medio_pago.Location = New System.Drawing.Point(143, 64)
        Me.txtTipo_medio_pago.Name = "txtTipo_medio_pago"
        Me.txtTipo_medio_pago.Size = New System.Drawing.Size(429, 21)
        Me.txtTipo_medio_pago.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtTipo_medio_pago, "El tipo de medio de pago permite al sistema mostrar los campos adecuados del valor" & _
        " que se está recibiendo, como nº de cheque, nº de cupón, etc.")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(7, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(116, 13)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "CUENTA TESORERIA"
        '
        'txtCodigo_cuenta_tesoreria
        '
        Me.txtCodigo_cuenta_tesoreria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_cuenta_tesoreria.FormattingEnabled = True
        Me.txtCodigo_cuenta_tesoreria.Location = New System.Drawing.Point(140, 60)
        Me.txtCodigo_cuenta_tesoreria.Name = "txtCodigo_cuenta_tesoreria"
        Me.txtCodigo_cuenta_tesoreria.Size = New System.Drawing.Size(381, 21)
        Me.txtCodigo_cuenta_tesoreria.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtCodigo_cuenta_tesoreria, "La cuenta de tesorería permite imputar un pago o cobro a la cuenta de tesorería q" & _
        "ue contiene los movimientos débito y créditos.")
        '
        'chkCobros
        '
        Me.chkCobros.AutoSize = True
        Me.chkCobros.ForeColor = System.Drawing.Color.Navy
        Me.chkCobros.Location = New System.Drawing.Point(13, 131)
        Me.chkCobros.Name = "chkCobros"
        Me.chkCobros.Size = New System.Drawing.Size(206, 17)
        Me.chkCobros.TabIndex = 10
        Me.chkCobros.Text = "&Medio de pago disponible para cobros"
        Me.ToolTip1.SetToolTip(Me.chkCobros, "Habilita el medio de pago en las cobranzas.")
        Me.chkCobros.UseVisualStyleBackColor = True
        '
        'chkPagos
        '
        Me.chkPagos.AutoSize = True
        Me.chkPagos.ForeColor = System.Drawing.Color.Navy
        Me.chkPagos.Location = New System.Drawing.Point(256, 131)
        Me.chkPagos.Name = "chkPagos"
        Me.chkPagos.Size = New System.Drawing.Size(203, 17)
        Me.chkPagos.TabIndex = 11
        Me.chkPagos.Text = "&Medio de pago disponible para pagos"
        Me.ToolTip1.SetToolTip(Me.chkPagos, "Habilita el medio de pago en los pagos.")
        Me.chkPagos.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(535, 20)
        Me.Label6.TabIndex = 107
        Me.Label6.Text = "Indique la disponibilidad de medio de pago en cobros y pagos"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdNuevo_cuenta_tesoreria
        '
        Me.cmdNuevo_cuenta_tesoreria.BackColor = System.Drawing.Color.Transparent
        Me.cmdNuevo_cuenta_tesoreria.BackgroundImage = My.Resources.Resources.document_new
        Me.cmdNuevo_cuenta_tesoreria.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNuevo_cuenta_tesoreria.FlatAppearance.BorderSize = 0
        Me.cmdNuevo_cuenta_tesoreria.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo_cuenta_tesoreria.ImageKey = "CP 09.ico"
        Me.cmdNuevo_cuenta_tesoreria.Location = New System.Drawing.Point(527, 58)
        Me.cmdNuevo_cuenta_tesoreria.Name = "cmdNuevo_cuenta_tesoreria"
        Me.cmdNuevo_cuenta_tesoreria.Size = New System.Drawing.Size(20, 18)
        Me.cmdNuevo_cuenta_tesoreria.TabIndex = 10174
        Me.cmdNuevo_cuenta_tesoreria.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdNuevo_cuenta_tesoreria, "Permite agregar una cuenta de tesorería.")
        Me.cmdNuevo_cuenta_tesoreria.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "ATENCION!"
        '
        'chkRetencion_ingresos_brutos_retener_siempre
        '
        Me.chkRetencion_ingresos_brutos_retener_siempre.AutoSize = True
        Me.chkRetencion_ingresos_brutos_retener_siempre.ForeColor = System.Drawing.Color.Navy
        Me.chkRetencion_ingresos_brutos_retener_siempre.Location = New System.Drawing.Point(23, 260)
        Me.chkRetencion_ingresos_brutos_retener_siempre.Name = "chkRetencion_ingresos_brutos_retener_siempre"
        Me.chkRetencion_ingresos_brutos_retener_siempre.Size = New System.Drawing.Size(103, 17)
        Me.chkRetencion_ingresos_brutos_retener_siempre.TabIndex = 5
        Me.chkRetencion_ingresos_brutos_retener_siempre.Text = "&Retener siempre"
        Me.ToolTip1.SetToolTip(Me.chkRetencion_ingresos_brutos_retener_siempre, "Habilita el medio de pago en los pagos.")
        Me.chkRetencion_ingresos_brutos_retener_siempre.UseVisualStyleBackColor = True
        '
        'chkRetencion_ganancias_retener_siempre
        '
        Me.chkRetencion_ganancias_retener_siempre.AutoSize = True
        Me.chkRetencion_ganancias_retener_siempre.ForeColor = System.Drawing.Color.Navy
        Me.chkRetencion_ganancias_retener_siempre.Location = New System.Drawing.Point(342, 220)
        Me.chkRetencion_ganancias_retener_siempre.Name = "chkRetencion_ganancias_retener_siempre"
        Me.chkRetencion_ganancias_retener_siempre.Size = New System.Drawing.Size(103, 17)
        Me.chkRetencion_ganancias_retener_siempre.TabIndex = 3
        Me.chkRetencion_ganancias_retener_siempre.Text = "&Retener siempre"
        Me.ToolTip1.SetToolTip(Me.chkRetencion_ganancias_retener_siempre, "Habilita el medio de pago en los pagos.")
        Me.chkRetencion_ganancias_retener_siempre.UseVisualStyleBackColor = True
        '
        'chkAdmiteVuelto
        '
        Me.chkAdmiteVuelto.AutoSize = True
        Me.chkAdmiteVuelto.Checked = True
        Me.chkAdmiteVuelto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAdmiteVuelto.ForeColor = System.Drawing.Color.Navy
        Me.chkAdmiteVuelto.Location = New System.Drawing.Point(13, 161)
        Me.chkAdmiteVuelto.Name = "chkAdmiteVuelto"
        Me.chkAdmiteVuelto.Size = New System.Drawing.Size(90, 17)
        Me.chkAdmiteVuelto.TabIndex = 10184
        Me.chkAdmiteVuelto.Text = "&Admite vuelto"
        Me.ToolTip1.SetToolTip(Me.chkAdmiteVuelto, "Habilita el medio de pago en las cobranzas.")
        Me.chkAdmiteVuelto.UseVisualStyleBackColor = True
        '
        'txtTipo_moneda
        '
        Me.txtTipo_moneda.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_moneda.FormattingEnabled = True
        Me.txtTipo_moneda.Location = New System.Drawing.Point(106, 264)
        Me.txtTipo_moneda.Name = "txtTipo_moneda"
        Me.txtTipo_moneda.Size = New System.Drawing.Size(441, 21)
        Me.txtTipo_moneda.TabIndex = 10187
        Me.ToolTip1.SetToolTip(Me.txtTipo_moneda, "El tipo de medio de pago permite al sistema mostrar los campos adecuados del valor" & _
        " que se está recibiendo, como nº de cheque, nº de cupón, etc.")
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 522)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(621, 24)
        Me.StatusStrip1.TabIndex = 10175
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
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(13, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(534, 27)
        Me.Label7.TabIndex = 10179
        Me.Label7.Text = "Para pagos con cheque propio puede indicar el nombre del banco asociado al medio " & _
        "de pago y facilitar la carga al uusario."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(147, 53)
        Me.txtNombre.MaxLength = 40
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(400, 20)
        Me.txtNombre.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(14, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 13)
        Me.Label8.TabIndex = 10181
        Me.Label8.Text = "NOMBRE EL BANCO"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPageTesoreria)
        Me.TabControl1.Controls.Add(Me.TabPageRetenciones)
        Me.TabControl1.Controls.Add(Me.TabPageChequesPropios)
        Me.TabControl1.Location = New System.Drawing.Point(12, 103)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(599, 363)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txtTipo_moneda)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.chkAdmiteVuelto)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.chkCobros)
        Me.TabPage1.Controls.Add(Me.txtNombre)
        Me.TabPage1.Controls.Add(Me.chkPagos)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(591, 337)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 300)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(248, 13)
        Me.Label9.TabIndex = 10188
        Me.Label9.Text = "Recuerde mantener la tabla de cotizaciones al día."
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(13, 267)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 13)
        Me.Label21.TabIndex = 10186
        Me.Label21.Text = "TIPO MONEDA"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(13, 187)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(443, 33)
        Me.Label23.TabIndex = 10185
        Me.Label23.Text = "Cuando no se admite vuelto el sistema evita que el usuario del punto de venta exed" & _
        "a el importe del comprobante. Utilicelo para tarjetas de debito, credito, chequ" & _
        "es etc."
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(13, 231)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(534, 20)
        Me.Label11.TabIndex = 10183
        Me.Label11.Text = "Identifique el tipo de moneda"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageTesoreria
        '
        Me.TabPageTesoreria.Controls.Add(Me.Label29)
        Me.TabPageTesoreria.Controls.Add(Me.Label12)
        Me.TabPageTesoreria.Controls.Add(Me.txtCodigo_cuenta_tesoreria)
        Me.TabPageTesoreria.Controls.Add(Me.Label4)
        Me.TabPageTesoreria.Controls.Add(Me.cmdNuevo_cuenta_tesoreria)
        Me.TabPageTesoreria.Location = New System.Drawing.Point(4, 22)
        Me.TabPageTesoreria.Name = "TabPageTesoreria"
        Me.TabPageTesoreria.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTesoreria.Size = New System.Drawing.Size(591, 337)
        Me.TabPageTesoreria.TabIndex = 1
        Me.TabPageTesoreria.Text = "Tesoreria"
        Me.TabPageTesoreria.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(10, 103)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(511, 46)
        Me.Label29.TabIndex = 10181
        Me.Label29.Text = "En caso de pago con cheques de terceros no es necesario indicar el código de cuent" & _
        "a ya que este adopta el mismo que contiene al cheque pasado."
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(7, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(540, 20)
        Me.Label12.TabIndex = 10180
        Me.Label12.Text = "Especificar la cuenta de tesoreríque se imputará."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageRetenciones
        '
        Me.TabPageRetenciones.Controls.Add(Me.TabControlRetenciones)
        Me.TabPageRetenciones.Location = New System.Drawing.Point(4, 22)
        Me.TabPageRetenciones.Name = "TabPageRetenciones"
        Me.TabPageRetenciones.Size = New System.Drawing.Size(591, 337)
        Me.TabPageRetenciones.TabIndex = 2
        Me.TabPageRetenciones.Text = "Retenciones"
        Me.TabPageRetenciones.UseVisualStyleBackColor = True
        '
        'TabControlRetenciones
        '
        Me.TabControlRetenciones.Controls.Add(Me.TabPageRetencionIIBB)
        Me.TabControlRetenciones.Controls.Add(Me.TabPageRetencionGanancias)
        Me.TabControlRetenciones.Controls.Add(Me.TabPageRetencionIVA)
        Me.TabControlRetenciones.Location = New System.Drawing.Point(6, 3)
        Me.TabControlRetenciones.Name = "TabControlRetenciones"
        Me.TabControlRetenciones.SelectedIndex = 0
        Me.TabControlRetenciones.Size = New System.Drawing.Size(544, 331)
        Me.TabControlRetenciones.TabIndex = 10154
        '
        'TabPageRetencionIIBB
        '
        Me.TabPageRetencionIIBB.Controls.Add(Me.Label35)
        Me.TabPageRetencionIIBB.Controls.Add(Me.Label31)
        Me.TabPageRetencionIIBB.Controls.Add(Me.txtRetencion_iibb_Codigo_regimen)
        Me.TabPageRetencionIIBB.Controls.Add(Me.Label30)
        Me.TabPageRetencionIIBB.Controls.Add(Me.Label10)
        Me.TabPageRetencionIIBB.Controls.Add(Me.txtCodigo_jurisdiccion)
        Me.TabPageRetencionIIBB.Controls.Add(Me.Label25)
        Me.TabPageRetencionIIBB.Controls.Add(Me.Label20)
        Me.TabPageRetencionIIBB.Controls.Add(Me.chkRetencion_ingresos_brutos_retener_siempre)
        Me.TabPageRetencionIIBB.Controls.Add(Me.Label14)
        Me.TabPageRetencionIIBB.Controls.Add(Me.txtRetencion_ingresos_brutos_retencion_minima)
        Me.TabPageRetencionIIBB.Controls.Add(Me.Label13)
        Me.TabPageRetencionIIBB.Controls.Add(Me.Label5)
        Me.TabPageRetencionIIBB.Controls.Add(Me.txtRetencion_ingresos_brutos_porcentaje)
        Me.TabPageRetencionIIBB.Location = New System.Drawing.Point(4, 22)
        Me.TabPageRetencionIIBB.Name = "TabPageRetencionIIBB"
        Me.TabPageRetencionIIBB.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageRetencionIIBB.Size = New System.Drawing.Size(536, 305)
        Me.TabPageRetencionIIBB.TabIndex = 0
        Me.TabPageRetencionIIBB.Text = "Retención de IIBB practicadas"
        Me.TabPageRetencionIIBB.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(20, 196)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(102, 13)
        Me.Label31.TabIndex = 10184
        Me.Label31.Text = "CODIGO REGIMEN"
        '
        'txtRetencion_iibb_Codigo_regimen
        '
        Me.txtRetencion_iibb_Codigo_regimen.Location = New System.Drawing.Point(138, 193)
        Me.txtRetencion_iibb_Codigo_regimen.Name = "txtRetencion_iibb_Codigo_regimen"
        Me.txtRetencion_iibb_Codigo_regimen.Size = New System.Drawing.Size(100, 20)
        Me.txtRetencion_iibb_Codigo_regimen.TabIndex = 4
        Me.txtRetencion_iibb_Codigo_regimen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(23, 165)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(510, 22)
        Me.Label30.TabIndex = 10182
        Me.Label30.Text = "Código régimen"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(20, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(510, 22)
        Me.Label10.TabIndex = 10181
        Me.Label10.Text = "Porcentaje a retener"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigo_jurisdiccion
        '
        Me.txtCodigo_jurisdiccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_jurisdiccion.FormattingEnabled = True
        Me.txtCodigo_jurisdiccion.Location = New System.Drawing.Point(138, 19)
        Me.txtCodigo_jurisdiccion.Name = "txtCodigo_jurisdiccion"
        Me.txtCodigo_jurisdiccion.Size = New System.Drawing.Size(392, 21)
        Me.txtCodigo_jurisdiccion.TabIndex = 0
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(20, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(82, 13)
        Me.Label25.TabIndex = 10180
        Me.Label25.Text = "JURISDICCION"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(20, 230)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(510, 20)
        Me.Label20.TabIndex = 10177
        Me.Label20.Text = "Puede indicar que el sistema haga la retención automática."
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(20, 139)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(112, 13)
        Me.Label14.TabIndex = 10169
        Me.Label14.Text = "RETENCION MINIMA"
        '
        'txtRetencion_ingresos_brutos_retencion_minima
        '
        Me.txtRetencion_ingresos_brutos_retencion_minima.Location = New System.Drawing.Point(138, 136)
        Me.txtRetencion_ingresos_brutos_retencion_minima.Name = "txtRetencion_ingresos_brutos_retencion_minima"
        Me.txtRetencion_ingresos_brutos_retencion_minima.Size = New System.Drawing.Size(100, 20)
        Me.txtRetencion_ingresos_brutos_retencion_minima.TabIndex = 3
        Me.txtRetencion_ingresos_brutos_retencion_minima.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(20, 101)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(510, 22)
        Me.Label13.TabIndex = 10167
        Me.Label13.Text = "Indique el monto mínimo de retención de tal forma que si no lo alcanza o supera n" & _
        "o se practica"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(20, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 10165
        Me.Label5.Text = "PORCENTAJE"
        '
        'txtRetencion_ingresos_brutos_porcentaje
        '
        Me.txtRetencion_ingresos_brutos_porcentaje.Location = New System.Drawing.Point(138, 79)
        Me.txtRetencion_ingresos_brutos_porcentaje.Name = "txtRetencion_ingresos_brutos_porcentaje"
        Me.txtRetencion_ingresos_brutos_porcentaje.Size = New System.Drawing.Size(100, 20)
        Me.txtRetencion_ingresos_brutos_porcentaje.TabIndex = 2
        Me.txtRetencion_ingresos_brutos_porcentaje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPageRetencionGanancias
        '
        Me.TabPageRetencionGanancias.Controls.Add(Me.txtRetencion_ganancias_concepto_retencion)
        Me.TabPageRetencionGanancias.Controls.Add(Me.Label26)
        Me.TabPageRetencionGanancias.Controls.Add(Me.chkRetencion_ganancias_retener_siempre)
        Me.TabPageRetencionGanancias.Controls.Add(Me.Label19)
        Me.TabPageRetencionGanancias.Controls.Add(Me.Label15)
        Me.TabPageRetencionGanancias.Controls.Add(Me.txtRetencion_ganancias_importe_no_imponible)
        Me.TabPageRetencionGanancias.Controls.Add(Me.Label16)
        Me.TabPageRetencionGanancias.Controls.Add(Me.txtRetencion_ganancias_codigo_regimen)
        Me.TabPageRetencionGanancias.Controls.Add(Me.Label22)
        Me.TabPageRetencionGanancias.Controls.Add(Me.Label17)
        Me.TabPageRetencionGanancias.Controls.Add(Me.Label18)
        Me.TabPageRetencionGanancias.Controls.Add(Me.txtRetencion_ganancias_porcentaje)
        Me.TabPageRetencionGanancias.Location = New System.Drawing.Point(4, 22)
        Me.TabPageRetencionGanancias.Name = "TabPageRetencionGanancias"
        Me.TabPageRetencionGanancias.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageRetencionGanancias.Size = New System.Drawing.Size(536, 305)
        Me.TabPageRetencionGanancias.TabIndex = 1
        Me.TabPageRetencionGanancias.Text = "Retención de Ganancias practicadas"
        Me.TabPageRetencionGanancias.UseVisualStyleBackColor = True
        '
        'txtRetencion_ganancias_concepto_retencion
        '
        Me.txtRetencion_ganancias_concepto_retencion.Location = New System.Drawing.Point(116, 68)
        Me.txtRetencion_ganancias_concepto_retencion.MaxLength = 50
        Me.txtRetencion_ganancias_concepto_retencion.Name = "txtRetencion_ganancias_concepto_retencion"
        Me.txtRetencion_ganancias_concepto_retencion.Size = New System.Drawing.Size(414, 20)
        Me.txtRetencion_ganancias_concepto_retencion.TabIndex = 1
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(6, 10)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(524, 20)
        Me.Label26.TabIndex = 10176
        Me.Label26.Text = "Código de régimen"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(11, 71)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 13)
        Me.Label19.TabIndex = 10179
        Me.Label19.Text = "DESCRIPCION"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(11, 220)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(136, 13)
        Me.Label15.TabIndex = 10175
        Me.Label15.Text = "IMPORTE NO IMPONIBLE"
        '
        'txtRetencion_ganancias_importe_no_imponible
        '
        Me.txtRetencion_ganancias_importe_no_imponible.Location = New System.Drawing.Point(172, 217)
        Me.txtRetencion_ganancias_importe_no_imponible.Name = "txtRetencion_ganancias_importe_no_imponible"
        Me.txtRetencion_ganancias_importe_no_imponible.Size = New System.Drawing.Size(100, 20)
        Me.txtRetencion_ganancias_importe_no_imponible.TabIndex = 2
        Me.txtRetencion_ganancias_importe_no_imponible.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(3, 173)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(527, 20)
        Me.Label16.TabIndex = 10174
        Me.Label16.Text = "Montos no sujetos a retención"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRetencion_ganancias_codigo_regimen
        '
        Me.txtRetencion_ganancias_codigo_regimen.Location = New System.Drawing.Point(116, 42)
        Me.txtRetencion_ganancias_codigo_regimen.Name = "txtRetencion_ganancias_codigo_regimen"
        Me.txtRetencion_ganancias_codigo_regimen.Size = New System.Drawing.Size(100, 20)
        Me.txtRetencion_ganancias_codigo_regimen.TabIndex = 0
        Me.txtRetencion_ganancias_codigo_regimen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(11, 45)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(49, 13)
        Me.Label22.TabIndex = 10178
        Me.Label22.Text = "CODIGO"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(6, 102)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(524, 20)
        Me.Label17.TabIndex = 10173
        Me.Label17.Text = "Porcentaje de retención"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(11, 147)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(78, 13)
        Me.Label18.TabIndex = 10172
        Me.Label18.Text = "PORCENTAJE"
        '
        'txtRetencion_ganancias_porcentaje
        '
        Me.txtRetencion_ganancias_porcentaje.Location = New System.Drawing.Point(172, 144)
        Me.txtRetencion_ganancias_porcentaje.Name = "txtRetencion_ganancias_porcentaje"
        Me.txtRetencion_ganancias_porcentaje.Size = New System.Drawing.Size(100, 20)
        Me.txtRetencion_ganancias_porcentaje.TabIndex = 1
        Me.txtRetencion_ganancias_porcentaje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPageRetencionIVA
        '
        Me.TabPageRetencionIVA.Controls.Add(Me.txtRetencion_iva_descripcion_regimen)
        Me.TabPageRetencionIVA.Controls.Add(Me.Label24)
        Me.TabPageRetencionIVA.Controls.Add(Me.Label27)
        Me.TabPageRetencionIVA.Controls.Add(Me.txtRetencion_iva_codigo_regimen)
        Me.TabPageRetencionIVA.Controls.Add(Me.Label28)
        Me.TabPageRetencionIVA.Location = New System.Drawing.Point(4, 22)
        Me.TabPageRetencionIVA.Name = "TabPageRetencionIVA"
        Me.TabPageRetencionIVA.Size = New System.Drawing.Size(536, 305)
        Me.TabPageRetencionIVA.TabIndex = 3
        Me.TabPageRetencionIVA.Text = "Retención de IVA practicadas"
        Me.TabPageRetencionIVA.UseVisualStyleBackColor = True
        '
        'txtRetencion_iva_descripcion_regimen
        '
        Me.txtRetencion_iva_descripcion_regimen.Location = New System.Drawing.Point(123, 70)
        Me.txtRetencion_iva_descripcion_regimen.MaxLength = 50
        Me.txtRetencion_iva_descripcion_regimen.Name = "txtRetencion_iva_descripcion_regimen"
        Me.txtRetencion_iva_descripcion_regimen.Size = New System.Drawing.Size(395, 20)
        Me.txtRetencion_iva_descripcion_regimen.TabIndex = 10181
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(13, 12)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(505, 20)
        Me.Label24.TabIndex = 10182
        Me.Label24.Text = "Código de régimen"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(18, 73)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(80, 13)
        Me.Label27.TabIndex = 10184
        Me.Label27.Text = "DESCRIPCION"
        '
        'txtRetencion_iva_codigo_regimen
        '
        Me.txtRetencion_iva_codigo_regimen.Location = New System.Drawing.Point(123, 44)
        Me.txtRetencion_iva_codigo_regimen.Name = "txtRetencion_iva_codigo_regimen"
        Me.txtRetencion_iva_codigo_regimen.Size = New System.Drawing.Size(100, 20)
        Me.txtRetencion_iva_codigo_regimen.TabIndex = 10180
        Me.txtRetencion_iva_codigo_regimen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(18, 47)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(49, 13)
        Me.Label28.TabIndex = 10183
        Me.Label28.Text = "CODIGO"
        '
        'TabPageChequesPropios
        '
        Me.TabPageChequesPropios.Controls.Add(Me.cmdBuscar_codigo_banco)
        Me.TabPageChequesPropios.Controls.Add(Me.Label32)
        Me.TabPageChequesPropios.Controls.Add(Me.txtCheques_propios_numero_cuenta)
        Me.TabPageChequesPropios.Controls.Add(Me.Label33)
        Me.TabPageChequesPropios.Controls.Add(Me.txtCheques_propios_codigo_banco)
        Me.TabPageChequesPropios.Controls.Add(Me.Label34)
        Me.TabPageChequesPropios.Controls.Add(Me.txtCheques_propios_codigo_sucursal)
        Me.TabPageChequesPropios.Location = New System.Drawing.Point(4, 22)
        Me.TabPageChequesPropios.Name = "TabPageChequesPropios"
        Me.TabPageChequesPropios.Size = New System.Drawing.Size(591, 337)
        Me.TabPageChequesPropios.TabIndex = 3
        Me.TabPageChequesPropios.Text = "Cheques propios"
        Me.TabPageChequesPropios.UseVisualStyleBackColor = True
        '
        'cmdBuscar_codigo_banco
        '
        Me.cmdBuscar_codigo_banco.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscar_codigo_banco.BackgroundImage = CType(resources.GetObject("cmdBuscar_codigo_banco.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscar_codigo_banco.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscar_codigo_banco.FlatAppearance.BorderSize = 0
        Me.cmdBuscar_codigo_banco.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar_codigo_banco.ImageKey = "(ninguno)"
        Me.cmdBuscar_codigo_banco.Location = New System.Drawing.Point(561, 19)
        Me.cmdBuscar_codigo_banco.Name = "cmdBuscar_codigo_banco"
        Me.cmdBuscar_codigo_banco.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_codigo_banco.TabIndex = 10130
        Me.cmdBuscar_codigo_banco.TabStop = False
        Me.cmdBuscar_codigo_banco.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(9, 72)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(111, 13)
        Me.Label32.TabIndex = 10129
        Me.Label32.Text = "Nº DE CUENTA/CBU"
        '
        'txtCheques_propios_numero_cuenta
        '
        Me.txtCheques_propios_numero_cuenta.Location = New System.Drawing.Point(149, 70)
        Me.txtCheques_propios_numero_cuenta.MaxLength = 50
        Me.txtCheques_propios_numero_cuenta.Name = "txtCheques_propios_numero_cuenta"
        Me.txtCheques_propios_numero_cuenta.Size = New System.Drawing.Size(203, 20)
        Me.txtCheques_propios_numero_cuenta.TabIndex = 120
        Me.txtCheques_propios_numero_cuenta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(9, 22)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(44, 13)
        Me.Label33.TabIndex = 10128
        Me.Label33.Text = "BANCO"
        '
        'txtCheques_propios_codigo_banco
        '
        Me.txtCheques_propios_codigo_banco.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCheques_propios_codigo_banco.FormattingEnabled = True
        Me.txtCheques_propios_codigo_banco.Location = New System.Drawing.Point(149, 17)
        Me.txtCheques_propios_codigo_banco.MaxLength = 50
        Me.txtCheques_propios_codigo_banco.Name = "txtCheques_propios_codigo_banco"
        Me.txtCheques_propios_codigo_banco.Size = New System.Drawing.Size(408, 21)
        Me.txtCheques_propios_codigo_banco.TabIndex = 100
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(9, 46)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(110, 13)
        Me.Label34.TabIndex = 10127
        Me.Label34.Text = "CODIGO SUCURSAL"
        '
        'txtCheques_propios_codigo_sucursal
        '
        Me.txtCheques_propios_codigo_sucursal.Location = New System.Drawing.Point(149, 44)
        Me.txtCheques_propios_codigo_sucursal.MaxLength = 12
        Me.txtCheques_propios_codigo_sucursal.Name = "txtCheques_propios_codigo_sucursal"
        Me.txtCheques_propios_codigo_sucursal.Size = New System.Drawing.Size(93, 20)
        Me.txtCheques_propios_codigo_sucursal.TabIndex = 110
        Me.txtCheques_propios_codigo_sucursal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(244, 196)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(286, 34)
        Me.Label35.TabIndex = 10185
        Me.Label35.Text = "Deshabilitado porque ya existen registros de tesorería imputando el medio de pago."
        Me.Label35.Visible = False
        '
        'frmArchivos_tesoreria_medios_pago_grabar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(621, 546)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.txtTipo_medio_pago)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArchivos_tesoreria_medios_pago_grabar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Medios de pago"
        Me.Panel1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPageTesoreria.ResumeLayout(False)
        Me.TabPageTesoreria.PerformLayout()
        Me.TabPageRetenciones.ResumeLayout(False)
        Me.TabControlRetenciones.ResumeLayout(False)
        Me.TabPageRetencionIIBB.ResumeLayout(False)
        Me.TabPageRetencionIIBB.PerformLayout()
        Me.TabPageRetencionGanancias.ResumeLayout(False)
        Me.TabPageRetencionGanancias.PerformLayout()
        Me.TabPageRetencionIVA.ResumeLayout(False)
        Me.TabPageRetencionIVA.PerformLayout()
        Me.TabPageChequesPropios.ResumeLayout(False)
        Me.TabPageChequesPropios.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdGrabar As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_medio_pago As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_cuenta_tesoreria As System.Windows.Forms.ComboBox
    Friend WithEvents chkCobros As System.Windows.Forms.CheckBox
    Friend WithEvents chkPagos As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdNuevo_cuenta_tesoreria As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPageTesoreria As System.Windows.Forms.TabPage
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TabPageRetenciones As System.Windows.Forms.TabPage
    Friend WithEvents TabControlRetenciones As System.Windows.Forms.TabControl
    Friend WithEvents TabPageRetencionIIBB As System.Windows.Forms.TabPage
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtRetencion_ingresos_brutos_retencion_minima As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtRetencion_ingresos_brutos_porcentaje As System.Windows.Forms.TextBox
    Friend WithEvents TabPageRetencionGanancias As System.Windows.Forms.TabPage
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtRetencion_ganancias_importe_no_imponible As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtRetencion_ganancias_porcentaje As System.Windows.Forms.TextBox
    Friend WithEvents chkRetencion_ingresos_brutos_retener_siempre As System.Windows.Forms.CheckBox
    Friend WithEvents chkRetencion_ganancias_retener_siempre As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtRetencion_ganancias_codigo_regimen As System.Windows.Forms.TextBox
    Friend WithEvents txtRetencion_ganancias_concepto_retencion As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents chkAdmiteVuelto As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_jurisdiccion As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TabPageRetencionIVA As System.Windows.Forms.TabPage
    Friend WithEvents txtRetencion_iva_descripcion_regimen As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtRetencion_iva_codigo_regimen As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_moneda As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtRetencion_iibb_Codigo_regimen As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TabPageChequesPropios As System.Windows.Forms.TabPage
    Friend WithEvents cmdBuscar_codigo_banco As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtCheques_propios_numero_cuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtCheques_propios_codigo_banco As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtCheques_propios_codigo_sucursal As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
End Class
