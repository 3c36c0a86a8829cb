<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_costos_actaulizar_costo_ventas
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
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcError = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgcNumero_local = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRenglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio_venta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFecha_precio_compra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio_compra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_utilidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcF_modi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.BuscarToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.FiltroHoyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEstaSemanaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteMesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteAñoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarElMesPasadoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarFacturasParametrizadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemsParametrizadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TiposErrorToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ActualizarToolStripButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.CambiarPrecioDeCompraYFechaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstablecerUtilidadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        Me.dg.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcError, Me.dgcNumero_local, Me.dgcRegistro, Me.dgcRenglon, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column15, Me.dgcPrecio_venta, Me.Column20, Me.dgcFecha_precio_compra, Me.dgcPrecio_compra, Me.dgcPorcentaje_utilidad, Me.Column9, Me.Column10, Me.dgcF_modi, Me.Column2})
        Me.dg.Location = New System.Drawing.Point(0, 28)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.Size = New System.Drawing.Size(1223, 533)
        Me.dg.TabIndex = 0
        '
        'dgcError
        '
        Me.dgcError.DataPropertyName = "ERROR"
        Me.dgcError.Frozen = True
        Me.dgcError.HeaderText = "ERROR"
        Me.dgcError.Name = "dgcError"
        Me.dgcError.ReadOnly = True
        Me.dgcError.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcError.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgcError.Width = 50
        '
        'dgcNumero_local
        '
        Me.dgcNumero_local.DataPropertyName = "NUMERO_LOCAL"
        Me.dgcNumero_local.Frozen = True
        Me.dgcNumero_local.HeaderText = "Nº LOCAL"
        Me.dgcNumero_local.Name = "dgcNumero_local"
        Me.dgcNumero_local.ReadOnly = True
        Me.dgcNumero_local.Width = 80
        '
        'dgcRegistro
        '
        Me.dgcRegistro.DataPropertyName = "REGISTRO"
        Me.dgcRegistro.Frozen = True
        Me.dgcRegistro.HeaderText = "REGISTRO"
        Me.dgcRegistro.Name = "dgcRegistro"
        Me.dgcRegistro.ReadOnly = True
        '
        'dgcRenglon
        '
        Me.dgcRenglon.DataPropertyName = "RENGLON"
        Me.dgcRenglon.Frozen = True
        Me.dgcRenglon.HeaderText = "RENGLON"
        Me.dgcRenglon.Name = "dgcRenglon"
        Me.dgcRenglon.ReadOnly = True
        Me.dgcRenglon.Width = 80
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "FECHA"
        Me.Column3.Frozen = True
        Me.Column3.HeaderText = "FECHA"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 80
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "NUMERO1"
        Me.Column4.Frozen = True
        Me.Column4.HeaderText = "PTO DE VENTA"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "DESCRIPCION_CORTA_TIPO_COMPROBANTE"
        Me.Column5.Frozen = True
        Me.Column5.HeaderText = "TIPO DE COMPROBANTE"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 150
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "NUMERO2"
        Me.Column6.Frozen = True
        Me.Column6.HeaderText = "Nº DE FACTURA"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "CODIGO"
        Me.Column11.HeaderText = "CODIGO"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "DESCRIPCION"
        Me.Column12.HeaderText = "DESCRIPCION"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Width = 200
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "UNIDAD_MEDIDA"
        Me.Column13.HeaderText = "UNIDAD MEDIDA"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        '
        'Column14
        '
        Me.Column14.DataPropertyName = "CANTIDAD"
        Me.Column14.HeaderText = "CANTIDAD"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        '
        'Column15
        '
        Me.Column15.DataPropertyName = "PRECIO"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "#,###,###,##0.00"
        Me.Column15.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column15.HeaderText = "PRECIO FACTURADO"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        '
        'dgcPrecio_venta
        '
        Me.dgcPrecio_venta.DataPropertyName = "PRECIO_NETO"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "#,###,###,##0.00"
        Me.dgcPrecio_venta.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgcPrecio_venta.HeaderText = "PRECIO NETO"
        Me.dgcPrecio_venta.Name = "dgcPrecio_venta"
        Me.dgcPrecio_venta.ReadOnly = True
        '
        'Column20
        '
        Me.Column20.DataPropertyName = "UNIDAD_MEDIDA_COMPRA"
        Me.Column20.HeaderText = "UM. COMPRA"
        Me.Column20.Name = "Column20"
        Me.Column20.ReadOnly = True
        Me.Column20.Width = 120
        '
        'dgcFecha_precio_compra
        '
        Me.dgcFecha_precio_compra.DataPropertyName = "FECHA_PRECIO_COMPRA"
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.ActiveCaption
        DataGridViewCellStyle5.Format = "dd/MM/yyyy"
        Me.dgcFecha_precio_compra.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgcFecha_precio_compra.HeaderText = "FECHA COMPRA"
        Me.dgcFecha_precio_compra.Name = "dgcFecha_precio_compra"
        Me.dgcFecha_precio_compra.ReadOnly = True
        Me.dgcFecha_precio_compra.Width = 120
        '
        'dgcPrecio_compra
        '
        Me.dgcPrecio_compra.DataPropertyName = "PRECIO_COMPRA"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.ActiveCaption
        DataGridViewCellStyle6.Format = "#,###,###,##0.00"
        Me.dgcPrecio_compra.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgcPrecio_compra.HeaderText = "PRECIO COMPRA"
        Me.dgcPrecio_compra.Name = "dgcPrecio_compra"
        Me.dgcPrecio_compra.ReadOnly = True
        Me.dgcPrecio_compra.Width = 120
        '
        'dgcPorcentaje_utilidad
        '
        Me.dgcPorcentaje_utilidad.DataPropertyName = "PORCENTAJE_UTILIDAD"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "#,###,###,##0.00"
        Me.dgcPorcentaje_utilidad.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgcPorcentaje_utilidad.HeaderText = "% UTILIDAD"
        Me.dgcPorcentaje_utilidad.Name = "dgcPorcentaje_utilidad"
        Me.dgcPorcentaje_utilidad.ReadOnly = True
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "NUMERO_CLIENTE"
        Me.Column9.HeaderText = "Nº DE CLIENTE"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 120
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "NOMBRE"
        Me.Column10.HeaderText = "NOMBRE"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 200
        '
        'dgcF_modi
        '
        Me.dgcF_modi.DataPropertyName = "F_MODI"
        Me.dgcF_modi.HeaderText = "F_MODI"
        Me.dgcF_modi.Name = "dgcF_modi"
        Me.dgcF_modi.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "USUARIO"
        Me.Column2.HeaderText = "USUARIO"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuscarToolStripDropDownButton, Me.ToolStripSeparator1, Me.ActualizarToolStripButton1, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.TiposErrorToolStripComboBox1, Me.ToolStripSeparator3, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1223, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'BuscarToolStripDropDownButton
        '
        Me.BuscarToolStripDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FiltroHoyToolStripMenuItem, Me.FiltroEstaSemanaToolStripMenuItem, Me.FiltroEsteMesToolStripMenuItem, Me.FiltroEsteAñoToolStripMenuItem, Me.ToolStripSeparator7, Me.BuscarElMesPasadoToolStripMenuItem1, Me.ToolStripSeparator14, Me.BuscarFacturasParametrizadoToolStripMenuItem, Me.ItemsParametrizadoToolStripMenuItem})
        Me.BuscarToolStripDropDownButton.Image = My.Resources.Resources.CP_09
        Me.BuscarToolStripDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BuscarToolStripDropDownButton.Name = "BuscarToolStripDropDownButton"
        Me.BuscarToolStripDropDownButton.Size = New System.Drawing.Size(71, 22)
        Me.BuscarToolStripDropDownButton.Text = "&Buscar"
        '
        'FiltroHoyToolStripMenuItem
        '
        Me.FiltroHoyToolStripMenuItem.Name = "FiltroHoyToolStripMenuItem"
        Me.FiltroHoyToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.FiltroHoyToolStripMenuItem.Text = "&Hoy"
        '
        'FiltroEstaSemanaToolStripMenuItem
        '
        Me.FiltroEstaSemanaToolStripMenuItem.Name = "FiltroEstaSemanaToolStripMenuItem"
        Me.FiltroEstaSemanaToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.FiltroEstaSemanaToolStripMenuItem.Text = "&Esta semana"
        '
        'FiltroEsteMesToolStripMenuItem
        '
        Me.FiltroEsteMesToolStripMenuItem.Name = "FiltroEsteMesToolStripMenuItem"
        Me.FiltroEsteMesToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.FiltroEsteMesToolStripMenuItem.Text = "&Este mes"
        '
        'FiltroEsteAñoToolStripMenuItem
        '
        Me.FiltroEsteAñoToolStripMenuItem.Name = "FiltroEsteAñoToolStripMenuItem"
        Me.FiltroEsteAñoToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.FiltroEsteAñoToolStripMenuItem.Text = "&Este año"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(194, 6)
        '
        'BuscarElMesPasadoToolStripMenuItem1
        '
        Me.BuscarElMesPasadoToolStripMenuItem1.Name = "BuscarElMesPasadoToolStripMenuItem1"
        Me.BuscarElMesPasadoToolStripMenuItem1.Size = New System.Drawing.Size(197, 22)
        Me.BuscarElMesPasadoToolStripMenuItem1.Text = "El mes &pasado"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(194, 6)
        '
        'BuscarFacturasParametrizadoToolStripMenuItem
        '
        Me.BuscarFacturasParametrizadoToolStripMenuItem.Name = "BuscarFacturasParametrizadoToolStripMenuItem"
        Me.BuscarFacturasParametrizadoToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.BuscarFacturasParametrizadoToolStripMenuItem.Text = "Facturas parametrizado"
        '
        'ItemsParametrizadoToolStripMenuItem
        '
        Me.ItemsParametrizadoToolStripMenuItem.Name = "ItemsParametrizadoToolStripMenuItem"
        Me.ItemsParametrizadoToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ItemsParametrizadoToolStripMenuItem.Text = "Items parametrizado"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(46, 22)
        Me.ToolStripLabel1.Text = "Errores:"
        '
        'TiposErrorToolStripComboBox1
        '
        Me.TiposErrorToolStripComboBox1.AutoSize = False
        Me.TiposErrorToolStripComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TiposErrorToolStripComboBox1.Items.AddRange(New Object() {"1 - Todos los registros", "2 - Solo registros con error"})
        Me.TiposErrorToolStripComboBox1.Name = "TiposErrorToolStripComboBox1"
        Me.TiposErrorToolStripComboBox1.Size = New System.Drawing.Size(300, 23)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Image = My.Resources.Resources.shell32_221
        Me.SalirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton.Text = "&Salir"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.txtRegistros, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel4})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 564)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1223, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(66, 17)
        Me.ToolStripStatusLabel1.Text = "REGISTROS"
        '
        'txtRegistros
        '
        Me.txtRegistros.AutoSize = False
        Me.txtRegistros.BackColor = System.Drawing.Color.White
        Me.txtRegistros.Name = "txtRegistros"
        Me.txtRegistros.Size = New System.Drawing.Size(80, 17)
        Me.txtRegistros.Text = "0"
        Me.txtRegistros.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.Maroon
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(218, 17)
        Me.ToolStripStatusLabel2.Text = "UTILIDAD NEGATIVA O FALTA EL COSTO"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.Color.LightYellow
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(147, 17)
        Me.ToolStripStatusLabel3.Text = "UTILIDAD INFERIOR A 30%"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BackColor = System.Drawing.Color.LightSalmon
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(147, 17)
        Me.ToolStripStatusLabel5.Text = "UTILIDAD INFERIOR A 20%"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.Color.Tomato
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(147, 17)
        Me.ToolStripStatusLabel4.Text = "UTILIDAD INFERIOR A 10%"
        '
        'ActualizarToolStripButton1
        '
        Me.ActualizarToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CambiarPrecioDeCompraYFechaToolStripMenuItem, Me.EstablecerUtilidadToolStripMenuItem})
        Me.ActualizarToolStripButton1.Image = My.Resources.Resources.pen_blue
        Me.ActualizarToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ActualizarToolStripButton1.Name = "ActualizarToolStripButton1"
        Me.ActualizarToolStripButton1.Size = New System.Drawing.Size(88, 22)
        Me.ActualizarToolStripButton1.Text = "&Actualizar"
        '
        'CambiarPrecioDeCompraYFechaToolStripMenuItem
        '
        Me.CambiarPrecioDeCompraYFechaToolStripMenuItem.Name = "CambiarPrecioDeCompraYFechaToolStripMenuItem"
        Me.CambiarPrecioDeCompraYFechaToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.CambiarPrecioDeCompraYFechaToolStripMenuItem.Text = "Directo por cambio precio de compra y fecha"
        '
        'EstablecerUtilidadToolStripMenuItem
        '
        Me.EstablecerUtilidadToolStripMenuItem.Name = "EstablecerUtilidadToolStripMenuItem"
        Me.EstablecerUtilidadToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.EstablecerUtilidadToolStripMenuItem.Text = "Indirecto por cambio del % de utilidad"
        '
        'frmMovimientos_costos_actaulizar_costo_ventas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1223, 586)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.dg)
        Me.Name = "frmMovimientos_costos_actaulizar_costo_ventas"
        Me.Text = "Costo de mercadería vendida"
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents BuscarToolStripDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents FiltroHoyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEstaSemanaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEsteMesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEsteAñoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BuscarElMesPasadoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BuscarFacturasParametrizadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemsParametrizadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TiposErrorToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dgcError As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgcNumero_local As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRegistro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRenglon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_venta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha_precio_compra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_compra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_utilidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcF_modi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ActualizarToolStripButton1 As ToolStripDropDownButton
    Friend WithEvents CambiarPrecioDeCompraYFechaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EstablecerUtilidadToolStripMenuItem As ToolStripMenuItem
End Class
