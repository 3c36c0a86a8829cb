<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_movimientos_ventas_facturas_pantalla_por_unidad_negocio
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
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dg2 = New System.Windows.Forms.DataGridView()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RegistrosToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TituloToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dgc1Numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Importe_gravado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Importe_exento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Importe_no_gravado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Importe_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Importe_total = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2_importe_gravado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2_importe_exento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2_importe_no_gravado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2_importe_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2_importe_total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2Fe_fecha_mail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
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
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(1, 232)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(983, 23)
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
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(1, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(983, 23)
        Me.Label2.TabIndex = 181
        Me.Label2.Text = "UNIDAD DE NEGOCIO"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dg2
        '
        Me.dg2.AllowUserToAddRows = False
        Me.dg2.AllowUserToDeleteRows = False
        Me.dg2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg2.BackgroundColor = System.Drawing.Color.White
        Me.dg2.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcRegistro, Me.dgcAnulado, Me.dgcFecha, Me.dgcTipo_comprobante, Me.dgcNumero1, Me.dgcNumero2, Me.dgcNombre, Me.dgcNumero_cliente, Me.dgcTipo_documento, Me.dgcNumero_documento, Me.dgcTipo_condicion_iva, Me.dgcCondicion_venta, Me.dgcDescripcion_tipo_concepto, Me.Column17, Me.Column18, Me.dgc2_importe_gravado, Me.dgc2_importe_exento, Me.dgc2_importe_no_gravado, Me.dgc2_importe_iva, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column13, Me.Column14, Me.Column10, Me.Column16, Me.Column20, Me.dgc2_importe_total, Me.dgcDescripcion, Me.dgc2Fe_fecha_mail})
        Me.dg2.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg2.DefaultCellStyle = DataGridViewCellStyle8
        Me.dg2.EnableHeadersVisualStyles = False
        Me.dg2.Location = New System.Drawing.Point(1, 258)
        Me.dg2.Name = "dg2"
        Me.dg2.ReadOnly = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg2.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dg2.Size = New System.Drawing.Size(983, 277)
        Me.dg2.TabIndex = 1
        '
        'dg1
        '
        Me.dg1.AllowDrop = True
        Me.dg1.AllowUserToAddRows = False
        Me.dg1.AllowUserToDeleteRows = False
        Me.dg1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg1.BackgroundColor = System.Drawing.Color.White
        Me.dg1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgc1Numero, Me.dgc1Descripcion, Me.dgc1Importe_gravado, Me.dgc1Importe_exento, Me.dgc1Importe_no_gravado, Me.dgc1Importe_iva, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column11, Me.Column12, Me.Column9, Me.Column15, Me.Column19, Me.dgc1Importe_total})
        Me.dg1.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg1.DefaultCellStyle = DataGridViewCellStyle11
        Me.dg1.EnableHeadersVisualStyles = False
        Me.dg1.Location = New System.Drawing.Point(1, 57)
        Me.dg1.Name = "dg1"
        Me.dg1.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg1.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dg1.Size = New System.Drawing.Size(983, 172)
        Me.dg1.TabIndex = 0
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
        Me.Label19.Size = New System.Drawing.Size(984, 33)
        Me.Label19.TabIndex = 10078
        Me.Label19.Text = "LISTADOS DE COMPROBANTES DE VENTA POR UNIDAD DE NEGOCIO"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.RegistrosToolStripStatusLabel2, Me.TituloToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
        Me.StatusStrip1.TabIndex = 10079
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
        'dgc1Numero
        '
        Me.dgc1Numero.DataPropertyName = "NUMERO"
        Me.dgc1Numero.Frozen = True
        Me.dgc1Numero.HeaderText = "Nº LOCAL"
        Me.dgc1Numero.Name = "dgc1Numero"
        Me.dgc1Numero.ReadOnly = True
        Me.dgc1Numero.Width = 80
        '
        'dgc1Descripcion
        '
        Me.dgc1Descripcion.DataPropertyName = "DESCRIPCION"
        Me.dgc1Descripcion.FillWeight = 130.0!
        Me.dgc1Descripcion.Frozen = True
        Me.dgc1Descripcion.HeaderText = "DESCRIPCION"
        Me.dgc1Descripcion.Name = "dgc1Descripcion"
        Me.dgc1Descripcion.ReadOnly = True
        Me.dgc1Descripcion.Width = 250
        '
        'dgc1Importe_gravado
        '
        Me.dgc1Importe_gravado.DataPropertyName = "SUM_GRAVADO"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "#,###,##0.00"
        Me.dgc1Importe_gravado.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgc1Importe_gravado.HeaderText = "GRAVADO"
        Me.dgc1Importe_gravado.Name = "dgc1Importe_gravado"
        Me.dgc1Importe_gravado.ReadOnly = True
        '
        'dgc1Importe_exento
        '
        Me.dgc1Importe_exento.DataPropertyName = "SUM_EXENTO"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "#,###,##0.00"
        Me.dgc1Importe_exento.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgc1Importe_exento.HeaderText = "EXENTO"
        Me.dgc1Importe_exento.Name = "dgc1Importe_exento"
        Me.dgc1Importe_exento.ReadOnly = True
        '
        'dgc1Importe_no_gravado
        '
        Me.dgc1Importe_no_gravado.DataPropertyName = "SUM_NO_GRAVADO"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "#,###,##0.00"
        Me.dgc1Importe_no_gravado.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgc1Importe_no_gravado.HeaderText = "NO GRAVADO"
        Me.dgc1Importe_no_gravado.Name = "dgc1Importe_no_gravado"
        Me.dgc1Importe_no_gravado.ReadOnly = True
        '
        'dgc1Importe_iva
        '
        Me.dgc1Importe_iva.DataPropertyName = "SUM_IVA"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "#,###,##0.00"
        Me.dgc1Importe_iva.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgc1Importe_iva.HeaderText = "IVA"
        Me.dgc1Importe_iva.Name = "dgc1Importe_iva"
        Me.dgc1Importe_iva.ReadOnly = True
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "SUM_PERCEPCION_IVA"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "#,###,##0.00"
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle17
        Me.Column1.HeaderText = "PERCEPCION IVA"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 110
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "SUM_PERCEPCION_IIBB"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "#,###,##0.00"
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle18
        Me.Column2.HeaderText = "PERCEPCION IIBB"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 110
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "SUM_PERCEPCION_MUNICIPAL"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "#,###,##0.00"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle19
        Me.Column3.HeaderText = "PERCEPCION MUNICIPAL"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 110
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "SUM_IMPUESTO_INTERNO"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "#,###,##0.00"
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle20
        Me.Column4.HeaderText = "IMPUESTOS INTERNOS"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 110
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "SUM_IMPUESTO_ICLYGN"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "#,###,##0.00"
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle21
        Me.Column11.HeaderText = "IMPUESTO ITC"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "SUM_IMPUESTO_TH"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "#,###,##0.00"
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle22
        Me.Column12.HeaderText = "TASA HIDRCIA"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "SUM_PERCEPCION_IVA_NO_CATEGORIZADO"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "#,###,##0.00"
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle23
        Me.Column9.HeaderText = "PERC. IVA NO CATEGORIZADO"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 110
        '
        'Column15
        '
        Me.Column15.DataPropertyName = "SUM_TASA_FORESTAL"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "###,###,##0.00"
        Me.Column15.DefaultCellStyle = DataGridViewCellStyle24
        Me.Column15.HeaderText = "TASA FORESTAL"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Width = 160
        '
        'Column19
        '
        Me.Column19.DataPropertyName = "MONTO_OTROS_TRIBUTOS"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "###,###,##0.00"
        Me.Column19.DefaultCellStyle = DataGridViewCellStyle25
        Me.Column19.HeaderText = "OTROS TRIBUTOS"
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        Me.Column19.Width = 160
        '
        'dgc1Importe_total
        '
        Me.dgc1Importe_total.DataPropertyName = "SUM_TOTAL"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "#,###,##0.00"
        Me.dgc1Importe_total.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgc1Importe_total.HeaderText = "TOTAL"
        Me.dgc1Importe_total.Name = "dgc1Importe_total"
        Me.dgc1Importe_total.ReadOnly = True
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
        DataGridViewCellStyle27.Format = "d"
        DataGridViewCellStyle27.NullValue = Nothing
        Me.dgcFecha.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgcFecha.HeaderText = "FECHA"
        Me.dgcFecha.Name = "dgcFecha"
        Me.dgcFecha.ReadOnly = True
        '
        'dgcTipo_comprobante
        '
        Me.dgcTipo_comprobante.DataPropertyName = "DESCRIPCION_CORTA_TIPO_COMPROBANTE"
        Me.dgcTipo_comprobante.HeaderText = "COMPROBANTE"
        Me.dgcTipo_comprobante.Name = "dgcTipo_comprobante"
        Me.dgcTipo_comprobante.ReadOnly = True
        Me.dgcTipo_comprobante.Width = 200
        '
        'dgcNumero1
        '
        Me.dgcNumero1.DataPropertyName = "NUMERO1"
        DataGridViewCellStyle28.Format = "00000"
        Me.dgcNumero1.DefaultCellStyle = DataGridViewCellStyle28
        Me.dgcNumero1.HeaderText = "PUNTO DE VENTA"
        Me.dgcNumero1.Name = "dgcNumero1"
        Me.dgcNumero1.ReadOnly = True
        Me.dgcNumero1.Width = 130
        '
        'dgcNumero2
        '
        Me.dgcNumero2.DataPropertyName = "NUMERO2"
        DataGridViewCellStyle29.Format = "00000000"
        Me.dgcNumero2.DefaultCellStyle = DataGridViewCellStyle29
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
        Me.dgcNumero_documento.Width = 160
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
        'dgcDescripcion_tipo_concepto
        '
        Me.dgcDescripcion_tipo_concepto.DataPropertyName = "DESCRIPCION_TIPO_CONCEPTO_FE"
        Me.dgcDescripcion_tipo_concepto.HeaderText = "CONCEPTO"
        Me.dgcDescripcion_tipo_concepto.Name = "dgcDescripcion_tipo_concepto"
        Me.dgcDescripcion_tipo_concepto.ReadOnly = True
        Me.dgcDescripcion_tipo_concepto.Width = 150
        '
        'Column17
        '
        Me.Column17.DataPropertyName = "SIGNO_MONEDA"
        Me.Column17.HeaderText = "MONEDA"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        Me.Column17.Width = 60
        '
        'Column18
        '
        Me.Column18.DataPropertyName = "COTIZACION_MONEDA"
        Me.Column18.HeaderText = "COTIZA"
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        '
        'dgc2_importe_gravado
        '
        Me.dgc2_importe_gravado.DataPropertyName = "MONTO_GRAVADO"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Format = "#,###,##0.00"
        Me.dgc2_importe_gravado.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgc2_importe_gravado.HeaderText = "GRAVADO"
        Me.dgc2_importe_gravado.Name = "dgc2_importe_gravado"
        Me.dgc2_importe_gravado.ReadOnly = True
        '
        'dgc2_importe_exento
        '
        Me.dgc2_importe_exento.DataPropertyName = "MONTO_EXENTO"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Format = "#,###,##0.00"
        Me.dgc2_importe_exento.DefaultCellStyle = DataGridViewCellStyle31
        Me.dgc2_importe_exento.HeaderText = "EXENTO"
        Me.dgc2_importe_exento.Name = "dgc2_importe_exento"
        Me.dgc2_importe_exento.ReadOnly = True
        '
        'dgc2_importe_no_gravado
        '
        Me.dgc2_importe_no_gravado.DataPropertyName = "MONTO_NO_GRAVADO"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "###,###,##0.00"
        Me.dgc2_importe_no_gravado.DefaultCellStyle = DataGridViewCellStyle32
        Me.dgc2_importe_no_gravado.HeaderText = "NO GRAVADO"
        Me.dgc2_importe_no_gravado.Name = "dgc2_importe_no_gravado"
        Me.dgc2_importe_no_gravado.ReadOnly = True
        '
        'dgc2_importe_iva
        '
        Me.dgc2_importe_iva.DataPropertyName = "MONTO_IVA"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Format = "#,###,##0.00"
        Me.dgc2_importe_iva.DefaultCellStyle = DataGridViewCellStyle33
        Me.dgc2_importe_iva.HeaderText = "IVA"
        Me.dgc2_importe_iva.Name = "dgc2_importe_iva"
        Me.dgc2_importe_iva.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "MONTO_PERCEPCION_IVA"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Format = "#,###,##0.00"
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle34
        Me.Column5.HeaderText = "PERCEPCION IVA"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 110
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "MONTO_PERCEPCION_IIBB"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Format = "#,###,##0.00"
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle35
        Me.Column6.HeaderText = "PERCEPCION IIBB"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 110
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "MONTO_PERCEPCION_MUNICIPAL"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle36.Format = "#,###,##0.00"
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle36
        Me.Column7.HeaderText = "PERCEPCION MUNICIPAL"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 120
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "MONTO_IMPUESTOS_INTERNOS"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle37.Format = "#,###,##0.00"
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle37
        Me.Column8.HeaderText = "IMPUESTOS INTERNOS"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 120
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "MONTO_IMPUESTO_ICLYGN"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle38.Format = "#,###,##0.00"
        Me.Column13.DefaultCellStyle = DataGridViewCellStyle38
        Me.Column13.HeaderText = "IMPUESTO ITC"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        '
        'Column14
        '
        Me.Column14.DataPropertyName = "MONTO_IMPUESTO_TH"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle39.Format = "#,###,##0.00"
        Me.Column14.DefaultCellStyle = DataGridViewCellStyle39
        Me.Column14.HeaderText = "DIOXIDO CARBONO"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Width = 120
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "MONTO_PERCEPCION_IVA_NO_CATEGORIZADO"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle40.Format = "#,###,##0.00"
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle40
        Me.Column10.HeaderText = "PERC. IVA NO CATEGORIZADO"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 110
        '
        'Column16
        '
        Me.Column16.DataPropertyName = "MONTO_TASA_FORESTAL"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle41.Format = "###,###,##0.00"
        Me.Column16.DefaultCellStyle = DataGridViewCellStyle41
        Me.Column16.HeaderText = "TASA FORESTAL"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        '
        'Column20
        '
        Me.Column20.DataPropertyName = "MONTO_OTROS_TRIBUTOS"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle42.Format = "###,###,##0.00"
        Me.Column20.DefaultCellStyle = DataGridViewCellStyle42
        Me.Column20.HeaderText = "OTROS TRIBUTOS"
        Me.Column20.Name = "Column20"
        Me.Column20.ReadOnly = True
        Me.Column20.Width = 160
        '
        'dgc2_importe_total
        '
        Me.dgc2_importe_total.DataPropertyName = "MONTO_TOTAL"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle43.Format = "#,###,##0.00"
        Me.dgc2_importe_total.DefaultCellStyle = DataGridViewCellStyle43
        Me.dgc2_importe_total.HeaderText = "TOTAL"
        Me.dgc2_importe_total.Name = "dgc2_importe_total"
        Me.dgc2_importe_total.ReadOnly = True
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        Me.dgcDescripcion.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 300
        '
        'dgc2Fe_fecha_mail
        '
        Me.dgc2Fe_fecha_mail.DataPropertyName = "FE_FECHA_MAIL"
        Me.dgc2Fe_fecha_mail.HeaderText = "MAIL"
        Me.dgc2Fe_fecha_mail.Name = "dgc2Fe_fecha_mail"
        Me.dgc2Fe_fecha_mail.ReadOnly = True
        '
        'frmListados_movimientos_ventas_facturas_pantalla_por_unidad_negocio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(984, 562)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.dg2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmdSalir)
        Me.Name = "frmListados_movimientos_ventas_facturas_pantalla_por_unidad_negocio"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Listado de comprobantes de venta por unidad de negocio"
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dg2 As System.Windows.Forms.DataGridView
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RegistrosToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TituloToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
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
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2_importe_gravado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2_importe_exento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2_importe_no_gravado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2_importe_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2_importe_total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2Fe_fecha_mail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc1Numero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc1Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc1Importe_gravado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc1Importe_exento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc1Importe_no_gravado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc1Importe_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc1Importe_total As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
