<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientosVentasNotaDebitoDiferenciaPrecios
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
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcNumero_local = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRenglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_unidad_medida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_unidad_medida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio_final = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_porcentaje_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_bonificacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_total_neto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCantidad_remitida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo_actividad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_impuesto_interno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImpuesto_interno_fijo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_impuesto_iclygn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_impuesto_th = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        Me.dg.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle28
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dg.ColumnHeadersHeight = 44
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcNumero_local, Me.dgcRegistro, Me.dgcRenglon, Me.dgcCodigo, Me.dgcDescripcion, Me.Column19, Me.dgcTipo_unidad_medida, Me.dgcDescripcion_tipo_unidad_medida, Me.dgcCantidad, Me.dgcPrecio_final, Me.Column16, Me.dgcTipo_porcentaje_iva, Me.dgcPorcentaje_iva, Me.dgcPorcentaje_bonificacion, Me.Column15, Me.Column5, Me.dgcImporte_total_neto, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column7, Me.Column8, Me.Column6, Me.dgcCantidad_remitida, Me.Column9, Me.dgcCodigo_actividad, Me.dgcPorcentaje_impuesto_interno, Me.dgcImpuesto_interno_fijo, Me.dgcImporte_impuesto_iclygn, Me.dgcImporte_impuesto_th, Me.Column14, Me.Column10, Me.Column11, Me.Column13, Me.Column12, Me.Column17, Me.Column18})
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle29
        Me.dg.GridColor = System.Drawing.SystemColors.ControlLight
        Me.dg.Location = New System.Drawing.Point(-1, 12)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.RowHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.dg.RowHeadersWidth = 30
        Me.dg.Size = New System.Drawing.Size(1093, 493)
        Me.dg.TabIndex = 18
        '
        'dgcNumero_local
        '
        Me.dgcNumero_local.DataPropertyName = "NUMERO_LOCAL"
        Me.dgcNumero_local.HeaderText = "Nº LOCAL"
        Me.dgcNumero_local.Name = "dgcNumero_local"
        Me.dgcNumero_local.ReadOnly = True
        '
        'dgcRegistro
        '
        Me.dgcRegistro.DataPropertyName = "REGISTRO"
        Me.dgcRegistro.HeaderText = "REGISTRO"
        Me.dgcRegistro.Name = "dgcRegistro"
        Me.dgcRegistro.ReadOnly = True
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
        'Column19
        '
        Me.Column19.DataPropertyName = "TIPO_ITEM_STOCK"
        Me.Column19.HeaderText = "TIPO ITEM STOCK"
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        Me.Column19.Width = 150
        '
        'dgcTipo_unidad_medida
        '
        Me.dgcTipo_unidad_medida.DataPropertyName = "TIPO_UNIDAD_MEDIDA"
        Me.dgcTipo_unidad_medida.HeaderText = "TIPO UNIDAD"
        Me.dgcTipo_unidad_medida.Name = "dgcTipo_unidad_medida"
        Me.dgcTipo_unidad_medida.ReadOnly = True
        Me.dgcTipo_unidad_medida.Visible = False
        '
        'dgcDescripcion_tipo_unidad_medida
        '
        Me.dgcDescripcion_tipo_unidad_medida.DataPropertyName = "UNIDAD_MEDIDA"
        Me.dgcDescripcion_tipo_unidad_medida.HeaderText = "UNIDAD MEDIDA"
        Me.dgcDescripcion_tipo_unidad_medida.Name = "dgcDescripcion_tipo_unidad_medida"
        Me.dgcDescripcion_tipo_unidad_medida.ReadOnly = True
        Me.dgcDescripcion_tipo_unidad_medida.Width = 120
        '
        'dgcCantidad
        '
        Me.dgcCantidad.DataPropertyName = "CANTIDAD"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Format = "#,###,##0.00##"
        Me.dgcCantidad.DefaultCellStyle = DataGridViewCellStyle31
        Me.dgcCantidad.HeaderText = "CANTIDAD"
        Me.dgcCantidad.Name = "dgcCantidad"
        Me.dgcCantidad.ReadOnly = True
        '
        'dgcPrecio_final
        '
        Me.dgcPrecio_final.DataPropertyName = "PRECIO"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "#,###,##0.00##"
        Me.dgcPrecio_final.DefaultCellStyle = DataGridViewCellStyle32
        Me.dgcPrecio_final.HeaderText = "PRECIO FACTURADO"
        Me.dgcPrecio_final.Name = "dgcPrecio_final"
        Me.dgcPrecio_final.ReadOnly = True
        Me.dgcPrecio_final.Width = 130
        '
        'Column16
        '
        Me.Column16.DataPropertyName = "PRECIO_NETO"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Format = "#,###,##0.00##"
        Me.Column16.DefaultCellStyle = DataGridViewCellStyle33
        Me.Column16.HeaderText = "PRECIO NETO"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        '
        'dgcTipo_porcentaje_iva
        '
        Me.dgcTipo_porcentaje_iva.DataPropertyName = "TIPO_PORCENTAJE_IVA"
        Me.dgcTipo_porcentaje_iva.HeaderText = "TIPO IVA"
        Me.dgcTipo_porcentaje_iva.Name = "dgcTipo_porcentaje_iva"
        Me.dgcTipo_porcentaje_iva.ReadOnly = True
        Me.dgcTipo_porcentaje_iva.Width = 60
        '
        'dgcPorcentaje_iva
        '
        Me.dgcPorcentaje_iva.DataPropertyName = "PORCENTAJE_IVA"
        DataGridViewCellStyle34.Format = "###,##0.00"
        Me.dgcPorcentaje_iva.DefaultCellStyle = DataGridViewCellStyle34
        Me.dgcPorcentaje_iva.HeaderText = "% IVA"
        Me.dgcPorcentaje_iva.Name = "dgcPorcentaje_iva"
        Me.dgcPorcentaje_iva.ReadOnly = True
        Me.dgcPorcentaje_iva.Width = 70
        '
        'dgcPorcentaje_bonificacion
        '
        Me.dgcPorcentaje_bonificacion.DataPropertyName = "PORCENTAJE_BONIFICACION"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Format = "###,##0.00"
        Me.dgcPorcentaje_bonificacion.DefaultCellStyle = DataGridViewCellStyle35
        Me.dgcPorcentaje_bonificacion.HeaderText = "% BONIFICACION"
        Me.dgcPorcentaje_bonificacion.Name = "dgcPorcentaje_bonificacion"
        Me.dgcPorcentaje_bonificacion.ReadOnly = True
        '
        'Column15
        '
        Me.Column15.DataPropertyName = "IMPORTE_BONIFICACION"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle36.Format = "#,###,##0.00"
        Me.Column15.DefaultCellStyle = DataGridViewCellStyle36
        Me.Column15.HeaderText = "$ BONIFCACION"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "IMPORTE_TOTAL"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.Format = "#,###,##0.00"
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle37
        Me.Column5.HeaderText = "IMPORTE TOTAL"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 150
        '
        'dgcImporte_total_neto
        '
        Me.dgcImporte_total_neto.DataPropertyName = "IMPORTE_GRAVADO"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "#,###,##0.0000"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.dgcImporte_total_neto.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgcImporte_total_neto.HeaderText = "IMPORTE GRAVADO"
        Me.dgcImporte_total_neto.Name = "dgcImporte_total_neto"
        Me.dgcImporte_total_neto.ReadOnly = True
        Me.dgcImporte_total_neto.Width = 150
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "IMPORTE_EXENTO"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "#,###,##0.00"
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle15
        Me.Column1.HeaderText = "IMPORTE EXENTO"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 150
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "IMPORTE_NO_GRAVADO"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "#,###,##0.00"
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle16
        Me.Column2.HeaderText = "IMPORTE NO GRAVADO"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 150
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "IMPORTE_IVA"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "#,###,##0.00##"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle17
        Me.Column3.HeaderText = "IMPORTE IVA"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 150
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "IMPORTE_IMPUESTOS_INTERNOS"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "#,###,##0.00##"
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column4.HeaderText = "IMPORTE IMPUESTOS INTERNOS"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 200
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "IMPORTE_IMPUESTO_ICLYGN"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "#,###,##0.00##"
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle18
        Me.Column7.HeaderText = "IMPORTE IMPUESTO ICLYGN"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 200
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "IMPORTE_IMPUESTO_TH"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "#,###,##0.00##"
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle19
        Me.Column8.HeaderText = "IMPORTE IMPUESTO TH"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 150
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "#,###,##0.00"
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle20
        Me.Column6.HeaderText = "IMPORTE PERCEPCION IVA_NO_CATEGORIZADO"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 250
        '
        'dgcCantidad_remitida
        '
        Me.dgcCantidad_remitida.DataPropertyName = "CANTIDAD_REMITIDO"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "#,###,##0.00##"
        Me.dgcCantidad_remitida.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgcCantidad_remitida.HeaderText = "CANTIDAD REMITIDA"
        Me.dgcCantidad_remitida.Name = "dgcCantidad_remitida"
        Me.dgcCantidad_remitida.ReadOnly = True
        Me.dgcCantidad_remitida.Width = 150
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "CANTIDAD_ANULADO"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "#,###,##0.00##"
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column9.HeaderText = "CANTIDAD ANULADA"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 150
        '
        'dgcCodigo_actividad
        '
        Me.dgcCodigo_actividad.DataPropertyName = "CODIGO_ACTIVIDAD"
        Me.dgcCodigo_actividad.HeaderText = "CODIGO ACTIVIDAD"
        Me.dgcCodigo_actividad.Name = "dgcCodigo_actividad"
        Me.dgcCodigo_actividad.ReadOnly = True
        Me.dgcCodigo_actividad.Visible = False
        Me.dgcCodigo_actividad.Width = 150
        '
        'dgcPorcentaje_impuesto_interno
        '
        Me.dgcPorcentaje_impuesto_interno.DataPropertyName = "PORCENTAJE_IMPUESTO_INTERNO"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "#,###,##0.00"
        Me.dgcPorcentaje_impuesto_interno.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgcPorcentaje_impuesto_interno.HeaderText = "PORCENTAJE_IMPUESTO_INTERNO"
        Me.dgcPorcentaje_impuesto_interno.Name = "dgcPorcentaje_impuesto_interno"
        Me.dgcPorcentaje_impuesto_interno.ReadOnly = True
        Me.dgcPorcentaje_impuesto_interno.Visible = False
        Me.dgcPorcentaje_impuesto_interno.Width = 200
        '
        'dgcImpuesto_interno_fijo
        '
        Me.dgcImpuesto_interno_fijo.DataPropertyName = "IMPUESTO_INTERNO_FIJO"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "#,###,##0.00"
        Me.dgcImpuesto_interno_fijo.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgcImpuesto_interno_fijo.HeaderText = "IMPUESTO_INTERNO_FIJO"
        Me.dgcImpuesto_interno_fijo.Name = "dgcImpuesto_interno_fijo"
        Me.dgcImpuesto_interno_fijo.ReadOnly = True
        Me.dgcImpuesto_interno_fijo.Width = 200
        '
        'dgcImporte_impuesto_iclygn
        '
        Me.dgcImporte_impuesto_iclygn.DataPropertyName = "IMPORTE_IMPUESTO_ICLYGN"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "#,###,##0.00"
        Me.dgcImporte_impuesto_iclygn.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgcImporte_impuesto_iclygn.HeaderText = "IMPUESTO_ICLYGN"
        Me.dgcImporte_impuesto_iclygn.Name = "dgcImporte_impuesto_iclygn"
        Me.dgcImporte_impuesto_iclygn.ReadOnly = True
        Me.dgcImporte_impuesto_iclygn.Visible = False
        Me.dgcImporte_impuesto_iclygn.Width = 200
        '
        'dgcImporte_impuesto_th
        '
        Me.dgcImporte_impuesto_th.DataPropertyName = "IMPORTE_IMPUESTO_TH"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "#,###,##0.00"
        Me.dgcImporte_impuesto_th.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgcImporte_impuesto_th.HeaderText = "IMPUESTO_TH"
        Me.dgcImporte_impuesto_th.Name = "dgcImporte_impuesto_th"
        Me.dgcImporte_impuesto_th.ReadOnly = True
        Me.dgcImporte_impuesto_th.Visible = False
        Me.dgcImporte_impuesto_th.Width = 200
        '
        'Column14
        '
        Me.Column14.DataPropertyName = "IMPORTE_DESCUENTO"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "#,###,##0.00"
        Me.Column14.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column14.HeaderText = "IMPORTE DESCUENTO"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Width = 160
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "PRECIO_COMPRA"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "#,###,##0.00##"
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column10.HeaderText = "PRECIO COMPRA"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 130
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "FECHA_PRECIO_COMPRA"
        DataGridViewCellStyle10.Format = "dd/MM/yyyy"
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column11.HeaderText = "FECHA PRECIO"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Width = 130
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "PRECIO_TABLA_ITEMS"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "#,###,##0.00##"
        Me.Column13.DefaultCellStyle = DataGridViewCellStyle22
        Me.Column13.HeaderText = "PRECIO TABLA ITEMS"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Width = 130
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "CODIGO_ACTIVIDAD"
        Me.Column12.HeaderText = "CODIGO ACTIVIDAD"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Width = 120
        '
        'Column17
        '
        Me.Column17.DataPropertyName = "DESCRIPCION_ACTIVIDAD"
        Me.Column17.HeaderText = "DESCRIPCION ACTIVIDAD"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        Me.Column17.Width = 300
        '
        'Column18
        '
        Me.Column18.DataPropertyName = "NUMERO_LOTE"
        Me.Column18.HeaderText = "STOCK - Nº LOTE"
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 508)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1092, 22)
        Me.StatusStrip1.TabIndex = 19
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 17)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'frmMovimientosVentasNotaDebitoDiferenciaPrecios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1092, 530)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.dg)
        Me.Name = "frmMovimientosVentasNotaDebitoDiferenciaPrecios"
        Me.Text = "Càlculo importe por diferencia de precios"
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents dgcNumero_local As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRegistro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRenglon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_unidad_medida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_unidad_medida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_final As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_porcentaje_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_bonificacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total_neto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad_remitida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo_actividad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_impuesto_interno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImpuesto_interno_fijo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_impuesto_iclygn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_impuesto_th As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
End Class
