<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuscar_items_venta_sin_precio1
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
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtTipo_porcentaje_iva = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCodigo_familia = New System.Windows.Forms.TextBox()
        Me.cmdBuscarFamilia = New System.Windows.Forms.Button()
        Me.txtDescripcion_familia = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtCodigo_barra = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCodigo_compra = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkItemVenta = New System.Windows.Forms.CheckBox()
        Me.chkItemMateriaPrima = New System.Windows.Forms.CheckBox()
        Me.chkNo_enviar_a_balanzas = New System.Windows.Forms.CheckBox()
        Me.chkEnviar_a_balanzas = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkInactivos = New System.Windows.Forms.CheckBox()
        Me.chkActivos = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDescripcion
        '
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Location = New System.Drawing.Point(135, 116)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(463, 20)
        Me.txtDescripcion.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(11, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "DESCRIPCION"
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(135, 83)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(12, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "CODIGO"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 527)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(613, 55)
        Me.Panel1.TabIndex = 15
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(493, 15)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(105, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAceptar.Location = New System.Drawing.Point(382, 15)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(105, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'txtTipo_porcentaje_iva
        '
        Me.txtTipo_porcentaje_iva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_porcentaje_iva.FormattingEnabled = True
        Me.txtTipo_porcentaje_iva.Location = New System.Drawing.Point(135, 215)
        Me.txtTipo_porcentaje_iva.Name = "txtTipo_porcentaje_iva"
        Me.txtTipo_porcentaje_iva.Size = New System.Drawing.Size(463, 21)
        Me.txtTipo_porcentaje_iva.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(12, 218)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 10112
        Me.Label4.Text = "TIPO ALICUOTA"
        '
        'txtCodigo_familia
        '
        Me.txtCodigo_familia.Location = New System.Drawing.Point(135, 152)
        Me.txtCodigo_familia.Name = "txtCodigo_familia"
        Me.txtCodigo_familia.Size = New System.Drawing.Size(66, 20)
        Me.txtCodigo_familia.TabIndex = 2
        '
        'cmdBuscarFamilia
        '
        Me.cmdBuscarFamilia.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarFamilia.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscarFamilia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarFamilia.FlatAppearance.BorderSize = 0
        Me.cmdBuscarFamilia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarFamilia.ImageKey = "CP 09.ico"
        Me.cmdBuscarFamilia.Location = New System.Drawing.Point(205, 152)
        Me.cmdBuscarFamilia.Name = "cmdBuscarFamilia"
        Me.cmdBuscarFamilia.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarFamilia.TabIndex = 10170
        Me.cmdBuscarFamilia.TabStop = False
        Me.cmdBuscarFamilia.UseVisualStyleBackColor = False
        '
        'txtDescripcion_familia
        '
        Me.txtDescripcion_familia.BackColor = System.Drawing.Color.White
        Me.txtDescripcion_familia.Location = New System.Drawing.Point(232, 152)
        Me.txtDescripcion_familia.Name = "txtDescripcion_familia"
        Me.txtDescripcion_familia.Size = New System.Drawing.Size(366, 20)
        Me.txtDescripcion_familia.TabIndex = 10169
        Me.txtDescripcion_familia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(14, 155)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(111, 13)
        Me.Label11.TabIndex = 10168
        Me.Label11.Text = "CODIGO DE FAMILIA"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(14, 183)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(584, 22)
        Me.Label5.TabIndex = 10178
        Me.Label5.Text = "Impuestos"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(613, 46)
        Me.Panel4.TabIndex = 10179
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(60, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 23)
        Me.Label6.TabIndex = 10172
        Me.Label6.Text = "Buscar items"
        '
        'Panel6
        '
        Me.Panel6.BackgroundImage = My.Resources.Resources.CP_09
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.Location = New System.Drawing.Point(18, 5)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(36, 33)
        Me.Panel6.TabIndex = 10171
        '
        'txtCodigo_barra
        '
        Me.txtCodigo_barra.Location = New System.Drawing.Point(135, 280)
        Me.txtCodigo_barra.Name = "txtCodigo_barra"
        Me.txtCodigo_barra.Size = New System.Drawing.Size(112, 20)
        Me.txtCodigo_barra.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(12, 285)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 13)
        Me.Label7.TabIndex = 10181
        Me.Label7.Text = "CODIGO DE BARRA"
        '
        'txtCodigo_compra
        '
        Me.txtCodigo_compra.Location = New System.Drawing.Point(135, 430)
        Me.txtCodigo_compra.Name = "txtCodigo_compra"
        Me.txtCodigo_compra.Size = New System.Drawing.Size(463, 20)
        Me.txtCodigo_compra.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(12, 435)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 13)
        Me.Label9.TabIndex = 10185
        Me.Label9.Text = "CODIGO COMPRA"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(12, 392)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(584, 22)
        Me.Label10.TabIndex = 10186
        Me.Label10.Text = "Código del proveedor"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(12, 470)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(584, 22)
        Me.Label12.TabIndex = 10187
        Me.Label12.Text = "Tipo de Item"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkItemVenta
        '
        Me.chkItemVenta.AutoSize = True
        Me.chkItemVenta.Checked = True
        Me.chkItemVenta.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkItemVenta.ForeColor = System.Drawing.Color.Navy
        Me.chkItemVenta.Location = New System.Drawing.Point(20, 500)
        Me.chkItemVenta.Name = "chkItemVenta"
        Me.chkItemVenta.Size = New System.Drawing.Size(91, 17)
        Me.chkItemVenta.TabIndex = 10
        Me.chkItemVenta.Text = "&Item de venta"
        Me.chkItemVenta.UseVisualStyleBackColor = True
        '
        'chkItemMateriaPrima
        '
        Me.chkItemMateriaPrima.AutoSize = True
        Me.chkItemMateriaPrima.Checked = True
        Me.chkItemMateriaPrima.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkItemMateriaPrima.ForeColor = System.Drawing.Color.Navy
        Me.chkItemMateriaPrima.Location = New System.Drawing.Point(220, 500)
        Me.chkItemMateriaPrima.Name = "chkItemMateriaPrima"
        Me.chkItemMateriaPrima.Size = New System.Drawing.Size(89, 17)
        Me.chkItemMateriaPrima.TabIndex = 11
        Me.chkItemMateriaPrima.Text = "&Materia prima"
        Me.chkItemMateriaPrima.UseVisualStyleBackColor = True
        '
        'chkNo_enviar_a_balanzas
        '
        Me.chkNo_enviar_a_balanzas.AutoSize = True
        Me.chkNo_enviar_a_balanzas.Checked = True
        Me.chkNo_enviar_a_balanzas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNo_enviar_a_balanzas.Location = New System.Drawing.Point(409, 352)
        Me.chkNo_enviar_a_balanzas.Name = "chkNo_enviar_a_balanzas"
        Me.chkNo_enviar_a_balanzas.Size = New System.Drawing.Size(72, 17)
        Me.chkNo_enviar_a_balanzas.TabIndex = 8
        Me.chkNo_enviar_a_balanzas.TabStop = False
        Me.chkNo_enviar_a_balanzas.Text = "&No enviar"
        Me.chkNo_enviar_a_balanzas.UseVisualStyleBackColor = True
        '
        'chkEnviar_a_balanzas
        '
        Me.chkEnviar_a_balanzas.AutoSize = True
        Me.chkEnviar_a_balanzas.Checked = True
        Me.chkEnviar_a_balanzas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnviar_a_balanzas.Location = New System.Drawing.Point(309, 351)
        Me.chkEnviar_a_balanzas.Name = "chkEnviar_a_balanzas"
        Me.chkEnviar_a_balanzas.Size = New System.Drawing.Size(56, 17)
        Me.chkEnviar_a_balanzas.TabIndex = 7
        Me.chkEnviar_a_balanzas.TabStop = False
        Me.chkEnviar_a_balanzas.Text = "&Enviar"
        Me.chkEnviar_a_balanzas.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(306, 316)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(290, 22)
        Me.Label14.TabIndex = 10193
        Me.Label14.Text = "Enviar a balanzas"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkInactivos
        '
        Me.chkInactivos.AutoSize = True
        Me.chkInactivos.Checked = True
        Me.chkInactivos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInactivos.ForeColor = System.Drawing.Color.Navy
        Me.chkInactivos.Location = New System.Drawing.Point(391, 285)
        Me.chkInactivos.Name = "chkInactivos"
        Me.chkInactivos.Size = New System.Drawing.Size(69, 17)
        Me.chkInactivos.TabIndex = 10254
        Me.chkInactivos.TabStop = False
        Me.chkInactivos.Text = "&Inactivos"
        Me.chkInactivos.UseVisualStyleBackColor = True
        '
        'chkActivos
        '
        Me.chkActivos.AutoSize = True
        Me.chkActivos.Checked = True
        Me.chkActivos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActivos.ForeColor = System.Drawing.Color.Navy
        Me.chkActivos.Location = New System.Drawing.Point(312, 285)
        Me.chkActivos.Name = "chkActivos"
        Me.chkActivos.Size = New System.Drawing.Size(61, 17)
        Me.chkActivos.TabIndex = 10253
        Me.chkActivos.TabStop = False
        Me.chkActivos.Text = "&Activos"
        Me.chkActivos.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(309, 251)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(287, 22)
        Me.Label13.TabIndex = 10255
        Me.Label13.Text = "Visibilidad"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(11, 251)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(292, 22)
        Me.Label3.TabIndex = 10256
        Me.Label3.Text = "Código de barras"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmBuscar_items_venta_sin_precio1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(613, 582)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.chkInactivos)
        Me.Controls.Add(Me.chkActivos)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.chkNo_enviar_a_balanzas)
        Me.Controls.Add(Me.chkEnviar_a_balanzas)
        Me.Controls.Add(Me.chkItemVenta)
        Me.Controls.Add(Me.chkItemMateriaPrima)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtCodigo_compra)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtCodigo_barra)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtCodigo_familia)
        Me.Controls.Add(Me.cmdBuscarFamilia)
        Me.Controls.Add(Me.txtDescripcion_familia)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtTipo_porcentaje_iva)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBuscar_items_venta_sin_precio1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Buscar Item de venta"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents txtTipo_porcentaje_iva As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_familia As System.Windows.Forms.TextBox
    Friend WithEvents cmdBuscarFamilia As System.Windows.Forms.Button
    Friend WithEvents txtDescripcion_familia As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtCodigo_barra As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_compra As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkItemVenta As System.Windows.Forms.CheckBox
    Friend WithEvents chkItemMateriaPrima As System.Windows.Forms.CheckBox
    Friend WithEvents chkNo_enviar_a_balanzas As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnviar_a_balanzas As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkInactivos As System.Windows.Forms.CheckBox
    Friend WithEvents chkActivos As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
