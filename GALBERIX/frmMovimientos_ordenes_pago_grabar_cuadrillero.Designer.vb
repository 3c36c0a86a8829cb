<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ordenes_pago_grabar_cuadrillero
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_ordenes_pago_grabar_cuadrillero))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AgregarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarImporteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtNombre_cuadrillero = New System.Windows.Forms.Label()
        Me.cmdBuscarCuadrillero = New System.Windows.Forms.Button()
        Me.txtNumero_cuadrillero = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dgTIQUES_BASCULA = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SaldoAdelantosProveedorToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PuntoVentaToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdImprimir_impresora_windows = New System.Windows.Forms.Button()
        Me.cmdGrabar = New System.Windows.Forms.Button()
        Me.txtNumero_proveedor = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.txtTotal_orden_pago = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCodigo_imputacion = New System.Windows.Forms.TextBox()
        Me.txtDescripcion_imputacion = New System.Windows.Forms.Label()
        Me.cmdBuscarCuentaContable = New System.Windows.Forms.Button()
        Me.cmdBuscarProveedor = New System.Windows.Forms.Button()
        Me.AgregarTiquesBasculaToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.AgregarTiquesBasculaToolStrip = New System.Windows.Forms.ToolStrip()
        Me.txtNombre = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.dgDATAGRID_OTROS_CONCEPTOS = New System.Windows.Forms.DataGridView()
        Me.dgcOtros_conceptos_renglon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcOtros_conceptos_detalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcOtros_conceptos_importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OtrosConceptosToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.AgregarOtrosConceptosToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarOtrosConceptosToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitarOtrosConceptosToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA = New System.Windows.Forms.DataGridView()
        Me.dgcRegistro_orden_pago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.AgregarImputacionAdelantosToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarImputacionAdelantosToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.QuitarImputacionAdelantosToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtTotal_importe_imputaciones_pago_a_cuenta = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTotal_tiques = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTotal_otros = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.dgTIQUES_BASCULA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.AgregarTiquesBasculaToolStrip.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgDATAGRID_OTROS_CONCEPTOS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OtrosConceptosToolStrip2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(135, 99)
        Me.txtDescripcion.MaxLength = 160
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(390, 20)
        Me.txtDescripcion.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(4, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 10070
        Me.Label3.Text = "DESCRIPCION"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarToolStripMenuItem, Me.ModificarImporteToolStripMenuItem, Me.BorrarToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(171, 70)
        '
        'AgregarToolStripMenuItem
        '
        Me.AgregarToolStripMenuItem.Image = My.Resources.Resources.document_new
        Me.AgregarToolStripMenuItem.Name = "AgregarToolStripMenuItem"
        Me.AgregarToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.AgregarToolStripMenuItem.Text = "&Agregar"
        '
        'ModificarImporteToolStripMenuItem
        '
        Me.ModificarImporteToolStripMenuItem.Image = My.Resources.Resources.document_edit
        Me.ModificarImporteToolStripMenuItem.Name = "ModificarImporteToolStripMenuItem"
        Me.ModificarImporteToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ModificarImporteToolStripMenuItem.Text = "&Modificar importe"
        '
        'BorrarToolStripMenuItem
        '
        Me.BorrarToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.BorrarToolStripMenuItem.Name = "BorrarToolStripMenuItem"
        Me.BorrarToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.BorrarToolStripMenuItem.Text = "&Quitar"
        '
        'txtNombre_cuadrillero
        '
        Me.txtNombre_cuadrillero.BackColor = System.Drawing.Color.Transparent
        Me.txtNombre_cuadrillero.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtNombre_cuadrillero.Location = New System.Drawing.Point(240, 73)
        Me.txtNombre_cuadrillero.Name = "txtNombre_cuadrillero"
        Me.txtNombre_cuadrillero.Size = New System.Drawing.Size(349, 20)
        Me.txtNombre_cuadrillero.TabIndex = 10246
        Me.txtNombre_cuadrillero.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBuscarCuadrillero
        '
        Me.cmdBuscarCuadrillero.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCuadrillero.BackgroundImage = CType(resources.GetObject("cmdBuscarCuadrillero.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCuadrillero.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCuadrillero.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCuadrillero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCuadrillero.ImageKey = "(ninguno)"
        Me.cmdBuscarCuadrillero.Location = New System.Drawing.Point(218, 74)
        Me.cmdBuscarCuadrillero.Name = "cmdBuscarCuadrillero"
        Me.cmdBuscarCuadrillero.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCuadrillero.TabIndex = 10245
        Me.cmdBuscarCuadrillero.TabStop = False
        Me.cmdBuscarCuadrillero.UseVisualStyleBackColor = False
        '
        'txtNumero_cuadrillero
        '
        Me.txtNumero_cuadrillero.Location = New System.Drawing.Point(136, 73)
        Me.txtNumero_cuadrillero.Name = "txtNumero_cuadrillero"
        Me.txtNumero_cuadrillero.Size = New System.Drawing.Size(79, 20)
        Me.txtNumero_cuadrillero.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(3, 78)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(116, 13)
        Me.Label16.TabIndex = 10244
        Me.Label16.Text = "Nº DE CUADRILLERO"
        '
        'dgTIQUES_BASCULA
        '
        Me.dgTIQUES_BASCULA.AllowUserToAddRows = False
        Me.dgTIQUES_BASCULA.AllowUserToDeleteRows = False
        Me.dgTIQUES_BASCULA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgTIQUES_BASCULA.BackgroundColor = System.Drawing.Color.White
        Me.dgTIQUES_BASCULA.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgTIQUES_BASCULA.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgTIQUES_BASCULA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgTIQUES_BASCULA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn6, Me.Column1, Me.DataGridViewTextBoxColumn8, Me.Column2, Me.Column3, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10})
        Me.dgTIQUES_BASCULA.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgTIQUES_BASCULA.Location = New System.Drawing.Point(6, 31)
        Me.dgTIQUES_BASCULA.Name = "dgTIQUES_BASCULA"
        Me.dgTIQUES_BASCULA.ReadOnly = True
        Me.dgTIQUES_BASCULA.RowHeadersWidth = 30
        Me.dgTIQUES_BASCULA.Size = New System.Drawing.Size(962, 197)
        Me.dgTIQUES_BASCULA.TabIndex = 10076
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "REGISTRO_FACTURA"
        Me.DataGridViewTextBoxColumn1.HeaderText = "REGISTRO"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "FECHA"
        DataGridViewCellStyle11.Format = "d"
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn6.HeaderText = "FECHA"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "NUMERO_BASCULA"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "00"
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column1.HeaderText = "Nº DE BASCULA"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "NUMERO_TIQUE"
        DataGridViewCellStyle13.Format = "00000000"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn8.HeaderText = "Nº TIQUE"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "CODIGO_MATERIA_PRIMA"
        Me.Column2.HeaderText = "CODIGO"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "DESCRIPCION_MATERIA_PRIMA"
        Me.Column3.HeaderText = "DESCRIPCION"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 200
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "IMPORTE"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "###,###,##0.00"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn9.HeaderText = "IMPORTE"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "OBSERVACIONES"
        Me.DataGridViewTextBoxColumn10.HeaderText = "OBSERVACIONES"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 10000
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.SaldoAdelantosProveedorToolStripStatusLabel3, Me.PuntoVentaToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 544)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(990, 24)
        Me.StatusStrip1.TabIndex = 10076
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
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(94, 19)
        Me.ToolStripStatusLabel2.Text = "F12 -> Terminar"
        '
        'SaldoAdelantosProveedorToolStripStatusLabel3
        '
        Me.SaldoAdelantosProveedorToolStripStatusLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.SaldoAdelantosProveedorToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.SaldoAdelantosProveedorToolStripStatusLabel3.ForeColor = System.Drawing.Color.Maroon
        Me.SaldoAdelantosProveedorToolStripStatusLabel3.Name = "SaldoAdelantosProveedorToolStripStatusLabel3"
        Me.SaldoAdelantosProveedorToolStripStatusLabel3.Size = New System.Drawing.Size(225, 19)
        Me.SaldoAdelantosProveedorToolStripStatusLabel3.Text = "ADELANTOS PROVEEDOR: $ _____________"
        Me.SaldoAdelantosProveedorToolStripStatusLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PuntoVentaToolStripStatusLabel2
        '
        Me.PuntoVentaToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.PuntoVentaToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.PuntoVentaToolStripStatusLabel2.Name = "PuntoVentaToolStripStatusLabel2"
        Me.PuntoVentaToolStripStatusLabel2.Size = New System.Drawing.Size(236, 19)
        Me.PuntoVentaToolStripStatusLabel2.Text = "                                                                           "
        Me.PuntoVentaToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdImprimir_impresora_windows)
        Me.Panel1.Controls.Add(Me.cmdGrabar)
        Me.Panel1.Location = New System.Drawing.Point(-2, 497)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(992, 47)
        Me.Panel1.TabIndex = 10078
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(883, 9)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 106
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdImprimir_impresora_windows
        '
        Me.cmdImprimir_impresora_windows.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdImprimir_impresora_windows.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImprimir_impresora_windows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImprimir_impresora_windows.Location = New System.Drawing.Point(770, 9)
        Me.cmdImprimir_impresora_windows.Name = "cmdImprimir_impresora_windows"
        Me.cmdImprimir_impresora_windows.Size = New System.Drawing.Size(100, 28)
        Me.cmdImprimir_impresora_windows.TabIndex = 108
        Me.cmdImprimir_impresora_windows.Text = "&Imprimir"
        Me.cmdImprimir_impresora_windows.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdImprimir_impresora_windows.UseVisualStyleBackColor = True
        '
        'cmdGrabar
        '
        Me.cmdGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrabar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrabar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGrabar.Location = New System.Drawing.Point(770, 9)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(100, 28)
        Me.cmdGrabar.TabIndex = 104
        Me.cmdGrabar.Text = "&Grabar"
        Me.cmdGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrabar.UseVisualStyleBackColor = True
        '
        'txtNumero_proveedor
        '
        Me.txtNumero_proveedor.Location = New System.Drawing.Point(136, 47)
        Me.txtNumero_proveedor.MaxLength = 10
        Me.txtNumero_proveedor.Name = "txtNumero_proveedor"
        Me.txtNumero_proveedor.Size = New System.Drawing.Size(80, 20)
        Me.txtNumero_proveedor.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(4, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 13)
        Me.Label1.TabIndex = 10097
        Me.Label1.Text = "Nº DE PROVEEDOR"
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.DarkSlateGray
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(990, 37)
        Me.txtTitulo.TabIndex = 10106
        Me.txtTitulo.Text = "PAGO DE SERVICIO DE CUADRILLEROS"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotal_orden_pago
        '
        Me.txtTotal_orden_pago.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_orden_pago.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_orden_pago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_orden_pago.ForeColor = System.Drawing.Color.White
        Me.txtTotal_orden_pago.Location = New System.Drawing.Point(881, 467)
        Me.txtTotal_orden_pago.Name = "txtTotal_orden_pago"
        Me.txtTotal_orden_pago.Size = New System.Drawing.Size(100, 26)
        Me.txtTotal_orden_pago.TabIndex = 10208
        Me.txtTotal_orden_pago.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.White
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(881, 438)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 58)
        Me.Label23.TabIndex = 10209
        Me.Label23.Text = "TOTAL"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(4, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 13)
        Me.Label8.TabIndex = 10229
        Me.Label8.Text = "IMPUTACION"
        '
        'txtCodigo_imputacion
        '
        Me.txtCodigo_imputacion.Location = New System.Drawing.Point(135, 125)
        Me.txtCodigo_imputacion.MaxLength = 14
        Me.txtCodigo_imputacion.Name = "txtCodigo_imputacion"
        Me.txtCodigo_imputacion.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_imputacion.TabIndex = 3
        '
        'txtDescripcion_imputacion
        '
        Me.txtDescripcion_imputacion.Location = New System.Drawing.Point(270, 123)
        Me.txtDescripcion_imputacion.Name = "txtDescripcion_imputacion"
        Me.txtDescripcion_imputacion.Size = New System.Drawing.Size(338, 20)
        Me.txtDescripcion_imputacion.TabIndex = 10232
        Me.txtDescripcion_imputacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBuscarCuentaContable
        '
        Me.cmdBuscarCuentaContable.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCuentaContable.BackgroundImage = CType(resources.GetObject("cmdBuscarCuentaContable.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCuentaContable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCuentaContable.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCuentaContable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCuentaContable.ImageKey = "(ninguno)"
        Me.cmdBuscarCuentaContable.Location = New System.Drawing.Point(241, 125)
        Me.cmdBuscarCuentaContable.Name = "cmdBuscarCuentaContable"
        Me.cmdBuscarCuentaContable.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCuentaContable.TabIndex = 10231
        Me.cmdBuscarCuentaContable.TabStop = False
        Me.cmdBuscarCuentaContable.UseVisualStyleBackColor = False
        '
        'cmdBuscarProveedor
        '
        Me.cmdBuscarProveedor.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarProveedor.BackgroundImage = CType(resources.GetObject("cmdBuscarProveedor.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarProveedor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarProveedor.FlatAppearance.BorderSize = 0
        Me.cmdBuscarProveedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarProveedor.ImageKey = "(ninguno)"
        Me.cmdBuscarProveedor.Location = New System.Drawing.Point(218, 47)
        Me.cmdBuscarProveedor.Name = "cmdBuscarProveedor"
        Me.cmdBuscarProveedor.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarProveedor.TabIndex = 1
        Me.cmdBuscarProveedor.TabStop = False
        Me.cmdBuscarProveedor.UseVisualStyleBackColor = False
        '
        'AgregarTiquesBasculaToolStripButton1
        '
        Me.AgregarTiquesBasculaToolStripButton1.Image = My.Resources.Resources.document_new
        Me.AgregarTiquesBasculaToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AgregarTiquesBasculaToolStripButton1.Name = "AgregarTiquesBasculaToolStripButton1"
        Me.AgregarTiquesBasculaToolStripButton1.Size = New System.Drawing.Size(198, 22)
        Me.AgregarTiquesBasculaToolStripButton1.Text = "&Imputación de tiques de báscula"
        '
        'AgregarTiquesBasculaToolStrip
        '
        Me.AgregarTiquesBasculaToolStrip.AutoSize = False
        Me.AgregarTiquesBasculaToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarTiquesBasculaToolStripButton1})
        Me.AgregarTiquesBasculaToolStrip.Location = New System.Drawing.Point(3, 3)
        Me.AgregarTiquesBasculaToolStrip.Name = "AgregarTiquesBasculaToolStrip"
        Me.AgregarTiquesBasculaToolStrip.Size = New System.Drawing.Size(968, 25)
        Me.AgregarTiquesBasculaToolStrip.TabIndex = 4
        Me.AgregarTiquesBasculaToolStrip.Text = "ToolStrip3"
        '
        'txtNombre
        '
        Me.txtNombre.BackColor = System.Drawing.Color.Transparent
        Me.txtNombre.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtNombre.Location = New System.Drawing.Point(240, 44)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(349, 20)
        Me.txtNombre.TabIndex = 10247
        Me.txtNombre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(3, 162)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(982, 260)
        Me.TabControl1.TabIndex = 10249
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgTIQUES_BASCULA)
        Me.TabPage1.Controls.Add(Me.AgregarTiquesBasculaToolStrip)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(974, 234)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tiques"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.dgDATAGRID_OTROS_CONCEPTOS)
        Me.TabPage3.Controls.Add(Me.OtrosConceptosToolStrip2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(974, 234)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Otros conceptos"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'dgDATAGRID_OTROS_CONCEPTOS
        '
        Me.dgDATAGRID_OTROS_CONCEPTOS.AllowUserToAddRows = False
        Me.dgDATAGRID_OTROS_CONCEPTOS.AllowUserToDeleteRows = False
        Me.dgDATAGRID_OTROS_CONCEPTOS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDATAGRID_OTROS_CONCEPTOS.BackgroundColor = System.Drawing.Color.White
        Me.dgDATAGRID_OTROS_CONCEPTOS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgDATAGRID_OTROS_CONCEPTOS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDATAGRID_OTROS_CONCEPTOS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcOtros_conceptos_renglon, Me.dgcOtros_conceptos_detalle, Me.dgcOtros_conceptos_importe})
        Me.dgDATAGRID_OTROS_CONCEPTOS.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgDATAGRID_OTROS_CONCEPTOS.Location = New System.Drawing.Point(0, 24)
        Me.dgDATAGRID_OTROS_CONCEPTOS.Name = "dgDATAGRID_OTROS_CONCEPTOS"
        Me.dgDATAGRID_OTROS_CONCEPTOS.ReadOnly = True
        Me.dgDATAGRID_OTROS_CONCEPTOS.RowHeadersWidth = 30
        Me.dgDATAGRID_OTROS_CONCEPTOS.Size = New System.Drawing.Size(975, 187)
        Me.dgDATAGRID_OTROS_CONCEPTOS.TabIndex = 10078
        '
        'dgcOtros_conceptos_renglon
        '
        Me.dgcOtros_conceptos_renglon.DataPropertyName = "RENGLON"
        Me.dgcOtros_conceptos_renglon.HeaderText = "RENGLON"
        Me.dgcOtros_conceptos_renglon.Name = "dgcOtros_conceptos_renglon"
        Me.dgcOtros_conceptos_renglon.ReadOnly = True
        Me.dgcOtros_conceptos_renglon.Visible = False
        '
        'dgcOtros_conceptos_detalle
        '
        Me.dgcOtros_conceptos_detalle.DataPropertyName = "DETALLE"
        Me.dgcOtros_conceptos_detalle.HeaderText = "DETALLE"
        Me.dgcOtros_conceptos_detalle.Name = "dgcOtros_conceptos_detalle"
        Me.dgcOtros_conceptos_detalle.ReadOnly = True
        Me.dgcOtros_conceptos_detalle.Width = 820
        '
        'dgcOtros_conceptos_importe
        '
        Me.dgcOtros_conceptos_importe.DataPropertyName = "IMPORTE"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "###,###,##0.00"
        Me.dgcOtros_conceptos_importe.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgcOtros_conceptos_importe.HeaderText = "IMPORTE"
        Me.dgcOtros_conceptos_importe.Name = "dgcOtros_conceptos_importe"
        Me.dgcOtros_conceptos_importe.ReadOnly = True
        Me.dgcOtros_conceptos_importe.Width = 120
        '
        'OtrosConceptosToolStrip2
        '
        Me.OtrosConceptosToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarOtrosConceptosToolStripButton, Me.ToolStripSeparator3, Me.ModificarOtrosConceptosToolStripButton, Me.ToolStripSeparator4, Me.QuitarOtrosConceptosToolStripButton})
        Me.OtrosConceptosToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.OtrosConceptosToolStrip2.Name = "OtrosConceptosToolStrip2"
        Me.OtrosConceptosToolStrip2.Size = New System.Drawing.Size(974, 25)
        Me.OtrosConceptosToolStrip2.TabIndex = 10075
        Me.OtrosConceptosToolStrip2.Text = "ToolStrip2"
        '
        'AgregarOtrosConceptosToolStripButton
        '
        Me.AgregarOtrosConceptosToolStripButton.Image = My.Resources.Resources.document_new
        Me.AgregarOtrosConceptosToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AgregarOtrosConceptosToolStripButton.Name = "AgregarOtrosConceptosToolStripButton"
        Me.AgregarOtrosConceptosToolStripButton.Size = New System.Drawing.Size(69, 22)
        Me.AgregarOtrosConceptosToolStripButton.Text = "&Agregar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ModificarOtrosConceptosToolStripButton
        '
        Me.ModificarOtrosConceptosToolStripButton.Image = My.Resources.Resources.pencil
        Me.ModificarOtrosConceptosToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarOtrosConceptosToolStripButton.Name = "ModificarOtrosConceptosToolStripButton"
        Me.ModificarOtrosConceptosToolStripButton.Size = New System.Drawing.Size(78, 22)
        Me.ModificarOtrosConceptosToolStripButton.Text = "&Modificar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'QuitarOtrosConceptosToolStripButton
        '
        Me.QuitarOtrosConceptosToolStripButton.Image = My.Resources.Resources.Cancelar
        Me.QuitarOtrosConceptosToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuitarOtrosConceptosToolStripButton.Name = "QuitarOtrosConceptosToolStripButton"
        Me.QuitarOtrosConceptosToolStripButton.Size = New System.Drawing.Size(60, 22)
        Me.QuitarOtrosConceptosToolStripButton.Text = "&Quitar"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA)
        Me.TabPage2.Controls.Add(Me.ToolStrip2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(974, 234)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Imputacion de adelantos"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA
        '
        Me.dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.AllowUserToAddRows = False
        Me.dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.AllowUserToDeleteRows = False
        Me.dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.BackgroundColor = System.Drawing.Color.White
        Me.dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcRegistro_orden_pago, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn7})
        Me.dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.Location = New System.Drawing.Point(0, 31)
        Me.dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.Name = "dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA"
        Me.dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.ReadOnly = True
        Me.dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.RowHeadersWidth = 30
        Me.dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.Size = New System.Drawing.Size(971, 197)
        Me.dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA.TabIndex = 10080
        '
        'dgcRegistro_orden_pago
        '
        Me.dgcRegistro_orden_pago.DataPropertyName = "REGISTRO_ORDEN_PAGO"
        Me.dgcRegistro_orden_pago.HeaderText = "REGISTRO"
        Me.dgcRegistro_orden_pago.Name = "dgcRegistro_orden_pago"
        Me.dgcRegistro_orden_pago.ReadOnly = True
        Me.dgcRegistro_orden_pago.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "NUMERO1"
        DataGridViewCellStyle16.Format = "00000"
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn2.HeaderText = "PUNTO VENTA"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 120
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "NUMERO2"
        DataGridViewCellStyle17.Format = "00000000"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn3.HeaderText = "NUMERO"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "IMPORTE"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "###,###,##0.00"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn4.HeaderText = "IMPORTE"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 120
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "DESCRIPCION"
        Me.DataGridViewTextBoxColumn5.HeaderText = "DESCRIPCION"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 400
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = ""
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 1000
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarImputacionAdelantosToolStripButton1, Me.ToolStripSeparator6, Me.ModificarImputacionAdelantosToolStripButton2, Me.QuitarImputacionAdelantosToolStripButton3, Me.ToolStripSeparator7})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(968, 25)
        Me.ToolStrip2.TabIndex = 10079
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'AgregarImputacionAdelantosToolStripButton1
        '
        Me.AgregarImputacionAdelantosToolStripButton1.Image = My.Resources.Resources.document_new
        Me.AgregarImputacionAdelantosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AgregarImputacionAdelantosToolStripButton1.Name = "AgregarImputacionAdelantosToolStripButton1"
        Me.AgregarImputacionAdelantosToolStripButton1.Size = New System.Drawing.Size(69, 22)
        Me.AgregarImputacionAdelantosToolStripButton1.Text = "&Agregar"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ModificarImputacionAdelantosToolStripButton2
        '
        Me.ModificarImputacionAdelantosToolStripButton2.Image = My.Resources.Resources.pencil
        Me.ModificarImputacionAdelantosToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarImputacionAdelantosToolStripButton2.Name = "ModificarImputacionAdelantosToolStripButton2"
        Me.ModificarImputacionAdelantosToolStripButton2.Size = New System.Drawing.Size(78, 22)
        Me.ModificarImputacionAdelantosToolStripButton2.Text = "&Modificar"
        '
        'QuitarImputacionAdelantosToolStripButton3
        '
        Me.QuitarImputacionAdelantosToolStripButton3.Image = My.Resources.Resources.delete
        Me.QuitarImputacionAdelantosToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuitarImputacionAdelantosToolStripButton3.Name = "QuitarImputacionAdelantosToolStripButton3"
        Me.QuitarImputacionAdelantosToolStripButton3.Size = New System.Drawing.Size(60, 22)
        Me.QuitarImputacionAdelantosToolStripButton3.Text = "&Quitar"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'txtTotal_importe_imputaciones_pago_a_cuenta
        '
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.ForeColor = System.Drawing.Color.White
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.Location = New System.Drawing.Point(228, 467)
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.Name = "txtTotal_importe_imputaciones_pago_a_cuenta"
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.Size = New System.Drawing.Size(105, 26)
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.TabIndex = 10250
        Me.txtTotal_importe_imputaciones_pago_a_cuenta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(228, 438)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 55)
        Me.Label6.TabIndex = 10251
        Me.Label6.Text = "ADELANTOS IMPUTADOS"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotal_tiques
        '
        Me.txtTotal_tiques.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_tiques.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_tiques.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_tiques.ForeColor = System.Drawing.Color.White
        Me.txtTotal_tiques.Location = New System.Drawing.Point(7, 467)
        Me.txtTotal_tiques.Name = "txtTotal_tiques"
        Me.txtTotal_tiques.Size = New System.Drawing.Size(105, 26)
        Me.txtTotal_tiques.TabIndex = 10252
        Me.txtTotal_tiques.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(6, 438)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 55)
        Me.Label5.TabIndex = 10253
        Me.Label5.Text = "TIQUES"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotal_otros
        '
        Me.txtTotal_otros.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTotal_otros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotal_otros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal_otros.ForeColor = System.Drawing.Color.White
        Me.txtTotal_otros.Location = New System.Drawing.Point(118, 468)
        Me.txtTotal_otros.Name = "txtTotal_otros"
        Me.txtTotal_otros.Size = New System.Drawing.Size(103, 26)
        Me.txtTotal_otros.TabIndex = 10254
        Me.txtTotal_otros.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(117, 438)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 54)
        Me.Label7.TabIndex = 10255
        Me.Label7.Text = "OTROS CONCEPTOS"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmMovimientos_ordenes_pago_grabar_cuadrillero
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(990, 568)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtTotal_otros)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTotal_tiques)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtTotal_importe_imputaciones_pago_a_cuenta)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.txtNombre_cuadrillero)
        Me.Controls.Add(Me.cmdBuscarCuadrillero)
        Me.Controls.Add(Me.txtNumero_cuadrillero)
        Me.Controls.Add(Me.txtDescripcion_imputacion)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cmdBuscarCuentaContable)
        Me.Controls.Add(Me.txtCodigo_imputacion)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtTotal_orden_pago)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.txtNumero_proveedor)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdBuscarProveedor)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_ordenes_pago_grabar_cuadrillero"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pago de servicio de cuadrilleros"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.dgTIQUES_BASCULA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.AgregarTiquesBasculaToolStrip.ResumeLayout(False)
        Me.AgregarTiquesBasculaToolStrip.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.dgDATAGRID_OTROS_CONCEPTOS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OtrosConceptosToolStrip2.ResumeLayout(False)
        Me.OtrosConceptosToolStrip2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdGrabar As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AgregarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificarImporteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtNumero_proveedor As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarProveedor As System.Windows.Forms.Button
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents txtTotal_orden_pago As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmdImprimir_impresora_windows As System.Windows.Forms.Button
    Friend WithEvents PuntoVentaToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_imputacion As System.Windows.Forms.TextBox
    Friend WithEvents cmdBuscarCuentaContable As System.Windows.Forms.Button
    Friend WithEvents txtDescripcion_imputacion As System.Windows.Forms.Label
    Friend WithEvents dgTIQUES_BASCULA As System.Windows.Forms.DataGridView
    Friend WithEvents txtNombre_cuadrillero As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarCuadrillero As System.Windows.Forms.Button
    Friend WithEvents txtNumero_cuadrillero As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents AgregarTiquesBasculaToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents AgregarTiquesBasculaToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtNombre As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents AgregarImputacionAdelantosToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModificarImputacionAdelantosToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents QuitarImputacionAdelantosToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dgDATAGRID_IMPUTACION_PAGOS_A_CUENTA As System.Windows.Forms.DataGridView
    Friend WithEvents dgcRegistro_orden_pago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotal_importe_imputaciones_pago_a_cuenta As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_tiques As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SaldoAdelantosProveedorToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents OtrosConceptosToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents AgregarOtrosConceptosToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModificarOtrosConceptosToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents QuitarOtrosConceptosToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgDATAGRID_OTROS_CONCEPTOS As System.Windows.Forms.DataGridView
    Friend WithEvents dgcOtros_conceptos_renglon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcOtros_conceptos_detalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcOtros_conceptos_importe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotal_otros As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
