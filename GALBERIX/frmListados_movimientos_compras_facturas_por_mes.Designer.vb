<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmListados_movimientos_compras_facturas_por_mes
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
        Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RegistrosToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TituloToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.dgc1Mes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Importe_gravado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Importe_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Importe_exento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Suma_no_gravado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Importe_percepcion_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Importe_percepcion_iibb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Importe_percepcion_municipal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Importe_percepcion_nacional = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Sum_impuesto_interno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Importe_total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Relleno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.dg2 = New System.Windows.Forms.DataGridView()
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
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2_importe_total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(51, 600)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalir.TabIndex = 138
        Me.cmdSalir.Text = "Button1"
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.RegistrosToolStripStatusLabel, Me.TituloToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
        Me.StatusStrip1.TabIndex = 159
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
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(-1, 233)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(985, 23)
        Me.Label8.TabIndex = 177
        Me.Label8.Text = "COMPROBANTES"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(984, 23)
        Me.Label2.TabIndex = 181
        Me.Label2.Text = "MES"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dg1
        '
        Me.dg1.AllowDrop = True
        Me.dg1.AllowUserToAddRows = False
        Me.dg1.AllowUserToDeleteRows = False
        Me.dg1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg1.BackgroundColor = System.Drawing.Color.White
        Me.dg1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgc1Mes, Me.dgc1Importe_gravado, Me.dgc1Importe_iva, Me.dgc1Importe_exento, Me.dgc1Suma_no_gravado, Me.dgc1Importe_percepcion_iva, Me.dgc1Importe_percepcion_iibb, Me.dgc1Importe_percepcion_municipal, Me.dgc1Importe_percepcion_nacional, Me.dgc1Sum_impuesto_interno, Me.Column3, Me.Column4, Me.dgc1Importe_total, Me.dgc1Relleno})
        Me.dg1.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg1.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg1.Location = New System.Drawing.Point(0, 59)
        Me.dg1.Name = "dg1"
        Me.dg1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dg1.Size = New System.Drawing.Size(984, 172)
        Me.dg1.TabIndex = 0
        '
        'dgc1Mes
        '
        Me.dgc1Mes.DataPropertyName = "MES"
        Me.dgc1Mes.HeaderText = "MES"
        Me.dgc1Mes.Name = "dgc1Mes"
        Me.dgc1Mes.ReadOnly = True
        Me.dgc1Mes.Width = 160
        '
        'dgc1Importe_gravado
        '
        Me.dgc1Importe_gravado.DataPropertyName = "SUM_GRAVADO"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "#,###,##0.00"
        Me.dgc1Importe_gravado.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgc1Importe_gravado.HeaderText = "GRAVADO"
        Me.dgc1Importe_gravado.Name = "dgc1Importe_gravado"
        Me.dgc1Importe_gravado.ReadOnly = True
        Me.dgc1Importe_gravado.Width = 120
        '
        'dgc1Importe_iva
        '
        Me.dgc1Importe_iva.DataPropertyName = "SUM_IVA"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "#,###,##0.00"
        Me.dgc1Importe_iva.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgc1Importe_iva.HeaderText = "IVA"
        Me.dgc1Importe_iva.Name = "dgc1Importe_iva"
        Me.dgc1Importe_iva.ReadOnly = True
        Me.dgc1Importe_iva.Width = 120
        '
        'dgc1Importe_exento
        '
        Me.dgc1Importe_exento.DataPropertyName = "SUM_EXENTO"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "#,###,##0.00"
        Me.dgc1Importe_exento.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgc1Importe_exento.HeaderText = "EXENTO"
        Me.dgc1Importe_exento.Name = "dgc1Importe_exento"
        Me.dgc1Importe_exento.ReadOnly = True
        Me.dgc1Importe_exento.Width = 120
        '
        'dgc1Suma_no_gravado
        '
        Me.dgc1Suma_no_gravado.DataPropertyName = "SUM_NO_GRAVADO"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "#,###,##0.00"
        Me.dgc1Suma_no_gravado.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgc1Suma_no_gravado.HeaderText = "NO GRAVADO"
        Me.dgc1Suma_no_gravado.Name = "dgc1Suma_no_gravado"
        Me.dgc1Suma_no_gravado.ReadOnly = True
        Me.dgc1Suma_no_gravado.Width = 120
        '
        'dgc1Importe_percepcion_iva
        '
        Me.dgc1Importe_percepcion_iva.DataPropertyName = "SUM_PERCEPCION_IVA"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "#,###,##0.00"
        Me.dgc1Importe_percepcion_iva.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgc1Importe_percepcion_iva.FillWeight = 120.0!
        Me.dgc1Importe_percepcion_iva.HeaderText = "PERCEPCION IVA"
        Me.dgc1Importe_percepcion_iva.Name = "dgc1Importe_percepcion_iva"
        Me.dgc1Importe_percepcion_iva.ReadOnly = True
        Me.dgc1Importe_percepcion_iva.Width = 120
        '
        'dgc1Importe_percepcion_iibb
        '
        Me.dgc1Importe_percepcion_iibb.DataPropertyName = "SUM_PERCEPCION_IIBB"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "#,###,##0.00"
        Me.dgc1Importe_percepcion_iibb.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgc1Importe_percepcion_iibb.FillWeight = 120.0!
        Me.dgc1Importe_percepcion_iibb.HeaderText = "PERCEPCION IIBB"
        Me.dgc1Importe_percepcion_iibb.Name = "dgc1Importe_percepcion_iibb"
        Me.dgc1Importe_percepcion_iibb.ReadOnly = True
        Me.dgc1Importe_percepcion_iibb.Width = 120
        '
        'dgc1Importe_percepcion_municipal
        '
        Me.dgc1Importe_percepcion_municipal.DataPropertyName = "SUM_PERCEPCION_MUNICIPAL"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "#,###,##0.00"
        Me.dgc1Importe_percepcion_municipal.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgc1Importe_percepcion_municipal.HeaderText = "PERCEPCION MUNICIPAL"
        Me.dgc1Importe_percepcion_municipal.Name = "dgc1Importe_percepcion_municipal"
        Me.dgc1Importe_percepcion_municipal.ReadOnly = True
        Me.dgc1Importe_percepcion_municipal.Width = 120
        '
        'dgc1Importe_percepcion_nacional
        '
        Me.dgc1Importe_percepcion_nacional.DataPropertyName = "SUM_PERCEPCION_NACIONAL"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "#,###,##0.00"
        Me.dgc1Importe_percepcion_nacional.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgc1Importe_percepcion_nacional.HeaderText = "PERCEPCION IMP. NAC"
        Me.dgc1Importe_percepcion_nacional.Name = "dgc1Importe_percepcion_nacional"
        Me.dgc1Importe_percepcion_nacional.ReadOnly = True
        Me.dgc1Importe_percepcion_nacional.Width = 120
        '
        'dgc1Sum_impuesto_interno
        '
        Me.dgc1Sum_impuesto_interno.DataPropertyName = "SUM_IMPUESTO_INTERNO"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "#,###,##0.00"
        Me.dgc1Sum_impuesto_interno.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgc1Sum_impuesto_interno.HeaderText = "IMPUESTOS INTERNOS"
        Me.dgc1Sum_impuesto_interno.Name = "dgc1Sum_impuesto_interno"
        Me.dgc1Sum_impuesto_interno.ReadOnly = True
        Me.dgc1Sum_impuesto_interno.Width = 120
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "SUM_PAGO_A_CUENTA_IVA"
        dataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        dataGridViewCellStyle13.Format = "#,###,##0.00"
        Me.Column3.DefaultCellStyle = dataGridViewCellStyle13
        Me.Column3.HeaderText = "PAGO A CTA IVA"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "SUM_OTROS_TRIBUTOS"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "#,###,##0.00"
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column4.HeaderText = "OTROS TRIBUTOS"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'dgc1Importe_total
        '
        Me.dgc1Importe_total.DataPropertyName = "SUM_TOTAL"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "#,###,##0.00"
        Me.dgc1Importe_total.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgc1Importe_total.HeaderText = "TOTAL"
        Me.dgc1Importe_total.Name = "dgc1Importe_total"
        Me.dgc1Importe_total.ReadOnly = True
        Me.dgc1Importe_total.Width = 120
        '
        'dgc1Relleno
        '
        Me.dgc1Relleno.HeaderText = ""
        Me.dgc1Relleno.Name = "dgc1Relleno"
        Me.dgc1Relleno.ReadOnly = True
        Me.dgc1Relleno.Width = 1000
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(984, 37)
        Me.txtTitulo.TabIndex = 10076
        Me.txtTitulo.Text = "LISTADO DE COMPROBANTES DE COMPRA AGRUPADO POR MES"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dg2
        '
        Me.dg2.AllowUserToAddRows = False
        Me.dg2.AllowUserToDeleteRows = False
        Me.dg2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg2.BackgroundColor = System.Drawing.Color.White
        Me.dg2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcRegistro, Me.dgcFecha_contable, Me.dgcTipo_comprobante, Me.dgcFecha_emision, Me.dgcNumero1, Me.dgcNumero2, Me.dgcNombre, Me.dgcNumero_proveedor, Me.Column1, Me.dgc2Cuit, Me.dgcTipo_condicion_iva, Me.dgcCondicion_venta, Me.dgc2Importe_gravado, Me.dgc2Importe_iva, Me.dgc2Iimporte_exento, Me.dgc2Importe_no_gravado, Me.dgc2Importe_percepcion_iva, Me.dgc2Importe_Percepcion_iibb, Me.dgc2Importe_percepcion_municipal, Me.dgc2Importe_percepcion_nacional, Me.dgc2Importe_impuestos_internos, Me.Column2, Me.Column5, Me.dgc2_importe_total, Me.dgcDescripcion})
        Me.dg2.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg2.DefaultCellStyle = DataGridViewCellStyle17
        Me.dg2.Location = New System.Drawing.Point(0, 259)
        Me.dg2.Name = "dg2"
        Me.dg2.ReadOnly = True
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg2.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dg2.Size = New System.Drawing.Size(984, 276)
        Me.dg2.TabIndex = 10182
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
        DataGridViewCellStyle19.Format = "d"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.dgcFecha_contable.DefaultCellStyle = DataGridViewCellStyle19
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
        DataGridViewCellStyle20.Format = "d"
        Me.dgcFecha_emision.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgcFecha_emision.Frozen = True
        Me.dgcFecha_emision.HeaderText = "FECHA EMISION"
        Me.dgcFecha_emision.Name = "dgcFecha_emision"
        Me.dgcFecha_emision.ReadOnly = True
        Me.dgcFecha_emision.Width = 120
        '
        'dgcNumero1
        '
        Me.dgcNumero1.DataPropertyName = "NUMERO1"
        DataGridViewCellStyle21.Format = "00000"
        Me.dgcNumero1.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgcNumero1.Frozen = True
        Me.dgcNumero1.HeaderText = "PUNTO DE VENTA"
        Me.dgcNumero1.Name = "dgcNumero1"
        Me.dgcNumero1.ReadOnly = True
        Me.dgcNumero1.Width = 110
        '
        'dgcNumero2
        '
        Me.dgcNumero2.DataPropertyName = "NUMERO2"
        DataGridViewCellStyle22.Format = "00000000"
        Me.dgcNumero2.DefaultCellStyle = DataGridViewCellStyle22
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
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "#,###,##0.00"
        Me.dgc2Importe_gravado.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgc2Importe_gravado.HeaderText = "GRAVADO"
        Me.dgc2Importe_gravado.Name = "dgc2Importe_gravado"
        Me.dgc2Importe_gravado.ReadOnly = True
        Me.dgc2Importe_gravado.Width = 120
        '
        'dgc2Importe_iva
        '
        Me.dgc2Importe_iva.DataPropertyName = "MONTO_IVA"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "#,###,##0.00"
        Me.dgc2Importe_iva.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgc2Importe_iva.HeaderText = "IVA"
        Me.dgc2Importe_iva.Name = "dgc2Importe_iva"
        Me.dgc2Importe_iva.ReadOnly = True
        Me.dgc2Importe_iva.Width = 120
        '
        'dgc2Iimporte_exento
        '
        Me.dgc2Iimporte_exento.DataPropertyName = "MONTO_EXENTO"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "#,###,##0.00"
        Me.dgc2Iimporte_exento.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgc2Iimporte_exento.HeaderText = "EXENTO"
        Me.dgc2Iimporte_exento.Name = "dgc2Iimporte_exento"
        Me.dgc2Iimporte_exento.ReadOnly = True
        Me.dgc2Iimporte_exento.Width = 120
        '
        'dgc2Importe_no_gravado
        '
        Me.dgc2Importe_no_gravado.DataPropertyName = "MONTO_NO_GRAVADO"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "#,###,##0.00"
        Me.dgc2Importe_no_gravado.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgc2Importe_no_gravado.HeaderText = "NO GRAVADO"
        Me.dgc2Importe_no_gravado.Name = "dgc2Importe_no_gravado"
        Me.dgc2Importe_no_gravado.ReadOnly = True
        Me.dgc2Importe_no_gravado.Width = 120
        '
        'dgc2Importe_percepcion_iva
        '
        Me.dgc2Importe_percepcion_iva.DataPropertyName = "MONTO_PERCEPCION_IVA"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "#,###,##0.00"
        Me.dgc2Importe_percepcion_iva.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgc2Importe_percepcion_iva.HeaderText = "PERCEPCION IVA"
        Me.dgc2Importe_percepcion_iva.Name = "dgc2Importe_percepcion_iva"
        Me.dgc2Importe_percepcion_iva.ReadOnly = True
        Me.dgc2Importe_percepcion_iva.Width = 120
        '
        'dgc2Importe_Percepcion_iibb
        '
        Me.dgc2Importe_Percepcion_iibb.DataPropertyName = "MONTO_PERCEPCION_IIBB"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "#,###,##0.00"
        Me.dgc2Importe_Percepcion_iibb.DefaultCellStyle = DataGridViewCellStyle28
        Me.dgc2Importe_Percepcion_iibb.HeaderText = "PERCEPCION IIBB"
        Me.dgc2Importe_Percepcion_iibb.Name = "dgc2Importe_Percepcion_iibb"
        Me.dgc2Importe_Percepcion_iibb.ReadOnly = True
        Me.dgc2Importe_Percepcion_iibb.Width = 120
        '
        'dgc2Importe_percepcion_municipal
        '
        Me.dgc2Importe_percepcion_municipal.DataPropertyName = "MONTO_PERCEPCION_MUNICIPAL"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "###,###,##0.00"
        Me.dgc2Importe_percepcion_municipal.DefaultCellStyle = DataGridViewCellStyle29
        Me.dgc2Importe_percepcion_municipal.HeaderText = "PERCEPCION MNPAL"
        Me.dgc2Importe_percepcion_municipal.Name = "dgc2Importe_percepcion_municipal"
        Me.dgc2Importe_percepcion_municipal.ReadOnly = True
        Me.dgc2Importe_percepcion_municipal.Width = 120
        '
        'dgc2Importe_percepcion_nacional
        '
        Me.dgc2Importe_percepcion_nacional.DataPropertyName = "MONTO_PERCEPCION_NACIONAL"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Format = "###,###,##0.00"
        Me.dgc2Importe_percepcion_nacional.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgc2Importe_percepcion_nacional.HeaderText = "PERCEPCION NACIONAL"
        Me.dgc2Importe_percepcion_nacional.Name = "dgc2Importe_percepcion_nacional"
        Me.dgc2Importe_percepcion_nacional.ReadOnly = True
        Me.dgc2Importe_percepcion_nacional.Width = 120
        '
        'dgc2Importe_impuestos_internos
        '
        Me.dgc2Importe_impuestos_internos.DataPropertyName = "MONTO_IMPUESTOS_INTERNOS"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Format = "###,###,##0.00"
        Me.dgc2Importe_impuestos_internos.DefaultCellStyle = DataGridViewCellStyle31
        Me.dgc2Importe_impuestos_internos.HeaderText = "IMPUESTOS INTERNOS"
        Me.dgc2Importe_impuestos_internos.Name = "dgc2Importe_impuestos_internos"
        Me.dgc2Importe_impuestos_internos.ReadOnly = True
        Me.dgc2Importe_impuestos_internos.Width = 120
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "MONTO_PAGO_A_CUENTA_IVA"
        Me.Column2.HeaderText = "PAGO A CTA IVA"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "IMPORTE_OTROS_TRIBUTOS"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "#,###,##0.00"
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle32
        Me.Column5.HeaderText = "OTROS TRIBUTOS"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'dgc2_importe_total
        '
        Me.dgc2_importe_total.DataPropertyName = "MONTO_TOTAL"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Format = "#,###,##0.00"
        Me.dgc2_importe_total.DefaultCellStyle = DataGridViewCellStyle33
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
        'frmListados_movimientos_compras_facturas_por_mes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(984, 562)
        Me.Controls.Add(Me.dg2)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmdSalir)
        Me.Name = "frmListados_movimientos_compras_facturas_por_mes"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Listado de comprobantes de compra agrupado por mes"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdSalir As Button
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents Label8 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents dg1 As DataGridView
    Friend WithEvents txtTitulo As Label
    Friend WithEvents RegistrosToolStripStatusLabel As ToolStripStatusLabel
    Friend WithEvents TituloToolStripStatusLabel As ToolStripStatusLabel
    Friend WithEvents dg2 As DataGridView
    Friend WithEvents dgc1Mes As DataGridViewTextBoxColumn
    Friend WithEvents dgc1Importe_gravado As DataGridViewTextBoxColumn
    Friend WithEvents dgc1Importe_iva As DataGridViewTextBoxColumn
    Friend WithEvents dgc1Importe_exento As DataGridViewTextBoxColumn
    Friend WithEvents dgc1Suma_no_gravado As DataGridViewTextBoxColumn
    Friend WithEvents dgc1Importe_percepcion_iva As DataGridViewTextBoxColumn
    Friend WithEvents dgc1Importe_percepcion_iibb As DataGridViewTextBoxColumn
    Friend WithEvents dgc1Importe_percepcion_municipal As DataGridViewTextBoxColumn
    Friend WithEvents dgc1Importe_percepcion_nacional As DataGridViewTextBoxColumn
    Friend WithEvents dgc1Sum_impuesto_interno As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents dgc1Importe_total As DataGridViewTextBoxColumn
    Friend WithEvents dgc1Relleno As DataGridViewTextBoxColumn
    Friend WithEvents dgcRegistro As DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha_contable As DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_comprobante As DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha_emision As DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero1 As DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero2 As DataGridViewTextBoxColumn
    Friend WithEvents dgcNombre As DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_proveedor As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents dgc2Cuit As DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_condicion_iva As DataGridViewTextBoxColumn
    Friend WithEvents dgcCondicion_venta As DataGridViewTextBoxColumn
    Friend WithEvents dgc2Importe_gravado As DataGridViewTextBoxColumn
    Friend WithEvents dgc2Importe_iva As DataGridViewTextBoxColumn
    Friend WithEvents dgc2Iimporte_exento As DataGridViewTextBoxColumn
    Friend WithEvents dgc2Importe_no_gravado As DataGridViewTextBoxColumn
    Friend WithEvents dgc2Importe_percepcion_iva As DataGridViewTextBoxColumn
    Friend WithEvents dgc2Importe_Percepcion_iibb As DataGridViewTextBoxColumn
    Friend WithEvents dgc2Importe_percepcion_municipal As DataGridViewTextBoxColumn
    Friend WithEvents dgc2Importe_percepcion_nacional As DataGridViewTextBoxColumn
    Friend WithEvents dgc2Importe_impuestos_internos As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents dgc2_importe_total As DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As DataGridViewTextBoxColumn
End Class
