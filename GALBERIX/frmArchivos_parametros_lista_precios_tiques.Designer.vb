<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_parametros_lista_precios_tiques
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_parametros_lista_precios_tiques))
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtDescripcion_lista_precios = New System.Windows.Forms.Label()
        Me.cmdListaPrecios = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdGrabar = New System.Windows.Forms.Button()
        Me.cmdBorrarListaPrecios = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = My.Resources.Resources.preferences
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Location = New System.Drawing.Point(12, 12)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(50, 42)
        Me.Panel4.TabIndex = 10117
        '
        'txtDescripcion_lista_precios
        '
        Me.txtDescripcion_lista_precios.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion_lista_precios.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtDescripcion_lista_precios.Location = New System.Drawing.Point(12, 121)
        Me.txtDescripcion_lista_precios.Name = "txtDescripcion_lista_precios"
        Me.txtDescripcion_lista_precios.Size = New System.Drawing.Size(527, 23)
        Me.txtDescripcion_lista_precios.TabIndex = 10121
        Me.txtDescripcion_lista_precios.Text = "No establecido"
        Me.txtDescripcion_lista_precios.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdListaPrecios
        '
        Me.cmdListaPrecios.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdListaPrecios.BackColor = System.Drawing.Color.Transparent
        Me.cmdListaPrecios.BackgroundImage = CType(resources.GetObject("cmdListaPrecios.BackgroundImage"), System.Drawing.Image)
        Me.cmdListaPrecios.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdListaPrecios.FlatAppearance.BorderSize = 0
        Me.cmdListaPrecios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdListaPrecios.ImageKey = "(ninguno)"
        Me.cmdListaPrecios.Location = New System.Drawing.Point(545, 123)
        Me.cmdListaPrecios.Name = "cmdListaPrecios"
        Me.cmdListaPrecios.Size = New System.Drawing.Size(20, 18)
        Me.cmdListaPrecios.TabIndex = 10123
        Me.cmdListaPrecios.TabStop = False
        Me.cmdListaPrecios.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(68, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(277, 25)
        Me.Label7.TabIndex = 10124
        Me.Label7.Text = "Lista de precios para tiques"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(70, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(495, 54)
        Me.Label8.TabIndex = 10125
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.DarkGray
        Me.Panel5.Location = New System.Drawing.Point(12, 94)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(593, 1)
        Me.Panel5.TabIndex = 10126
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 437)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(615, 24)
        Me.StatusStrip1.TabIndex = 10127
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
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdGrabar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 389)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(615, 48)
        Me.Panel1.TabIndex = 10128
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(503, 11)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdGrabar
        '
        Me.cmdGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrabar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrabar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGrabar.Location = New System.Drawing.Point(397, 11)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(100, 28)
        Me.cmdGrabar.TabIndex = 0
        Me.cmdGrabar.Text = "&Aplicar"
        Me.cmdGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrabar.UseVisualStyleBackColor = True
        '
        'cmdBorrarListaPrecios
        '
        Me.cmdBorrarListaPrecios.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBorrarListaPrecios.BackColor = System.Drawing.Color.Transparent
        Me.cmdBorrarListaPrecios.BackgroundImage = My.Resources.Resources.Cancelar
        Me.cmdBorrarListaPrecios.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBorrarListaPrecios.FlatAppearance.BorderSize = 0
        Me.cmdBorrarListaPrecios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBorrarListaPrecios.ImageKey = "(ninguno)"
        Me.cmdBorrarListaPrecios.Location = New System.Drawing.Point(571, 122)
        Me.cmdBorrarListaPrecios.Name = "cmdBorrarListaPrecios"
        Me.cmdBorrarListaPrecios.Size = New System.Drawing.Size(20, 18)
        Me.cmdBorrarListaPrecios.TabIndex = 10129
        Me.cmdBorrarListaPrecios.TabStop = False
        Me.cmdBorrarListaPrecios.UseVisualStyleBackColor = False
        '
        'frmArchivos_parametros_lista_precios_tiques
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(615, 461)
        Me.Controls.Add(Me.cmdBorrarListaPrecios)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmdListaPrecios)
        Me.Controls.Add(Me.txtDescripcion_lista_precios)
        Me.Controls.Add(Me.Panel4)
        Me.Name = "frmArchivos_parametros_lista_precios_tiques"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lista de precios para tiques"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel4 As Panel
    Friend WithEvents txtDescripcion_lista_precios As Label
    Friend WithEvents cmdListaPrecios As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdGrabar As Button
    Friend WithEvents cmdBorrarListaPrecios As Button
End Class
