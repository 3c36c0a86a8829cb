<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ventas_facturas_impuestos_nuevo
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_ventas_facturas_impuestos_nuevo))
    Me.Label1 = New System.Windows.Forms.Label()
    Me.txtBase_imponible = New System.Windows.Forms.TextBox()
    Me.txtAlicuota = New System.Windows.Forms.TextBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.txtImporte = New System.Windows.Forms.TextBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Panel4 = New System.Windows.Forms.Panel()
    Me.cmdCancelar = New System.Windows.Forms.Button()
    Me.cmdAceptar = New System.Windows.Forms.Button()
    Me.txtDescripcion = New System.Windows.Forms.Label()
    Me.txtCodigo = New System.Windows.Forms.TextBox()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.cmdBuscar = New System.Windows.Forms.Button()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.Panel4.SuspendLayout()
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.ForeColor = System.Drawing.Color.Navy
    Me.Label1.Location = New System.Drawing.Point(21, 69)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(96, 13)
    Me.Label1.TabIndex = 10125
    Me.Label1.Text = "BASE IMPONIBLE"
    '
    'txtBase_imponible
    '
    Me.txtBase_imponible.Location = New System.Drawing.Point(199, 66)
    Me.txtBase_imponible.Name = "txtBase_imponible"
    Me.txtBase_imponible.Size = New System.Drawing.Size(118, 20)
    Me.txtBase_imponible.TabIndex = 4
    Me.txtBase_imponible.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txtAlicuota
    '
    Me.txtAlicuota.Location = New System.Drawing.Point(199, 92)
    Me.txtAlicuota.Name = "txtAlicuota"
    Me.txtAlicuota.Size = New System.Drawing.Size(118, 20)
    Me.txtAlicuota.TabIndex = 5
    Me.txtAlicuota.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.ForeColor = System.Drawing.Color.Navy
    Me.Label3.Location = New System.Drawing.Point(21, 95)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(60, 13)
    Me.Label3.TabIndex = 10127
    Me.Label3.Text = "ALICUOTA"
    '
    'txtImporte
    '
    Me.txtImporte.Location = New System.Drawing.Point(199, 118)
    Me.txtImporte.Name = "txtImporte"
    Me.txtImporte.Size = New System.Drawing.Size(118, 20)
    Me.txtImporte.TabIndex = 6
    Me.txtImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.ForeColor = System.Drawing.Color.Navy
    Me.Label4.Location = New System.Drawing.Point(21, 121)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(56, 13)
    Me.Label4.TabIndex = 10129
    Me.Label4.Text = "IMPORTE"
    '
    'Panel4
    '
    Me.Panel4.BackColor = System.Drawing.SystemColors.Control
    Me.Panel4.Controls.Add(Me.cmdCancelar)
    Me.Panel4.Controls.Add(Me.cmdAceptar)
    Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel4.Location = New System.Drawing.Point(0, 165)
    Me.Panel4.Name = "Panel4"
    Me.Panel4.Size = New System.Drawing.Size(667, 48)
    Me.Panel4.TabIndex = 10131
    '
    'cmdCancelar
    '
    Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
    Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCancelar.Location = New System.Drawing.Point(555, 11)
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
    Me.cmdAceptar.Location = New System.Drawing.Point(449, 11)
    Me.cmdAceptar.Name = "cmdAceptar"
    Me.cmdAceptar.Size = New System.Drawing.Size(100, 28)
    Me.cmdAceptar.TabIndex = 0
    Me.cmdAceptar.Text = "&Aceptar"
    Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdAceptar.UseVisualStyleBackColor = True
    '
    'txtDescripcion
    '
    Me.txtDescripcion.BackColor = System.Drawing.Color.Transparent
    Me.txtDescripcion.ForeColor = System.Drawing.Color.Black
    Me.txtDescripcion.Location = New System.Drawing.Point(315, 15)
    Me.txtDescripcion.Name = "txtDescripcion"
    Me.txtDescripcion.Size = New System.Drawing.Size(340, 20)
    Me.txtDescripcion.TabIndex = 10133
    '
    'txtCodigo
    '
    Me.txtCodigo.Location = New System.Drawing.Point(199, 15)
    Me.txtCodigo.MaxLength = 4
    Me.txtCodigo.Name = "txtCodigo"
    Me.txtCodigo.Size = New System.Drawing.Size(84, 20)
    Me.txtCodigo.TabIndex = 0
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.ForeColor = System.Drawing.Color.Navy
    Me.Label7.Location = New System.Drawing.Point(21, 18)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(49, 13)
    Me.Label7.TabIndex = 10135
    Me.Label7.Text = "CODIGO"
    '
    'cmdBuscar
    '
    Me.cmdBuscar.BackColor = System.Drawing.Color.Transparent
    Me.cmdBuscar.BackgroundImage = CType(resources.GetObject("cmdBuscar.BackgroundImage"), System.Drawing.Image)
    Me.cmdBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.cmdBuscar.FlatAppearance.BorderSize = 0
    Me.cmdBuscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdBuscar.ImageKey = "(ninguno)"
    Me.cmdBuscar.Location = New System.Drawing.Point(289, 16)
    Me.cmdBuscar.Name = "cmdBuscar"
    Me.cmdBuscar.Size = New System.Drawing.Size(20, 18)
    Me.cmdBuscar.TabIndex = 10136
    Me.cmdBuscar.TabStop = False
    Me.cmdBuscar.UseVisualStyleBackColor = False
    '
    'Panel1
    '
    Me.Panel1.BackColor = System.Drawing.SystemColors.Control
    Me.Panel1.Location = New System.Drawing.Point(23, 47)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(631, 1)
    Me.Panel1.TabIndex = 10137
    '
    'frmMovimientos_ventas_facturas_dialogo_impuestos_editar
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.CancelButton = Me.cmdCancelar
    Me.ClientSize = New System.Drawing.Size(667, 213)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.cmdBuscar)
    Me.Controls.Add(Me.txtCodigo)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.txtDescripcion)
    Me.Controls.Add(Me.Panel4)
    Me.Controls.Add(Me.txtImporte)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.txtAlicuota)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.txtBase_imponible)
    Me.Controls.Add(Me.Label1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.KeyPreview = True
    Me.Name = "frmMovimientos_ventas_facturas_dialogo_impuestos_editar"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Impuestos"
    Me.Panel4.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents txtBase_imponible As System.Windows.Forms.TextBox
  Friend WithEvents txtAlicuota As System.Windows.Forms.TextBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents txtImporte As System.Windows.Forms.TextBox
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Panel4 As System.Windows.Forms.Panel
  Friend WithEvents cmdCancelar As System.Windows.Forms.Button
  Friend WithEvents cmdAceptar As System.Windows.Forms.Button
  Friend WithEvents txtDescripcion As System.Windows.Forms.Label
  Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents cmdBuscar As System.Windows.Forms.Button
  Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
