<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ventas_facturas_anular_cantidad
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
        Me.txtTipo = New System.Windows.Forms.Label()
        Me.txtNumero2 = New System.Windows.Forms.Label()
        Me.txtNumero1 = New System.Windows.Forms.Label()
        Me.txtFecha = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.dgcValido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRenglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_unidad_medida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCantidad_anulado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRelleno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ModificarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTipo
        '
        Me.txtTipo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTipo.BackColor = System.Drawing.Color.White
        Me.txtTipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTipo.ForeColor = System.Drawing.Color.Navy
        Me.txtTipo.Location = New System.Drawing.Point(3, 63)
        Me.txtTipo.Name = "txtTipo"
        Me.txtTipo.Size = New System.Drawing.Size(717, 23)
        Me.txtTipo.TabIndex = 30
        Me.txtTipo.Text = "FACTURA C"
        Me.txtTipo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumero2
        '
        Me.txtNumero2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumero2.BackColor = System.Drawing.Color.White
        Me.txtNumero2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNumero2.ForeColor = System.Drawing.Color.Navy
        Me.txtNumero2.Location = New System.Drawing.Point(775, 63)
        Me.txtNumero2.Name = "txtNumero2"
        Me.txtNumero2.Size = New System.Drawing.Size(103, 23)
        Me.txtNumero2.TabIndex = 29
        Me.txtNumero2.Text = "00000000"
        Me.txtNumero2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNumero1
        '
        Me.txtNumero1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumero1.BackColor = System.Drawing.Color.White
        Me.txtNumero1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNumero1.ForeColor = System.Drawing.Color.Navy
        Me.txtNumero1.Location = New System.Drawing.Point(726, 63)
        Me.txtNumero1.Name = "txtNumero1"
        Me.txtNumero1.Size = New System.Drawing.Size(43, 23)
        Me.txtNumero1.TabIndex = 28
        Me.txtNumero1.Text = "00000"
        Me.txtNumero1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFecha
        '
        Me.txtFecha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFecha.BackColor = System.Drawing.Color.White
        Me.txtFecha.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtFecha.ForeColor = System.Drawing.Color.Navy
        Me.txtFecha.Location = New System.Drawing.Point(884, 63)
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(94, 23)
        Me.txtFecha.TabIndex = 33
        Me.txtFecha.Text = "01/01/2015"
        Me.txtFecha.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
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
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(149, 19)
        Me.ToolStripStatusLabel2.Text = "ENTER -> Anular cantidad"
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
        Me.txtTitulo.Text = "ANULAR CANTIDAD"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcValido, Me.dgcRenglon, Me.dgcCodigo, Me.dgcDescripcion, Me.dgcDescripcion_tipo_unidad_medida, Me.dgcCantidad, Me.Column2, Me.dgcCantidad_anulado, Me.Column3, Me.dgcRelleno})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg1.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg1.GridColor = System.Drawing.SystemColors.ControlLight
        Me.dg1.Location = New System.Drawing.Point(0, 89)
        Me.dg1.MultiSelect = False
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
        Me.dg1.RowHeadersWidth = 30
        Me.dg1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dg1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg1.Size = New System.Drawing.Size(983, 415)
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
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "#,###,##0.00####"
        Me.dgcCantidad.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgcCantidad.HeaderText = "FACTURADO"
        Me.dgcCantidad.Name = "dgcCantidad"
        Me.dgcCantidad.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "CANTIDAD_REMITIDO"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "#,###,##0.00####"
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column2.HeaderText = "REMITIDO"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'dgcCantidad_anulado
        '
        Me.dgcCantidad_anulado.DataPropertyName = "CANTIDAD_ANULADO"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "#,###,##0.00####"
        Me.dgcCantidad_anulado.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgcCantidad_anulado.HeaderText = "ANULADO"
        Me.dgcCantidad_anulado.Name = "dgcCantidad_anulado"
        Me.dgcCantidad_anulado.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "CANTIDAD_FALTA_REMITIR"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "#,###,##0.00####"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle7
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
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModificarToolStripButton, Me.ToolStripSeparator1, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 37)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 10118
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ModificarToolStripButton
        '
        Me.ModificarToolStripButton.Image = My.Resources.Resources.document_edit
        Me.ModificarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarToolStripButton.Name = "ModificarToolStripButton"
        Me.ModificarToolStripButton.Size = New System.Drawing.Size(111, 22)
        Me.ModificarToolStripButton.Text = "&Anular cantidad"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Image = My.Resources.Resources.shell32_221
        Me.SalirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton.Text = "&Salir"
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(0, 700)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalir.TabIndex = 10119
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(0, 507)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(983, 28)
        Me.Label1.TabIndex = 10120
        Me.Label1.Text = "Anular cantidad actua sobre el stock reingresando las cantidades anuladas cuando s" & _
            "e trata de ventas en mostrador y en caso de facturas de remito reduciendo la cant" & _
            "idad sin remito."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmMovimientos_ventas_facturas_anular_cantidad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(984, 562)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtFecha)
        Me.Controls.Add(Me.dg1)
        Me.Controls.Add(Me.txtTipo)
        Me.Controls.Add(Me.txtNumero2)
        Me.Controls.Add(Me.txtNumero1)
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_ventas_facturas_anular_cantidad"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Anular cantidad"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTipo As System.Windows.Forms.Label
    Friend WithEvents txtNumero2 As System.Windows.Forms.Label
    Friend WithEvents txtNumero1 As System.Windows.Forms.Label
    Friend WithEvents txtFecha As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ModificarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents dgcValido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRenglon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_unidad_medida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad_anulado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRelleno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
