<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_formato_factura_formula_encabezado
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_formato_factura_formula_encabezado))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFormula = New System.Windows.Forms.TextBox()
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
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtTitulo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.chkImprimir_titulo_campo = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtFormato = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdValida_formula = New System.Windows.Forms.Button()
        Me.cmdFunciones = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(11, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "FORMULA"
        '
        'txtFormula
        '
        Me.txtFormula.Location = New System.Drawing.Point(99, 131)
        Me.txtFormula.Name = "txtFormula"
        Me.txtFormula.Size = New System.Drawing.Size(255, 20)
        Me.txtFormula.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtFormula, "Una fórmula que invoca el valor que desea imprimir. Lea el manual para conocer la" &
        "s funciones que puede invocar.")
        '
        'txtLongitud
        '
        Me.txtLongitud.Location = New System.Drawing.Point(99, 189)
        Me.txtLongitud.MaxLength = 15
        Me.txtLongitud.Name = "txtLongitud"
        Me.txtLongitud.Size = New System.Drawing.Size(79, 20)
        Me.txtLongitud.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtLongitud, "Indique la cantidad de caracteres reservados para el campo.")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(11, 192)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "LONGITUD"
        '
        'txtAlin
        '
        Me.txtAlin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtAlin.FormattingEnabled = True
        Me.txtAlin.Items.AddRange(New Object() {"", "IZQUIERDA", "DERECHA", "CENTRADO"})
        Me.txtAlin.Location = New System.Drawing.Point(99, 219)
        Me.txtAlin.Name = "txtAlin"
        Me.txtAlin.Size = New System.Drawing.Size(319, 21)
        Me.txtAlin.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtAlin, "Indicar la alineación del campo. Normalmente los datos numéricos son alienados a " &
        "derecha y los de texto a la izquierda.")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(11, 225)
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
        Me.Panel1.Location = New System.Drawing.Point(0, 357)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(441, 48)
        Me.Panel1.TabIndex = 8
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(329, 8)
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
        Me.cmdAceptar.Location = New System.Drawing.Point(223, 8)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(100, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'txtPosicion_X
        '
        Me.txtPosicion_X.Location = New System.Drawing.Point(99, 254)
        Me.txtPosicion_X.MaxLength = 15
        Me.txtPosicion_X.Name = "txtPosicion_X"
        Me.txtPosicion_X.Size = New System.Drawing.Size(79, 20)
        Me.txtPosicion_X.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtPosicion_X, "Indique la coordenada horizontal de impresión del campo. El valor debe estar dado " &
        "en cm.")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(11, 257)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 10116
        Me.Label3.Text = "POSICION X"
        '
        'txtPosicion_Y
        '
        Me.txtPosicion_Y.Location = New System.Drawing.Point(99, 282)
        Me.txtPosicion_Y.MaxLength = 15
        Me.txtPosicion_Y.Name = "txtPosicion_Y"
        Me.txtPosicion_Y.Size = New System.Drawing.Size(79, 20)
        Me.txtPosicion_Y.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtPosicion_Y, "Indique la coordenada vertical de impresión del campo. El valor debe estar dado en" &
        " cm.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(11, 285)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 10118
        Me.Label5.Text = "POSICION Y"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(86, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(215, 22)
        Me.Label8.TabIndex = 10144
        Me.Label8.Text = "Fórmula de encabezado"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(88, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(330, 40)
        Me.Label11.TabIndex = 10145
        Me.Label11.Text = "Una fórmula puede ser cuaquier expresión válida. Lo usual es invocar el nombre de " &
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
        Me.txtTitulo.Location = New System.Drawing.Point(99, 101)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(319, 20)
        Me.txtTitulo.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtTitulo, "Es el texto que imprime antes del valor resultante de fórmula.")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(11, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 10147
        Me.Label6.Text = "TITULO"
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
        'chkImprimir_titulo_campo
        '
        Me.chkImprimir_titulo_campo.AutoSize = True
        Me.chkImprimir_titulo_campo.ForeColor = System.Drawing.Color.Navy
        Me.chkImprimir_titulo_campo.Location = New System.Drawing.Point(14, 322)
        Me.chkImprimir_titulo_campo.Name = "chkImprimir_titulo_campo"
        Me.chkImprimir_titulo_campo.Size = New System.Drawing.Size(138, 17)
        Me.chkImprimir_titulo_campo.TabIndex = 8
        Me.chkImprimir_titulo_campo.Text = "&Imprimir título de campo"
        Me.chkImprimir_titulo_campo.UseVisualStyleBackColor = True
        '
        'txtFormato
        '
        Me.txtFormato.FormattingEnabled = True
        Me.txtFormato.Items.AddRange(New Object() {"", "dd/MM/yyyy"})
        Me.txtFormato.Location = New System.Drawing.Point(99, 161)
        Me.txtFormato.Name = "txtFormato"
        Me.txtFormato.Size = New System.Drawing.Size(319, 21)
        Me.txtFormato.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtFormato, "Indica la máscara que se usará para imprimir el campo. Si es la fecha del comprob" &
        "ante debe indicar dd/MM/yyyy.")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(11, 161)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "FORMATO"
        '
        'cmdValida_formula
        '
        Me.cmdValida_formula.AutoSize = True
        Me.cmdValida_formula.Image = CType(resources.GetObject("cmdValida_formula.Image"), System.Drawing.Image)
        Me.cmdValida_formula.Location = New System.Drawing.Point(359, 130)
        Me.cmdValida_formula.Name = "cmdValida_formula"
        Me.cmdValida_formula.Size = New System.Drawing.Size(27, 23)
        Me.cmdValida_formula.TabIndex = 4
        Me.cmdValida_formula.TabStop = False
        Me.cmdValida_formula.UseVisualStyleBackColor = True
        '
        'cmdFunciones
        '
        Me.cmdFunciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFunciones.Location = New System.Drawing.Point(391, 129)
        Me.cmdFunciones.Name = "cmdFunciones"
        Me.cmdFunciones.Size = New System.Drawing.Size(27, 23)
        Me.cmdFunciones.TabIndex = 10148
        Me.cmdFunciones.TabStop = False
        Me.cmdFunciones.Text = "f(x)"
        Me.cmdFunciones.UseVisualStyleBackColor = True
        '
        'frmArchivos_formato_factura_formula_encabezado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(441, 405)
        Me.Controls.Add(Me.cmdFunciones)
        Me.Controls.Add(Me.chkImprimir_titulo_campo)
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
        Me.Name = "frmArchivos_formato_factura_formula_encabezado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fórmula de encabezado"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As Label
    Friend WithEvents txtFormula As TextBox
    Friend WithEvents txtLongitud As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtAlin As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents txtPosicion_X As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtPosicion_Y As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents txtTitulo As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents chkImprimir_titulo_campo As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label4 As Label
    Friend WithEvents txtFormato As ComboBox
    Friend WithEvents cmdValida_formula As Button
    Friend WithEvents cmdFunciones As Button
End Class
