<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHerramientas_consultas_WS_MiPyME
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
        Me.LogToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.FEDummyAppServerToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConsultarMontoObligadoRecepcionToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.txtRespuesta = New System.Windows.Forms.TextBox()
        Me.FEDummyAuthServerToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.LogToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'LogToolStripStatusLabel
        '
        Me.LogToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.LogToolStripStatusLabel.Name = "LogToolStripStatusLabel"
        Me.LogToolStripStatusLabel.Size = New System.Drawing.Size(77, 19)
        Me.LogToolStripStatusLabel.Text = "                      "
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FEDummyAppServerToolStripButton1, Me.ToolStripSeparator1, Me.FEDummyAuthServerToolStripButton2, Me.ToolStripSeparator3, Me.ConsultarMontoObligadoRecepcionToolStripButton1, Me.ToolStripSeparator2, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'FEDummyAppServerToolStripButton1
        '
        Me.FEDummyAppServerToolStripButton1.Image = My.Resources.Resources.Net16
        Me.FEDummyAppServerToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FEDummyAppServerToolStripButton1.Name = "FEDummyAppServerToolStripButton1"
        Me.FEDummyAppServerToolStripButton1.Size = New System.Drawing.Size(139, 22)
        Me.FEDummyAppServerToolStripButton1.Text = "FEDummy.AppServer"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ConsultarMontoObligadoRecepcionToolStripButton1
        '
        Me.ConsultarMontoObligadoRecepcionToolStripButton1.Image = My.Resources.Resources.Net16
        Me.ConsultarMontoObligadoRecepcionToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ConsultarMontoObligadoRecepcionToolStripButton1.Name = "ConsultarMontoObligadoRecepcionToolStripButton1"
        Me.ConsultarMontoObligadoRecepcionToolStripButton1.Size = New System.Drawing.Size(218, 22)
        Me.ConsultarMontoObligadoRecepcionToolStripButton1.Text = "ConsultarMontoObligadoRecepcion"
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
        'txtRespuesta
        '
        Me.txtRespuesta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRespuesta.Location = New System.Drawing.Point(13, 29)
        Me.txtRespuesta.Multiline = True
        Me.txtRespuesta.Name = "txtRespuesta"
        Me.txtRespuesta.Size = New System.Drawing.Size(959, 508)
        Me.txtRespuesta.TabIndex = 2
        '
        'FEDummyAuthServerToolStripButton2
        '
        Me.FEDummyAuthServerToolStripButton2.Image = My.Resources.Resources.Net16
        Me.FEDummyAuthServerToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FEDummyAuthServerToolStripButton2.Name = "FEDummyAuthServerToolStripButton2"
        Me.FEDummyAuthServerToolStripButton2.Size = New System.Drawing.Size(143, 22)
        Me.FEDummyAuthServerToolStripButton2.Text = "FEDummy.AuthServer"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'frmHerramientas_consultas_WS_MiPyME
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 562)
        Me.Controls.Add(Me.txtRespuesta)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "frmHerramientas_consultas_WS_MiPyME"
        Me.Text = "Herramientas de control de cliente  WebService"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents FEDummyAppServerToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtRespuesta As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LogToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ConsultarMontoObligadoRecepcionToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FEDummyAuthServerToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
End Class
