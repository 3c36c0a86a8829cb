<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuscar_ventas_presupuestos1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuscar_ventas_presupuestos1))
        Me.txtNumero1 = New System.Windows.Forms.TextBox()
        Me.txtNumero2 = New System.Windows.Forms.TextBox()
        Me.txtNumero_cliente = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNumero_documento = New System.Windows.Forms.TextBox()
        Me.txtTipo_documento = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCondicion_iva = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCondicion_venta = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtNombre_cliente = New System.Windows.Forms.Label()
        Me.chkAnulado = New System.Windows.Forms.CheckBox()
        Me.chkNoanulados = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtFecha_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_desde = New System.Windows.Forms.MaskedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNumero_vendedor = New System.Windows.Forms.ComboBox()
        Me.cmdBuscarCliente = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNumero1
        '
        Me.txtNumero1.Location = New System.Drawing.Point(156, 161)
        Me.txtNumero1.Name = "txtNumero1"
        Me.txtNumero1.Size = New System.Drawing.Size(45, 20)
        Me.txtNumero1.TabIndex = 8
        '
        'txtNumero2
        '
        Me.txtNumero2.Location = New System.Drawing.Point(210, 161)
        Me.txtNumero2.Name = "txtNumero2"
        Me.txtNumero2.Size = New System.Drawing.Size(94, 20)
        Me.txtNumero2.TabIndex = 9
        '
        'txtNumero_cliente
        '
        Me.txtNumero_cliente.Location = New System.Drawing.Point(154, 7)
        Me.txtNumero_cliente.MaxLength = 10
        Me.txtNumero_cliente.Name = "txtNumero_cliente"
        Me.txtNumero_cliente.Size = New System.Drawing.Size(80, 20)
        Me.txtNumero_cliente.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(12, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 10106
        Me.Label5.Text = "Nº DE CLIENTE"
        '
        'txtNumero_documento
        '
        Me.txtNumero_documento.Location = New System.Drawing.Point(154, 64)
        Me.txtNumero_documento.MaxLength = 15
        Me.txtNumero_documento.Name = "txtNumero_documento"
        Me.txtNumero_documento.Size = New System.Drawing.Size(125, 20)
        Me.txtNumero_documento.TabIndex = 2
        '
        'txtTipo_documento
        '
        Me.txtTipo_documento.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipo_documento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_documento.FormattingEnabled = True
        Me.txtTipo_documento.Location = New System.Drawing.Point(285, 64)
        Me.txtTipo_documento.Name = "txtTipo_documento"
        Me.txtTipo_documento.Size = New System.Drawing.Size(265, 21)
        Me.txtTipo_documento.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(12, 66)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 13)
        Me.Label7.TabIndex = 10111
        Me.Label7.Text = "Nº DE DOCUMENTO"
        '
        'txtCondicion_iva
        '
        Me.txtCondicion_iva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCondicion_iva.FormattingEnabled = True
        Me.txtCondicion_iva.Location = New System.Drawing.Point(154, 35)
        Me.txtCondicion_iva.Name = "txtCondicion_iva"
        Me.txtCondicion_iva.Size = New System.Drawing.Size(396, 21)
        Me.txtCondicion_iva.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(12, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 13)
        Me.Label8.TabIndex = 10113
        Me.Label8.Text = "CONDICION IVA"
        '
        'txtCondicion_venta
        '
        Me.txtCondicion_venta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCondicion_venta.FormattingEnabled = True
        Me.txtCondicion_venta.Location = New System.Drawing.Point(156, 192)
        Me.txtCondicion_venta.Name = "txtCondicion_venta"
        Me.txtCondicion_venta.Size = New System.Drawing.Size(394, 21)
        Me.txtCondicion_venta.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(12, 197)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(124, 13)
        Me.Label9.TabIndex = 10115
        Me.Label9.Text = "CONDICION DE VENTA"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(156, 223)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(394, 20)
        Me.txtDescripcion.TabIndex = 16
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(12, 225)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 13)
        Me.Label15.TabIndex = 10126
        Me.Label15.Text = "DESCRIPCION"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Location = New System.Drawing.Point(-2, 315)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(562, 50)
        Me.Panel1.TabIndex = 9999
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancelar.Location = New System.Drawing.Point(445, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(110, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAceptar.Location = New System.Drawing.Point(328, 10)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(110, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'txtNombre_cliente
        '
        Me.txtNombre_cliente.BackColor = System.Drawing.Color.Transparent
        Me.txtNombre_cliente.Location = New System.Drawing.Point(285, 7)
        Me.txtNombre_cliente.Name = "txtNombre_cliente"
        Me.txtNombre_cliente.Size = New System.Drawing.Size(265, 20)
        Me.txtNombre_cliente.TabIndex = 10132
        Me.txtNombre_cliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkAnulado
        '
        Me.chkAnulado.AutoSize = True
        Me.chkAnulado.Checked = True
        Me.chkAnulado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAnulado.Location = New System.Drawing.Point(248, 276)
        Me.chkAnulado.Name = "chkAnulado"
        Me.chkAnulado.Size = New System.Drawing.Size(70, 17)
        Me.chkAnulado.TabIndex = 10138
        Me.chkAnulado.TabStop = False
        Me.chkAnulado.Text = "&Anulados"
        Me.chkAnulado.UseVisualStyleBackColor = True
        '
        'chkNoanulados
        '
        Me.chkNoanulados.AutoSize = True
        Me.chkNoanulados.Checked = True
        Me.chkNoanulados.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNoanulados.Location = New System.Drawing.Point(156, 276)
        Me.chkNoanulados.Name = "chkNoanulados"
        Me.chkNoanulados.Size = New System.Drawing.Size(86, 17)
        Me.chkNoanulados.TabIndex = 10139
        Me.chkNoanulados.TabStop = False
        Me.chkNoanulados.Text = "&No anulados"
        Me.chkNoanulados.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(12, 136)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(82, 13)
        Me.Label20.TabIndex = 10140
        Me.Label20.Text = "FECHA DESDE"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(396, 136)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 13)
        Me.Label21.TabIndex = 10144
        Me.Label21.Text = "HASTA"
        '
        'txtFecha_hasta
        '
        Me.txtFecha_hasta.Location = New System.Drawing.Point(472, 133)
        Me.txtFecha_hasta.Mask = "00/00/0000"
        Me.txtFecha_hasta.Name = "txtFecha_hasta"
        Me.txtFecha_hasta.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_hasta.TabIndex = 5
        '
        'txtFecha_desde
        '
        Me.txtFecha_desde.Location = New System.Drawing.Point(156, 133)
        Me.txtFecha_desde.Mask = "00/00/0000"
        Me.txtFecha_desde.Name = "txtFecha_desde"
        Me.txtFecha_desde.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_desde.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(12, 101)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(150, 13)
        Me.Label12.TabIndex = 10148
        Me.Label12.Text = "Datos del comprobante   "
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkGray
        Me.Panel2.Location = New System.Drawing.Point(12, 116)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(540, 1)
        Me.Panel2.TabIndex = 10147
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(12, 165)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 13)
        Me.Label1.TabIndex = 10163
        Me.Label1.Text = "Nº DE COMPROBANTE"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(12, 251)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 10165
        Me.Label2.Text = "VENDEDOR"
        '
        'txtNumero_vendedor
        '
        Me.txtNumero_vendedor.FormattingEnabled = True
        Me.txtNumero_vendedor.Location = New System.Drawing.Point(156, 249)
        Me.txtNumero_vendedor.Name = "txtNumero_vendedor"
        Me.txtNumero_vendedor.Size = New System.Drawing.Size(394, 21)
        Me.txtNumero_vendedor.TabIndex = 18
        '
        'cmdBuscarCliente
        '
        Me.cmdBuscarCliente.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCliente.BackgroundImage = CType(resources.GetObject("cmdBuscarCliente.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCliente.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCliente.ImageKey = "(ninguno)"
        Me.cmdBuscarCliente.Location = New System.Drawing.Point(239, 7)
        Me.cmdBuscarCliente.Name = "cmdBuscarCliente"
        Me.cmdBuscarCliente.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCliente.TabIndex = 10104
        Me.cmdBuscarCliente.TabStop = False
        Me.cmdBuscarCliente.UseVisualStyleBackColor = False
        '
        'frmBuscar_ventas_presupuestos1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(562, 365)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkAnulado)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtNumero_vendedor)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.chkNoanulados)
        Me.Controls.Add(Me.txtCondicion_venta)
        Me.Controls.Add(Me.txtNombre_cliente)
        Me.Controls.Add(Me.txtNumero1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNumero2)
        Me.Controls.Add(Me.cmdBuscarCliente)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtNumero_documento)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtTipo_documento)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtNumero_cliente)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtCondicion_iva)
        Me.Controls.Add(Me.txtFecha_hasta)
        Me.Controls.Add(Me.txtFecha_desde)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmBuscar_ventas_presupuestos1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Buscar presupuesto"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNumero1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero_cliente As System.Windows.Forms.TextBox
    Friend WithEvents cmdBuscarCliente As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_documento As System.Windows.Forms.TextBox
    Friend WithEvents txtTipo_documento As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCondicion_iva As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCondicion_venta As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents txtNombre_cliente As System.Windows.Forms.Label
    Friend WithEvents chkAnulado As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoanulados As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_vendedor As System.Windows.Forms.ComboBox
End Class
