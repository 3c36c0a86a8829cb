<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMovimientos_ventas_remitos_grabar_transporte
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNombre_conductor = New System.Windows.Forms.TextBox()
        Me.txtNumero_documento_conductor = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTipo_documento_conductor = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtPatente_camion = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPatente_acoplado = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtProvincia_dominio_camion = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtProvincia_dominio_acoplado = New System.Windows.Forms.ComboBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPeso_bruto = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPeso_tara = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtTipo_producto_inym = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtBultos = New System.Windows.Forms.TextBox()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(17, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "NOMBRE DEL CONDUCTOR"
        '
        'txtNombre_conductor
        '
        Me.txtNombre_conductor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre_conductor.Location = New System.Drawing.Point(175, 44)
        Me.txtNombre_conductor.MaxLength = 40
        Me.txtNombre_conductor.Name = "txtNombre_conductor"
        Me.txtNombre_conductor.Size = New System.Drawing.Size(422, 20)
        Me.txtNombre_conductor.TabIndex = 0
        '
        'txtNumero_documento_conductor
        '
        Me.txtNumero_documento_conductor.Location = New System.Drawing.Point(175, 70)
        Me.txtNumero_documento_conductor.MaxLength = 8
        Me.txtNumero_documento_conductor.Name = "txtNumero_documento_conductor"
        Me.txtNumero_documento_conductor.Size = New System.Drawing.Size(125, 20)
        Me.txtNumero_documento_conductor.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(17, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(146, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "NUMERO DE DOCUMENTO"
        '
        'txtTipo_documento_conductor
        '
        Me.txtTipo_documento_conductor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_documento_conductor.FormattingEnabled = True
        Me.txtTipo_documento_conductor.Location = New System.Drawing.Point(304, 70)
        Me.txtTipo_documento_conductor.Name = "txtTipo_documento_conductor"
        Me.txtTipo_documento_conductor.Size = New System.Drawing.Size(293, 21)
        Me.txtTipo_documento_conductor.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(17, 150)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(123, 13)
        Me.Label10.TabIndex = 10169
        Me.Label10.Text = "DOMINIO DEL CAMION"
        '
        'txtPatente_camion
        '
        Me.txtPatente_camion.Location = New System.Drawing.Point(175, 147)
        Me.txtPatente_camion.MaxLength = 12
        Me.txtPatente_camion.Name = "txtPatente_camion"
        Me.txtPatente_camion.Size = New System.Drawing.Size(422, 20)
        Me.txtPatente_camion.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(17, 227)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 13)
        Me.Label1.TabIndex = 10171
        Me.Label1.Text = "DOMINIO DE ACOPLADO"
        '
        'txtPatente_acoplado
        '
        Me.txtPatente_acoplado.Location = New System.Drawing.Point(175, 224)
        Me.txtPatente_acoplado.MaxLength = 12
        Me.txtPatente_acoplado.Name = "txtPatente_acoplado"
        Me.txtPatente_acoplado.Size = New System.Drawing.Size(422, 20)
        Me.txtPatente_acoplado.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(17, 179)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(115, 13)
        Me.Label12.TabIndex = 10172
        Me.Label12.Text = "PROVINCIA DOMINIO"
        '
        'txtProvincia_dominio_camion
        '
        Me.txtProvincia_dominio_camion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtProvincia_dominio_camion.FormattingEnabled = True
        Me.txtProvincia_dominio_camion.Location = New System.Drawing.Point(175, 173)
        Me.txtProvincia_dominio_camion.Name = "txtProvincia_dominio_camion"
        Me.txtProvincia_dominio_camion.Size = New System.Drawing.Size(421, 21)
        Me.txtProvincia_dominio_camion.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(17, 256)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 13)
        Me.Label3.TabIndex = 10174
        Me.Label3.Text = "PROVINCIA DOMINIO"
        '
        'txtProvincia_dominio_acoplado
        '
        Me.txtProvincia_dominio_acoplado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtProvincia_dominio_acoplado.FormattingEnabled = True
        Me.txtProvincia_dominio_acoplado.Location = New System.Drawing.Point(175, 250)
        Me.txtProvincia_dominio_acoplado.Name = "txtProvincia_dominio_acoplado"
        Me.txtProvincia_dominio_acoplado.Size = New System.Drawing.Size(421, 21)
        Me.txtProvincia_dominio_acoplado.TabIndex = 6
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 487)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(609, 24)
        Me.StatusStrip1.TabIndex = 10176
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
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(95, 19)
        Me.ToolStripStatusLabel2.Text = "F12 -> Terminar"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Location = New System.Drawing.Point(0, 441)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(609, 45)
        Me.Panel1.TabIndex = 10177
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(490, 7)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(105, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(379, 7)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(105, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(17, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(579, 23)
        Me.Label8.TabIndex = 10203
        Me.Label8.Text = "Conductor"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(18, 108)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(579, 23)
        Me.Label5.TabIndex = 10204
        Me.Label5.Text = "Camión y acoplado"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(18, 294)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(579, 23)
        Me.Label6.TabIndex = 10205
        Me.Label6.Text = "Peso"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(18, 337)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 13)
        Me.Label7.TabIndex = 10207
        Me.Label7.Text = "PESO BRUTO"
        '
        'txtPeso_bruto
        '
        Me.txtPeso_bruto.Location = New System.Drawing.Point(175, 334)
        Me.txtPeso_bruto.Name = "txtPeso_bruto"
        Me.txtPeso_bruto.Size = New System.Drawing.Size(100, 20)
        Me.txtPeso_bruto.TabIndex = 7
        Me.txtPeso_bruto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(18, 363)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(86, 13)
        Me.Label9.TabIndex = 10209
        Me.Label9.Text = "PESO DE TARA"
        '
        'txtPeso_tara
        '
        Me.txtPeso_tara.Location = New System.Drawing.Point(175, 360)
        Me.txtPeso_tara.Name = "txtPeso_tara"
        Me.txtPeso_tara.Size = New System.Drawing.Size(100, 20)
        Me.txtPeso_tara.TabIndex = 8
        Me.txtPeso_tara.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(18, 390)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 13)
        Me.Label11.TabIndex = 10210
        Me.Label11.Text = "CODIGO INYM"
        '
        'txtTipo_producto_inym
        '
        Me.txtTipo_producto_inym.Location = New System.Drawing.Point(175, 386)
        Me.txtTipo_producto_inym.MaxLength = 1
        Me.txtTipo_producto_inym.Name = "txtTipo_producto_inym"
        Me.txtTipo_producto_inym.Size = New System.Drawing.Size(28, 20)
        Me.txtTipo_producto_inym.TabIndex = 9
        Me.txtTipo_producto_inym.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(434, 341)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 13)
        Me.Label13.TabIndex = 10212
        Me.Label13.Text = "BULTOS"
        '
        'txtBultos
        '
        Me.txtBultos.Location = New System.Drawing.Point(496, 337)
        Me.txtBultos.Name = "txtBultos"
        Me.txtBultos.Size = New System.Drawing.Size(100, 20)
        Me.txtBultos.TabIndex = 10
        Me.txtBultos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmMovimientos_ventas_remitos_grabar_transporte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(609, 511)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtBultos)
        Me.Controls.Add(Me.txtTipo_producto_inym)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtPeso_tara)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtPeso_bruto)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtProvincia_dominio_acoplado)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtProvincia_dominio_camion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPatente_acoplado)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtPatente_camion)
        Me.Controls.Add(Me.txtTipo_documento_conductor)
        Me.Controls.Add(Me.txtNumero_documento_conductor)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNombre_conductor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMovimientos_ventas_remitos_grabar_transporte"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Datos del transporte"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNombre_conductor As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero_documento_conductor As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_documento_conductor As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPatente_camion As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPatente_acoplado As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtProvincia_dominio_camion As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtProvincia_dominio_acoplado As System.Windows.Forms.ComboBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPeso_bruto As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPeso_tara As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_producto_inym As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtBultos As System.Windows.Forms.TextBox
End Class
