<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_tesoreria_pagos_cheque_propio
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_tesoreria_pagos_cheque_propio))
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
        Me.txtCodigo_banco = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.txtCodigo_cuenta = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTipo_clausula = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTipo_entrega_cheque = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdBuscar_codigo_banco = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNumero_cheque
        '
        Me.txtNumero_cheque.Location = New System.Drawing.Point(170, 71)
        Me.txtNumero_cheque.MaxLength = 20
        Me.txtNumero_cheque.Name = "txtNumero_cheque"
        Me.txtNumero_cheque.Size = New System.Drawing.Size(387, 20)
        Me.txtNumero_cheque.TabIndex = 100
        Me.ToolTip1.SetToolTip(Me.txtNumero_cheque, "Este dato identifica al cheque por lo que su número en conjunto con Banco deben s" &
        "er únicos.")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(14, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 13)
        Me.Label7.TabIndex = 10087
        Me.Label7.Text = "Nº DE CHEQUE"
        '
        'txtFecha_emision
        '
        Me.txtFecha_emision.Location = New System.Drawing.Point(170, 156)
        Me.txtFecha_emision.Mask = "00/00/0000"
        Me.txtFecha_emision.Name = "txtFecha_emision"
        Me.txtFecha_emision.Size = New System.Drawing.Size(76, 20)
        Me.txtFecha_emision.TabIndex = 130
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(14, 159)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 13)
        Me.Label9.TabIndex = 10095
        Me.Label9.Text = "FECHA EMISION"
        '
        'txtFecha_cobro
        '
        Me.txtFecha_cobro.Location = New System.Drawing.Point(170, 182)
        Me.txtFecha_cobro.Mask = "00/00/0000"
        Me.txtFecha_cobro.Name = "txtFecha_cobro"
        Me.txtFecha_cobro.Size = New System.Drawing.Size(76, 20)
        Me.txtFecha_cobro.TabIndex = 140
        Me.ToolTip1.SetToolTip(Me.txtFecha_cobro, "La fecha de cobro se establece en aquellos cheques a plazo.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(14, 185)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 10097
        Me.Label2.Text = "FECHA COBRO"
        '
        'txtImporte
        '
        Me.txtImporte.Location = New System.Drawing.Point(170, 207)
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.Size = New System.Drawing.Size(108, 20)
        Me.txtImporte.TabIndex = 150
        Me.txtImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(14, 211)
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
        Me.cmdCancelar.Location = New System.Drawing.Point(495, 8)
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
        Me.cmdAceptar.Location = New System.Drawing.Point(389, 8)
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
        Me.Panel1.Location = New System.Drawing.Point(0, 268)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(607, 48)
        Me.Panel1.TabIndex = 1000
        '
        'txtCodigo_banco
        '
        Me.txtCodigo_banco.FormattingEnabled = True
        Me.txtCodigo_banco.Location = New System.Drawing.Point(170, 46)
        Me.txtCodigo_banco.Name = "txtCodigo_banco"
        Me.txtCodigo_banco.Size = New System.Drawing.Size(387, 21)
        Me.txtCodigo_banco.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(14, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 10100
        Me.Label1.Text = "BANCO"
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
        Me.txtTitulo.Size = New System.Drawing.Size(607, 30)
        Me.txtTitulo.TabIndex = 10106
        Me.txtTitulo.Text = "CHEQUE PROPIO"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCodigo_cuenta
        '
        Me.txtCodigo_cuenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_cuenta.FormattingEnabled = True
        Me.txtCodigo_cuenta.Location = New System.Drawing.Point(170, 233)
        Me.txtCodigo_cuenta.Name = "txtCodigo_cuenta"
        Me.txtCodigo_cuenta.Size = New System.Drawing.Size(387, 21)
        Me.txtCodigo_cuenta.TabIndex = 180
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(14, 236)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 13)
        Me.Label4.TabIndex = 10108
        Me.Label4.Text = "CUENTA DE TESORERIA"
        '
        'txtTipo_clausula
        '
        Me.txtTipo_clausula.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_clausula.FormattingEnabled = True
        Me.txtTipo_clausula.Location = New System.Drawing.Point(170, 98)
        Me.txtTipo_clausula.Name = "txtTipo_clausula"
        Me.txtTipo_clausula.Size = New System.Drawing.Size(387, 21)
        Me.txtTipo_clausula.TabIndex = 110
        Me.ToolTip1.SetToolTip(Me.txtTipo_clausula, "Tenga en cuenta que es un dato entre 1 y 2 para el régimen de información de la yerba" &
        " mate SF 160.")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(14, 101)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 10111
        Me.Label6.Text = "CLAUSULA"
        '
        'txtTipo_entrega_cheque
        '
        Me.txtTipo_entrega_cheque.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_entrega_cheque.FormattingEnabled = True
        Me.txtTipo_entrega_cheque.Location = New System.Drawing.Point(170, 127)
        Me.txtTipo_entrega_cheque.Name = "txtTipo_entrega_cheque"
        Me.txtTipo_entrega_cheque.Size = New System.Drawing.Size(387, 21)
        Me.txtTipo_entrega_cheque.TabIndex = 120
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(14, 130)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 13)
        Me.Label8.TabIndex = 10113
        Me.Label8.Text = "FORMA DE ENTREGA"
        '
        'cmdBuscar_codigo_banco
        '
        Me.cmdBuscar_codigo_banco.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscar_codigo_banco.BackgroundImage = CType(resources.GetObject("cmdBuscar_codigo_banco.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscar_codigo_banco.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscar_codigo_banco.FlatAppearance.BorderSize = 0
        Me.cmdBuscar_codigo_banco.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar_codigo_banco.ImageKey = "(ninguno)"
        Me.cmdBuscar_codigo_banco.Location = New System.Drawing.Point(563, 47)
        Me.cmdBuscar_codigo_banco.Name = "cmdBuscar_codigo_banco"
        Me.cmdBuscar_codigo_banco.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_codigo_banco.TabIndex = 10124
        Me.cmdBuscar_codigo_banco.TabStop = False
        Me.cmdBuscar_codigo_banco.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 316)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(607, 24)
        Me.StatusStrip1.TabIndex = 10125
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(55, 19)
        Me.ToolStripStatusLabel1.Text = "ESC  Salir"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(465, 19)
        Me.ToolStripStatusLabel2.Text = "El banco, sucursal y nº de cuenta cte de a debitar fue establecido en el medio de " &
    "pago."
        '
        'frmMovimientos_tesoreria_pagos_cheque_propio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(607, 340)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdBuscar_codigo_banco)
        Me.Controls.Add(Me.txtTipo_entrega_cheque)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtTipo_clausula)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCodigo_cuenta)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.txtCodigo_banco)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtImporte)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtFecha_cobro)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFecha_emision)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtNumero_cheque)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "frmMovimientos_tesoreria_pagos_cheque_propio"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cheque propio"
        Me.Panel1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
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
    Friend WithEvents txtCodigo_banco As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_cuenta As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_clausula As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_entrega_cheque As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscar_codigo_banco As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents ToolTip1 As ToolTip
End Class
