<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_archivos_items_venta_etiquetas_producto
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
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListados_archivos_items_venta_etiquetas_producto))
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_um = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_rubro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_um = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio_final = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RegistrosToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.BuscarToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitarToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.txtCodigo_barras = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtCodigo_gondolaToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.GrabarCodigoGondolaToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ImprimirToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.txtCodigo_lista_precios = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.txtFormato_etiqueta = New System.Windows.Forms.ToolStripComboBox()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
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
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcCodigo, Me.dgcDescripcion, Me.Column8, Me.dgcTipo_um, Me.dgcDescripcion_rubro, Me.dgcDescripcion_tipo_um, Me.Column13, Me.dgcPrecio_final, Me.Column2, Me.Column19, Me.Column4, Me.Column3, Me.Column9, Me.Column10, Me.Column11, Me.Column5, Me.Column1})
        Me.dg.Location = New System.Drawing.Point(0, 90)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.Size = New System.Drawing.Size(946, 471)
        Me.dg.TabIndex = 8
        '
        'dgcCodigo
        '
        Me.dgcCodigo.DataPropertyName = "CODIGO"
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.White
        Me.dgcCodigo.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgcCodigo.Frozen = True
        Me.dgcCodigo.HeaderText = "CODIGO"
        Me.dgcCodigo.Name = "dgcCodigo"
        Me.dgcCodigo.ReadOnly = True
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        Me.dgcDescripcion.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgcDescripcion.Frozen = True
        Me.dgcDescripcion.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 250
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "DESCRIPCION_TIQUE"
        Me.Column8.HeaderText = "DESCRIPCION TIQUE"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 5
        '
        'dgcTipo_um
        '
        Me.dgcTipo_um.DataPropertyName = "TIPO_UNIDAD_MEDIDA"
        Me.dgcTipo_um.HeaderText = "UNIDAD MEDIDA"
        Me.dgcTipo_um.Name = "dgcTipo_um"
        Me.dgcTipo_um.ReadOnly = True
        Me.dgcTipo_um.Visible = False
        '
        'dgcDescripcion_rubro
        '
        Me.dgcDescripcion_rubro.DataPropertyName = "DESCRIPCION_FAMILIA"
        Me.dgcDescripcion_rubro.HeaderText = "FAMILIAS DE ITEMS"
        Me.dgcDescripcion_rubro.Name = "dgcDescripcion_rubro"
        Me.dgcDescripcion_rubro.ReadOnly = True
        Me.dgcDescripcion_rubro.Width = 150
        '
        'dgcDescripcion_tipo_um
        '
        Me.dgcDescripcion_tipo_um.DataPropertyName = "UNIDAD_MEDIDA"
        Me.dgcDescripcion_tipo_um.HeaderText = "UNIDAD MEDIDA"
        Me.dgcDescripcion_tipo_um.Name = "dgcDescripcion_tipo_um"
        Me.dgcDescripcion_tipo_um.ReadOnly = True
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "DESCRIPCIN_TIPO_ACTUALIZACION_PRECIO"
        Me.Column13.HeaderText = "TIPO ACTUALIZACION PRECIO"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Width = 200
        '
        'dgcPrecio_final
        '
        Me.dgcPrecio_final.DataPropertyName = "PRECIO_FINAL"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "#,###,##0.0000"
        Me.dgcPrecio_final.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgcPrecio_final.HeaderText = "PRECIO FINAL"
        Me.dgcPrecio_final.Name = "dgcPrecio_final"
        Me.dgcPrecio_final.ReadOnly = True
        Me.dgcPrecio_final.Width = 120
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "FECHA_PRECIO"
        DataGridViewCellStyle23.Format = "dd/MM/yyyy HH:mm:ss"
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle23
        Me.Column2.HeaderText = "FECHA PRECIO"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 120
        '
        'Column19
        '
        Me.Column19.DataPropertyName = "FECHA_COSTO"
        DataGridViewCellStyle24.Format = "dd/MM/yyyy"
        Me.Column19.DefaultCellStyle = DataGridViewCellStyle24
        Me.Column19.HeaderText = "FECHA COMPRA"
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        Me.Column19.Width = 120
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "CODIGO_BARRAS"
        Me.Column4.HeaderText = "CODIGO BARRA"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "DESCRIPCION_TIPO_CODIGO_BARRA"
        Me.Column3.HeaderText = "TIPO CODIGO BARRA"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 150
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "DESCRIPCION_TIPO_IMPRESION_TIQUE"
        Me.Column9.HeaderText = "TIPO DE IMPRESION TIQUE"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 170
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "DESCRIPCION_DEPARTAMENTO"
        Me.Column10.HeaderText = "DEPARTAMENTO"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 150
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "BULTO"
        Me.Column11.HeaderText = "BULTO"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column11.Width = 50
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "ACTUALIZA_BALANZAS"
        Me.Column5.HeaderText = "BALANZAS"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 80
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "CODIGO_GONDOLA"
        Me.Column1.HeaderText = "CODIGO GONDOLA"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 120
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.RegistrosToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 564)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(946, 24)
        Me.StatusStrip1.TabIndex = 9
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(71, 19)
        Me.ToolStripStatusLabel2.Text = "REGISTROS: "
        '
        'RegistrosToolStripStatusLabel
        '
        Me.RegistrosToolStripStatusLabel.AutoSize = False
        Me.RegistrosToolStripStatusLabel.BackColor = System.Drawing.Color.White
        Me.RegistrosToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.RegistrosToolStripStatusLabel.Name = "RegistrosToolStripStatusLabel"
        Me.RegistrosToolStripStatusLabel.Size = New System.Drawing.Size(100, 19)
        Me.RegistrosToolStripStatusLabel.Text = "0"
        Me.RegistrosToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.txtTitulo.Size = New System.Drawing.Size(946, 37)
        Me.txtTitulo.TabIndex = 10
        Me.txtTitulo.Text = "ETIQUETAS DE GONDOLA"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuscarToolStripButton1, Me.ToolStripSeparator2, Me.QuitarToolStripButton2, Me.ToolStripSeparator1, Me.ToolStripLabel3, Me.txtCodigo_barras, Me.ToolStripSeparator7, Me.ToolStripLabel1, Me.txtCodigo_gondolaToolStripTextBox1, Me.GrabarCodigoGondolaToolStripButton1, Me.ToolStripSeparator5, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 37)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(946, 25)
        Me.ToolStrip1.TabIndex = 11
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'BuscarToolStripButton1
        '
        Me.BuscarToolStripButton1.Image = CType(My.Resources.Resources.CP_09, System.Drawing.Image)
        Me.BuscarToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BuscarToolStripButton1.Name = "BuscarToolStripButton1"
        Me.BuscarToolStripButton1.Size = New System.Drawing.Size(62, 22)
        Me.BuscarToolStripButton1.Text = "&Buscar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'QuitarToolStripButton2
        '
        Me.QuitarToolStripButton2.Image = CType(My.Resources.Resources.delete1, System.Drawing.Image)
        Me.QuitarToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuitarToolStripButton2.Name = "QuitarToolStripButton2"
        Me.QuitarToolStripButton2.Size = New System.Drawing.Size(60, 22)
        Me.QuitarToolStripButton2.Text = "&Quitar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripLabel3.Text = "Código de barras"
        '
        'txtCodigo_barras
        '
        Me.txtCodigo_barras.AutoSize = False
        Me.txtCodigo_barras.Name = "txtCodigo_barras"
        Me.txtCodigo_barras.Size = New System.Drawing.Size(150, 25)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripLabel1.Text = "Código de góndola  "
        '
        'txtCodigo_gondolaToolStripTextBox1
        '
        Me.txtCodigo_gondolaToolStripTextBox1.Name = "txtCodigo_gondolaToolStripTextBox1"
        Me.txtCodigo_gondolaToolStripTextBox1.Size = New System.Drawing.Size(100, 25)
        '
        'GrabarCodigoGondolaToolStripButton1
        '
        Me.GrabarCodigoGondolaToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.GrabarCodigoGondolaToolStripButton1.Image = CType(My.Resources.Resources.disk_blue, System.Drawing.Image)
        Me.GrabarCodigoGondolaToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GrabarCodigoGondolaToolStripButton1.Name = "GrabarCodigoGondolaToolStripButton1"
        Me.GrabarCodigoGondolaToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.GrabarCodigoGondolaToolStripButton1.Text = "&Grabar código de góndola"
        Me.GrabarCodigoGondolaToolStripButton1.ToolTipText = "Agrega los Items listados en el código de góndola."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Image = CType(My.Resources.Resources.shell32_221, System.Drawing.Image)
        Me.SalirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton.Text = "&Salir"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirToolStripButton3, Me.ToolStripSeparator3, Me.ToolStripButton1, Me.ToolStripSeparator8, Me.ToolStripLabel2, Me.txtCodigo_lista_precios, Me.ToolStripSeparator9, Me.ToolStripLabel4, Me.txtFormato_etiqueta})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 62)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(946, 25)
        Me.ToolStrip2.TabIndex = 12
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ImprimirToolStripButton3
        '
        Me.ImprimirToolStripButton3.Image = CType(resources.GetObject("ImprimirToolStripButton3.Image"), System.Drawing.Image)
        Me.ImprimirToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImprimirToolStripButton3.Name = "ImprimirToolStripButton3"
        Me.ImprimirToolStripButton3.Size = New System.Drawing.Size(75, 22)
        Me.ImprimirToolStripButton3.Text = "&Etiquetas"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(164, 22)
        Me.ToolStripButton1.Text = "&Listado por departamento"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(94, 22)
        Me.ToolStripLabel2.Text = "Lista de precios  "
        '
        'txtCodigo_lista_precios
        '
        Me.txtCodigo_lista_precios.AutoSize = False
        Me.txtCodigo_lista_precios.Name = "txtCodigo_lista_precios"
        Me.txtCodigo_lista_precios.Size = New System.Drawing.Size(250, 23)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(124, 22)
        Me.ToolStripLabel4.Text = "Formato de impresión"
        '
        'txtFormato_etiqueta
        '
        Me.txtFormato_etiqueta.AutoSize = False
        Me.txtFormato_etiqueta.ForeColor = System.Drawing.Color.Black
        Me.txtFormato_etiqueta.Name = "txtFormato_etiqueta"
        Me.txtFormato_etiqueta.Size = New System.Drawing.Size(200, 23)
        '
        'frmListados_archivos_items_venta_etiquetas_producto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(946, 588)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.dg)
        Me.KeyPreview = True
        Me.Name = "frmListados_archivos_items_venta_etiquetas_producto"
        Me.Text = "Imprimir etiquetas de gondola"
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RegistrosToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BuscarToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents QuitarToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtCodigo_gondolaToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents GrabarCodigoGondolaToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dgcCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_um As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_rubro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_um As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_final As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ImprimirToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtCodigo_lista_precios As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtCodigo_barras As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtFormato_etiqueta As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
End Class
