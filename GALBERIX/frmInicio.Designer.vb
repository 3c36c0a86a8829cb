<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInicio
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInicio))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.IniciarGestionTotalToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.IniciarPuntoVentaToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.IniciarPuntoVentaToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CambiarCuitToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AdministrarCuitsToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.BackupDeLaBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasCambiarServidorSQLServerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NombreBaseDatosToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtNombre = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SalirToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IniciarGestionTotalToolStripButton1, Me.IniciarPuntoVentaToolStripSeparator6, Me.IniciarPuntoVentaToolStripButton1, Me.ToolStripSeparator2, Me.CambiarCuitToolStripButton1, Me.ToolStripSeparator3, Me.AdministrarCuitsToolStripButton1, Me.ToolStripSeparator4, Me.HerramientasToolStripDropDownButton1, Me.ToolStripSeparator1, Me.SalirToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(977, 32)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'IniciarGestionTotalToolStripButton1
        '
        Me.IniciarGestionTotalToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.Media01
        Me.IniciarGestionTotalToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.IniciarGestionTotalToolStripButton1.Name = "IniciarGestionTotalToolStripButton1"
        Me.IniciarGestionTotalToolStripButton1.Size = New System.Drawing.Size(114, 29)
        Me.IniciarGestionTotalToolStripButton1.Text = "&Iniciar sistema ..."
        '
        'IniciarPuntoVentaToolStripSeparator6
        '
        Me.IniciarPuntoVentaToolStripSeparator6.Name = "IniciarPuntoVentaToolStripSeparator6"
        Me.IniciarPuntoVentaToolStripSeparator6.Size = New System.Drawing.Size(6, 32)
        '
        'IniciarPuntoVentaToolStripButton1
        '
        Me.IniciarPuntoVentaToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.Media01
        Me.IniciarPuntoVentaToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.IniciarPuntoVentaToolStripButton1.Name = "IniciarPuntoVentaToolStripButton1"
        Me.IniciarPuntoVentaToolStripButton1.Size = New System.Drawing.Size(175, 29)
        Me.IniciarPuntoVentaToolStripButton1.Text = "Iniciar &Punto de venta F11 ..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 32)
        '
        'CambiarCuitToolStripButton1
        '
        Me.CambiarCuitToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.CP_09
        Me.CambiarCuitToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CambiarCuitToolStripButton1.Name = "CambiarCuitToolStripButton1"
        Me.CambiarCuitToolStripButton1.Size = New System.Drawing.Size(100, 29)
        Me.CambiarCuitToolStripButton1.Text = "Cambiar CUIT"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 32)
        '
        'AdministrarCuitsToolStripButton1
        '
        Me.AdministrarCuitsToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.pencil
        Me.AdministrarCuitsToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AdministrarCuitsToolStripButton1.Name = "AdministrarCuitsToolStripButton1"
        Me.AdministrarCuitsToolStripButton1.Size = New System.Drawing.Size(123, 29)
        Me.AdministrarCuitsToolStripButton1.Text = "Administrar CUITS"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 32)
        '
        'HerramientasToolStripDropDownButton1
        '
        Me.HerramientasToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackupDeLaBaseDeDatosToolStripMenuItem, Me.HerramientasCambiarServidorSQLServerToolStripMenuItem})
        Me.HerramientasToolStripDropDownButton1.Image = Global.GALBERIX.My.Resources.Resources.wrench
        Me.HerramientasToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HerramientasToolStripDropDownButton1.Name = "HerramientasToolStripDropDownButton1"
        Me.HerramientasToolStripDropDownButton1.Size = New System.Drawing.Size(107, 29)
        Me.HerramientasToolStripDropDownButton1.Text = "Herramientas"
        '
        'BackupDeLaBaseDeDatosToolStripMenuItem
        '
        Me.BackupDeLaBaseDeDatosToolStripMenuItem.Image = Global.GALBERIX.My.Resources.Resources.data_disk
        Me.BackupDeLaBaseDeDatosToolStripMenuItem.Name = "BackupDeLaBaseDeDatosToolStripMenuItem"
        Me.BackupDeLaBaseDeDatosToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.BackupDeLaBaseDeDatosToolStripMenuItem.Text = "Backup de la base de datos"
        '
        'HerramientasCambiarServidorSQLServerToolStripMenuItem
        '
        Me.HerramientasCambiarServidorSQLServerToolStripMenuItem.Name = "HerramientasCambiarServidorSQLServerToolStripMenuItem"
        Me.HerramientasCambiarServidorSQLServerToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.HerramientasCambiarServidorSQLServerToolStripMenuItem.Text = "&Cambiar de servidor SQL Server"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 32)
        '
        'SalirToolStripButton1
        '
        Me.SalirToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.shell32_28
        Me.SalirToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton1.Name = "SalirToolStripButton1"
        Me.SalirToolStripButton1.Size = New System.Drawing.Size(49, 29)
        Me.SalirToolStripButton1.Text = "&Salir"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.NombreBaseDatosToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 521)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(977, 22)
        Me.StatusStrip1.TabIndex = 10100
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(95, 17)
        Me.ToolStripStatusLabel3.Text = "BASE DE DATOS: "
        '
        'NombreBaseDatosToolStripStatusLabel2
        '
        Me.NombreBaseDatosToolStripStatusLabel2.Name = "NombreBaseDatosToolStripStatusLabel2"
        Me.NombreBaseDatosToolStripStatusLabel2.Size = New System.Drawing.Size(177, 17)
        Me.NombreBaseDatosToolStripStatusLabel2.Text = "GT...................................................."
        Me.NombreBaseDatosToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNombre
        '
        Me.txtNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombre.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.txtNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombre.ForeColor = System.Drawing.Color.White
        Me.txtNombre.Location = New System.Drawing.Point(0, 32)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(977, 48)
        Me.txtNombre.TabIndex = 10101
        Me.txtNombre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Location = New System.Drawing.Point(0, 83)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(977, 435)
        Me.Panel1.TabIndex = 10112
        '
        'SalirToolStripButton3
        '
        Me.SalirToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SalirToolStripButton3.Image = CType(resources.GetObject("SalirToolStripButton3.Image"), System.Drawing.Image)
        Me.SalirToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton3.Name = "SalirToolStripButton3"
        Me.SalirToolStripButton3.Size = New System.Drawing.Size(33, 22)
        Me.SalirToolStripButton3.Text = "&Salir"
        '
        'frmInicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(977, 543)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmInicio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fénix Gestión Total (GT)"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents AdministrarCuitsToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SalirToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents IniciarGestionTotalToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents txtNombre As System.Windows.Forms.Label
    Friend WithEvents CambiarCuitToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents HerramientasToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents BackupDeLaBaseDeDatosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasCambiarServidorSQLServerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IniciarPuntoVentaToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents NombreBaseDatosToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents IniciarPuntoVentaToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
End Class
