<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_compras_facturas_imputar_recibos_facturas_comisiones_imputaciones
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_compras_facturas_imputar_recibos_facturas_comisiones_imputaciones))
    Me.lv = New System.Windows.Forms.ListView()
    Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.lvFecha = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.lvNumero_recibo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.lvNumero_cliente = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.lvNombre = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.lvDescripcion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.lvImporte = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.lvcRegistro_recibo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
    Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
    Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
    Me.txtTotal = New System.Windows.Forms.ToolStripStatusLabel()
    Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
    Me.txtTotal_seleccionados = New System.Windows.Forms.ToolStripStatusLabel()
    Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
    Me.CalcularToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
    Me.TodoToolStripButton2 = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.NadaToolStripButton1 = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.InvertirToolStripButton1 = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
    Me.dtpHasta = New System.Windows.Forms.DateTimePicker()
    Me.dtpDesde = New System.Windows.Forms.DateTimePicker()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.txtFecha_desde = New System.Windows.Forms.MaskedTextBox()
    Me.txtFecha_hasta = New System.Windows.Forms.MaskedTextBox()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.cmdCancelar = New System.Windows.Forms.Button()
    Me.cmdAceptar = New System.Windows.Forms.Button()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.StatusStrip1.SuspendLayout()
    Me.ToolStrip1.SuspendLayout()
    Me.Panel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'lv
    '
    Me.lv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lv.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.lv.CheckBoxes = True
    Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.lvFecha, Me.lvNumero_recibo, Me.lvNumero_cliente, Me.lvNombre, Me.lvDescripcion, Me.lvImporte, Me.lvcRegistro_recibo})
    Me.lv.FullRowSelect = True
    Me.lv.HideSelection = False
    Me.lv.Location = New System.Drawing.Point(0, 93)
    Me.lv.MultiSelect = False
    Me.lv.Name = "lv"
    Me.lv.Size = New System.Drawing.Size(941, 311)
    Me.lv.TabIndex = 0
    Me.lv.UseCompatibleStateImageBehavior = False
    Me.lv.View = System.Windows.Forms.View.Details
    '
    'ColumnHeader1
    '
    Me.ColumnHeader1.Text = ""
    Me.ColumnHeader1.Width = 30
    '
    'lvFecha
    '
    Me.lvFecha.Text = "FECHA"
    Me.lvFecha.Width = 90
    '
    'lvNumero_recibo
    '
    Me.lvNumero_recibo.Text = "Nº RECIBO"
    Me.lvNumero_recibo.Width = 134
    '
    'lvNumero_cliente
    '
    Me.lvNumero_cliente.Text = "Nº CLIENTE"
    Me.lvNumero_cliente.Width = 83
    '
    'lvNombre
    '
    Me.lvNombre.Text = "NOMBRE"
    Me.lvNombre.Width = 128
    '
    'lvDescripcion
    '
    Me.lvDescripcion.Text = "DESCRIPCION"
    Me.lvDescripcion.Width = 204
    '
    'lvImporte
    '
    Me.lvImporte.Text = "IMPORTE"
    Me.lvImporte.Width = 103
    '
    'lvcRegistro_recibo
    '
    Me.lvcRegistro_recibo.Width = 0
    '
    'StatusStrip1
    '
    Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.txtTotal, Me.ToolStripStatusLabel3, Me.txtTotal_seleccionados})
    Me.StatusStrip1.Location = New System.Drawing.Point(0, 457)
    Me.StatusStrip1.Name = "StatusStrip1"
    Me.StatusStrip1.Size = New System.Drawing.Size(943, 24)
    Me.StatusStrip1.TabIndex = 1
    Me.StatusStrip1.Text = "StatusStrip1"
    '
    'ToolStripStatusLabel1
    '
    Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
    Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(60, 19)
    Me.ToolStripStatusLabel1.Text = "ESC - Salir"
    '
    'ToolStripStatusLabel2
    '
    Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.Transparent
    Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
    Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
    Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(43, 19)
    Me.ToolStripStatusLabel2.Text = "TOTAL"
    '
    'txtTotal
    '
    Me.txtTotal.AutoSize = False
    Me.txtTotal.Name = "txtTotal"
    Me.txtTotal.Size = New System.Drawing.Size(100, 19)
    Me.txtTotal.Text = "0.00"
    Me.txtTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'ToolStripStatusLabel3
    '
    Me.ToolStripStatusLabel3.BackColor = System.Drawing.Color.Transparent
    Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
    Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
    Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(138, 19)
    Me.ToolStripStatusLabel3.Text = "TOTAL SELECCIONADOS"
    '
    'txtTotal_seleccionados
    '
    Me.txtTotal_seleccionados.AutoSize = False
    Me.txtTotal_seleccionados.Name = "txtTotal_seleccionados"
    Me.txtTotal_seleccionados.Size = New System.Drawing.Size(100, 19)
    Me.txtTotal_seleccionados.Text = "0.00"
    Me.txtTotal_seleccionados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'ToolStrip1
    '
    Me.ToolStrip1.AutoSize = False
    Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalcularToolStripButton, Me.ToolStripSeparator10, Me.TodoToolStripButton2, Me.ToolStripSeparator1, Me.NadaToolStripButton1, Me.ToolStripSeparator2, Me.InvertirToolStripButton1, Me.ToolStripSeparator3})
    Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
    Me.ToolStrip1.Name = "ToolStrip1"
    Me.ToolStrip1.Size = New System.Drawing.Size(943, 25)
    Me.ToolStrip1.TabIndex = 10247
    Me.ToolStrip1.Text = "ToolStrip1"
    '
    'CalcularToolStripButton
    '
    Me.CalcularToolStripButton.Image = My.Resources.Resources.Media01
    Me.CalcularToolStripButton.ImageTransparentColor = System.Drawing.Color.Linen
    Me.CalcularToolStripButton.Name = "CalcularToolStripButton"
    Me.CalcularToolStripButton.Size = New System.Drawing.Size(70, 22)
    Me.CalcularToolStripButton.Text = "&Calcular"
    Me.CalcularToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'ToolStripSeparator10
    '
    Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
    Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
    '
    'TodoToolStripButton2
    '
    Me.TodoToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.TodoToolStripButton2.Image = CType(resources.GetObject("TodoToolStripButton2.Image"), System.Drawing.Image)
    Me.TodoToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TodoToolStripButton2.Name = "TodoToolStripButton2"
    Me.TodoToolStripButton2.Size = New System.Drawing.Size(37, 22)
    Me.TodoToolStripButton2.Text = "&Todo"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
    '
    'NadaToolStripButton1
    '
    Me.NadaToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.NadaToolStripButton1.Image = CType(resources.GetObject("NadaToolStripButton1.Image"), System.Drawing.Image)
    Me.NadaToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.NadaToolStripButton1.Name = "NadaToolStripButton1"
    Me.NadaToolStripButton1.Size = New System.Drawing.Size(39, 22)
    Me.NadaToolStripButton1.Text = "Nada"
    '
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
    '
    'InvertirToolStripButton1
    '
    Me.InvertirToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.InvertirToolStripButton1.Image = CType(resources.GetObject("InvertirToolStripButton1.Image"), System.Drawing.Image)
    Me.InvertirToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.InvertirToolStripButton1.Name = "InvertirToolStripButton1"
    Me.InvertirToolStripButton1.Size = New System.Drawing.Size(48, 22)
    Me.InvertirToolStripButton1.Text = "&Invertir"
    '
    'ToolStripSeparator3
    '
    Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
    Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
    '
    'dtpHasta
    '
    Me.dtpHasta.CustomFormat = "dd/MM/yyyy"
    Me.dtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtpHasta.Location = New System.Drawing.Point(437, 38)
    Me.dtpHasta.Name = "dtpHasta"
    Me.dtpHasta.Size = New System.Drawing.Size(19, 20)
    Me.dtpHasta.TabIndex = 10254
    Me.dtpHasta.TabStop = False
    '
    'dtpDesde
    '
    Me.dtpDesde.CustomFormat = "dd/MM/yyyy"
    Me.dtpDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtpDesde.Location = New System.Drawing.Point(145, 38)
    Me.dtpDesde.Name = "dtpDesde"
    Me.dtpDesde.Size = New System.Drawing.Size(19, 20)
    Me.dtpDesde.TabIndex = 10253
    Me.dtpDesde.TabStop = False
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.ForeColor = System.Drawing.Color.Navy
    Me.Label2.Location = New System.Drawing.Point(306, 41)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(43, 13)
    Me.Label2.TabIndex = 10252
    Me.Label2.Text = "HASTA"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.ForeColor = System.Drawing.Color.Navy
    Me.Label4.Location = New System.Drawing.Point(9, 41)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(44, 13)
    Me.Label4.TabIndex = 10251
    Me.Label4.Text = "DESDE"
    '
    'txtFecha_desde
    '
    Me.txtFecha_desde.Location = New System.Drawing.Point(76, 38)
    Me.txtFecha_desde.Mask = "00/00/0000"
    Me.txtFecha_desde.Name = "txtFecha_desde"
    Me.txtFecha_desde.Size = New System.Drawing.Size(88, 20)
    Me.txtFecha_desde.TabIndex = 10249
    '
    'txtFecha_hasta
    '
    Me.txtFecha_hasta.Location = New System.Drawing.Point(368, 38)
    Me.txtFecha_hasta.Mask = "00/00/0000"
    Me.txtFecha_hasta.Name = "txtFecha_hasta"
    Me.txtFecha_hasta.Size = New System.Drawing.Size(88, 20)
    Me.txtFecha_hasta.TabIndex = 10250
    '
    'Panel1
    '
    Me.Panel1.BackColor = System.Drawing.SystemColors.Control
    Me.Panel1.Controls.Add(Me.cmdCancelar)
    Me.Panel1.Controls.Add(Me.cmdAceptar)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel1.Location = New System.Drawing.Point(0, 410)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(943, 47)
    Me.Panel1.TabIndex = 10255
    '
    'cmdCancelar
    '
    Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
    Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCancelar.Location = New System.Drawing.Point(835, 10)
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
    Me.cmdAceptar.Location = New System.Drawing.Point(724, 10)
    Me.cmdAceptar.Name = "cmdAceptar"
    Me.cmdAceptar.Size = New System.Drawing.Size(105, 28)
    Me.cmdAceptar.TabIndex = 10
    Me.cmdAceptar.Text = "&Aceptar"
    Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdAceptar.UseVisualStyleBackColor = True
    '
    'Label1
    '
    Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label1.BackColor = System.Drawing.SystemColors.Control
    Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label1.ForeColor = System.Drawing.Color.Black
    Me.Label1.Location = New System.Drawing.Point(0, 70)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(941, 20)
    Me.Label1.TabIndex = 10256
    Me.Label1.Text = "Recibos X"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'frmMovimientos_compras_facturas_imputar_recibos_facturas_comisiones_imputaciones
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.CancelButton = Me.cmdCancelar
    Me.ClientSize = New System.Drawing.Size(943, 481)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.dtpHasta)
    Me.Controls.Add(Me.dtpDesde)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.txtFecha_desde)
    Me.Controls.Add(Me.txtFecha_hasta)
    Me.Controls.Add(Me.ToolStrip1)
    Me.Controls.Add(Me.StatusStrip1)
    Me.Controls.Add(Me.lv)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmMovimientos_compras_facturas_imputar_recibos_facturas_comisiones_imputaciones"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Comisiones por Recibos X"
    Me.StatusStrip1.ResumeLayout(False)
    Me.StatusStrip1.PerformLayout()
    Me.ToolStrip1.ResumeLayout(False)
    Me.ToolStrip1.PerformLayout()
    Me.Panel1.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents lv As System.Windows.Forms.ListView
  Friend WithEvents lvFecha As System.Windows.Forms.ColumnHeader
  Friend WithEvents lvNumero_recibo As System.Windows.Forms.ColumnHeader
  Friend WithEvents lvNumero_cliente As System.Windows.Forms.ColumnHeader
  Friend WithEvents lvNombre As System.Windows.Forms.ColumnHeader
  Friend WithEvents lvDescripcion As System.Windows.Forms.ColumnHeader
  Friend WithEvents lvImporte As System.Windows.Forms.ColumnHeader
  Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
  Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
  Friend WithEvents CalcularToolStripButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents dtpHasta As System.Windows.Forms.DateTimePicker
  Friend WithEvents dtpDesde As System.Windows.Forms.DateTimePicker
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents txtFecha_desde As System.Windows.Forms.MaskedTextBox
  Friend WithEvents txtFecha_hasta As System.Windows.Forms.MaskedTextBox
  Friend WithEvents TodoToolStripButton2 As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents NadaToolStripButton1 As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents txtTotal As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents txtTotal_seleccionados As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents cmdCancelar As System.Windows.Forms.Button
  Friend WithEvents cmdAceptar As System.Windows.Forms.Button
  Friend WithEvents lvcRegistro_recibo As System.Windows.Forms.ColumnHeader
  Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents InvertirToolStripButton1 As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator

End Class
