<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_valores_ingresos_cheque_tercero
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_valores_ingresos_cheque_tercero))
        Me.txtNumero_cheque = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtFecha_emision = New System.Windows.Forms.MaskedTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtFecha_cobro = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtImporte = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.txtCodigo_cuenta = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkHabilitado_para_pago = New System.Windows.Forms.CheckBox()
        Me.txtTipo_clausula = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdBuscar_codigo_banco = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigo_banco = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtCodigo_sucursal = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNumero_cuenta = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNumero_cheque
        '
        Me.txtNumero_cheque.Location = New System.Drawing.Point(167, 155)
        Me.txtNumero_cheque.MaxLength = 20
        Me.txtNumero_cheque.Name = "txtNumero_cheque"
        Me.txtNumero_cheque.Size = New System.Drawing.Size(165, 20)
        Me.txtNumero_cheque.TabIndex = 200
        Me.ToolTip1.SetToolTip(Me.txtNumero_cheque, resources.GetString("txtNumero_cheque.ToolTip"))
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(17, 158)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 13)
        Me.Label7.TabIndex = 10087
        Me.Label7.Text = "Nº DE CHEQUE"
        '
        'txtFecha_emision
        '
        Me.txtFecha_emision.Location = New System.Drawing.Point(167, 179)
        Me.txtFecha_emision.Mask = "00/00/0000"
        Me.txtFecha_emision.Name = "txtFecha_emision"
        Me.txtFecha_emision.Size = New System.Drawing.Size(76, 20)
        Me.txtFecha_emision.TabIndex = 210
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(17, 182)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 13)
        Me.Label9.TabIndex = 10095
        Me.Label9.Text = "FECHA DE EMISION"
        '
        'txtFecha_cobro
        '
        Me.txtFecha_cobro.Location = New System.Drawing.Point(167, 205)
        Me.txtFecha_cobro.Mask = "00/00/0000"
        Me.txtFecha_cobro.Name = "txtFecha_cobro"
        Me.txtFecha_cobro.Size = New System.Drawing.Size(76, 20)
        Me.txtFecha_cobro.TabIndex = 220
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(17, 208)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 13)
        Me.Label2.TabIndex = 10097
        Me.Label2.Text = "FECHA DE COBRO"
        '
        'txtImporte
        '
        Me.txtImporte.Location = New System.Drawing.Point(167, 232)
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.Size = New System.Drawing.Size(108, 20)
        Me.txtImporte.TabIndex = 500
        Me.txtImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(17, 237)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 10099
        Me.Label3.Text = "IMPORTE"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(471, 8)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAceptar.Location = New System.Drawing.Point(365, 8)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(100, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 316)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(583, 48)
        Me.Panel1.TabIndex = 1000
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(583, 30)
        Me.txtTitulo.TabIndex = 10107
        Me.txtTitulo.Text = "CHEQUE DE TERCEROS"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCodigo_cuenta
        '
        Me.txtCodigo_cuenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_cuenta.FormattingEnabled = True
        Me.txtCodigo_cuenta.Location = New System.Drawing.Point(167, 281)
        Me.txtCodigo_cuenta.Name = "txtCodigo_cuenta"
        Me.txtCodigo_cuenta.Size = New System.Drawing.Size(404, 21)
        Me.txtCodigo_cuenta.TabIndex = 700
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(17, 286)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 13)
        Me.Label4.TabIndex = 10110
        Me.Label4.Text = "CUENTA DE TESORERIA"
        '
        'chkHabilitado_para_pago
        '
        Me.chkHabilitado_para_pago.AutoSize = True
        Me.chkHabilitado_para_pago.Checked = True
        Me.chkHabilitado_para_pago.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHabilitado_para_pago.Location = New System.Drawing.Point(167, 258)
        Me.chkHabilitado_para_pago.Name = "chkHabilitado_para_pago"
        Me.chkHabilitado_para_pago.Size = New System.Drawing.Size(180, 17)
        Me.chkHabilitado_para_pago.TabIndex = 600
        Me.chkHabilitado_para_pago.Text = "&Habilitado para órdenes de pago"
        Me.chkHabilitado_para_pago.UseVisualStyleBackColor = True
        '
        'txtTipo_clausula
        '
        Me.txtTipo_clausula.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_clausula.FormattingEnabled = True
        Me.txtTipo_clausula.Location = New System.Drawing.Point(167, 128)
        Me.txtTipo_clausula.Name = "txtTipo_clausula"
        Me.txtTipo_clausula.Size = New System.Drawing.Size(404, 21)
        Me.txtTipo_clausula.TabIndex = 110
        Me.ToolTip1.SetToolTip(Me.txtTipo_clausula, "No obligatorio salvo que esté obligado a algún régimen de información (como SF 160" & _
        ")")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(17, 131)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 10113
        Me.Label6.Text = "CLAUSULA"
        '
        'cmdBuscar_codigo_banco
        '
        Me.cmdBuscar_codigo_banco.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscar_codigo_banco.BackgroundImage = CType(resources.GetObject("cmdBuscar_codigo_banco.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscar_codigo_banco.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscar_codigo_banco.FlatAppearance.BorderSize = 0
        Me.cmdBuscar_codigo_banco.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar_codigo_banco.ImageKey = "(ninguno)"
        Me.cmdBuscar_codigo_banco.Location = New System.Drawing.Point(551, 56)
        Me.cmdBuscar_codigo_banco.Name = "cmdBuscar_codigo_banco"
        Me.cmdBuscar_codigo_banco.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_codigo_banco.TabIndex = 10126
        Me.cmdBuscar_codigo_banco.TabStop = False
        Me.cmdBuscar_codigo_banco.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(17, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 10125
        Me.Label1.Text = "BANCO"
        '
        'txtCodigo_banco
        '
        Me.txtCodigo_banco.FormattingEnabled = True
        Me.txtCodigo_banco.Location = New System.Drawing.Point(167, 53)
        Me.txtCodigo_banco.Name = "txtCodigo_banco"
        Me.txtCodigo_banco.Size = New System.Drawing.Size(378, 21)
        Me.txtCodigo_banco.TabIndex = 100
        Me.ToolTip1.SetToolTip(Me.txtCodigo_banco, "No obligatorio salvo que esté obligado a algún régimen de información (como SF 160" & _
        ")")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(17, 82)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(110, 13)
        Me.Label34.TabIndex = 10129
        Me.Label34.Text = "CODIGO SUCURSAL"
        '
        'txtCodigo_sucursal
        '
        Me.txtCodigo_sucursal.Location = New System.Drawing.Point(167, 79)
        Me.txtCodigo_sucursal.MaxLength = 10
        Me.txtCodigo_sucursal.Name = "txtCodigo_sucursal"
        Me.txtCodigo_sucursal.Size = New System.Drawing.Size(93, 20)
        Me.txtCodigo_sucursal.TabIndex = 102
        Me.txtCodigo_sucursal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtCodigo_sucursal, "No obligatorio salvo que esté obligado a algún régimen de información (como SF 160" & _
        ")")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(17, 107)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 13)
        Me.Label8.TabIndex = 10131
        Me.Label8.Text = "Nº DE CUENTA"
        '
        'txtNumero_cuenta
        '
        Me.txtNumero_cuenta.Location = New System.Drawing.Point(167, 104)
        Me.txtNumero_cuenta.MaxLength = 22
        Me.txtNumero_cuenta.Name = "txtNumero_cuenta"
        Me.txtNumero_cuenta.Size = New System.Drawing.Size(165, 20)
        Me.txtNumero_cuenta.TabIndex = 103
        Me.txtNumero_cuenta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtNumero_cuenta, "No obligatorio salvo que esté obligado a algún régimen de información (como SF 160" & _
        ")")
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 364)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(583, 24)
        Me.StatusStrip1.TabIndex = 10132
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(541, 19)
        Me.ToolStripStatusLabel2.Text = "Código de banco, sucursal y nº de cuenta es necesario si tiene régimen de informac" & _
        "ión como SF 160."
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 388)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(583, 24)
        Me.StatusStrip2.TabIndex = 10133
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(76, 19)
        Me.ToolStripStatusLabel3.Text = "ESC Cancelar"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(494, 19)
        Me.ToolStripStatusLabel4.Text = "Indique el número de cheque tal como figura identificado en papel, no realice abr" & _
        "eviaturas. "
        '
        'frmMovimientos_valores_ingresos_cheque_tercero
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(583, 412)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtNumero_cuenta)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtCodigo_sucursal)
        Me.Controls.Add(Me.txtCodigo_banco)
        Me.Controls.Add(Me.cmdBuscar_codigo_banco)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTipo_clausula)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.chkHabilitado_para_pago)
        Me.Controls.Add(Me.txtCodigo_cuenta)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtImporte)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtFecha_cobro)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFecha_emision)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtNumero_cheque)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.StatusStrip2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmMovimientos_valores_ingresos_cheque_tercero"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cheque de terceros"
        Me.Panel1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNumero_cheque As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_emision As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_cobro As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtImporte As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_cuenta As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkHabilitado_para_pago As System.Windows.Forms.CheckBox
    Friend WithEvents txtTipo_clausula As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscar_codigo_banco As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_banco As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_sucursal As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_cuenta As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip2 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
End Class
