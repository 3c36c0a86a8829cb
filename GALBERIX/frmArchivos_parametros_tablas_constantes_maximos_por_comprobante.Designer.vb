<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_parametros_tablas_constantes_maximos_por_comprobante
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
        Me.txtImporte_maximo_tique = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtImporte_maximo_tique_factura_A = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtImporte_maximo_tique_factura_B = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtImporte_prohibido_punto_venta_minorista = New System.Windows.Forms.TextBox()
        Me.cmdAceptar = New System.Windows.Forms.Button()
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
        Me.Label1.Text = "Importe máximo por tique:"
        '
        'txtImporte_maximo_tique
        '
        Me.txtImporte_maximo_tique.Location = New System.Drawing.Point(200, 15)
        Me.txtImporte_maximo_tique.Name = "txtImporte_maximo_tique"
        Me.txtImporte_maximo_tique.Size = New System.Drawing.Size(200, 20)
        Me.txtImporte_maximo_tique.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(186, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Importe máximo tique factura A:"
        '
        'txtImporte_maximo_tique_factura_A
        '
        Me.txtImporte_maximo_tique_factura_A.Location = New System.Drawing.Point(200, 45)
        Me.txtImporte_maximo_tique_factura_A.Name = "txtImporte_maximo_tique_factura_A"
        Me.txtImporte_maximo_tique_factura_A.Size = New System.Drawing.Size(200, 20)
        Me.txtImporte_maximo_tique_factura_A.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(186, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Importe máximo tique factura B:"
        '
        'txtImporte_maximo_tique_factura_B
        '
        Me.txtImporte_maximo_tique_factura_B.Location = New System.Drawing.Point(200, 75)
        Me.txtImporte_maximo_tique_factura_B.Name = "txtImporte_maximo_tique_factura_B"
        Me.txtImporte_maximo_tique_factura_B.Size = New System.Drawing.Size(200, 20)
        Me.txtImporte_maximo_tique_factura_B.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(216, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Importe prohibido en punto de venta:"
        '
        'txtImporte_prohibido_punto_venta_minorista
        '
        Me.txtImporte_prohibido_punto_venta_minorista.Location = New System.Drawing.Point(200, 105)
        Me.txtImporte_prohibido_punto_venta_minorista.Name = "txtImporte_prohibido_punto_venta_minorista"
        Me.txtImporte_prohibido_punto_venta_minorista.Size = New System.Drawing.Size(200, 20)
        Me.txtImporte_prohibido_punto_venta_minorista.TabIndex = 7
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(346, 140)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(95, 32)
        Me.cmdAceptar.TabIndex = 8
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(447, 140)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(95, 32)
        Me.cmdCancelar.TabIndex = 9
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'frmArchivos_parametros_tablas_constantes_maximos_por_comprobante
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(560, 184)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.txtImporte_prohibido_punto_venta_minorista)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtImporte_maximo_tique_factura_B)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtImporte_maximo_tique_factura_A)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtImporte_maximo_tique)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArchivos_parametros_tablas_constantes_maximos_por_comprobante"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ARCHIVOS > PARAMETROS > IMPORTES MAXIMOS POR COMPROBANTE"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_maximo_tique As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_maximo_tique_factura_A As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_maximo_tique_factura_B As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_prohibido_punto_venta_minorista As System.Windows.Forms.TextBox
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
End Class
