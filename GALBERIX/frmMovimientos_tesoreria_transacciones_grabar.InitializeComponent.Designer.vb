Partial Class frmMovimientos_tesoreria_transacciones_grabar
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_tesoreria_transacciones_grabar))
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NumeroCajaToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFecha = New System.Windows.Forms.MaskedTextBox()
        Me.txtImporte_saldo = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtImporte_egreso = New System.Windows.Forms.Label()
        Me.txtImporte_ingreso = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.IngresosEfectivoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IngresosOtrosValoresToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IngresosChequeTercerosToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreditoBancarioToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgregarToolStripButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.EgresoEfectivoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EgresoOtrosValoresToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EgresoChequeTercerosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EgresoChequePropioToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebitoBancarioToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ChequesPropiosCobradosToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ChequesPropiosAnuladosToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AgregarIngresoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgregarEgresoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarImporteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdGrabar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.opEventual = New System.Windows.Forms.RadioButton()
        Me.opClienteRegistrado = New System.Windows.Forms.RadioButton()
        Me.txtNumero_cliente_proveedor = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtNumero_documento = New System.Windows.Forms.TextBox()
        Me.txtTipo_documento = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtNombre_comprobante = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtComprobante_numero1 = New System.Windows.Forms.TextBox()
        Me.txtComprobante_numero2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.opProveedorRegistrado = New System.Windows.Forms.RadioButton()
        Me.txtDescripcion_imputacion = New System.Windows.Forms.Label()
        Me.txtCodigo_imputacion = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdBuscarCuentaContable = New System.Windows.Forms.Button()
        Me.cmdBuscarClienteProveedor = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(-1, 226)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(954, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "VALORES"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel6, Me.NumeroCajaToolStripStatusLabel7})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(958, 24)
        Me.StatusStrip1.TabIndex = 10086
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel6.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(110, 19)
        Me.ToolStripStatusLabel6.Text = "NUMERO DE CAJA"
        Me.ToolStripStatusLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumeroCajaToolStripStatusLabel7
        '
        Me.NumeroCajaToolStripStatusLabel7.AutoSize = False
        Me.NumeroCajaToolStripStatusLabel7.BackColor = System.Drawing.Color.White
        Me.NumeroCajaToolStripStatusLabel7.Name = "NumeroCajaToolStripStatusLabel7"
        Me.NumeroCajaToolStripStatusLabel7.Size = New System.Drawing.Size(50, 19)
        Me.NumeroCajaToolStripStatusLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(14, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 10090
        Me.Label3.Text = "FECHA"
        '
        'txtFecha
        '
        Me.txtFecha.Location = New System.Drawing.Point(140, 14)
        Me.txtFecha.Mask = "00/00/0000"
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha.TabIndex = 0
        '
        'txtImporte_saldo
        '
        Me.txtImporte_saldo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_saldo.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_saldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_saldo.ForeColor = System.Drawing.Color.White
        Me.txtImporte_saldo.Location = New System.Drawing.Point(853, 187)
        Me.txtImporte_saldo.Name = "txtImporte_saldo"
        Me.txtImporte_saldo.Size = New System.Drawing.Size(99, 20)
        Me.txtImporte_saldo.TabIndex = 10095
        Me.txtImporte_saldo.Text = "0.00"
        Me.txtImporte_saldo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(768, 187)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 20)
        Me.Label16.TabIndex = 10094
        Me.Label16.Text = "INGRESO"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(139, 132)
        Me.txtNombre.MaxLength = 40
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(426, 20)
        Me.txtNombre.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(13, 135)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 10101
        Me.Label5.Text = "NOMBRE"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtImporte_egreso)
        Me.Panel1.Controls.Add(Me.txtImporte_ingreso)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Controls.Add(Me.dg)
        Me.Panel1.Location = New System.Drawing.Point(0, 252)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(954, 242)
        Me.Panel1.TabIndex = 11
        '
        'txtImporte_egreso
        '
        Me.txtImporte_egreso.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_egreso.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_egreso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_egreso.ForeColor = System.Drawing.Color.White
        Me.txtImporte_egreso.Location = New System.Drawing.Point(819, 215)
        Me.txtImporte_egreso.Name = "txtImporte_egreso"
        Me.txtImporte_egreso.Size = New System.Drawing.Size(112, 20)
        Me.txtImporte_egreso.TabIndex = 10104
        Me.txtImporte_egreso.Text = "0.00"
        Me.txtImporte_egreso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtImporte_ingreso
        '
        Me.txtImporte_ingreso.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_ingreso.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_ingreso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_ingreso.ForeColor = System.Drawing.Color.White
        Me.txtImporte_ingreso.Location = New System.Drawing.Point(698, 215)
        Me.txtImporte_ingreso.Name = "txtImporte_ingreso"
        Me.txtImporte_ingreso.Size = New System.Drawing.Size(119, 20)
        Me.txtImporte_ingreso.TabIndex = 10103
        Me.txtImporte_ingreso.Text = "0.00"
        Me.txtImporte_ingreso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(0, 215)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(952, 23)
        Me.Label6.TabIndex = 10095
        Me.Label6.Text = "TOTALES"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton1, Me.AgregarToolStripButton, Me.ToolStripSeparator3, Me.ChequesPropiosCobradosToolStripButton1, Me.ToolStripSeparator5, Me.ChequesPropiosAnuladosToolStripButton1, Me.ToolStripSeparator2, Me.ModificarToolStripButton, Me.ToolStripSeparator4, Me.QuitarToolStripButton, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(950, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip3"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IngresosEfectivoToolStripMenuItem1, Me.IngresosOtrosValoresToolStripMenuItem2, Me.IngresosChequeTercerosToolStripMenuItem3, Me.CreditoBancarioToolStripMenuItem1})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.document_new
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(75, 22)
        Me.ToolStripDropDownButton1.Text = "&Ingreso"
        '
        'IngresosEfectivoToolStripMenuItem1
        '
        Me.IngresosEfectivoToolStripMenuItem1.Name = "IngresosEfectivoToolStripMenuItem1"
        Me.IngresosEfectivoToolStripMenuItem1.Size = New System.Drawing.Size(181, 22)
        Me.IngresosEfectivoToolStripMenuItem1.Text = "&Efectivo"
        '
        'IngresosOtrosValoresToolStripMenuItem2
        '
        Me.IngresosOtrosValoresToolStripMenuItem2.Name = "IngresosOtrosValoresToolStripMenuItem2"
        Me.IngresosOtrosValoresToolStripMenuItem2.Size = New System.Drawing.Size(181, 22)
        Me.IngresosOtrosValoresToolStripMenuItem2.Text = "&Otros valores"
        '
        'IngresosChequeTercerosToolStripMenuItem3
        '
        Me.IngresosChequeTercerosToolStripMenuItem3.Name = "IngresosChequeTercerosToolStripMenuItem3"
        Me.IngresosChequeTercerosToolStripMenuItem3.Size = New System.Drawing.Size(181, 22)
        Me.IngresosChequeTercerosToolStripMenuItem3.Text = "&Cheques de terceros"
        '
        'CreditoBancarioToolStripMenuItem1
        '
        Me.CreditoBancarioToolStripMenuItem1.Name = "CreditoBancarioToolStripMenuItem1"
        Me.CreditoBancarioToolStripMenuItem1.Size = New System.Drawing.Size(181, 22)
        Me.CreditoBancarioToolStripMenuItem1.Text = "&Crédito bancario"
        '
        'AgregarToolStripButton
        '
        Me.AgregarToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EgresoEfectivoToolStripMenuItem1, Me.EgresoOtrosValoresToolStripMenuItem2, Me.EgresoChequeTercerosToolStripMenuItem, Me.EgresoChequePropioToolStripMenuItem1, Me.DebitoBancarioToolStripMenuItem1})
        Me.AgregarToolStripButton.Image = My.Resources.Resources.document_new
        Me.AgregarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AgregarToolStripButton.Name = "AgregarToolStripButton"
        Me.AgregarToolStripButton.Size = New System.Drawing.Size(71, 22)
        Me.AgregarToolStripButton.Text = "&Egreso"
        '
        'EgresoEfectivoToolStripMenuItem1
        '
        Me.EgresoEfectivoToolStripMenuItem1.Name = "EgresoEfectivoToolStripMenuItem1"
        Me.EgresoEfectivoToolStripMenuItem1.Size = New System.Drawing.Size(181, 22)
        Me.EgresoEfectivoToolStripMenuItem1.Text = "&Efectivo"
        '
        'EgresoOtrosValoresToolStripMenuItem2
        '
        Me.EgresoOtrosValoresToolStripMenuItem2.Name = "EgresoOtrosValoresToolStripMenuItem2"
        Me.EgresoOtrosValoresToolStripMenuItem2.Size = New System.Drawing.Size(181, 22)
        Me.EgresoOtrosValoresToolStripMenuItem2.Text = "&Otros valores"
        '
        'EgresoChequeTercerosToolStripMenuItem
        '
        Me.EgresoChequeTercerosToolStripMenuItem.Name = "EgresoChequeTercerosToolStripMenuItem"
        Me.EgresoChequeTercerosToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.EgresoChequeTercerosToolStripMenuItem.Text = "&Cheques de terceros"
        '
        'EgresoChequePropioToolStripMenuItem1
        '
        Me.EgresoChequePropioToolStripMenuItem1.Name = "EgresoChequePropioToolStripMenuItem1"
        Me.EgresoChequePropioToolStripMenuItem1.Size = New System.Drawing.Size(181, 22)
        Me.EgresoChequePropioToolStripMenuItem1.Text = "&Cheque propio"
        '
        'DebitoBancarioToolStripMenuItem1
        '
        Me.DebitoBancarioToolStripMenuItem1.Name = "DebitoBancarioToolStripMenuItem1"
        Me.DebitoBancarioToolStripMenuItem1.Size = New System.Drawing.Size(181, 22)
        Me.DebitoBancarioToolStripMenuItem1.Text = "&Débito bancario"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ChequesPropiosCobradosToolStripButton1
        '
        Me.ChequesPropiosCobradosToolStripButton1.Image = My.Resources.Resources.note_new
        Me.ChequesPropiosCobradosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ChequesPropiosCobradosToolStripButton1.Name = "ChequesPropiosCobradosToolStripButton1"
        Me.ChequesPropiosCobradosToolStripButton1.Size = New System.Drawing.Size(168, 22)
        Me.ChequesPropiosCobradosToolStripButton1.Text = "Cheques propios cobrados"
        Me.ChequesPropiosCobradosToolStripButton1.ToolTipText = "Debitos bancarios originados en el cobro de un cheque propio cobrado por el benefi" & _
    "ciario."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ChequesPropiosAnuladosToolStripButton1
        '
        Me.ChequesPropiosAnuladosToolStripButton1.Image = My.Resources.Resources.garbage_full
        Me.ChequesPropiosAnuladosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ChequesPropiosAnuladosToolStripButton1.Name = "ChequesPropiosAnuladosToolStripButton1"
        Me.ChequesPropiosAnuladosToolStripButton1.Size = New System.Drawing.Size(167, 22)
        Me.ChequesPropiosAnuladosToolStripButton1.Text = "Cheques propios anulados"
        Me.ChequesPropiosAnuladosToolStripButton1.ToolTipText = "Debitos bancarios originados en el cobro de un cheque propio cobrado por el benefi" & _
    "ciario."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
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
        'QuitarToolStripButton
        '
        Me.QuitarToolStripButton.Image = My.Resources.Resources.delete
        Me.QuitarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuitarToolStripButton.Name = "QuitarToolStripButton"
        Me.QuitarToolStripButton.Size = New System.Drawing.Size(60, 22)
        Me.QuitarToolStripButton.Text = "&Quitar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        DataGridViewCellStyle46.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dg.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle46
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column5, Me.Column2, Me.Column3, Me.Column1, Me.Column4, Me.Column6})
        Me.dg.Location = New System.Drawing.Point(0, 28)
        Me.dg.MultiSelect = False
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.RowTemplate.Height = 30
        Me.dg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg.Size = New System.Drawing.Size(949, 184)
        Me.dg.TabIndex = 10105
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "RENGLON"
        Me.Column5.HeaderText = "RENGLON"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Visible = False
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "CODIGO_CUENTA"
        Me.Column2.HeaderText = "CODIGO"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "DESCRIPCION_CUENTA"
        Me.Column3.HeaderText = "DESCRIPCION"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 250
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "DETALLE"
        Me.Column1.HeaderText = "DETALLE"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 300
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "IMPORTE_DEBE"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle47.Format = "#,###,##0.00;#,###,##0.00; "
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle47
        Me.Column4.HeaderText = "INGRESO"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 120
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "IMPORTE_HABER"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle48.Format = "#,###,##0.00;#,###,##0.00; "
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle48
        Me.Column6.HeaderText = "EGRESO"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 120
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarIngresoToolStripMenuItem, Me.AgregarEgresoToolStripMenuItem1, Me.ModificarImporteToolStripMenuItem, Me.QuitarToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(171, 92)
        '
        'AgregarIngresoToolStripMenuItem
        '
        Me.AgregarIngresoToolStripMenuItem.Image = My.Resources.Resources.document_new
        Me.AgregarIngresoToolStripMenuItem.Name = "AgregarIngresoToolStripMenuItem"
        Me.AgregarIngresoToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.AgregarIngresoToolStripMenuItem.Text = "&Agregar Ingreso"
        '
        'AgregarEgresoToolStripMenuItem1
        '
        Me.AgregarEgresoToolStripMenuItem1.Image = My.Resources.Resources.document_new
        Me.AgregarEgresoToolStripMenuItem1.Name = "AgregarEgresoToolStripMenuItem1"
        Me.AgregarEgresoToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.AgregarEgresoToolStripMenuItem1.Text = "&Agregar Egreso"
        '
        'ModificarImporteToolStripMenuItem
        '
        Me.ModificarImporteToolStripMenuItem.Image = My.Resources.Resources.document_edit
        Me.ModificarImporteToolStripMenuItem.Name = "ModificarImporteToolStripMenuItem"
        Me.ModificarImporteToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ModificarImporteToolStripMenuItem.Text = "&Modificar importe"
        '
        'QuitarToolStripMenuItem
        '
        Me.QuitarToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.QuitarToolStripMenuItem.Name = "QuitarToolStripMenuItem"
        Me.QuitarToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.QuitarToolStripMenuItem.Text = "&Quitar"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.cmdGrabar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Location = New System.Drawing.Point(0, 494)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(958, 44)
        Me.Panel2.TabIndex = 10103
        '
        'cmdGrabar
        '
        Me.cmdGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrabar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrabar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGrabar.Location = New System.Drawing.Point(746, 7)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(100, 28)
        Me.cmdGrabar.TabIndex = 0
        Me.cmdGrabar.Text = "&Grabar"
        Me.cmdGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrabar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.Location = New System.Drawing.Point(852, 7)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'dtpFecha
        '
        Me.dtpFecha.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha.Location = New System.Drawing.Point(206, 14)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha.TabIndex = 10104
        Me.dtpFecha.TabStop = False
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(958, 30)
        Me.txtTitulo.TabIndex = 10105
        Me.txtTitulo.Text = "ASIENTO DE TESORERIA"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opEventual
        '
        Me.opEventual.AutoSize = True
        Me.opEventual.Location = New System.Drawing.Point(478, 107)
        Me.opEventual.Name = "opEventual"
        Me.opEventual.Size = New System.Drawing.Size(45, 17)
        Me.opEventual.TabIndex = 10107
        Me.opEventual.Text = "Otro"
        Me.opEventual.UseVisualStyleBackColor = True
        '
        'opClienteRegistrado
        '
        Me.opClienteRegistrado.AutoSize = True
        Me.opClienteRegistrado.Checked = True
        Me.opClienteRegistrado.Location = New System.Drawing.Point(251, 107)
        Me.opClienteRegistrado.Name = "opClienteRegistrado"
        Me.opClienteRegistrado.Size = New System.Drawing.Size(93, 17)
        Me.opClienteRegistrado.TabIndex = 10106
        Me.opClienteRegistrado.TabStop = True
        Me.opClienteRegistrado.Text = "Cte. registrado"
        Me.opClienteRegistrado.UseVisualStyleBackColor = True
        '
        'txtNumero_cliente_proveedor
        '
        Me.txtNumero_cliente_proveedor.Location = New System.Drawing.Point(139, 106)
        Me.txtNumero_cliente_proveedor.MaxLength = 10
        Me.txtNumero_cliente_proveedor.Name = "txtNumero_cliente_proveedor"
        Me.txtNumero_cliente_proveedor.Size = New System.Drawing.Size(80, 20)
        Me.txtNumero_cliente_proveedor.TabIndex = 6
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(13, 109)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(116, 13)
        Me.Label14.TabIndex = 10110
        Me.Label14.Text = "Nº CTE/PROVEEDOR"
        '
        'txtNumero_documento
        '
        Me.txtNumero_documento.Location = New System.Drawing.Point(139, 159)
        Me.txtNumero_documento.MaxLength = 15
        Me.txtNumero_documento.Name = "txtNumero_documento"
        Me.txtNumero_documento.Size = New System.Drawing.Size(151, 20)
        Me.txtNumero_documento.TabIndex = 8
        '
        'txtTipo_documento
        '
        Me.txtTipo_documento.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipo_documento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_documento.FormattingEnabled = True
        Me.txtTipo_documento.Location = New System.Drawing.Point(296, 159)
        Me.txtTipo_documento.Name = "txtTipo_documento"
        Me.txtTipo_documento.Size = New System.Drawing.Size(269, 21)
        Me.txtTipo_documento.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(13, 159)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 13)
        Me.Label7.TabIndex = 10113
        Me.Label7.Text = "Nº DE DOCUMENTO"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.txtNombre_comprobante)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.txtComprobante_numero1)
        Me.Panel3.Controls.Add(Me.txtComprobante_numero2)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.dtpFecha)
        Me.Panel3.Controls.Add(Me.txtFecha)
        Me.Panel3.Location = New System.Drawing.Point(-3, 29)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(961, 45)
        Me.Panel3.TabIndex = 0
        '
        'txtNombre_comprobante
        '
        Me.txtNombre_comprobante.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombre_comprobante.FormattingEnabled = True
        Me.txtNombre_comprobante.Location = New System.Drawing.Point(682, 14)
        Me.txtNombre_comprobante.MaxLength = 10
        Me.txtNombre_comprobante.Name = "txtNombre_comprobante"
        Me.txtNombre_comprobante.Size = New System.Drawing.Size(114, 21)
        Me.txtNombre_comprobante.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(515, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(161, 13)
        Me.Label4.TabIndex = 10143
        Me.Label4.Text = "TIPO Y Nº DE COMPROBANTE"
        '
        'txtComprobante_numero1
        '
        Me.txtComprobante_numero1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComprobante_numero1.Location = New System.Drawing.Point(804, 14)
        Me.txtComprobante_numero1.MaxLength = 5
        Me.txtComprobante_numero1.Name = "txtComprobante_numero1"
        Me.txtComprobante_numero1.Size = New System.Drawing.Size(58, 20)
        Me.txtComprobante_numero1.TabIndex = 3
        '
        'txtComprobante_numero2
        '
        Me.txtComprobante_numero2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComprobante_numero2.Location = New System.Drawing.Point(868, 14)
        Me.txtComprobante_numero2.MaxLength = 8
        Me.txtComprobante_numero2.Name = "txtComprobante_numero2"
        Me.txtComprobante_numero2.Size = New System.Drawing.Size(87, 20)
        Me.txtComprobante_numero2.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(13, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 10115
        Me.Label2.Text = "DESCRIPCION"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(139, 80)
        Me.txtDescripcion.MaxLength = 50
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(426, 20)
        Me.txtDescripcion.TabIndex = 5
        '
        'opProveedorRegistrado
        '
        Me.opProveedorRegistrado.AutoSize = True
        Me.opProveedorRegistrado.Location = New System.Drawing.Point(349, 107)
        Me.opProveedorRegistrado.Name = "opProveedorRegistrado"
        Me.opProveedorRegistrado.Size = New System.Drawing.Size(123, 17)
        Me.opProveedorRegistrado.TabIndex = 10117
        Me.opProveedorRegistrado.Text = "Proveedor registrado"
        Me.opProveedorRegistrado.UseVisualStyleBackColor = True
        '
        'txtDescripcion_imputacion
        '
        Me.txtDescripcion_imputacion.Location = New System.Drawing.Point(275, 183)
        Me.txtDescripcion_imputacion.Name = "txtDescripcion_imputacion"
        Me.txtDescripcion_imputacion.Size = New System.Drawing.Size(270, 20)
        Me.txtDescripcion_imputacion.TabIndex = 10236
        Me.txtDescripcion_imputacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigo_imputacion
        '
        Me.txtCodigo_imputacion.Location = New System.Drawing.Point(140, 185)
        Me.txtCodigo_imputacion.MaxLength = 14
        Me.txtCodigo_imputacion.Name = "txtCodigo_imputacion"
        Me.txtCodigo_imputacion.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_imputacion.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(13, 187)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 13)
        Me.Label8.TabIndex = 10234
        Me.Label8.Text = "IMPUTACION"
        '
        'cmdBuscarCuentaContable
        '
        Me.cmdBuscarCuentaContable.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCuentaContable.BackgroundImage = CType(resources.GetObject("cmdBuscarCuentaContable.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCuentaContable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCuentaContable.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCuentaContable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCuentaContable.ImageKey = "(ninguno)"
        Me.cmdBuscarCuentaContable.Location = New System.Drawing.Point(246, 185)
        Me.cmdBuscarCuentaContable.Name = "cmdBuscarCuentaContable"
        Me.cmdBuscarCuentaContable.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCuentaContable.TabIndex = 10235
        Me.cmdBuscarCuentaContable.TabStop = False
        Me.cmdBuscarCuentaContable.UseVisualStyleBackColor = False
        '
        'cmdBuscarClienteProveedor
        '
        Me.cmdBuscarClienteProveedor.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarClienteProveedor.BackgroundImage = CType(resources.GetObject("cmdBuscarClienteProveedor.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarClienteProveedor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarClienteProveedor.FlatAppearance.BorderSize = 0
        Me.cmdBuscarClienteProveedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarClienteProveedor.ImageKey = "(ninguno)"
        Me.cmdBuscarClienteProveedor.Location = New System.Drawing.Point(225, 106)
        Me.cmdBuscarClienteProveedor.Name = "cmdBuscarClienteProveedor"
        Me.cmdBuscarClienteProveedor.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarClienteProveedor.TabIndex = 10109
        Me.cmdBuscarClienteProveedor.TabStop = False
        Me.cmdBuscarClienteProveedor.UseVisualStyleBackColor = False
        '
        'frmMovimientos_tesoreria_transacciones_grabar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(958, 562)
        Me.Controls.Add(Me.txtDescripcion_imputacion)
        Me.Controls.Add(Me.cmdBuscarCuentaContable)
        Me.Controls.Add(Me.txtCodigo_imputacion)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.opProveedorRegistrado)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.txtNumero_documento)
        Me.Controls.Add(Me.txtTipo_documento)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtNumero_cliente_proveedor)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmdBuscarClienteProveedor)
        Me.Controls.Add(Me.opEventual)
        Me.Controls.Add(Me.opClienteRegistrado)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtImporte_saldo)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.StatusStrip1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frmMovimientos_tesoreria_transacciones_grabar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Asiento de tesorería"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
