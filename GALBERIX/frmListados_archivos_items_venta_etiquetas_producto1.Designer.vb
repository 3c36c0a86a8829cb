<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_archivos_items_venta_etiquetas_producto1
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
        Me.dtpDesde = New System.Windows.Forms.DateTimePicker
        Me.dtpHasta = New System.Windows.Forms.DateTimePicker
        Me.txtFecha_hasta = New System.Windows.Forms.MaskedTextBox
        Me.txtFecha_desde = New System.Windows.Forms.MaskedTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtDescripcion_familia = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtCodigo_familia = New System.Windows.Forms.TextBox
        Me.txtCodigo_hasta = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCodigo_desde = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdCancelar = New System.Windows.Forms.Button
        Me.cmdAceptar = New System.Windows.Forms.Button
        Me.cmdBuscar_codigo_familia = New System.Windows.Forms.Button
        Me.cmdBuscar_codigo_hasta = New System.Windows.Forms.Button
        Me.cmdBuscar_codigo_desde = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtCodigo_gondola = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDescripcion_departamento = New System.Windows.Forms.Label
        Me.cmdBuscarDepartamento = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCodigo_departamento = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtTipo_codigo_barra = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.chkIvaCeroAlcanzado = New System.Windows.Forms.CheckBox
        Me.chkIvaCeroNoAlcanzado = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtpDesde
        '
        Me.dtpDesde.CustomFormat = "dd/MM/yyyy"
        Me.dtpDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDesde.Location = New System.Drawing.Point(224, 254)
        Me.dtpDesde.Name = "dtpDesde"
        Me.dtpDesde.Size = New System.Drawing.Size(19, 20)
        Me.dtpDesde.TabIndex = 10208
        '
        'dtpHasta
        '
        Me.dtpHasta.CustomFormat = "dd/MM/yyyy"
        Me.dtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHasta.Location = New System.Drawing.Point(487, 254)
        Me.dtpHasta.Name = "dtpHasta"
        Me.dtpHasta.Size = New System.Drawing.Size(19, 20)
        Me.dtpHasta.TabIndex = 10207
        '
        'txtFecha_hasta
        '
        Me.txtFecha_hasta.Location = New System.Drawing.Point(386, 254)
        Me.txtFecha_hasta.Mask = "00/00/0000 00:00"
        Me.txtFecha_hasta.Name = "txtFecha_hasta"
        Me.txtFecha_hasta.Size = New System.Drawing.Size(120, 20)
        Me.txtFecha_hasta.TabIndex = 40
        '
        'txtFecha_desde
        '
        Me.txtFecha_desde.Location = New System.Drawing.Point(123, 254)
        Me.txtFecha_desde.Mask = "00/00/0000 00:00"
        Me.txtFecha_desde.Name = "txtFecha_desde"
        Me.txtFecha_desde.Size = New System.Drawing.Size(120, 20)
        Me.txtFecha_desde.TabIndex = 30
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(324, 257)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 10206
        Me.Label9.Text = "HASTA"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(12, 257)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 13)
        Me.Label10.TabIndex = 10205
        Me.Label10.Text = "DESDE"
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Location = New System.Drawing.Point(12, 289)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(600, 23)
        Me.Label7.TabIndex = 10204
        Me.Label7.Text = "Código de Item"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescripcion_familia
        '
        Me.txtDescripcion_familia.Location = New System.Drawing.Point(270, 44)
        Me.txtDescripcion_familia.Name = "txtDescripcion_familia"
        Me.txtDescripcion_familia.Size = New System.Drawing.Size(342, 23)
        Me.txtDescripcion_familia.TabIndex = 10203
        Me.txtDescripcion_familia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(12, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 10201
        Me.Label8.Text = "CODIGO"
        '
        'txtCodigo_familia
        '
        Me.txtCodigo_familia.Location = New System.Drawing.Point(123, 43)
        Me.txtCodigo_familia.Name = "txtCodigo_familia"
        Me.txtCodigo_familia.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_familia.TabIndex = 1
        '
        'txtCodigo_hasta
        '
        Me.txtCodigo_hasta.Location = New System.Drawing.Point(390, 326)
        Me.txtCodigo_hasta.Name = "txtCodigo_hasta"
        Me.txtCodigo_hasta.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_hasta.TabIndex = 60
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(324, 329)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 10196
        Me.Label4.Text = "HASTA"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Location = New System.Drawing.Point(12, 219)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(600, 23)
        Me.Label3.TabIndex = 10195
        Me.Label3.Text = "Fecha/hora de actualización"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(12, 329)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 10194
        Me.Label2.Text = "DESDE"
        '
        'txtCodigo_desde
        '
        Me.txtCodigo_desde.Location = New System.Drawing.Point(123, 326)
        Me.txtCodigo_desde.Name = "txtCodigo_desde"
        Me.txtCodigo_desde.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_desde.TabIndex = 50
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 489)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(640, 53)
        Me.Panel1.TabIndex = 10209
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(523, 13)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(105, 28)
        Me.cmdCancelar.TabIndex = 10111
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAceptar.Location = New System.Drawing.Point(412, 13)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(105, 28)
        Me.cmdAceptar.TabIndex = 10110
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdBuscar_codigo_familia
        '
        Me.cmdBuscar_codigo_familia.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscar_codigo_familia.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscar_codigo_familia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscar_codigo_familia.FlatAppearance.BorderSize = 0
        Me.cmdBuscar_codigo_familia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar_codigo_familia.ImageKey = "CP 09.ico"
        Me.cmdBuscar_codigo_familia.Location = New System.Drawing.Point(229, 43)
        Me.cmdBuscar_codigo_familia.Name = "cmdBuscar_codigo_familia"
        Me.cmdBuscar_codigo_familia.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_codigo_familia.TabIndex = 10202
        Me.cmdBuscar_codigo_familia.TabStop = False
        Me.cmdBuscar_codigo_familia.UseVisualStyleBackColor = False
        '
        'cmdBuscar_codigo_hasta
        '
        Me.cmdBuscar_codigo_hasta.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscar_codigo_hasta.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscar_codigo_hasta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscar_codigo_hasta.FlatAppearance.BorderSize = 0
        Me.cmdBuscar_codigo_hasta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar_codigo_hasta.ImageKey = "CP 09.ico"
        Me.cmdBuscar_codigo_hasta.Location = New System.Drawing.Point(496, 326)
        Me.cmdBuscar_codigo_hasta.Name = "cmdBuscar_codigo_hasta"
        Me.cmdBuscar_codigo_hasta.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_codigo_hasta.TabIndex = 10199
        Me.cmdBuscar_codigo_hasta.TabStop = False
        Me.cmdBuscar_codigo_hasta.UseVisualStyleBackColor = False
        '
        'cmdBuscar_codigo_desde
        '
        Me.cmdBuscar_codigo_desde.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscar_codigo_desde.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscar_codigo_desde.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscar_codigo_desde.FlatAppearance.BorderSize = 0
        Me.cmdBuscar_codigo_desde.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar_codigo_desde.ImageKey = "CP 09.ico"
        Me.cmdBuscar_codigo_desde.Location = New System.Drawing.Point(229, 326)
        Me.cmdBuscar_codigo_desde.Name = "cmdBuscar_codigo_desde"
        Me.cmdBuscar_codigo_desde.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_codigo_desde.TabIndex = 10198
        Me.cmdBuscar_codigo_desde.TabStop = False
        Me.cmdBuscar_codigo_desde.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Location = New System.Drawing.Point(12, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(600, 23)
        Me.Label11.TabIndex = 10210
        Me.Label11.Text = "Familia"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Location = New System.Drawing.Point(12, 360)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(600, 23)
        Me.Label6.TabIndex = 10211
        Me.Label6.Text = "Código de góndola"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(11, 396)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 13)
        Me.Label12.TabIndex = 10213
        Me.Label12.Text = "CODIGO"
        '
        'txtCodigo_gondola
        '
        Me.txtCodigo_gondola.Location = New System.Drawing.Point(122, 393)
        Me.txtCodigo_gondola.Name = "txtCodigo_gondola"
        Me.txtCodigo_gondola.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_gondola.TabIndex = 70
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Location = New System.Drawing.Point(12, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(600, 23)
        Me.Label1.TabIndex = 10214
        Me.Label1.Text = "Departamento"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescripcion_departamento
        '
        Me.txtDescripcion_departamento.Location = New System.Drawing.Point(270, 111)
        Me.txtDescripcion_departamento.Name = "txtDescripcion_departamento"
        Me.txtDescripcion_departamento.Size = New System.Drawing.Size(342, 23)
        Me.txtDescripcion_departamento.TabIndex = 10218
        Me.txtDescripcion_departamento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBuscarDepartamento
        '
        Me.cmdBuscarDepartamento.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarDepartamento.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscarDepartamento.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarDepartamento.FlatAppearance.BorderSize = 0
        Me.cmdBuscarDepartamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarDepartamento.ImageKey = "CP 09.ico"
        Me.cmdBuscarDepartamento.Location = New System.Drawing.Point(229, 110)
        Me.cmdBuscarDepartamento.Name = "cmdBuscarDepartamento"
        Me.cmdBuscarDepartamento.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarDepartamento.TabIndex = 10217
        Me.cmdBuscarDepartamento.TabStop = False
        Me.cmdBuscarDepartamento.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(12, 113)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 13)
        Me.Label13.TabIndex = 10216
        Me.Label13.Text = "CODIGO"
        '
        'txtCodigo_departamento
        '
        Me.txtCodigo_departamento.Location = New System.Drawing.Point(123, 110)
        Me.txtCodigo_departamento.Name = "txtCodigo_departamento"
        Me.txtCodigo_departamento.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_departamento.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Location = New System.Drawing.Point(12, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(600, 23)
        Me.Label5.TabIndex = 10219
        Me.Label5.Text = "Departamento"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(12, 182)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(124, 13)
        Me.Label14.TabIndex = 10220
        Me.Label14.Text = "TIPO CODIGO BARRAS"
        '
        'txtTipo_codigo_barra
        '
        Me.txtTipo_codigo_barra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_codigo_barra.FormattingEnabled = True
        Me.txtTipo_codigo_barra.Location = New System.Drawing.Point(183, 180)
        Me.txtTipo_codigo_barra.Name = "txtTipo_codigo_barra"
        Me.txtTipo_codigo_barra.Size = New System.Drawing.Size(429, 21)
        Me.txtTipo_codigo_barra.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Location = New System.Drawing.Point(12, 422)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(600, 23)
        Me.Label15.TabIndex = 10221
        Me.Label15.Text = "IVA 0%"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkIvaCeroAlcanzado
        '
        Me.chkIvaCeroAlcanzado.AutoSize = True
        Me.chkIvaCeroAlcanzado.Checked = True
        Me.chkIvaCeroAlcanzado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIvaCeroAlcanzado.Location = New System.Drawing.Point(15, 459)
        Me.chkIvaCeroAlcanzado.Name = "chkIvaCeroAlcanzado"
        Me.chkIvaCeroAlcanzado.Size = New System.Drawing.Size(113, 17)
        Me.chkIvaCeroAlcanzado.TabIndex = 10225
        Me.chkIvaCeroAlcanzado.Text = "Alcanzado IVA 0%"
        Me.chkIvaCeroAlcanzado.UseVisualStyleBackColor = True
        '
        'chkIvaCeroNoAlcanzado
        '
        Me.chkIvaCeroNoAlcanzado.AutoSize = True
        Me.chkIvaCeroNoAlcanzado.Checked = True
        Me.chkIvaCeroNoAlcanzado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIvaCeroNoAlcanzado.Location = New System.Drawing.Point(183, 459)
        Me.chkIvaCeroNoAlcanzado.Name = "chkIvaCeroNoAlcanzado"
        Me.chkIvaCeroNoAlcanzado.Size = New System.Drawing.Size(130, 17)
        Me.chkIvaCeroNoAlcanzado.TabIndex = 10226
        Me.chkIvaCeroNoAlcanzado.Text = "No Alcanzado IVA 0%"
        Me.chkIvaCeroNoAlcanzado.UseVisualStyleBackColor = True
        '
        'frmListados_archivos_items_venta_etiquetas_producto1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(640, 542)
        Me.Controls.Add(Me.chkIvaCeroNoAlcanzado)
        Me.Controls.Add(Me.chkIvaCeroAlcanzado)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtTipo_codigo_barra)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDescripcion_departamento)
        Me.Controls.Add(Me.cmdBuscarDepartamento)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtCodigo_departamento)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtCodigo_gondola)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dtpDesde)
        Me.Controls.Add(Me.dtpHasta)
        Me.Controls.Add(Me.txtFecha_hasta)
        Me.Controls.Add(Me.txtFecha_desde)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtDescripcion_familia)
        Me.Controls.Add(Me.cmdBuscar_codigo_familia)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtCodigo_familia)
        Me.Controls.Add(Me.cmdBuscar_codigo_hasta)
        Me.Controls.Add(Me.cmdBuscar_codigo_desde)
        Me.Controls.Add(Me.txtCodigo_hasta)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCodigo_desde)
        Me.Name = "frmListados_archivos_items_venta_etiquetas_producto1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parámetros de consulta"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFecha_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion_familia As System.Windows.Forms.Label
    Friend WithEvents cmdBuscar_codigo_familia As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_familia As System.Windows.Forms.TextBox
    Friend WithEvents cmdBuscar_codigo_hasta As System.Windows.Forms.Button
    Friend WithEvents cmdBuscar_codigo_desde As System.Windows.Forms.Button
    Friend WithEvents txtCodigo_hasta As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_desde As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_gondola As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion_departamento As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarDepartamento As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_departamento As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_codigo_barra As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkIvaCeroAlcanzado As System.Windows.Forms.CheckBox
    Friend WithEvents chkIvaCeroNoAlcanzado As System.Windows.Forms.CheckBox
End Class
