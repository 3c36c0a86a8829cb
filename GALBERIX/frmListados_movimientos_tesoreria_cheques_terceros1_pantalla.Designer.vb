<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_movimientos_tesoreria_cheques_terceros1_pantalla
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
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ESCToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RegistrosToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RegistrosTotalToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TotalToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcIngreso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNombre_banco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_cheque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFecha_emision = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFecha_cobro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgcImporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_movimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_comprobante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcComprobante_numero1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcComprobante_numero2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_comprobante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(0, 670)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalir.TabIndex = 10090
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ESCToolStripStatusLabel, Me.RegistrosToolStripStatusLabel, Me.RegistrosTotalToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.TotalToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 508)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
        Me.StatusStrip1.TabIndex = 10119
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ESCToolStripStatusLabel
        '
        Me.ESCToolStripStatusLabel.AutoSize = False
        Me.ESCToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ESCToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ESCToolStripStatusLabel.Name = "ESCToolStripStatusLabel"
        Me.ESCToolStripStatusLabel.Size = New System.Drawing.Size(72, 19)
        Me.ESCToolStripStatusLabel.Text = "ESC -> Salir"
        '
        'RegistrosToolStripStatusLabel
        '
        Me.RegistrosToolStripStatusLabel.AutoSize = False
        Me.RegistrosToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.RegistrosToolStripStatusLabel.Name = "RegistrosToolStripStatusLabel"
        Me.RegistrosToolStripStatusLabel.Size = New System.Drawing.Size(72, 19)
        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS:"
        '
        'RegistrosTotalToolStripStatusLabel1
        '
        Me.RegistrosTotalToolStripStatusLabel1.AutoSize = False
        Me.RegistrosTotalToolStripStatusLabel1.BackColor = System.Drawing.Color.White
        Me.RegistrosTotalToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.RegistrosTotalToolStripStatusLabel1.Name = "RegistrosTotalToolStripStatusLabel1"
        Me.RegistrosTotalToolStripStatusLabel1.Size = New System.Drawing.Size(100, 19)
        Me.RegistrosTotalToolStripStatusLabel1.Text = "0.00"
        Me.RegistrosTotalToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.AutoSize = False
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(72, 19)
        Me.ToolStripStatusLabel2.Text = "REGISTROS:"
        '
        'TotalToolStripStatusLabel1
        '
        Me.TotalToolStripStatusLabel1.AutoSize = False
        Me.TotalToolStripStatusLabel1.BackColor = System.Drawing.Color.White
        Me.TotalToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TotalToolStripStatusLabel1.Name = "TotalToolStripStatusLabel1"
        Me.TotalToolStripStatusLabel1.Size = New System.Drawing.Size(100, 19)
        Me.TotalToolStripStatusLabel1.Text = "0.00"
        Me.TotalToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg.ColumnHeadersHeight = 21
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcIngreso, Me.dgcNombre_banco, Me.dgcNumero_cheque, Me.dgcFecha_emision, Me.dgcFecha_cobro, Me.dgcNombre, Me.Column4, Me.dgcImporte, Me.Column5, Me.Column6, Me.Column1, Me.dgcTipo_movimiento, Me.dgcDescripcion_tipo_comprobante, Me.dgcComprobante_numero1, Me.dgcComprobante_numero2, Me.dgcDescripcion_comprobante, Me.Column3, Me.Column2, Me.Column7})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg.EnableHeadersVisualStyles = False
        Me.dg.Location = New System.Drawing.Point(0, 0)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dg.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dg.Size = New System.Drawing.Size(980, 505)
        Me.dg.TabIndex = 10120
        '
        'dgcIngreso
        '
        Me.dgcIngreso.DataPropertyName = "FECHA_COMPROBANTE"
        DataGridViewCellStyle4.Format = "dd/MM/yyyy"
        Me.dgcIngreso.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgcIngreso.HeaderText = "FECHA COMPROBANTE"
        Me.dgcIngreso.Name = "dgcIngreso"
        Me.dgcIngreso.ReadOnly = True
        Me.dgcIngreso.Width = 160
        '
        'dgcNombre_banco
        '
        Me.dgcNombre_banco.DataPropertyName = "BANCO"
        Me.dgcNombre_banco.HeaderText = "BANCO"
        Me.dgcNombre_banco.Name = "dgcNombre_banco"
        Me.dgcNombre_banco.ReadOnly = True
        Me.dgcNombre_banco.Width = 150
        '
        'dgcNumero_cheque
        '
        Me.dgcNumero_cheque.DataPropertyName = "NUMERO_CHEQUE"
        Me.dgcNumero_cheque.HeaderText = "NUMERO"
        Me.dgcNumero_cheque.Name = "dgcNumero_cheque"
        Me.dgcNumero_cheque.ReadOnly = True
        Me.dgcNumero_cheque.Width = 80
        '
        'dgcFecha_emision
        '
        Me.dgcFecha_emision.DataPropertyName = "FECHA_EMISION"
        DataGridViewCellStyle5.Format = "dd/MM/yyyy"
        Me.dgcFecha_emision.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgcFecha_emision.HeaderText = "FECHA EMISION"
        Me.dgcFecha_emision.Name = "dgcFecha_emision"
        Me.dgcFecha_emision.ReadOnly = True
        Me.dgcFecha_emision.Width = 120
        '
        'dgcFecha_cobro
        '
        Me.dgcFecha_cobro.DataPropertyName = "FECHA_COBRO"
        DataGridViewCellStyle6.Format = "dd/MM/yyyy"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.dgcFecha_cobro.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgcFecha_cobro.HeaderText = "FECHA COBRO"
        Me.dgcFecha_cobro.Name = "dgcFecha_cobro"
        Me.dgcFecha_cobro.ReadOnly = True
        Me.dgcFecha_cobro.Width = 120
        '
        'dgcNombre
        '
        Me.dgcNombre.DataPropertyName = "NOMBRE_COMPROBANTE"
        Me.dgcNombre.HeaderText = "EMISOR"
        Me.dgcNombre.Name = "dgcNombre"
        Me.dgcNombre.ReadOnly = True
        Me.dgcNombre.Width = 200
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "HABILITADO_PARA_PAGO"
        Me.Column4.HeaderText = "ADMITE PAGO"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column4.Width = 120
        '
        'dgcImporte
        '
        Me.dgcImporte.DataPropertyName = "MONTO"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "#,###,##0.00"
        Me.dgcImporte.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgcImporte.HeaderText = "IMPORTE"
        Me.dgcImporte.Name = "dgcImporte"
        Me.dgcImporte.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "CODIGO_CUENTA"
        Me.Column5.HeaderText = "CODIGO CUENTA"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 130
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "DESCRIPCION_CUENTA"
        Me.Column6.HeaderText = "NOMBRE CUENTA"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 200
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "ESTADO"
        Me.Column1.HeaderText = "ESTADO"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 150
        '
        'dgcTipo_movimiento
        '
        Me.dgcTipo_movimiento.DataPropertyName = "DESCRIPCION_TIPO_MOVIMIENTO"
        Me.dgcTipo_movimiento.HeaderText = "MOVIMIENTO"
        Me.dgcTipo_movimiento.Name = "dgcTipo_movimiento"
        Me.dgcTipo_movimiento.ReadOnly = True
        Me.dgcTipo_movimiento.Width = 150
        '
        'dgcDescripcion_tipo_comprobante
        '
        Me.dgcDescripcion_tipo_comprobante.DataPropertyName = "COMPROBANTE_TIPO"
        Me.dgcDescripcion_tipo_comprobante.HeaderText = "TIPO DE COMPROBANTE"
        Me.dgcDescripcion_tipo_comprobante.Name = "dgcDescripcion_tipo_comprobante"
        Me.dgcDescripcion_tipo_comprobante.ReadOnly = True
        Me.dgcDescripcion_tipo_comprobante.Width = 200
        '
        'dgcComprobante_numero1
        '
        Me.dgcComprobante_numero1.DataPropertyName = "COMPROBANTE_NUMERO1"
        DataGridViewCellStyle8.Format = "00000"
        Me.dgcComprobante_numero1.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgcComprobante_numero1.HeaderText = "PUNTO VENTA"
        Me.dgcComprobante_numero1.Name = "dgcComprobante_numero1"
        Me.dgcComprobante_numero1.ReadOnly = True
        Me.dgcComprobante_numero1.Width = 125
        '
        'dgcComprobante_numero2
        '
        Me.dgcComprobante_numero2.DataPropertyName = "COMPROBANTE_NUMERO2"
        DataGridViewCellStyle9.Format = "00000000"
        Me.dgcComprobante_numero2.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgcComprobante_numero2.HeaderText = "NUMERO"
        Me.dgcComprobante_numero2.Name = "dgcComprobante_numero2"
        Me.dgcComprobante_numero2.ReadOnly = True
        '
        'dgcDescripcion_comprobante
        '
        Me.dgcDescripcion_comprobante.DataPropertyName = "DESCRIPCION_COMPROBANTE"
        Me.dgcDescripcion_comprobante.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion_comprobante.Name = "dgcDescripcion_comprobante"
        Me.dgcDescripcion_comprobante.ReadOnly = True
        Me.dgcDescripcion_comprobante.Width = 250
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "NUMERO_COMPROBANTE_RECEPTOR_CHEQUE_PASADO"
        Me.Column3.HeaderText = "Nº CBTE RECEPTOR"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 200
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "NOMBRE_RECEPTOR_CHEQUE_PASADO"
        Me.Column2.HeaderText = "NOMBRE RECEPTOR"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 200
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "FECHA_ENDOSO"
        DataGridViewCellStyle10.Format = "dd/MM/yyyy"
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column7.HeaderText = "FECHA ENDOSO"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 130
        '
        'frmListados_movimientos_tesoreria_cheques_terceros1_pantalla
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(984, 532)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmdSalir)
        Me.Name = "frmListados_movimientos_tesoreria_cheques_terceros1_pantalla"
        Me.Text = "Cheques de terceros"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ESCToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RegistrosToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents RegistrosTotalToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TotalToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dgcIngreso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNombre_banco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_cheque As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha_emision As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha_cobro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgcImporte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_movimiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_comprobante As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcComprobante_numero1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcComprobante_numero2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_comprobante As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
