<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ventas_facturas_mostrar_numero_factura_generado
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
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtTipo = New System.Windows.Forms.Label()
        Me.txtNumero_comprobante = New System.Windows.Forms.Label()
        Me.txtNumero_punto_venta = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSalir
        '
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(301, 13)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(111, 28)
        Me.cmdSalir.TabIndex = 6
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdSalir)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 293)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(708, 53)
        Me.Panel1.TabIndex = 10
        '
        'txtTipo
        '
        Me.txtTipo.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtTipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTipo.ForeColor = System.Drawing.Color.Navy
        Me.txtTipo.Location = New System.Drawing.Point(12, 96)
        Me.txtTipo.Name = "txtTipo"
        Me.txtTipo.Size = New System.Drawing.Size(525, 23)
        Me.txtTipo.TabIndex = 25
        Me.txtTipo.Text = "FACTURA C"
        Me.txtTipo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumero_comprobante
        '
        Me.txtNumero_comprobante.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtNumero_comprobante.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNumero_comprobante.ForeColor = System.Drawing.Color.Navy
        Me.txtNumero_comprobante.Location = New System.Drawing.Point(592, 96)
        Me.txtNumero_comprobante.Name = "txtNumero_comprobante"
        Me.txtNumero_comprobante.Size = New System.Drawing.Size(105, 23)
        Me.txtNumero_comprobante.TabIndex = 24
        Me.txtNumero_comprobante.Text = "00000000"
        Me.txtNumero_comprobante.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNumero_punto_venta
        '
        Me.txtNumero_punto_venta.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtNumero_punto_venta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNumero_punto_venta.ForeColor = System.Drawing.Color.Navy
        Me.txtNumero_punto_venta.Location = New System.Drawing.Point(543, 96)
        Me.txtNumero_punto_venta.Name = "txtNumero_punto_venta"
        Me.txtNumero_punto_venta.Size = New System.Drawing.Size(45, 23)
        Me.txtNumero_punto_venta.TabIndex = 23
        Me.txtNumero_punto_venta.Text = "00000"
        Me.txtNumero_punto_venta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(11, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(307, 20)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Se ha generado el comprobante número..."
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(708, 30)
        Me.txtTitulo.TabIndex = 10107
        Me.txtTitulo.Text = "COMPROBANTE GENERADO CON EXITO"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMovimientos_ventas_facturas_mostrar_numero_factura_generado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(708, 346)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtTipo)
        Me.Controls.Add(Me.txtNumero_comprobante)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtNumero_punto_venta)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMovimientos_ventas_facturas_mostrar_numero_factura_generado"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Comprobante generado con éxito"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtTipo As System.Windows.Forms.Label
    Friend WithEvents txtNumero_comprobante As System.Windows.Forms.Label
    Friend WithEvents txtNumero_punto_venta As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
End Class
