<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBase_datos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBase_datos))
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdCancelar = New System.Windows.Forms.Button
        Me.cmdCrearBaseDatos = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdBuscarBaseDatos = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.cmdReintentar = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 443)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(731, 43)
        Me.Panel2.TabIndex = 10096
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(616, 8)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdCrearBaseDatos
        '
        Me.cmdCrearBaseDatos.Location = New System.Drawing.Point(99, 243)
        Me.cmdCrearBaseDatos.Name = "cmdCrearBaseDatos"
        Me.cmdCrearBaseDatos.Size = New System.Drawing.Size(254, 38)
        Me.cmdCrearBaseDatos.TabIndex = 10097
        Me.cmdCrearBaseDatos.Text = "&Crear la base de datos..."
        Me.cmdCrearBaseDatos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCrearBaseDatos.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(96, 219)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(408, 21)
        Me.Label1.TabIndex = 10098
        Me.Label1.Text = "Seleccione crear la base de datos si es la primera vez que utiliza el Sistema."
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(96, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(416, 20)
        Me.Label2.TabIndex = 10099
        Me.Label2.Text = "Seleccione buscar la base de datos si ya realizó el proceso de crear la base de d" & _
            "atos."
        '
        'cmdBuscarBaseDatos
        '
        Me.cmdBuscarBaseDatos.Location = New System.Drawing.Point(99, 140)
        Me.cmdBuscarBaseDatos.Name = "cmdBuscarBaseDatos"
        Me.cmdBuscarBaseDatos.Size = New System.Drawing.Size(254, 38)
        Me.cmdBuscarBaseDatos.TabIndex = 10097
        Me.cmdBuscarBaseDatos.Text = "&Establecer ubicación de la base de datos..."
        Me.cmdBuscarBaseDatos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBuscarBaseDatos.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(94, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(318, 25)
        Me.Label3.TabIndex = 10098
        Me.Label3.Text = "Base de datos de SQL Server..."
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(99, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(620, 51)
        Me.Label4.TabIndex = 10099
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = Global.GALBERIX.My.Resources.Resources.server_view
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Location = New System.Drawing.Point(13, 13)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(50, 42)
        Me.Panel4.TabIndex = 10097
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Silver
        Me.Panel5.Location = New System.Drawing.Point(99, 203)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(600, 1)
        Me.Panel5.TabIndex = 10100
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Silver
        Me.Panel6.Location = New System.Drawing.Point(102, 100)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(600, 1)
        Me.Panel6.TabIndex = 10101
        '
        'cmdReintentar
        '
        Me.cmdReintentar.Location = New System.Drawing.Point(99, 349)
        Me.cmdReintentar.Name = "cmdReintentar"
        Me.cmdReintentar.Size = New System.Drawing.Size(254, 38)
        Me.cmdReintentar.TabIndex = 10102
        Me.cmdReintentar.Text = "&Reintentar ..."
        Me.cmdReintentar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdReintentar.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(96, 325)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(603, 21)
        Me.Label5.TabIndex = 10103
        Me.Label5.Text = "También puede reintentar la conexión luego de verificar posibles problemas técnic" & _
            "os"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Location = New System.Drawing.Point(99, 309)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(600, 1)
        Me.Panel1.TabIndex = 10104
        '
        'frmBase_datos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(731, 486)
        Me.Controls.Add(Me.cmdReintentar)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdCrearBaseDatos)
        Me.Controls.Add(Me.cmdBuscarBaseDatos)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBase_datos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuración de la base de datos"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdCrearBaseDatos As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarBaseDatos As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents cmdReintentar As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
