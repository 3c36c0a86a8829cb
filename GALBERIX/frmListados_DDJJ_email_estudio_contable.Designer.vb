<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_DDJJ_email_estudio_contable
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
        Me.Label19 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProcesandoToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PBToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.GuardarTodoToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EnviarMailToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.HistorialToolStripButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.MailToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuardarTodoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.chkIngresos_brutos = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPeriodo = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkLiquidacion_iva = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkRegimen_informativo = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTipo_ingresos_brutos = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.CancelarToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(0, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(984, 33)
        Me.Label19.TabIndex = 10076
        Me.Label19.Text = "EMAIL CONTADOR"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.ProcesandoToolStripStatusLabel, Me.PBToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
        Me.StatusStrip1.TabIndex = 10134
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(62, 19)
        Me.ToolStripStatusLabel.Text = "ESC->Salir"
        '
        'ProcesandoToolStripStatusLabel
        '
        Me.ProcesandoToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ProcesandoToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ProcesandoToolStripStatusLabel.Name = "ProcesandoToolStripStatusLabel"
        Me.ProcesandoToolStripStatusLabel.Size = New System.Drawing.Size(101, 19)
        Me.ProcesandoToolStripStatusLabel.Text = "                              "
        Me.ProcesandoToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PBToolStripProgressBar1
        '
        Me.PBToolStripProgressBar1.Name = "PBToolStripProgressBar1"
        Me.PBToolStripProgressBar1.Size = New System.Drawing.Size(100, 18)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GuardarTodoToolStripButton1, Me.ToolStripSeparator1, Me.EnviarMailToolStripButton1, Me.ToolStripSeparator5, Me.HistorialToolStripButton1, Me.ToolStripSeparator2, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 10135
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'GuardarTodoToolStripButton1
        '
        Me.GuardarTodoToolStripButton1.Image = My.Resources.Resources.disk_blue
        Me.GuardarTodoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GuardarTodoToolStripButton1.Name = "GuardarTodoToolStripButton1"
        Me.GuardarTodoToolStripButton1.Size = New System.Drawing.Size(97, 22)
        Me.GuardarTodoToolStripButton1.Text = "&Guardar todo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'EnviarMailToolStripButton1
        '
        Me.EnviarMailToolStripButton1.Image = My.Resources.Resources.mail2
        Me.EnviarMailToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EnviarMailToolStripButton1.Name = "EnviarMailToolStripButton1"
        Me.EnviarMailToolStripButton1.Size = New System.Drawing.Size(50, 22)
        Me.EnviarMailToolStripButton1.Text = "Mail"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'HistorialToolStripButton1
        '
        Me.HistorialToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MailToolStripMenuItem1, Me.GuardarTodoToolStripMenuItem1})
        Me.HistorialToolStripButton1.Image = My.Resources.Resources.clock
        Me.HistorialToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HistorialToolStripButton1.Name = "HistorialToolStripButton1"
        Me.HistorialToolStripButton1.Size = New System.Drawing.Size(80, 22)
        Me.HistorialToolStripButton1.Text = "Historial"
        '
        'MailToolStripMenuItem1
        '
        Me.MailToolStripMenuItem1.Name = "MailToolStripMenuItem1"
        Me.MailToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.MailToolStripMenuItem1.Text = "Mail"
        '
        'GuardarTodoToolStripMenuItem1
        '
        Me.GuardarTodoToolStripMenuItem1.Name = "GuardarTodoToolStripMenuItem1"
        Me.GuardarTodoToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.GuardarTodoToolStripMenuItem1.Text = "&Guardar todo"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Image = My.Resources.Resources.shell32_221
        Me.SalirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton.Text = "&Salir"
        '
        'chkIngresos_brutos
        '
        Me.chkIngresos_brutos.AutoSize = True
        Me.chkIngresos_brutos.Checked = True
        Me.chkIngresos_brutos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIngresos_brutos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIngresos_brutos.Location = New System.Drawing.Point(12, 107)
        Me.chkIngresos_brutos.Name = "chkIngresos_brutos"
        Me.chkIngresos_brutos.Size = New System.Drawing.Size(114, 17)
        Me.chkIngresos_brutos.TabIndex = 1
        Me.chkIngresos_brutos.Text = "Ingresos Brutos"
        Me.chkIngresos_brutos.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 127)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(587, 13)
        Me.Label1.TabIndex = 10137
        Me.Label1.Text = "Enviar la liquidación de ingresos brutos (Listado en PDF, archivo de percepcioens" & _
    " sufridas, archivo de retenciones sufridas)"
        '
        'txtPeriodo
        '
        Me.txtPeriodo.Location = New System.Drawing.Point(79, 71)
        Me.txtPeriodo.Mask = "00/0000"
        Me.txtPeriodo.Name = "txtPeriodo"
        Me.txtPeriodo.Size = New System.Drawing.Size(54, 20)
        Me.txtPeriodo.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(12, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 10139
        Me.Label4.Text = "PERIODO"
        '
        'chkLiquidacion_iva
        '
        Me.chkLiquidacion_iva.AutoSize = True
        Me.chkLiquidacion_iva.Checked = True
        Me.chkLiquidacion_iva.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLiquidacion_iva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLiquidacion_iva.Location = New System.Drawing.Point(12, 181)
        Me.chkLiquidacion_iva.Name = "chkLiquidacion_iva"
        Me.chkLiquidacion_iva.Size = New System.Drawing.Size(133, 17)
        Me.chkLiquidacion_iva.TabIndex = 2
        Me.chkLiquidacion_iva.Text = "Liquidación de IVA"
        Me.chkLiquidacion_iva.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 201)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(422, 13)
        Me.Label2.TabIndex = 10142
        Me.Label2.Text = "Enviar F2002, libros IVA, resumen de libros IVA, archivos de percepciones sufrida" & _
    "s TXT."
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Location = New System.Drawing.Point(6, 174)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(981, 1)
        Me.Panel1.TabIndex = 10143
        '
        'chkRegimen_informativo
        '
        Me.chkRegimen_informativo.AutoSize = True
        Me.chkRegimen_informativo.Checked = True
        Me.chkRegimen_informativo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegimen_informativo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRegimen_informativo.Location = New System.Drawing.Point(12, 236)
        Me.chkRegimen_informativo.Name = "chkRegimen_informativo"
        Me.chkRegimen_informativo.Size = New System.Drawing.Size(283, 17)
        Me.chkRegimen_informativo.TabIndex = 3
        Me.chkRegimen_informativo.Text = "Régimen de información de compras y ventas"
        Me.chkRegimen_informativo.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Location = New System.Drawing.Point(7, 229)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(981, 1)
        Me.Panel2.TabIndex = 10144
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 256)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(260, 13)
        Me.Label3.TabIndex = 10145
        Me.Label3.Text = "Archivos de facturas y alícuotas de compras y ventas"
        '
        'txtTipo_ingresos_brutos
        '
        Me.txtTipo_ingresos_brutos.AutoSize = True
        Me.txtTipo_ingresos_brutos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipo_ingresos_brutos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtTipo_ingresos_brutos.Location = New System.Drawing.Point(30, 151)
        Me.txtTipo_ingresos_brutos.Name = "txtTipo_ingresos_brutos"
        Me.txtTipo_ingresos_brutos.Size = New System.Drawing.Size(144, 13)
        Me.txtTipo_ingresos_brutos.TabIndex = 10147
        Me.txtTipo_ingresos_brutos.Text = "1 - Ingresos brutos local"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CancelarToolStripButton1})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 34)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip2.TabIndex = 10148
        Me.ToolStrip2.Text = "ToolStrip2"
        Me.ToolStrip2.Visible = False
        '
        'CancelarToolStripButton1
        '
        Me.CancelarToolStripButton1.Image = My.Resources.Resources.parar
        Me.CancelarToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CancelarToolStripButton1.Name = "CancelarToolStripButton1"
        Me.CancelarToolStripButton1.Size = New System.Drawing.Size(73, 22)
        Me.CancelarToolStripButton1.Text = "Cancelar"
        '
        'frmListados_DDJJ_email_estudio_contable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(984, 562)
        Me.Controls.Add(Me.txtTipo_ingresos_brutos)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.chkRegimen_informativo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkLiquidacion_iva)
        Me.Controls.Add(Me.txtPeriodo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkIngresos_brutos)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmListados_DDJJ_email_estudio_contable"
        Me.ShowInTaskbar = False
        Me.Text = "Email contador"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProcesandoToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents EnviarMailToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkIngresos_brutos As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPeriodo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkLiquidacion_iva As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkRegimen_informativo As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_ingresos_brutos As System.Windows.Forms.Label
    Friend WithEvents GuardarTodoToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HistorialToolStripButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents MailToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuardarTodoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PBToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents CancelarToolStripButton1 As System.Windows.Forms.ToolStripButton
End Class
