<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_formato_factura_formula_total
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_formato_factura_formula_total))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFormula = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFormato = New System.Windows.Forms.ComboBox()
        Me.txtLongitud = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtAlin = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtPosicion_X = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPosicion_Y = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdValida_formula = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtTitulo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLugar_titulo = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdFunciones = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(11, 163)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "FORMULA"
        '
        'txtFormula
        '
        Me.txtFormula.Location = New System.Drawing.Point(128, 160)
        Me.txtFormula.Name = "txtFormula"
        Me.txtFormula.Size = New System.Drawing.Size(256, 20)
        Me.txtFormula.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFormula, "Una fórmula que invoca el valor que desea imprimir. Lea el manual para conocer la" & _
        "s funciones que puede invocar.")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(11, 190)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "FORMATO"
        '
        'txtFormato
        '
        Me.txtFormato.FormattingEnabled = True
        Me.txtFormato.Items.AddRange(New Object() {"", "#,###,##0.00", "0.00", "0.00########", "#,###,##0.00########", "dd/MM/yyyy"})
        Me.txtFormato.Location = New System.Drawing.Point(128, 190)
        Me.txtFormato.Name = "txtFormato"
        Me.txtFormato.Size = New System.Drawing.Size(319, 21)
        Me.txtFormato.TabIndex = 4
        Me.txtFormato.Text = "0.00"
        Me.ToolTip1.SetToolTip(Me.txtFormato, "Todos los campos de total tiene el formato ""0.00""")
        '
        'txtLongitud
        '
        Me.txtLongitud.Location = New System.Drawing.Point(128, 218)
        Me.txtLongitud.MaxLength = 15
        Me.txtLongitud.Name = "txtLongitud"
        Me.txtLongitud.Size = New System.Drawing.Size(79, 20)
        Me.txtLongitud.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtLongitud, "Indica la máscara que se usará para imprimir el campo. Si es la fecha del comprob" & _
        "ante debe indicar dd/MM/yyyy.")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(11, 221)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "LONGITUD"
        '
        'txtAlin
        '
        Me.txtAlin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtAlin.FormattingEnabled = True
        Me.txtAlin.Items.AddRange(New Object() {"IZQUIERDA", "DERECHA"})
        Me.txtAlin.Location = New System.Drawing.Point(128, 248)
        Me.txtAlin.Name = "txtAlin"
        Me.txtAlin.Size = New System.Drawing.Size(319, 21)
        Me.txtAlin.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtAlin, "Indicar la alineación del campo. Normalmente los datos numéricos son alienados a " & _
        "derecha y los de texto a la izquierda.")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(11, 254)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "ALINEADO"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 361)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(465, 48)
        Me.Panel1.TabIndex = 8
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(353, 8)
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
        Me.cmdAceptar.Location = New System.Drawing.Point(247, 8)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(100, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'txtPosicion_X
        '
        Me.txtPosicion_X.Location = New System.Drawing.Point(128, 283)
        Me.txtPosicion_X.MaxLength = 15
        Me.txtPosicion_X.Name = "txtPosicion_X"
        Me.txtPosicion_X.Size = New System.Drawing.Size(79, 20)
        Me.txtPosicion_X.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtPosicion_X, "Indique la coordenada horizontal de impresión del campo. El valor debe estar dado" & _
        " en cm.")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(11, 286)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 10116
        Me.Label3.Text = "POSICION X"
        '
        'txtPosicion_Y
        '
        Me.txtPosicion_Y.Location = New System.Drawing.Point(128, 311)
        Me.txtPosicion_Y.MaxLength = 15
        Me.txtPosicion_Y.Name = "txtPosicion_Y"
        Me.txtPosicion_Y.Size = New System.Drawing.Size(79, 20)
        Me.txtPosicion_Y.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtPosicion_Y, "Indique la coordenada vertical de impresión del campo. El valor debe estar dado en" & _
        " cm.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(11, 314)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 10118
        Me.Label5.Text = "POSICION Y"
        '
        'cmdValida_formula
        '
        Me.cmdValida_formula.AutoSize = True
        Me.cmdValida_formula.Image = CType(resources.GetObject("cmdValida_formula.Image"), System.Drawing.Image)
        Me.cmdValida_formula.Location = New System.Drawing.Point(390, 158)
        Me.cmdValida_formula.Name = "cmdValida_formula"
        Me.cmdValida_formula.Size = New System.Drawing.Size(27, 23)
        Me.cmdValida_formula.TabIndex = 4
        Me.cmdValida_formula.TabStop = False
        Me.cmdValida_formula.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackgroundImage = My.Resources.Resources.CP_60
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.Location = New System.Drawing.Point(12, 12)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(68, 54)
        Me.Panel5.TabIndex = 10143
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(86, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(146, 22)
        Me.Label8.TabIndex = 10144
        Me.Label8.Text = "Fórmula de total"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(88, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(330, 40)
        Me.Label11.TabIndex = 10145
        Me.Label11.Text = "Una fórmula puede ser cuaquier expresión válida. Lo usual es invocar el nombre de " & _
        "algún dato de la factura."
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel4.Location = New System.Drawing.Point(12, 80)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(588, 1)
        Me.Panel4.TabIndex = 10146
        '
        'txtTitulo
        '
        Me.txtTitulo.Location = New System.Drawing.Point(128, 104)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(319, 20)
        Me.txtTitulo.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtTitulo, "Es el texto que imprime antes del valor resultante de fórmula.")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(11, 107)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 10147
        Me.Label6.Text = "TITULO"
        '
        'txtLugar_titulo
        '
        Me.txtLugar_titulo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtLugar_titulo.FormattingEnabled = True
        Me.txtLugar_titulo.Items.AddRange(New Object() {"", "Sobre el importe", "A la izquierda del importe", "No imprimir"})
        Me.txtLugar_titulo.Location = New System.Drawing.Point(128, 131)
        Me.txtLugar_titulo.Name = "txtLugar_titulo"
        Me.txtLugar_titulo.Size = New System.Drawing.Size(319, 21)
        Me.txtLugar_titulo.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtLugar_titulo, "Es la posición del título de campo relativa a al valor. Puede imprimir el título d" & _
        "e campo sobre el valor o bien a la izquierda.")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(11, 137)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 13)
        Me.Label7.TabIndex = 10149
        Me.Label7.Text = "LUGAR DE TITULO"
        '
        'cmdFunciones
        '
        Me.cmdFunciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFunciones.Location = New System.Drawing.Point(420, 158)
        Me.cmdFunciones.Name = "cmdFunciones"
        Me.cmdFunciones.Size = New System.Drawing.Size(27, 23)
        Me.cmdFunciones.TabIndex = 10150
        Me.cmdFunciones.TabStop = False
        Me.cmdFunciones.Text = "f(x)"
        Me.cmdFunciones.UseVisualStyleBackColor = True
        '
        'frmArchivos_formato_factura_formula_total
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(465, 409)
        Me.Controls.Add(Me.cmdFunciones)
        Me.Controls.Add(Me.txtLugar_titulo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.txtPosicion_Y)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPosicion_X)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtAlin)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtLongitud)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtFormato)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdValida_formula)
        Me.Controls.Add(Me.txtFormula)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArchivos_formato_factura_formula_total"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fórmula de encabezado"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFormula As System.Windows.Forms.TextBox
    Friend WithEvents cmdValida_formula As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFormato As System.Windows.Forms.ComboBox
    Friend WithEvents txtLongitud As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAlin As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents txtPosicion_X As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPosicion_Y As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtTitulo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLugar_titulo As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmdFunciones As System.Windows.Forms.Button
End Class
