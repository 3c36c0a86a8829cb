<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ventas_facturas_impuestos_modificar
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBase_imponible = New System.Windows.Forms.TextBox()
        Me.txtAlicuota = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtImporte = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtTipo_impuesto = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodigo_jurisdiccion_iibb = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtJurisdiccion_municipal = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(21, 150)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 10125
        Me.Label1.Text = "BASE IMPONIBLE"
        '
        'txtBase_imponible
        '
        Me.txtBase_imponible.Location = New System.Drawing.Point(199, 147)
        Me.txtBase_imponible.Name = "txtBase_imponible"
        Me.txtBase_imponible.Size = New System.Drawing.Size(118, 20)
        Me.txtBase_imponible.TabIndex = 60
        Me.txtBase_imponible.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAlicuota
        '
        Me.txtAlicuota.Location = New System.Drawing.Point(199, 173)
        Me.txtAlicuota.Name = "txtAlicuota"
        Me.txtAlicuota.Size = New System.Drawing.Size(118, 20)
        Me.txtAlicuota.TabIndex = 70
        Me.txtAlicuota.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(21, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 10127
        Me.Label3.Text = "ALICUOTA"
        '
        'txtImporte
        '
        Me.txtImporte.Location = New System.Drawing.Point(199, 199)
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.Size = New System.Drawing.Size(118, 20)
        Me.txtImporte.TabIndex = 110
        Me.txtImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(21, 202)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 10129
        Me.Label4.Text = "IMPORTE"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.Controls.Add(Me.cmdCancelar)
        Me.Panel4.Controls.Add(Me.cmdAceptar)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 251)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(581, 48)
        Me.Panel4.TabIndex = 10131
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(469, 11)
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
        Me.cmdAceptar.Location = New System.Drawing.Point(363, 11)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(100, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'txtTipo_impuesto
        '
        Me.txtTipo_impuesto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTipo_impuesto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_impuesto.FormattingEnabled = True
        Me.txtTipo_impuesto.Location = New System.Drawing.Point(199, 40)
        Me.txtTipo_impuesto.Name = "txtTipo_impuesto"
        Me.txtTipo_impuesto.Size = New System.Drawing.Size(375, 21)
        Me.txtTipo_impuesto.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(20, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 10139
        Me.Label2.Text = "TIPO IMPUESTO"
        '
        'txtCodigo_jurisdiccion_iibb
        '
        Me.txtCodigo_jurisdiccion_iibb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodigo_jurisdiccion_iibb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_jurisdiccion_iibb.FormattingEnabled = True
        Me.txtCodigo_jurisdiccion_iibb.Location = New System.Drawing.Point(199, 67)
        Me.txtCodigo_jurisdiccion_iibb.Name = "txtCodigo_jurisdiccion_iibb"
        Me.txtCodigo_jurisdiccion_iibb.Size = New System.Drawing.Size(375, 21)
        Me.txtCodigo_jurisdiccion_iibb.TabIndex = 30
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(21, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 13)
        Me.Label5.TabIndex = 10141
        Me.Label5.Text = "JURISDICCION IIBB"
        '
        'txtJurisdiccion_municipal
        '
        Me.txtJurisdiccion_municipal.Location = New System.Drawing.Point(199, 94)
        Me.txtJurisdiccion_municipal.MaxLength = 40
        Me.txtJurisdiccion_municipal.Name = "txtJurisdiccion_municipal"
        Me.txtJurisdiccion_municipal.Size = New System.Drawing.Size(375, 20)
        Me.txtJurisdiccion_municipal.TabIndex = 40
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(21, 98)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(143, 13)
        Me.Label10.TabIndex = 10143
        Me.Label10.Text = "JURISDICCION MUNICIPAL"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(199, 14)
        Me.txtDescripcion.MaxLength = 40
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(375, 20)
        Me.txtDescripcion.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(21, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 13)
        Me.Label6.TabIndex = 10145
        Me.Label6.Text = "DESCRIPCION"
        '
        'frmMovimientos_ventas_facturas_dialogo_impuestos_editar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(581, 299)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.txtJurisdiccion_municipal)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtCodigo_jurisdiccion_iibb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTipo_impuesto)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.txtImporte)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtAlicuota)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtBase_imponible)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_ventas_facturas_dialogo_impuestos_editar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Impuestos"
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents txtBase_imponible As TextBox
    Friend WithEvents txtAlicuota As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtImporte As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents txtTipo_impuesto As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtCodigo_jurisdiccion_iibb As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtJurisdiccion_municipal As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtDescripcion As TextBox
    Friend WithEvents Label6 As Label
End Class
