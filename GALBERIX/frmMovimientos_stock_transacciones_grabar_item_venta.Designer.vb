<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_stock_transacciones_grabar_item_venta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_stock_transacciones_grabar_item_venta))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.Label()
        Me.txtOperacion = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtUnidad_medida = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDescripcion_almacen = New System.Windows.Forms.Label()
        Me.txtNumero_almacen = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNumero_lote = New System.Windows.Forms.ComboBox()
        Me.cmdBuscarAlmacen = New System.Windows.Forms.Button()
        Me.cmdBuscarItem = New System.Windows.Forms.Button()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.txtNombre_proveedor = New System.Windows.Forms.Label()
        Me.txtNumero_proveedor = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdBuscarProveedor = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(13, 194)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 10110
        Me.Label2.Text = "CANTIDAD"
        '
        'txtCantidad
        '
        Me.txtCantidad.Location = New System.Drawing.Point(138, 191)
        Me.txtCantidad.MaxLength = 12
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(108, 20)
        Me.txtCantidad.TabIndex = 30
        Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 367)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(584, 48)
        Me.Panel1.TabIndex = 9999
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(472, 8)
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
        Me.cmdAceptar.Location = New System.Drawing.Point(366, 8)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(100, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(138, 22)
        Me.txtCodigo.MaxLength = 12
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(108, 20)
        Me.txtCodigo.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(13, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 10113
        Me.Label4.Text = "CODIGO"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtDescripcion.Location = New System.Drawing.Point(138, 57)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(434, 45)
        Me.txtDescripcion.TabIndex = 10115
        '
        'txtOperacion
        '
        Me.txtOperacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtOperacion.FormattingEnabled = True
        Me.txtOperacion.Location = New System.Drawing.Point(138, 164)
        Me.txtOperacion.Name = "txtOperacion"
        Me.txtOperacion.Size = New System.Drawing.Size(434, 21)
        Me.txtOperacion.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(13, 168)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 10119
        Me.Label1.Text = "OPERACION"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(13, 122)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 13)
        Me.Label8.TabIndex = 10121
        Me.Label8.Text = "UNIDAD DE MEDIDA"
        '
        'txtUnidad_medida
        '
        Me.txtUnidad_medida.BackColor = System.Drawing.SystemColors.Control
        Me.txtUnidad_medida.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtUnidad_medida.Location = New System.Drawing.Point(138, 118)
        Me.txtUnidad_medida.Name = "txtUnidad_medida"
        Me.txtUnidad_medida.Size = New System.Drawing.Size(435, 20)
        Me.txtUnidad_medida.TabIndex = 10120
        Me.txtUnidad_medida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(13, 265)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 10124
        Me.Label3.Text = "Nº DE LOTE"
        '
        'txtDescripcion_almacen
        '
        Me.txtDescripcion_almacen.Location = New System.Drawing.Point(283, 236)
        Me.txtDescripcion_almacen.Name = "txtDescripcion_almacen"
        Me.txtDescripcion_almacen.Size = New System.Drawing.Size(289, 23)
        Me.txtDescripcion_almacen.TabIndex = 10128
        '
        'txtNumero_almacen
        '
        Me.txtNumero_almacen.Location = New System.Drawing.Point(138, 236)
        Me.txtNumero_almacen.MaxLength = 10
        Me.txtNumero_almacen.Name = "txtNumero_almacen"
        Me.txtNumero_almacen.Size = New System.Drawing.Size(108, 20)
        Me.txtNumero_almacen.TabIndex = 40
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(13, 239)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 13)
        Me.Label5.TabIndex = 10127
        Me.Label5.Text = "Nº DE ALMACEN"
        '
        'txtNumero_lote
        '
        Me.txtNumero_lote.Enabled = False
        Me.txtNumero_lote.FormattingEnabled = True
        Me.txtNumero_lote.Location = New System.Drawing.Point(138, 262)
        Me.txtNumero_lote.Name = "txtNumero_lote"
        Me.txtNumero_lote.Size = New System.Drawing.Size(108, 21)
        Me.txtNumero_lote.TabIndex = 50
        '
        'cmdBuscarAlmacen
        '
        Me.cmdBuscarAlmacen.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarAlmacen.BackgroundImage = CType(resources.GetObject("cmdBuscarAlmacen.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarAlmacen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarAlmacen.FlatAppearance.BorderSize = 0
        Me.cmdBuscarAlmacen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarAlmacen.ImageKey = "(ninguno)"
        Me.cmdBuscarAlmacen.Location = New System.Drawing.Point(254, 236)
        Me.cmdBuscarAlmacen.Name = "cmdBuscarAlmacen"
        Me.cmdBuscarAlmacen.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarAlmacen.TabIndex = 10126
        Me.cmdBuscarAlmacen.TabStop = False
        Me.cmdBuscarAlmacen.UseVisualStyleBackColor = False
        '
        'cmdBuscarItem
        '
        Me.cmdBuscarItem.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarItem.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscarItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarItem.FlatAppearance.BorderSize = 0
        Me.cmdBuscarItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarItem.ImageKey = "CP 09.ico"
        Me.cmdBuscarItem.Location = New System.Drawing.Point(254, 22)
        Me.cmdBuscarItem.Name = "cmdBuscarItem"
        Me.cmdBuscarItem.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarItem.TabIndex = 10114
        Me.cmdBuscarItem.TabStop = False
        Me.cmdBuscarItem.UseVisualStyleBackColor = False
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObservaciones.Location = New System.Drawing.Point(138, 336)
        Me.txtObservaciones.MaxLength = 50
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(434, 20)
        Me.txtObservaciones.TabIndex = 70
        '
        'txtNombre_proveedor
        '
        Me.txtNombre_proveedor.Location = New System.Drawing.Point(280, 289)
        Me.txtNombre_proveedor.Name = "txtNombre_proveedor"
        Me.txtNombre_proveedor.Size = New System.Drawing.Size(292, 23)
        Me.txtNombre_proveedor.TabIndex = 10134
        '
        'txtNumero_proveedor
        '
        Me.txtNumero_proveedor.Enabled = False
        Me.txtNumero_proveedor.Location = New System.Drawing.Point(138, 289)
        Me.txtNumero_proveedor.MaxLength = 10
        Me.txtNumero_proveedor.Name = "txtNumero_proveedor"
        Me.txtNumero_proveedor.Size = New System.Drawing.Size(108, 20)
        Me.txtNumero_proveedor.TabIndex = 60
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(13, 292)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 13)
        Me.Label9.TabIndex = 10133
        Me.Label9.Text = "Nº DE PROVEEDOR"
        '
        'cmdBuscarProveedor
        '
        Me.cmdBuscarProveedor.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarProveedor.BackgroundImage = CType(resources.GetObject("cmdBuscarProveedor.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarProveedor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarProveedor.Enabled = False
        Me.cmdBuscarProveedor.FlatAppearance.BorderSize = 0
        Me.cmdBuscarProveedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarProveedor.ImageKey = "(ninguno)"
        Me.cmdBuscarProveedor.Location = New System.Drawing.Point(254, 291)
        Me.cmdBuscarProveedor.Name = "cmdBuscarProveedor"
        Me.cmdBuscarProveedor.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarProveedor.TabIndex = 10132
        Me.cmdBuscarProveedor.TabStop = False
        Me.cmdBuscarProveedor.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(13, 339)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 13)
        Me.Label6.TabIndex = 10135
        Me.Label6.Text = "OBSERVACIONES"
        '
        'frmMovimientos_stock_transacciones_grabar_item_venta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(584, 415)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtNombre_proveedor)
        Me.Controls.Add(Me.txtNumero_proveedor)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmdBuscarProveedor)
        Me.Controls.Add(Me.txtObservaciones)
        Me.Controls.Add(Me.txtNumero_lote)
        Me.Controls.Add(Me.txtDescripcion_almacen)
        Me.Controls.Add(Me.txtNumero_almacen)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdBuscarAlmacen)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtUnidad_medida)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtOperacion)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.cmdBuscarItem)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCantidad)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_stock_transacciones_grabar_item_venta"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Item"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdBuscarItem As System.Windows.Forms.Button
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.Label
    Friend WithEvents txtOperacion As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtUnidad_medida As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion_almacen As System.Windows.Forms.Label
    Friend WithEvents txtNumero_almacen As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarAlmacen As System.Windows.Forms.Button
    Friend WithEvents txtNumero_lote As System.Windows.Forms.ComboBox
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents txtNombre_proveedor As System.Windows.Forms.Label
    Friend WithEvents txtNumero_proveedor As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarProveedor As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
