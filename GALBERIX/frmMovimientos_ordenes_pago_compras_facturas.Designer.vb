<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ordenes_pago_compras_facturas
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
    Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
    Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
    Me.ActualizarToolStripButton1 = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.MarcarTodosToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.SeleccionarNingunoToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
    Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
    Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
    Me.TotalImporteToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
    Me.dtpDesde = New System.Windows.Forms.DateTimePicker()
    Me.dtpHasta = New System.Windows.Forms.DateTimePicker()
    Me.txtFecha_hasta = New System.Windows.Forms.MaskedTextBox()
    Me.txtFecha_desde = New System.Windows.Forms.MaskedTextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.cmdCancelar = New System.Windows.Forms.Button()
    Me.cmdAceptar = New System.Windows.Forms.Button()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.dg = New System.Windows.Forms.DataGridView()
    Me.Column2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.dgcRegistro_factura = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.dgcFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.dgcNumero1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.dgcNumero2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.dgcImporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.ToolStrip1.SuspendLayout()
    Me.StatusStrip1.SuspendLayout()
    Me.Panel1.SuspendLayout()
    CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'ToolStrip1
    '
    Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator5, Me.ActualizarToolStripButton1, Me.ToolStripSeparator2, Me.MarcarTodosToolStripButton, Me.ToolStripSeparator1, Me.SeleccionarNingunoToolStripButton, Me.ToolStripSeparator3})
    Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
    Me.ToolStrip1.Name = "ToolStrip1"
    Me.ToolStrip1.Size = New System.Drawing.Size(990, 25)
    Me.ToolStrip1.TabIndex = 10111
    Me.ToolStrip1.Text = "ToolStrip1"
    '
    'ToolStripSeparator5
    '
    Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
    Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
    '
    'ActualizarToolStripButton1
    '
    Me.ActualizarToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.RefreshArrow_Blue
    Me.ActualizarToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.ActualizarToolStripButton1.Name = "ActualizarToolStripButton1"
    Me.ActualizarToolStripButton1.Size = New System.Drawing.Size(79, 22)
    Me.ActualizarToolStripButton1.Text = "&Actualizar"
    '
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
    '
    'MarcarTodosToolStripButton
    '
    Me.MarcarTodosToolStripButton.Image = Global.GALBERIX.My.Resources.Resources.check
    Me.MarcarTodosToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.MarcarTodosToolStripButton.Name = "MarcarTodosToolStripButton"
    Me.MarcarTodosToolStripButton.Size = New System.Drawing.Size(92, 22)
    Me.MarcarTodosToolStripButton.Text = "&Marcar todo"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
    '
    'SeleccionarNingunoToolStripButton
    '
    Me.SeleccionarNingunoToolStripButton.Image = Global.GALBERIX.My.Resources.Resources.selection
    Me.SeleccionarNingunoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.SeleccionarNingunoToolStripButton.Name = "SeleccionarNingunoToolStripButton"
    Me.SeleccionarNingunoToolStripButton.Size = New System.Drawing.Size(111, 22)
    Me.SeleccionarNingunoToolStripButton.Text = "Desmarcar todo"
    '
    'ToolStripSeparator3
    '
    Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
    Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
    '
    'StatusStrip1
    '
    Me.StatusStrip1.BackColor = System.Drawing.SystemColors.Control
    Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.TotalImporteToolStripStatusLabel})
    Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
    Me.StatusStrip1.Name = "StatusStrip1"
    Me.StatusStrip1.Size = New System.Drawing.Size(990, 24)
    Me.StatusStrip1.TabIndex = 10114
    Me.StatusStrip1.Text = "StatusStrip1"
    '
    'ToolStripStatusLabel1
    '
    Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
    Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
    Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(72, 19)
    Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
    '
    'TotalImporteToolStripStatusLabel
    '
    Me.TotalImporteToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
    Me.TotalImporteToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
    Me.TotalImporteToolStripStatusLabel.Name = "TotalImporteToolStripStatusLabel"
    Me.TotalImporteToolStripStatusLabel.Size = New System.Drawing.Size(133, 19)
    Me.TotalImporteToolStripStatusLabel.Text = "TOTAL IMPORTE: $ 0.00"
    '
    'dtpDesde
    '
    Me.dtpDesde.CustomFormat = "dd/MM/yyyy"
    Me.dtpDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtpDesde.Location = New System.Drawing.Point(152, 105)
    Me.dtpDesde.Name = "dtpDesde"
    Me.dtpDesde.Size = New System.Drawing.Size(19, 20)
    Me.dtpDesde.TabIndex = 10120
    Me.dtpDesde.TabStop = False
    '
    'dtpHasta
    '
    Me.dtpHasta.CustomFormat = "dd/MM/yyyy"
    Me.dtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtpHasta.Location = New System.Drawing.Point(368, 105)
    Me.dtpHasta.Name = "dtpHasta"
    Me.dtpHasta.Size = New System.Drawing.Size(19, 20)
    Me.dtpHasta.TabIndex = 10119
    Me.dtpHasta.TabStop = False
    '
    'txtFecha_hasta
    '
    Me.txtFecha_hasta.Location = New System.Drawing.Point(300, 105)
    Me.txtFecha_hasta.Mask = "00/00/0000"
    Me.txtFecha_hasta.Name = "txtFecha_hasta"
    Me.txtFecha_hasta.Size = New System.Drawing.Size(87, 20)
    Me.txtFecha_hasta.TabIndex = 2
    '
    'txtFecha_desde
    '
    Me.txtFecha_desde.Location = New System.Drawing.Point(84, 105)
    Me.txtFecha_desde.Mask = "00/00/0000"
    Me.txtFecha_desde.Name = "txtFecha_desde"
    Me.txtFecha_desde.Size = New System.Drawing.Size(87, 20)
    Me.txtFecha_desde.TabIndex = 1
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.ForeColor = System.Drawing.Color.Navy
    Me.Label1.Location = New System.Drawing.Point(230, 109)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(43, 13)
    Me.Label1.TabIndex = 10117
    Me.Label1.Text = "HASTA"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.ForeColor = System.Drawing.Color.Navy
    Me.Label4.Location = New System.Drawing.Point(7, 109)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(44, 13)
    Me.Label4.TabIndex = 10116
    Me.Label4.Text = "DESDE"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(7, 39)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(964, 13)
    Me.Label2.TabIndex = 10163
    Me.Label2.Text = "Puede recuperar las liqudiaciones de compra en un determiando período indicando la" & _
    "s fecha desde y hasta. Si no lo establece el sistema recupera todos los registros" & _
    " ..."
    '
    'Panel1
    '
    Me.Panel1.BackColor = System.Drawing.SystemColors.Control
    Me.Panel1.Controls.Add(Me.cmdCancelar)
    Me.Panel1.Controls.Add(Me.cmdAceptar)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel1.Location = New System.Drawing.Point(0, 491)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(990, 47)
    Me.Panel1.TabIndex = 10164
    '
    'cmdCancelar
    '
    Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
    Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCancelar.Location = New System.Drawing.Point(882, 10)
    Me.cmdCancelar.Name = "cmdCancelar"
    Me.cmdCancelar.Size = New System.Drawing.Size(105, 28)
    Me.cmdCancelar.TabIndex = 11
    Me.cmdCancelar.Text = "&Cancelar"
    Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdCancelar.UseVisualStyleBackColor = True
    '
    'cmdAceptar
    '
    Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdAceptar.BackColor = System.Drawing.SystemColors.Control
    Me.cmdAceptar.Location = New System.Drawing.Point(771, 10)
    Me.cmdAceptar.Name = "cmdAceptar"
    Me.cmdAceptar.Size = New System.Drawing.Size(105, 28)
    Me.cmdAceptar.TabIndex = 10
    Me.cmdAceptar.Text = "&Aceptar"
    Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdAceptar.UseVisualStyleBackColor = True
    '
    'Label3
    '
    Me.Label3.BackColor = System.Drawing.SystemColors.Control
    Me.Label3.Location = New System.Drawing.Point(8, 69)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(979, 20)
    Me.Label3.TabIndex = 10170
    Me.Label3.Text = "Período"
    Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'dg
    '
    Me.dg.AllowUserToAddRows = False
    Me.dg.AllowUserToDeleteRows = False
    DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer))
    Me.dg.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
    Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.dg.BackgroundColor = System.Drawing.Color.White
    Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.None
    DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
    Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.dgcRegistro_factura, Me.dgcFecha, Me.Column3, Me.dgcNumero1, Me.dgcNumero2, Me.Column1, Me.dgcImporte, Me.dgcDescripcion})
    Me.dg.Location = New System.Drawing.Point(0, 135)
    Me.dg.Name = "dg"
    Me.dg.RowHeadersWidth = 30
    Me.dg.Size = New System.Drawing.Size(992, 350)
    Me.dg.TabIndex = 10251
    '
    'Column2
    '
    Me.Column2.DataPropertyName = "CHECKED"
    Me.Column2.HeaderText = ""
    Me.Column2.Name = "Column2"
    Me.Column2.Width = 40
    '
    'dgcRegistro_factura
    '
    Me.dgcRegistro_factura.DataPropertyName = "REGISTRO_FACTURA"
    Me.dgcRegistro_factura.HeaderText = "REGISTRO"
    Me.dgcRegistro_factura.Name = "dgcRegistro_factura"
    Me.dgcRegistro_factura.ReadOnly = True
    Me.dgcRegistro_factura.Visible = False
    '
    'dgcFecha
    '
    Me.dgcFecha.DataPropertyName = "FECHA"
    DataGridViewCellStyle2.Format = "d"
    Me.dgcFecha.DefaultCellStyle = DataGridViewCellStyle2
    Me.dgcFecha.HeaderText = "FECHA"
    Me.dgcFecha.Name = "dgcFecha"
    Me.dgcFecha.ReadOnly = True
    '
    'Column3
    '
    Me.Column3.DataPropertyName = "DESCRIPCION_CORTA_TIPO_COMPROBANTE"
    Me.Column3.HeaderText = "TIPO COMPROBANTE"
    Me.Column3.Name = "Column3"
    Me.Column3.ReadOnly = True
    Me.Column3.Width = 130
    '
    'dgcNumero1
    '
    Me.dgcNumero1.DataPropertyName = "NUMERO1"
    DataGridViewCellStyle3.Format = "00000"
    Me.dgcNumero1.DefaultCellStyle = DataGridViewCellStyle3
    Me.dgcNumero1.HeaderText = "PUNTO VENTA"
    Me.dgcNumero1.Name = "dgcNumero1"
    Me.dgcNumero1.ReadOnly = True
    Me.dgcNumero1.Width = 125
    '
    'dgcNumero2
    '
    Me.dgcNumero2.DataPropertyName = "NUMERO2"
    DataGridViewCellStyle4.Format = "00000000"
    Me.dgcNumero2.DefaultCellStyle = DataGridViewCellStyle4
    Me.dgcNumero2.HeaderText = "NUMERO"
    Me.dgcNumero2.Name = "dgcNumero2"
    Me.dgcNumero2.ReadOnly = True
    '
    'Column1
    '
    Me.Column1.DataPropertyName = "IMPORTE_TOTAL"
    DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    DataGridViewCellStyle5.Format = "###,###,##0.00"
    Me.Column1.DefaultCellStyle = DataGridViewCellStyle5
    Me.Column1.HeaderText = "TOTAL"
    Me.Column1.Name = "Column1"
    Me.Column1.ReadOnly = True
    '
    'dgcImporte
    '
    Me.dgcImporte.DataPropertyName = "IMPORTE"
    DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    DataGridViewCellStyle7.Format = "###,###,##0.00"
    Me.dgcImporte.DefaultCellStyle = DataGridViewCellStyle7
    Me.dgcImporte.HeaderText = "IMPORTE"
    Me.dgcImporte.Name = "dgcImporte"
    Me.dgcImporte.ReadOnly = True
    '
    'dgcDescripcion
    '
    Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
    Me.dgcDescripcion.HeaderText = "DESCRIPCION"
    Me.dgcDescripcion.Name = "dgcDescripcion"
    Me.dgcDescripcion.ReadOnly = True
    Me.dgcDescripcion.Width = 10000
    '
    'frmMovimientos_ordenes_pago_facturas
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.CancelButton = Me.cmdCancelar
    Me.ClientSize = New System.Drawing.Size(990, 562)
    Me.Controls.Add(Me.dg)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.dtpDesde)
    Me.Controls.Add(Me.dtpHasta)
    Me.Controls.Add(Me.txtFecha_hasta)
    Me.Controls.Add(Me.txtFecha_desde)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.StatusStrip1)
    Me.Controls.Add(Me.ToolStrip1)
    Me.Name = "frmMovimientos_ordenes_pago_facturas"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Comprobantes de compra"
    Me.ToolStrip1.ResumeLayout(False)
    Me.ToolStrip1.PerformLayout()
    Me.StatusStrip1.ResumeLayout(False)
    Me.StatusStrip1.PerformLayout()
    Me.Panel1.ResumeLayout(False)
    CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MarcarTodosToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeleccionarNingunoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TotalImporteToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFecha_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ActualizarToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgcRegistro_factura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
