<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_movimientos_ventas_facturas_pantalla_no_agrupado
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RegistrosToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TituloToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.txtTotal_importe_gravado = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTotal_importe_exento = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTotal_importe_iva = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTotal_importe_no_gravado = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtImporte_total = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtTotal_importe_impuestos_internos = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTotal_importe_percepcion_municipal = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTotal_importe_percepcion_iibb = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTotal_importe_percepcion_iva = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTotal_importe_iva_no_categorizados = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTotal_importe_impuesto_iclygn = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTotal_importe_impuesto_th = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTotal_importe_tasa_forestal = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.dgcRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcAnulado = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgcFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_comprobante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_condicion_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCondicion_venta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_concepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_gravado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_exento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_no_gravado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_percepcion_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_percepcion_iibb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcMonto_otros_tributos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImpote_total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_condicion_venta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFecha_mail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.RegistrosToolStripStatusLabel2, Me.TituloToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1208, 24)
        Me.StatusStrip1.TabIndex = 91
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(66, 19)
        Me.ToolStripStatusLabel1.Text = "ESC->Salir"
        '
        'RegistrosToolStripStatusLabel2
        '
        Me.RegistrosToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.RegistrosToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.RegistrosToolStripStatusLabel2.Name = "RegistrosToolStripStatusLabel2"
        Me.RegistrosToolStripStatusLabel2.Size = New System.Drawing.Size(132, 19)
        Me.RegistrosToolStripStatusLabel2.Text = "REGISTROS:                    "
        '
        'TituloToolStripStatusLabel2
        '
        Me.TituloToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.TituloToolStripStatusLabel2.Name = "TituloToolStripStatusLabel2"
        Me.TituloToolStripStatusLabel2.Size = New System.Drawing.Size(256, 19)
        Me.TituloToolStripStatusLabel2.Text = "                                                                                   "
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcRegistro, Me.dgcAnulado, Me.dgcFecha, Me.dgcTipo_comprobante, Me.dgcNumero1, Me.dgcNumero2, Me.dgcNombre, Me.dgcNumero_cliente, Me.dgcTipo_documento, Me.dgcNumero_documento, Me.dgcTipo_condicion_iva, Me.dgcCondicion_venta, Me.dgcDescripcion_tipo_concepto, Me.Column7, Me.Column8, Me.dgcImporte_gravado, Me.dgcImporte_exento, Me.dgcImporte_no_gravado, Me.dgcImporte_iva, Me.dgcImporte_percepcion_iva, Me.dgcImporte_percepcion_iibb, Me.Column1, Me.Column2, Me.Column4, Me.Column5, Me.Column3, Me.Column6, Me.dgcMonto_otros_tributos, Me.dgcImpote_total, Me.dgcTipo_condicion_venta, Me.dgcDescripcion, Me.dgcFecha_mail})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg.EnableHeadersVisualStyles = False
        Me.dg.Location = New System.Drawing.Point(0, 33)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dg.Size = New System.Drawing.Size(1208, 434)
        Me.dg.TabIndex = 0
        '
        'txtTotal_importe_gravado
        '
        Me.txtTotal_importe_gravado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_importe_gravado.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_importe_gravado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_importe_gravado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_importe_gravado.ForeColor = System.Drawing.Color.White
        Me.txtTotal_importe_gravado.Location = New System.Drawing.Point(2, 505)
        Me.txtTotal_importe_gravado.Name = "txtTotal_importe_gravado"
        Me.txtTotal_importe_gravado.Size = New System.Drawing.Size(90, 26)
        Me.txtTotal_importe_gravado.TabIndex = 10045
        Me.txtTotal_importe_gravado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(2, 470)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 61)
        Me.Label2.TabIndex = 10046
        Me.Label2.Text = "GRAVADO"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotal_importe_exento
        '
        Me.txtTotal_importe_exento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_importe_exento.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_importe_exento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_importe_exento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_importe_exento.ForeColor = System.Drawing.Color.White
        Me.txtTotal_importe_exento.Location = New System.Drawing.Point(94, 505)
        Me.txtTotal_importe_exento.Name = "txtTotal_importe_exento"
        Me.txtTotal_importe_exento.Size = New System.Drawing.Size(90, 26)
        Me.txtTotal_importe_exento.TabIndex = 10047
        Me.txtTotal_importe_exento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(94, 470)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 61)
        Me.Label4.TabIndex = 10048
        Me.Label4.Text = "EXENTO"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotal_importe_iva
        '
        Me.txtTotal_importe_iva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_importe_iva.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_importe_iva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_importe_iva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_importe_iva.ForeColor = System.Drawing.Color.White
        Me.txtTotal_importe_iva.Location = New System.Drawing.Point(277, 505)
        Me.txtTotal_importe_iva.Name = "txtTotal_importe_iva"
        Me.txtTotal_importe_iva.Size = New System.Drawing.Size(90, 26)
        Me.txtTotal_importe_iva.TabIndex = 10049
        Me.txtTotal_importe_iva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(277, 470)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 61)
        Me.Label7.TabIndex = 10050
        Me.Label7.Text = "IVA"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotal_importe_no_gravado
        '
        Me.txtTotal_importe_no_gravado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_importe_no_gravado.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_importe_no_gravado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_importe_no_gravado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_importe_no_gravado.ForeColor = System.Drawing.Color.White
        Me.txtTotal_importe_no_gravado.Location = New System.Drawing.Point(186, 505)
        Me.txtTotal_importe_no_gravado.Name = "txtTotal_importe_no_gravado"
        Me.txtTotal_importe_no_gravado.Size = New System.Drawing.Size(90, 26)
        Me.txtTotal_importe_no_gravado.TabIndex = 10051
        Me.txtTotal_importe_no_gravado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(186, 470)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 61)
        Me.Label9.TabIndex = 10052
        Me.Label9.Text = "NO GRAVADOS"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtImporte_total
        '
        Me.txtImporte_total.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_total.BackColor = System.Drawing.Color.SteelBlue
        Me.txtImporte_total.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_total.ForeColor = System.Drawing.Color.White
        Me.txtImporte_total.Location = New System.Drawing.Point(1105, 505)
        Me.txtImporte_total.Name = "txtImporte_total"
        Me.txtImporte_total.Size = New System.Drawing.Size(100, 26)
        Me.txtImporte_total.TabIndex = 10053
        Me.txtImporte_total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(1105, 470)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 61)
        Me.Label11.TabIndex = 10054
        Me.Label11.Text = "TOTAL"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(0, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(1208, 33)
        Me.Label19.TabIndex = 10076
        Me.Label19.Text = "LISTADOS DE COMPROBANTES DE VENTA"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotal_importe_impuestos_internos
        '
        Me.txtTotal_importe_impuestos_internos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_importe_impuestos_internos.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_importe_impuestos_internos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_importe_impuestos_internos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_importe_impuestos_internos.ForeColor = System.Drawing.Color.White
        Me.txtTotal_importe_impuestos_internos.Location = New System.Drawing.Point(737, 505)
        Me.txtTotal_importe_impuestos_internos.Name = "txtTotal_importe_impuestos_internos"
        Me.txtTotal_importe_impuestos_internos.Size = New System.Drawing.Size(90, 26)
        Me.txtTotal_importe_impuestos_internos.TabIndex = 10092
        Me.txtTotal_importe_impuestos_internos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(737, 470)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 61)
        Me.Label12.TabIndex = 10093
        Me.Label12.Text = "IMPUESTOS INTERNOS"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotal_importe_percepcion_municipal
        '
        Me.txtTotal_importe_percepcion_municipal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_importe_percepcion_municipal.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_importe_percepcion_municipal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_importe_percepcion_municipal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_importe_percepcion_municipal.ForeColor = System.Drawing.Color.White
        Me.txtTotal_importe_percepcion_municipal.Location = New System.Drawing.Point(553, 505)
        Me.txtTotal_importe_percepcion_municipal.Name = "txtTotal_importe_percepcion_municipal"
        Me.txtTotal_importe_percepcion_municipal.Size = New System.Drawing.Size(90, 26)
        Me.txtTotal_importe_percepcion_municipal.TabIndex = 10090
        Me.txtTotal_importe_percepcion_municipal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(553, 470)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 61)
        Me.Label10.TabIndex = 10091
        Me.Label10.Text = "PERC. MUNICIPAL"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotal_importe_percepcion_iibb
        '
        Me.txtTotal_importe_percepcion_iibb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_importe_percepcion_iibb.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_importe_percepcion_iibb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_importe_percepcion_iibb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_importe_percepcion_iibb.ForeColor = System.Drawing.Color.White
        Me.txtTotal_importe_percepcion_iibb.Location = New System.Drawing.Point(462, 505)
        Me.txtTotal_importe_percepcion_iibb.Name = "txtTotal_importe_percepcion_iibb"
        Me.txtTotal_importe_percepcion_iibb.Size = New System.Drawing.Size(90, 26)
        Me.txtTotal_importe_percepcion_iibb.TabIndex = 10088
        Me.txtTotal_importe_percepcion_iibb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(462, 470)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 61)
        Me.Label1.TabIndex = 10089
        Me.Label1.Text = "PERCEPCION IIBB"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotal_importe_percepcion_iva
        '
        Me.txtTotal_importe_percepcion_iva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_importe_percepcion_iva.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_importe_percepcion_iva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_importe_percepcion_iva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_importe_percepcion_iva.ForeColor = System.Drawing.Color.White
        Me.txtTotal_importe_percepcion_iva.Location = New System.Drawing.Point(369, 505)
        Me.txtTotal_importe_percepcion_iva.Name = "txtTotal_importe_percepcion_iva"
        Me.txtTotal_importe_percepcion_iva.Size = New System.Drawing.Size(90, 26)
        Me.txtTotal_importe_percepcion_iva.TabIndex = 10086
        Me.txtTotal_importe_percepcion_iva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(369, 470)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 61)
        Me.Label3.TabIndex = 10087
        Me.Label3.Text = "PERCEPCION IVA"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotal_importe_iva_no_categorizados
        '
        Me.txtTotal_importe_iva_no_categorizados.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_importe_iva_no_categorizados.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_importe_iva_no_categorizados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_importe_iva_no_categorizados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_importe_iva_no_categorizados.ForeColor = System.Drawing.Color.White
        Me.txtTotal_importe_iva_no_categorizados.Location = New System.Drawing.Point(645, 505)
        Me.txtTotal_importe_iva_no_categorizados.Name = "txtTotal_importe_iva_no_categorizados"
        Me.txtTotal_importe_iva_no_categorizados.Size = New System.Drawing.Size(90, 26)
        Me.txtTotal_importe_iva_no_categorizados.TabIndex = 10094
        Me.txtTotal_importe_iva_no_categorizados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(645, 470)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 61)
        Me.Label6.TabIndex = 10095
        Me.Label6.Text = "IVA NO CATEGORIZAD"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotal_importe_impuesto_iclygn
        '
        Me.txtTotal_importe_impuesto_iclygn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_importe_impuesto_iclygn.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_importe_impuesto_iclygn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_importe_impuesto_iclygn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_importe_impuesto_iclygn.ForeColor = System.Drawing.Color.White
        Me.txtTotal_importe_impuesto_iclygn.Location = New System.Drawing.Point(829, 505)
        Me.txtTotal_importe_impuesto_iclygn.Name = "txtTotal_importe_impuesto_iclygn"
        Me.txtTotal_importe_impuesto_iclygn.Size = New System.Drawing.Size(90, 26)
        Me.txtTotal_importe_impuesto_iclygn.TabIndex = 10096
        Me.txtTotal_importe_impuesto_iclygn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(829, 470)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 61)
        Me.Label8.TabIndex = 10097
        Me.Label8.Text = "IMPUESTO ITC"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotal_importe_impuesto_th
        '
        Me.txtTotal_importe_impuesto_th.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_importe_impuesto_th.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_importe_impuesto_th.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_importe_impuesto_th.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_importe_impuesto_th.ForeColor = System.Drawing.Color.White
        Me.txtTotal_importe_impuesto_th.Location = New System.Drawing.Point(921, 505)
        Me.txtTotal_importe_impuesto_th.Name = "txtTotal_importe_impuesto_th"
        Me.txtTotal_importe_impuesto_th.Size = New System.Drawing.Size(90, 26)
        Me.txtTotal_importe_impuesto_th.TabIndex = 10098
        Me.txtTotal_importe_impuesto_th.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(921, 470)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 61)
        Me.Label13.TabIndex = 10099
        Me.Label13.Text = "DIOXIDO CARBONO"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotal_importe_tasa_forestal
        '
        Me.txtTotal_importe_tasa_forestal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_importe_tasa_forestal.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_importe_tasa_forestal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_importe_tasa_forestal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_importe_tasa_forestal.ForeColor = System.Drawing.Color.White
        Me.txtTotal_importe_tasa_forestal.Location = New System.Drawing.Point(1013, 505)
        Me.txtTotal_importe_tasa_forestal.Name = "txtTotal_importe_tasa_forestal"
        Me.txtTotal_importe_tasa_forestal.Size = New System.Drawing.Size(90, 26)
        Me.txtTotal_importe_tasa_forestal.TabIndex = 10100
        Me.txtTotal_importe_tasa_forestal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(1013, 470)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 61)
        Me.Label14.TabIndex = 10101
        Me.Label14.Text = "TASA FORESTAL"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dgcRegistro
        '
        Me.dgcRegistro.DataPropertyName = "REGISTRO"
        Me.dgcRegistro.HeaderText = "REGISTRO"
        Me.dgcRegistro.Name = "dgcRegistro"
        Me.dgcRegistro.ReadOnly = True
        Me.dgcRegistro.Visible = False
        '
        'dgcAnulado
        '
        Me.dgcAnulado.DataPropertyName = "ANULADO"
        Me.dgcAnulado.HeaderText = "ANULADO"
        Me.dgcAnulado.Name = "dgcAnulado"
        Me.dgcAnulado.ReadOnly = True
        Me.dgcAnulado.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcAnulado.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgcAnulado.Width = 70
        '
        'dgcFecha
        '
        Me.dgcFecha.DataPropertyName = "FECHA"
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.dgcFecha.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgcFecha.HeaderText = "FECHA"
        Me.dgcFecha.Name = "dgcFecha"
        Me.dgcFecha.ReadOnly = True
        '
        'dgcTipo_comprobante
        '
        Me.dgcTipo_comprobante.DataPropertyName = "DESCRIPCION_CORTA_TIPO_COMPROBANTE"
        Me.dgcTipo_comprobante.HeaderText = "TIPO DE COMPROBANTE"
        Me.dgcTipo_comprobante.Name = "dgcTipo_comprobante"
        Me.dgcTipo_comprobante.ReadOnly = True
        Me.dgcTipo_comprobante.Width = 200
        '
        'dgcNumero1
        '
        Me.dgcNumero1.DataPropertyName = "NUMERO1"
        DataGridViewCellStyle5.Format = "00000"
        Me.dgcNumero1.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgcNumero1.HeaderText = "P.VENTA"
        Me.dgcNumero1.Name = "dgcNumero1"
        Me.dgcNumero1.ReadOnly = True
        Me.dgcNumero1.Width = 110
        '
        'dgcNumero2
        '
        Me.dgcNumero2.DataPropertyName = "NUMERO2"
        DataGridViewCellStyle6.Format = "00000000"
        Me.dgcNumero2.DefaultCellStyle = DataGridViewCellStyle6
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
        'dgcNumero_cliente
        '
        Me.dgcNumero_cliente.DataPropertyName = "NUMERO_CLIENTE"
        Me.dgcNumero_cliente.HeaderText = "Nº CLIENTE"
        Me.dgcNumero_cliente.Name = "dgcNumero_cliente"
        Me.dgcNumero_cliente.ReadOnly = True
        '
        'dgcTipo_documento
        '
        Me.dgcTipo_documento.DataPropertyName = "DESCRIPCION_TIPO_DOCUMENTO"
        Me.dgcTipo_documento.HeaderText = "TIPO DOCUMENTO"
        Me.dgcTipo_documento.Name = "dgcTipo_documento"
        Me.dgcTipo_documento.ReadOnly = True
        Me.dgcTipo_documento.Width = 130
        '
        'dgcNumero_documento
        '
        Me.dgcNumero_documento.DataPropertyName = "NUMERO_DOCUMENTO"
        Me.dgcNumero_documento.FillWeight = 130.0!
        Me.dgcNumero_documento.HeaderText = "Nº DE DOCUMENTO"
        Me.dgcNumero_documento.Name = "dgcNumero_documento"
        Me.dgcNumero_documento.ReadOnly = True
        Me.dgcNumero_documento.Width = 150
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
        Me.dgcCondicion_venta.Width = 150
        '
        'dgcDescripcion_tipo_concepto
        '
        Me.dgcDescripcion_tipo_concepto.DataPropertyName = "DESCRIPCION_TIPO_CONCEPTO_FE"
        Me.dgcDescripcion_tipo_concepto.HeaderText = "CONCEPTO"
        Me.dgcDescripcion_tipo_concepto.Name = "dgcDescripcion_tipo_concepto"
        Me.dgcDescripcion_tipo_concepto.ReadOnly = True
        Me.dgcDescripcion_tipo_concepto.Width = 120
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "SIGNO_MONEDA"
        Me.Column7.HeaderText = "MONEDA"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 60
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "COTIZACION_MONEDA"
        Me.Column8.HeaderText = "COTIZA"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        '
        'dgcImporte_gravado
        '
        Me.dgcImporte_gravado.DataPropertyName = "MONTO_GRAVADO"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "###,###,##0.00"
        Me.dgcImporte_gravado.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgcImporte_gravado.HeaderText = "GRAVADO"
        Me.dgcImporte_gravado.Name = "dgcImporte_gravado"
        Me.dgcImporte_gravado.ReadOnly = True
        '
        'dgcImporte_exento
        '
        Me.dgcImporte_exento.DataPropertyName = "MONTO_EXENTO"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "###,###,##0.00"
        Me.dgcImporte_exento.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgcImporte_exento.HeaderText = "EXENTO"
        Me.dgcImporte_exento.Name = "dgcImporte_exento"
        Me.dgcImporte_exento.ReadOnly = True
        '
        'dgcImporte_no_gravado
        '
        Me.dgcImporte_no_gravado.DataPropertyName = "MONTO_NO_GRAVADO"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "###,###,##0.00"
        Me.dgcImporte_no_gravado.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgcImporte_no_gravado.HeaderText = "NO GRAVADO"
        Me.dgcImporte_no_gravado.Name = "dgcImporte_no_gravado"
        Me.dgcImporte_no_gravado.ReadOnly = True
        Me.dgcImporte_no_gravado.Width = 120
        '
        'dgcImporte_iva
        '
        Me.dgcImporte_iva.DataPropertyName = "MONTO_IVA"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "###,###,##0.00"
        Me.dgcImporte_iva.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgcImporte_iva.HeaderText = "IVA"
        Me.dgcImporte_iva.Name = "dgcImporte_iva"
        Me.dgcImporte_iva.ReadOnly = True
        '
        'dgcImporte_percepcion_iva
        '
        Me.dgcImporte_percepcion_iva.DataPropertyName = "MONTO_PERCEPCION_IVA"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "###,###,##0.00"
        Me.dgcImporte_percepcion_iva.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgcImporte_percepcion_iva.HeaderText = "PERCEPCION IVA"
        Me.dgcImporte_percepcion_iva.Name = "dgcImporte_percepcion_iva"
        Me.dgcImporte_percepcion_iva.ReadOnly = True
        Me.dgcImporte_percepcion_iva.Width = 130
        '
        'dgcImporte_percepcion_iibb
        '
        Me.dgcImporte_percepcion_iibb.DataPropertyName = "MONTO_PERCEPCION_IIBB"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "###,###,##0.00"
        Me.dgcImporte_percepcion_iibb.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgcImporte_percepcion_iibb.HeaderText = "PERCEPCION IIBB"
        Me.dgcImporte_percepcion_iibb.Name = "dgcImporte_percepcion_iibb"
        Me.dgcImporte_percepcion_iibb.ReadOnly = True
        Me.dgcImporte_percepcion_iibb.Width = 130
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "IMPORTE_PERCEPCION_MUNICIPAL"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "#,###,##0.00"
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column1.HeaderText = "PERCEPCION MUNICIPAL"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 130
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "MONTO_IMPUESTOS_INTERNOS"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "#,###,##0.00"
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column2.HeaderText = "IMPUESTOS INTERNOS"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 150
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "IMPORTE_IMPUESTO_ICLYGN"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "#,###,##0.00"
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle15
        Me.Column4.HeaderText = "IMPUESTO ITC"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 130
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "IMPORTE_IMPUESTO_TH"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "#,###,##0.00"
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle16
        Me.Column5.HeaderText = "IMPUESTO DC"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 130
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "MONTO_PERCEPCION_IVA_NO_CATEGORIZADO"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "###,###,##0.00"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle17
        Me.Column3.HeaderText = "PERC. IVA NO CATEGORIZADO"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 200
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "MONTO_TASA_FORESTAL"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "###,###,##0.00"
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle18
        Me.Column6.HeaderText = "TASA FORESTAL"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 160
        '
        'dgcMonto_otros_tributos
        '
        Me.dgcMonto_otros_tributos.DataPropertyName = "MONTO_OTROS_TRIBUTOS"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "###,###,##0.00"
        Me.dgcMonto_otros_tributos.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgcMonto_otros_tributos.HeaderText = "OTROS TRIBUTOS"
        Me.dgcMonto_otros_tributos.Name = "dgcMonto_otros_tributos"
        Me.dgcMonto_otros_tributos.ReadOnly = True
        Me.dgcMonto_otros_tributos.Width = 160
        '
        'dgcImpote_total
        '
        Me.dgcImpote_total.DataPropertyName = "MONTO_TOTAL"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "#,###,##0.00"
        Me.dgcImpote_total.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgcImpote_total.HeaderText = "TOTAL"
        Me.dgcImpote_total.Name = "dgcImpote_total"
        Me.dgcImpote_total.ReadOnly = True
        '
        'dgcTipo_condicion_venta
        '
        Me.dgcTipo_condicion_venta.DataPropertyName = "CONDICION_VENTA"
        Me.dgcTipo_condicion_venta.HeaderText = "CONDICION VENTA"
        Me.dgcTipo_condicion_venta.Name = "dgcTipo_condicion_venta"
        Me.dgcTipo_condicion_venta.ReadOnly = True
        Me.dgcTipo_condicion_venta.Visible = False
        Me.dgcTipo_condicion_venta.Width = 150
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        Me.dgcDescripcion.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 300
        '
        'dgcFecha_mail
        '
        Me.dgcFecha_mail.DataPropertyName = "FE_FECHA_MAIL"
        Me.dgcFecha_mail.HeaderText = "MAIL"
        Me.dgcFecha_mail.Name = "dgcFecha_mail"
        Me.dgcFecha_mail.ReadOnly = True
        '
        'frmListados_movimientos_ventas_facturas_pantalla_no_agrupado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1208, 562)
        Me.Controls.Add(Me.txtTotal_importe_tasa_forestal)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtTotal_importe_impuesto_th)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtTotal_importe_impuesto_iclygn)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtTotal_importe_iva_no_categorizados)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtTotal_importe_impuestos_internos)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtTotal_importe_percepcion_municipal)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtTotal_importe_percepcion_iibb)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTotal_importe_percepcion_iva)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtImporte_total)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtTotal_importe_no_gravado)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtTotal_importe_iva)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTotal_importe_exento)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtTotal_importe_gravado)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.dg)
        Me.Name = "frmListados_movimientos_ventas_facturas_pantalla_no_agrupado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Listado de comprobantes de ventas"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RegistrosToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents txtTotal_importe_gravado As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_importe_exento As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_importe_iva As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_importe_no_gravado As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_total As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TituloToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTotal_importe_impuestos_internos As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_importe_percepcion_municipal As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_importe_percepcion_iibb As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_importe_percepcion_iva As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_importe_iva_no_categorizados As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_importe_impuesto_iclygn As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_importe_impuesto_th As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_importe_tasa_forestal As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dgcRegistro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcAnulado As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgcFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_comprobante As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_documento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_documento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_condicion_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCondicion_venta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_concepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_gravado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_exento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_no_gravado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_percepcion_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_percepcion_iibb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcMonto_otros_tributos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImpote_total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_condicion_venta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha_mail As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
