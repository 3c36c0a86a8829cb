<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_ventas_actualizacion_precios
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
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_ventas_actualizacion_precios))
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_um = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_porcentaje_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_impuesto_interno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImpuesto_interno_fijo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImpuesto_iclygn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImpuesto_th = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFecha_costo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio_compra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_costo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio_costo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo_lista_precios = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFecha_precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_actualizacion_precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_utilidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_diferencial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_margen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio_neto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio_final = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RegistrosToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.GrabarToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrecioCompraToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarToolStripButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.BuscarParametrosDeItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarParámetrosDeCompraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuscarParámetrosDeFacturasDeVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.txtCodigo_barras = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.VaciarToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecalculosAutomaticosToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.RecalculoAplicaPorcentajeUtilidadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecalculoIncrementoPorcentualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ImprimirToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.txtCodigo_lista_precios = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.txtFormato_etiqueta = New System.Windows.Forms.ToolStripComboBox()
        Me.chkCambiaPorcentajeUtilidadConPrecioFinal = New System.Windows.Forms.CheckBox()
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
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcCodigo, Me.DataGridViewTextBoxColumn2, Me.dgcDescripcion_tipo_um, Me.dgcDescripcion_tipo_porcentaje_iva, Me.dgcPorcentaje_iva, Me.dgcPorcentaje_impuesto_interno, Me.dgcImpuesto_interno_fijo, Me.dgcImpuesto_iclygn, Me.dgcImpuesto_th, Me.dgcFecha_costo, Me.dgcPrecio_compra, Me.dgcPorcentaje_costo, Me.dgcPrecio_costo, Me.dgcCodigo_lista_precios, Me.Column3, Me.dgcFecha_precio, Me.dgcTipo_actualizacion_precio, Me.Column4, Me.dgcPorcentaje_utilidad, Me.dgcPorcentaje_diferencial, Me.dgcPorcentaje_margen, Me.dgcPrecio_neto, Me.dgcPrecio_final})
        Me.dg.Location = New System.Drawing.Point(0, 53)
        Me.dg.Name = "dg"
        Me.dg.Size = New System.Drawing.Size(1166, 443)
        Me.dg.TabIndex = 8
        '
        'dgcCodigo
        '
        Me.dgcCodigo.DataPropertyName = "CODIGO"
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.White
        Me.dgcCodigo.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgcCodigo.Frozen = True
        Me.dgcCodigo.HeaderText = "CODIGO"
        Me.dgcCodigo.Name = "dgcCodigo"
        Me.dgcCodigo.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "DESCRIPCION"
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.White
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridViewTextBoxColumn2.Frozen = True
        Me.DataGridViewTextBoxColumn2.HeaderText = "DESCRIPCION"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 200
        '
        'dgcDescripcion_tipo_um
        '
        Me.dgcDescripcion_tipo_um.DataPropertyName = "UNIDAD_MEDIDA"
        Me.dgcDescripcion_tipo_um.HeaderText = "UNIDAD MEDIDA"
        Me.dgcDescripcion_tipo_um.Name = "dgcDescripcion_tipo_um"
        Me.dgcDescripcion_tipo_um.ReadOnly = True
        '
        'dgcDescripcion_tipo_porcentaje_iva
        '
        Me.dgcDescripcion_tipo_porcentaje_iva.DataPropertyName = "DESCRIPCION_TIPO_PORCENTAJE_IVA"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.Format = "0.00"
        Me.dgcDescripcion_tipo_porcentaje_iva.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgcDescripcion_tipo_porcentaje_iva.HeaderText = "% IVA"
        Me.dgcDescripcion_tipo_porcentaje_iva.Name = "dgcDescripcion_tipo_porcentaje_iva"
        Me.dgcDescripcion_tipo_porcentaje_iva.ReadOnly = True
        Me.dgcDescripcion_tipo_porcentaje_iva.Width = 50
        '
        'dgcPorcentaje_iva
        '
        Me.dgcPorcentaje_iva.DataPropertyName = "PORCENTAJE_IVA"
        Me.dgcPorcentaje_iva.HeaderText = "PORCENTAJE_IVA"
        Me.dgcPorcentaje_iva.Name = "dgcPorcentaje_iva"
        Me.dgcPorcentaje_iva.ReadOnly = True
        Me.dgcPorcentaje_iva.Visible = False
        '
        'dgcPorcentaje_impuesto_interno
        '
        Me.dgcPorcentaje_impuesto_interno.DataPropertyName = "PORCENTAJE_IMPUESTO_INTERNO"
        Me.dgcPorcentaje_impuesto_interno.HeaderText = "PORCENTAJE_IMPUESTO_INTERNO"
        Me.dgcPorcentaje_impuesto_interno.Name = "dgcPorcentaje_impuesto_interno"
        Me.dgcPorcentaje_impuesto_interno.ReadOnly = True
        Me.dgcPorcentaje_impuesto_interno.Visible = False
        '
        'dgcImpuesto_interno_fijo
        '
        Me.dgcImpuesto_interno_fijo.DataPropertyName = "IMPUESTO_INTERNO_FIJO"
        Me.dgcImpuesto_interno_fijo.HeaderText = "IMPUESTO_INTERNO_FIJO"
        Me.dgcImpuesto_interno_fijo.Name = "dgcImpuesto_interno_fijo"
        Me.dgcImpuesto_interno_fijo.ReadOnly = True
        Me.dgcImpuesto_interno_fijo.Visible = False
        '
        'dgcImpuesto_iclygn
        '
        Me.dgcImpuesto_iclygn.DataPropertyName = "IMPUESTO_ICLYGN"
        Me.dgcImpuesto_iclygn.HeaderText = "IMPUESTO_ICLYGN"
        Me.dgcImpuesto_iclygn.Name = "dgcImpuesto_iclygn"
        Me.dgcImpuesto_iclygn.ReadOnly = True
        Me.dgcImpuesto_iclygn.Visible = False
        '
        'dgcImpuesto_th
        '
        Me.dgcImpuesto_th.DataPropertyName = "IMPUESTO_TH"
        Me.dgcImpuesto_th.HeaderText = "IMPUESTO_TH"
        Me.dgcImpuesto_th.Name = "dgcImpuesto_th"
        Me.dgcImpuesto_th.ReadOnly = True
        Me.dgcImpuesto_th.Visible = False
        '
        'dgcFecha_costo
        '
        Me.dgcFecha_costo.DataPropertyName = "FECHA_COSTO"
        DataGridViewCellStyle4.Format = "dd/MM/yyyy"
        Me.dgcFecha_costo.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgcFecha_costo.HeaderText = "FECHA COSTO"
        Me.dgcFecha_costo.Name = "dgcFecha_costo"
        Me.dgcFecha_costo.ReadOnly = True
        '
        'dgcPrecio_compra
        '
        Me.dgcPrecio_compra.DataPropertyName = "PRECIO_COMPRA"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "###,###,##0.00####"
        Me.dgcPrecio_compra.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgcPrecio_compra.HeaderText = "PRECIO COMPRA"
        Me.dgcPrecio_compra.Name = "dgcPrecio_compra"
        Me.dgcPrecio_compra.ReadOnly = True
        Me.dgcPrecio_compra.Width = 110
        '
        'dgcPorcentaje_costo
        '
        Me.dgcPorcentaje_costo.DataPropertyName = "PORCENTAJE_COSTO"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "###,###,##0.00####"
        Me.dgcPorcentaje_costo.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgcPorcentaje_costo.HeaderText = "% COSTO DIF."
        Me.dgcPorcentaje_costo.Name = "dgcPorcentaje_costo"
        Me.dgcPorcentaje_costo.ReadOnly = True
        '
        'dgcPrecio_costo
        '
        Me.dgcPrecio_costo.DataPropertyName = "PRECIO_COSTO"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "###,###,##0.00####"
        Me.dgcPrecio_costo.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgcPrecio_costo.HeaderText = "COSTO TOTAL"
        Me.dgcPrecio_costo.Name = "dgcPrecio_costo"
        Me.dgcPrecio_costo.ReadOnly = True
        '
        'dgcCodigo_lista_precios
        '
        Me.dgcCodigo_lista_precios.DataPropertyName = "CODIGO_LISTA_PRECIOS"
        Me.dgcCodigo_lista_precios.HeaderText = "CODIGO LISTA"
        Me.dgcCodigo_lista_precios.Name = "dgcCodigo_lista_precios"
        Me.dgcCodigo_lista_precios.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "DESCRIPCION_LISTA_PRECIOS"
        Me.Column3.HeaderText = "LISTA PRECIOS"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'dgcFecha_precio
        '
        Me.dgcFecha_precio.DataPropertyName = "FECHA_PRECIO"
        DataGridViewCellStyle8.Format = "dd/MM/yyyy"
        Me.dgcFecha_precio.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgcFecha_precio.HeaderText = "FECHA PRECIO"
        Me.dgcFecha_precio.Name = "dgcFecha_precio"
        Me.dgcFecha_precio.ReadOnly = True
        '
        'dgcTipo_actualizacion_precio
        '
        Me.dgcTipo_actualizacion_precio.DataPropertyName = "TIPO_ACTUALIZACION_PRECIO"
        Me.dgcTipo_actualizacion_precio.HeaderText = "TIPO_ACTUALIZACION_PRECIO"
        Me.dgcTipo_actualizacion_precio.Name = "dgcTipo_actualizacion_precio"
        Me.dgcTipo_actualizacion_precio.ReadOnly = True
        Me.dgcTipo_actualizacion_precio.Visible = False
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "DESCRIPCION_TIPO_ACTUALIZACION_PRECIO"
        Me.Column4.HeaderText = "TIPO ACTUALIZACION"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 130
        '
        'dgcPorcentaje_utilidad
        '
        Me.dgcPorcentaje_utilidad.DataPropertyName = "PORCENTAJE_UTILIDADES"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "0.00"
        DataGridViewCellStyle9.NullValue = Nothing
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgcPorcentaje_utilidad.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgcPorcentaje_utilidad.HeaderText = "% UTILIDAD"
        Me.dgcPorcentaje_utilidad.Name = "dgcPorcentaje_utilidad"
        Me.dgcPorcentaje_utilidad.Width = 80
        '
        'dgcPorcentaje_diferencial
        '
        Me.dgcPorcentaje_diferencial.DataPropertyName = "PORCENTAJE_DIFERENCIAL"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "0.00"
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgcPorcentaje_diferencial.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgcPorcentaje_diferencial.HeaderText = "% DIFERENCIAL"
        Me.dgcPorcentaje_diferencial.Name = "dgcPorcentaje_diferencial"
        '
        'dgcPorcentaje_margen
        '
        Me.dgcPorcentaje_margen.DataPropertyName = "PORCENTAJE_MARGEN"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "0.0000"
        Me.dgcPorcentaje_margen.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgcPorcentaje_margen.HeaderText = "% MARGEN"
        Me.dgcPorcentaje_margen.Name = "dgcPorcentaje_margen"
        '
        'dgcPrecio_neto
        '
        Me.dgcPrecio_neto.DataPropertyName = "PRECIO_NETO"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "0.00"
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgcPrecio_neto.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgcPrecio_neto.HeaderText = "PRECIO NETO"
        Me.dgcPrecio_neto.Name = "dgcPrecio_neto"
        '
        'dgcPrecio_final
        '
        Me.dgcPrecio_final.DataPropertyName = "PRECIO_FINAL"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "0.00"
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgcPrecio_final.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgcPrecio_final.HeaderText = "PRECIO FINAL"
        Me.dgcPrecio_final.Name = "dgcPrecio_final"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.RegistrosToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 497)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1166, 24)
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
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(75, 19)
        Me.ToolStripStatusLabel2.Text = "REGISTROS :"
        '
        'RegistrosToolStripStatusLabel2
        '
        Me.RegistrosToolStripStatusLabel2.AutoSize = False
        Me.RegistrosToolStripStatusLabel2.BackColor = System.Drawing.Color.White
        Me.RegistrosToolStripStatusLabel2.Name = "RegistrosToolStripStatusLabel2"
        Me.RegistrosToolStripStatusLabel2.Size = New System.Drawing.Size(70, 19)
        Me.RegistrosToolStripStatusLabel2.Text = "0"
        Me.RegistrosToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(533, 19)
        Me.ToolStripStatusLabel3.Text = "DCTO 567/2019: Los precios que introduzca en precio final se computan como inlcui" & _
    "do IVA general."
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(200, 18)
        Me.ToolStripProgressBar1.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GrabarToolStripButton1, Me.ToolStripSeparator8, Me.PrecioCompraToolStripButton1, Me.ToolStripSeparator2, Me.BuscarToolStripButton, Me.ToolStripSeparator3, Me.ToolStripLabel3, Me.txtCodigo_barras, Me.ToolStripSeparator5, Me.VaciarToolStripButton1, Me.ToolStripSeparator1, Me.RecalculosAutomaticosToolStripDropDownButton1, Me.ToolStripSeparator4, Me.SalirToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1166, 25)
        Me.ToolStrip1.TabIndex = 10
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'GrabarToolStripButton1
        '
        Me.GrabarToolStripButton1.Image = My.Resources.Resources.disk_blue
        Me.GrabarToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GrabarToolStripButton1.Name = "GrabarToolStripButton1"
        Me.GrabarToolStripButton1.Size = New System.Drawing.Size(62, 22)
        Me.GrabarToolStripButton1.Text = "&Grabar"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'PrecioCompraToolStripButton1
        '
        Me.PrecioCompraToolStripButton1.Image = My.Resources.Resources.document_edit
        Me.PrecioCompraToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrecioCompraToolStripButton1.Name = "PrecioCompraToolStripButton1"
        Me.PrecioCompraToolStripButton1.Size = New System.Drawing.Size(112, 22)
        Me.PrecioCompraToolStripButton1.Text = "&Establecer costo"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BuscarToolStripButton
        '
        Me.BuscarToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuscarParametrosDeItemToolStripMenuItem, Me.ToolStripSeparator9, Me.BuscarParámetrosDeCompraToolStripMenuItem, Me.BuscarParámetrosDeFacturasDeVentaToolStripMenuItem})
        Me.BuscarToolStripButton.Image = My.Resources.Resources.CP_09
        Me.BuscarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BuscarToolStripButton.Name = "BuscarToolStripButton"
        Me.BuscarToolStripButton.Size = New System.Drawing.Size(71, 22)
        Me.BuscarToolStripButton.Text = "&Buscar"
        '
        'BuscarParametrosDeItemToolStripMenuItem
        '
        Me.BuscarParametrosDeItemToolStripMenuItem.Name = "BuscarParametrosDeItemToolStripMenuItem"
        Me.BuscarParametrosDeItemToolStripMenuItem.Size = New System.Drawing.Size(293, 22)
        Me.BuscarParametrosDeItemToolStripMenuItem.Text = "&Buscar parametros de Item"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(290, 6)
        '
        'BuscarParámetrosDeCompraToolStripMenuItem
        '
        Me.BuscarParámetrosDeCompraToolStripMenuItem.Name = "BuscarParámetrosDeCompraToolStripMenuItem"
        Me.BuscarParámetrosDeCompraToolStripMenuItem.Size = New System.Drawing.Size(293, 22)
        Me.BuscarParámetrosDeCompraToolStripMenuItem.Text = "Buscar parámetros de facturas de compra"
        '
        'BuscarParámetrosDeFacturasDeVentaToolStripMenuItem
        '
        Me.BuscarParámetrosDeFacturasDeVentaToolStripMenuItem.Name = "BuscarParámetrosDeFacturasDeVentaToolStripMenuItem"
        Me.BuscarParámetrosDeFacturasDeVentaToolStripMenuItem.Size = New System.Drawing.Size(293, 22)
        Me.BuscarParámetrosDeFacturasDeVentaToolStripMenuItem.Text = "Buscar parámetros de facturas de venta"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripLabel3.Text = "CODIGO DE BARRAS"
        '
        'txtCodigo_barras
        '
        Me.txtCodigo_barras.AutoSize = False
        Me.txtCodigo_barras.Name = "txtCodigo_barras"
        Me.txtCodigo_barras.Size = New System.Drawing.Size(150, 25)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'VaciarToolStripButton1
        '
        Me.VaciarToolStripButton1.Image = My.Resources.Resources.selection
        Me.VaciarToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VaciarToolStripButton1.Name = "VaciarToolStripButton1"
        Me.VaciarToolStripButton1.Size = New System.Drawing.Size(58, 22)
        Me.VaciarToolStripButton1.Text = "&Vaciar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'RecalculosAutomaticosToolStripDropDownButton1
        '
        Me.RecalculosAutomaticosToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecalculoAplicaPorcentajeUtilidadToolStripMenuItem, Me.RecalculoIncrementoPorcentualToolStripMenuItem})
        Me.RecalculosAutomaticosToolStripDropDownButton1.Image = My.Resources.Resources.calculator
        Me.RecalculosAutomaticosToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RecalculosAutomaticosToolStripDropDownButton1.Name = "RecalculosAutomaticosToolStripDropDownButton1"
        Me.RecalculosAutomaticosToolStripDropDownButton1.Size = New System.Drawing.Size(161, 22)
        Me.RecalculosAutomaticosToolStripDropDownButton1.Text = "&Recálculos automáticos"
        '
        'RecalculoAplicaPorcentajeUtilidadToolStripMenuItem
        '
        Me.RecalculoAplicaPorcentajeUtilidadToolStripMenuItem.Name = "RecalculoAplicaPorcentajeUtilidadToolStripMenuItem"
        Me.RecalculoAplicaPorcentajeUtilidadToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.RecalculoAplicaPorcentajeUtilidadToolStripMenuItem.Text = "&Aplicar porcentaje de utilidad"
        '
        'RecalculoIncrementoPorcentualToolStripMenuItem
        '
        Me.RecalculoIncrementoPorcentualToolStripMenuItem.Name = "RecalculoIncrementoPorcentualToolStripMenuItem"
        Me.RecalculoIncrementoPorcentualToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.RecalculoIncrementoPorcentualToolStripMenuItem.Text = "Incremento porcentual sobre precio final"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton1
        '
        Me.SalirToolStripButton1.Image = My.Resources.Resources.shell32_221
        Me.SalirToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton1.Name = "SalirToolStripButton1"
        Me.SalirToolStripButton1.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton1.Text = "&Salir"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirToolStripButton3, Me.ToolStripSeparator6, Me.ToolStripLabel2, Me.txtCodigo_lista_precios, Me.ToolStripSeparator7, Me.ToolStripLabel4, Me.txtFormato_etiqueta})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(1166, 25)
        Me.ToolStrip2.TabIndex = 13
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
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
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
        'chkCambiaPorcentajeUtilidadConPrecioFinal
        '
        Me.chkCambiaPorcentajeUtilidadConPrecioFinal.AutoSize = True
        Me.chkCambiaPorcentajeUtilidadConPrecioFinal.Location = New System.Drawing.Point(786, 30)
        Me.chkCambiaPorcentajeUtilidadConPrecioFinal.Name = "chkCambiaPorcentajeUtilidad"
        Me.chkCambiaPorcentajeUtilidadConPrecioFinal.Size = New System.Drawing.Size(190, 17)
        Me.chkCambiaPorcentajeUtilidadConPrecioFinal.TabIndex = 14
        Me.chkCambiaPorcentajeUtilidadConPrecioFinal.Text = "Cambiar utilidad si edita precio final"
        Me.chkCambiaPorcentajeUtilidadConPrecioFinal.UseVisualStyleBackColor = True
        '
        'frmArchivos_ventas_actualizacion_precios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1166, 521)
        Me.Controls.Add(Me.chkCambiaPorcentajeUtilidadConPrecioFinal)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.dg)
        Me.KeyPreview = True
        Me.Name = "frmArchivos_ventas_actualizacion_precios"
        Me.Text = "Actualización de precios"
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
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents GrabarToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BuscarToolStripButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents BuscarParametrosDeItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BuscarParámetrosDeCompraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuscarParámetrosDeFacturasDeVentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RegistrosToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents VaciarToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtCodigo_barras As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RecalculosAutomaticosToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents RecalculoIncrementoPorcentualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecalculoAplicaPorcentajeUtilidadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ImprimirToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtCodigo_lista_precios As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtFormato_etiqueta As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrecioCompraToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgcCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_um As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_porcentaje_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_impuesto_interno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImpuesto_interno_fijo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImpuesto_iclygn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImpuesto_th As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha_costo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_compra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_costo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_costo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo_lista_precios As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha_precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_actualizacion_precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_utilidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_diferencial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_margen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_neto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_final As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents chkCambiaPorcentajeUtilidadConPrecioFinal As CheckBox
End Class
