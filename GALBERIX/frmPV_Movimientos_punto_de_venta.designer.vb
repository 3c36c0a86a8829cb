Partial Class frmPV_Movimientos_punto_de_venta
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPV_Movimientos_punto_de_venta))
        Me.PanelDerecho = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtImporte_total = New System.Windows.Forms.Label()
        Me.PanelArticulo = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PanelPagos = New System.Windows.Forms.Panel()
        Me.txtImporte_vuelto = New System.Windows.Forms.Label()
        Me.txtImporte_pagos = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelTique = New System.Windows.Forms.Panel()
        Me.txtEscaner = New System.Windows.Forms.TextBox()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelLogo = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FechaTiqueToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NombreVendedorToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NumeroCajaToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TipoComprobanteToolStripStatusLabel15 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Numero1TiqueToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Numero2TiqueToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.HoraToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LeyendasCantidadToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtCantidad = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LeyendaPrecioToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtPrecio = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LeyendaListaPreciosToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtCodigo_lista_precios = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PuertoVirtualNombreVendedorToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LeyendaCerrarVentaToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.EstadoClienteStatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtNumero_cliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtNombre_cliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtPorcentaje_descuento = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtPorcentaje_bonificacion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel13 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTotal_percepciones = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel14 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_saldo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PanelMenu = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.QuitarToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.TipoComprobanteToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DatosClienteToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DescuentoToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecargoToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarItemVentaToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConsolaPreciosToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.PagosContadoToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MailToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListaPreciosTiqueToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.PanelDerecho.SuspendLayout()
        Me.PanelArticulo.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPagos.SuspendLayout()
        Me.PanelTique.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.EstadoClienteStatusStrip2.SuspendLayout()
        Me.PanelMenu.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelDerecho
        '
        Me.PanelDerecho.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelDerecho.BackColor = System.Drawing.SystemColors.Control
        Me.PanelDerecho.Controls.Add(Me.Label1)
        Me.PanelDerecho.Controls.Add(Me.txtImporte_total)
        Me.PanelDerecho.Controls.Add(Me.PanelArticulo)
        Me.PanelDerecho.Controls.Add(Me.PanelPagos)
        Me.PanelDerecho.Location = New System.Drawing.Point(913, 5)
        Me.PanelDerecho.Name = "PanelDerecho"
        Me.PanelDerecho.Size = New System.Drawing.Size(346, 553)
        Me.PanelDerecho.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Info
        Me.Label1.Location = New System.Drawing.Point(4, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(342, 63)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "TOTAL"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtImporte_total
        '
        Me.txtImporte_total.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_total.BackColor = System.Drawing.Color.White
        Me.txtImporte_total.Font = New System.Drawing.Font("Arial", 35.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_total.ForeColor = System.Drawing.Color.Black
        Me.txtImporte_total.Location = New System.Drawing.Point(4, 65)
        Me.txtImporte_total.Name = "txtImporte_total"
        Me.txtImporte_total.Size = New System.Drawing.Size(342, 61)
        Me.txtImporte_total.TabIndex = 2
        Me.txtImporte_total.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelArticulo
        '
        Me.PanelArticulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelArticulo.BackColor = System.Drawing.Color.White
        Me.PanelArticulo.Controls.Add(Me.Label6)
        Me.PanelArticulo.Controls.Add(Me.txtDescripcion)
        Me.PanelArticulo.Controls.Add(Me.PictureBox1)
        Me.PanelArticulo.Location = New System.Drawing.Point(0, 129)
        Me.PanelArticulo.Name = "PanelArticulo"
        Me.PanelArticulo.Size = New System.Drawing.Size(346, 424)
        Me.PanelArticulo.TabIndex = 103
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(3, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(342, 50)
        Me.Label6.TabIndex = 107
        Me.Label6.Text = "ARTICULO"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion.BackColor = System.Drawing.Color.White
        Me.txtDescripcion.Font = New System.Drawing.Font("Arial", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescripcion.ForeColor = System.Drawing.Color.Black
        Me.txtDescripcion.Location = New System.Drawing.Point(2, 59)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(344, 87)
        Me.txtDescripcion.TabIndex = 3
        Me.txtDescripcion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Location = New System.Drawing.Point(1, 149)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(344, 267)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 105
        Me.PictureBox1.TabStop = False
        '
        'PanelPagos
        '
        Me.PanelPagos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelPagos.BackColor = System.Drawing.SystemColors.Control
        Me.PanelPagos.Controls.Add(Me.txtImporte_vuelto)
        Me.PanelPagos.Controls.Add(Me.txtImporte_pagos)
        Me.PanelPagos.Controls.Add(Me.Label4)
        Me.PanelPagos.Controls.Add(Me.Label2)
        Me.PanelPagos.Location = New System.Drawing.Point(1, 132)
        Me.PanelPagos.Name = "PanelPagos"
        Me.PanelPagos.Size = New System.Drawing.Size(346, 421)
        Me.PanelPagos.TabIndex = 102
        Me.PanelPagos.Visible = False
        '
        'txtImporte_vuelto
        '
        Me.txtImporte_vuelto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_vuelto.BackColor = System.Drawing.Color.White
        Me.txtImporte_vuelto.Font = New System.Drawing.Font("Arial", 35.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_vuelto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtImporte_vuelto.Location = New System.Drawing.Point(3, 217)
        Me.txtImporte_vuelto.Name = "txtImporte_vuelto"
        Me.txtImporte_vuelto.Size = New System.Drawing.Size(341, 59)
        Me.txtImporte_vuelto.TabIndex = 6
        Me.txtImporte_vuelto.Text = "0,00"
        Me.txtImporte_vuelto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtImporte_pagos
        '
        Me.txtImporte_pagos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_pagos.BackColor = System.Drawing.Color.White
        Me.txtImporte_pagos.Font = New System.Drawing.Font("Arial", 35.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte_pagos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtImporte_pagos.Location = New System.Drawing.Point(3, 73)
        Me.txtImporte_pagos.Name = "txtImporte_pagos"
        Me.txtImporte_pagos.Size = New System.Drawing.Size(341, 65)
        Me.txtImporte_pagos.TabIndex = 4
        Me.txtImporte_pagos.Text = "1.000.00"
        Me.txtImporte_pagos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 35.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(3, 146)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(341, 65)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "VUELTO"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 35.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(344, 65)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "PAGOS"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelTique
        '
        Me.PanelTique.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PanelTique.Controls.Add(Me.txtEscaner)
        Me.PanelTique.Controls.Add(Me.dg)
        Me.PanelTique.Controls.Add(Me.PanelLogo)
        Me.PanelTique.Controls.Add(Me.PanelDerecho)
        Me.PanelTique.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTique.Location = New System.Drawing.Point(0, 65)
        Me.PanelTique.Name = "PanelTique"
        Me.PanelTique.Size = New System.Drawing.Size(1263, 648)
        Me.PanelTique.TabIndex = 100
        '
        'txtEscaner
        '
        Me.txtEscaner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEscaner.Font = New System.Drawing.Font("Arial", 46.0!, System.Drawing.FontStyle.Bold)
        Me.txtEscaner.Location = New System.Drawing.Point(10, 564)
        Me.txtEscaner.Name = "txtEscaner"
        Me.txtEscaner.Size = New System.Drawing.Size(896, 78)
        Me.txtEscaner.TabIndex = 101
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dg.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dg.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial Narrow", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dg.ColumnHeadersHeight = 46
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column1, Me.Column5, Me.Column3, Me.Column4})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle3
        Me.dg.GridColor = System.Drawing.Color.White
        Me.dg.Location = New System.Drawing.Point(10, 6)
        Me.dg.MultiSelect = False
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dg.RowHeadersWidth = 35
        Me.dg.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dg.RowTemplate.Height = 54
        Me.dg.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg.Size = New System.Drawing.Size(896, 552)
        Me.dg.TabIndex = 100
        Me.dg.TabStop = False
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "CANTIDAD"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "#,###,##0.###"
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column2.HeaderText = "CANTIDAD"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 150
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "DESCRIPCION"
        Me.Column1.HeaderText = "DESCRIPCION"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 400
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "PRECIO"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "#,###,##0.00"
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column5.HeaderText = "PRECIO"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 150
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "IMPORTE_TOTAL"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "#,###,##0.00"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column3.HeaderText = "IMPORTE"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 150
        '
        'Column4
        '
        Me.Column4.HeaderText = ""
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 500
        '
        'PanelLogo
        '
        Me.PanelLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelLogo.BackgroundImage = CType(resources.GetObject("PanelLogo.BackgroundImage"), System.Drawing.Image)
        Me.PanelLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelLogo.Location = New System.Drawing.Point(913, 564)
        Me.PanelLogo.Name = "PanelLogo"
        Me.PanelLogo.Size = New System.Drawing.Size(346, 78)
        Me.PanelLogo.TabIndex = 3
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip1.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.FechaTiqueToolStripStatusLabel2, Me.ToolStripStatusLabel4, Me.NombreVendedorToolStripStatusLabel5, Me.ToolStripStatusLabel3, Me.NumeroCajaToolStripStatusLabel1, Me.TipoComprobanteToolStripStatusLabel15, Me.Numero1TiqueToolStripStatusLabel4, Me.Numero2TiqueToolStripStatusLabel4, Me.HoraToolStripStatusLabel5, Me.LeyendasCantidadToolStripStatusLabel1, Me.txtCantidad, Me.LeyendaPrecioToolStripStatusLabel12, Me.txtPrecio, Me.LeyendaListaPreciosToolStripStatusLabel4, Me.txtCodigo_lista_precios, Me.PuertoVirtualNombreVendedorToolStripStatusLabel5, Me.ToolStripStatusLabel6, Me.LeyendaCerrarVentaToolStripStatusLabel6, Me.ToolStripStatusLabel7})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 737)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1263, 24)
        Me.StatusStrip1.TabIndex = 105
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(44, 19)
        Me.ToolStripStatusLabel2.Text = "FECHA"
        '
        'FechaTiqueToolStripStatusLabel2
        '
        Me.FechaTiqueToolStripStatusLabel2.AutoSize = False
        Me.FechaTiqueToolStripStatusLabel2.BackColor = System.Drawing.Color.White
        Me.FechaTiqueToolStripStatusLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FechaTiqueToolStripStatusLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FechaTiqueToolStripStatusLabel2.Name = "FechaTiqueToolStripStatusLabel2"
        Me.FechaTiqueToolStripStatusLabel2.Size = New System.Drawing.Size(70, 19)
        Me.FechaTiqueToolStripStatusLabel2.Text = "00/00/0000"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(71, 19)
        Me.ToolStripStatusLabel4.Text = "VENDEDOR"
        '
        'NombreVendedorToolStripStatusLabel5
        '
        Me.NombreVendedorToolStripStatusLabel5.AutoSize = False
        Me.NombreVendedorToolStripStatusLabel5.BackColor = System.Drawing.Color.White
        Me.NombreVendedorToolStripStatusLabel5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.NombreVendedorToolStripStatusLabel5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.NombreVendedorToolStripStatusLabel5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NombreVendedorToolStripStatusLabel5.Name = "NombreVendedorToolStripStatusLabel5"
        Me.NombreVendedorToolStripStatusLabel5.Size = New System.Drawing.Size(150, 19)
        Me.NombreVendedorToolStripStatusLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(57, 19)
        Me.ToolStripStatusLabel3.Text = "Nº CAJA"
        '
        'NumeroCajaToolStripStatusLabel1
        '
        Me.NumeroCajaToolStripStatusLabel1.AutoSize = False
        Me.NumeroCajaToolStripStatusLabel1.BackColor = System.Drawing.Color.White
        Me.NumeroCajaToolStripStatusLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.NumeroCajaToolStripStatusLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.NumeroCajaToolStripStatusLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NumeroCajaToolStripStatusLabel1.Name = "NumeroCajaToolStripStatusLabel1"
        Me.NumeroCajaToolStripStatusLabel1.Size = New System.Drawing.Size(40, 19)
        Me.NumeroCajaToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TipoComprobanteToolStripStatusLabel15
        '
        Me.TipoComprobanteToolStripStatusLabel15.AutoSize = False
        Me.TipoComprobanteToolStripStatusLabel15.BackColor = System.Drawing.Color.White
        Me.TipoComprobanteToolStripStatusLabel15.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.TipoComprobanteToolStripStatusLabel15.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TipoComprobanteToolStripStatusLabel15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TipoComprobanteToolStripStatusLabel15.Name = "TipoComprobanteToolStripStatusLabel15"
        Me.TipoComprobanteToolStripStatusLabel15.Size = New System.Drawing.Size(40, 19)
        Me.TipoComprobanteToolStripStatusLabel15.Text = "TIQUE"
        '
        'Numero1TiqueToolStripStatusLabel4
        '
        Me.Numero1TiqueToolStripStatusLabel4.AutoSize = False
        Me.Numero1TiqueToolStripStatusLabel4.BackColor = System.Drawing.Color.White
        Me.Numero1TiqueToolStripStatusLabel4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Numero1TiqueToolStripStatusLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Numero1TiqueToolStripStatusLabel4.Name = "Numero1TiqueToolStripStatusLabel4"
        Me.Numero1TiqueToolStripStatusLabel4.Size = New System.Drawing.Size(40, 19)
        Me.Numero1TiqueToolStripStatusLabel4.Text = "00000"
        '
        'Numero2TiqueToolStripStatusLabel4
        '
        Me.Numero2TiqueToolStripStatusLabel4.AutoSize = False
        Me.Numero2TiqueToolStripStatusLabel4.BackColor = System.Drawing.Color.White
        Me.Numero2TiqueToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.Numero2TiqueToolStripStatusLabel4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Numero2TiqueToolStripStatusLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Numero2TiqueToolStripStatusLabel4.Name = "Numero2TiqueToolStripStatusLabel4"
        Me.Numero2TiqueToolStripStatusLabel4.Size = New System.Drawing.Size(60, 19)
        Me.Numero2TiqueToolStripStatusLabel4.Text = "00000000"
        '
        'HoraToolStripStatusLabel5
        '
        Me.HoraToolStripStatusLabel5.AutoSize = False
        Me.HoraToolStripStatusLabel5.BackColor = System.Drawing.Color.White
        Me.HoraToolStripStatusLabel5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.HoraToolStripStatusLabel5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.HoraToolStripStatusLabel5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.HoraToolStripStatusLabel5.Name = "HoraToolStripStatusLabel5"
        Me.HoraToolStripStatusLabel5.Size = New System.Drawing.Size(60, 19)
        Me.HoraToolStripStatusLabel5.Text = "00:00:00"
        '
        'LeyendasCantidadToolStripStatusLabel1
        '
        Me.LeyendasCantidadToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.LeyendasCantidadToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.LeyendasCantidadToolStripStatusLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LeyendasCantidadToolStripStatusLabel1.Name = "LeyendasCantidadToolStripStatusLabel1"
        Me.LeyendasCantidadToolStripStatusLabel1.Size = New System.Drawing.Size(69, 19)
        Me.LeyendasCantidadToolStripStatusLabel1.Text = "CANTIDAD"
        '
        'txtCantidad
        '
        Me.txtCantidad.AutoSize = False
        Me.txtCantidad.BackColor = System.Drawing.Color.White
        Me.txtCantidad.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtCantidad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(60, 19)
        Me.txtCantidad.Text = "1"
        Me.txtCantidad.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LeyendaPrecioToolStripStatusLabel12
        '
        Me.LeyendaPrecioToolStripStatusLabel12.BackColor = System.Drawing.SystemColors.Control
        Me.LeyendaPrecioToolStripStatusLabel12.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.LeyendaPrecioToolStripStatusLabel12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LeyendaPrecioToolStripStatusLabel12.Name = "LeyendaPrecioToolStripStatusLabel12"
        Me.LeyendaPrecioToolStripStatusLabel12.Size = New System.Drawing.Size(66, 19)
        Me.LeyendaPrecioToolStripStatusLabel12.Text = "F7 PRECIO"
        '
        'txtPrecio
        '
        Me.txtPrecio.AutoSize = False
        Me.txtPrecio.BackColor = System.Drawing.Color.White
        Me.txtPrecio.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtPrecio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtPrecio.Name = "txtPrecio"
        Me.txtPrecio.Size = New System.Drawing.Size(90, 19)
        Me.txtPrecio.Text = "AUTOMATICO"
        Me.txtPrecio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LeyendaListaPreciosToolStripStatusLabel4
        '
        Me.LeyendaListaPreciosToolStripStatusLabel4.BackColor = System.Drawing.SystemColors.Control
        Me.LeyendaListaPreciosToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.LeyendaListaPreciosToolStripStatusLabel4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LeyendaListaPreciosToolStripStatusLabel4.Name = "LeyendaListaPreciosToolStripStatusLabel4"
        Me.LeyendaListaPreciosToolStripStatusLabel4.Size = New System.Drawing.Size(60, 19)
        Me.LeyendaListaPreciosToolStripStatusLabel4.Text = "F8 LISTAS"
        '
        'txtCodigo_lista_precios
        '
        Me.txtCodigo_lista_precios.AutoSize = False
        Me.txtCodigo_lista_precios.BackColor = System.Drawing.Color.White
        Me.txtCodigo_lista_precios.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtCodigo_lista_precios.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtCodigo_lista_precios.Name = "txtCodigo_lista_precios"
        Me.txtCodigo_lista_precios.Size = New System.Drawing.Size(30, 19)
        Me.txtCodigo_lista_precios.Text = "1"
        Me.txtCodigo_lista_precios.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PuertoVirtualNombreVendedorToolStripStatusLabel5
        '
        Me.PuertoVirtualNombreVendedorToolStripStatusLabel5.BackColor = System.Drawing.SystemColors.Control
        Me.PuertoVirtualNombreVendedorToolStripStatusLabel5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.PuertoVirtualNombreVendedorToolStripStatusLabel5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.PuertoVirtualNombreVendedorToolStripStatusLabel5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PuertoVirtualNombreVendedorToolStripStatusLabel5.Name = "PuertoVirtualNombreVendedorToolStripStatusLabel5"
        Me.PuertoVirtualNombreVendedorToolStripStatusLabel5.Size = New System.Drawing.Size(63, 19)
        Me.PuertoVirtualNombreVendedorToolStripStatusLabel5.Text = "F4 FISCAL"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel6.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(76, 19)
        Me.ToolStripStatusLabel6.Text = "F9 FACTURA"
        '
        'LeyendaCerrarVentaToolStripStatusLabel6
        '
        Me.LeyendaCerrarVentaToolStripStatusLabel6.BackColor = System.Drawing.SystemColors.Control
        Me.LeyendaCerrarVentaToolStripStatusLabel6.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.LeyendaCerrarVentaToolStripStatusLabel6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LeyendaCerrarVentaToolStripStatusLabel6.Name = "LeyendaCerrarVentaToolStripStatusLabel6"
        Me.LeyendaCerrarVentaToolStripStatusLabel6.Size = New System.Drawing.Size(78, 19)
        Me.LeyendaCerrarVentaToolStripStatusLabel6.Text = "F10 COBRAR"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel7.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(59, 19)
        Me.ToolStripStatusLabel7.Text = "ESC CAN"
        '
        'EstadoClienteStatusStrip2
        '
        Me.EstadoClienteStatusStrip2.AutoSize = False
        Me.EstadoClienteStatusStrip2.BackColor = System.Drawing.SystemColors.Control
        Me.EstadoClienteStatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel9, Me.txtNumero_cliente, Me.ToolStripStatusLabel8, Me.txtNombre_cliente, Me.ToolStripStatusLabel1, Me.txtPorcentaje_descuento, Me.ToolStripStatusLabel10, Me.ToolStripStatusLabel11, Me.txtPorcentaje_bonificacion, Me.ToolStripStatusLabel12, Me.ToolStripStatusLabel13, Me.txtTotal_percepciones, Me.ToolStripStatusLabel14, Me.txtImporte_saldo})
        Me.EstadoClienteStatusStrip2.Location = New System.Drawing.Point(0, 713)
        Me.EstadoClienteStatusStrip2.Name = "EstadoClienteStatusStrip2"
        Me.EstadoClienteStatusStrip2.Size = New System.Drawing.Size(1263, 24)
        Me.EstadoClienteStatusStrip2.TabIndex = 106
        Me.EstadoClienteStatusStrip2.Text = "StatusStrip2"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel9.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(89, 19)
        Me.ToolStripStatusLabel9.Text = "Nº DE CLIENTE"
        '
        'txtNumero_cliente
        '
        Me.txtNumero_cliente.BackColor = System.Drawing.Color.White
        Me.txtNumero_cliente.Name = "txtNumero_cliente"
        Me.txtNumero_cliente.Size = New System.Drawing.Size(49, 19)
        Me.txtNumero_cliente.Text = "              "
        Me.txtNumero_cliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel8.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(60, 19)
        Me.ToolStripStatusLabel8.Text = "NOMBRE"
        '
        'txtNombre_cliente
        '
        Me.txtNombre_cliente.AutoSize = False
        Me.txtNombre_cliente.BackColor = System.Drawing.Color.White
        Me.txtNombre_cliente.Name = "txtNombre_cliente"
        Me.txtNombre_cliente.Size = New System.Drawing.Size(200, 19)
        Me.txtNombre_cliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(84, 19)
        Me.ToolStripStatusLabel1.Text = "CTRL F2 DESC"
        '
        'txtPorcentaje_descuento
        '
        Me.txtPorcentaje_descuento.AutoSize = False
        Me.txtPorcentaje_descuento.BackColor = System.Drawing.Color.White
        Me.txtPorcentaje_descuento.Name = "txtPorcentaje_descuento"
        Me.txtPorcentaje_descuento.Size = New System.Drawing.Size(50, 19)
        Me.txtPorcentaje_descuento.Text = "0.00"
        Me.txtPorcentaje_descuento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(17, 19)
        Me.ToolStripStatusLabel10.Text = "%"
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel11.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(60, 19)
        Me.ToolStripStatusLabel11.Text = "F2 BONIF"
        '
        'txtPorcentaje_bonificacion
        '
        Me.txtPorcentaje_bonificacion.AutoSize = False
        Me.txtPorcentaje_bonificacion.BackColor = System.Drawing.Color.White
        Me.txtPorcentaje_bonificacion.Name = "txtPorcentaje_bonificacion"
        Me.txtPorcentaje_bonificacion.Size = New System.Drawing.Size(50, 19)
        Me.txtPorcentaje_bonificacion.Text = "0.00"
        Me.txtPorcentaje_bonificacion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel12
        '
        Me.ToolStripStatusLabel12.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        Me.ToolStripStatusLabel12.Size = New System.Drawing.Size(17, 19)
        Me.ToolStripStatusLabel12.Text = "%"
        '
        'ToolStripStatusLabel13
        '
        Me.ToolStripStatusLabel13.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel13.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel13.Name = "ToolStripStatusLabel13"
        Me.ToolStripStatusLabel13.Size = New System.Drawing.Size(93, 19)
        Me.ToolStripStatusLabel13.Text = "PERCEPCIONES"
        '
        'txtTotal_percepciones
        '
        Me.txtTotal_percepciones.AutoSize = False
        Me.txtTotal_percepciones.BackColor = System.Drawing.Color.White
        Me.txtTotal_percepciones.Name = "txtTotal_percepciones"
        Me.txtTotal_percepciones.Size = New System.Drawing.Size(50, 19)
        Me.txtTotal_percepciones.Text = "0.00"
        Me.txtTotal_percepciones.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel14
        '
        Me.ToolStripStatusLabel14.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel14.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel14.Name = "ToolStripStatusLabel14"
        Me.ToolStripStatusLabel14.Size = New System.Drawing.Size(48, 19)
        Me.ToolStripStatusLabel14.Text = "SALDO"
        '
        'txtImporte_saldo
        '
        Me.txtImporte_saldo.AutoSize = False
        Me.txtImporte_saldo.BackColor = System.Drawing.Color.White
        Me.txtImporte_saldo.Name = "txtImporte_saldo"
        Me.txtImporte_saldo.Size = New System.Drawing.Size(50, 19)
        Me.txtImporte_saldo.Text = "0.00"
        Me.txtImporte_saldo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelMenu
        '
        Me.PanelMenu.BackColor = System.Drawing.Color.White
        Me.PanelMenu.Controls.Add(Me.ToolStrip1)
        Me.PanelMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelMenu.Location = New System.Drawing.Point(0, 0)
        Me.PanelMenu.Name = "PanelMenu"
        Me.PanelMenu.Size = New System.Drawing.Size(1263, 65)
        Me.PanelMenu.TabIndex = 107
        Me.PanelMenu.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuitarToolStripButton1, Me.ToolStripSeparator10, Me.TipoComprobanteToolStripButton1, Me.ToolStripSeparator1, Me.DatosClienteToolStripButton1, Me.ToolStripSeparator2, Me.DescuentoToolStripButton1, Me.ToolStripSeparator3, Me.RecargoToolStripButton1, Me.ToolStripSeparator4, Me.BuscarItemVentaToolStripButton2, Me.ToolStripSeparator14, Me.ConsolaPreciosToolStripButton1, Me.ToolStripSeparator8, Me.PagosContadoToolStripButton3, Me.ToolStripSeparator5, Me.MailToolStripButton1, Me.ToolStripSeparator6, Me.ImprimirToolStripButton1, Me.ToolStripSeparator7, Me.ListaPreciosTiqueToolStripButton1, Me.ToolStripSeparator11, Me.SalirToolStripButton1, Me.ToolStripSeparator9})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1263, 65)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'QuitarToolStripButton1
        '
        Me.QuitarToolStripButton1.AutoSize = False
        Me.QuitarToolStripButton1.Image = My.Resources.Resources.Cancelar
        Me.QuitarToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.QuitarToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuitarToolStripButton1.Name = "QuitarToolStripButton1"
        Me.QuitarToolStripButton1.Size = New System.Drawing.Size(90, 56)
        Me.QuitarToolStripButton1.Text = "Quitar"
        Me.QuitarToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 65)
        '
        'TipoComprobanteToolStripButton1
        '
        Me.TipoComprobanteToolStripButton1.AutoSize = False
        Me.TipoComprobanteToolStripButton1.Image = My.Resources.Resources.document_edit
        Me.TipoComprobanteToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TipoComprobanteToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TipoComprobanteToolStripButton1.Name = "TipoComprobanteToolStripButton1"
        Me.TipoComprobanteToolStripButton1.Size = New System.Drawing.Size(90, 56)
        Me.TipoComprobanteToolStripButton1.Text = "Tipo"
        Me.TipoComprobanteToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 65)
        '
        'DatosClienteToolStripButton1
        '
        Me.DatosClienteToolStripButton1.AutoSize = False
        Me.DatosClienteToolStripButton1.Image = My.Resources.Resources.id_card
        Me.DatosClienteToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DatosClienteToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DatosClienteToolStripButton1.Name = "DatosClienteToolStripButton1"
        Me.DatosClienteToolStripButton1.Size = New System.Drawing.Size(90, 52)
        Me.DatosClienteToolStripButton1.Text = "&Cliente"
        Me.DatosClienteToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 65)
        '
        'DescuentoToolStripButton1
        '
        Me.DescuentoToolStripButton1.AutoSize = False
        Me.DescuentoToolStripButton1.Image = My.Resources.Resources.percent
        Me.DescuentoToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DescuentoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DescuentoToolStripButton1.Name = "DescuentoToolStripButton1"
        Me.DescuentoToolStripButton1.Size = New System.Drawing.Size(90, 56)
        Me.DescuentoToolStripButton1.Text = "&Descuento"
        Me.DescuentoToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 65)
        '
        'RecargoToolStripButton1
        '
        Me.RecargoToolStripButton1.AutoSize = False
        Me.RecargoToolStripButton1.Image = My.Resources.Resources.creditcards
        Me.RecargoToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RecargoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RecargoToolStripButton1.Name = "RecargoToolStripButton1"
        Me.RecargoToolStripButton1.Size = New System.Drawing.Size(90, 56)
        Me.RecargoToolStripButton1.Text = "&Recargo"
        Me.RecargoToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 65)
        '
        'BuscarItemVentaToolStripButton2
        '
        Me.BuscarItemVentaToolStripButton2.AutoSize = False
        Me.BuscarItemVentaToolStripButton2.Image = My.Resources.Resources.CP_09
        Me.BuscarItemVentaToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BuscarItemVentaToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BuscarItemVentaToolStripButton2.Name = "BuscarItemVentaToolStripButton2"
        Me.BuscarItemVentaToolStripButton2.Size = New System.Drawing.Size(90, 56)
        Me.BuscarItemVentaToolStripButton2.Text = "&Items"
        Me.BuscarItemVentaToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 65)
        '
        'ConsolaPreciosToolStripButton1
        '
        Me.ConsolaPreciosToolStripButton1.AutoSize = False
        Me.ConsolaPreciosToolStripButton1.Image = My.Resources.Resources.monitor
        Me.ConsolaPreciosToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ConsolaPreciosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ConsolaPreciosToolStripButton1.Name = "ConsolaPreciosToolStripButton1"
        Me.ConsolaPreciosToolStripButton1.Size = New System.Drawing.Size(90, 56)
        Me.ConsolaPreciosToolStripButton1.Text = "&Precios"
        Me.ConsolaPreciosToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 65)
        '
        'PagosContadoToolStripButton3
        '
        Me.PagosContadoToolStripButton3.AutoSize = False
        Me.PagosContadoToolStripButton3.Image = My.Resources.Resources.cashier
        Me.PagosContadoToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PagosContadoToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PagosContadoToolStripButton3.Name = "PagosContadoToolStripButton3"
        Me.PagosContadoToolStripButton3.Size = New System.Drawing.Size(90, 56)
        Me.PagosContadoToolStripButton3.Text = "Pagos"
        Me.PagosContadoToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 65)
        '
        'MailToolStripButton1
        '
        Me.MailToolStripButton1.AutoSize = False
        Me.MailToolStripButton1.Image = My.Resources.Resources.Mail
        Me.MailToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MailToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MailToolStripButton1.Name = "MailToolStripButton1"
        Me.MailToolStripButton1.Size = New System.Drawing.Size(90, 56)
        Me.MailToolStripButton1.Text = "Enviar"
        Me.MailToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 65)
        '
        'ImprimirToolStripButton1
        '
        Me.ImprimirToolStripButton1.AutoSize = False
        Me.ImprimirToolStripButton1.Image = My.Resources.Resources.Print
        Me.ImprimirToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ImprimirToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImprimirToolStripButton1.Name = "ImprimirToolStripButton1"
        Me.ImprimirToolStripButton1.Size = New System.Drawing.Size(90, 56)
        Me.ImprimirToolStripButton1.Text = "&Imprimir"
        Me.ImprimirToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 65)
        '
        'SalirToolStripButton1
        '
        Me.SalirToolStripButton1.AutoSize = False
        Me.SalirToolStripButton1.Image = My.Resources.Resources.shell32_221
        Me.SalirToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SalirToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton1.Name = "SalirToolStripButton1"
        Me.SalirToolStripButton1.Size = New System.Drawing.Size(90, 56)
        Me.SalirToolStripButton1.Text = "&Salir"
        Me.SalirToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 65)
        '
        'ListaPreciosTiqueToolStripButton1
        '
        Me.ListaPreciosTiqueToolStripButton1.AutoSize = False
        Me.ListaPreciosTiqueToolStripButton1.Image = My.Resources.Resources.moneda
        Me.ListaPreciosTiqueToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ListaPreciosTiqueToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ListaPreciosTiqueToolStripButton1.Name = "ListaPreciosTiqueToolStripButton1"
        Me.ListaPreciosTiqueToolStripButton1.Size = New System.Drawing.Size(90, 56)
        Me.ListaPreciosTiqueToolStripButton1.Text = "&Lista precios"
        Me.ListaPreciosTiqueToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 65)
        '
        'frmPV_Movimientos_punto_de_venta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1263, 761)
        Me.Controls.Add(Me.PanelTique)
        Me.Controls.Add(Me.PanelMenu)
        Me.Controls.Add(Me.EstadoClienteStatusStrip2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frmPV_Movimientos_punto_de_venta"
        Me.Text = "Ventas consumidor final"
        Me.PanelDerecho.ResumeLayout(False)
        Me.PanelArticulo.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPagos.ResumeLayout(False)
        Me.PanelTique.ResumeLayout(False)
        Me.PanelTique.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.EstadoClienteStatusStrip2.ResumeLayout(False)
        Me.EstadoClienteStatusStrip2.PerformLayout()
        Me.PanelMenu.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
