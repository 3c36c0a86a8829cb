<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ventas_facturacion_grabar_tool_calculo_cantidad_combustible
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
        Me.cmdBuscar_item_venta = New System.Windows.Forms.Button()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLeyenda_precio = New System.Windows.Forms.Label()
        Me.txtImporte_total_con_percepciones = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtCantidad_buscada = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.txtDescripcion = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtUnidad_medida = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPrecio_neto = New System.Windows.Forms.Label()
        Me.txtCodigo_lista_precios = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPorcentaje_precepcion = New System.Windows.Forms.TextBox()
        Me.txtImporte_percepcion_minimo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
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
        Me.cmdBuscar_item_venta.Location = New System.Drawing.Point(312, 70)
        Me.cmdBuscar_item_venta.Name = "cmdBuscar_item_venta"
        Me.cmdBuscar_item_venta.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_item_venta.TabIndex = 15
        Me.cmdBuscar_item_venta.TabStop = False
        Me.cmdBuscar_item_venta.UseVisualStyleBackColor = False
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(197, 70)
        Me.txtCodigo.MaxLength = 12
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(108, 20)
        Me.txtCodigo.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(18, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "CODIGO"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(18, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "DESCRIPCION"
        '
        'txtLeyenda_precio
        '
        Me.txtLeyenda_precio.AutoSize = True
        Me.txtLeyenda_precio.ForeColor = System.Drawing.Color.Navy
        Me.txtLeyenda_precio.Location = New System.Drawing.Point(18, 218)
        Me.txtLeyenda_precio.Name = "txtLeyenda_precio"
        Me.txtLeyenda_precio.Size = New System.Drawing.Size(161, 13)
        Me.txtLeyenda_precio.TabIndex = 18
        Me.txtLeyenda_precio.Text = "IMPORTE TOTAL C/PERC.IIBB"
        '
        'txtImporte_total_con_percepciones
        '
        Me.txtImporte_total_con_percepciones.Location = New System.Drawing.Point(197, 215)
        Me.txtImporte_total_con_percepciones.Name = "txtImporte_total_con_percepciones"
        Me.txtImporte_total_con_percepciones.Size = New System.Drawing.Size(108, 20)
        Me.txtImporte_total_con_percepciones.TabIndex = 3
        Me.txtImporte_total_con_percepciones.Text = "0.00"
        Me.txtImporte_total_con_percepciones.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(14, 359)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(690, 56)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = " VENDER ESTA CANTIDAD:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(14, 325)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(690, 4)
        Me.Panel1.TabIndex = 21
        '
        'txtCantidad_buscada
        '
        Me.txtCantidad_buscada.BackColor = System.Drawing.SystemColors.Control
        Me.txtCantidad_buscada.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCantidad_buscada.Location = New System.Drawing.Point(197, 372)
        Me.txtCantidad_buscada.Name = "txtCantidad_buscada"
        Me.txtCantidad_buscada.Size = New System.Drawing.Size(108, 23)
        Me.txtCantidad_buscada.TabIndex = 6
        Me.txtCantidad_buscada.Text = "0.00"
        Me.txtCantidad_buscada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 569)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(719, 22)
        Me.StatusStrip1.TabIndex = 34
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(74, 17)
        Me.ToolStripStatusLabel2.Text = "ESC -> Salir  "
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.cmdSalir)
        Me.Panel2.Location = New System.Drawing.Point(0, 519)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(719, 47)
        Me.Panel2.TabIndex = 35
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(602, 10)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(105, 28)
        Me.cmdSalir.TabIndex = 11
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'txtDescripcion
        '
        Me.txtDescripcion.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescripcion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescripcion.Location = New System.Drawing.Point(197, 99)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(507, 20)
        Me.txtDescripcion.TabIndex = 36
        Me.txtDescripcion.Text = ".."
        Me.txtDescripcion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Location = New System.Drawing.Point(14, 175)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(690, 4)
        Me.Panel3.TabIndex = 22
        '
        'txtUnidad_medida
        '
        Me.txtUnidad_medida.Location = New System.Drawing.Point(324, 374)
        Me.txtUnidad_medida.Name = "txtUnidad_medida"
        Me.txtUnidad_medida.Size = New System.Drawing.Size(363, 23)
        Me.txtUnidad_medida.TabIndex = 37
        Me.txtUnidad_medida.Text = "...."
        Me.txtUnidad_medida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(18, 133)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "PRECIO NETO"
        '
        'txtPrecio_neto
        '
        Me.txtPrecio_neto.BackColor = System.Drawing.SystemColors.Control
        Me.txtPrecio_neto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrecio_neto.Location = New System.Drawing.Point(197, 128)
        Me.txtPrecio_neto.Name = "txtPrecio_neto"
        Me.txtPrecio_neto.Size = New System.Drawing.Size(108, 23)
        Me.txtPrecio_neto.TabIndex = 2
        Me.txtPrecio_neto.Text = "0.00"
        Me.txtPrecio_neto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCodigo_lista_precios
        '
        Me.txtCodigo_lista_precios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_lista_precios.FormattingEnabled = True
        Me.txtCodigo_lista_precios.Location = New System.Drawing.Point(197, 40)
        Me.txtCodigo_lista_precios.Name = "txtCodigo_lista_precios"
        Me.txtCodigo_lista_precios.Size = New System.Drawing.Size(507, 21)
        Me.txtCodigo_lista_precios.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(18, 43)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(105, 13)
        Me.Label18.TabIndex = 90126
        Me.Label18.Text = "LISTA DE PRECIOS"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Location = New System.Drawing.Point(14, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(690, 4)
        Me.Panel4.TabIndex = 23
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(18, 253)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 13)
        Me.Label6.TabIndex = 90127
        Me.Label6.Text = "% PERCECPCION"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(18, 283)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 13)
        Me.Label7.TabIndex = 90129
        Me.Label7.Text = "IMP. PERC. MINIMA"
        '
        'txtPorcentaje_precepcion
        '
        Me.txtPorcentaje_precepcion.Location = New System.Drawing.Point(197, 250)
        Me.txtPorcentaje_precepcion.Name = "txtPorcentaje_precepcion"
        Me.txtPorcentaje_precepcion.Size = New System.Drawing.Size(108, 20)
        Me.txtPorcentaje_precepcion.TabIndex = 4
        Me.txtPorcentaje_precepcion.Text = "3.31"
        Me.txtPorcentaje_precepcion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtImporte_percepcion_minimo
        '
        Me.txtImporte_percepcion_minimo.Location = New System.Drawing.Point(197, 280)
        Me.txtImporte_percepcion_minimo.Name = "txtImporte_percepcion_minimo"
        Me.txtImporte_percepcion_minimo.Size = New System.Drawing.Size(108, 20)
        Me.txtImporte_percepcion_minimo.TabIndex = 5
        Me.txtImporte_percepcion_minimo.Text = "50.00"
        Me.txtImporte_percepcion_minimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Location = New System.Drawing.Point(14, 179)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(690, 23)
        Me.Label5.TabIndex = 90130
        Me.Label5.Text = "PARAMETROS"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Location = New System.Drawing.Point(14, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(687, 23)
        Me.Label8.TabIndex = 90131
        Me.Label8.Text = "ITEM DE VENTA"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Location = New System.Drawing.Point(14, 329)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(690, 23)
        Me.Label9.TabIndex = 90132
        Me.Label9.Text = "CANTIDAD A VENDER"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Location = New System.Drawing.Point(11, 432)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(690, 23)
        Me.Label10.TabIndex = 90133
        Me.Label10.Text = "O B S E R V A C I O N E S"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Location = New System.Drawing.Point(14, 429)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(690, 4)
        Me.Panel5.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Location = New System.Drawing.Point(13, 470)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(688, 35)
        Me.Label11.TabIndex = 90134
        Me.Label11.Text = "El cálculo correcto depende exclusivamente de los datos ingresados. No olvide para" &
    "metrizar con % DE PERCEPCION e IMPORTE DE PERC. MINIMA correctos."
        '
        'frmMovimientos_ventas_facturacion_grabar_tool_calculo_cantidad_combustible
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(719, 591)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtImporte_percepcion_minimo)
        Me.Controls.Add(Me.txtPorcentaje_precepcion)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.txtCodigo_lista_precios)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtPrecio_neto)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtUnidad_medida)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtCantidad_buscada)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtImporte_total_con_percepciones)
        Me.Controls.Add(Me.txtLeyenda_precio)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdBuscar_item_venta)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmMovimientos_ventas_facturacion_grabar_tool_calculo_cantidad_combustible"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Asistente de venta"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdBuscar_item_venta As System.Windows.Forms.Button
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLeyenda_precio As System.Windows.Forms.Label
    Friend WithEvents txtImporte_total_con_percepciones As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtCantidad_buscada As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents txtDescripcion As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtUnidad_medida As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPrecio_neto As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_lista_precios As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPorcentaje_precepcion As System.Windows.Forms.TextBox
    Friend WithEvents txtImporte_percepcion_minimo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label

End Class
