<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_stock_transacciones_ajuste_automatico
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_stock_transacciones_ajuste_automatico))
        Me.cmdBuscar_item_venta = New System.Windows.Forms.Button()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.Label()
        Me.StockStatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFecha_recuento = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtStock_fisico = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDescripcion_almacen = New System.Windows.Forms.Label()
        Me.txtNumero_almacen = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdBuscarAlmacen = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtTipo_item_stock = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.StockStatusStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdBuscar_item_venta
        '
        Me.cmdBuscar_item_venta.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscar_item_venta.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscar_item_venta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscar_item_venta.FlatAppearance.BorderSize = 0
        Me.cmdBuscar_item_venta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar_item_venta.ImageKey = "CP 09.ico"
        Me.cmdBuscar_item_venta.Location = New System.Drawing.Point(291, 157)
        Me.cmdBuscar_item_venta.Name = "cmdBuscar_item_venta"
        Me.cmdBuscar_item_venta.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_item_venta.TabIndex = 15
        Me.cmdBuscar_item_venta.TabStop = False
        Me.cmdBuscar_item_venta.UseVisualStyleBackColor = False
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(176, 156)
        Me.txtCodigo.MaxLength = 12
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(108, 20)
        Me.txtCodigo.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(14, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "CODIGO"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion.Location = New System.Drawing.Point(318, 156)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(426, 20)
        Me.txtDescripcion.TabIndex = 16
        '
        'StockStatusStrip1
        '
        Me.StockStatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3})
        Me.StockStatusStrip1.Location = New System.Drawing.Point(0, 364)
        Me.StockStatusStrip1.Name = "StockStatusStrip1"
        Me.StockStatusStrip1.Size = New System.Drawing.Size(750, 24)
        Me.StockStatusStrip1.TabIndex = 10119
        Me.StockStatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(94, 19)
        Me.ToolStripStatusLabel2.Text = "F12 -> Terminar"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(524, 19)
        Me.ToolStripStatusLabel3.Text = "Para que este procedimiento se lleve a cabo debe asegurarse que el Item está sin " & _
    "control de stock."
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.cmdAceptar)
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 320)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(750, 44)
        Me.Panel2.TabIndex = 10200
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAceptar.Location = New System.Drawing.Point(539, 7)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(100, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(645, 7)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(14, 215)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 10121
        Me.Label1.Text = "STOCK FISICO"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(14, 242)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(129, 13)
        Me.Label2.TabIndex = 10123
        Me.Label2.Text = "FECHA DEL RECUENTO"
        '
        'txtFecha_recuento
        '
        Me.txtFecha_recuento.Location = New System.Drawing.Point(176, 238)
        Me.txtFecha_recuento.Mask = "00/00/0000 00:00"
        Me.txtFecha_recuento.Name = "txtFecha_recuento"
        Me.txtFecha_recuento.Size = New System.Drawing.Size(108, 20)
        Me.txtFecha_recuento.TabIndex = 1000
        Me.txtFecha_recuento.ValidatingType = GetType(Date)
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(689, 13)
        Me.Label3.TabIndex = 10125
        Me.Label3.Text = "Establezca los datos necesarios para que el asistente genere el asiento de inicio " & _
    "de control de Stock del Item de venta."
        '
        'txtStock_fisico
        '
        Me.txtStock_fisico.Location = New System.Drawing.Point(176, 212)
        Me.txtStock_fisico.Name = "txtStock_fisico"
        Me.txtStock_fisico.Size = New System.Drawing.Size(108, 20)
        Me.txtStock_fisico.TabIndex = 100
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.Location = New System.Drawing.Point(291, 241)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(453, 30)
        Me.Label6.TabIndex = 10129
        Me.Label6.Text = "Fecha y hora del recuento físico. Se utilizada para actualizar el recuento físico" & _
    " con posibles movimientos posteriores que pudieran haberse registrado."
        '
        'txtDescripcion_almacen
        '
        Me.txtDescripcion_almacen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion_almacen.Location = New System.Drawing.Point(314, 280)
        Me.txtDescripcion_almacen.Name = "txtDescripcion_almacen"
        Me.txtDescripcion_almacen.Size = New System.Drawing.Size(430, 20)
        Me.txtDescripcion_almacen.TabIndex = 10296
        '
        'txtNumero_almacen
        '
        Me.txtNumero_almacen.Location = New System.Drawing.Point(176, 275)
        Me.txtNumero_almacen.MaxLength = 10
        Me.txtNumero_almacen.Name = "txtNumero_almacen"
        Me.txtNumero_almacen.Size = New System.Drawing.Size(108, 20)
        Me.txtNumero_almacen.TabIndex = 10000
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(14, 278)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 13)
        Me.Label7.TabIndex = 10295
        Me.Label7.Text = "Nº DE ALMACEN"
        '
        'cmdBuscarAlmacen
        '
        Me.cmdBuscarAlmacen.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarAlmacen.BackgroundImage = CType(resources.GetObject("cmdBuscarAlmacen.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarAlmacen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarAlmacen.FlatAppearance.BorderSize = 0
        Me.cmdBuscarAlmacen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarAlmacen.ImageKey = "(ninguno)"
        Me.cmdBuscarAlmacen.Location = New System.Drawing.Point(291, 275)
        Me.cmdBuscarAlmacen.Name = "cmdBuscarAlmacen"
        Me.cmdBuscarAlmacen.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarAlmacen.TabIndex = 10294
        Me.cmdBuscarAlmacen.TabStop = False
        Me.cmdBuscarAlmacen.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(17, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(721, 38)
        Me.Label8.TabIndex = 10297
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(17, 102)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(721, 21)
        Me.Label9.TabIndex = 10298
        Me.Label9.Text = "Nota: al registrar el ajuste el asieto tomará el precio de costo más reciente que " & _
    "existe en la tabla de items."
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Location = New System.Drawing.Point(21, 137)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(722, 3)
        Me.Panel1.TabIndex = 10299
        '
        'txtTipo_item_stock
        '
        Me.txtTipo_item_stock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTipo_item_stock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_item_stock.FormattingEnabled = True
        Me.txtTipo_item_stock.Location = New System.Drawing.Point(176, 183)
        Me.txtTipo_item_stock.Name = "txtTipo_item_stock"
        Me.txtTipo_item_stock.Size = New System.Drawing.Size(562, 21)
        Me.txtTipo_item_stock.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(14, 186)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.TabIndex = 10301
        Me.Label5.Text = "TIPO ITEM STOCK"
        '
        'frmMovimientos_stock_transacciones_ajuste_automatico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(750, 388)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtTipo_item_stock)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtDescripcion_almacen)
        Me.Controls.Add(Me.txtNumero_almacen)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmdBuscarAlmacen)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtStock_fisico)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtFecha_recuento)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.StockStatusStrip1)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.cmdBuscar_item_venta)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMovimientos_stock_transacciones_ajuste_automatico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ajustes automático de Stock"
        Me.StockStatusStrip1.ResumeLayout(False)
        Me.StockStatusStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdBuscar_item_venta As System.Windows.Forms.Button
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.Label
    Friend WithEvents StockStatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_recuento As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtStock_fisico As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtDescripcion_almacen As System.Windows.Forms.Label
    Friend WithEvents txtNumero_almacen As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarAlmacen As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtTipo_item_stock As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
