<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_items_venta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_items_venta))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NuevoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ParametrosToolStripButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ListaDePreciosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlmacenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualizacionesToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualizaciónPorProgramaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportarPlanillaExcelPropiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportarPlanillaExcelProveedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualizarPorCostoutilidadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProduccionYerbaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YerbaCostoPorCuadrilleroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YerbaPrecioPuestaEnPlantaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProduccionYerbaToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.GenerarCódigoBarrasPropioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.DesactivarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivarToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActivarControlStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.DefinirEstructuraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.StockPorTipoYoColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CódigoDelProveedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoCodigoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstablecerProveedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_um = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_rubro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_um = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_porcentaje_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_iva_cf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio_final = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPrecio_final_cf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImpuesto_interno_fijo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column25 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgcStock_minimo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgcF_alta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcF_modi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RegistrosToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ListaPreciosToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NumeroAlmacenToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NumeroProveedorToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtBuscar = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.CambiarElCódigoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(1264, 37)
        Me.txtTitulo.TabIndex = 5
        Me.txtTitulo.Text = "ITEMS DE VENTA"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoToolStripButton, Me.ToolStripSeparator1, Me.ModificarToolStripButton, Me.ToolStripSeparator4, Me.BorrarToolStripButton, Me.ToolStripSeparator2, Me.BuscarToolStripButton, Me.ToolStripSeparator3, Me.ParametrosToolStripButton1, Me.ToolStripSeparator5, Me.ActualizacionesToolStripDropDownButton1, Me.ToolStripSeparator11, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 37)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(1264, 25)
        Me.ToolStrip1.TabIndex = 6
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'NuevoToolStripButton
        '
        Me.NuevoToolStripButton.Image = CType(resources.GetObject("NuevoToolStripButton.Image"), System.Drawing.Image)
        Me.NuevoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NuevoToolStripButton.Name = "NuevoToolStripButton"
        Me.NuevoToolStripButton.Size = New System.Drawing.Size(62, 22)
        Me.NuevoToolStripButton.Text = "&Nuevo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ModificarToolStripButton
        '
        Me.ModificarToolStripButton.Image = My.Resources.Resources.pencil
        Me.ModificarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarToolStripButton.Name = "ModificarToolStripButton"
        Me.ModificarToolStripButton.Size = New System.Drawing.Size(78, 22)
        Me.ModificarToolStripButton.Text = "&Modificar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'BorrarToolStripButton
        '
        Me.BorrarToolStripButton.Image = My.Resources.Resources.Cancelar
        Me.BorrarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BorrarToolStripButton.Name = "BorrarToolStripButton"
        Me.BorrarToolStripButton.Size = New System.Drawing.Size(59, 22)
        Me.BorrarToolStripButton.Text = "&Borrar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BuscarToolStripButton
        '
        Me.BuscarToolStripButton.Image = My.Resources.Resources.CP_09
        Me.BuscarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BuscarToolStripButton.Name = "BuscarToolStripButton"
        Me.BuscarToolStripButton.Size = New System.Drawing.Size(62, 22)
        Me.BuscarToolStripButton.Text = "&Buscar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ParametrosToolStripButton1
        '
        Me.ParametrosToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListaDePreciosToolStripMenuItem, Me.AlmacenToolStripMenuItem})
        Me.ParametrosToolStripButton1.Image = My.Resources.Resources.Window_35
        Me.ParametrosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ParametrosToolStripButton1.Name = "ParametrosToolStripButton1"
        Me.ParametrosToolStripButton1.Size = New System.Drawing.Size(96, 22)
        Me.ParametrosToolStripButton1.Text = "&Parámetros"
        '
        'ListaDePreciosToolStripMenuItem
        '
        Me.ListaDePreciosToolStripMenuItem.Name = "ListaDePreciosToolStripMenuItem"
        Me.ListaDePreciosToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ListaDePreciosToolStripMenuItem.Text = "&Lista de precios"
        '
        'AlmacenToolStripMenuItem
        '
        Me.AlmacenToolStripMenuItem.Name = "AlmacenToolStripMenuItem"
        Me.AlmacenToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.AlmacenToolStripMenuItem.Text = "&Almacén"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ActualizacionesToolStripDropDownButton1
        '
        Me.ActualizacionesToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripSeparator8, Me.ProduccionYerbaToolStripMenuItem, Me.ProduccionYerbaToolStripSeparator9, Me.GenerarCódigoBarrasPropioToolStripMenuItem, Me.ToolStripSeparator12, Me.DesactivarToolStripMenuItem, Me.ActivarToolStripMenuItem2, Me.ToolStripSeparator13, Me.ActivarControlStockToolStripMenuItem, Me.ToolStripSeparator14, Me.DefinirEstructuraToolStripMenuItem, Me.ToolStripSeparator7, Me.StockPorTipoYoColorToolStripMenuItem, Me.ToolStripSeparator6, Me.CódigoDelProveedorToolStripMenuItem, Me.ToolStripSeparator17, Me.CambiarElCódigoToolStripMenuItem})
        Me.ActualizacionesToolStripDropDownButton1.Image = My.Resources.Resources.pen_blue
        Me.ActualizacionesToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ActualizacionesToolStripDropDownButton1.Name = "ActualizacionesToolStripDropDownButton1"
        Me.ActualizacionesToolStripDropDownButton1.Size = New System.Drawing.Size(118, 22)
        Me.ActualizacionesToolStripDropDownButton1.Text = "&Actualizaciones"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActualizaciónPorProgramaToolStripMenuItem, Me.ToolStripSeparator15, Me.ImportarPlanillaExcelPropiaToolStripMenuItem, Me.ToolStripSeparator9, Me.ImportarPlanillaExcelProveedorToolStripMenuItem, Me.ToolStripSeparator10, Me.ActualizarPorCostoutilidadToolStripMenuItem})
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.percent
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(268, 22)
        Me.ToolStripMenuItem1.Text = "&Precios"
        '
        'ActualizaciónPorProgramaToolStripMenuItem
        '
        Me.ActualizaciónPorProgramaToolStripMenuItem.Name = "ActualizaciónPorProgramaToolStripMenuItem"
        Me.ActualizaciónPorProgramaToolStripMenuItem.Size = New System.Drawing.Size(371, 22)
        Me.ActualizaciónPorProgramaToolStripMenuItem.Text = "Actualización por programa"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(368, 6)
        '
        'ImportarPlanillaExcelPropiaToolStripMenuItem
        '
        Me.ImportarPlanillaExcelPropiaToolStripMenuItem.Name = "ImportarPlanillaExcelPropiaToolStripMenuItem"
        Me.ImportarPlanillaExcelPropiaToolStripMenuItem.Size = New System.Drawing.Size(371, 22)
        Me.ImportarPlanillaExcelPropiaToolStripMenuItem.Text = "&Importar desde planilla de Microsoft Excel propia"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(368, 6)
        '
        'ImportarPlanillaExcelProveedorToolStripMenuItem
        '
        Me.ImportarPlanillaExcelProveedorToolStripMenuItem.Name = "ImportarPlanillaExcelProveedorToolStripMenuItem"
        Me.ImportarPlanillaExcelProveedorToolStripMenuItem.Size = New System.Drawing.Size(371, 22)
        Me.ImportarPlanillaExcelProveedorToolStripMenuItem.Text = "&Importar desde planilla de Microsoft Excel del proveedor"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(368, 6)
        '
        'ActualizarPorCostoutilidadToolStripMenuItem
        '
        Me.ActualizarPorCostoutilidadToolStripMenuItem.Name = "ActualizarPorCostoutilidadToolStripMenuItem"
        Me.ActualizarPorCostoutilidadToolStripMenuItem.Size = New System.Drawing.Size(371, 22)
        Me.ActualizarPorCostoutilidadToolStripMenuItem.Text = "&Actualizar por Costo/utilidad"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(265, 6)
        '
        'ProduccionYerbaToolStripMenuItem
        '
        Me.ProduccionYerbaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.YerbaCostoPorCuadrilleroToolStripMenuItem, Me.YerbaPrecioPuestaEnPlantaToolStripMenuItem})
        Me.ProduccionYerbaToolStripMenuItem.Name = "ProduccionYerbaToolStripMenuItem"
        Me.ProduccionYerbaToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.ProduccionYerbaToolStripMenuItem.Text = "Producción de &Yerba mate"
        '
        'YerbaCostoPorCuadrilleroToolStripMenuItem
        '
        Me.YerbaCostoPorCuadrilleroToolStripMenuItem.Image = My.Resources.Resources.currency_dollar
        Me.YerbaCostoPorCuadrilleroToolStripMenuItem.Name = "YerbaCostoPorCuadrilleroToolStripMenuItem"
        Me.YerbaCostoPorCuadrilleroToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.YerbaCostoPorCuadrilleroToolStripMenuItem.Text = "&Costo por cuadrillero"
        '
        'YerbaPrecioPuestaEnPlantaToolStripMenuItem
        '
        Me.YerbaPrecioPuestaEnPlantaToolStripMenuItem.Image = My.Resources.Resources.currency_dollar
        Me.YerbaPrecioPuestaEnPlantaToolStripMenuItem.Name = "YerbaPrecioPuestaEnPlantaToolStripMenuItem"
        Me.YerbaPrecioPuestaEnPlantaToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.YerbaPrecioPuestaEnPlantaToolStripMenuItem.Text = "&Precio puesta en planta"
        '
        'ProduccionYerbaToolStripSeparator9
        '
        Me.ProduccionYerbaToolStripSeparator9.Name = "ProduccionYerbaToolStripSeparator9"
        Me.ProduccionYerbaToolStripSeparator9.Size = New System.Drawing.Size(265, 6)
        '
        'GenerarCódigoBarrasPropioToolStripMenuItem
        '
        Me.GenerarCódigoBarrasPropioToolStripMenuItem.Name = "GenerarCódigoBarrasPropioToolStripMenuItem"
        Me.GenerarCódigoBarrasPropioToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.GenerarCódigoBarrasPropioToolStripMenuItem.Text = "&Generar código barras propio"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(265, 6)
        '
        'DesactivarToolStripMenuItem
        '
        Me.DesactivarToolStripMenuItem.Name = "DesactivarToolStripMenuItem"
        Me.DesactivarToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.DesactivarToolStripMenuItem.Text = "&Desactivar visibilidad"
        '
        'ActivarToolStripMenuItem2
        '
        Me.ActivarToolStripMenuItem2.Name = "ActivarToolStripMenuItem2"
        Me.ActivarToolStripMenuItem2.Size = New System.Drawing.Size(268, 22)
        Me.ActivarToolStripMenuItem2.Text = "&Activar visibilidad"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(265, 6)
        '
        'ActivarControlStockToolStripMenuItem
        '
        Me.ActivarControlStockToolStripMenuItem.Name = "ActivarControlStockToolStripMenuItem"
        Me.ActivarControlStockToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.ActivarControlStockToolStripMenuItem.Text = "&Activar control de stock por almacén"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(265, 6)
        '
        'DefinirEstructuraToolStripMenuItem
        '
        Me.DefinirEstructuraToolStripMenuItem.Image = My.Resources.Resources.branch
        Me.DefinirEstructuraToolStripMenuItem.Name = "DefinirEstructuraToolStripMenuItem"
        Me.DefinirEstructuraToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.DefinirEstructuraToolStripMenuItem.Text = "&Estructura de producto"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(265, 6)
        '
        'StockPorTipoYoColorToolStripMenuItem
        '
        Me.StockPorTipoYoColorToolStripMenuItem.Image = My.Resources.Resources.elements2
        Me.StockPorTipoYoColorToolStripMenuItem.Name = "StockPorTipoYoColorToolStripMenuItem"
        Me.StockPorTipoYoColorToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.StockPorTipoYoColorToolStripMenuItem.Text = "Tipo item stock - color, tamaño, etc"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(265, 6)
        '
        'CódigoDelProveedorToolStripMenuItem
        '
        Me.CódigoDelProveedorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoCodigoToolStripMenuItem2, Me.EstablecerProveedorToolStripMenuItem, Me.ToolStripSeparator16, Me.ModificarToolStripMenuItem})
        Me.CódigoDelProveedorToolStripMenuItem.Name = "CódigoDelProveedorToolStripMenuItem"
        Me.CódigoDelProveedorToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.CódigoDelProveedorToolStripMenuItem.Text = "&Código del proveedor"
        '
        'NuevoCodigoToolStripMenuItem2
        '
        Me.NuevoCodigoToolStripMenuItem2.Name = "NuevoCodigoToolStripMenuItem2"
        Me.NuevoCodigoToolStripMenuItem2.Size = New System.Drawing.Size(246, 22)
        Me.NuevoCodigoToolStripMenuItem2.Text = "Nuevo código del proveedor F11"
        '
        'EstablecerProveedorToolStripMenuItem
        '
        Me.EstablecerProveedorToolStripMenuItem.Name = "EstablecerProveedorToolStripMenuItem"
        Me.EstablecerProveedorToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.EstablecerProveedorToolStripMenuItem.Text = "&Establecer proveedor"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(243, 6)
        '
        'ModificarToolStripMenuItem
        '
        Me.ModificarToolStripMenuItem.Name = "ModificarToolStripMenuItem"
        Me.ModificarToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.ModificarToolStripMenuItem.Text = "&Modificar"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Image = My.Resources.Resources.shell32_221
        Me.SalirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton.Text = "&Salir"
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        Me.dg.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg.ColumnHeadersHeight = 25
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcCodigo, Me.dgcDescripcion, Me.Column27, Me.Column8, Me.dgcTipo_um, Me.dgcDescripcion_rubro, Me.dgcDescripcion_tipo_um, Me.Column26, Me.Column13, Me.dgcDescripcion_tipo_porcentaje_iva, Me.dgcPorcentaje_iva_cf, Me.dgcPrecio, Me.dgcPrecio_final, Me.dgcPrecio_final_cf, Me.Column2, Me.Column18, Me.Column20, Me.Column21, Me.Column19, Me.dgcImpuesto_interno_fijo, Me.Column6, Me.Column7, Me.Column25, Me.dgcStock_minimo, Me.Column1, Me.Column4, Me.Column3, Me.Column9, Me.Column10, Me.Column11, Me.Column5, Me.Column16, Me.Column17, Me.Column12, Me.Column15, Me.Column14, Me.Column22, Me.dgcF_alta, Me.dgcF_modi, Me.dgcUsuario})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg.EnableHeadersVisualStyles = False
        Me.dg.Location = New System.Drawing.Point(0, 99)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.RowHeadersWidth = 50
        Me.dg.RowTemplate.Height = 40
        Me.dg.Size = New System.Drawing.Size(1264, 535)
        Me.dg.TabIndex = 7
        '
        'dgcCodigo
        '
        Me.dgcCodigo.DataPropertyName = "CODIGO"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        Me.dgcCodigo.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgcCodigo.Frozen = True
        Me.dgcCodigo.HeaderText = "CODIGO"
        Me.dgcCodigo.Name = "dgcCodigo"
        Me.dgcCodigo.ReadOnly = True
        Me.dgcCodigo.Width = 74
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgcDescripcion.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgcDescripcion.Frozen = True
        Me.dgcDescripcion.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 300
        '
        'Column27
        '
        Me.Column27.DataPropertyName = "DESCRIPCION_COMPLEMENTARIA"
        Me.Column27.HeaderText = "COMPLEMENTARIA"
        Me.Column27.Name = "Column27"
        Me.Column27.ReadOnly = True
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "DESCRIPCION_TIQUE"
        Me.Column8.HeaderText = "DESCRIPCION TIQUE"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 141
        '
        'dgcTipo_um
        '
        Me.dgcTipo_um.DataPropertyName = "TIPO_UNIDAD_MEDIDA"
        Me.dgcTipo_um.HeaderText = "UNIDAD MEDIDA"
        Me.dgcTipo_um.Name = "dgcTipo_um"
        Me.dgcTipo_um.ReadOnly = True
        Me.dgcTipo_um.Visible = False
        '
        'dgcDescripcion_rubro
        '
        Me.dgcDescripcion_rubro.DataPropertyName = "DESCRIPCION_FAMILIA"
        Me.dgcDescripcion_rubro.HeaderText = "FAMILIAS DE ITEMS"
        Me.dgcDescripcion_rubro.Name = "dgcDescripcion_rubro"
        Me.dgcDescripcion_rubro.ReadOnly = True
        Me.dgcDescripcion_rubro.Width = 134
        '
        'dgcDescripcion_tipo_um
        '
        Me.dgcDescripcion_tipo_um.DataPropertyName = "UNIDAD_MEDIDA"
        Me.dgcDescripcion_tipo_um.HeaderText = "UNIDAD MEDIDA"
        Me.dgcDescripcion_tipo_um.Name = "dgcDescripcion_tipo_um"
        Me.dgcDescripcion_tipo_um.ReadOnly = True
        Me.dgcDescripcion_tipo_um.Width = 119
        '
        'Column26
        '
        Me.Column26.DataPropertyName = "CODIGO_ITEM_PROVEEDOR"
        Me.Column26.HeaderText = "COD.PROVEEDOR"
        Me.Column26.Name = "Column26"
        Me.Column26.ReadOnly = True
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "DESCRIPCIN_TIPO_ACTUALIZACION_PRECIO"
        Me.Column13.HeaderText = "TIPO ACTUALIZACION PRECIO"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Width = 188
        '
        'dgcDescripcion_tipo_porcentaje_iva
        '
        Me.dgcDescripcion_tipo_porcentaje_iva.DataPropertyName = "DESCRIPCION_TIPO_PORCENTAJE_IVA"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.Format = "0.00"
        Me.dgcDescripcion_tipo_porcentaje_iva.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgcDescripcion_tipo_porcentaje_iva.HeaderText = "% IVA"
        Me.dgcDescripcion_tipo_porcentaje_iva.Name = "dgcDescripcion_tipo_porcentaje_iva"
        Me.dgcDescripcion_tipo_porcentaje_iva.ReadOnly = True
        '
        'dgcPorcentaje_iva_cf
        '
        Me.dgcPorcentaje_iva_cf.DataPropertyName = "DESCRIPCION_TIPO_PORCENTAJE_IVA_CF"
        Me.dgcPorcentaje_iva_cf.HeaderText = "% IVA CF"
        Me.dgcPorcentaje_iva_cf.Name = "dgcPorcentaje_iva_cf"
        Me.dgcPorcentaje_iva_cf.ReadOnly = True
        Me.dgcPorcentaje_iva_cf.Width = 5
        '
        'dgcPrecio
        '
        Me.dgcPrecio.DataPropertyName = "PRECIO_NETO"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "###,###,#0.0000"
        Me.dgcPrecio.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgcPrecio.HeaderText = "PRECIO NETO"
        Me.dgcPrecio.Name = "dgcPrecio"
        Me.dgcPrecio.ReadOnly = True
        Me.dgcPrecio.Width = 105
        '
        'dgcPrecio_final
        '
        Me.dgcPrecio_final.DataPropertyName = "PRECIO_FINAL"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.Format = "#,###,##0.0000"
        Me.dgcPrecio_final.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgcPrecio_final.HeaderText = "PRECIO FINAL"
        Me.dgcPrecio_final.Name = "dgcPrecio_final"
        Me.dgcPrecio_final.ReadOnly = True
        Me.dgcPrecio_final.Width = 105
        '
        'dgcPrecio_final_cf
        '
        Me.dgcPrecio_final_cf.DataPropertyName = "PRECIO_FINAL_CF"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.Format = "#,###,##0.0000"
        Me.dgcPrecio_final_cf.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgcPrecio_final_cf.HeaderText = "PRECIO FINAL CF"
        Me.dgcPrecio_final_cf.Name = "dgcPrecio_final_cf"
        Me.dgcPrecio_final_cf.ReadOnly = True
        Me.dgcPrecio_final_cf.Width = 5
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "FECHA_PRECIO"
        DataGridViewCellStyle9.Format = "dd/MM/yyyy HH:mm:ss"
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column2.HeaderText = "FECHA PRECIO"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column18
        '
        Me.Column18.DataPropertyName = "PRECIO_COMPRA"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "#,###,##0.0000"
        Me.Column18.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column18.HeaderText = "PRECIO COMPRA"
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        Me.Column18.Width = 121
        '
        'Column20
        '
        Me.Column20.DataPropertyName = "PRECIO_COSTO"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "#,###,##0.0000"
        Me.Column20.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column20.HeaderText = "COSTO"
        Me.Column20.Name = "Column20"
        Me.Column20.ReadOnly = True
        Me.Column20.Width = 69
        '
        'Column21
        '
        Me.Column21.DataPropertyName = "MARGEN_PRECIO"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "#,###,##0.00"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.Column21.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column21.HeaderText = "% MARGEN"
        Me.Column21.Name = "Column21"
        Me.Column21.ReadOnly = True
        Me.Column21.Width = 90
        '
        'Column19
        '
        Me.Column19.DataPropertyName = "FECHA_COSTO"
        DataGridViewCellStyle14.Format = "dd/MM/yyyy"
        Me.Column19.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column19.HeaderText = "FECHA COMPRA"
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        Me.Column19.Width = 116
        '
        'dgcImpuesto_interno_fijo
        '
        Me.dgcImpuesto_interno_fijo.DataPropertyName = "IMPUESTO_INTERNO_FIJO"
        Me.dgcImpuesto_interno_fijo.HeaderText = "I.I. FIJO"
        Me.dgcImpuesto_interno_fijo.Name = "dgcImpuesto_interno_fijo"
        Me.dgcImpuesto_interno_fijo.ReadOnly = True
        Me.dgcImpuesto_interno_fijo.Width = 69
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "IMPUESTO_ICLYGN"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "#,###,##0.00##"
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle15
        Me.Column6.HeaderText = "ITC"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 49
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "IMPUESTO_TH"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "#,###,##0.00##"
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle16
        Me.Column7.HeaderText = "DIOXIDO CARBONO"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 133
        '
        'Column25
        '
        Me.Column25.DataPropertyName = "STOCK_ACTIVADO"
        Me.Column25.HeaderText = "STOCK"
        Me.Column25.Name = "Column25"
        Me.Column25.ReadOnly = True
        Me.Column25.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column25.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column25.Width = 60
        '
        'dgcStock_minimo
        '
        Me.dgcStock_minimo.DataPropertyName = "STOCK_MINIMO"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "#,###,###,##0.00####"
        Me.dgcStock_minimo.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgcStock_minimo.HeaderText = "STOCK MINIMO"
        Me.dgcStock_minimo.Name = "dgcStock_minimo"
        Me.dgcStock_minimo.ReadOnly = True
        Me.dgcStock_minimo.Width = 111
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "STOCK_CALCULADO"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "#,###,##0.00##"
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle18
        Me.Column1.HeaderText = "STOCK ACTUAL"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 113
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "CODIGO_BARRAS"
        Me.Column4.HeaderText = "CODIGO BARRA"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 114
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "DESCRIPCION_TIPO_CODIGO_BARRA"
        Me.Column3.HeaderText = "TIPO CODIGO BARRA"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 142
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "DESCRIPCION_TIPO_IMPRESION_TIQUE"
        Me.Column9.HeaderText = "TIPO DE IMPRESION TIQUE"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 174
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "DESCRIPCION_DEPARTAMENTO"
        Me.Column10.HeaderText = "DEPARTAMENTO"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 122
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "BULTO"
        Me.Column11.HeaderText = "BULTO"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column11.Width = 68
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "ACTUALIZA_BALANZAS"
        Me.Column5.HeaderText = "BALANZAS"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 69
        '
        'Column16
        '
        Me.Column16.DataPropertyName = "ITEM_VENTA"
        Me.Column16.HeaderText = "VENTA"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.Width = 49
        '
        'Column17
        '
        Me.Column17.DataPropertyName = "ITEM_MATERIA_PRIMA"
        Me.Column17.HeaderText = "MP"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        Me.Column17.Width = 29
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "CODIGO_COSTO"
        Me.Column12.HeaderText = "CODIGO COSTO"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Width = 114
        '
        'Column15
        '
        Me.Column15.DataPropertyName = "LOTE_PEDIDO"
        Me.Column15.HeaderText = "LOTE PEDIDO"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Width = 104
        '
        'Column14
        '
        Me.Column14.DataPropertyName = "TIEMPO_REPOSICION"
        Me.Column14.HeaderText = "TIEMPO REPOSICION"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Width = 142
        '
        'Column22
        '
        Me.Column22.DataPropertyName = "ACTIVO"
        Me.Column22.HeaderText = "ACTIVO"
        Me.Column22.Name = "Column22"
        Me.Column22.ReadOnly = True
        Me.Column22.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column22.Width = 71
        '
        'dgcF_alta
        '
        Me.dgcF_alta.DataPropertyName = "F_ALTA"
        DataGridViewCellStyle19.Format = "dd/MM/yyyy HH:mm:ss"
        Me.dgcF_alta.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgcF_alta.HeaderText = "F_ALTA"
        Me.dgcF_alta.Name = "dgcF_alta"
        Me.dgcF_alta.ReadOnly = True
        Me.dgcF_alta.Width = 200
        '
        'dgcF_modi
        '
        Me.dgcF_modi.DataPropertyName = "F_MODI"
        DataGridViewCellStyle20.Format = "dd/MM/yyyy HH:mm:ss"
        Me.dgcF_modi.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgcF_modi.HeaderText = "F_MODI"
        Me.dgcF_modi.Name = "dgcF_modi"
        Me.dgcF_modi.ReadOnly = True
        Me.dgcF_modi.Width = 200
        '
        'dgcUsuario
        '
        Me.dgcUsuario.DataPropertyName = "USUARIO"
        Me.dgcUsuario.HeaderText = "USUARIO"
        Me.dgcUsuario.Name = "dgcUsuario"
        Me.dgcUsuario.ReadOnly = True
        Me.dgcUsuario.Width = 200
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.RegistrosToolStripStatusLabel, Me.ToolStripStatusLabel2, Me.ListaPreciosToolStripStatusLabel2, Me.ToolStripStatusLabel4, Me.NumeroAlmacenToolStripStatusLabel3, Me.ToolStripStatusLabel3, Me.NumeroProveedorToolStripStatusLabel5})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 637)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1264, 24)
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'RegistrosToolStripStatusLabel
        '
        Me.RegistrosToolStripStatusLabel.AutoSize = False
        Me.RegistrosToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.RegistrosToolStripStatusLabel.Name = "RegistrosToolStripStatusLabel"
        Me.RegistrosToolStripStatusLabel.Size = New System.Drawing.Size(133, 19)
        Me.RegistrosToolStripStatusLabel.Text = "REGISTRO:                      "
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(105, 19)
        Me.ToolStripStatusLabel2.Text = "LISTA DE PRECIOS"
        '
        'ListaPreciosToolStripStatusLabel2
        '
        Me.ListaPreciosToolStripStatusLabel2.AutoSize = False
        Me.ListaPreciosToolStripStatusLabel2.BackColor = System.Drawing.Color.White
        Me.ListaPreciosToolStripStatusLabel2.Name = "ListaPreciosToolStripStatusLabel2"
        Me.ListaPreciosToolStripStatusLabel2.Size = New System.Drawing.Size(200, 19)
        Me.ListaPreciosToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(67, 19)
        Me.ToolStripStatusLabel4.Text = "ALMACEN"
        '
        'NumeroAlmacenToolStripStatusLabel3
        '
        Me.NumeroAlmacenToolStripStatusLabel3.AutoSize = False
        Me.NumeroAlmacenToolStripStatusLabel3.BackColor = System.Drawing.Color.White
        Me.NumeroAlmacenToolStripStatusLabel3.Name = "NumeroAlmacenToolStripStatusLabel3"
        Me.NumeroAlmacenToolStripStatusLabel3.Size = New System.Drawing.Size(200, 19)
        Me.NumeroAlmacenToolStripStatusLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(94, 19)
        Me.ToolStripStatusLabel3.Text = "Nº PROVEEDOR"
        '
        'NumeroProveedorToolStripStatusLabel5
        '
        Me.NumeroProveedorToolStripStatusLabel5.AutoSize = False
        Me.NumeroProveedorToolStripStatusLabel5.BackColor = System.Drawing.Color.White
        Me.NumeroProveedorToolStripStatusLabel5.Name = "NumeroProveedorToolStripStatusLabel5"
        Me.NumeroProveedorToolStripStatusLabel5.Size = New System.Drawing.Size(200, 19)
        Me.NumeroProveedorToolStripStatusLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(0, 799)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalir.TabIndex = 10082
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 10
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'txtBuscar
        '
        Me.txtBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuscar.Location = New System.Drawing.Point(66, 7)
        Me.txtBuscar.Multiline = True
        Me.txtBuscar.Name = "txtBuscar"
        Me.txtBuscar.Size = New System.Drawing.Size(1195, 24)
        Me.txtBuscar.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtBuscar, "Código, descripción, código de barras, descripción complementaria, familia, desc" & _
        "ripción tique, marca, etc.")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtBuscar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 62)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1264, 36)
        Me.Panel1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(3, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 20)
        Me.Label2.TabIndex = 10155
        Me.Label2.Text = "Buscar"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(265, 6)
        '
        'CambiarElCódigoToolStripMenuItem
        '
        Me.CambiarElCódigoToolStripMenuItem.Name = "CambiarElCódigoToolStripMenuItem"
        Me.CambiarElCódigoToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.CambiarElCódigoToolStripMenuItem.Text = "&Cambiar el código"
        '
        'frmArchivos_items_venta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(1264, 661)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.txtTitulo)
        Me.KeyPreview = True
        Me.Name = "frmArchivos_items_venta"
        Me.Text = "Items de venta"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents NuevoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModificarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BorrarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RegistrosToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListaPreciosToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ActualizacionesToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ProduccionYerbaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YerbaCostoPorCuadrilleroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YerbaPrecioPuestaEnPlantaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActualizaciónPorProgramaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarPlanillaExcelPropiaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActualizarPorCostoutilidadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuscarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ProduccionYerbaToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GenerarCódigoBarrasPropioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesactivarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivarToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActivarControlStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DefinirEstructuraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametrosToolStripButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ListaDePreciosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlmacenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents NumeroAlmacenToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBuscar As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StockPorTipoYoColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CódigoDelProveedorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportarPlanillaExcelProveedorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstablecerProveedorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoCodigoToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents NumeroProveedorToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dgcCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_um As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_rubro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_um As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_porcentaje_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_iva_cf As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_final As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_final_cf As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImpuesto_interno_fijo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgcStock_minimo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgcF_alta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcF_modi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcUsuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CambiarElCódigoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
