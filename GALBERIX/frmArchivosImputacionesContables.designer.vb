<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivosImputacionesContables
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ToolStripVentas = New System.Windows.Forms.ToolStrip()
        Me.GrabarVentasToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.dgVentas = New System.Windows.Forms.DataGridView()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo_cuenta_ventas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_imputacion_ventas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgCompras = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo_cuenta_compra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_imputacion_compras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStripCompras = New System.Windows.Forms.ToolStrip()
        Me.GrabarComprasToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.dgRecibos = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo_cuenta_recibos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_imputacion_recibos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStripRecibos = New System.Windows.Forms.ToolStrip()
        Me.GrabarRecibosToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.dgOrdenes_pago = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo_cuenta_ordenes_pago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_imputacion_ordenes_pago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStripOrdenes_pago = New System.Windows.Forms.ToolStrip()
        Me.GrabarOrdenesPagoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.dgValesCompra = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo_cuenta_vales_compra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo_descripcion_cuenta_vales_compra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStripEmisionValesCompra = New System.Windows.Forms.ToolStrip()
        Me.GrabarValesToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.GrabarImpuestosToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.dgImpuestos = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCodigo_cuenta_impuestos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_imputacion_impuestos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.SalirToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.ToolStripVentas.SuspendLayout()
        CType(Me.dgVentas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgCompras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripCompras.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgRecibos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripRecibos.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgOrdenes_pago, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripOrdenes_pago.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.dgValesCompra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripEmisionValesCompra.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.dgImpuestos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(0, 65)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(984, 470)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ToolStripVentas)
        Me.TabPage1.Controls.Add(Me.dgVentas)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(976, 444)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Comprobantes de venta"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ToolStripVentas
        '
        Me.ToolStripVentas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GrabarVentasToolStripButton1})
        Me.ToolStripVentas.Location = New System.Drawing.Point(3, 3)
        Me.ToolStripVentas.Name = "ToolStripVentas"
        Me.ToolStripVentas.Size = New System.Drawing.Size(970, 25)
        Me.ToolStripVentas.TabIndex = 1
        Me.ToolStripVentas.Text = "ToolStrip1"
        '
        'GrabarVentasToolStripButton1
        '
        Me.GrabarVentasToolStripButton1.Image = My.Resources.Resources.disk_blue
        Me.GrabarVentasToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GrabarVentasToolStripButton1.Name = "GrabarVentasToolStripButton1"
        Me.GrabarVentasToolStripButton1.Size = New System.Drawing.Size(64, 22)
        Me.GrabarVentasToolStripButton1.Text = "&Aplicar"
        '
        'dgVentas
        '
        Me.dgVentas.AllowUserToAddRows = False
        Me.dgVentas.AllowUserToDeleteRows = False
        Me.dgVentas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgVentas.BackgroundColor = System.Drawing.Color.White
        Me.dgVentas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgVentas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgVentas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.dgcCodigo_cuenta_ventas, Me.dgcDescripcion_imputacion_ventas, Me.Column4})
        Me.dgVentas.Location = New System.Drawing.Point(7, 31)
        Me.dgVentas.Name = "dgVentas"
        Me.dgVentas.Size = New System.Drawing.Size(963, 407)
        Me.dgVentas.TabIndex = 0
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "DESCRIPCION_TIPO"
        Me.Column2.HeaderText = "TIPO"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 300
        '
        'dgcCodigo_cuenta_ventas
        '
        Me.dgcCodigo_cuenta_ventas.DataPropertyName = "CODIGO_IMPUTACION"
        Me.dgcCodigo_cuenta_ventas.HeaderText = "CODIGO"
        Me.dgcCodigo_cuenta_ventas.Name = "dgcCodigo_cuenta_ventas"
        Me.dgcCodigo_cuenta_ventas.Width = 130
        '
        'dgcDescripcion_imputacion_ventas
        '
        Me.dgcDescripcion_imputacion_ventas.DataPropertyName = "DESCRIPCION_IMPUTACION"
        Me.dgcDescripcion_imputacion_ventas.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion_imputacion_ventas.Name = "dgcDescripcion_imputacion_ventas"
        Me.dgcDescripcion_imputacion_ventas.ReadOnly = True
        Me.dgcDescripcion_imputacion_ventas.Width = 300
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "COMENTARIOS"
        Me.Column4.HeaderText = "COMENTARIOS"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 1800
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgCompras)
        Me.TabPage2.Controls.Add(Me.ToolStripCompras)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(976, 444)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Comprobantes de compra"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgCompras
        '
        Me.dgCompras.AllowUserToAddRows = False
        Me.dgCompras.AllowUserToDeleteRows = False
        Me.dgCompras.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgCompras.BackgroundColor = System.Drawing.Color.White
        Me.dgCompras.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgCompras.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCompras.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.dgcCodigo_cuenta_compra, Me.dgcDescripcion_imputacion_compras, Me.DataGridViewTextBoxColumn4})
        Me.dgCompras.Location = New System.Drawing.Point(8, 30)
        Me.dgCompras.Name = "dgCompras"
        Me.dgCompras.Size = New System.Drawing.Size(965, 408)
        Me.dgCompras.TabIndex = 3
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "DESCRIPCION_TIPO"
        Me.DataGridViewTextBoxColumn1.HeaderText = "TIPO"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 300
        '
        'dgcCodigo_cuenta_compra
        '
        Me.dgcCodigo_cuenta_compra.DataPropertyName = "CODIGO_IMPUTACION"
        Me.dgcCodigo_cuenta_compra.HeaderText = "CODIGO"
        Me.dgcCodigo_cuenta_compra.Name = "dgcCodigo_cuenta_compra"
        Me.dgcCodigo_cuenta_compra.Width = 130
        '
        'dgcDescripcion_imputacion_compras
        '
        Me.dgcDescripcion_imputacion_compras.DataPropertyName = "DESCRIPCION_IMPUTACION"
        Me.dgcDescripcion_imputacion_compras.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion_imputacion_compras.Name = "dgcDescripcion_imputacion_compras"
        Me.dgcDescripcion_imputacion_compras.ReadOnly = True
        Me.dgcDescripcion_imputacion_compras.Width = 300
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "COMENTARIOS"
        Me.DataGridViewTextBoxColumn4.HeaderText = "COMENTARIOS"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 800
        '
        'ToolStripCompras
        '
        Me.ToolStripCompras.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GrabarComprasToolStripButton1})
        Me.ToolStripCompras.Location = New System.Drawing.Point(3, 3)
        Me.ToolStripCompras.Name = "ToolStripCompras"
        Me.ToolStripCompras.Size = New System.Drawing.Size(970, 25)
        Me.ToolStripCompras.TabIndex = 2
        Me.ToolStripCompras.Text = "ToolStrip1"
        '
        'GrabarComprasToolStripButton1
        '
        Me.GrabarComprasToolStripButton1.Image = My.Resources.Resources.disk_blue
        Me.GrabarComprasToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GrabarComprasToolStripButton1.Name = "GrabarComprasToolStripButton1"
        Me.GrabarComprasToolStripButton1.Size = New System.Drawing.Size(64, 22)
        Me.GrabarComprasToolStripButton1.Text = "&Aplicar"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.dgRecibos)
        Me.TabPage3.Controls.Add(Me.ToolStripRecibos)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(976, 444)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Recibos X"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'dgRecibos
        '
        Me.dgRecibos.AllowUserToAddRows = False
        Me.dgRecibos.AllowUserToDeleteRows = False
        Me.dgRecibos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgRecibos.BackgroundColor = System.Drawing.Color.White
        Me.dgRecibos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgRecibos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRecibos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.dgcCodigo_cuenta_recibos, Me.dgcDescripcion_imputacion_recibos, Me.DataGridViewTextBoxColumn7})
        Me.dgRecibos.Location = New System.Drawing.Point(8, 29)
        Me.dgRecibos.Name = "dgRecibos"
        Me.dgRecibos.Size = New System.Drawing.Size(960, 399)
        Me.dgRecibos.TabIndex = 4
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "DESCRIPCION_TIPO"
        Me.DataGridViewTextBoxColumn3.HeaderText = "TIPO"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 200
        '
        'dgcCodigo_cuenta_recibos
        '
        Me.dgcCodigo_cuenta_recibos.DataPropertyName = "CODIGO_IMPUTACION"
        Me.dgcCodigo_cuenta_recibos.HeaderText = "CODIGO"
        Me.dgcCodigo_cuenta_recibos.Name = "dgcCodigo_cuenta_recibos"
        Me.dgcCodigo_cuenta_recibos.Width = 130
        '
        'dgcDescripcion_imputacion_recibos
        '
        Me.dgcDescripcion_imputacion_recibos.DataPropertyName = "DESCRIPCION_IMPUTACION"
        Me.dgcDescripcion_imputacion_recibos.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion_imputacion_recibos.Name = "dgcDescripcion_imputacion_recibos"
        Me.dgcDescripcion_imputacion_recibos.ReadOnly = True
        Me.dgcDescripcion_imputacion_recibos.Width = 300
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "COMENTARIOS"
        Me.DataGridViewTextBoxColumn7.HeaderText = "COMENTARIOS"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 800
        '
        'ToolStripRecibos
        '
        Me.ToolStripRecibos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GrabarRecibosToolStripButton})
        Me.ToolStripRecibos.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripRecibos.Name = "ToolStripRecibos"
        Me.ToolStripRecibos.Size = New System.Drawing.Size(976, 25)
        Me.ToolStripRecibos.TabIndex = 2
        Me.ToolStripRecibos.Text = "ToolStrip1"
        '
        'GrabarRecibosToolStripButton
        '
        Me.GrabarRecibosToolStripButton.Image = My.Resources.Resources.disk_blue
        Me.GrabarRecibosToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GrabarRecibosToolStripButton.Name = "GrabarRecibosToolStripButton"
        Me.GrabarRecibosToolStripButton.Size = New System.Drawing.Size(64, 22)
        Me.GrabarRecibosToolStripButton.Text = "&Aplicar"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.dgOrdenes_pago)
        Me.TabPage4.Controls.Add(Me.ToolStripOrdenes_pago)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(976, 444)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Ordenes pago"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'dgOrdenes_pago
        '
        Me.dgOrdenes_pago.AllowUserToAddRows = False
        Me.dgOrdenes_pago.AllowUserToDeleteRows = False
        Me.dgOrdenes_pago.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgOrdenes_pago.BackgroundColor = System.Drawing.Color.White
        Me.dgOrdenes_pago.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgOrdenes_pago.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgOrdenes_pago.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.dgcCodigo_cuenta_ordenes_pago, Me.dgcDescripcion_imputacion_ordenes_pago, Me.DataGridViewTextBoxColumn10})
        Me.dgOrdenes_pago.Location = New System.Drawing.Point(6, 28)
        Me.dgOrdenes_pago.Name = "dgOrdenes_pago"
        Me.dgOrdenes_pago.Size = New System.Drawing.Size(962, 413)
        Me.dgOrdenes_pago.TabIndex = 5
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "DESCRIPCION_TIPO"
        Me.DataGridViewTextBoxColumn6.HeaderText = "TIPO"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 200
        '
        'dgcCodigo_cuenta_ordenes_pago
        '
        Me.dgcCodigo_cuenta_ordenes_pago.DataPropertyName = "CODIGO_IMPUTACION"
        Me.dgcCodigo_cuenta_ordenes_pago.HeaderText = "CODIGO"
        Me.dgcCodigo_cuenta_ordenes_pago.Name = "dgcCodigo_cuenta_ordenes_pago"
        Me.dgcCodigo_cuenta_ordenes_pago.Width = 130
        '
        'dgcDescripcion_imputacion_ordenes_pago
        '
        Me.dgcDescripcion_imputacion_ordenes_pago.DataPropertyName = "DESCRIPCION_IMPUTACION"
        Me.dgcDescripcion_imputacion_ordenes_pago.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion_imputacion_ordenes_pago.Name = "dgcDescripcion_imputacion_ordenes_pago"
        Me.dgcDescripcion_imputacion_ordenes_pago.ReadOnly = True
        Me.dgcDescripcion_imputacion_ordenes_pago.Width = 300
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "COMENTARIOS"
        Me.DataGridViewTextBoxColumn10.HeaderText = "COMENTARIOS"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 800
        '
        'ToolStripOrdenes_pago
        '
        Me.ToolStripOrdenes_pago.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GrabarOrdenesPagoToolStripButton})
        Me.ToolStripOrdenes_pago.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripOrdenes_pago.Name = "ToolStripOrdenes_pago"
        Me.ToolStripOrdenes_pago.Size = New System.Drawing.Size(976, 25)
        Me.ToolStripOrdenes_pago.TabIndex = 2
        Me.ToolStripOrdenes_pago.Text = "ToolStrip1"
        '
        'GrabarOrdenesPagoToolStripButton
        '
        Me.GrabarOrdenesPagoToolStripButton.Image = My.Resources.Resources.disk_blue
        Me.GrabarOrdenesPagoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GrabarOrdenesPagoToolStripButton.Name = "GrabarOrdenesPagoToolStripButton"
        Me.GrabarOrdenesPagoToolStripButton.Size = New System.Drawing.Size(64, 22)
        Me.GrabarOrdenesPagoToolStripButton.Text = "&Aplicar"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.dgValesCompra)
        Me.TabPage5.Controls.Add(Me.ToolStripEmisionValesCompra)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(976, 444)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Emisión de vales de compra"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'dgValesCompra
        '
        Me.dgValesCompra.AllowUserToAddRows = False
        Me.dgValesCompra.AllowUserToDeleteRows = False
        Me.dgValesCompra.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgValesCompra.BackgroundColor = System.Drawing.Color.White
        Me.dgValesCompra.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgValesCompra.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgValesCompra.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.dgcCodigo_cuenta_vales_compra, Me.dgcCodigo_descripcion_cuenta_vales_compra, Me.DataGridViewTextBoxColumn9})
        Me.dgValesCompra.Location = New System.Drawing.Point(7, 26)
        Me.dgValesCompra.Name = "dgValesCompra"
        Me.dgValesCompra.Size = New System.Drawing.Size(962, 413)
        Me.dgValesCompra.TabIndex = 6
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "DESCRIPCION_TIPO"
        Me.DataGridViewTextBoxColumn2.HeaderText = "TIPO"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 200
        '
        'dgcCodigo_cuenta_vales_compra
        '
        Me.dgcCodigo_cuenta_vales_compra.DataPropertyName = "CODIGO_IMPUTACION"
        Me.dgcCodigo_cuenta_vales_compra.HeaderText = "CODIGO"
        Me.dgcCodigo_cuenta_vales_compra.Name = "dgcCodigo_cuenta_vales_compra"
        Me.dgcCodigo_cuenta_vales_compra.Width = 130
        '
        'dgcCodigo_descripcion_cuenta_vales_compra
        '
        Me.dgcCodigo_descripcion_cuenta_vales_compra.DataPropertyName = "DESCRIPCION_IMPUTACION"
        Me.dgcCodigo_descripcion_cuenta_vales_compra.HeaderText = "DESCRIPCION"
        Me.dgcCodigo_descripcion_cuenta_vales_compra.Name = "dgcCodigo_descripcion_cuenta_vales_compra"
        Me.dgcCodigo_descripcion_cuenta_vales_compra.ReadOnly = True
        Me.dgcCodigo_descripcion_cuenta_vales_compra.Width = 300
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "COMENTARIOS"
        Me.DataGridViewTextBoxColumn9.HeaderText = "COMENTARIOS"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 800
        '
        'ToolStripEmisionValesCompra
        '
        Me.ToolStripEmisionValesCompra.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GrabarValesToolStripButton})
        Me.ToolStripEmisionValesCompra.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEmisionValesCompra.Name = "ToolStripEmisionValesCompra"
        Me.ToolStripEmisionValesCompra.Size = New System.Drawing.Size(976, 25)
        Me.ToolStripEmisionValesCompra.TabIndex = 2
        Me.ToolStripEmisionValesCompra.Text = "ToolStrip1"
        '
        'GrabarValesToolStripButton
        '
        Me.GrabarValesToolStripButton.Image = My.Resources.Resources.disk_blue
        Me.GrabarValesToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GrabarValesToolStripButton.Name = "GrabarValesToolStripButton"
        Me.GrabarValesToolStripButton.Size = New System.Drawing.Size(64, 22)
        Me.GrabarValesToolStripButton.Text = "&Aplicar"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.ToolStrip2)
        Me.TabPage6.Controls.Add(Me.dgImpuestos)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(976, 444)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Impuestos"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GrabarImpuestosToolStripButton1})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(976, 25)
        Me.ToolStrip2.TabIndex = 8
        Me.ToolStrip2.Text = "ToolStrip1"
        '
        'GrabarImpuestosToolStripButton1
        '
        Me.GrabarImpuestosToolStripButton1.Image = My.Resources.Resources.disk_blue
        Me.GrabarImpuestosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GrabarImpuestosToolStripButton1.Name = "GrabarImpuestosToolStripButton1"
        Me.GrabarImpuestosToolStripButton1.Size = New System.Drawing.Size(64, 22)
        Me.GrabarImpuestosToolStripButton1.Text = "&Aplicar"
        '
        'dgImpuestos
        '
        Me.dgImpuestos.AllowUserToAddRows = False
        Me.dgImpuestos.AllowUserToDeleteRows = False
        Me.dgImpuestos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgImpuestos.BackgroundColor = System.Drawing.Color.White
        Me.dgImpuestos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgImpuestos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgImpuestos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.dgcCodigo_cuenta_impuestos, Me.dgcDescripcion_imputacion_impuestos, Me.DataGridViewTextBoxColumn12})
        Me.dgImpuestos.Location = New System.Drawing.Point(5, 27)
        Me.dgImpuestos.Name = "dgImpuestos"
        Me.dgImpuestos.Size = New System.Drawing.Size(962, 413)
        Me.dgImpuestos.TabIndex = 7
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "DESCRIPCION_TIPO"
        Me.DataGridViewTextBoxColumn5.HeaderText = "TIPO"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 200
        '
        'dgcCodigo_cuenta_impuestos
        '
        Me.dgcCodigo_cuenta_impuestos.DataPropertyName = "CODIGO_IMPUTACION"
        Me.dgcCodigo_cuenta_impuestos.HeaderText = "CODIGO"
        Me.dgcCodigo_cuenta_impuestos.Name = "dgcCodigo_cuenta_impuestos"
        Me.dgcCodigo_cuenta_impuestos.Width = 130
        '
        'dgcDescripcion_imputacion_impuestos
        '
        Me.dgcDescripcion_imputacion_impuestos.DataPropertyName = "DESCRIPCION_IMPUTACION"
        Me.dgcDescripcion_imputacion_impuestos.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion_imputacion_impuestos.Name = "dgcDescripcion_imputacion_impuestos"
        Me.dgcDescripcion_imputacion_impuestos.ReadOnly = True
        Me.dgcDescripcion_imputacion_impuestos.Width = 300
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "COMENTARIOS"
        Me.DataGridViewTextBoxColumn12.HeaderText = "COMENTARIOS"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 800
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
        Me.StatusStrip1.TabIndex = 16
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(95, 19)
        Me.ToolStripStatusLabel2.Text = "F12 -> Terminar"
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(984, 37)
        Me.txtTitulo.TabIndex = 17
        Me.txtTitulo.Text = "IMPUTACIONES CONTABLES"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalirToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 37)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 18
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'SalirToolStripButton1
        '
        Me.SalirToolStripButton1.Image = My.Resources.Resources.shell32_221
        Me.SalirToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton1.Name = "SalirToolStripButton1"
        Me.SalirToolStripButton1.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton1.Text = "&Salir"
        '
        'frmArchivosImputacionesContables
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(984, 562)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.Name = "frmArchivosImputacionesContables"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Imputaciones contables"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ToolStripVentas.ResumeLayout(False)
        Me.ToolStripVentas.PerformLayout()
        CType(Me.dgVentas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.dgCompras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripCompras.ResumeLayout(False)
        Me.ToolStripCompras.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.dgRecibos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripRecibos.ResumeLayout(False)
        Me.ToolStripRecibos.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.dgOrdenes_pago, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripOrdenes_pago.ResumeLayout(False)
        Me.ToolStripOrdenes_pago.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.dgValesCompra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripEmisionValesCompra.ResumeLayout(False)
        Me.ToolStripEmisionValesCompra.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.dgImpuestos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgVentas As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripVentas As System.Windows.Forms.ToolStrip
    Friend WithEvents GrabarVentasToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgCompras As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripCompras As System.Windows.Forms.ToolStrip
    Friend WithEvents GrabarComprasToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents dgRecibos As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripRecibos As System.Windows.Forms.ToolStrip
    Friend WithEvents GrabarRecibosToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStripOrdenes_pago As System.Windows.Forms.ToolStrip
    Friend WithEvents GrabarOrdenesPagoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgOrdenes_pago As System.Windows.Forms.DataGridView
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents SalirToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo_cuenta_recibos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_imputacion_recibos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo_cuenta_ordenes_pago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_imputacion_ordenes_pago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo_cuenta_compra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_imputacion_compras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo_cuenta_ventas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_imputacion_ventas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents dgValesCompra As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripEmisionValesCompra As System.Windows.Forms.ToolStrip
    Friend WithEvents GrabarValesToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo_cuenta_vales_compra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo_descripcion_cuenta_vales_compra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents GrabarImpuestosToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgImpuestos As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo_cuenta_impuestos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_imputacion_impuestos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
