<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas_buscar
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
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtFecha_desde = New System.Windows.Forms.MaskedTextBox()
        Me.txtFecha_hasta = New System.Windows.Forms.MaskedTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtLetra = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNumero2 = New System.Windows.Forms.TextBox()
        Me.txtNumero1 = New System.Windows.Forms.TextBox()
        Me.txtTipo_comprobante = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCondicion_venta = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.chkFalta_cobrar = New System.Windows.Forms.CheckBox()
        Me.chkCobrado = New System.Windows.Forms.CheckBox()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 300)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(666, 24)
        Me.StatusStrip1.TabIndex = 7
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(72, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 250)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(666, 50)
        Me.Panel1.TabIndex = 10500
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancelar.Location = New System.Drawing.Point(549, 10)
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
        Me.cmdAceptar.Location = New System.Drawing.Point(432, 10)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(110, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(12, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(642, 23)
        Me.Label12.TabIndex = 10244
        Me.Label12.Text = "Datos del comprobante"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFecha_desde
        '
        Me.txtFecha_desde.Location = New System.Drawing.Point(155, 39)
        Me.txtFecha_desde.Mask = "00/00/0000"
        Me.txtFecha_desde.Name = "txtFecha_desde"
        Me.txtFecha_desde.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_desde.TabIndex = 10000
        '
        'txtFecha_hasta
        '
        Me.txtFecha_hasta.Location = New System.Drawing.Point(155, 65)
        Me.txtFecha_hasta.Mask = "00/00/0000"
        Me.txtFecha_hasta.Name = "txtFecha_hasta"
        Me.txtFecha_hasta.Size = New System.Drawing.Size(78, 20)
        Me.txtFecha_hasta.TabIndex = 10100
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(11, 42)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 13)
        Me.Label20.TabIndex = 10247
        Me.Label20.Text = "DESDE"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(11, 68)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 13)
        Me.Label21.TabIndex = 10248
        Me.Label21.Text = "HASTA"
        '
        'txtLetra
        '
        Me.txtLetra.Location = New System.Drawing.Point(155, 118)
        Me.txtLetra.MaxLength = 1
        Me.txtLetra.Name = "txtLetra"
        Me.txtLetra.Size = New System.Drawing.Size(19, 20)
        Me.txtLetra.TabIndex = 10300
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(11, 121)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 13)
        Me.Label1.TabIndex = 10252
        Me.Label1.Text = "Nº DE COMPROBANTE"
        '
        'txtNumero2
        '
        Me.txtNumero2.Location = New System.Drawing.Point(231, 118)
        Me.txtNumero2.Name = "txtNumero2"
        Me.txtNumero2.Size = New System.Drawing.Size(94, 20)
        Me.txtNumero2.TabIndex = 10302
        '
        'txtNumero1
        '
        Me.txtNumero1.Location = New System.Drawing.Point(179, 118)
        Me.txtNumero1.MaxLength = 5
        Me.txtNumero1.Name = "txtNumero1"
        Me.txtNumero1.Size = New System.Drawing.Size(45, 20)
        Me.txtNumero1.TabIndex = 10301
        '
        'txtTipo_comprobante
        '
        Me.txtTipo_comprobante.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTipo_comprobante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_comprobante.FormattingEnabled = True
        Me.txtTipo_comprobante.Location = New System.Drawing.Point(155, 91)
        Me.txtTipo_comprobante.Name = "txtTipo_comprobante"
        Me.txtTipo_comprobante.Size = New System.Drawing.Size(499, 21)
        Me.txtTipo_comprobante.TabIndex = 10200
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(11, 93)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(118, 13)
        Me.Label18.TabIndex = 10254
        Me.Label18.Text = "TIPO COMPROBANTE"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(12, 147)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(124, 13)
        Me.Label9.TabIndex = 10256
        Me.Label9.Text = "CONDICION DE VENTA"
        '
        'txtCondicion_venta
        '
        Me.txtCondicion_venta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCondicion_venta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCondicion_venta.FormattingEnabled = True
        Me.txtCondicion_venta.Location = New System.Drawing.Point(155, 144)
        Me.txtCondicion_venta.Name = "txtCondicion_venta"
        Me.txtCondicion_venta.Size = New System.Drawing.Size(499, 21)
        Me.txtCondicion_venta.TabIndex = 10400
        '
        'Label33
        '
        Me.Label33.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Location = New System.Drawing.Point(12, 180)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(642, 23)
        Me.Label33.TabIndex = 10501
        Me.Label33.Text = "Pago"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkFalta_cobrar
        '
        Me.chkFalta_cobrar.AutoSize = True
        Me.chkFalta_cobrar.Checked = True
        Me.chkFalta_cobrar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFalta_cobrar.Location = New System.Drawing.Point(163, 217)
        Me.chkFalta_cobrar.Name = "chkFalta_cobrar"
        Me.chkFalta_cobrar.Size = New System.Drawing.Size(82, 17)
        Me.chkFalta_cobrar.TabIndex = 10502
        Me.chkFalta_cobrar.TabStop = False
        Me.chkFalta_cobrar.Text = "&Falta cobrar"
        Me.chkFalta_cobrar.UseVisualStyleBackColor = True
        '
        'chkCobrado
        '
        Me.chkCobrado.AutoSize = True
        Me.chkCobrado.Checked = True
        Me.chkCobrado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCobrado.Location = New System.Drawing.Point(14, 217)
        Me.chkCobrado.Name = "chkCobrado"
        Me.chkCobrado.Size = New System.Drawing.Size(66, 17)
        Me.chkCobrado.TabIndex = 10503
        Me.chkCobrado.TabStop = False
        Me.chkCobrado.Text = "&Cobrado"
        Me.chkCobrado.UseVisualStyleBackColor = True
        '
        'frmMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas_buscar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(666, 324)
        Me.Controls.Add(Me.chkFalta_cobrar)
        Me.Controls.Add(Me.chkCobrado)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtCondicion_venta)
        Me.Controls.Add(Me.txtTipo_comprobante)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtLetra)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNumero2)
        Me.Controls.Add(Me.txtNumero1)
        Me.Controls.Add(Me.txtFecha_desde)
        Me.Controls.Add(Me.txtFecha_hasta)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_f" & _
    "acturas_buscar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Facturas"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtLetra As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNumero2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTipo_comprobante As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCondicion_venta As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents chkFalta_cobrar As System.Windows.Forms.CheckBox
    Friend WithEvents chkCobrado As System.Windows.Forms.CheckBox
End Class
