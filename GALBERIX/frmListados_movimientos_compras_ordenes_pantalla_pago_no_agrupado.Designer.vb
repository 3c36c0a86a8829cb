<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_movimientos_compras_ordenes_pantalla_pago_no_agrupado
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
		Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Me.cmdSalir = New System.Windows.Forms.Button()
		Me.dg = New System.Windows.Forms.DataGridView()
		Me.txtImporte_total = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.txtTotal_importe_otros = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.txtTotal_importe_facturas = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
		Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.RegistrosToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.TituloToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
		Me.txtTotal_importe_pago_a_cuenta = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.txtTotal_importe_imputacion_pago_a_cuenta = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.dgcRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.dgcAnulado = New System.Windows.Forms.DataGridViewCheckBoxColumn()
		Me.dgcFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.dgcNumero1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.dgcNumero2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.dgcNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.dgcNumero_proveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.dgcTipo_documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.dgcNumero_documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.dgc2Monto_facturas = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.dgc2Monto_otros = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.dgc2Monto_total = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
		CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.StatusStrip1.SuspendLayout
		Me.SuspendLayout
		'
		'dgcRegistro
		'
		Me.dgcRegistro.DataPropertyName = "REGISTRO"
		Me.dgcRegistro.Frozen = true
		Me.dgcRegistro.HeaderText = "REGISTRO"
		Me.dgcRegistro.Name = "dgcRegistro"
		Me.dgcRegistro.ReadOnly = true
		Me.dgcRegistro.Visible = false
		'
		'cmdSalir
		'
		Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
		Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdSalir.Location = New System.Drawing.Point(51, 600)
		Me.cmdSalir.Name = "cmdSalir"
		Me.cmdSalir.Size = New System.Drawing.Size(75, 23)
		Me.cmdSalir.TabIndex = 138
		Me.cmdSalir.Text = "Button1"
		Me.cmdSalir.UseVisualStyleBackColor = true
		'
		'dg
		'
		Me.dg.AllowUserToAddRows = false
		Me.dg.AllowUserToDeleteRows = false
		Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.dg.BackgroundColor = System.Drawing.Color.White
		Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
		DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
		DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
		Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcRegistro, Me.dgcAnulado, Me.dgcFecha, Me.dgcNumero1, Me.dgcNumero2, Me.dgcNombre, Me.dgcNumero_proveedor, Me.dgcTipo_documento, Me.dgcNumero_documento, Me.dgc2Monto_facturas, Me.Column1, Me.Column2, Me.dgc2Monto_otros, Me.dgc2Monto_total, Me.Column3, Me.dgcDescripcion})
		Me.dg.Cursor = System.Windows.Forms.Cursors.Default
		DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
		DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.dg.DefaultCellStyle = DataGridViewCellStyle12
		Me.dg.Location = New System.Drawing.Point(0, 31)
		Me.dg.Name = "dg"
		Me.dg.ReadOnly = true
		DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
		DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.dg.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
		Me.dg.Size = New System.Drawing.Size(984, 439)
		Me.dg.TabIndex = 0
		'
		'txtImporte_total
		'
		Me.txtImporte_total.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.txtImporte_total.BackColor = System.Drawing.Color.SteelBlue
		Me.txtImporte_total.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtImporte_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtImporte_total.ForeColor = System.Drawing.Color.White
		Me.txtImporte_total.Location = New System.Drawing.Point(878, 506)
		Me.txtImporte_total.Name = "txtImporte_total"
		Me.txtImporte_total.Size = New System.Drawing.Size(105, 26)
		Me.txtImporte_total.TabIndex = 10067
		Me.txtImporte_total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label11
		'
		Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.Label11.BackColor = System.Drawing.Color.White
		Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label11.ForeColor = System.Drawing.Color.Navy
		Me.Label11.Location = New System.Drawing.Point(878, 473)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(105, 59)
		Me.Label11.TabIndex = 10068
		Me.Label11.Text = "TOTAL"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'txtTotal_importe_otros
		'
		Me.txtTotal_importe_otros.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
		Me.txtTotal_importe_otros.BackColor = System.Drawing.Color.SteelBlue
		Me.txtTotal_importe_otros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTotal_importe_otros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtTotal_importe_otros.ForeColor = System.Drawing.Color.White
		Me.txtTotal_importe_otros.Location = New System.Drawing.Point(334, 506)
		Me.txtTotal_importe_otros.Name = "txtTotal_importe_otros"
		Me.txtTotal_importe_otros.Size = New System.Drawing.Size(105, 26)
		Me.txtTotal_importe_otros.TabIndex = 10061
		Me.txtTotal_importe_otros.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label5
		'
		Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
		Me.Label5.BackColor = System.Drawing.Color.White
		Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label5.ForeColor = System.Drawing.Color.Navy
		Me.Label5.Location = New System.Drawing.Point(334, 473)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(105, 59)
		Me.Label5.TabIndex = 10062
		Me.Label5.Text = "OTROS"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'txtTotal_importe_facturas
		'
		Me.txtTotal_importe_facturas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
		Me.txtTotal_importe_facturas.BackColor = System.Drawing.Color.SteelBlue
		Me.txtTotal_importe_facturas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTotal_importe_facturas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtTotal_importe_facturas.ForeColor = System.Drawing.Color.White
		Me.txtTotal_importe_facturas.Location = New System.Drawing.Point(1, 506)
		Me.txtTotal_importe_facturas.Name = "txtTotal_importe_facturas"
		Me.txtTotal_importe_facturas.Size = New System.Drawing.Size(105, 26)
		Me.txtTotal_importe_facturas.TabIndex = 10059
		Me.txtTotal_importe_facturas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label6
		'
		Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
		Me.Label6.BackColor = System.Drawing.Color.White
		Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label6.ForeColor = System.Drawing.Color.Navy
		Me.Label6.Location = New System.Drawing.Point(1, 473)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(105, 59)
		Me.Label6.TabIndex = 10060
		Me.Label6.Text = "FACTURAS"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label19
		'
		Me.Label19.BackColor = System.Drawing.Color.SteelBlue
		Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label19.Dock = System.Windows.Forms.DockStyle.Top
		Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label19.ForeColor = System.Drawing.Color.White
		Me.Label19.Location = New System.Drawing.Point(0, 0)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(984, 33)
		Me.Label19.TabIndex = 10075
		Me.Label19.Text = "LISTADO DE ORDENES DE PAGO"
		Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'StatusStrip1
		'
		Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.RegistrosToolStripStatusLabel2, Me.TituloToolStripStatusLabel})
		Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
		Me.StatusStrip1.Name = "StatusStrip1"
		Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
		Me.StatusStrip1.TabIndex = 10076
		Me.StatusStrip1.Text = "StatusStrip1"
		'
		'ToolStripStatusLabel1
		'
		Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
		Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
		Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(62, 19)
		Me.ToolStripStatusLabel1.Text = "ESC->Salir"
		'
		'RegistrosToolStripStatusLabel2
		'
		Me.RegistrosToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
		Me.RegistrosToolStripStatusLabel2.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right),System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.RegistrosToolStripStatusLabel2.Name = "RegistrosToolStripStatusLabel2"
		Me.RegistrosToolStripStatusLabel2.Size = New System.Drawing.Size(76, 19)
		Me.RegistrosToolStripStatusLabel2.Text = "REGISTROS: "
		'
		'TituloToolStripStatusLabel
		'
		Me.TituloToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
		Me.TituloToolStripStatusLabel.Name = "TituloToolStripStatusLabel"
		Me.TituloToolStripStatusLabel.Size = New System.Drawing.Size(235, 19)
		Me.TituloToolStripStatusLabel.Text = "                                                                            "
		'
		'txtTotal_importe_pago_a_cuenta
		'
		Me.txtTotal_importe_pago_a_cuenta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
		Me.txtTotal_importe_pago_a_cuenta.BackColor = System.Drawing.Color.SteelBlue
		Me.txtTotal_importe_pago_a_cuenta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTotal_importe_pago_a_cuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtTotal_importe_pago_a_cuenta.ForeColor = System.Drawing.Color.White
		Me.txtTotal_importe_pago_a_cuenta.Location = New System.Drawing.Point(112, 506)
		Me.txtTotal_importe_pago_a_cuenta.Name = "txtTotal_importe_pago_a_cuenta"
		Me.txtTotal_importe_pago_a_cuenta.Size = New System.Drawing.Size(105, 26)
		Me.txtTotal_importe_pago_a_cuenta.TabIndex = 10085
		Me.txtTotal_importe_pago_a_cuenta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label2
		'
		Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
		Me.Label2.BackColor = System.Drawing.Color.White
		Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label2.ForeColor = System.Drawing.Color.Navy
		Me.Label2.Location = New System.Drawing.Point(112, 473)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(105, 59)
		Me.Label2.TabIndex = 10086
		Me.Label2.Text = "PAGO A CUENTA"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'txtTotal_importe_imputacion_pago_a_cuenta
		'
		Me.txtTotal_importe_imputacion_pago_a_cuenta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
		Me.txtTotal_importe_imputacion_pago_a_cuenta.BackColor = System.Drawing.Color.SteelBlue
		Me.txtTotal_importe_imputacion_pago_a_cuenta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTotal_importe_imputacion_pago_a_cuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txtTotal_importe_imputacion_pago_a_cuenta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.txtTotal_importe_imputacion_pago_a_cuenta.Location = New System.Drawing.Point(223, 506)
		Me.txtTotal_importe_imputacion_pago_a_cuenta.Name = "txtTotal_importe_imputacion_pago_a_cuenta"
		Me.txtTotal_importe_imputacion_pago_a_cuenta.Size = New System.Drawing.Size(105, 26)
		Me.txtTotal_importe_imputacion_pago_a_cuenta.TabIndex = 10087
		Me.txtTotal_importe_imputacion_pago_a_cuenta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label3
		'
		Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
		Me.Label3.BackColor = System.Drawing.Color.White
		Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label3.ForeColor = System.Drawing.Color.Navy
		Me.Label3.Location = New System.Drawing.Point(223, 473)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(105, 59)
		Me.Label3.TabIndex = 10088
		Me.Label3.Text = "IMPUTACION PAGOS A CTA"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'dgcAnulado
		'
		Me.dgcAnulado.DataPropertyName = "ANULADO"
		Me.dgcAnulado.Frozen = true
		Me.dgcAnulado.HeaderText = "ANULADO"
		Me.dgcAnulado.Name = "dgcAnulado"
		Me.dgcAnulado.ReadOnly = true
		Me.dgcAnulado.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.dgcAnulado.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
		Me.dgcAnulado.Width = 70
		'
		'dgcFecha
		'
		Me.dgcFecha.DataPropertyName = "FECHA"
		DataGridViewCellStyle7.Format = "d"
		DataGridViewCellStyle7.NullValue = Nothing
		Me.dgcFecha.DefaultCellStyle = DataGridViewCellStyle7
		Me.dgcFecha.Frozen = true
		Me.dgcFecha.HeaderText = "FECHA"
		Me.dgcFecha.Name = "dgcFecha"
		Me.dgcFecha.ReadOnly = true
		'
		'dgcNumero1
		'
		Me.dgcNumero1.DataPropertyName = "NUMERO1"
		DataGridViewCellStyle1.Format = "00000"
		Me.dgcNumero1.DefaultCellStyle = DataGridViewCellStyle1
		Me.dgcNumero1.Frozen = true
		Me.dgcNumero1.HeaderText = "PUNTO DE VENTA"
		Me.dgcNumero1.Name = "dgcNumero1"
		Me.dgcNumero1.ReadOnly = true
		Me.dgcNumero1.Width = 130
		'
		'dgcNumero2
		'
		Me.dgcNumero2.DataPropertyName = "NUMERO2"
		DataGridViewCellStyle2.Format = "00000000"
		Me.dgcNumero2.DefaultCellStyle = DataGridViewCellStyle2
		Me.dgcNumero2.Frozen = true
		Me.dgcNumero2.HeaderText = "NUMERO"
		Me.dgcNumero2.Name = "dgcNumero2"
		Me.dgcNumero2.ReadOnly = true
		Me.dgcNumero2.Width = 80
		'
		'dgcNombre
		'
		Me.dgcNombre.DataPropertyName = "NOMBRE"
		Me.dgcNombre.HeaderText = "NOMBRE"
		Me.dgcNombre.Name = "dgcNombre"
		Me.dgcNombre.ReadOnly = true
		Me.dgcNombre.Width = 200
		'
		'dgcNumero_proveedor
		'
		Me.dgcNumero_proveedor.DataPropertyName = "NUMERO_PROVEEDOR"
		Me.dgcNumero_proveedor.HeaderText = "Nº PROVEEDOR"
		Me.dgcNumero_proveedor.Name = "dgcNumero_proveedor"
		Me.dgcNumero_proveedor.ReadOnly = true
		Me.dgcNumero_proveedor.Width = 120
		'
		'dgcTipo_documento
		'
		Me.dgcTipo_documento.DataPropertyName = "DESCRIPCION_TIPO_DOCUMENTO"
		Me.dgcTipo_documento.HeaderText = "TIPO DE DOCUMENTO"
		Me.dgcTipo_documento.Name = "dgcTipo_documento"
		Me.dgcTipo_documento.ReadOnly = true
		Me.dgcTipo_documento.Width = 150
		'
		'dgcNumero_documento
		'
		Me.dgcNumero_documento.DataPropertyName = "NUMERO_DOCUMENTO"
		Me.dgcNumero_documento.FillWeight = 130!
		Me.dgcNumero_documento.HeaderText = "Nº DE DOCUMENTO"
		Me.dgcNumero_documento.Name = "dgcNumero_documento"
		Me.dgcNumero_documento.ReadOnly = true
		Me.dgcNumero_documento.Width = 160
		'
		'dgc2Monto_facturas
		'
		Me.dgc2Monto_facturas.DataPropertyName = "MONTO_FACTURAS"
		DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle8.Format = "#,###,##0.00"
		Me.dgc2Monto_facturas.DefaultCellStyle = DataGridViewCellStyle8
		Me.dgc2Monto_facturas.HeaderText = "FACTURAS"
		Me.dgc2Monto_facturas.Name = "dgc2Monto_facturas"
		Me.dgc2Monto_facturas.ReadOnly = true
		'
		'Column1
		'
		Me.Column1.DataPropertyName = "MONTO_PAGO_A_CUENTA"
		DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle9.Format = "#,###,##0.00"
		Me.Column1.DefaultCellStyle = DataGridViewCellStyle9
		Me.Column1.HeaderText = "PAGO A CUENTA"
		Me.Column1.Name = "Column1"
		Me.Column1.ReadOnly = true
		Me.Column1.Width = 120
		'
		'Column2
		'
		Me.Column2.DataPropertyName = "MONTO_IMPUTACIONES_PAGOS_A_CUENTA"
		DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle10.Format = "#,###,##0.00"
		Me.Column2.DefaultCellStyle = DataGridViewCellStyle10
		Me.Column2.HeaderText = "IMPUTACIONES PAGOS A CUENTA"
		Me.Column2.Name = "Column2"
		Me.Column2.ReadOnly = true
		Me.Column2.Width = 130
		'
		'dgc2Monto_otros
		'
		Me.dgc2Monto_otros.DataPropertyName = "MONTO_OTROS"
		DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle3.Format = "#,###,##0.00"
		Me.dgc2Monto_otros.DefaultCellStyle = DataGridViewCellStyle3
		Me.dgc2Monto_otros.HeaderText = "OTROS"
		Me.dgc2Monto_otros.Name = "dgc2Monto_otros"
		Me.dgc2Monto_otros.ReadOnly = true
		'
		'dgc2Monto_total
		'
		Me.dgc2Monto_total.DataPropertyName = "MONTO_TOTAL"
		DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle4.Format = "###,###,##0.00"
		Me.dgc2Monto_total.DefaultCellStyle = DataGridViewCellStyle4
		Me.dgc2Monto_total.HeaderText = "TOTAL"
		Me.dgc2Monto_total.Name = "dgc2Monto_total"
		Me.dgc2Monto_total.ReadOnly = true
		'
		'Column3
		'
		Me.Column3.DataPropertyName = "MONTO_PAGO_A_CUENTA_IMPUTADO"
		DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle5.Format = "#,###,##0.00"
		Me.Column3.DefaultCellStyle = DataGridViewCellStyle5
		Me.Column3.HeaderText = "PAGO A CUENTA IMPUTADO"
		Me.Column3.Name = "Column3"
		Me.Column3.ReadOnly = true
		Me.Column3.Width = 120
		'
		'dgcDescripcion
		'
		Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
		Me.dgcDescripcion.HeaderText = "DESCRIPCION"
		Me.dgcDescripcion.Name = "dgcDescripcion"
		Me.dgcDescripcion.ReadOnly = true
		Me.dgcDescripcion.Width = 600
		'
		'frmListados_movimientos_compras_ordenes_pantalla_pago_no_agrupado
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.CancelButton = Me.cmdSalir
		Me.ClientSize = New System.Drawing.Size(984, 562)
		Me.Controls.Add(Me.txtTotal_importe_imputacion_pago_a_cuenta)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.txtTotal_importe_pago_a_cuenta)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.StatusStrip1)
		Me.Controls.Add(Me.Label19)
		Me.Controls.Add(Me.txtImporte_total)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.txtTotal_importe_otros)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.txtTotal_importe_facturas)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.dg)
		Me.Controls.Add(Me.cmdSalir)
		Me.Name = "frmListados_movimientos_compras_ordenes_pantalla_pago_no_agrupado"
		Me.ShowInTaskbar = false
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Listado de Ordenes de pago"
		CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit
		Me.StatusStrip1.ResumeLayout(false)
		Me.StatusStrip1.PerformLayout
		Me.ResumeLayout(false)
		Me.PerformLayout

End Sub
	Friend WithEvents cmdSalir As System.Windows.Forms.Button
	Friend WithEvents dg As System.Windows.Forms.DataGridView
	Friend WithEvents txtImporte_total As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents txtTotal_importe_otros As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents txtTotal_importe_facturas As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label19 As System.Windows.Forms.Label
	Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
	Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents RegistrosToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents TituloToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents txtTotal_importe_pago_a_cuenta As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents txtTotal_importe_imputacion_pago_a_cuenta As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents dgcRegistro As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgcAnulado As System.Windows.Forms.DataGridViewCheckBoxColumn
	Friend WithEvents dgcFecha As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgcNumero1 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgcNumero2 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgcNombre As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgcNumero_proveedor As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgcTipo_documento As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgcNumero_documento As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgc2Monto_facturas As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgc2Monto_otros As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgc2Monto_total As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
