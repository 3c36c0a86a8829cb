<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ventas_facturas_imputacion_remitos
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtTipo = New System.Windows.Forms.Label()
        Me.txtNumero2 = New System.Windows.Forms.Label()
        Me.txtNumero1 = New System.Windows.Forms.Label()
        Me.txtFecha = New System.Windows.Forms.Label()
        Me.dg2 = New System.Windows.Forms.DataGridView()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.AgregarTodosToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.dgcValido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRenglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_unidad_medida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRelleno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_local_remito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRegistro_remito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgcFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRenglon_remito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcUnidad_medida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCantidad_facturada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtTipo
        '
        Me.txtTipo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTipo.BackColor = System.Drawing.SystemColors.Control
        Me.txtTipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTipo.ForeColor = System.Drawing.Color.Navy
        Me.txtTipo.Location = New System.Drawing.Point(3, 40)
        Me.txtTipo.Name = "txtTipo"
        Me.txtTipo.Size = New System.Drawing.Size(717, 23)
        Me.txtTipo.TabIndex = 30
        Me.txtTipo.Text = "FACTURA C"
        Me.txtTipo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumero2
        '
        Me.txtNumero2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumero2.BackColor = System.Drawing.SystemColors.Control
        Me.txtNumero2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNumero2.ForeColor = System.Drawing.Color.Navy
        Me.txtNumero2.Location = New System.Drawing.Point(775, 40)
        Me.txtNumero2.Name = "txtNumero2"
        Me.txtNumero2.Size = New System.Drawing.Size(103, 23)
        Me.txtNumero2.TabIndex = 29
        Me.txtNumero2.Text = "00000000"
        Me.txtNumero2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNumero1
        '
        Me.txtNumero1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumero1.BackColor = System.Drawing.SystemColors.Control
        Me.txtNumero1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNumero1.ForeColor = System.Drawing.Color.Navy
        Me.txtNumero1.Location = New System.Drawing.Point(726, 40)
        Me.txtNumero1.Name = "txtNumero1"
        Me.txtNumero1.Size = New System.Drawing.Size(43, 23)
        Me.txtNumero1.TabIndex = 28
        Me.txtNumero1.Text = "00000"
        Me.txtNumero1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFecha
        '
        Me.txtFecha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFecha.BackColor = System.Drawing.SystemColors.Control
        Me.txtFecha.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtFecha.ForeColor = System.Drawing.Color.Navy
        Me.txtFecha.Location = New System.Drawing.Point(884, 40)
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(94, 23)
        Me.txtFecha.TabIndex = 33
        Me.txtFecha.Text = "01/01/2015"
        Me.txtFecha.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcNumero_local_remito, Me.dgcRegistro_remito, Me.Column6, Me.dgcFecha, Me.Column4, Me.dgcNumero1, Me.dgcNumero2, Me.dgcRenglon_remito, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.dgcUnidad_medida, Me.dgcCantidad_facturada})
        Me.dg2.Location = New System.Drawing.Point(0, 284)
        Me.dg2.Name = "dg2"
        Me.dg2.ReadOnly = True
        Me.dg2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dg2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg2.Size = New System.Drawing.Size(983, 221)
        Me.dg2.TabIndex = 10114
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 508)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
        Me.StatusStrip1.TabIndex = 10115
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(95, 19)
        Me.ToolStripStatusLabel2.Text = "F12 -> Terminar"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(1, 230)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(983, 23)
        Me.Label3.TabIndex = 10116
        Me.Label3.Text = "REMITOS"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.txtTitulo.TabIndex = 10117
        Me.txtTitulo.Text = "RECTIFICAR IMPUTACION DE REMITOS"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator5, Me.AgregarTodosToolStripButton, Me.ToolStripSeparator1, Me.ModificarToolStripButton1, Me.ToolStripSeparator2, Me.BorrarToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 256)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(983, 25)
        Me.ToolStrip1.TabIndex = 10118
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'AgregarTodosToolStripButton
        '
        Me.AgregarTodosToolStripButton.Image = My.Resources.Resources.document_new
        Me.AgregarTodosToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AgregarTodosToolStripButton.Name = "AgregarTodosToolStripButton"
        Me.AgregarTodosToolStripButton.Size = New System.Drawing.Size(69, 22)
        Me.AgregarTodosToolStripButton.Text = "&Agregar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ModificarToolStripButton1
        '
        Me.ModificarToolStripButton1.Image = My.Resources.Resources.pencil
        Me.ModificarToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarToolStripButton1.Name = "ModificarToolStripButton1"
        Me.ModificarToolStripButton1.Size = New System.Drawing.Size(78, 22)
        Me.ModificarToolStripButton1.Text = "&Modificar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BorrarToolStripButton
        '
        Me.BorrarToolStripButton.Image = My.Resources.Resources.Cancelar
        Me.BorrarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BorrarToolStripButton.Name = "BorrarToolStripButton"
        Me.BorrarToolStripButton.Size = New System.Drawing.Size(59, 22)
        Me.BorrarToolStripButton.Text = "&Borrar"
        '
        'dg1
        '
        Me.dg1.AllowUserToAddRows = False
        Me.dg1.AllowUserToDeleteRows = False
        Me.dg1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg1.BackgroundColor = System.Drawing.Color.White
        Me.dg1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcValido, Me.dgcRenglon, Me.dgcCodigo, Me.dgcDescripcion, Me.dgcDescripcion_tipo_unidad_medida, Me.dgcCantidad, Me.Column5, Me.Column2, Me.Column3, Me.dgcRelleno})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg1.DefaultCellStyle = DataGridViewCellStyle3
        Me.dg1.GridColor = System.Drawing.SystemColors.ControlLight
        Me.dg1.Location = New System.Drawing.Point(0, 66)
        Me.dg1.MultiSelect = False
        Me.dg1.Name = "dg1"
        Me.dg1.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dg1.RowHeadersWidth = 30
        Me.dg1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dg1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg1.Size = New System.Drawing.Size(983, 161)
        Me.dg1.TabIndex = 32
        '
        'dgcValido
        '
        Me.dgcValido.DataPropertyName = "VALIDO"
        Me.dgcValido.HeaderText = "VALIDO"
        Me.dgcValido.Name = "dgcValido"
        Me.dgcValido.ReadOnly = True
        Me.dgcValido.Visible = False
        '
        'dgcRenglon
        '
        Me.dgcRenglon.DataPropertyName = "RENGLON"
        Me.dgcRenglon.HeaderText = "RENGLON"
        Me.dgcRenglon.Name = "dgcRenglon"
        Me.dgcRenglon.ReadOnly = True
        Me.dgcRenglon.Visible = False
        '
        'dgcCodigo
        '
        Me.dgcCodigo.DataPropertyName = "CODIGO"
        Me.dgcCodigo.HeaderText = "CODIGO"
        Me.dgcCodigo.Name = "dgcCodigo"
        Me.dgcCodigo.ReadOnly = True
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        Me.dgcDescripcion.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 300
        '
        'dgcDescripcion_tipo_unidad_medida
        '
        Me.dgcDescripcion_tipo_unidad_medida.DataPropertyName = "UNIDAD_MEDIDA"
        Me.dgcDescripcion_tipo_unidad_medida.HeaderText = "UM"
        Me.dgcDescripcion_tipo_unidad_medida.Name = "dgcDescripcion_tipo_unidad_medida"
        Me.dgcDescripcion_tipo_unidad_medida.ReadOnly = True
        '
        'dgcCantidad
        '
        Me.dgcCantidad.DataPropertyName = "CANTIDAD"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "#,###,##0.00####"
        Me.dgcCantidad.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgcCantidad.HeaderText = "FACTURADO"
        Me.dgcCantidad.Name = "dgcCantidad"
        Me.dgcCantidad.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "CANTIDAD_ANULADO"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "#,###,##0.00####"
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column5.HeaderText = "ANULADO"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "CANTIDAD_REMITIDO"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "#,###,##0.00####"
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column2.HeaderText = "REMITIDO"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "CANTIDAD_FALTA_REMITIR"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "#,###,##0.00####"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column3.HeaderText = "FALTA REMITIR"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 120
        '
        'dgcRelleno
        '
        Me.dgcRelleno.HeaderText = ""
        Me.dgcRelleno.Name = "dgcRelleno"
        Me.dgcRelleno.ReadOnly = True
        Me.dgcRelleno.Width = 10000
        '
        'dgcNumero_local_remito
        '
        Me.dgcNumero_local_remito.DataPropertyName = "NUMERO_LOCAL_REMITO"
        Me.dgcNumero_local_remito.HeaderText = "Nº LOCAL"
        Me.dgcNumero_local_remito.Name = "dgcNumero_local_remito"
        Me.dgcNumero_local_remito.ReadOnly = True
        Me.dgcNumero_local_remito.Visible = False
        '
        'dgcRegistro_remito
        '
        Me.dgcRegistro_remito.DataPropertyName = "REGISTRO_REMITO"
        Me.dgcRegistro_remito.HeaderText = "REGISTRO"
        Me.dgcRegistro_remito.Name = "dgcRegistro_remito"
        Me.dgcRegistro_remito.ReadOnly = True
        Me.dgcRegistro_remito.Visible = False
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "ANULADO"
        Me.Column6.HeaderText = "ANULADO"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column6.Width = 70
        '
        'dgcFecha
        '
        Me.dgcFecha.DataPropertyName = "FECHA"
        DataGridViewCellStyle9.Format = "d"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.dgcFecha.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgcFecha.HeaderText = "FECHA"
        Me.dgcFecha.Name = "dgcFecha"
        Me.dgcFecha.ReadOnly = True
        Me.dgcFecha.Width = 70
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "LETRA"
        Me.Column4.HeaderText = "LETRA"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 50
        '
        'dgcNumero1
        '
        Me.dgcNumero1.DataPropertyName = "NUMERO1"
        DataGridViewCellStyle10.Format = "00000"
        Me.dgcNumero1.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgcNumero1.HeaderText = "P.VENTA"
        Me.dgcNumero1.Name = "dgcNumero1"
        Me.dgcNumero1.ReadOnly = True
        Me.dgcNumero1.Width = 70
        '
        'dgcNumero2
        '
        Me.dgcNumero2.DataPropertyName = "NUMERO2"
        DataGridViewCellStyle11.Format = "00000000"
        Me.dgcNumero2.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgcNumero2.HeaderText = "NUMERO"
        Me.dgcNumero2.Name = "dgcNumero2"
        Me.dgcNumero2.ReadOnly = True
        Me.dgcNumero2.Width = 80
        '
        'dgcRenglon_remito
        '
        Me.dgcRenglon_remito.DataPropertyName = "RENGLON_REMITO"
        Me.dgcRenglon_remito.HeaderText = "RENGLON"
        Me.dgcRenglon_remito.Name = "dgcRenglon_remito"
        Me.dgcRenglon_remito.ReadOnly = True
        Me.dgcRenglon_remito.Width = 80
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "CODIGO"
        Me.DataGridViewTextBoxColumn2.HeaderText = "CODIGO"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "DESCRIPCION"
        Me.DataGridViewTextBoxColumn3.HeaderText = "DESCRIPCION"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 200
        '
        'dgcUnidad_medida
        '
        Me.dgcUnidad_medida.DataPropertyName = "UNIDAD_MEDIDA"
        Me.dgcUnidad_medida.HeaderText = "UM"
        Me.dgcUnidad_medida.Name = "dgcUnidad_medida"
        Me.dgcUnidad_medida.ReadOnly = True
        '
        'dgcCantidad_facturada
        '
        Me.dgcCantidad_facturada.DataPropertyName = "CANTIDAD"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "#,###,##0.00####"
        Me.dgcCantidad_facturada.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgcCantidad_facturada.HeaderText = "CANTIDAD"
        Me.dgcCantidad_facturada.Name = "dgcCantidad_facturada"
        Me.dgcCantidad_facturada.ReadOnly = True
        '
        'frmMovimientos_ventas_facturas_rectificar_imputacion_remitos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(984, 532)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtFecha)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.txtTipo)
        Me.Controls.Add(Me.txtNumero2)
        Me.Controls.Add(Me.txtNumero1)
        Me.Controls.Add(Me.dg2)
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_ventas_facturas_rectificar_imputacion_remitos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rectificar imputación de remitos"
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTipo As System.Windows.Forms.Label
    Friend WithEvents txtNumero2 As System.Windows.Forms.Label
    Friend WithEvents txtNumero1 As System.Windows.Forms.Label
    Friend WithEvents txtFecha As System.Windows.Forms.Label
    Friend WithEvents dg2 As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AgregarTodosToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModificarToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BorrarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents dgcValido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRenglon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_unidad_medida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRelleno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_local_remito As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRegistro_remito As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgcFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRenglon_remito As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcUnidad_medida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad_facturada As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
