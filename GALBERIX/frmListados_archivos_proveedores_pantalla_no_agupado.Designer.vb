<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_archivos_proveedores_pantalla_no_agupado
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
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RegistrosToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcNumero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_condicion_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_insc_iibb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCondicion_venta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_casa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPiso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcLocalidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcProvincia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTelefono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcMail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcF_alta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcF_modi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.RegistrosToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'RegistrosToolStripStatusLabel
        '
        Me.RegistrosToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.RegistrosToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.RegistrosToolStripStatusLabel.Name = "RegistrosToolStripStatusLabel"
        Me.RegistrosToolStripStatusLabel.Size = New System.Drawing.Size(80, 19)
        Me.RegistrosToolStripStatusLabel.Text = "Registros:      "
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
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcNumero, Me.dgcNombre, Me.Column1, Me.dgcNumero_documento, Me.dgcDescripcion_condicion_iva, Me.dgcNumero_insc_iibb, Me.dgcCondicion_venta, Me.dgcCalle, Me.dgcNumero_casa, Me.dgcPiso, Me.dgcDpto, Me.dgcLocalidad, Me.dgcCP, Me.dgcProvincia, Me.dgcTelefono, Me.dgcMail, Me.dgcF_alta, Me.dgcF_modi, Me.dgcUsuario})
        Me.dg.Location = New System.Drawing.Point(0, 36)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.Size = New System.Drawing.Size(984, 499)
        Me.dg.TabIndex = 0
        '
        'dgcNumero
        '
        Me.dgcNumero.DataPropertyName = "NUMERO"
        Me.dgcNumero.HeaderText = "NUMERO"
        Me.dgcNumero.Name = "dgcNumero"
        Me.dgcNumero.ReadOnly = True
        '
        'dgcNombre
        '
        Me.dgcNombre.DataPropertyName = "NOMBRE"
        Me.dgcNombre.DividerWidth = 1
        Me.dgcNombre.HeaderText = "NOMBRE"
        Me.dgcNombre.Name = "dgcNombre"
        Me.dgcNombre.ReadOnly = True
        Me.dgcNombre.Width = 200
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "DESCRIPCION_TIPO_DOCUMENTO"
        Me.Column1.HeaderText = "TIPO DOCUMENTO"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'dgcNumero_documento
        '
        Me.dgcNumero_documento.DataPropertyName = "NUMERO_DOCUMENTO"
        Me.dgcNumero_documento.FillWeight = 130.0!
        Me.dgcNumero_documento.HeaderText = "NUMERO DOCUMENTO"
        Me.dgcNumero_documento.Name = "dgcNumero_documento"
        Me.dgcNumero_documento.ReadOnly = True
        Me.dgcNumero_documento.Width = 160
        '
        'dgcDescripcion_condicion_iva
        '
        Me.dgcDescripcion_condicion_iva.DataPropertyName = "DESCRIPCION_CONDICION_IVA"
        Me.dgcDescripcion_condicion_iva.HeaderText = "CONDICION IVA"
        Me.dgcDescripcion_condicion_iva.Name = "dgcDescripcion_condicion_iva"
        Me.dgcDescripcion_condicion_iva.ReadOnly = True
        Me.dgcDescripcion_condicion_iva.Width = 180
        '
        'dgcNumero_insc_iibb
        '
        Me.dgcNumero_insc_iibb.DataPropertyName = "NUMERO_INSCIIBB"
        Me.dgcNumero_insc_iibb.HeaderText = "Nº INSC. IIBB"
        Me.dgcNumero_insc_iibb.Name = "dgcNumero_insc_iibb"
        Me.dgcNumero_insc_iibb.ReadOnly = True
        '
        'dgcCondicion_venta
        '
        Me.dgcCondicion_venta.DataPropertyName = "DESCRIPCION_CONDICION_VENTA"
        Me.dgcCondicion_venta.HeaderText = "CONDICION VENTA"
        Me.dgcCondicion_venta.Name = "dgcCondicion_venta"
        Me.dgcCondicion_venta.ReadOnly = True
        Me.dgcCondicion_venta.Width = 200
        '
        'dgcCalle
        '
        Me.dgcCalle.DataPropertyName = "CALLE"
        Me.dgcCalle.HeaderText = "CALLE"
        Me.dgcCalle.Name = "dgcCalle"
        Me.dgcCalle.ReadOnly = True
        Me.dgcCalle.Width = 250
        '
        'dgcNumero_casa
        '
        Me.dgcNumero_casa.DataPropertyName = "NUMERO_CASA"
        Me.dgcNumero_casa.HeaderText = "Nº CASA"
        Me.dgcNumero_casa.Name = "dgcNumero_casa"
        Me.dgcNumero_casa.ReadOnly = True
        '
        'dgcPiso
        '
        Me.dgcPiso.DataPropertyName = "PISO"
        Me.dgcPiso.HeaderText = "PISO"
        Me.dgcPiso.Name = "dgcPiso"
        Me.dgcPiso.ReadOnly = True
        '
        'dgcDpto
        '
        Me.dgcDpto.DataPropertyName = "DPTO"
        Me.dgcDpto.HeaderText = "DPTO"
        Me.dgcDpto.Name = "dgcDpto"
        Me.dgcDpto.ReadOnly = True
        '
        'dgcLocalidad
        '
        Me.dgcLocalidad.DataPropertyName = "LOCALIDAD"
        Me.dgcLocalidad.HeaderText = "LOCALIDAD"
        Me.dgcLocalidad.Name = "dgcLocalidad"
        Me.dgcLocalidad.ReadOnly = True
        Me.dgcLocalidad.Width = 200
        '
        'dgcCP
        '
        Me.dgcCP.DataPropertyName = "CP"
        Me.dgcCP.HeaderText = "CP"
        Me.dgcCP.Name = "dgcCP"
        Me.dgcCP.ReadOnly = True
        '
        'dgcProvincia
        '
        Me.dgcProvincia.DataPropertyName = "NOMBRE_PROVINCIA"
        Me.dgcProvincia.HeaderText = "PROVINCIA"
        Me.dgcProvincia.Name = "dgcProvincia"
        Me.dgcProvincia.ReadOnly = True
        Me.dgcProvincia.Width = 150
        '
        'dgcTelefono
        '
        Me.dgcTelefono.DataPropertyName = "TE"
        Me.dgcTelefono.HeaderText = "TELEFONOS"
        Me.dgcTelefono.Name = "dgcTelefono"
        Me.dgcTelefono.ReadOnly = True
        Me.dgcTelefono.Width = 250
        '
        'dgcMail
        '
        Me.dgcMail.DataPropertyName = "MAIL"
        Me.dgcMail.HeaderText = "E-MAIL"
        Me.dgcMail.Name = "dgcMail"
        Me.dgcMail.ReadOnly = True
        Me.dgcMail.Width = 300
        '
        'dgcF_alta
        '
        Me.dgcF_alta.DataPropertyName = "F_ALTA"
        DataGridViewCellStyle2.Format = "d"
        Me.dgcF_alta.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgcF_alta.HeaderText = "F.ALTA"
        Me.dgcF_alta.Name = "dgcF_alta"
        Me.dgcF_alta.ReadOnly = True
        '
        'dgcF_modi
        '
        Me.dgcF_modi.DataPropertyName = "F_MODI"
        DataGridViewCellStyle3.Format = "d"
        Me.dgcF_modi.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgcF_modi.HeaderText = "F.MODIF."
        Me.dgcF_modi.Name = "dgcF_modi"
        Me.dgcF_modi.ReadOnly = True
        '
        'dgcUsuario
        '
        Me.dgcUsuario.DataPropertyName = "USUARIO"
        Me.dgcUsuario.HeaderText = "USUARIO"
        Me.dgcUsuario.Name = "dgcUsuario"
        Me.dgcUsuario.ReadOnly = True
        Me.dgcUsuario.Width = 200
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
        Me.txtTitulo.Size = New System.Drawing.Size(984, 37)
        Me.txtTitulo.TabIndex = 4
        Me.txtTitulo.Text = "LISTADO DE PROVEEDORES NO AGRUPADO"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(0, 700)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalir.TabIndex = 139
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'frmListados_archivos_proveedores_pantalla_no_agupado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(984, 562)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "frmListados_archivos_proveedores_pantalla_no_agupado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Listado de proveedores no agrupado"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RegistrosToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents dgcNumero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_documento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_condicion_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_insc_iibb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCondicion_venta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_casa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPiso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcLocalidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcProvincia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTelefono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcMail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcF_alta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcF_modi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcUsuario As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
