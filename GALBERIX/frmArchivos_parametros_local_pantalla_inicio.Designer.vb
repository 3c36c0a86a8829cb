<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_parametros_local_pantalla_inicio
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
        Me.cboVentana_inicio = New System.Windows.Forms.ComboBox()
        Me.chkPantalla_inicial = New System.Windows.Forms.CheckBox()
        Me.cmdAplicar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ventana de inicio:"
        '
        'cboVentana_inicio
        '
        Me.cboVentana_inicio.Location = New System.Drawing.Point(200, 15)
        Me.cboVentana_inicio.Name = "cboVentana_inicio"
        Me.cboVentana_inicio.Size = New System.Drawing.Size(300, 20)
        Me.cboVentana_inicio.TabIndex = 1
        Me.cboVentana_inicio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVentana_inicio.FormattingEnabled = True
        '
        'chkPantalla_inicial
        '
        Me.chkPantalla_inicial.AutoSize = True
        Me.chkPantalla_inicial.Location = New System.Drawing.Point(12, 45)
        Me.chkPantalla_inicial.Name = "chkPantalla_inicial"
        Me.chkPantalla_inicial.Size = New System.Drawing.Size(440, 17)
        Me.chkPantalla_inicial.TabIndex = 2
        Me.chkPantalla_inicial.Text = "Mostrar la pantalla inicial (elegir base de datos y empresa)"
        Me.chkPantalla_inicial.UseVisualStyleBackColor = True
        '
        'cmdAplicar
        '
        Me.cmdAplicar.Location = New System.Drawing.Point(306, 78)
        Me.cmdAplicar.Name = "cmdAplicar"
        Me.cmdAplicar.Size = New System.Drawing.Size(95, 32)
        Me.cmdAplicar.TabIndex = 3
        Me.cmdAplicar.Text = "&Aplicar"
        Me.cmdAplicar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(407, 78)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(95, 32)
        Me.cmdCancelar.TabIndex = 4
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'frmArchivos_parametros_local_pantalla_inicio
        '
        Me.AcceptButton = Me.cmdAplicar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(520, 122)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAplicar)
        Me.Controls.Add(Me.chkPantalla_inicial)
        Me.Controls.Add(Me.cboVentana_inicio)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArchivos_parametros_local_pantalla_inicio"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ARCHIVOS > PARAMETROS > LOCAL > PANTALLA DE INICIO"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboVentana_inicio As System.Windows.Forms.ComboBox
    Friend WithEvents chkPantalla_inicial As System.Windows.Forms.CheckBox
    Friend WithEvents cmdAplicar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
