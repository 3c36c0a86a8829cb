Partial Class frmMovimientos_compras_facturas
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_compras_facturas))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NuevoToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.FiltroHoyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEstaSemanaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteMesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteAñoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.FiltroElMesPasadoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarParametrizadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirToolStripButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ImprimirLiquidaciónDeCompraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirImputaciónDeTiquesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.VinculacionesToolStripDropDownButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConsultasToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.DetalleDeFacturaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualizacionesToolStripButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RevertirAnuladoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.CancelarImporteSinOrdenPagoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RevertirCancelarImporteSinOrdenPagoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.CambiarTipoInternoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.CambiarLaFechaContableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarTipoComprobanteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.CambiarImportePagadoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.RectificarNúmeroDeAlmacenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarTipoDeControlDeEntregaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualizarDescripcionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualizarNumeroProveedorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarImputacionPorCentroDeCostoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImputarTiquesBasculaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.OtrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImputarLiquidacionesDeComisiónesPorVentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImputarRecibosXFacturasComisionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerToolStripButton3 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.VerCuadricualaUsuarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerCuadriculaPredeterminadaToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerGuardarCuadriculaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NuevoFEToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoComprobanteManualToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RegistrosToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TotalToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtBuscar = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Column27 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgcRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcAnulado = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_comprobante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_proveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_condicion_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCondicion_venta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNombre_provincia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_pagado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_interno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcF_alta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcf_modi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoToolStripButton1, Me.ToolStripSeparator4, Me.ModificarToolStripButton1, Me.ToolStripSeparator3, Me.BorrarToolStripButton1, Me.ToolStripSeparator5, Me.BuscarToolStripDropDownButton, Me.ToolStripSeparator2, Me.ImprimirToolStripButton, Me.ToolStripSeparator9, Me.VinculacionesToolStripDropDownButton1, Me.ToolStripSeparator1, Me.ConsultasToolStripDropDownButton1, Me.ToolStripSeparator8, Me.ActualizacionesToolStripButton1, Me.ToolStripSeparator20, Me.VerToolStripButton3, Me.ToolStripSeparator6, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(1248, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'NuevoToolStripButton1
        '
        Me.NuevoToolStripButton1.Image = CType(resources.GetObject("NuevoToolStripButton1.Image"), System.Drawing.Image)
        Me.NuevoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NuevoToolStripButton1.Name = "NuevoToolStripButton1"
        Me.NuevoToolStripButton1.Size = New System.Drawing.Size(62, 22)
        Me.NuevoToolStripButton1.Text = "&Nuevo"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ModificarToolStripButton1
        '
        Me.ModificarToolStripButton1.Image = My.Resources.Resources.pencil
        Me.ModificarToolStripButton1.Name = "ModificarToolStripButton1"
        Me.ModificarToolStripButton1.Size = New System.Drawing.Size(78, 22)
        Me.ModificarToolStripButton1.Text = "&Modificar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'BorrarToolStripButton1
        '
        Me.BorrarToolStripButton1.Image = My.Resources.Resources.delete
        Me.BorrarToolStripButton1.Name = "BorrarToolStripButton1"
        Me.BorrarToolStripButton1.Size = New System.Drawing.Size(59, 22)
        Me.BorrarToolStripButton1.Text = "&Borrar"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'BuscarToolStripDropDownButton
        '
        Me.BuscarToolStripDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FiltroHoyToolStripMenuItem, Me.FiltroEstaSemanaToolStripMenuItem, Me.FiltroEsteMesToolStripMenuItem, Me.FiltroEsteAñoToolStripMenuItem, Me.ToolStripSeparator16, Me.FiltroElMesPasadoToolStripMenuItem1, Me.ToolStripSeparator7, Me.BuscarParametrizadoToolStripMenuItem})
        Me.BuscarToolStripDropDownButton.Image = My.Resources.Resources.CP_09
        Me.BuscarToolStripDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BuscarToolStripDropDownButton.Name = "BuscarToolStripDropDownButton"
        Me.BuscarToolStripDropDownButton.Size = New System.Drawing.Size(71, 22)
        Me.BuscarToolStripDropDownButton.Text = "&Buscar"
        '
        'FiltroHoyToolStripMenuItem
        '
        Me.FiltroHoyToolStripMenuItem.Name = "FiltroHoyToolStripMenuItem"
        Me.FiltroHoyToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.FiltroHoyToolStripMenuItem.Text = "&Hoy"
        '
        'FiltroEstaSemanaToolStripMenuItem
        '
        Me.FiltroEstaSemanaToolStripMenuItem.Name = "FiltroEstaSemanaToolStripMenuItem"
        Me.FiltroEstaSemanaToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.FiltroEstaSemanaToolStripMenuItem.Text = "&Esta semana"
        '
        'FiltroEsteMesToolStripMenuItem
        '
        Me.FiltroEsteMesToolStripMenuItem.Name = "FiltroEsteMesToolStripMenuItem"
        Me.FiltroEsteMesToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.FiltroEsteMesToolStripMenuItem.Text = "&Este mes"
        '
        'FiltroEsteAñoToolStripMenuItem
        '
        Me.FiltroEsteAñoToolStripMenuItem.Name = "FiltroEsteAñoToolStripMenuItem"
        Me.FiltroEsteAñoToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.FiltroEsteAñoToolStripMenuItem.Text = "&Este año"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(147, 6)
        '
        'FiltroElMesPasadoToolStripMenuItem1
        '
        Me.FiltroElMesPasadoToolStripMenuItem1.Name = "FiltroElMesPasadoToolStripMenuItem1"
        Me.FiltroElMesPasadoToolStripMenuItem1.Size = New System.Drawing.Size(150, 22)
        Me.FiltroElMesPasadoToolStripMenuItem1.Text = "&El mes pasado"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(147, 6)
        '
        'BuscarParametrizadoToolStripMenuItem
        '
        Me.BuscarParametrizadoToolStripMenuItem.Name = "BuscarParametrizadoToolStripMenuItem"
        Me.BuscarParametrizadoToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.BuscarParametrizadoToolStripMenuItem.Text = "&Parametrizado"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ImprimirToolStripButton
        '
        Me.ImprimirToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirLiquidaciónDeCompraToolStripMenuItem, Me.ImprimirImputaciónDeTiquesToolStripMenuItem})
        Me.ImprimirToolStripButton.Image = My.Resources.Resources.Print
        Me.ImprimirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImprimirToolStripButton.Name = "ImprimirToolStripButton"
        Me.ImprimirToolStripButton.Size = New System.Drawing.Size(82, 22)
        Me.ImprimirToolStripButton.Text = "&Imprimir"
        '
        'ImprimirLiquidaciónDeCompraToolStripMenuItem
        '
        Me.ImprimirLiquidaciónDeCompraToolStripMenuItem.Name = "ImprimirLiquidaciónDeCompraToolStripMenuItem"
        Me.ImprimirLiquidaciónDeCompraToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ImprimirLiquidaciónDeCompraToolStripMenuItem.Text = "&Imprimir liquidación de compra"
        '
        'ImprimirImputaciónDeTiquesToolStripMenuItem
        '
        Me.ImprimirImputaciónDeTiquesToolStripMenuItem.Name = "ImprimirImputaciónDeTiquesToolStripMenuItem"
        Me.ImprimirImputaciónDeTiquesToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ImprimirImputaciónDeTiquesToolStripMenuItem.Text = "&Imprimir imputación de tiques"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'VinculacionesToolStripDropDownButton1
        '
        Me.VinculacionesToolStripDropDownButton1.Image = My.Resources.Resources.node
        Me.VinculacionesToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VinculacionesToolStripDropDownButton1.Name = "VinculacionesToolStripDropDownButton1"
        Me.VinculacionesToolStripDropDownButton1.Size = New System.Drawing.Size(100, 22)
        Me.VinculacionesToolStripDropDownButton1.Text = "Vinculaciones"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ConsultasToolStripDropDownButton1
        '
        Me.ConsultasToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DetalleDeFacturaToolStripMenuItem})
        Me.ConsultasToolStripDropDownButton1.Image = My.Resources.Resources.book_blue_view
        Me.ConsultasToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ConsultasToolStripDropDownButton1.Name = "ConsultasToolStripDropDownButton1"
        Me.ConsultasToolStripDropDownButton1.Size = New System.Drawing.Size(88, 22)
        Me.ConsultasToolStripDropDownButton1.Text = "Consultas"
        '
        'DetalleDeFacturaToolStripMenuItem
        '
        Me.DetalleDeFacturaToolStripMenuItem.Image = My.Resources.Resources.Display_25
        Me.DetalleDeFacturaToolStripMenuItem.Name = "DetalleDeFacturaToolStripMenuItem"
        Me.DetalleDeFacturaToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.DetalleDeFacturaToolStripMenuItem.Text = "&Detalle de factura"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ActualizacionesToolStripButton1
        '
        Me.ActualizacionesToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripSeparator10, Me.CancelarImporteSinOrdenPagoToolStripMenuItem, Me.RevertirCancelarImporteSinOrdenPagoToolStripMenuItem, Me.ToolStripSeparator11, Me.CambiarTipoInternoToolStripMenuItem1, Me.ToolStripSeparator13, Me.CambiarLaFechaContableToolStripMenuItem, Me.CambiarTipoComprobanteToolStripMenuItem, Me.ToolStripSeparator12, Me.CambiarImportePagadoToolStripMenuItem1, Me.ToolStripSeparator14, Me.RectificarNúmeroDeAlmacenToolStripMenuItem, Me.CambiarTipoDeControlDeEntregaToolStripMenuItem, Me.ToolStripSeparator15, Me.ActualizarDescripcionToolStripMenuItem, Me.ActualizarNumeroProveedorToolStripMenuItem1, Me.ToolStripSeparator17, Me.ModificarImputacionPorCentroDeCostoToolStripMenuItem, Me.ToolStripSeparator18, Me.ImputarTiquesBasculaToolStripMenuItem1, Me.ToolStripSeparator19, Me.OtrosToolStripMenuItem})
        Me.ActualizacionesToolStripButton1.Image = My.Resources.Resources.pen_blue
        Me.ActualizacionesToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ActualizacionesToolStripButton1.Name = "ActualizacionesToolStripButton1"
        Me.ActualizacionesToolStripButton1.Size = New System.Drawing.Size(118, 22)
        Me.ActualizacionesToolStripButton1.Text = "&Actualizaciones"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnularToolStripMenuItem, Me.RevertirAnuladoToolStripMenuItem})
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.note_delete
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(360, 22)
        Me.ToolStripMenuItem1.Text = "Anular comprobante"
        '
        'AnularToolStripMenuItem
        '
        Me.AnularToolStripMenuItem.Name = "AnularToolStripMenuItem"
        Me.AnularToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.AnularToolStripMenuItem.Text = "&Anular"
        '
        'RevertirAnuladoToolStripMenuItem
        '
        Me.RevertirAnuladoToolStripMenuItem.Name = "RevertirAnuladoToolStripMenuItem"
        Me.RevertirAnuladoToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.RevertirAnuladoToolStripMenuItem.Text = "&Revertir anulado"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(357, 6)
        '
        'CancelarImporteSinOrdenPagoToolStripMenuItem
        '
        Me.CancelarImporteSinOrdenPagoToolStripMenuItem.Name = "CancelarImporteSinOrdenPagoToolStripMenuItem"
        Me.CancelarImporteSinOrdenPagoToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.CancelarImporteSinOrdenPagoToolStripMenuItem.Text = "Cancelar importe sin orden de pago (invisible)"
        Me.CancelarImporteSinOrdenPagoToolStripMenuItem.Visible = False
        '
        'RevertirCancelarImporteSinOrdenPagoToolStripMenuItem
        '
        Me.RevertirCancelarImporteSinOrdenPagoToolStripMenuItem.Name = "RevertirCancelarImporteSinOrdenPagoToolStripMenuItem"
        Me.RevertirCancelarImporteSinOrdenPagoToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.RevertirCancelarImporteSinOrdenPagoToolStripMenuItem.Text = "Revertir cancelar importe sin Orden de pago (invisible)"
        Me.RevertirCancelarImporteSinOrdenPagoToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(357, 6)
        Me.ToolStripSeparator11.Visible = False
        '
        'CambiarTipoInternoToolStripMenuItem1
        '
        Me.CambiarTipoInternoToolStripMenuItem1.Name = "CambiarTipoInternoToolStripMenuItem1"
        Me.CambiarTipoInternoToolStripMenuItem1.Size = New System.Drawing.Size(360, 22)
        Me.CambiarTipoInternoToolStripMenuItem1.Text = "Modificar tipo interno"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(357, 6)
        '
        'CambiarLaFechaContableToolStripMenuItem
        '
        Me.CambiarLaFechaContableToolStripMenuItem.Name = "CambiarLaFechaContableToolStripMenuItem"
        Me.CambiarLaFechaContableToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.CambiarLaFechaContableToolStripMenuItem.Text = "Modificar la fecha contable"
        '
        'CambiarTipoComprobanteToolStripMenuItem
        '
        Me.CambiarTipoComprobanteToolStripMenuItem.Name = "CambiarTipoComprobanteToolStripMenuItem"
        Me.CambiarTipoComprobanteToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.CambiarTipoComprobanteToolStripMenuItem.Text = "Modificar el tipo de comprobante"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(357, 6)
        '
        'CambiarImportePagadoToolStripMenuItem1
        '
        Me.CambiarImportePagadoToolStripMenuItem1.Name = "CambiarImportePagadoToolStripMenuItem1"
        Me.CambiarImportePagadoToolStripMenuItem1.Size = New System.Drawing.Size(360, 22)
        Me.CambiarImportePagadoToolStripMenuItem1.Text = "Modificar otros créditos"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(357, 6)
        '
        'RectificarNúmeroDeAlmacenToolStripMenuItem
        '
        Me.RectificarNúmeroDeAlmacenToolStripMenuItem.Name = "RectificarNúmeroDeAlmacenToolStripMenuItem"
        Me.RectificarNúmeroDeAlmacenToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.RectificarNúmeroDeAlmacenToolStripMenuItem.Text = "Modificar número de almacen"
        '
        'CambiarTipoDeControlDeEntregaToolStripMenuItem
        '
        Me.CambiarTipoDeControlDeEntregaToolStripMenuItem.Name = "CambiarTipoDeControlDeEntregaToolStripMenuItem"
        Me.CambiarTipoDeControlDeEntregaToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.CambiarTipoDeControlDeEntregaToolStripMenuItem.Text = "Modificar tipo de control de entrega"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(357, 6)
        '
        'ActualizarDescripcionToolStripMenuItem
        '
        Me.ActualizarDescripcionToolStripMenuItem.Name = "ActualizarDescripcionToolStripMenuItem"
        Me.ActualizarDescripcionToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.ActualizarDescripcionToolStripMenuItem.Text = "Modificar descripcion"
        '
        'ActualizarNumeroProveedorToolStripMenuItem1
        '
        Me.ActualizarNumeroProveedorToolStripMenuItem1.Image = My.Resources.Resources.businessman
        Me.ActualizarNumeroProveedorToolStripMenuItem1.Name = "ActualizarNumeroProveedorToolStripMenuItem1"
        Me.ActualizarNumeroProveedorToolStripMenuItem1.Size = New System.Drawing.Size(360, 22)
        Me.ActualizarNumeroProveedorToolStripMenuItem1.Text = "Modificar número de proveedor"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(357, 6)
        '
        'ModificarImputacionPorCentroDeCostoToolStripMenuItem
        '
        Me.ModificarImputacionPorCentroDeCostoToolStripMenuItem.Name = "ModificarImputacionPorCentroDeCostoToolStripMenuItem"
        Me.ModificarImputacionPorCentroDeCostoToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.ModificarImputacionPorCentroDeCostoToolStripMenuItem.Text = "Modificar imputacion por centro de costo"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(357, 6)
        '
        'ImputarTiquesBasculaToolStripMenuItem1
        '
        Me.ImputarTiquesBasculaToolStripMenuItem1.Name = "ImputarTiquesBasculaToolStripMenuItem1"
        Me.ImputarTiquesBasculaToolStripMenuItem1.Size = New System.Drawing.Size(360, 22)
        Me.ImputarTiquesBasculaToolStripMenuItem1.Text = "Imputar tiques de bascula"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(357, 6)
        Me.ToolStripSeparator19.Visible = False
        '
        'OtrosToolStripMenuItem
        '
        Me.OtrosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImputarLiquidacionesDeComisiónesPorVentasToolStripMenuItem, Me.ImputarRecibosXFacturasComisionesToolStripMenuItem})
        Me.OtrosToolStripMenuItem.Name = "OtrosToolStripMenuItem"
        Me.OtrosToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.OtrosToolStripMenuItem.Text = "&Otros"
        Me.OtrosToolStripMenuItem.Visible = False
        '
        'ImputarLiquidacionesDeComisiónesPorVentasToolStripMenuItem
        '
        Me.ImputarLiquidacionesDeComisiónesPorVentasToolStripMenuItem.Name = "ImputarLiquidacionesDeComisiónesPorVentasToolStripMenuItem"
        Me.ImputarLiquidacionesDeComisiónesPorVentasToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.ImputarLiquidacionesDeComisiónesPorVentasToolStripMenuItem.Text = "Imputar liquidaciones de comisiónes por ventas"
        '
        'ImputarRecibosXFacturasComisionesToolStripMenuItem
        '
        Me.ImputarRecibosXFacturasComisionesToolStripMenuItem.Name = "ImputarRecibosXFacturasComisionesToolStripMenuItem"
        Me.ImputarRecibosXFacturasComisionesToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.ImputarRecibosXFacturasComisionesToolStripMenuItem.Text = "Imputar recibos X"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 25)
        '
        'VerToolStripButton3
        '
        Me.VerToolStripButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerCuadricualaUsuarioToolStripMenuItem, Me.VerCuadriculaPredeterminadaToolStripMenuItem2, Me.ToolStripSeparator21, Me.VerGuardarCuadriculaToolStripMenuItem})
        Me.VerToolStripButton3.Image = My.Resources.Resources.photo_scenery
        Me.VerToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VerToolStripButton3.Name = "VerToolStripButton3"
        Me.VerToolStripButton3.Size = New System.Drawing.Size(52, 22)
        Me.VerToolStripButton3.Text = "Ver"
        '
        'VerCuadricualaUsuarioToolStripMenuItem
        '
        Me.VerCuadricualaUsuarioToolStripMenuItem.Image = My.Resources.Resources.table_view
        Me.VerCuadricualaUsuarioToolStripMenuItem.Name = "VerCuadricualaUsuarioToolStripMenuItem"
        Me.VerCuadricualaUsuarioToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.VerCuadricualaUsuarioToolStripMenuItem.Text = "&Cuadrícula del usuario"
        '
        'VerCuadriculaPredeterminadaToolStripMenuItem2
        '
        Me.VerCuadriculaPredeterminadaToolStripMenuItem2.Image = My.Resources.Resources.table_sql
        Me.VerCuadriculaPredeterminadaToolStripMenuItem2.Name = "VerCuadriculaPredeterminadaToolStripMenuItem2"
        Me.VerCuadriculaPredeterminadaToolStripMenuItem2.Size = New System.Drawing.Size(235, 22)
        Me.VerCuadriculaPredeterminadaToolStripMenuItem2.Text = "&Cuadrícula predeterminada"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(232, 6)
        '
        'VerGuardarCuadriculaToolStripMenuItem
        '
        Me.VerGuardarCuadriculaToolStripMenuItem.Image = My.Resources.Resources.disk_blue
        Me.VerGuardarCuadriculaToolStripMenuItem.Name = "VerGuardarCuadriculaToolStripMenuItem"
        Me.VerGuardarCuadriculaToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.VerGuardarCuadriculaToolStripMenuItem.Text = "&Guardar cuadrícula del usuario"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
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
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        Me.dg.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg.ColumnHeadersHeight = 40
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column27, Me.dgcRegistro, Me.dgcAnulado, Me.Column3, Me.dgcFecha, Me.dgcTipo_comprobante, Me.dgcNumero1, Me.dgcNumero2, Me.dgcNombre, Me.dgcNumero_proveedor, Me.Column1, Me.dgcNumero_documento, Me.dgcTipo_condicion_iva, Me.dgcCondicion_venta, Me.Column8, Me.dgcNombre_provincia, Me.dgcTotal, Me.dgcImporte_pagado, Me.Column6, Me.dgcImporte_saldo, Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column15, Me.Column16, Me.Column17, Me.Column18, Me.Column19, Me.Column14, Me.Column21, Me.Column22, Me.Column20, Me.Column26, Me.Column24, Me.Column2, Me.dgcDescripcion, Me.dgcTipo_interno, Me.Column4, Me.Column9, Me.Column23, Me.Column7, Me.Column5, Me.Column25, Me.dgcF_alta, Me.dgcf_modi, Me.dgcUsuario})
        Me.dg.ContextMenuStrip = Me.ContextMenuStrip2
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg.EnableHeadersVisualStyles = False
        Me.dg.Location = New System.Drawing.Point(0, 100)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dg.RowTemplate.Height = 30
        Me.dg.Size = New System.Drawing.Size(1248, 523)
        Me.dg.TabIndex = 4
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoFEToolStripMenuItem2, Me.NuevoComprobanteManualToolStripMenuItem2, Me.ModificarToolStripMenuItem2, Me.BorrarToolStripMenuItem2})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(230, 92)
        '
        'NuevoFEToolStripMenuItem2
        '
        Me.NuevoFEToolStripMenuItem2.Image = My.Resources.Resources.document_new
        Me.NuevoFEToolStripMenuItem2.Name = "NuevoFEToolStripMenuItem2"
        Me.NuevoFEToolStripMenuItem2.Size = New System.Drawing.Size(229, 22)
        Me.NuevoFEToolStripMenuItem2.Text = "&Nueva FE"
        '
        'NuevoComprobanteManualToolStripMenuItem2
        '
        Me.NuevoComprobanteManualToolStripMenuItem2.Image = My.Resources.Resources.document_new
        Me.NuevoComprobanteManualToolStripMenuItem2.Name = "NuevoComprobanteManualToolStripMenuItem2"
        Me.NuevoComprobanteManualToolStripMenuItem2.Size = New System.Drawing.Size(229, 22)
        Me.NuevoComprobanteManualToolStripMenuItem2.Text = "&Nuevo Comprobante Manual"
        '
        'ModificarToolStripMenuItem2
        '
        Me.ModificarToolStripMenuItem2.Image = My.Resources.Resources.document_edit
        Me.ModificarToolStripMenuItem2.Name = "ModificarToolStripMenuItem2"
        Me.ModificarToolStripMenuItem2.Size = New System.Drawing.Size(229, 22)
        Me.ModificarToolStripMenuItem2.Text = "&Modificar"
        '
        'BorrarToolStripMenuItem2
        '
        Me.BorrarToolStripMenuItem2.Image = My.Resources.Resources.delete
        Me.BorrarToolStripMenuItem2.Name = "BorrarToolStripMenuItem2"
        Me.BorrarToolStripMenuItem2.Size = New System.Drawing.Size(229, 22)
        Me.BorrarToolStripMenuItem2.Text = "&Borrar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.RegistrosToolStripStatusLabel, Me.TotalToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 624)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1248, 24)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(72, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'RegistrosToolStripStatusLabel
        '
        Me.RegistrosToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.RegistrosToolStripStatusLabel.Name = "RegistrosToolStripStatusLabel"
        Me.RegistrosToolStripStatusLabel.Size = New System.Drawing.Size(84, 19)
        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS:    "
        '
        'TotalToolStripStatusLabel2
        '
        Me.TotalToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TotalToolStripStatusLabel2.Name = "TotalToolStripStatusLabel2"
        Me.TotalToolStripStatusLabel2.Size = New System.Drawing.Size(133, 19)
        Me.TotalToolStripStatusLabel2.Text = "TOTAL:                             "
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(0, 1375)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalir.TabIndex = 6
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1248, 33)
        Me.Label1.TabIndex = 10073
        Me.Label1.Text = "COMPROBANTES DE COMPRA"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 5000
        Me.ToolTip2.InitialDelay = 10
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.ReshowDelay = 100
        '
        'txtBuscar
        '
        Me.txtBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuscar.Location = New System.Drawing.Point(66, 7)
        Me.txtBuscar.Multiline = True
        Me.txtBuscar.Name = "txtBuscar"
        Me.txtBuscar.Size = New System.Drawing.Size(1179, 24)
        Me.txtBuscar.TabIndex = 0
        Me.ToolTip2.SetToolTip(Me.txtBuscar, "Número de documento, nombre, provincia, condicion iva, condicion de venta, fecha, " &
        "número de comprobante, etc")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtBuscar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 58)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1248, 36)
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
        'Column27
        '
        Me.Column27.DataPropertyName = "BORRADO"
        Me.Column27.HeaderText = "  *"
        Me.Column27.Name = "Column27"
        Me.Column27.ReadOnly = True
        Me.Column27.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column27.Width = 30
        '
        'dgcRegistro
        '
        Me.dgcRegistro.DataPropertyName = "REGISTRO"
        Me.dgcRegistro.HeaderText = "REGISTRO"
        Me.dgcRegistro.Name = "dgcRegistro"
        Me.dgcRegistro.ReadOnly = True
        Me.dgcRegistro.Width = 88
        '
        'dgcAnulado
        '
        Me.dgcAnulado.DataPropertyName = "ANULADO"
        Me.dgcAnulado.HeaderText = "ANULADO"
        Me.dgcAnulado.Name = "dgcAnulado"
        Me.dgcAnulado.ReadOnly = True
        Me.dgcAnulado.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcAnulado.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgcAnulado.Width = 60
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "FECHA_CONTABLE"
        DataGridViewCellStyle4.Format = "dd/MM/yyyy"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column3.HeaderText = "FECHA CONTABLE"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'dgcFecha
        '
        Me.dgcFecha.DataPropertyName = "FECHA"
        DataGridViewCellStyle13.Format = "dd/MM/yyyy"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.dgcFecha.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgcFecha.HeaderText = "FECHA"
        Me.dgcFecha.Name = "dgcFecha"
        Me.dgcFecha.ReadOnly = True
        Me.dgcFecha.Width = 80
        '
        'dgcTipo_comprobante
        '
        Me.dgcTipo_comprobante.DataPropertyName = "DESCRIPCION_TIPO_COMPROBANTE"
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcTipo_comprobante.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgcTipo_comprobante.HeaderText = "TIPO COMPROBANTE"
        Me.dgcTipo_comprobante.Name = "dgcTipo_comprobante"
        Me.dgcTipo_comprobante.ReadOnly = True
        Me.dgcTipo_comprobante.Width = 300
        '
        'dgcNumero1
        '
        Me.dgcNumero1.DataPropertyName = "NUMERO1"
        DataGridViewCellStyle17.Format = "00000"
        Me.dgcNumero1.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgcNumero1.HeaderText = "PUNTO VENTA"
        Me.dgcNumero1.Name = "dgcNumero1"
        Me.dgcNumero1.ReadOnly = True
        '
        'dgcNumero2
        '
        Me.dgcNumero2.DataPropertyName = "NUMERO2"
        DataGridViewCellStyle20.Format = "00000000"
        Me.dgcNumero2.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgcNumero2.HeaderText = "NUMERO"
        Me.dgcNumero2.Name = "dgcNumero2"
        Me.dgcNumero2.ReadOnly = True
        '
        'dgcNombre
        '
        Me.dgcNombre.DataPropertyName = "NOMBRE"
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgcNombre.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgcNombre.HeaderText = "NOMBRE"
        Me.dgcNombre.Name = "dgcNombre"
        Me.dgcNombre.ReadOnly = True
        Me.dgcNombre.Width = 250
        '
        'dgcNumero_proveedor
        '
        Me.dgcNumero_proveedor.DataPropertyName = "NUMERO_PROVEEDOR"
        Me.dgcNumero_proveedor.HeaderText = "Nº DE PROVEEDOR"
        Me.dgcNumero_proveedor.Name = "dgcNumero_proveedor"
        Me.dgcNumero_proveedor.ReadOnly = True
        Me.dgcNumero_proveedor.Width = 120
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "DESCRIPCION_TIPO_DOCUMENTO"
        Me.Column1.HeaderText = "TIPO DE DOC."
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'dgcNumero_documento
        '
        Me.dgcNumero_documento.DataPropertyName = "NUMERO_DOCUMENTO"
        Me.dgcNumero_documento.FillWeight = 130.0!
        Me.dgcNumero_documento.HeaderText = "Nº DE DOCUMENTO"
        Me.dgcNumero_documento.Name = "dgcNumero_documento"
        Me.dgcNumero_documento.ReadOnly = True
        Me.dgcNumero_documento.Width = 200
        '
        'dgcTipo_condicion_iva
        '
        Me.dgcTipo_condicion_iva.DataPropertyName = "DESCRIPCION_CONDICION_IVA"
        Me.dgcTipo_condicion_iva.HeaderText = "CONDICION IVA"
        Me.dgcTipo_condicion_iva.Name = "dgcTipo_condicion_iva"
        Me.dgcTipo_condicion_iva.ReadOnly = True
        Me.dgcTipo_condicion_iva.Width = 200
        '
        'dgcCondicion_venta
        '
        Me.dgcCondicion_venta.DataPropertyName = "DESCRIPCION_CONDICION_VENTA"
        Me.dgcCondicion_venta.HeaderText = "CONDICION VENTA"
        Me.dgcCondicion_venta.Name = "dgcCondicion_venta"
        Me.dgcCondicion_venta.ReadOnly = True
        Me.dgcCondicion_venta.Width = 150
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "FECHA_VENCE"
        DataGridViewCellStyle22.Format = "dd/MM/yyyy"
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle22
        Me.Column8.HeaderText = "FECHA VENCE"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 150
        '
        'dgcNombre_provincia
        '
        Me.dgcNombre_provincia.DataPropertyName = "NOMBRE_PROVINCIA"
        Me.dgcNombre_provincia.HeaderText = "PROVINCIA"
        Me.dgcNombre_provincia.Name = "dgcNombre_provincia"
        Me.dgcNombre_provincia.ReadOnly = True
        Me.dgcNombre_provincia.Width = 200
        '
        'dgcTotal
        '
        Me.dgcTotal.DataPropertyName = "IMPORTE_TOTAL"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.Format = "#,###,##0.00"
        Me.dgcTotal.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgcTotal.HeaderText = "TOTAL"
        Me.dgcTotal.Name = "dgcTotal"
        Me.dgcTotal.ReadOnly = True
        '
        'dgcImporte_pagado
        '
        Me.dgcImporte_pagado.DataPropertyName = "IMPORTE_PAGADO"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "#,###,##0.00"
        Me.dgcImporte_pagado.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgcImporte_pagado.HeaderText = "PAGADO"
        Me.dgcImporte_pagado.Name = "dgcImporte_pagado"
        Me.dgcImporte_pagado.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "IMPORTE_OTROS_CREDITOS"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "#,###,##0.00"
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column6.HeaderText = "OTROS CREDITOS"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 150
        '
        'dgcImporte_saldo
        '
        Me.dgcImporte_saldo.DataPropertyName = "IMPORTE_SALDO"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "#,###,##0.00"
        Me.dgcImporte_saldo.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgcImporte_saldo.HeaderText = "SALDO"
        Me.dgcImporte_saldo.Name = "dgcImporte_saldo"
        Me.dgcImporte_saldo.ReadOnly = True
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "IMPORTE_GRAVADO"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "#,###,##0.00"
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column10.HeaderText = "IMPORTE_GRAVADO"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 150
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "IMPORTE_EXENTO"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "#,###,##0.00"
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column11.HeaderText = "IMPORTE_EXENTO"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Width = 150
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "IMPORTE_NO_GRAVADO"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "#,###,##0.00"
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column12.HeaderText = "IMPORTE_NO_GRAVADO"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Width = 160
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "IMPORTE_IVA"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "#,###,##0.00"
        Me.Column13.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column13.HeaderText = "IMPORTE_IVA"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        '
        'Column15
        '
        Me.Column15.DataPropertyName = "IMPORTE_PERCEPCION_IVA"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "#,###,##0.00"
        Me.Column15.DefaultCellStyle = DataGridViewCellStyle15
        Me.Column15.HeaderText = "IMPORTE_PERCEPCION_IVA"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Width = 200
        '
        'Column16
        '
        Me.Column16.DataPropertyName = "IMPORTE_PERCEPCION_NACIONAL"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "#,###,##0.00"
        Me.Column16.DefaultCellStyle = DataGridViewCellStyle18
        Me.Column16.HeaderText = "IMPORTE_PERCEPCION_NACIONAL"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.Width = 220
        '
        'Column17
        '
        Me.Column17.DataPropertyName = "IMPORTE_PERCEPCION_IIBB"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "#,###,##0.00"
        Me.Column17.DefaultCellStyle = DataGridViewCellStyle19
        Me.Column17.HeaderText = "IMPORTE_PERCEPCION_IIBB"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        Me.Column17.Width = 220
        '
        'Column18
        '
        Me.Column18.DataPropertyName = "IMPORTE_PERCEPCION_MUNICIPAL"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "#,###,##0.00"
        Me.Column18.DefaultCellStyle = DataGridViewCellStyle23
        Me.Column18.HeaderText = "IMPORTE_PERCEPCION_MUNICIPAL"
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        Me.Column18.Width = 220
        '
        'Column19
        '
        Me.Column19.DataPropertyName = "IMPORTE_PAGO_A_CUENTA_IVA"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "#,###,##0.00"
        Me.Column19.DefaultCellStyle = DataGridViewCellStyle24
        Me.Column19.HeaderText = "IMPORTE_PAGO_A_CUENTA_IVA"
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        Me.Column19.Width = 220
        '
        'Column14
        '
        Me.Column14.DataPropertyName = "IMPORTE_IMPUESTOS_INTERNOS"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "#,###,##0.00"
        Me.Column14.DefaultCellStyle = DataGridViewCellStyle25
        Me.Column14.HeaderText = "IMPORTE_IMPUESTOS_INTERNOS"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Width = 220
        '
        'Column21
        '
        Me.Column21.DataPropertyName = "IMPORTE_IMPUESTO_ICLYGN"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "#,###,##0.00"
        Me.Column21.DefaultCellStyle = DataGridViewCellStyle26
        Me.Column21.HeaderText = "IMPORTE IMPUESTO ITC"
        Me.Column21.Name = "Column21"
        Me.Column21.ReadOnly = True
        Me.Column21.Width = 200
        '
        'Column22
        '
        Me.Column22.DataPropertyName = "IMPORTE_IMPUESTO_TH"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "#,###,##0.00"
        Me.Column22.DefaultCellStyle = DataGridViewCellStyle27
        Me.Column22.HeaderText = "IMPORTE DIOXIDO CARBONO"
        Me.Column22.Name = "Column22"
        Me.Column22.ReadOnly = True
        Me.Column22.Width = 200
        '
        'Column20
        '
        Me.Column20.DataPropertyName = "IMPORTE_OTROS_TRIBUTOS"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "#,###,##0.00"
        Me.Column20.DefaultCellStyle = DataGridViewCellStyle28
        Me.Column20.HeaderText = "OTROS TRIBUTOS"
        Me.Column20.Name = "Column20"
        Me.Column20.ReadOnly = True
        Me.Column20.Width = 150
        '
        'Column26
        '
        Me.Column26.DataPropertyName = "IMPORTE_IVA_COMPUTABLE"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "#,###,##0.00"
        Me.Column26.DefaultCellStyle = DataGridViewCellStyle29
        Me.Column26.HeaderText = "IVA COMPUTABLE"
        Me.Column26.Name = "Column26"
        Me.Column26.ReadOnly = True
        Me.Column26.Width = 150
        '
        'Column24
        '
        Me.Column24.DataPropertyName = "CODIGO_REGIMEN_PERCEPCION_IVA"
        Me.Column24.HeaderText = "CODIGO REG.PERC.IVA"
        Me.Column24.Name = "Column24"
        Me.Column24.ReadOnly = True
        Me.Column24.Width = 150
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "DESCRIPCION_TIPO_FORMA_EMISION"
        Me.Column2.HeaderText = "FORMA DE EMISON"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 150
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        Me.dgcDescripcion.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 300
        '
        'dgcTipo_interno
        '
        Me.dgcTipo_interno.DataPropertyName = "TIPO_INTERNO"
        Me.dgcTipo_interno.HeaderText = "TI"
        Me.dgcTipo_interno.Name = "dgcTipo_interno"
        Me.dgcTipo_interno.ReadOnly = True
        Me.dgcTipo_interno.Width = 25
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "NUMERO_ORDEN_PAGO"
        Me.Column4.HeaderText = "Nº ORDEN PAGO"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 120
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "FECHA_ORDEN_PAGO"
        DataGridViewCellStyle30.Format = "d"
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle30
        Me.Column9.HeaderText = "FECHA OP"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'Column23
        '
        Me.Column23.DataPropertyName = "TIQUES_BASCULA"
        Me.Column23.HeaderText = "TIQUES DE BASCULA"
        Me.Column23.Name = "Column23"
        Me.Column23.ReadOnly = True
        Me.Column23.Width = 200
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "SOLICITAR_REINTEGRO_IVA"
        Me.Column7.HeaderText = "REINTEGRO DE IMPUESTOS"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column7.Width = 180
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "DESCRIPCION_TIPO_CONTROL_ENTREGA"
        Me.Column5.HeaderText = "TIPO ENTREGA"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 150
        '
        'Column25
        '
        Me.Column25.DataPropertyName = "DESCRIPCION_ALMACEN"
        Me.Column25.HeaderText = "ALMACEN DE DESTINO"
        Me.Column25.Name = "Column25"
        Me.Column25.ReadOnly = True
        Me.Column25.Width = 200
        '
        'dgcF_alta
        '
        Me.dgcF_alta.DataPropertyName = "F_ALTA"
        DataGridViewCellStyle31.Format = "dd/MM/yyyy HH:mm:ss"
        Me.dgcF_alta.DefaultCellStyle = DataGridViewCellStyle31
        Me.dgcF_alta.HeaderText = "F_ALTA"
        Me.dgcF_alta.Name = "dgcF_alta"
        Me.dgcF_alta.ReadOnly = True
        Me.dgcF_alta.Width = 5
        '
        'dgcf_modi
        '
        Me.dgcf_modi.DataPropertyName = "F_MODI"
        DataGridViewCellStyle32.Format = "dd/MM/yyyy HH:mm:ss"
        Me.dgcf_modi.DefaultCellStyle = DataGridViewCellStyle32
        Me.dgcf_modi.HeaderText = "F.MODI"
        Me.dgcf_modi.Name = "dgcf_modi"
        Me.dgcf_modi.ReadOnly = True
        Me.dgcf_modi.Width = 5
        '
        'dgcUsuario
        '
        Me.dgcUsuario.DataPropertyName = "USUARIO"
        Me.dgcUsuario.HeaderText = "USUARIO"
        Me.dgcUsuario.Name = "dgcUsuario"
        Me.dgcUsuario.ReadOnly = True
        Me.dgcUsuario.Width = 150
        '
        'frmMovimientos_compras_facturas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(1248, 648)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.dg)
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_compras_facturas"
        Me.Text = "Comprobantes de compra"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
