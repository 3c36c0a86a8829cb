<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_formato_preimpreso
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_formato_preimpreso))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NuevaFormulaToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.NuevoTextoToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.EditarToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.BorrarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaCamposEncabezadoToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.dgEncabezado = New System.Windows.Forms.DataGridView()
        Me.dgcID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTitulo1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.NuevoToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.EditarToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.BorrarToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaCamposDetalleToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.dgDetalle = New System.Windows.Forms.DataGridView()
        Me.dgcID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.dgTotales2 = New System.Windows.Forms.DataGridView()
        Me.dgcID32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.NuevaFormulaTotal2ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.NuevoTextoTotal2ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.EditarTotal2ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.BorrarTotal2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripButton()
        Me.ListaCamposTotal2ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.dgTotales1 = New System.Windows.Forms.DataGridView()
        Me.dgcID31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.NuevaFormulaTotal1ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.NuevoTextoTotal1ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.EditarTotal1ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.BorrarTotal1ToolStripMenuItem3 = New System.Windows.Forms.ToolStripButton()
        Me.ListaCamposTotales1ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStrip0 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.GrabarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PropiedadesToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.ToolStrip1.SuspendLayout
        CType(Me.dgEncabezado,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TabPage2.SuspendLayout
        Me.NuevoToolStrip2.SuspendLayout
        CType(Me.dgDetalle,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TabPage4.SuspendLayout
        CType(Me.dgTotales2,System.ComponentModel.ISupportInitialize).BeginInit
        Me.ToolStrip2.SuspendLayout
        Me.TabPage3.SuspendLayout
        CType(Me.dgTotales1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.ToolStrip3.SuspendLayout
        Me.ToolStrip0.SuspendLayout
        Me.SuspendLayout
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(0, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(982, 524)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ToolStrip1)
        Me.TabPage1.Controls.Add(Me.dgEncabezado)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(974, 498)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Encabezado"
        Me.TabPage1.UseVisualStyleBackColor = true
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevaFormulaToolStripButton1, Me.NuevoTextoToolStripButton1, Me.EditarToolStripButton1, Me.BorrarToolStripMenuItem1, Me.ListaCamposEncabezadoToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(968, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip2"
        '
        'NuevaFormulaToolStripButton1
        '
        Me.NuevaFormulaToolStripButton1.Image = My.Resources.Resources.document_new
        Me.NuevaFormulaToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NuevaFormulaToolStripButton1.Name = "NuevaFormulaToolStripButton1"
        Me.NuevaFormulaToolStripButton1.Size = New System.Drawing.Size(106, 22)
        Me.NuevaFormulaToolStripButton1.Text = "&Nueva fórmula"
        '
        'NuevoTextoToolStripButton1
        '
        Me.NuevoTextoToolStripButton1.Image = My.Resources.Resources.document_new
        Me.NuevoTextoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NuevoTextoToolStripButton1.Name = "NuevoTextoToolStripButton1"
        Me.NuevoTextoToolStripButton1.Size = New System.Drawing.Size(91, 22)
        Me.NuevoTextoToolStripButton1.Text = "&Nuevo texto"
        '
        'EditarToolStripButton1
        '
        Me.EditarToolStripButton1.Image = My.Resources.Resources.document_edit
        Me.EditarToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditarToolStripButton1.Name = "EditarToolStripButton1"
        Me.EditarToolStripButton1.Size = New System.Drawing.Size(57, 22)
        Me.EditarToolStripButton1.Text = "&Editar"
        Me.EditarToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BorrarToolStripMenuItem1
        '
        Me.BorrarToolStripMenuItem1.Image = CType(resources.GetObject("BorrarToolStripMenuItem1.Image"),System.Drawing.Image)
        Me.BorrarToolStripMenuItem1.Name = "BorrarToolStripMenuItem1"
        Me.BorrarToolStripMenuItem1.Size = New System.Drawing.Size(67, 25)
        Me.BorrarToolStripMenuItem1.Text = "&Borrar"
        '
        'ListaCamposEncabezadoToolStripButton1
        '
        Me.ListaCamposEncabezadoToolStripButton1.Image = CType(resources.GetObject("ListaCamposEncabezadoToolStripButton1.Image"),System.Drawing.Image)
        Me.ListaCamposEncabezadoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ListaCamposEncabezadoToolStripButton1.Name = "ListaCamposEncabezadoToolStripButton1"
        Me.ListaCamposEncabezadoToolStripButton1.Size = New System.Drawing.Size(194, 22)
        Me.ListaCamposEncabezadoToolStripButton1.Text = "Lista de campos de encabezado"
        '
        'dgEncabezado
        '
        Me.dgEncabezado.AllowUserToAddRows = false
        Me.dgEncabezado.AllowUserToDeleteRows = false
        Me.dgEncabezado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dgEncabezado.BackgroundColor = System.Drawing.Color.White
        Me.dgEncabezado.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgEncabezado.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgEncabezado.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcID1, Me.Column4, Me.dgcTitulo1, Me.Column1, Me.Column2, Me.Column7, Me.Column10, Me.Column13, Me.Column3})
        Me.dgEncabezado.Location = New System.Drawing.Point(3, 31)
        Me.dgEncabezado.Name = "dgEncabezado"
        Me.dgEncabezado.ReadOnly = true
        Me.dgEncabezado.Size = New System.Drawing.Size(965, 462)
        Me.dgEncabezado.TabIndex = 2
        '
        'dgcID1
        '
        Me.dgcID1.DataPropertyName = "ID"
        Me.dgcID1.HeaderText = "ID"
        Me.dgcID1.Name = "dgcID1"
        Me.dgcID1.ReadOnly = true
        Me.dgcID1.Visible = false
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "TITULO"
        Me.Column4.HeaderText = "TITULO"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = true
        Me.Column4.Width = 200
        '
        'dgcTitulo1
        '
        Me.dgcTitulo1.DataPropertyName = "FORMULA"
        Me.dgcTitulo1.HeaderText = "FORMULA"
        Me.dgcTitulo1.Name = "dgcTitulo1"
        Me.dgcTitulo1.ReadOnly = true
        Me.dgcTitulo1.Width = 200
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "POSICION_X"
        Me.Column1.HeaderText = "X"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = true
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "POSICION_Y"
        Me.Column2.HeaderText = "Y"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = true
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "LONGITUD"
        Me.Column7.HeaderText = "LONGITUD"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = true
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "ALINEADO"
        Me.Column10.HeaderText = "ALINEADO"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = true
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "IMPRIMIR_TITULO_CAMPO"
        Me.Column13.HeaderText = "IMPRIMIR TITULO"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = true
        Me.Column13.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column13.Width = 200
        '
        'Column3
        '
        Me.Column3.HeaderText = ""
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = true
        Me.Column3.Width = 500
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.NuevoToolStrip2)
        Me.TabPage2.Controls.Add(Me.dgDetalle)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(974, 498)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Detalle"
        Me.TabPage2.UseVisualStyleBackColor = true
        '
        'NuevoToolStrip2
        '
        Me.NuevoToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.EditarToolStripButton2, Me.BorrarToolStripMenuItem2, Me.ListaCamposDetalleToolStripButton2})
        Me.NuevoToolStrip2.Location = New System.Drawing.Point(3, 3)
        Me.NuevoToolStrip2.Name = "NuevoToolStrip2"
        Me.NuevoToolStrip2.Size = New System.Drawing.Size(968, 25)
        Me.NuevoToolStrip2.TabIndex = 4
        Me.NuevoToolStrip2.Text = "ToolStrip3"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.document_new
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(106, 22)
        Me.ToolStripButton1.Text = "&Nueva formula"
        '
        'EditarToolStripButton2
        '
        Me.EditarToolStripButton2.Image = My.Resources.Resources.document_edit
        Me.EditarToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditarToolStripButton2.Name = "EditarToolStripButton2"
        Me.EditarToolStripButton2.Size = New System.Drawing.Size(57, 22)
        Me.EditarToolStripButton2.Text = "&Editar"
        Me.EditarToolStripButton2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BorrarToolStripMenuItem2
        '
        Me.BorrarToolStripMenuItem2.Image = CType(resources.GetObject("BorrarToolStripMenuItem2.Image"),System.Drawing.Image)
        Me.BorrarToolStripMenuItem2.Name = "BorrarToolStripMenuItem2"
        Me.BorrarToolStripMenuItem2.Size = New System.Drawing.Size(67, 25)
        Me.BorrarToolStripMenuItem2.Text = "&Borrar"
        '
        'ListaCamposDetalleToolStripButton2
        '
        Me.ListaCamposDetalleToolStripButton2.Image = CType(resources.GetObject("ListaCamposDetalleToolStripButton2.Image"),System.Drawing.Image)
        Me.ListaCamposDetalleToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ListaCamposDetalleToolStripButton2.Name = "ListaCamposDetalleToolStripButton2"
        Me.ListaCamposDetalleToolStripButton2.Size = New System.Drawing.Size(112, 22)
        Me.ListaCamposDetalleToolStripButton2.Text = "Lista de campos"
        '
        'dgDetalle
        '
        Me.dgDetalle.AllowUserToAddRows = false
        Me.dgDetalle.AllowUserToDeleteRows = false
        Me.dgDetalle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dgDetalle.BackgroundColor = System.Drawing.Color.White
        Me.dgDetalle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDetalle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcID2, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.Column5, Me.Column9, Me.DataGridViewTextBoxColumn5})
        Me.dgDetalle.Location = New System.Drawing.Point(5, 31)
        Me.dgDetalle.Name = "dgDetalle"
        Me.dgDetalle.ReadOnly = true
        Me.dgDetalle.Size = New System.Drawing.Size(965, 464)
        Me.dgDetalle.TabIndex = 3
        '
        'dgcID2
        '
        Me.dgcID2.DataPropertyName = "ID"
        Me.dgcID2.HeaderText = "ID"
        Me.dgcID2.Name = "dgcID2"
        Me.dgcID2.ReadOnly = true
        Me.dgcID2.Visible = false
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "TITULO"
        Me.DataGridViewTextBoxColumn1.HeaderText = "TITULO"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = true
        Me.DataGridViewTextBoxColumn1.Width = 200
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "FORMULA"
        Me.DataGridViewTextBoxColumn2.HeaderText = "FORMULA"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = true
        Me.DataGridViewTextBoxColumn2.Width = 300
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "POSICION_X"
        Me.DataGridViewTextBoxColumn3.HeaderText = "X"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = true
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "LONGITUD"
        Me.Column5.HeaderText = "LONGITUD"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = true
        Me.Column5.Width = 120
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "ALINEADO"
        Me.Column9.HeaderText = "ALINEADO"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = true
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = ""
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = true
        Me.DataGridViewTextBoxColumn5.Width = 500
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.dgTotales2)
        Me.TabPage4.Controls.Add(Me.ToolStrip2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(974, 498)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Totales (Sección 2)"
        Me.TabPage4.UseVisualStyleBackColor = true
        '
        'dgTotales2
        '
        Me.dgTotales2.AllowUserToAddRows = false
        Me.dgTotales2.AllowUserToDeleteRows = false
        Me.dgTotales2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dgTotales2.BackgroundColor = System.Drawing.Color.White
        Me.dgTotales2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgTotales2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgTotales2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcID32, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18})
        Me.dgTotales2.Location = New System.Drawing.Point(5, 26)
        Me.dgTotales2.Name = "dgTotales2"
        Me.dgTotales2.ReadOnly = true
        Me.dgTotales2.Size = New System.Drawing.Size(965, 462)
        Me.dgTotales2.TabIndex = 7
        '
        'dgcID32
        '
        Me.dgcID32.DataPropertyName = "ID"
        Me.dgcID32.HeaderText = "ID"
        Me.dgcID32.Name = "dgcID32"
        Me.dgcID32.ReadOnly = true
        Me.dgcID32.Visible = false
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "TITULO"
        Me.DataGridViewTextBoxColumn11.HeaderText = "TITULO"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = true
        Me.DataGridViewTextBoxColumn11.Width = 200
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "FORMULA"
        Me.DataGridViewTextBoxColumn12.HeaderText = "FORMULA"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = true
        Me.DataGridViewTextBoxColumn12.Width = 200
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "POSICION_X"
        Me.DataGridViewTextBoxColumn13.HeaderText = "X"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = true
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "POSICION_Y"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Y"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = true
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "LONGITUD"
        Me.DataGridViewTextBoxColumn15.HeaderText = "LONGITUD"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = true
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "ALINEADO"
        Me.DataGridViewTextBoxColumn16.HeaderText = "ALINEADO"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = true
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "LUGAR TITULO"
        Me.DataGridViewTextBoxColumn17.HeaderText = "LUGAR TITULO"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = true
        Me.DataGridViewTextBoxColumn17.Width = 200
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = ""
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = true
        Me.DataGridViewTextBoxColumn18.Width = 500
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevaFormulaTotal2ToolStripButton2, Me.NuevoTextoTotal2ToolStripButton3, Me.EditarTotal2ToolStripButton4, Me.BorrarTotal2ToolStripMenuItem1, Me.ListaCamposTotal2ToolStripButton5, Me.ToolStripSeparator4, Me.ToolStripLabel1})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(974, 25)
        Me.ToolStrip2.TabIndex = 6
        Me.ToolStrip2.Text = "ToolStrip4"
        '
        'NuevaFormulaTotal2ToolStripButton2
        '
        Me.NuevaFormulaTotal2ToolStripButton2.Image = My.Resources.Resources.document_new
        Me.NuevaFormulaTotal2ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NuevaFormulaTotal2ToolStripButton2.Name = "NuevaFormulaTotal2ToolStripButton2"
        Me.NuevaFormulaTotal2ToolStripButton2.Size = New System.Drawing.Size(106, 22)
        Me.NuevaFormulaTotal2ToolStripButton2.Text = "&Nueva fórmula"
        '
        'NuevoTextoTotal2ToolStripButton3
        '
        Me.NuevoTextoTotal2ToolStripButton3.Image = My.Resources.Resources.document_new
        Me.NuevoTextoTotal2ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NuevoTextoTotal2ToolStripButton3.Name = "NuevoTextoTotal2ToolStripButton3"
        Me.NuevoTextoTotal2ToolStripButton3.Size = New System.Drawing.Size(91, 22)
        Me.NuevoTextoTotal2ToolStripButton3.Text = "&Nuevo texto"
        '
        'EditarTotal2ToolStripButton4
        '
        Me.EditarTotal2ToolStripButton4.Image = My.Resources.Resources.document_edit
        Me.EditarTotal2ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditarTotal2ToolStripButton4.Name = "EditarTotal2ToolStripButton4"
        Me.EditarTotal2ToolStripButton4.Size = New System.Drawing.Size(57, 22)
        Me.EditarTotal2ToolStripButton4.Text = "&Editar"
        Me.EditarTotal2ToolStripButton4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BorrarTotal2ToolStripMenuItem1
        '
        Me.BorrarTotal2ToolStripMenuItem1.Image = CType(resources.GetObject("BorrarTotal2ToolStripMenuItem1.Image"),System.Drawing.Image)
        Me.BorrarTotal2ToolStripMenuItem1.Name = "BorrarTotal2ToolStripMenuItem1"
        Me.BorrarTotal2ToolStripMenuItem1.Size = New System.Drawing.Size(59, 22)
        Me.BorrarTotal2ToolStripMenuItem1.Text = "&Borrar"
        '
        'ListaCamposTotal2ToolStripButton5
        '
        Me.ListaCamposTotal2ToolStripButton5.Image = CType(resources.GetObject("ListaCamposTotal2ToolStripButton5.Image"),System.Drawing.Image)
        Me.ListaCamposTotal2ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ListaCamposTotal2ToolStripButton5.Name = "ListaCamposTotal2ToolStripButton5"
        Me.ListaCamposTotal2ToolStripButton5.Size = New System.Drawing.Size(112, 22)
        Me.ListaCamposTotal2ToolStripButton5.Text = "Lista de campos"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(446, 22)
        Me.ToolStripLabel1.Text = "En esta sección van los campos impresos a continuación del útlimo ítem de detalle"& _ 
            "."
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.dgTotales1)
        Me.TabPage3.Controls.Add(Me.ToolStrip3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(974, 498)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Totales (Sección 1)"
        Me.TabPage3.UseVisualStyleBackColor = true
        '
        'dgTotales1
        '
        Me.dgTotales1.AllowUserToAddRows = false
        Me.dgTotales1.AllowUserToDeleteRows = false
        Me.dgTotales1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dgTotales1.BackgroundColor = System.Drawing.Color.White
        Me.dgTotales1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgTotales1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgTotales1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcID31, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.Column6, Me.Column8, Me.Column11, Me.DataGridViewTextBoxColumn9})
        Me.dgTotales1.Location = New System.Drawing.Point(2, 26)
        Me.dgTotales1.Name = "dgTotales1"
        Me.dgTotales1.ReadOnly = true
        Me.dgTotales1.Size = New System.Drawing.Size(965, 462)
        Me.dgTotales1.TabIndex = 6
        '
        'dgcID31
        '
        Me.dgcID31.DataPropertyName = "ID"
        Me.dgcID31.HeaderText = "ID"
        Me.dgcID31.Name = "dgcID31"
        Me.dgcID31.ReadOnly = true
        Me.dgcID31.Visible = false
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "TITULO"
        Me.DataGridViewTextBoxColumn4.HeaderText = "TITULO"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = true
        Me.DataGridViewTextBoxColumn4.Width = 200
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "FORMULA"
        Me.DataGridViewTextBoxColumn6.HeaderText = "FORMULA"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = true
        Me.DataGridViewTextBoxColumn6.Width = 200
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "POSICION_X"
        Me.DataGridViewTextBoxColumn7.HeaderText = "X"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = true
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "POSICION_Y"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Y"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = true
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "LONGITUD"
        Me.Column6.HeaderText = "LONGITUD"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = true
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "ALINEADO"
        Me.Column8.HeaderText = "ALINEADO"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = true
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "LUGAR TITULO"
        Me.Column11.HeaderText = "LUGAR TITULO"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = true
        Me.Column11.Width = 200
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = ""
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = true
        Me.DataGridViewTextBoxColumn9.Width = 500
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevaFormulaTotal1ToolStripButton3, Me.NuevoTextoTotal1ToolStripButton3, Me.EditarTotal1ToolStripButton3, Me.BorrarTotal1ToolStripMenuItem3, Me.ListaCamposTotales1ToolStripButton3, Me.ToolStripSeparator5, Me.ToolStripLabel2})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(974, 25)
        Me.ToolStrip3.TabIndex = 5
        Me.ToolStrip3.Text = "ToolStrip4"
        '
        'NuevaFormulaTotal1ToolStripButton3
        '
        Me.NuevaFormulaTotal1ToolStripButton3.Image = My.Resources.Resources.document_new
        Me.NuevaFormulaTotal1ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NuevaFormulaTotal1ToolStripButton3.Name = "NuevaFormulaTotal1ToolStripButton3"
        Me.NuevaFormulaTotal1ToolStripButton3.Size = New System.Drawing.Size(106, 22)
        Me.NuevaFormulaTotal1ToolStripButton3.Text = "&Nueva fórmula"
        '
        'NuevoTextoTotal1ToolStripButton3
        '
        Me.NuevoTextoTotal1ToolStripButton3.Image = My.Resources.Resources.document_new
        Me.NuevoTextoTotal1ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NuevoTextoTotal1ToolStripButton3.Name = "NuevoTextoTotal1ToolStripButton3"
        Me.NuevoTextoTotal1ToolStripButton3.Size = New System.Drawing.Size(91, 22)
        Me.NuevoTextoTotal1ToolStripButton3.Text = "&Nuevo texto"
        '
        'EditarTotal1ToolStripButton3
        '
        Me.EditarTotal1ToolStripButton3.Image = My.Resources.Resources.document_edit
        Me.EditarTotal1ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditarTotal1ToolStripButton3.Name = "EditarTotal1ToolStripButton3"
        Me.EditarTotal1ToolStripButton3.Size = New System.Drawing.Size(57, 22)
        Me.EditarTotal1ToolStripButton3.Text = "&Editar"
        Me.EditarTotal1ToolStripButton3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BorrarTotal1ToolStripMenuItem3
        '
        Me.BorrarTotal1ToolStripMenuItem3.Image = CType(resources.GetObject("BorrarTotal1ToolStripMenuItem3.Image"),System.Drawing.Image)
        Me.BorrarTotal1ToolStripMenuItem3.Name = "BorrarTotal1ToolStripMenuItem3"
        Me.BorrarTotal1ToolStripMenuItem3.Size = New System.Drawing.Size(59, 22)
        Me.BorrarTotal1ToolStripMenuItem3.Text = "&Borrar"
        '
        'ListaCamposTotales1ToolStripButton3
        '
        Me.ListaCamposTotales1ToolStripButton3.Image = CType(resources.GetObject("ListaCamposTotales1ToolStripButton3.Image"),System.Drawing.Image)
        Me.ListaCamposTotales1ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ListaCamposTotales1ToolStripButton3.Name = "ListaCamposTotales1ToolStripButton3"
        Me.ListaCamposTotales1ToolStripButton3.Size = New System.Drawing.Size(112, 22)
        Me.ListaCamposTotales1ToolStripButton3.Text = "Lista de campos"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(429, 22)
        Me.ToolStripLabel2.Text = "En esta sección van los totales netos, no gravados, impuestos etc y total general"& _ 
            "."
        '
        'ToolStrip0
        '
        Me.ToolStrip0.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton1, Me.ToolStripSeparator1, Me.PropiedadesToolStripButton, Me.ToolStripSeparator2, Me.SalirToolStripButton10})
        Me.ToolStrip0.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip0.Name = "ToolStrip0"
        Me.ToolStrip0.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip0.TabIndex = 1
        Me.ToolStrip0.Text = "ToolStrip1"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GrabarToolStripButton, Me.ToolStripSeparator3, Me.ExportarToolStripMenuItem, Me.ImportarToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"),System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(66, 22)
        Me.ToolStripDropDownButton1.Text = "&Archivos"
        '
        'GrabarToolStripButton
        '
        Me.GrabarToolStripButton.Image = CType(resources.GetObject("GrabarToolStripButton.Image"),System.Drawing.Image)
        Me.GrabarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GrabarToolStripButton.Name = "GrabarToolStripButton"
        Me.GrabarToolStripButton.Size = New System.Drawing.Size(62, 20)
        Me.GrabarToolStripButton.Text = "&Grabar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(119, 6)
        '
        'ExportarToolStripMenuItem
        '
        Me.ExportarToolStripMenuItem.Name = "ExportarToolStripMenuItem"
        Me.ExportarToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.ExportarToolStripMenuItem.Text = "&Exportar"
        '
        'ImportarToolStripMenuItem
        '
        Me.ImportarToolStripMenuItem.Name = "ImportarToolStripMenuItem"
        Me.ImportarToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.ImportarToolStripMenuItem.Text = "&Importar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'PropiedadesToolStripButton
        '
        Me.PropiedadesToolStripButton.Image = CType(resources.GetObject("PropiedadesToolStripButton.Image"),System.Drawing.Image)
        Me.PropiedadesToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PropiedadesToolStripButton.Name = "PropiedadesToolStripButton"
        Me.PropiedadesToolStripButton.Size = New System.Drawing.Size(92, 22)
        Me.PropiedadesToolStripButton.Text = "Propiedades"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton10
        '
        Me.SalirToolStripButton10.Image = My.Resources.Resources.shell32_221
        Me.SalirToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton10.Name = "SalirToolStripButton10"
        Me.SalirToolStripButton10.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton10.Text = "&Salir"
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.Location = New System.Drawing.Point(0, 700)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(100, 28)
        Me.cmdSalir.TabIndex = 6
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSalir.UseVisualStyleBackColor = true
        '
        'frmArchivos_formato_preimpreso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(984, 562)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.ToolStrip0)
        Me.Controls.Add(Me.TabControl1)
        Me.HelpButton = true
        Me.KeyPreview = true
        Me.Name = "frmArchivos_formato_preimpreso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Formato de comprobantes"
        Me.TabControl1.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.TabPage1.PerformLayout
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        CType(Me.dgEncabezado,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPage2.ResumeLayout(false)
        Me.TabPage2.PerformLayout
        Me.NuevoToolStrip2.ResumeLayout(false)
        Me.NuevoToolStrip2.PerformLayout
        CType(Me.dgDetalle,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPage4.ResumeLayout(false)
        Me.TabPage4.PerformLayout
        CType(Me.dgTotales2,System.ComponentModel.ISupportInitialize).EndInit
        Me.ToolStrip2.ResumeLayout(false)
        Me.ToolStrip2.PerformLayout
        Me.TabPage3.ResumeLayout(false)
        Me.TabPage3.PerformLayout
        CType(Me.dgTotales1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ToolStrip3.ResumeLayout(false)
        Me.ToolStrip3.PerformLayout
        Me.ToolStrip0.ResumeLayout(false)
        Me.ToolStrip0.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents dgEncabezado As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip0 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PropiedadesToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents NuevaFormulaToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditarToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BorrarToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaCamposEncabezadoToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgDetalle As System.Windows.Forms.DataGridView
    Friend WithEvents NuevoToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditarToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BorrarToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaCamposDetalleToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgTotales1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents NuevaFormulaTotal1ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditarTotal1ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ListaCamposTotales1ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NuevoTextoToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NuevoTextoTotal1ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents dgcID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTitulo1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents GrabarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents NuevaFormulaTotal2ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NuevoTextoTotal2ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditarTotal2ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ListaCamposTotal2ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgTotales2 As System.Windows.Forms.DataGridView
    Friend WithEvents BorrarTotal1ToolStripMenuItem3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BorrarTotal2ToolStripMenuItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgcID32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcID31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel

End Class
