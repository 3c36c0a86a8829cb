<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_parametros_longitud_codigo_pesables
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
        Me.txtPrefijo_codigo_pesables = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLongitud_codigo_pesables = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTipo_dato_codigo_pesables = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDecimales_codigos_pesables = New System.Windows.Forms.TextBox()
        Me.cmdAplicar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Prefijo de los códigos:"
        '
        'txtPrefijo_codigo_pesables
        '
        Me.txtPrefijo_codigo_pesables.Location = New System.Drawing.Point(200, 15)
        Me.txtPrefijo_codigo_pesables.Name = "txtPrefijo_codigo_pesables"
        Me.txtPrefijo_codigo_pesables.Size = New System.Drawing.Size(320, 20)
        Me.txtPrefijo_codigo_pesables.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Longitud del código (PLU):"
        '
        'txtLongitud_codigo_pesables
        '
        Me.txtLongitud_codigo_pesables.Location = New System.Drawing.Point(200, 45)
        Me.txtLongitud_codigo_pesables.Name = "txtLongitud_codigo_pesables"
        Me.txtLongitud_codigo_pesables.Size = New System.Drawing.Size(90, 20)
        Me.txtLongitud_codigo_pesables.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Tipo de dato (peso o importe):"
        '
        'txtTipo_dato_codigo_pesables
        '
        Me.txtTipo_dato_codigo_pesables.Location = New System.Drawing.Point(200, 75)
        Me.txtTipo_dato_codigo_pesables.Name = "txtTipo_dato_codigo_pesables"
        Me.txtTipo_dato_codigo_pesables.Size = New System.Drawing.Size(90, 20)
        Me.txtTipo_dato_codigo_pesables.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Decimales del dato:"
        '
        'txtDecimales_codigos_pesables
        '
        Me.txtDecimales_codigos_pesables.Location = New System.Drawing.Point(200, 105)
        Me.txtDecimales_codigos_pesables.Name = "txtDecimales_codigos_pesables"
        Me.txtDecimales_codigos_pesables.Size = New System.Drawing.Size(90, 20)
        Me.txtDecimales_codigos_pesables.TabIndex = 7
        '
        'cmdAplicar
        '
        Me.cmdAplicar.Location = New System.Drawing.Point(320, 145)
        Me.cmdAplicar.Name = "cmdAplicar"
        Me.cmdAplicar.Size = New System.Drawing.Size(95, 32)
        Me.cmdAplicar.TabIndex = 8
        Me.cmdAplicar.Text = "&Aplicar"
        Me.cmdAplicar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(421, 145)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(95, 32)
        Me.cmdCancelar.TabIndex = 9
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'frmArchivos_parametros_longitud_codigo_pesables
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(530, 190)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAplicar)
        Me.Controls.Add(Me.txtPrefijo_codigo_pesables)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtLongitud_codigo_pesables)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTipo_dato_codigo_pesables)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDecimales_codigos_pesables)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArchivos_parametros_longitud_codigo_pesables"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CODIGOS DE ARTICULOS PESABLES"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPrefijo_codigo_pesables As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLongitud_codigo_pesables As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_dato_codigo_pesables As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDecimales_codigos_pesables As System.Windows.Forms.TextBox
    Friend WithEvents cmdAplicar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
