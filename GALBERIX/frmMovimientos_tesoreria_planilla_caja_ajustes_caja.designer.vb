<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_tesoreria_planilla_caja_ajustes_caja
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_tesoreria_planilla_caja_ajustes_caja))
        Me.txtImporte_debe = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdCancelar = New System.Windows.Forms.Button
        Me.cmdAceptar = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtImporte_haber = New System.Windows.Forms.TextBox
        Me.txtObservaciones = New System.Windows.Forms.TextBox
        Me.txtNombre = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCodigo_cuenta = New System.Windows.Forms.TextBox
        Me.cmdBuscarCuentaTesoreria = New System.Windows.Forms.Button
        Me.txtDescripcion_cuenta = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTipo_cambio = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker
        Me.txtFecha = New System.Windows.Forms.MaskedTextBox
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtImporte_debe
        '
        Me.txtImporte_debe.Location = New System.Drawing.Point(168, 145)
        Me.txtImporte_debe.MaxLength = 12
        Me.txtImporte_debe.Name = "txtImporte_debe"
        Me.txtImporte_debe.Size = New System.Drawing.Size(93, 20)
        Me.txtImporte_debe.TabIndex = 40
        Me.txtImporte_debe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(12, 147)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 10072
        Me.Label2.Text = "DEBE"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 269)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(636, 48)
        Me.Panel1.TabIndex = 100
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(519, 8)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAceptar.Location = New System.Drawing.Point(413, 8)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(100, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(12, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 13)
        Me.Label4.TabIndex = 10110
        Me.Label4.Text = "CODIGO CUENTA"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(188, 13)
        Me.Label1.TabIndex = 10111
        Me.Label1.Text = "Ingrese el importe en moneda nominal."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(12, 173)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 10113
        Me.Label3.Text = "HABER"
        '
        'txtImporte_haber
        '
        Me.txtImporte_haber.Location = New System.Drawing.Point(168, 171)
        Me.txtImporte_haber.MaxLength = 12
        Me.txtImporte_haber.Name = "txtImporte_haber"
        Me.txtImporte_haber.Size = New System.Drawing.Size(93, 20)
        Me.txtImporte_haber.TabIndex = 50
        Me.txtImporte_haber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Location = New System.Drawing.Point(12, 231)
        Me.txtObservaciones.MaxLength = 255
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(603, 20)
        Me.txtObservaciones.TabIndex = 60
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(168, 64)
        Me.txtNombre.MaxLength = 50
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(451, 20)
        Me.txtNombre.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(12, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 10116
        Me.Label6.Text = "NOMBRE"
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 202)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(607, 20)
        Me.Label7.TabIndex = 10117
        Me.Label7.Text = "OBSERVACIONES"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigo_cuenta
        '
        Me.txtCodigo_cuenta.Location = New System.Drawing.Point(168, 93)
        Me.txtCodigo_cuenta.MaxLength = 14
        Me.txtCodigo_cuenta.Name = "txtCodigo_cuenta"
        Me.txtCodigo_cuenta.Size = New System.Drawing.Size(93, 20)
        Me.txtCodigo_cuenta.TabIndex = 20
        '
        'cmdBuscarCuentaTesoreria
        '
        Me.cmdBuscarCuentaTesoreria.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCuentaTesoreria.BackgroundImage = CType(resources.GetObject("cmdBuscarCuentaTesoreria.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCuentaTesoreria.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCuentaTesoreria.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCuentaTesoreria.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCuentaTesoreria.ImageKey = "(ninguno)"
        Me.cmdBuscarCuentaTesoreria.Location = New System.Drawing.Point(267, 93)
        Me.cmdBuscarCuentaTesoreria.Name = "cmdBuscarCuentaTesoreria"
        Me.cmdBuscarCuentaTesoreria.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCuentaTesoreria.TabIndex = 10232
        Me.cmdBuscarCuentaTesoreria.TabStop = False
        Me.cmdBuscarCuentaTesoreria.UseVisualStyleBackColor = False
        '
        'txtDescripcion_cuenta
        '
        Me.txtDescripcion_cuenta.Location = New System.Drawing.Point(293, 92)
        Me.txtDescripcion_cuenta.Name = "txtDescripcion_cuenta"
        Me.txtDescripcion_cuenta.Size = New System.Drawing.Size(322, 20)
        Me.txtDescripcion_cuenta.TabIndex = 10233
        Me.txtDescripcion_cuenta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(12, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 13)
        Me.Label5.TabIndex = 10234
        Me.Label5.Text = "TIPO DE CAMBIO"
        '
        'txtTipo_cambio
        '
        Me.txtTipo_cambio.Location = New System.Drawing.Point(168, 119)
        Me.txtTipo_cambio.MaxLength = 12
        Me.txtTipo_cambio.Name = "txtTipo_cambio"
        Me.txtTipo_cambio.Size = New System.Drawing.Size(93, 20)
        Me.txtTipo_cambio.TabIndex = 25
        Me.txtTipo_cambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(12, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 13)
        Me.Label8.TabIndex = 10235
        Me.Label8.Text = "FECHA"
        '
        'dtpFecha
        '
        Me.dtpFecha.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha.Location = New System.Drawing.Point(237, 37)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha.TabIndex = 10237
        Me.dtpFecha.TabStop = False
        '
        'txtFecha
        '
        Me.txtFecha.Location = New System.Drawing.Point(168, 37)
        Me.txtFecha.Mask = "00/00/0000"
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(88, 20)
        Me.txtFecha.TabIndex = 5
        '
        'frmMovimientos_tesoreria_planilla_caja_ajustes_caja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(636, 317)
        Me.Controls.Add(Me.dtpFecha)
        Me.Controls.Add(Me.txtFecha)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtTipo_cambio)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDescripcion_cuenta)
        Me.Controls.Add(Me.cmdBuscarCuentaTesoreria)
        Me.Controls.Add(Me.txtCodigo_cuenta)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtObservaciones)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtImporte_haber)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtImporte_debe)
        Me.Name = "frmMovimientos_tesoreria_planilla_caja_ajustes_caja"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pagos internos de caja"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtImporte_debe As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_haber As System.Windows.Forms.TextBox
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_cuenta As System.Windows.Forms.TextBox
    Friend WithEvents cmdBuscarCuentaTesoreria As System.Windows.Forms.Button
    Friend WithEvents txtDescripcion_cuenta As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_cambio As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFecha As System.Windows.Forms.MaskedTextBox
End Class
