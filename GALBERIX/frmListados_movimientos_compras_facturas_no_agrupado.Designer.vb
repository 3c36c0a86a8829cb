<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_movimientos_compras_facturas_no_agrupado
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RegistrosToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TituloToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_percepcion_nacional = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtImporte_percepcion_municipal = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtImporte_no_gravado = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtImporte_percepcion_iva = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtImporte_percepcion_iibb = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtImporte_total = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtImporte_impuestos_internos = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtImporte_iva = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtImporte_exento = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtImporte_gravado = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFecha_contable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_comprobante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFecha_emision = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_proveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2Cuit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_condicion_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCondicion_venta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2Importe_gravado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2Importe_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2Iimporte_exento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2Importe_no_gravado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2Importe_percepcion_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2Importe_Percepcion_iibb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2Importe_percepcion_municipal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2Importe_percepcion_nacional = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2Importe_impuestos_internos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2_importe_total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.txtImporte_pago_a_cuenta_iva = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtImporte_otros_tributos = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(1055, 37)
        Me.txtTitulo.TabIndex = 10059
        Me.txtTitulo.Text = "LISTADO DE COMPROBANTES DE COMPRA"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.RegistrosToolStripStatusLabel, Me.TituloToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1055, 24)
        Me.StatusStrip1.TabIndex = 10062
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(62, 19)
        Me.ToolStripStatusLabel1.Text = "ESC->Salir"
        '
        'RegistrosToolStripStatusLabel
        '
        Me.RegistrosToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.RegistrosToolStripStatusLabel.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.RegistrosToolStripStatusLabel.Name = "RegistrosToolStripStatusLabel"
        Me.RegistrosToolStripStatusLabel.Size = New System.Drawing.Size(76, 19)
        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS: "
        '
        'TituloToolStripStatusLabel
        '
        Me.TituloToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TituloToolStripStatusLabel.Name = "TituloToolStripStatusLabel"
        Me.TituloToolStripStatusLabel.Size = New System.Drawing.Size(235, 19)
        Me.TituloToolStripStatusLabel.Text = "                                                                            "
        '
        'txtImporte_percepcion_nacional
        '
        Me.txtImporte_percepcion_nacional.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_percepcion_nacional.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_percepcion_nacional.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_percepcion_nacional.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_percepcion_nacional.ForeColor = System.Drawing.Color.White
        Me.txtImporte_percepcion_nacional.Location = New System.Drawing.Point(611, 502)
        Me.txtImporte_percepcion_nacional.Name = "txtImporte_percepcion_nacional"
        Me.txtImporte_percepcion_nacional.Size = New System.Drawing.Size(85, 26)
        Me.txtImporte_percepcion_nacional.TabIndex = 10139
        Me.txtImporte_percepcion_nacional.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(611, 474)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 54)
        Me.Label10.TabIndex = 10140
        Me.Label10.Text = "PERCEPCION IMP. NAC."
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtImporte_percepcion_municipal
        '
        Me.txtImporte_percepcion_municipal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_percepcion_municipal.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_percepcion_municipal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_percepcion_municipal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_percepcion_municipal.ForeColor = System.Drawing.Color.White
        Me.txtImporte_percepcion_municipal.Location = New System.Drawing.Point(524, 502)
        Me.txtImporte_percepcion_municipal.Name = "txtImporte_percepcion_municipal"
        Me.txtImporte_percepcion_municipal.Size = New System.Drawing.Size(85, 26)
        Me.txtImporte_percepcion_municipal.TabIndex = 10137
        Me.txtImporte_percepcion_municipal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(524, 474)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 54)
        Me.Label8.TabIndex = 10138
        Me.Label8.Text = "PERCEPCION MUNICIPAL"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtImporte_no_gravado
        '
        Me.txtImporte_no_gravado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_no_gravado.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_no_gravado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_no_gravado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_no_gravado.ForeColor = System.Drawing.Color.White
        Me.txtImporte_no_gravado.Location = New System.Drawing.Point(263, 502)
        Me.txtImporte_no_gravado.Name = "txtImporte_no_gravado"
        Me.txtImporte_no_gravado.Size = New System.Drawing.Size(85, 26)
        Me.txtImporte_no_gravado.TabIndex = 10135
        Me.txtImporte_no_gravado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(263, 474)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 54)
        Me.Label6.TabIndex = 10136
        Me.Label6.Text = "NO GRAVADOS"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtImporte_percepcion_iva
        '
        Me.txtImporte_percepcion_iva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_percepcion_iva.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_percepcion_iva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_percepcion_iva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_percepcion_iva.ForeColor = System.Drawing.Color.White
        Me.txtImporte_percepcion_iva.Location = New System.Drawing.Point(350, 502)
        Me.txtImporte_percepcion_iva.Name = "txtImporte_percepcion_iva"
        Me.txtImporte_percepcion_iva.Size = New System.Drawing.Size(85, 26)
        Me.txtImporte_percepcion_iva.TabIndex = 10133
        Me.txtImporte_percepcion_iva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(350, 474)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(85, 54)
        Me.Label15.TabIndex = 10134
        Me.Label15.Text = "PERCEPCION IVA"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtImporte_percepcion_iibb
        '
        Me.txtImporte_percepcion_iibb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_percepcion_iibb.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_percepcion_iibb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_percepcion_iibb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_percepcion_iibb.ForeColor = System.Drawing.Color.White
        Me.txtImporte_percepcion_iibb.Location = New System.Drawing.Point(437, 502)
        Me.txtImporte_percepcion_iibb.Name = "txtImporte_percepcion_iibb"
        Me.txtImporte_percepcion_iibb.Size = New System.Drawing.Size(85, 26)
        Me.txtImporte_percepcion_iibb.TabIndex = 10131
        Me.txtImporte_percepcion_iibb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(437, 474)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 54)
        Me.Label13.TabIndex = 10132
        Me.Label13.Text = "PERCEPCION IIBB"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtImporte_total
        '
        Me.txtImporte_total.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_total.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_total.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_total.ForeColor = System.Drawing.Color.White
        Me.txtImporte_total.Location = New System.Drawing.Point(965, 502)
        Me.txtImporte_total.Name = "txtImporte_total"
        Me.txtImporte_total.Size = New System.Drawing.Size(85, 26)
        Me.txtImporte_total.TabIndex = 10129
        Me.txtImporte_total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(965, 474)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 54)
        Me.Label11.TabIndex = 10130
        Me.Label11.Text = "TOTAL"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtImporte_impuestos_internos
        '
        Me.txtImporte_impuestos_internos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_impuestos_internos.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_impuestos_internos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_impuestos_internos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_impuestos_internos.ForeColor = System.Drawing.Color.White
        Me.txtImporte_impuestos_internos.Location = New System.Drawing.Point(698, 502)
        Me.txtImporte_impuestos_internos.Name = "txtImporte_impuestos_internos"
        Me.txtImporte_impuestos_internos.Size = New System.Drawing.Size(85, 26)
        Me.txtImporte_impuestos_internos.TabIndex = 10127
        Me.txtImporte_impuestos_internos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(698, 474)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 54)
        Me.Label9.TabIndex = 10128
        Me.Label9.Text = "IMPUESTOS INTERNOS"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtImporte_iva
        '
        Me.txtImporte_iva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_iva.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_iva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_iva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_iva.ForeColor = System.Drawing.Color.White
        Me.txtImporte_iva.Location = New System.Drawing.Point(89, 502)
        Me.txtImporte_iva.Name = "txtImporte_iva"
        Me.txtImporte_iva.Size = New System.Drawing.Size(85, 26)
        Me.txtImporte_iva.TabIndex = 10125
        Me.txtImporte_iva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(89, 474)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 54)
        Me.Label7.TabIndex = 10126
        Me.Label7.Text = "IVA"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtImporte_exento
        '
        Me.txtImporte_exento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_exento.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_exento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_exento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_exento.ForeColor = System.Drawing.Color.White
        Me.txtImporte_exento.Location = New System.Drawing.Point(176, 502)
        Me.txtImporte_exento.Name = "txtImporte_exento"
        Me.txtImporte_exento.Size = New System.Drawing.Size(85, 26)
        Me.txtImporte_exento.TabIndex = 10123
        Me.txtImporte_exento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(176, 474)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 54)
        Me.Label2.TabIndex = 10124
        Me.Label2.Text = "EXENTO"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtImporte_gravado
        '
        Me.txtImporte_gravado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_gravado.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_gravado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_gravado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_gravado.ForeColor = System.Drawing.Color.White
        Me.txtImporte_gravado.Location = New System.Drawing.Point(2, 502)
        Me.txtImporte_gravado.Name = "txtImporte_gravado"
        Me.txtImporte_gravado.Size = New System.Drawing.Size(85, 26)
        Me.txtImporte_gravado.TabIndex = 10121
        Me.txtImporte_gravado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(2, 474)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 54)
        Me.Label3.TabIndex = 10122
        Me.Label3.Text = "GRAVADO"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcRegistro, Me.dgcFecha_contable, Me.dgcTipo_comprobante, Me.dgcFecha_emision, Me.dgcNumero1, Me.dgcNumero2, Me.dgcNombre, Me.dgcNumero_proveedor, Me.Column1, Me.dgc2Cuit, Me.dgcTipo_condicion_iva, Me.dgcCondicion_venta, Me.dgc2Importe_gravado, Me.dgc2Importe_iva, Me.dgc2Iimporte_exento, Me.dgc2Importe_no_gravado, Me.dgc2Importe_percepcion_iva, Me.dgc2Importe_Percepcion_iibb, Me.dgc2Importe_percepcion_municipal, Me.dgc2Importe_percepcion_nacional, Me.dgc2Importe_impuestos_internos, Me.Column2, Me.Column3, Me.dgc2_importe_total, Me.dgcDescripcion})
        Me.dg.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg.Location = New System.Drawing.Point(2, 40)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dg.Size = New System.Drawing.Size(1055, 431)
        Me.dg.TabIndex = 0
        '
        'dgcRegistro
        '
        Me.dgcRegistro.DataPropertyName = "REGISTRO"
        Me.dgcRegistro.Frozen = True
        Me.dgcRegistro.HeaderText = "REGISTRO"
        Me.dgcRegistro.Name = "dgcRegistro"
        Me.dgcRegistro.ReadOnly = True
        Me.dgcRegistro.Visible = False
        '
        'dgcFecha_contable
        '
        Me.dgcFecha_contable.DataPropertyName = "FECHA_CONTABLE"
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.dgcFecha_contable.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgcFecha_contable.Frozen = True
        Me.dgcFecha_contable.HeaderText = "FECHA CONTABLE"
        Me.dgcFecha_contable.Name = "dgcFecha_contable"
        Me.dgcFecha_contable.ReadOnly = True
        Me.dgcFecha_contable.Width = 120
        '
        'dgcTipo_comprobante
        '
        Me.dgcTipo_comprobante.DataPropertyName = "DESCRIPCION_TIPO_COMPROBANTE"
        Me.dgcTipo_comprobante.Frozen = True
        Me.dgcTipo_comprobante.HeaderText = "TIPO COMPROBANTE"
        Me.dgcTipo_comprobante.Name = "dgcTipo_comprobante"
        Me.dgcTipo_comprobante.ReadOnly = True
        Me.dgcTipo_comprobante.Width = 150
        '
        'dgcFecha_emision
        '
        Me.dgcFecha_emision.DataPropertyName = "FECHA"
        DataGridViewCellStyle3.Format = "d"
        Me.dgcFecha_emision.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgcFecha_emision.Frozen = True
        Me.dgcFecha_emision.HeaderText = "FECHA EMISION"
        Me.dgcFecha_emision.Name = "dgcFecha_emision"
        Me.dgcFecha_emision.ReadOnly = True
        Me.dgcFecha_emision.Width = 120
        '
        'dgcNumero1
        '
        Me.dgcNumero1.DataPropertyName = "NUMERO1"
        DataGridViewCellStyle6.Format = "00000"
        Me.dgcNumero1.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgcNumero1.Frozen = True
        Me.dgcNumero1.HeaderText = "PUNTO DE VENTA"
        Me.dgcNumero1.Name = "dgcNumero1"
        Me.dgcNumero1.ReadOnly = True
        Me.dgcNumero1.Width = 110
        '
        'dgcNumero2
        '
        Me.dgcNumero2.DataPropertyName = "NUMERO2"
        DataGridViewCellStyle7.Format = "00000000"
        Me.dgcNumero2.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgcNumero2.Frozen = True
        Me.dgcNumero2.HeaderText = "NUMERO"
        Me.dgcNumero2.Name = "dgcNumero2"
        Me.dgcNumero2.ReadOnly = True
        Me.dgcNumero2.Width = 80
        '
        'dgcNombre
        '
        Me.dgcNombre.DataPropertyName = "NOMBRE"
        Me.dgcNombre.HeaderText = "NOMBRE"
        Me.dgcNombre.Name = "dgcNombre"
        Me.dgcNombre.ReadOnly = True
        Me.dgcNombre.Width = 200
        '
        'dgcNumero_proveedor
        '
        Me.dgcNumero_proveedor.DataPropertyName = "NUMERO_PROVEEDOR"
        Me.dgcNumero_proveedor.HeaderText = "Nº PROVEEDOR"
        Me.dgcNumero_proveedor.Name = "dgcNumero_proveedor"
        Me.dgcNumero_proveedor.ReadOnly = True
        Me.dgcNumero_proveedor.Width = 120
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "DESCRIPCION_TIPO_DOCUMENTO"
        Me.Column1.HeaderText = "TIPO DE DOCUMENTO"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 120
        '
        'dgc2Cuit
        '
        Me.dgc2Cuit.DataPropertyName = "NUMERO_DOCUMENTO"
        Me.dgc2Cuit.FillWeight = 130.0!
        Me.dgc2Cuit.HeaderText = "NUMERO DE DOCUMENTO"
        Me.dgc2Cuit.Name = "dgc2Cuit"
        Me.dgc2Cuit.ReadOnly = True
        Me.dgc2Cuit.Width = 160
        '
        'dgcTipo_condicion_iva
        '
        Me.dgcTipo_condicion_iva.DataPropertyName = "DESCRIPCION_CONDICION_IVA"
        Me.dgcTipo_condicion_iva.HeaderText = "CONDICION IVA"
        Me.dgcTipo_condicion_iva.Name = "dgcTipo_condicion_iva"
        Me.dgcTipo_condicion_iva.ReadOnly = True
        Me.dgcTipo_condicion_iva.Width = 200
        '
        'dgcCondicion_venta
        '
        Me.dgcCondicion_venta.DataPropertyName = "DESCRIPCION_CONDICION_VENTA"
        Me.dgcCondicion_venta.HeaderText = "CONDICION VENTA"
        Me.dgcCondicion_venta.Name = "dgcCondicion_venta"
        Me.dgcCondicion_venta.ReadOnly = True
        Me.dgcCondicion_venta.Width = 130
        '
        'dgc2Importe_gravado
        '
        Me.dgc2Importe_gravado.DataPropertyName = "MONTO_GRAVADO"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "#,###,##0.00"
        Me.dgc2Importe_gravado.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgc2Importe_gravado.HeaderText = "GRAVADO"
        Me.dgc2Importe_gravado.Name = "dgc2Importe_gravado"
        Me.dgc2Importe_gravado.ReadOnly = True
        Me.dgc2Importe_gravado.Width = 120
        '
        'dgc2Importe_iva
        '
        Me.dgc2Importe_iva.DataPropertyName = "MONTO_IVA"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "#,###,##0.00"
        Me.dgc2Importe_iva.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgc2Importe_iva.HeaderText = "IVA"
        Me.dgc2Importe_iva.Name = "dgc2Importe_iva"
        Me.dgc2Importe_iva.ReadOnly = True
        Me.dgc2Importe_iva.Width = 120
        '
        'dgc2Iimporte_exento
        '
        Me.dgc2Iimporte_exento.DataPropertyName = "MONTO_EXENTO"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "#,###,##0.00"
        Me.dgc2Iimporte_exento.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgc2Iimporte_exento.HeaderText = "EXENTO"
        Me.dgc2Iimporte_exento.Name = "dgc2Iimporte_exento"
        Me.dgc2Iimporte_exento.ReadOnly = True
        Me.dgc2Iimporte_exento.Width = 120
        '
        'dgc2Importe_no_gravado
        '
        Me.dgc2Importe_no_gravado.DataPropertyName = "MONTO_NO_GRAVADO"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "#,###,##0.00"
        Me.dgc2Importe_no_gravado.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgc2Importe_no_gravado.HeaderText = "NO GRAVADO"
        Me.dgc2Importe_no_gravado.Name = "dgc2Importe_no_gravado"
        Me.dgc2Importe_no_gravado.ReadOnly = True
        Me.dgc2Importe_no_gravado.Width = 120
        '
        'dgc2Importe_percepcion_iva
        '
        Me.dgc2Importe_percepcion_iva.DataPropertyName = "MONTO_PERCEPCION_IVA"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "#,###,##0.00"
        Me.dgc2Importe_percepcion_iva.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgc2Importe_percepcion_iva.HeaderText = "PERCEPCION IVA"
        Me.dgc2Importe_percepcion_iva.Name = "dgc2Importe_percepcion_iva"
        Me.dgc2Importe_percepcion_iva.ReadOnly = True
        Me.dgc2Importe_percepcion_iva.Width = 120
        '
        'dgc2Importe_Percepcion_iibb
        '
        Me.dgc2Importe_Percepcion_iibb.DataPropertyName = "MONTO_PERCEPCION_IIBB"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "#,###,##0.00"
        Me.dgc2Importe_Percepcion_iibb.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgc2Importe_Percepcion_iibb.HeaderText = "PERCEPCION IIBB"
        Me.dgc2Importe_Percepcion_iibb.Name = "dgc2Importe_Percepcion_iibb"
        Me.dgc2Importe_Percepcion_iibb.ReadOnly = True
        Me.dgc2Importe_Percepcion_iibb.Width = 120
        '
        'dgc2Importe_percepcion_municipal
        '
        Me.dgc2Importe_percepcion_municipal.DataPropertyName = "MONTO_PERCEPCION_MUNICIPAL"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "###,###,##0.00"
        Me.dgc2Importe_percepcion_municipal.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgc2Importe_percepcion_municipal.HeaderText = "PERCEPCION MNPAL"
        Me.dgc2Importe_percepcion_municipal.Name = "dgc2Importe_percepcion_municipal"
        Me.dgc2Importe_percepcion_municipal.ReadOnly = True
        Me.dgc2Importe_percepcion_municipal.Width = 120
        '
        'dgc2Importe_percepcion_nacional
        '
        Me.dgc2Importe_percepcion_nacional.DataPropertyName = "MONTO_PERCEPCION_NACIONAL"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "###,###,##0.00"
        Me.dgc2Importe_percepcion_nacional.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgc2Importe_percepcion_nacional.HeaderText = "PERCEPCION NACIONAL"
        Me.dgc2Importe_percepcion_nacional.Name = "dgc2Importe_percepcion_nacional"
        Me.dgc2Importe_percepcion_nacional.ReadOnly = True
        Me.dgc2Importe_percepcion_nacional.Width = 120
        '
        'dgc2Importe_impuestos_internos
        '
        Me.dgc2Importe_impuestos_internos.DataPropertyName = "MONTO_IMPUESTOS_INTERNOS"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "###,###,##0.00"
        Me.dgc2Importe_impuestos_internos.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgc2Importe_impuestos_internos.HeaderText = "IMPUESTOS INTERNOS"
        Me.dgc2Importe_impuestos_internos.Name = "dgc2Importe_impuestos_internos"
        Me.dgc2Importe_impuestos_internos.ReadOnly = True
        Me.dgc2Importe_impuestos_internos.Width = 120
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "MONTO_PAGO_A_CUENTA_IVA"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "#,###,##0.00"
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle17
        Me.Column2.HeaderText = "PAGO A CTA IVA"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "IMPORTE_OTROS_TRIBUTOS"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "#,###,##0.00"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle18
        Me.Column3.HeaderText = "OTROS TRIBUTOS"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'dgc2_importe_total
        '
        Me.dgc2_importe_total.DataPropertyName = "MONTO_TOTAL"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "#,###,##0.00"
        Me.dgc2_importe_total.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgc2_importe_total.HeaderText = "TOTAL"
        Me.dgc2_importe_total.Name = "dgc2_importe_total"
        Me.dgc2_importe_total.ReadOnly = True
        Me.dgc2_importe_total.Width = 120
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        Me.dgcDescripcion.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 300
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(0, 600)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalir.TabIndex = 10141
        Me.cmdSalir.TabStop = False
        Me.cmdSalir.Text = "Button1"
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'txtImporte_pago_a_cuenta_iva
        '
        Me.txtImporte_pago_a_cuenta_iva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_pago_a_cuenta_iva.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_pago_a_cuenta_iva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_pago_a_cuenta_iva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_pago_a_cuenta_iva.ForeColor = System.Drawing.Color.White
        Me.txtImporte_pago_a_cuenta_iva.Location = New System.Drawing.Point(784, 502)
        Me.txtImporte_pago_a_cuenta_iva.Name = "txtImporte_pago_a_cuenta_iva"
        Me.txtImporte_pago_a_cuenta_iva.Size = New System.Drawing.Size(85, 26)
        Me.txtImporte_pago_a_cuenta_iva.TabIndex = 10142
        Me.txtImporte_pago_a_cuenta_iva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(784, 474)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 54)
        Me.Label4.TabIndex = 10143
        Me.Label4.Text = "PAGO A CUENTA IVA"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtImporte_otros_tributos
        '
        Me.txtImporte_otros_tributos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_otros_tributos.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_otros_tributos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_otros_tributos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_otros_tributos.ForeColor = System.Drawing.Color.White
        Me.txtImporte_otros_tributos.Location = New System.Drawing.Point(875, 502)
        Me.txtImporte_otros_tributos.Name = "txtImporte_otros_tributos"
        Me.txtImporte_otros_tributos.Size = New System.Drawing.Size(85, 26)
        Me.txtImporte_otros_tributos.TabIndex = 10144
        Me.txtImporte_otros_tributos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(875, 474)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 54)
        Me.Label5.TabIndex = 10145
        Me.Label5.Text = "OTROS TRIBUTOS"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmListados_movimientos_compras_facturas_no_agrupado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(1055, 562)
        Me.Controls.Add(Me.txtImporte_otros_tributos)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtImporte_pago_a_cuenta_iva)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.txtImporte_percepcion_nacional)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtImporte_percepcion_municipal)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtImporte_no_gravado)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtImporte_percepcion_iva)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtImporte_percepcion_iibb)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtImporte_total)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtImporte_impuestos_internos)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtImporte_iva)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtImporte_exento)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtImporte_gravado)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtTitulo)
        Me.Name = "frmListados_movimientos_compras_facturas_no_agrupado"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Listado de comprobantes de compra"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RegistrosToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TituloToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtImporte_percepcion_nacional As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_percepcion_municipal As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_no_gravado As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_percepcion_iva As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_percepcion_iibb As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_total As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_impuestos_internos As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_iva As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_exento As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_gravado As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents txtImporte_pago_a_cuenta_iva As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgcRegistro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha_contable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_comprobante As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha_emision As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_proveedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2Cuit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_condicion_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCondicion_venta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2Importe_gravado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2Importe_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2Iimporte_exento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2Importe_no_gravado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2Importe_percepcion_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2Importe_Percepcion_iibb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2Importe_percepcion_municipal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2Importe_percepcion_nacional As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2Importe_impuestos_internos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2_importe_total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtImporte_otros_tributos As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
