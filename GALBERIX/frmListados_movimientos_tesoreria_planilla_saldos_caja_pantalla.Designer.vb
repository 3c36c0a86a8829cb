<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmListados_movimientos_tesoreria_planilla_saldos_caja_pantalla
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.dgcRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_movimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcComprobante_tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcComprobante_letra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcComprobante_numero1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcComprobante_numero2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RegistrosToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TituloToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dg2 = New System.Windows.Forms.DataGridView()
        Me.dgc1Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Saldo_inicial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Debe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Haber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgc1Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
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
        'dg1
        '
        Me.dg1.AllowUserToAddRows = False
        Me.dg1.AllowUserToDeleteRows = False
        Me.dg1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg1.BackgroundColor = System.Drawing.Color.White
        Me.dg1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcRegistro, Me.dgcFecha, Me.dgcTipo_movimiento, Me.dgcComprobante_tipo, Me.dgcComprobante_letra, Me.dgcComprobante_numero1, Me.dgcComprobante_numero2, Me.dgcNombre, Me.Column2, Me.Column3})
        Me.dg1.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg1.DefaultCellStyle = DataGridViewCellStyle21
        Me.dg1.Location = New System.Drawing.Point(-1, 56)
        Me.dg1.Name = "dg1"
        Me.dg1.ReadOnly = True
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg1.RowHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.dg1.Size = New System.Drawing.Size(982, 249)
        Me.dg1.TabIndex = 0
        '
        'dgcRegistro
        '
        Me.dgcRegistro.DataPropertyName = "REGISTRO"
        Me.dgcRegistro.HeaderText = "REGISTRO"
        Me.dgcRegistro.Name = "dgcRegistro"
        Me.dgcRegistro.ReadOnly = True
        '
        'dgcFecha
        '
        Me.dgcFecha.DataPropertyName = "FECHA"
        DataGridViewCellStyle28.Format = "dd/MM/yyyy"
        DataGridViewCellStyle28.NullValue = Nothing
        Me.dgcFecha.DefaultCellStyle = DataGridViewCellStyle28
        Me.dgcFecha.HeaderText = "FECHA"
        Me.dgcFecha.Name = "dgcFecha"
        Me.dgcFecha.ReadOnly = True
        '
        'dgcTipo_movimiento
        '
        Me.dgcTipo_movimiento.DataPropertyName = "TIPO MOVIMIENTO"
        Me.dgcTipo_movimiento.HeaderText = "TIPO MOVIMIENTO"
        Me.dgcTipo_movimiento.Name = "dgcTipo_movimiento"
        Me.dgcTipo_movimiento.ReadOnly = True
        Me.dgcTipo_movimiento.Width = 130
        '
        'dgcComprobante_tipo
        '
        Me.dgcComprobante_tipo.DataPropertyName = "TIPO COMPROBANTE"
        DataGridViewCellStyle29.Format = "00000000"
        Me.dgcComprobante_tipo.DefaultCellStyle = DataGridViewCellStyle29
        Me.dgcComprobante_tipo.HeaderText = "TIPO COMPROBANTE"
        Me.dgcComprobante_tipo.Name = "dgcComprobante_tipo"
        Me.dgcComprobante_tipo.ReadOnly = True
        Me.dgcComprobante_tipo.Width = 200
        '
        'dgcComprobante_letra
        '
        Me.dgcComprobante_letra.DataPropertyName = "LETRA"
        Me.dgcComprobante_letra.HeaderText = "LETRA"
        Me.dgcComprobante_letra.Name = "dgcComprobante_letra"
        Me.dgcComprobante_letra.ReadOnly = True
        '
        'dgcComprobante_numero1
        '
        Me.dgcComprobante_numero1.DataPropertyName = "PUNTO VENTA"
        DataGridViewCellStyle1.Format = "00000"
        Me.dgcComprobante_numero1.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgcComprobante_numero1.HeaderText = "PUNTO VENTA"
        Me.dgcComprobante_numero1.Name = "dgcComprobante_numero1"
        Me.dgcComprobante_numero1.ReadOnly = True
        Me.dgcComprobante_numero1.Width = 130
        '
        'dgcComprobante_numero2
        '
        Me.dgcComprobante_numero2.DataPropertyName = "NUMERO"
        DataGridViewCellStyle2.Format = "00000000"
        Me.dgcComprobante_numero2.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgcComprobante_numero2.HeaderText = "NUMERO"
        Me.dgcComprobante_numero2.Name = "dgcComprobante_numero2"
        Me.dgcComprobante_numero2.ReadOnly = True
        '
        'dgcNombre
        '
        Me.dgcNombre.DataPropertyName = "NOMBRE"
        Me.dgcNombre.HeaderText = "NOMBRE"
        Me.dgcNombre.Name = "dgcNombre"
        Me.dgcNombre.ReadOnly = True
        Me.dgcNombre.Width = 200
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "DESCRIPCION"
        Me.Column2.HeaderText = "DESCRIPCION"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 250
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "TOTAL"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "#,###,##0.00"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column3.HeaderText = "TOTAL"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(0, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(984, 33)
        Me.Label19.TabIndex = 10108
        Me.Label19.Text = "PLANILLA DE SALDOS DE CAJA"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.RegistrosToolStripStatusLabel, Me.TituloToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
        Me.StatusStrip1.TabIndex = 10109
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(62, 19)
        Me.ToolStripStatusLabel1.Text = "ESC->Salir"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(76, 19)
        Me.ToolStripStatusLabel2.Text = "REGISTROS: "
        '
        'RegistrosToolStripStatusLabel
        '
        Me.RegistrosToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.RegistrosToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.RegistrosToolStripStatusLabel.Name = "RegistrosToolStripStatusLabel"
        Me.RegistrosToolStripStatusLabel.Size = New System.Drawing.Size(74, 19)
        Me.RegistrosToolStripStatusLabel.Text = "                   0"
        '
        'TituloToolStripStatusLabel
        '
        Me.TituloToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TituloToolStripStatusLabel.Name = "TituloToolStripStatusLabel"
        Me.TituloToolStripStatusLabel.Size = New System.Drawing.Size(235, 19)
        Me.TituloToolStripStatusLabel.Text = "                                                                           " &
    " "
        '
        'dg2
        '
        Me.dg2.AllowDrop = True
        Me.dg2.AllowUserToAddRows = False
        Me.dg2.AllowUserToDeleteRows = False
        Me.dg2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg2.BackgroundColor = System.Drawing.Color.White
        Me.dg2.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dg2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgc1Codigo, Me.dgc1Descripcion, Me.dgc1Saldo_inicial, Me.dgc1Debe, Me.dgc1Haber, Me.dgc1Saldo})
        Me.dg2.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg2.DefaultCellStyle = DataGridViewCellStyle7
        Me.dg2.Location = New System.Drawing.Point(2, 331)
        Me.dg2.Name = "dg2"
        Me.dg2.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg2.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dg2.Size = New System.Drawing.Size(980, 204)
        Me.dg2.TabIndex = 10110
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
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "#,###,##0.00"
        Me.dgc1Saldo_inicial.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgc1Saldo_inicial.HeaderText = "SALDO INICIAL"
        Me.dgc1Saldo_inicial.Name = "dgc1Saldo_inicial"
        Me.dgc1Saldo_inicial.ReadOnly = True
        '
        'dgc1Debe
        '
        Me.dgc1Debe.DataPropertyName = "IMPORTE_DEBE"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "#,###,##0.00"
        Me.dgc1Debe.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgc1Debe.HeaderText = "DEBE"
        Me.dgc1Debe.Name = "dgc1Debe"
        Me.dgc1Debe.ReadOnly = True
        '
        'dgc1Haber
        '
        Me.dgc1Haber.DataPropertyName = "IMPORTE_HABER"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "#,###,##0.00"
        Me.dgc1Haber.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgc1Haber.HeaderText = "HABER"
        Me.dgc1Haber.Name = "dgc1Haber"
        Me.dgc1Haber.ReadOnly = True
        '
        'dgc1Saldo
        '
        Me.dgc1Saldo.DataPropertyName = "IMPORTE_SALDO_FINAL"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "#,###,##0.00"
        Me.dgc1Saldo.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgc1Saldo.HeaderText = "SALDO FINAL"
        Me.dgc1Saldo.Name = "dgc1Saldo"
        Me.dgc1Saldo.ReadOnly = True
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(-4, 308)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(985, 20)
        Me.Label8.TabIndex = 10135
        Me.Label8.Text = "SALDOS"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(985, 20)
        Me.Label1.TabIndex = 10136
        Me.Label1.Text = "MOVIMIENTOS"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmListados_movimientos_tesoreria_planilla_saldos_caja_pantalla
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(984, 562)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.dg2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.Label19)
        Me.Name = "frmListados_movimientos_tesoreria_planilla_saldos_caja_pantalla"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Libro de saldos de caja"
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdSalir As Button
    Friend WithEvents dg1 As DataGridView
    Friend WithEvents Label19 As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents RegistrosToolStripStatusLabel As ToolStripStatusLabel
    Friend WithEvents TituloToolStripStatusLabel As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents dg2 As DataGridView
    Friend WithEvents dgc1Codigo As DataGridViewTextBoxColumn
    Friend WithEvents dgc1Descripcion As DataGridViewTextBoxColumn
    Friend WithEvents dgc1Saldo_inicial As DataGridViewTextBoxColumn
    Friend WithEvents dgc1Debe As DataGridViewTextBoxColumn
    Friend WithEvents dgc1Haber As DataGridViewTextBoxColumn
    Friend WithEvents dgc1Saldo As DataGridViewTextBoxColumn
    Friend WithEvents Label8 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents dgcRegistro As DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha As DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_movimiento As DataGridViewTextBoxColumn
    Friend WithEvents dgcComprobante_tipo As DataGridViewTextBoxColumn
    Friend WithEvents dgcComprobante_letra As DataGridViewTextBoxColumn
    Friend WithEvents dgcComprobante_numero1 As DataGridViewTextBoxColumn
    Friend WithEvents dgcComprobante_numero2 As DataGridViewTextBoxColumn
    Friend WithEvents dgcNombre As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
End Class
