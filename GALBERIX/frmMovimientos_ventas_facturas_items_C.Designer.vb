<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ventas_facturas_items_C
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
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtImporte_total = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtImporte_bonificacion = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPorcentaje_bonificacion = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPrecio = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtUnidad_medida = New System.Windows.Forms.Label()
        Me.txtTipo_unidad_medida = New System.Windows.Forms.Label()
        Me.cmdBuscarTipoUnidadMedida = New System.Windows.Forms.Button()
        Me.cmdBuscar_item_venta = New System.Windows.Forms.Button()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.EstadoPrecioToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtNumero_lote = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PanelBonificacion = New System.Windows.Forms.Panel()
        Me.txtLongitud_descripcion = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.PanelBonificacion.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(14, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "DESCRIPCION"
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(156, 23)
        Me.txtCodigo.MaxLength = 12
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(108, 20)
        Me.txtCodigo.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(14, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "CODIGO"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(606, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(105, 28)
        Me.cmdCancelar.TabIndex = 11
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAceptar.Location = New System.Drawing.Point(495, 10)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(105, 28)
        Me.cmdAceptar.TabIndex = 10
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'txtImporte_total
        '
        Me.txtImporte_total.BackColor = System.Drawing.SystemColors.Control
        Me.txtImporte_total.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_total.ForeColor = System.Drawing.Color.Black
        Me.txtImporte_total.Location = New System.Drawing.Point(158, 329)
        Me.txtImporte_total.Name = "txtImporte_total"
        Me.txtImporte_total.Size = New System.Drawing.Size(108, 20)
        Me.txtImporte_total.TabIndex = 18
        Me.txtImporte_total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(19, 333)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "TOTAL"
        '
        'txtImporte_bonificacion
        '
        Me.txtImporte_bonificacion.BackColor = System.Drawing.SystemColors.Control
        Me.txtImporte_bonificacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_bonificacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtImporte_bonificacion.Location = New System.Drawing.Point(592, 10)
        Me.txtImporte_bonificacion.Name = "txtImporte_bonificacion"
        Me.txtImporte_bonificacion.Size = New System.Drawing.Size(108, 20)
        Me.txtImporte_bonificacion.TabIndex = 16
        Me.txtImporte_bonificacion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(448, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(134, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "IMPORTE BONIFICACION"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(272, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "%"
        '
        'txtPorcentaje_bonificacion
        '
        Me.txtPorcentaje_bonificacion.Location = New System.Drawing.Point(158, 11)
        Me.txtPorcentaje_bonificacion.Name = "txtPorcentaje_bonificacion"
        Me.txtPorcentaje_bonificacion.Size = New System.Drawing.Size(108, 20)
        Me.txtPorcentaje_bonificacion.TabIndex = 50
        Me.txtPorcentaje_bonificacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(14, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "% BONIFICACION"
        '
        'txtPrecio
        '
        Me.txtPrecio.Location = New System.Drawing.Point(158, 205)
        Me.txtPrecio.Name = "txtPrecio"
        Me.txtPrecio.Size = New System.Drawing.Size(108, 20)
        Me.txtPrecio.TabIndex = 40
        Me.txtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(14, 208)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "PRECIO"
        '
        'txtCantidad
        '
        Me.txtCantidad.Location = New System.Drawing.Point(158, 180)
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(108, 20)
        Me.txtCantidad.TabIndex = 30
        Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(14, 183)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "CANTIDAD"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Location = New System.Drawing.Point(0, 370)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(714, 47)
        Me.Panel1.TabIndex = 0
        '
        'txtUnidad_medida
        '
        Me.txtUnidad_medida.BackColor = System.Drawing.SystemColors.Control
        Me.txtUnidad_medida.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtUnidad_medida.Location = New System.Drawing.Point(158, 134)
        Me.txtUnidad_medida.Name = "txtDescripcion_nunidad_medida"
        Me.txtUnidad_medida.Size = New System.Drawing.Size(516, 20)
        Me.txtUnidad_medida.TabIndex = 22
        Me.txtUnidad_medida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTipo_unidad_medida
        '
        Me.txtTipo_unidad_medida.BackColor = System.Drawing.SystemColors.Control
        Me.txtTipo_unidad_medida.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTipo_unidad_medida.Location = New System.Drawing.Point(158, 134)
        Me.txtTipo_unidad_medida.Name = "txtTipo_unidad_medida"
        Me.txtTipo_unidad_medida.Size = New System.Drawing.Size(66, 20)
        Me.txtTipo_unidad_medida.TabIndex = 24
        Me.txtTipo_unidad_medida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBuscarTipoUnidadMedida
        '
        Me.cmdBuscarTipoUnidadMedida.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarTipoUnidadMedida.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscarTipoUnidadMedida.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarTipoUnidadMedida.FlatAppearance.BorderSize = 0
        Me.cmdBuscarTipoUnidadMedida.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarTipoUnidadMedida.ImageKey = "CP 09.ico"
        Me.cmdBuscarTipoUnidadMedida.Location = New System.Drawing.Point(680, 136)
        Me.cmdBuscarTipoUnidadMedida.Name = "cmdBuscarTipoUnidadMedida"
        Me.cmdBuscarTipoUnidadMedida.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarTipoUnidadMedida.TabIndex = 23
        Me.cmdBuscarTipoUnidadMedida.TabStop = False
        Me.cmdBuscarTipoUnidadMedida.UseVisualStyleBackColor = False
        '
        'cmdBuscar_item_venta
        '
        Me.cmdBuscar_item_venta.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscar_item_venta.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscar_item_venta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscar_item_venta.FlatAppearance.BorderSize = 0
        Me.cmdBuscar_item_venta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar_item_venta.ImageKey = "CP 09.ico"
        Me.cmdBuscar_item_venta.Location = New System.Drawing.Point(269, 23)
        Me.cmdBuscar_item_venta.Name = "cmdBuscar_item_venta"
        Me.cmdBuscar_item_venta.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_item_venta.TabIndex = 1
        Me.cmdBuscar_item_venta.TabStop = False
        Me.cmdBuscar_item_venta.UseVisualStyleBackColor = False
        '
        'txtDescripcion
        '
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Location = New System.Drawing.Point(156, 50)
        Me.txtDescripcion.MaxLength = 255
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescripcion.Size = New System.Drawing.Size(545, 77)
        Me.txtDescripcion.TabIndex = 20
        Me.txtDescripcion.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.EstadoPrecioToolStripStatusLabel1, Me.txtNumero_lote})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 418)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(714, 24)
        Me.StatusStrip1.TabIndex = 39
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(74, 19)
        Me.ToolStripStatusLabel2.Text = "ESC -> Salir  "
        '
        'EstadoPrecioToolStripStatusLabel1
        '
        Me.EstadoPrecioToolStripStatusLabel1.AutoSize = False
        Me.EstadoPrecioToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.EstadoPrecioToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.EstadoPrecioToolStripStatusLabel1.Name = "EstadoPrecioToolStripStatusLabel1"
        Me.EstadoPrecioToolStripStatusLabel1.Size = New System.Drawing.Size(300, 19)
        Me.EstadoPrecioToolStripStatusLabel1.Text = "Cálculo precio"
        Me.EstadoPrecioToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumero_lote
        '
        Me.txtNumero_lote.AutoSize = False
        Me.txtNumero_lote.Name = "txtNumero_lote"
        Me.txtNumero_lote.Size = New System.Drawing.Size(100, 19)
        Me.txtNumero_lote.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Location = New System.Drawing.Point(17, 161)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(683, 1)
        Me.Panel2.TabIndex = 41
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(14, 137)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 13)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "UNIDAD DE MEDIDA"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Location = New System.Drawing.Point(17, 243)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(683, 1)
        Me.Panel3.TabIndex = 42
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Location = New System.Drawing.Point(17, 314)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(683, 1)
        Me.Panel4.TabIndex = 43
        '
        'PanelBonificacion
        '
        Me.PanelBonificacion.Controls.Add(Me.txtImporte_bonificacion)
        Me.PanelBonificacion.Controls.Add(Me.Label5)
        Me.PanelBonificacion.Controls.Add(Me.txtPorcentaje_bonificacion)
        Me.PanelBonificacion.Controls.Add(Me.Label6)
        Me.PanelBonificacion.Controls.Add(Me.Label8)
        Me.PanelBonificacion.Location = New System.Drawing.Point(0, 254)
        Me.PanelBonificacion.Name = "PanelBonificacion"
        Me.PanelBonificacion.Size = New System.Drawing.Size(714, 46)
        Me.PanelBonificacion.TabIndex = 4
        '
        'txtLongitud_descripcion
        '
        Me.txtLongitud_descripcion.Location = New System.Drawing.Point(585, 21)
        Me.txtLongitud_descripcion.Name = "txtLongitud_descripcion"
        Me.txtLongitud_descripcion.Size = New System.Drawing.Size(116, 20)
        Me.txtLongitud_descripcion.TabIndex = 10111
        Me.txtLongitud_descripcion.Text = "0/255"
        Me.txtLongitud_descripcion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmMovimientos_ventas_facturas_items_C
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(714, 442)
        Me.Controls.Add(Me.txtLongitud_descripcion)
        Me.Controls.Add(Me.PanelBonificacion)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtUnidad_medida)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.txtTipo_unidad_medida)
        Me.Controls.Add(Me.cmdBuscarTipoUnidadMedida)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtImporte_total)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtCantidad)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtPrecio)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdBuscar_item_venta)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_ventas_facturas_items_C"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Item de venta"
        Me.Panel1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.PanelBonificacion.ResumeLayout(False)
        Me.PanelBonificacion.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscar_item_venta As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_total As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_bonificacion As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPorcentaje_bonificacion As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtUnidad_medida As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarTipoUnidadMedida As System.Windows.Forms.Button
    Friend WithEvents txtTipo_unidad_medida As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents EstadoPrecioToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PanelBonificacion As System.Windows.Forms.Panel
    Friend WithEvents txtLongitud_descripcion As System.Windows.Forms.Label
    Friend WithEvents txtNumero_lote As System.Windows.Forms.ToolStripStatusLabel
End Class
