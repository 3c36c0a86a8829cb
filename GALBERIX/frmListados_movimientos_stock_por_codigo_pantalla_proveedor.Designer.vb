<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_movimientos_stock_por_codigo_pantalla_proveedor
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTotal_ingreso = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTotal_egreso = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtStock_final = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RegistrosToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TituloToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtStock_inicial = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.dgc1Numero_proveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dg2 = New System.Windows.Forms.DataGridView()
        Me.dgcFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Tipo_movimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcComprobante_numero1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNombre_comprobante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2Comprobante_numero2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDebe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcHaber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_comprobante = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1084, 23)
        Me.Label2.TabIndex = 181
        Me.Label2.Text = "PROVEEDORES"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotal_ingreso
        '
        Me.txtTotal_ingreso.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_ingreso.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_ingreso.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_ingreso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_ingreso.ForeColor = System.Drawing.Color.White
        Me.txtTotal_ingreso.Location = New System.Drawing.Point(116, 501)
        Me.txtTotal_ingreso.Name = "txtTotal_ingreso"
        Me.txtTotal_ingreso.Size = New System.Drawing.Size(105, 26)
        Me.txtTotal_ingreso.TabIndex = 10075
        Me.txtTotal_ingreso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(116, 485)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 42)
        Me.Label6.TabIndex = 10076
        Me.Label6.Text = "INGRESO"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotal_egreso
        '
        Me.txtTotal_egreso.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotal_egreso.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_egreso.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_egreso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_egreso.ForeColor = System.Drawing.Color.White
        Me.txtTotal_egreso.Location = New System.Drawing.Point(227, 501)
        Me.txtTotal_egreso.Name = "txtTotal_egreso"
        Me.txtTotal_egreso.Size = New System.Drawing.Size(105, 26)
        Me.txtTotal_egreso.TabIndex = 10077
        Me.txtTotal_egreso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(227, 485)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 42)
        Me.Label5.TabIndex = 10078
        Me.Label5.Text = "EGRESO"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtStock_final
        '
        Me.txtStock_final.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStock_final.BackColor = System.Drawing.Color.SteelBlue
        Me.txtStock_final.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtStock_final.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock_final.ForeColor = System.Drawing.Color.White
        Me.txtStock_final.Location = New System.Drawing.Point(979, 501)
        Me.txtStock_final.Name = "txtStock_final"
        Me.txtStock_final.Size = New System.Drawing.Size(105, 26)
        Me.txtStock_final.TabIndex = 10079
        Me.txtStock_final.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(979, 485)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(105, 42)
        Me.Label10.TabIndex = 10080
        Me.Label10.Text = "STOCK"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(0, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(1084, 33)
        Me.Label19.TabIndex = 10081
        Me.Label19.Text = "LISTADO DE STOCK POR PROVEEDOR"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.RegistrosToolStripStatusLabel, Me.TituloToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1084, 24)
        Me.StatusStrip1.TabIndex = 10082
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
        Me.RegistrosToolStripStatusLabel.Size = New System.Drawing.Size(75, 19)
        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS: "
        '
        'TituloToolStripStatusLabel
        '
        Me.TituloToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TituloToolStripStatusLabel.Name = "TituloToolStripStatusLabel"
        Me.TituloToolStripStatusLabel.Size = New System.Drawing.Size(235, 19)
        Me.TituloToolStripStatusLabel.Text = "                                                                            "
        '
        'txtStock_inicial
        '
        Me.txtStock_inicial.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtStock_inicial.BackColor = System.Drawing.Color.SteelBlue
        Me.txtStock_inicial.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtStock_inicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock_inicial.ForeColor = System.Drawing.Color.White
        Me.txtStock_inicial.Location = New System.Drawing.Point(5, 501)
        Me.txtStock_inicial.Name = "txtStock_inicial"
        Me.txtStock_inicial.Size = New System.Drawing.Size(105, 26)
        Me.txtStock_inicial.TabIndex = 10083
        Me.txtStock_inicial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(5, 485)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 42)
        Me.Label3.TabIndex = 10084
        Me.Label3.Text = "STOCK INICIAL"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(0, 207)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1084, 23)
        Me.Label1.TabIndex = 10086
        Me.Label1.Text = "DETALLES"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg1.ColumnHeadersHeight = 22
        Me.dg1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgc1Numero_proveedor, Me.DataGridViewTextBoxColumn2, Me.Column3, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        Me.dg1.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg1.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg1.Location = New System.Drawing.Point(0, 56)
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
        Me.dg1.Size = New System.Drawing.Size(1080, 148)
        Me.dg1.TabIndex = 10087
        '
        'dgc1Numero_proveedor
        '
        Me.dgc1Numero_proveedor.DataPropertyName = "NUMERO"
        Me.dgc1Numero_proveedor.HeaderText = "NUMERO"
        Me.dgc1Numero_proveedor.Name = "dgc1Numero_proveedor"
        Me.dgc1Numero_proveedor.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "NOMBRE"
        Me.DataGridViewTextBoxColumn2.FillWeight = 130.0!
        Me.DataGridViewTextBoxColumn2.HeaderText = "NOMBRE"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 500
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "STOCK_INICIAL"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "#,###,##0.00"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column3.HeaderText = "STOCK_INICIAL"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 120
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "CANTIDAD_INGRESO"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "#,###,##0.00"
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn7.HeaderText = "INGRESO"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "CANTIDAD_EGRESO"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "#,###,##0.00"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn8.HeaderText = "EGRESO"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "STOCK_FINAL"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "#,###,##0.00"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn9.HeaderText = "STOCK"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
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
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcFecha, Me.dgc1Tipo_movimiento, Me.dgcComprobante_numero1, Me.dgcNombre_comprobante, Me.dgc2Comprobante_numero2, Me.dgcNombre, Me.Column1, Me.dgcDebe, Me.dgcHaber, Me.Column2, Me.DataGridViewTextBoxColumn1, Me.dgcDescripcion_comprobante})
        Me.dg2.Location = New System.Drawing.Point(2, 233)
        Me.dg2.Name = "dg2"
        Me.dg2.ReadOnly = True
        Me.dg2.Size = New System.Drawing.Size(1080, 249)
        Me.dg2.TabIndex = 10089
        '
        'dgcFecha
        '
        Me.dgcFecha.DataPropertyName = "FECHA"
        DataGridViewCellStyle24.Format = "d"
        DataGridViewCellStyle24.NullValue = Nothing
        Me.dgcFecha.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgcFecha.Frozen = True
        Me.dgcFecha.HeaderText = "FECHA"
        Me.dgcFecha.Name = "dgcFecha"
        Me.dgcFecha.ReadOnly = True
        Me.dgcFecha.Width = 80
        '
        'dgc1Tipo_movimiento
        '
        Me.dgc1Tipo_movimiento.DataPropertyName = "DESCRIPCION_TIPO_MOVIMIENTO"
        Me.dgc1Tipo_movimiento.Frozen = True
        Me.dgc1Tipo_movimiento.HeaderText = "TIPO MOVIMIENTO"
        Me.dgc1Tipo_movimiento.Name = "dgc1Tipo_movimiento"
        Me.dgc1Tipo_movimiento.ReadOnly = True
        Me.dgc1Tipo_movimiento.Width = 170
        '
        'dgcComprobante_numero1
        '
        Me.dgcComprobante_numero1.DataPropertyName = "COMPROBANTE_NUMERO1"
        DataGridViewCellStyle25.Format = "00000"
        Me.dgcComprobante_numero1.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgcComprobante_numero1.Frozen = True
        Me.dgcComprobante_numero1.HeaderText = "PUNTO VENTA"
        Me.dgcComprobante_numero1.Name = "dgcComprobante_numero1"
        Me.dgcComprobante_numero1.ReadOnly = True
        '
        'dgcNombre_comprobante
        '
        Me.dgcNombre_comprobante.DataPropertyName = "NOMBRE_COMPROBANTE"
        Me.dgcNombre_comprobante.Frozen = True
        Me.dgcNombre_comprobante.HeaderText = "COMPROBANTE"
        Me.dgcNombre_comprobante.Name = "dgcNombre_comprobante"
        Me.dgcNombre_comprobante.ReadOnly = True
        Me.dgcNombre_comprobante.Width = 150
        '
        'dgc2Comprobante_numero2
        '
        Me.dgc2Comprobante_numero2.DataPropertyName = "COMPROBANTE_NUMERO2"
        DataGridViewCellStyle26.Format = "00000000"
        Me.dgc2Comprobante_numero2.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgc2Comprobante_numero2.Frozen = True
        Me.dgc2Comprobante_numero2.HeaderText = "NUMERO"
        Me.dgc2Comprobante_numero2.Name = "dgc2Comprobante_numero2"
        Me.dgc2Comprobante_numero2.ReadOnly = True
        '
        'dgcNombre
        '
        Me.dgcNombre.DataPropertyName = "NOMBRE"
        Me.dgcNombre.HeaderText = "NOMBRE"
        Me.dgcNombre.Name = "dgcNombre"
        Me.dgcNombre.ReadOnly = True
        Me.dgcNombre.Width = 150
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "NUMERO_ALMACEN"
        Me.Column1.HeaderText = "Nº ALMACEN"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 120
        '
        'dgcDebe
        '
        Me.dgcDebe.DataPropertyName = "CANTIDAD_INGRESO"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "#,###,##0.00;-#,###,##0.00; ;"
        DataGridViewCellStyle27.NullValue = Nothing
        Me.dgcDebe.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgcDebe.HeaderText = "INGRESO"
        Me.dgcDebe.Name = "dgcDebe"
        Me.dgcDebe.ReadOnly = True
        '
        'dgcHaber
        '
        Me.dgcHaber.DataPropertyName = "CANTIDAD_EGRESO"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "#,###,##0.00;-#,###,##0.00; ;"
        Me.dgcHaber.DefaultCellStyle = DataGridViewCellStyle28
        Me.dgcHaber.HeaderText = "EGRESO"
        Me.dgcHaber.Name = "dgcHaber"
        Me.dgcHaber.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "NUMERO_LOTE"
        Me.Column2.HeaderText = "Nº LOTE"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "PRECIO_COMPRA"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "#,###,###,##0.00##"
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewTextBoxColumn1.HeaderText = "PRECIO COMPRA"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 130
        '
        'dgcDescripcion_comprobante
        '
        Me.dgcDescripcion_comprobante.DataPropertyName = "OBSERVACIONES"
        Me.dgcDescripcion_comprobante.HeaderText = "OBSERVACIONES"
        Me.dgcDescripcion_comprobante.Name = "dgcDescripcion_comprobante"
        Me.dgcDescripcion_comprobante.ReadOnly = True
        Me.dgcDescripcion_comprobante.Width = 300
        '
        'frmListados_movimientos_stock_por_codigo_pantalla_proveedor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(1084, 562)
        Me.Controls.Add(Me.dg2)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtStock_inicial)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtStock_final)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtTotal_egreso)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtTotal_ingreso)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdSalir)
        Me.Name = "frmListados_movimientos_stock_por_codigo_pantalla_proveedor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Listado de stock por almacén"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_ingreso As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txtTotal_egreso As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtStock_final As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents RegistrosToolStripStatusLabel As ToolStripStatusLabel
    Friend WithEvents TituloToolStripStatusLabel As ToolStripStatusLabel
    Friend WithEvents txtStock_inicial As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents dg1 As DataGridView
    Friend WithEvents dg2 As DataGridView
    Friend WithEvents dgc1Numero_proveedor As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha As DataGridViewTextBoxColumn
    Friend WithEvents dgc1Tipo_movimiento As DataGridViewTextBoxColumn
    Friend WithEvents dgcComprobante_numero1 As DataGridViewTextBoxColumn
    Friend WithEvents dgcNombre_comprobante As DataGridViewTextBoxColumn
    Friend WithEvents dgc2Comprobante_numero2 As DataGridViewTextBoxColumn
    Friend WithEvents dgcNombre As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents dgcDebe As DataGridViewTextBoxColumn
    Friend WithEvents dgcHaber As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_comprobante As DataGridViewTextBoxColumn
End Class
