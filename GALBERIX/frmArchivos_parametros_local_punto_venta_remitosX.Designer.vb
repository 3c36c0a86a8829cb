<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_parametros_local_punto_venta_remitosX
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
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAplicar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtPunto_venta = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RadioButtonTalonarioManual = New System.Windows.Forms.RadioButton()
        Me.RadioButtonNoDefinido = New System.Windows.Forms.RadioButton()
        Me.RadioButtonImpresoraFiscal = New System.Windows.Forms.RadioButton()
        Me.RadioButtonImpresoraWindowsHojaPreimpresa = New System.Windows.Forms.RadioButton()
        Me.RadioButtonImpresoraWindowsHojaLisa = New System.Windows.Forms.RadioButton()
        Me.txtTipo_tamano_remito_x_hoja_lisa = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 500)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(729, 24)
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
        'Panel4
        '
        Me.Panel4.BackgroundImage = Global.GALBERIX.My.Resources.Resources.preferences
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Location = New System.Drawing.Point(11, 9)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(50, 42)
        Me.Panel4.TabIndex = 10116
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(91, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(371, 25)
        Me.Label3.TabIndex = 10117
        Me.Label3.Text = "PUNTO DE VENTA DE REMITOS X"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Silver
        Me.Panel6.Location = New System.Drawing.Point(96, 78)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(600, 1)
        Me.Panel6.TabIndex = 10118
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(93, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(603, 34)
        Me.Label4.TabIndex = 10119
        Me.Label4.Text = "Indique el tipo de impresora que usará para emitir los Remitos."
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAplicar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 452)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(729, 48)
        Me.Panel1.TabIndex = 10123
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(617, 8)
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
        Me.cmdAplicar.Location = New System.Drawing.Point(511, 8)
        Me.cmdAplicar.Name = "cmdAplicar"
        Me.cmdAplicar.Size = New System.Drawing.Size(100, 28)
        Me.cmdAplicar.TabIndex = 0
        Me.cmdAplicar.Text = "&Aplicar"
        Me.cmdAplicar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAplicar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(93, 409)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(598, 41)
        Me.Label1.TabIndex = 10124
        Me.Label1.Text = "En caso de seleccionar Impresora Fiscal tenga la precaución de verificar que su im" & _
    "presora soporte Documentos No Fiscales Homologados tipo Remito."
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Location = New System.Drawing.Point(91, 386)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(600, 1)
        Me.Panel2.TabIndex = 10119
        '
        'txtPunto_venta
        '
        Me.txtPunto_venta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtPunto_venta.FormattingEnabled = True
        Me.txtPunto_venta.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.txtPunto_venta.Location = New System.Drawing.Point(103, 113)
        Me.txtPunto_venta.Name = "txtPunto_venta"
        Me.txtPunto_venta.Size = New System.Drawing.Size(575, 21)
        Me.txtPunto_venta.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(99, 97)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(171, 13)
        Me.Label2.TabIndex = 10129
        Me.Label2.Text = "NUMERO DE PUNTO DE VENTA"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButtonTalonarioManual
        '
        Me.RadioButtonTalonarioManual.AutoSize = True
        Me.RadioButtonTalonarioManual.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonTalonarioManual.Location = New System.Drawing.Point(103, 237)
        Me.RadioButtonTalonarioManual.Name = "RadioButtonTalonarioManual"
        Me.RadioButtonTalonarioManual.Size = New System.Drawing.Size(106, 17)
        Me.RadioButtonTalonarioManual.TabIndex = 30
        Me.RadioButtonTalonarioManual.TabStop = True
        Me.RadioButtonTalonarioManual.Text = "Talonario manual"
        Me.RadioButtonTalonarioManual.UseVisualStyleBackColor = True
        '
        'RadioButtonNoDefinido
        '
        Me.RadioButtonNoDefinido.AutoSize = True
        Me.RadioButtonNoDefinido.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonNoDefinido.Location = New System.Drawing.Point(103, 265)
        Me.RadioButtonNoDefinido.Name = "RadioButtonNoDefinido"
        Me.RadioButtonNoDefinido.Size = New System.Drawing.Size(79, 17)
        Me.RadioButtonNoDefinido.TabIndex = 40
        Me.RadioButtonNoDefinido.TabStop = True
        Me.RadioButtonNoDefinido.Text = "No definido"
        Me.RadioButtonNoDefinido.UseVisualStyleBackColor = True
        '
        'RadioButtonImpresoraFiscal
        '
        Me.RadioButtonImpresoraFiscal.AutoSize = True
        Me.RadioButtonImpresoraFiscal.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonImpresoraFiscal.Location = New System.Drawing.Point(103, 209)
        Me.RadioButtonImpresoraFiscal.Name = "RadioButtonImpresoraFiscal"
        Me.RadioButtonImpresoraFiscal.Size = New System.Drawing.Size(101, 17)
        Me.RadioButtonImpresoraFiscal.TabIndex = 20
        Me.RadioButtonImpresoraFiscal.TabStop = True
        Me.RadioButtonImpresoraFiscal.Text = "Impresora Fiscal"
        Me.RadioButtonImpresoraFiscal.UseVisualStyleBackColor = True
        '
        'RadioButtonImpresoraWindowsHojaPreimpresa
        '
        Me.RadioButtonImpresoraWindowsHojaPreimpresa.AutoSize = True
        Me.RadioButtonImpresoraWindowsHojaPreimpresa.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonImpresoraWindowsHojaPreimpresa.Location = New System.Drawing.Point(103, 145)
        Me.RadioButtonImpresoraWindowsHojaPreimpresa.Name = "RadioButtonImpresoraWindowsHojaPreimpresa"
        Me.RadioButtonImpresoraWindowsHojaPreimpresa.Size = New System.Drawing.Size(231, 17)
        Me.RadioButtonImpresoraWindowsHojaPreimpresa.TabIndex = 10
        Me.RadioButtonImpresoraWindowsHojaPreimpresa.TabStop = True
        Me.RadioButtonImpresoraWindowsHojaPreimpresa.Text = "Impresora de Windows con hoja preimpresa"
        Me.RadioButtonImpresoraWindowsHojaPreimpresa.UseVisualStyleBackColor = True
        '
        'RadioButtonImpresoraWindowsHojaLisa
        '
        Me.RadioButtonImpresoraWindowsHojaLisa.AutoSize = True
        Me.RadioButtonImpresoraWindowsHojaLisa.ForeColor = System.Drawing.Color.Navy
        Me.RadioButtonImpresoraWindowsHojaLisa.Location = New System.Drawing.Point(103, 176)
        Me.RadioButtonImpresoraWindowsHojaLisa.Name = "RadioButtonImpresoraWindowsHojaLisa"
        Me.RadioButtonImpresoraWindowsHojaLisa.Size = New System.Drawing.Size(195, 17)
        Me.RadioButtonImpresoraWindowsHojaLisa.TabIndex = 11
        Me.RadioButtonImpresoraWindowsHojaLisa.TabStop = True
        Me.RadioButtonImpresoraWindowsHojaLisa.Text = "Impresora de Windows con hoja lisa"
        Me.RadioButtonImpresoraWindowsHojaLisa.UseVisualStyleBackColor = True
        '
        'txtTipo_tamano_remito_x_hoja_lisa
        '
        Me.txtTipo_tamano_remito_x_hoja_lisa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_tamano_remito_x_hoja_lisa.FormattingEnabled = True
        Me.txtTipo_tamano_remito_x_hoja_lisa.Location = New System.Drawing.Point(103, 337)
        Me.txtTipo_tamano_remito_x_hoja_lisa.Name = "txtTipo_tamano_remito_x_hoja_lisa"
        Me.txtTipo_tamano_remito_x_hoja_lisa.Size = New System.Drawing.Size(575, 21)
        Me.txtTipo_tamano_remito_x_hoja_lisa.TabIndex = 10130
        '
        'Label32
        '
        Me.Label32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Location = New System.Drawing.Point(100, 302)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(578, 23)
        Me.Label32.TabIndex = 10250
        Me.Label32.Text = "Tamaño del formulario"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmArchivos_parametros_local_punto_venta_remitosX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(729, 524)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.txtTipo_tamano_remito_x_hoja_lisa)
        Me.Controls.Add(Me.RadioButtonImpresoraWindowsHojaLisa)
        Me.Controls.Add(Me.RadioButtonTalonarioManual)
        Me.Controls.Add(Me.RadioButtonNoDefinido)
        Me.Controls.Add(Me.RadioButtonImpresoraFiscal)
        Me.Controls.Add(Me.RadioButtonImpresoraWindowsHojaPreimpresa)
        Me.Controls.Add(Me.txtPunto_venta)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "frmArchivos_parametros_local_punto_venta_remitosX"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Punto de venta para Remitos"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAplicar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtPunto_venta As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonTalonarioManual As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonNoDefinido As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonImpresoraFiscal As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonImpresoraWindowsHojaPreimpresa As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonImpresoraWindowsHojaLisa As System.Windows.Forms.RadioButton
    Friend WithEvents txtTipo_tamano_remito_x_hoja_lisa As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label

End Class
