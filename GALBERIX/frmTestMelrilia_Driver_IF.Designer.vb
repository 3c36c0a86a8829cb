<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTestMelrilia_Driver_IF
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
        Me.cmdEnviarSolicitudEstados = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.cmdDNF = New System.Windows.Forms.Button()
        Me.cmdTique = New System.Windows.Forms.Button()
        Me.cmdOpen1000hd = New System.Windows.Forms.Button()
        Me.cmdFecha = New System.Windows.Forms.Button()
        Me.cmdConsultarVigenciaCertificado = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmdEnviarSolicitudEstados
        '
        Me.cmdEnviarSolicitudEstados.Location = New System.Drawing.Point(26, 12)
        Me.cmdEnviarSolicitudEstados.Name = "cmdEnviarSolicitudEstados"
        Me.cmdEnviarSolicitudEstados.Size = New System.Drawing.Size(149, 23)
        Me.cmdEnviarSolicitudEstados.TabIndex = 0
        Me.cmdEnviarSolicitudEstados.Text = "TestSolicitudEstado()"
        Me.cmdEnviarSolicitudEstados.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(126, 327)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(495, 23)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar1.TabIndex = 1
        Me.ProgressBar1.Visible = False
        '
        'cmdDNF
        '
        Me.cmdDNF.Location = New System.Drawing.Point(26, 41)
        Me.cmdDNF.Name = "cmdDNF"
        Me.cmdDNF.Size = New System.Drawing.Size(149, 23)
        Me.cmdDNF.TabIndex = 2
        Me.cmdDNF.Text = "TestDNF"
        Me.cmdDNF.UseVisualStyleBackColor = True
        '
        'cmdTique
        '
        Me.cmdTique.Location = New System.Drawing.Point(26, 70)
        Me.cmdTique.Name = "cmdTique"
        Me.cmdTique.Size = New System.Drawing.Size(149, 23)
        Me.cmdTique.TabIndex = 3
        Me.cmdTique.Text = "Tique"
        Me.cmdTique.UseVisualStyleBackColor = True
        '
        'cmdOpen1000hd
        '
        Me.cmdOpen1000hd.Location = New System.Drawing.Point(26, 99)
        Me.cmdOpen1000hd.Name = "cmdOpen1000hd"
        Me.cmdOpen1000hd.Size = New System.Drawing.Size(149, 23)
        Me.cmdOpen1000hd.TabIndex = 4
        Me.cmdOpen1000hd.Text = "Open 1000 Handles"
        Me.cmdOpen1000hd.UseVisualStyleBackColor = True
        '
        'cmdFecha
        '
        Me.cmdFecha.Location = New System.Drawing.Point(26, 128)
        Me.cmdFecha.Name = "cmdFecha"
        Me.cmdFecha.Size = New System.Drawing.Size(149, 23)
        Me.cmdFecha.TabIndex = 5
        Me.cmdFecha.Text = "Fecha"
        Me.cmdFecha.UseVisualStyleBackColor = True
        '
        'cmdConsultarVigenciaCertificado
        '
        Me.cmdConsultarVigenciaCertificado.Location = New System.Drawing.Point(26, 157)
        Me.cmdConsultarVigenciaCertificado.Name = "cmdConsultarVigenciaCertificado"
        Me.cmdConsultarVigenciaCertificado.Size = New System.Drawing.Size(149, 23)
        Me.cmdConsultarVigenciaCertificado.TabIndex = 6
        Me.cmdConsultarVigenciaCertificado.Text = "Consultar vigencia certificado"
        Me.cmdConsultarVigenciaCertificado.UseVisualStyleBackColor = True
        '
        'frmTestMelrilia_Driver_IF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.cmdConsultarVigenciaCertificado)
        Me.Controls.Add(Me.cmdFecha)
        Me.Controls.Add(Me.cmdOpen1000hd)
        Me.Controls.Add(Me.cmdTique)
        Me.Controls.Add(Me.cmdDNF)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.cmdEnviarSolicitudEstados)
        Me.Name = "frmTestMelrilia_Driver_IF"
        Me.Text = "Test del driver Fénix IF"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmdEnviarSolicitudEstados As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdDNF As System.Windows.Forms.Button
    Friend WithEvents cmdTique As System.Windows.Forms.Button
    Friend WithEvents cmdOpen1000hd As System.Windows.Forms.Button
    Friend WithEvents cmdFecha As System.Windows.Forms.Button
    Friend WithEvents cmdConsultarVigenciaCertificado As System.Windows.Forms.Button
End Class
