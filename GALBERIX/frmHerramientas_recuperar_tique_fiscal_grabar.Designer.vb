<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHerramientas_recuperar_tique_fiscal_grabar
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
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdRecuperarCAE = New System.Windows.Forms.Button()
        Me.txtDescripcion_tipo_comprobante = New System.Windows.Forms.Label()
        Me.txtNumero_comprobante = New System.Windows.Forms.Label()
        Me.txtNumero_punto_venta = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtNumero_cliente = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCondicion_iva = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtFecha = New System.Windows.Forms.Label()
        Me.txtTipo_comprobante = New System.Windows.Forms.Label()
        Me.CachedcrRecibo1 = New GALBERIX.CachedcrReciboX()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LogToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(710, 14)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(111, 28)
        Me.cmdCancelar.TabIndex = 6
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdRecuperarCAE)
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Location = New System.Drawing.Point(0, 294)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(840, 53)
        Me.Panel1.TabIndex = 10
        '
        'cmdRecuperarCAE
        '
        Me.cmdRecuperarCAE.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRecuperarCAE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRecuperarCAE.Location = New System.Drawing.Point(583, 14)
        Me.cmdRecuperarCAE.Name = "cmdRecuperarCAE"
        Me.cmdRecuperarCAE.Size = New System.Drawing.Size(121, 28)
        Me.cmdRecuperarCAE.TabIndex = 104
        Me.cmdRecuperarCAE.Text = "&Recuperar registro"
        Me.cmdRecuperarCAE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRecuperarCAE.UseVisualStyleBackColor = True
        '
        'txtDescripcion_tipo_comprobante
        '
        Me.txtDescripcion_tipo_comprobante.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtDescripcion_tipo_comprobante.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtDescripcion_tipo_comprobante.ForeColor = System.Drawing.Color.Navy
        Me.txtDescripcion_tipo_comprobante.Location = New System.Drawing.Point(177, 122)
        Me.txtDescripcion_tipo_comprobante.Name = "txtDescripcion_tipo_comprobante"
        Me.txtDescripcion_tipo_comprobante.Size = New System.Drawing.Size(515, 23)
        Me.txtDescripcion_tipo_comprobante.TabIndex = 25
        Me.txtDescripcion_tipo_comprobante.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumero_comprobante
        '
        Me.txtNumero_comprobante.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtNumero_comprobante.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNumero_comprobante.ForeColor = System.Drawing.Color.Navy
        Me.txtNumero_comprobante.Location = New System.Drawing.Point(747, 122)
        Me.txtNumero_comprobante.Name = "txtNumero_comprobante"
        Me.txtNumero_comprobante.Size = New System.Drawing.Size(73, 23)
        Me.txtNumero_comprobante.TabIndex = 24
        Me.txtNumero_comprobante.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNumero_punto_venta
        '
        Me.txtNumero_punto_venta.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtNumero_punto_venta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNumero_punto_venta.ForeColor = System.Drawing.Color.Navy
        Me.txtNumero_punto_venta.Location = New System.Drawing.Point(698, 122)
        Me.txtNumero_punto_venta.Name = "txtNumero_punto_venta"
        Me.txtNumero_punto_venta.Size = New System.Drawing.Size(45, 23)
        Me.txtNumero_punto_venta.TabIndex = 23
        Me.txtNumero_punto_venta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(12, 159)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 13)
        Me.Label14.TabIndex = 10103
        Me.Label14.Text = "Nº DE CLIENTE"
        '
        'txtNumero_cliente
        '
        Me.txtNumero_cliente.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtNumero_cliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNumero_cliente.ForeColor = System.Drawing.Color.Navy
        Me.txtNumero_cliente.Location = New System.Drawing.Point(177, 154)
        Me.txtNumero_cliente.Name = "txtNumero_cliente"
        Me.txtNumero_cliente.Size = New System.Drawing.Size(643, 23)
        Me.txtNumero_cliente.TabIndex = 10104
        Me.txtNumero_cliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNombre
        '
        Me.txtNombre.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNombre.ForeColor = System.Drawing.Color.Navy
        Me.txtNombre.Location = New System.Drawing.Point(177, 186)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(643, 23)
        Me.txtNombre.TabIndex = 10106
        Me.txtNombre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(12, 191)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(147, 13)
        Me.Label5.TabIndex = 10107
        Me.Label5.Text = "NOMBRE O RAZON SOCIAL"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(12, 223)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 13)
        Me.Label6.TabIndex = 10108
        Me.Label6.Text = "CONDICION IVA"
        '
        'txtCondicion_iva
        '
        Me.txtCondicion_iva.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtCondicion_iva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCondicion_iva.ForeColor = System.Drawing.Color.Navy
        Me.txtCondicion_iva.Location = New System.Drawing.Point(177, 218)
        Me.txtCondicion_iva.Name = "txtCondicion_iva"
        Me.txtCondicion_iva.Size = New System.Drawing.Size(643, 23)
        Me.txtCondicion_iva.TabIndex = 10109
        Me.txtCondicion_iva.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(12, 256)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 10110
        Me.Label4.Text = "TOTAL"
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal.ForeColor = System.Drawing.Color.Navy
        Me.txtTotal.Location = New System.Drawing.Point(177, 251)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(643, 23)
        Me.txtTotal.TabIndex = 10111
        Me.txtTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(12, 127)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(161, 13)
        Me.Label9.TabIndex = 10112
        Me.Label9.Text = "TIPO Y Nº DE COMPROBANTE"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(12, 95)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 13)
        Me.Label10.TabIndex = 10113
        Me.Label10.Text = "FECHA"
        '
        'txtFecha
        '
        Me.txtFecha.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtFecha.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtFecha.ForeColor = System.Drawing.Color.Navy
        Me.txtFecha.Location = New System.Drawing.Point(177, 90)
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(111, 23)
        Me.txtFecha.TabIndex = 10114
        Me.txtFecha.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTipo_comprobante
        '
        Me.txtTipo_comprobante.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTipo_comprobante.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtTipo_comprobante.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTipo_comprobante.ForeColor = System.Drawing.Color.Navy
        Me.txtTipo_comprobante.Location = New System.Drawing.Point(294, 90)
        Me.txtTipo_comprobante.Name = "txtTipo_comprobante"
        Me.txtTipo_comprobante.Size = New System.Drawing.Size(526, 23)
        Me.txtTipo_comprobante.TabIndex = 10115
        Me.txtTipo_comprobante.Text = "TIPO_COMPROBANTE (NO VISIBLE)"
        Me.txtTipo_comprobante.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtTipo_comprobante.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.LogToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 344)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(840, 24)
        Me.StatusStrip1.TabIndex = 10116
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(72, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'LogToolStripStatusLabel
        '
        Me.LogToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.LogToolStripStatusLabel.Name = "LogToolStripStatusLabel"
        Me.LogToolStripStatusLabel.Size = New System.Drawing.Size(55, 19)
        Me.LogToolStripStatusLabel.Text = "                "
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(808, 34)
        Me.Label2.TabIndex = 10117
        Me.Label2.Text = "Recupere el registro únicamente luego de haber constatado que está en la memoria " & _
            "fiscal. Una vez recuperado, el comprobante aparece en sus ventas de la forma hab" & _
            "itual."
        '
        'frmHerramientas_recuperar_tique_fiscal_grabar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(840, 368)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtTipo_comprobante)
        Me.Controls.Add(Me.txtFecha)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtCondicion_iva)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.txtNumero_cliente)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtDescripcion_tipo_comprobante)
        Me.Controls.Add(Me.txtNumero_comprobante)
        Me.Controls.Add(Me.txtNumero_punto_venta)
        Me.Name = "frmHerramientas_recuperar_tique_fiscal_grabar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Recuperar tique"
        Me.Panel1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtDescripcion_tipo_comprobante As System.Windows.Forms.Label
    Friend WithEvents txtNumero_comprobante As System.Windows.Forms.Label
    Friend WithEvents txtNumero_punto_venta As System.Windows.Forms.Label
    Friend WithEvents cmdRecuperarCAE As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_cliente As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCondicion_iva As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtFecha As System.Windows.Forms.Label
    Friend WithEvents txtTipo_comprobante As System.Windows.Forms.Label
    Friend WithEvents CachedcrRecibo1 As CachedcrReciboX
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LogToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
