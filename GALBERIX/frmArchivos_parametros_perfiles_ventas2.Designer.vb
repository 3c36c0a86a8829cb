<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_parametros_perfiles_ventas2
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_parametros_perfiles_ventas2))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAplicar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtTipo_control_entrega_factura = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageFacturacion = New System.Windows.Forms.TabPage()
        Me.chkMostrar_dialogo_impuestos = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtMonto_maximo_articulos_varios = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtComentarios_tipo_control_entrega_factura = New System.Windows.Forms.Label()
        Me.chkAdmitir_modificar_impuestos = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageFacturacion.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 525)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(635, 24)
        Me.StatusStrip1.TabIndex = 10079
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
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAplicar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 477)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(635, 48)
        Me.Panel1.TabIndex = 10123
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(523, 8)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAplicar
        '
        Me.cmdAplicar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAplicar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAplicar.Location = New System.Drawing.Point(417, 8)
        Me.cmdAplicar.Name = "cmdAplicar"
        Me.cmdAplicar.Size = New System.Drawing.Size(100, 28)
        Me.cmdAplicar.TabIndex = 0
        Me.cmdAplicar.Text = "&Grabar"
        Me.cmdAplicar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAplicar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(603, 18)
        Me.Label1.TabIndex = 10135
        Me.Label1.Text = "Descripción"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(12, 62)
        Me.txtDescripcion.MaxLength = 100
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(600, 20)
        Me.txtDescripcion.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDescripcion, resources.GetString("txtDescripcion.ToolTip"))
        '
        'txtTipo_control_entrega_factura
        '
        Me.txtTipo_control_entrega_factura.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTipo_control_entrega_factura.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_control_entrega_factura.FormattingEnabled = True
        Me.txtTipo_control_entrega_factura.Location = New System.Drawing.Point(9, 26)
        Me.txtTipo_control_entrega_factura.Name = "txtTipo_control_entrega_factura"
        Me.txtTipo_control_entrega_factura.Size = New System.Drawing.Size(579, 21)
        Me.txtTipo_control_entrega_factura.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPageFacturacion)
        Me.TabControl1.Location = New System.Drawing.Point(12, 95)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(611, 376)
        Me.TabControl1.TabIndex = 1
        Me.TabControl1.TabStop = False
        '
        'TabPageFacturacion
        '
        Me.TabPageFacturacion.Controls.Add(Me.chkMostrar_dialogo_impuestos)
        Me.TabPageFacturacion.Controls.Add(Me.Label6)
        Me.TabPageFacturacion.Controls.Add(Me.Label18)
        Me.TabPageFacturacion.Controls.Add(Me.txtMonto_maximo_articulos_varios)
        Me.TabPageFacturacion.Controls.Add(Me.Label3)
        Me.TabPageFacturacion.Controls.Add(Me.txtComentarios_tipo_control_entrega_factura)
        Me.TabPageFacturacion.Controls.Add(Me.chkAdmitir_modificar_impuestos)
        Me.TabPageFacturacion.Controls.Add(Me.Label5)
        Me.TabPageFacturacion.Controls.Add(Me.txtTipo_control_entrega_factura)
        Me.TabPageFacturacion.Location = New System.Drawing.Point(4, 22)
        Me.TabPageFacturacion.Name = "TabPageFacturacion"
        Me.TabPageFacturacion.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageFacturacion.Size = New System.Drawing.Size(603, 350)
        Me.TabPageFacturacion.TabIndex = 0
        Me.TabPageFacturacion.Text = "Facturación"
        Me.TabPageFacturacion.UseVisualStyleBackColor = True
        '
        'chkMostrar_dialogo_impuestos
        '
        Me.chkMostrar_dialogo_impuestos.AutoSize = True
        Me.chkMostrar_dialogo_impuestos.Location = New System.Drawing.Point(191, 201)
        Me.chkMostrar_dialogo_impuestos.Name = "chkMostrar_dialogo_impuestos"
        Me.chkMostrar_dialogo_impuestos.Size = New System.Drawing.Size(148, 17)
        Me.chkMostrar_dialogo_impuestos.TabIndex = 10182
        Me.chkMostrar_dialogo_impuestos.TabStop = False
        Me.chkMostrar_dialogo_impuestos.Text = "&Mostrar diálogo impuestos"
        Me.chkMostrar_dialogo_impuestos.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(9, 284)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(587, 54)
        Me.Label6.TabIndex = 10181
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(0, 223)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(603, 23)
        Me.Label18.TabIndex = 10180
        Me.Label18.Text = "Monto máximo para artículos con precio 0 (cero)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMonto_maximo_articulos_varios
        '
        Me.txtMonto_maximo_articulos_varios.Location = New System.Drawing.Point(191, 254)
        Me.txtMonto_maximo_articulos_varios.Name = "txtMonto_maximo_articulos_varios"
        Me.txtMonto_maximo_articulos_varios.Size = New System.Drawing.Size(100, 20)
        Me.txtMonto_maximo_articulos_varios.TabIndex = 2
        Me.txtMonto_maximo_articulos_varios.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 257)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(165, 13)
        Me.Label3.TabIndex = 10140
        Me.Label3.Text = "Monto máximo para art. sin precio"
        '
        'txtComentarios_tipo_control_entrega_factura
        '
        Me.txtComentarios_tipo_control_entrega_factura.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtComentarios_tipo_control_entrega_factura.Location = New System.Drawing.Point(9, 50)
        Me.txtComentarios_tipo_control_entrega_factura.Name = "txtComentarios_tipo_control_entrega_factura"
        Me.txtComentarios_tipo_control_entrega_factura.Size = New System.Drawing.Size(579, 139)
        Me.txtComentarios_tipo_control_entrega_factura.TabIndex = 10139
        '
        'chkAdmitir_modificar_impuestos
        '
        Me.chkAdmitir_modificar_impuestos.AutoSize = True
        Me.chkAdmitir_modificar_impuestos.Location = New System.Drawing.Point(9, 201)
        Me.chkAdmitir_modificar_impuestos.Name = "chkAdmitir_modificar_impuestos"
        Me.chkAdmitir_modificar_impuestos.Size = New System.Drawing.Size(152, 17)
        Me.chkAdmitir_modificar_impuestos.TabIndex = 1
        Me.chkAdmitir_modificar_impuestos.Text = "&Admitir modificar impuestos"
        Me.chkAdmitir_modificar_impuestos.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(6, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(597, 20)
        Me.Label5.TabIndex = 10115
        Me.Label5.Text = "Tipo de control de entrega de productos facturados"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(635, 30)
        Me.txtTitulo.TabIndex = 10140
        Me.txtTitulo.Text = "PERFIL DE VENTAS"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmArchivos_parametros_perfiles_ventas2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(635, 549)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txtTitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmArchivos_parametros_perfiles_ventas2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Perfil de venta"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageFacturacion.ResumeLayout(False)
        Me.TabPageFacturacion.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdAplicar As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents txtDescripcion As TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents txtTipo_control_entrega_factura As ComboBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPageFacturacion As TabPage
    Friend WithEvents txtTitulo As Label
    Friend WithEvents chkAdmitir_modificar_impuestos As CheckBox
    Friend WithEvents txtComentarios_tipo_control_entrega_factura As Label
    Friend WithEvents txtMonto_maximo_articulos_varios As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents chkMostrar_dialogo_impuestos As CheckBox
    Friend WithEvents Label5 As Label
End Class
