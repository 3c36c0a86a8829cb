<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_movimientos_tesoreria_mayor2_pantalla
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
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.dg2 = New System.Windows.Forms.DataGridView()
        Me.dgcFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcComprobante_tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2Comprobante_letra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcComprobante_numero1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2Comprobante_numero2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_debe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_haber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc2Saldo_acumulado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_comprobante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.dgc1Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Saldo_inicial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Debe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Haber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Relleno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RegistrosToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TituloToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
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
        'dg2
        '
        Me.dg2.AllowUserToAddRows = False
        Me.dg2.AllowUserToDeleteRows = False
        Me.dg2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg2.BackgroundColor = System.Drawing.Color.White
        Me.dg2.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcFecha, Me.dgcComprobante_tipo, Me.dgc2Comprobante_letra, Me.dgcComprobante_numero1, Me.dgc2Comprobante_numero2, Me.dgcNombre, Me.dgcImporte_debe, Me.dgcImporte_haber, Me.dgc2Saldo_acumulado, Me.dgcDetalle, Me.dgcDescripcion_comprobante})
        Me.dg2.Location = New System.Drawing.Point(0, 241)
        Me.dg2.Name = "dg2"
        Me.dg2.ReadOnly = True
        Me.dg2.Size = New System.Drawing.Size(980, 294)
        Me.dg2.TabIndex = 120
        '
        'dgcFecha
        '
        Me.dgcFecha.DataPropertyName = "FECHA"
        DataGridViewCellStyle8.Format = "d"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.dgcFecha.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgcFecha.Frozen = True
        Me.dgcFecha.HeaderText = "FECHA"
        Me.dgcFecha.Name = "dgcFecha"
        Me.dgcFecha.ReadOnly = True
        '
        'dgcComprobante_tipo
        '
        Me.dgcComprobante_tipo.DataPropertyName = "COMPROBANTE_TIPO"
        Me.dgcComprobante_tipo.Frozen = True
        Me.dgcComprobante_tipo.HeaderText = "TIPO COMPROBANTE"
        Me.dgcComprobante_tipo.Name = "dgcComprobante_tipo"
        Me.dgcComprobante_tipo.ReadOnly = True
        Me.dgcComprobante_tipo.Width = 200
        '
        'dgc2Comprobante_letra
        '
        Me.dgc2Comprobante_letra.DataPropertyName = "COMPROBANTE_LETRA"
        Me.dgc2Comprobante_letra.Frozen = True
        Me.dgc2Comprobante_letra.HeaderText = "LETRA"
        Me.dgc2Comprobante_letra.Name = "dgc2Comprobante_letra"
        Me.dgc2Comprobante_letra.ReadOnly = True
        Me.dgc2Comprobante_letra.Width = 80
        '
        'dgcComprobante_numero1
        '
        Me.dgcComprobante_numero1.DataPropertyName = "COMPROBANTE_NUMERO1"
        DataGridViewCellStyle9.Format = "00000"
        Me.dgcComprobante_numero1.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgcComprobante_numero1.Frozen = True
        Me.dgcComprobante_numero1.HeaderText = "PUNTO VENTA"
        Me.dgcComprobante_numero1.Name = "dgcComprobante_numero1"
        Me.dgcComprobante_numero1.ReadOnly = True
        Me.dgcComprobante_numero1.Width = 125
        '
        'dgc2Comprobante_numero2
        '
        Me.dgc2Comprobante_numero2.DataPropertyName = "COMPROBANTE_NUMERO2"
        DataGridViewCellStyle10.Format = "00000000"
        Me.dgc2Comprobante_numero2.DefaultCellStyle = DataGridViewCellStyle10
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
        Me.dgcNombre.Width = 250
        '
        'dgcImporte_debe
        '
        Me.dgcImporte_debe.DataPropertyName = "IMPORTE_DEBE"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "#,###,##0.00;-#,###,##0.00; ;"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.dgcImporte_debe.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgcImporte_debe.HeaderText = "DEBE"
        Me.dgcImporte_debe.Name = "dgcImporte_debe"
        Me.dgcImporte_debe.ReadOnly = True
        '
        'dgcImporte_haber
        '
        Me.dgcImporte_haber.DataPropertyName = "IMPORTE_HABER"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "#,###,##0.00;-#,###,##0.00; ;"
        Me.dgcImporte_haber.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgcImporte_haber.HeaderText = "HABER"
        Me.dgcImporte_haber.Name = "dgcImporte_haber"
        Me.dgcImporte_haber.ReadOnly = True
        '
        'dgc2Saldo_acumulado
        '
        Me.dgc2Saldo_acumulado.DataPropertyName = "SALDO_ACUMULADO"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "#,###,###,##0.00"
        Me.dgc2Saldo_acumulado.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgc2Saldo_acumulado.HeaderText = "SALDO ACUMULADO"
        Me.dgc2Saldo_acumulado.Name = "dgc2Saldo_acumulado"
        Me.dgc2Saldo_acumulado.ReadOnly = True
        '
        'dgcDetalle
        '
        Me.dgcDetalle.DataPropertyName = "DETALLE"
        Me.dgcDetalle.HeaderText = "DETALLE"
        Me.dgcDetalle.Name = "dgcDetalle"
        Me.dgcDetalle.ReadOnly = True
        Me.dgcDetalle.Width = 200
        '
        'dgcDescripcion_comprobante
        '
        Me.dgcDescripcion_comprobante.DataPropertyName = "DESCRIPCION_ASIENTO"
        Me.dgcDescripcion_comprobante.HeaderText = "DESCRIPCION COMPROBANTE"
        Me.dgcDescripcion_comprobante.Name = "dgcDescripcion_comprobante"
        Me.dgcDescripcion_comprobante.ReadOnly = True
        Me.dgcDescripcion_comprobante.Width = 300
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(0, 217)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(984, 23)
        Me.Label8.TabIndex = 177
        Me.Label8.Text = "MAYOR"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(0, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(984, 23)
        Me.Label2.TabIndex = 181
        Me.Label2.Text = "CUENTAS"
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
        Me.dg1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dg1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgc1Codigo, Me.dgc1Descripcion, Me.dgc1Saldo_inicial, Me.dgc1Debe, Me.dgc1Haber, Me.dgc1Saldo, Me.dgc1Relleno})
        Me.dg1.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg1.DefaultCellStyle = DataGridViewCellStyle3
        Me.dg1.Location = New System.Drawing.Point(0, 56)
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
        Me.dg1.Size = New System.Drawing.Size(980, 158)
        Me.dg1.TabIndex = 10074
        '
        'dgc1Codigo
        '
        Me.dgc1Codigo.DataPropertyName = "CODIGO"
        Me.dgc1Codigo.HeaderText = "CODIGO"
        Me.dgc1Codigo.Name = "dgc1Codigo"
        Me.dgc1Codigo.ReadOnly = True
        '
        'dgc1Descripcion
        '
        Me.dgc1Descripcion.DataPropertyName = "DESCRIPCION"
        Me.dgc1Descripcion.FillWeight = 130.0!
        Me.dgc1Descripcion.HeaderText = "DESCRIPCION"
        Me.dgc1Descripcion.Name = "dgc1Descripcion"
        Me.dgc1Descripcion.ReadOnly = True
        Me.dgc1Descripcion.Width = 300
        '
        'dgc1Saldo_inicial
        '
        Me.dgc1Saldo_inicial.DataPropertyName = "IMPORTE_SALDO_INICIAL"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "#,###,##0.00"
        Me.dgc1Saldo_inicial.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgc1Saldo_inicial.HeaderText = "SALDO INICIAL"
        Me.dgc1Saldo_inicial.Name = "dgc1Saldo_inicial"
        Me.dgc1Saldo_inicial.ReadOnly = True
        '
        'dgc1Debe
        '
        Me.dgc1Debe.DataPropertyName = "IMPORTE_DEBE"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "#,###,##0.00"
        Me.dgc1Debe.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgc1Debe.HeaderText = "DEBE"
        Me.dgc1Debe.Name = "dgc1Debe"
        Me.dgc1Debe.ReadOnly = True
        '
        'dgc1Haber
        '
        Me.dgc1Haber.DataPropertyName = "IMPORTE_HABER"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "#,###,##0.00"
        Me.dgc1Haber.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgc1Haber.HeaderText = "HABER"
        Me.dgc1Haber.Name = "dgc1Haber"
        Me.dgc1Haber.ReadOnly = True
        '
        'dgc1Saldo
        '
        Me.dgc1Saldo.DataPropertyName = "IMPORTE_SALDO"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "#,###,##0.00"
        Me.dgc1Saldo.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgc1Saldo.HeaderText = "SALDO"
        Me.dgc1Saldo.Name = "dgc1Saldo"
        Me.dgc1Saldo.ReadOnly = True
        '
        'dgc1Relleno
        '
        Me.dgc1Relleno.HeaderText = ""
        Me.dgc1Relleno.Name = "dgc1Relleno"
        Me.dgc1Relleno.ReadOnly = True
        Me.dgc1Relleno.Width = 10000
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
        Me.Label19.TabIndex = 10081
        Me.Label19.Text = "LISTADO DE MAYORES DE TESORERIA"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.RegistrosToolStripStatusLabel, Me.TituloToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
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
        Me.RegistrosToolStripStatusLabel.Size = New System.Drawing.Size(76, 19)
        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS: "
        '
        'TituloToolStripStatusLabel
        '
        Me.TituloToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TituloToolStripStatusLabel.Name = "TituloToolStripStatusLabel"
        Me.TituloToolStripStatusLabel.Size = New System.Drawing.Size(235, 19)
        Me.TituloToolStripStatusLabel.Text = "                                                                        " & _
            "    "
        '
        'frmListados_movimientos_tesoreria_mayor2_pantalla
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(984, 562)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.dg2)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.dg1)
        Me.Name = "frmListados_movimientos_tesoreria_mayor2_pantalla"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Listado de mayores de tesorería"
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents dg2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RegistrosToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TituloToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dgc1Codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc1Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc1Saldo_inicial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc1Debe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc1Haber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc1Saldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc1Relleno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcComprobante_tipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2Comprobante_letra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcComprobante_numero1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2Comprobante_numero2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_debe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_haber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgc2Saldo_acumulado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_comprobante As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
