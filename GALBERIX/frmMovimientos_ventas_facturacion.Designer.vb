Partial Class frmMovimientos_ventas_facturacion
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_ventas_facturacion))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NuevoToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ManualToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.FiltroHoyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEstaSemanaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteMesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteAñoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarElMesPasadoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarOtrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PorComisionistaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarParametrizadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.EnviarMailToolStripLabel1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RevertirAnuladoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CambiarImportePagadoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualizarIncobrableToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualizarRevertirIncobrableToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.FormaEmisionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarEmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RectificarFechaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarNumeroVendedorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.RectificarTipoControlEntregaFacturaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnularFacturasSinRemitirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualizarTipoInternoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.RectificarPagoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CamibarNumeroCierreCajaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.RectificarNumeroUnidadNegocioToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RectificarNumeroEstablecimientoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarNumeroAlmacenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualizarDescripcionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualizarNumeroClienteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualizarNúmeroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.FCEActualizarEstadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarEstadoComprobanteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImputacionRemitosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.OtrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiquidaciónDeComisiónPorVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConsultasToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.VinculacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReimprimirConstanciaVentaDeCtacteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConsultaDetalleDeFacturaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MediosDePagoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConsultaImpuestosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImputacionComprobantesToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.NuevoDesdePedidoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.NuevoDesdePresupuestosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.VistasToolStripButton3 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.CuadriculaUsuarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CuadriculaPredeterminadaToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.GuardarCuadriculaUsuarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_percepcion_municipal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_impuestos_internos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_impuesto_iclygn = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel13 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_impuesto_th = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel14 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_tasa_forestal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel16 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_otros_tributos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_total = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcNumero_local = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcAnulado = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_comprobante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_condicion_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCondicion_venta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column55 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column56 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column57 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column58 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNombre_provincia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_pagado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcIncobrable = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column49 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column51 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column52 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column53 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column54 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_tipo_forma_emision = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcCAE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcMail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcFecha_mail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTipo_interno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcVendedor1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcVendedor3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTerminal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcF_alta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcF_modi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtCantidad_registros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel15 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtMoneda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProcesoToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgresoToolStripProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtBuscar = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip3 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_gravado = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_no_gravado = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_exento = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_iva = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_percepcion_iibb = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_percepcion_iva = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.CalcularImportesActualizadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotaDeDebitPorDiferenciaDePreciosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoToolStripButton1, Me.ToolStripSeparator4, Me.ManualToolStripButton1, Me.ToolStripSeparator12, Me.ModificarToolStripButton1, Me.ToolStripSeparator2, Me.BorrarToolStripButton1, Me.ToolStripSeparator10, Me.BuscarToolStripDropDownButton, Me.ToolStripSeparator3, Me.ImprimirToolStripButton, Me.ToolStripSeparator8, Me.EnviarMailToolStripLabel1, Me.ToolStripSeparator9, Me.ToolStripButton1, Me.ToolStripSeparator11, Me.ConsultasToolStripDropDownButton1, Me.ToolStripSeparator13, Me.ImputacionComprobantesToolStripDropDownButton1, Me.ToolStripSeparator6, Me.VistasToolStripButton3, Me.ToolStripSeparator30, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(1084, 25)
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
        'ManualToolStripButton1
        '
        Me.ManualToolStripButton1.Image = My.Resources.document_new
        Me.ManualToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ManualToolStripButton1.Name = "ManualToolStripButton1"
        Me.ManualToolStripButton1.Size = New System.Drawing.Size(67, 22)
        Me.ManualToolStripButton1.Text = "&Manual"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ModificarToolStripButton1
        '
        Me.ModificarToolStripButton1.Image = My.Resources.pencil
        Me.ModificarToolStripButton1.Name = "ModificarToolStripButton1"
        Me.ModificarToolStripButton1.Size = New System.Drawing.Size(78, 22)
        Me.ModificarToolStripButton1.Text = "&Modificar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BorrarToolStripButton1
        '
        Me.BorrarToolStripButton1.Image = My.Resources.delete
        Me.BorrarToolStripButton1.Name = "BorrarToolStripButton1"
        Me.BorrarToolStripButton1.Size = New System.Drawing.Size(59, 22)
        Me.BorrarToolStripButton1.Text = "&Borrar"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'BuscarToolStripDropDownButton
        '
        Me.BuscarToolStripDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FiltroHoyToolStripMenuItem, Me.FiltroEstaSemanaToolStripMenuItem, Me.FiltroEsteMesToolStripMenuItem, Me.FiltroEsteAñoToolStripMenuItem, Me.ToolStripSeparator7, Me.BuscarElMesPasadoToolStripMenuItem1, Me.ToolStripSeparator14, Me.BuscarOtrosToolStripMenuItem, Me.ToolStripSeparator26, Me.BuscarParametrizadoToolStripMenuItem})
        Me.BuscarToolStripDropDownButton.Image = My.Resources.CP_09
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
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(147, 6)
        '
        'BuscarElMesPasadoToolStripMenuItem1
        '
        Me.BuscarElMesPasadoToolStripMenuItem1.Name = "BuscarElMesPasadoToolStripMenuItem1"
        Me.BuscarElMesPasadoToolStripMenuItem1.Size = New System.Drawing.Size(150, 22)
        Me.BuscarElMesPasadoToolStripMenuItem1.Text = "El mes &pasado"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(147, 6)
        '
        'BuscarOtrosToolStripMenuItem
        '
        Me.BuscarOtrosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PorComisionistaToolStripMenuItem1})
        Me.BuscarOtrosToolStripMenuItem.Name = "BuscarOtrosToolStripMenuItem"
        Me.BuscarOtrosToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.BuscarOtrosToolStripMenuItem.Text = "Otros"
        '
        'PorComisionistaToolStripMenuItem1
        '
        Me.PorComisionistaToolStripMenuItem1.Name = "PorComisionistaToolStripMenuItem1"
        Me.PorComisionistaToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.PorComisionistaToolStripMenuItem1.Text = "Por comisionista"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(147, 6)
        '
        'BuscarParametrizadoToolStripMenuItem
        '
        Me.BuscarParametrizadoToolStripMenuItem.Name = "BuscarParametrizadoToolStripMenuItem"
        Me.BuscarParametrizadoToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.BuscarParametrizadoToolStripMenuItem.Text = "&Parametrizado"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ImprimirToolStripButton
        '
        Me.ImprimirToolStripButton.Image = My.Resources.Print
        Me.ImprimirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImprimirToolStripButton.Name = "ImprimirToolStripButton"
        Me.ImprimirToolStripButton.Size = New System.Drawing.Size(73, 22)
        Me.ImprimirToolStripButton.Text = "&Imprimir"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'EnviarMailToolStripLabel1
        '
        Me.EnviarMailToolStripLabel1.Image = My.Resources.Mail
        Me.EnviarMailToolStripLabel1.Name = "EnviarMailToolStripLabel1"
        Me.EnviarMailToolStripLabel1.Size = New System.Drawing.Size(94, 22)
        Me.EnviarMailToolStripLabel1.Text = "Enviar mail..."
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripSeparator5, Me.CambiarImportePagadoToolStripMenuItem1, Me.ToolStripSeparator17, Me.ActualizarIncobrableToolStripMenuItem1, Me.ActualizarRevertirIncobrableToolStripMenuItem1, Me.ToolStripSeparator18, Me.FormaEmisionToolStripMenuItem1, Me.CambiarEmailToolStripMenuItem, Me.RectificarFechaToolStripMenuItem1, Me.ModificarNumeroVendedorToolStripMenuItem1, Me.ToolStripSeparator16, Me.RectificarTipoControlEntregaFacturaToolStripMenuItem1, Me.AnularFacturasSinRemitirToolStripMenuItem, Me.ToolStripSeparator19, Me.ActualizarTipoInternoToolStripMenuItem, Me.ToolStripSeparator21, Me.RectificarPagoToolStripMenuItem, Me.CamibarNumeroCierreCajaToolStripMenuItem1, Me.ToolStripSeparator22, Me.RectificarNumeroUnidadNegocioToolStripMenuItem1, Me.RectificarNumeroEstablecimientoToolStripMenuItem1, Me.ModificarNumeroAlmacenToolStripMenuItem1, Me.ToolStripSeparator20, Me.ActualizarDescripcionToolStripMenuItem, Me.ActualizarNumeroClienteToolStripMenuItem1, Me.ActualizarNúmeroToolStripMenuItem, Me.ToolStripSeparator23, Me.FCEActualizarEstadoToolStripMenuItem, Me.ToolStripSeparator24, Me.ModificarEstadoComprobanteToolStripMenuItem, Me.ToolStripSeparator27, Me.ImputacionRemitosToolStripMenuItem, Me.ToolStripSeparator28, Me.OtrosToolStripMenuItem})
        Me.ToolStripButton1.Image = My.Resources.pen_blue
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(88, 22)
        Me.ToolStripButton1.Text = "&Actualizar"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnularToolStripMenuItem, Me.RevertirAnuladoToolStripMenuItem})
        Me.ToolStripMenuItem1.Image = My.Resources.note_delete
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(308, 22)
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
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(305, 6)
        '
        'CambiarImportePagadoToolStripMenuItem1
        '
        Me.CambiarImportePagadoToolStripMenuItem1.Name = "CambiarImportePagadoToolStripMenuItem1"
        Me.CambiarImportePagadoToolStripMenuItem1.Size = New System.Drawing.Size(308, 22)
        Me.CambiarImportePagadoToolStripMenuItem1.Text = "Modificar otros créditos"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(305, 6)
        '
        'ActualizarIncobrableToolStripMenuItem1
        '
        Me.ActualizarIncobrableToolStripMenuItem1.Name = "ActualizarIncobrableToolStripMenuItem1"
        Me.ActualizarIncobrableToolStripMenuItem1.Size = New System.Drawing.Size(308, 22)
        Me.ActualizarIncobrableToolStripMenuItem1.Text = "&Incobrable"
        '
        'ActualizarRevertirIncobrableToolStripMenuItem1
        '
        Me.ActualizarRevertirIncobrableToolStripMenuItem1.Name = "ActualizarRevertirIncobrableToolStripMenuItem1"
        Me.ActualizarRevertirIncobrableToolStripMenuItem1.Size = New System.Drawing.Size(308, 22)
        Me.ActualizarRevertirIncobrableToolStripMenuItem1.Text = "Revertir incobrable"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(305, 6)
        '
        'FormaEmisionToolStripMenuItem1
        '
        Me.FormaEmisionToolStripMenuItem1.Name = "FormaEmisionToolStripMenuItem1"
        Me.FormaEmisionToolStripMenuItem1.Size = New System.Drawing.Size(308, 22)
        Me.FormaEmisionToolStripMenuItem1.Text = "&Forma de emision"
        '
        'CambiarEmailToolStripMenuItem
        '
        Me.CambiarEmailToolStripMenuItem.Image = My.Resources.Mail
        Me.CambiarEmailToolStripMenuItem.Name = "CambiarEmailToolStripMenuItem"
        Me.CambiarEmailToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.CambiarEmailToolStripMenuItem.Text = "Modificar email"
        '
        'RectificarFechaToolStripMenuItem1
        '
        Me.RectificarFechaToolStripMenuItem1.Image = My.Resources.calendar
        Me.RectificarFechaToolStripMenuItem1.Name = "RectificarFechaToolStripMenuItem1"
        Me.RectificarFechaToolStripMenuItem1.Size = New System.Drawing.Size(308, 22)
        Me.RectificarFechaToolStripMenuItem1.Text = "Modificar fecha"
        '
        'ModificarNumeroVendedorToolStripMenuItem1
        '
        Me.ModificarNumeroVendedorToolStripMenuItem1.Name = "ModificarNumeroVendedorToolStripMenuItem1"
        Me.ModificarNumeroVendedorToolStripMenuItem1.Size = New System.Drawing.Size(308, 22)
        Me.ModificarNumeroVendedorToolStripMenuItem1.Text = "Modificar número de vendedor"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(305, 6)
        '
        'RectificarTipoControlEntregaFacturaToolStripMenuItem1
        '
        Me.RectificarTipoControlEntregaFacturaToolStripMenuItem1.Name = "RectificarTipoControlEntregaFacturaToolStripMenuItem1"
        Me.RectificarTipoControlEntregaFacturaToolStripMenuItem1.Size = New System.Drawing.Size(308, 22)
        Me.RectificarTipoControlEntregaFacturaToolStripMenuItem1.Text = "Modificar tipo de control de entrega"
        '
        'AnularFacturasSinRemitirToolStripMenuItem
        '
        Me.AnularFacturasSinRemitirToolStripMenuItem.Name = "AnularFacturasSinRemitirToolStripMenuItem"
        Me.AnularFacturasSinRemitirToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.AnularFacturasSinRemitirToolStripMenuItem.Text = "Anular cantidad facturada"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(305, 6)
        '
        'ActualizarTipoInternoToolStripMenuItem
        '
        Me.ActualizarTipoInternoToolStripMenuItem.Name = "ActualizarTipoInternoToolStripMenuItem"
        Me.ActualizarTipoInternoToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.ActualizarTipoInternoToolStripMenuItem.Text = "Cambiar tipo interno"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(305, 6)
        '
        'RectificarPagoToolStripMenuItem
        '
        Me.RectificarPagoToolStripMenuItem.Image = My.Resources.cashier
        Me.RectificarPagoToolStripMenuItem.Name = "RectificarPagoToolStripMenuItem"
        Me.RectificarPagoToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.RectificarPagoToolStripMenuItem.Text = "&Rectificar pago y número de caja"
        '
        'CamibarNumeroCierreCajaToolStripMenuItem1
        '
        Me.CamibarNumeroCierreCajaToolStripMenuItem1.Name = "CamibarNumeroCierreCajaToolStripMenuItem1"
        Me.CamibarNumeroCierreCajaToolStripMenuItem1.Size = New System.Drawing.Size(308, 22)
        Me.CamibarNumeroCierreCajaToolStripMenuItem1.Text = "Modificar Número de cierre de caja"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(305, 6)
        '
        'RectificarNumeroUnidadNegocioToolStripMenuItem1
        '
        Me.RectificarNumeroUnidadNegocioToolStripMenuItem1.Name = "RectificarNumeroUnidadNegocioToolStripMenuItem1"
        Me.RectificarNumeroUnidadNegocioToolStripMenuItem1.Size = New System.Drawing.Size(308, 22)
        Me.RectificarNumeroUnidadNegocioToolStripMenuItem1.Text = "Modificar número de unidad de negocio"
        '
        'RectificarNumeroEstablecimientoToolStripMenuItem1
        '
        Me.RectificarNumeroEstablecimientoToolStripMenuItem1.Name = "RectificarNumeroEstablecimientoToolStripMenuItem1"
        Me.RectificarNumeroEstablecimientoToolStripMenuItem1.Size = New System.Drawing.Size(308, 22)
        Me.RectificarNumeroEstablecimientoToolStripMenuItem1.Text = "Modificar número de establecimiento"
        '
        'ModificarNumeroAlmacenToolStripMenuItem1
        '
        Me.ModificarNumeroAlmacenToolStripMenuItem1.Name = "ModificarNumeroAlmacenToolStripMenuItem1"
        Me.ModificarNumeroAlmacenToolStripMenuItem1.Size = New System.Drawing.Size(308, 22)
        Me.ModificarNumeroAlmacenToolStripMenuItem1.Text = "Modificar número de almacen que entrego"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(305, 6)
        '
        'ActualizarDescripcionToolStripMenuItem
        '
        Me.ActualizarDescripcionToolStripMenuItem.Name = "ActualizarDescripcionToolStripMenuItem"
        Me.ActualizarDescripcionToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.ActualizarDescripcionToolStripMenuItem.Text = "Modificar descripcion"
        '
        'ActualizarNumeroClienteToolStripMenuItem1
        '
        Me.ActualizarNumeroClienteToolStripMenuItem1.Image = My.Resources.businessman
        Me.ActualizarNumeroClienteToolStripMenuItem1.Name = "ActualizarNumeroClienteToolStripMenuItem1"
        Me.ActualizarNumeroClienteToolStripMenuItem1.Size = New System.Drawing.Size(308, 22)
        Me.ActualizarNumeroClienteToolStripMenuItem1.Text = "Modificar número de cliente"
        '
        'ActualizarNúmeroToolStripMenuItem
        '
        Me.ActualizarNúmeroToolStripMenuItem.Name = "ActualizarNúmeroToolStripMenuItem"
        Me.ActualizarNúmeroToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.ActualizarNúmeroToolStripMenuItem.Text = "Modificar número de comprobante"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(305, 6)
        '
        'FCEActualizarEstadoToolStripMenuItem
        '
        Me.FCEActualizarEstadoToolStripMenuItem.Name = "FCEActualizarEstadoToolStripMenuItem"
        Me.FCEActualizarEstadoToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.FCEActualizarEstadoToolStripMenuItem.Text = "Modificar Estado Factura Credito Electrónica"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(305, 6)
        '
        'ModificarEstadoComprobanteToolStripMenuItem
        '
        Me.ModificarEstadoComprobanteToolStripMenuItem.Name = "ModificarEstadoComprobanteToolStripMenuItem"
        Me.ModificarEstadoComprobanteToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.ModificarEstadoComprobanteToolStripMenuItem.Text = "Modificar estado del comprobante"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(305, 6)
        '
        'ImputacionRemitosToolStripMenuItem
        '
        Me.ImputacionRemitosToolStripMenuItem.Image = My.Resources.paperclip
        Me.ImputacionRemitosToolStripMenuItem.Name = "ImputacionRemitosToolStripMenuItem"
        Me.ImputacionRemitosToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.ImputacionRemitosToolStripMenuItem.Text = "Imputación de remitos"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(305, 6)
        '
        'OtrosToolStripMenuItem
        '
        Me.OtrosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LiquidaciónDeComisiónPorVentaToolStripMenuItem, Me.NotaDeDebitPorDiferenciaDePreciosToolStripMenuItem})
        Me.OtrosToolStripMenuItem.Name = "OtrosToolStripMenuItem"
        Me.OtrosToolStripMenuItem.Size = New System.Drawing.Size(308, 22)
        Me.OtrosToolStripMenuItem.Text = "Otros"
        '
        'LiquidaciónDeComisiónPorVentaToolStripMenuItem
        '
        Me.LiquidaciónDeComisiónPorVentaToolStripMenuItem.Name = "LiquidaciónDeComisiónPorVentaToolStripMenuItem"
        Me.LiquidaciónDeComisiónPorVentaToolStripMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.LiquidaciónDeComisiónPorVentaToolStripMenuItem.Text = "Liquidación de comisión por venta (F11)"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'ConsultasToolStripDropDownButton1
        '
        Me.ConsultasToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VinculacionesToolStripMenuItem, Me.ReimprimirConstanciaVentaDeCtacteToolStripMenuItem, Me.ToolStripSeparator15, Me.ConsultaDetalleDeFacturaToolStripMenuItem, Me.MediosDePagoToolStripMenuItem, Me.ToolStripSeparator1, Me.ConsultaImpuestosToolStripMenuItem, Me.ToolStripSeparator31, Me.CalcularImportesActualizadosToolStripMenuItem})
        Me.ConsultasToolStripDropDownButton1.Image = My.Resources.book_blue_view
        Me.ConsultasToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ConsultasToolStripDropDownButton1.Name = "ConsultasToolStripDropDownButton1"
        Me.ConsultasToolStripDropDownButton1.Size = New System.Drawing.Size(88, 22)
        Me.ConsultasToolStripDropDownButton1.Text = "Consultas"
        '
        'VinculacionesToolStripMenuItem
        '
        Me.VinculacionesToolStripMenuItem.Image = My.Resources.node
        Me.VinculacionesToolStripMenuItem.Name = "VinculacionesToolStripMenuItem"
        Me.VinculacionesToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.VinculacionesToolStripMenuItem.Text = "&Vinculaciones"
        '
        'ReimprimirConstanciaVentaDeCtacteToolStripMenuItem
        '
        Me.ReimprimirConstanciaVentaDeCtacteToolStripMenuItem.Image = My.Resources.Print
        Me.ReimprimirConstanciaVentaDeCtacteToolStripMenuItem.Name = "ReimprimirConstanciaVentaDeCtacteToolStripMenuItem"
        Me.ReimprimirConstanciaVentaDeCtacteToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.ReimprimirConstanciaVentaDeCtacteToolStripMenuItem.Text = "&Reimprimir constancia de venta en cta cte"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(292, 6)
        '
        'ConsultaDetalleDeFacturaToolStripMenuItem
        '
        Me.ConsultaDetalleDeFacturaToolStripMenuItem.Image = My.Resources.Display_25
        Me.ConsultaDetalleDeFacturaToolStripMenuItem.Name = "ConsultaDetalleDeFacturaToolStripMenuItem"
        Me.ConsultaDetalleDeFacturaToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.ConsultaDetalleDeFacturaToolStripMenuItem.Text = "&Items"
        '
        'MediosDePagoToolStripMenuItem
        '
        Me.MediosDePagoToolStripMenuItem.Name = "MediosDePagoToolStripMenuItem"
        Me.MediosDePagoToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.MediosDePagoToolStripMenuItem.Text = "&Medios de pago"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(292, 6)
        '
        'ConsultaImpuestosToolStripMenuItem
        '
        Me.ConsultaImpuestosToolStripMenuItem.Name = "ConsultaImpuestosToolStripMenuItem"
        Me.ConsultaImpuestosToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.ConsultaImpuestosToolStripMenuItem.Text = "&Tributos"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'ImputacionComprobantesToolStripDropDownButton1
        '
        Me.ImputacionComprobantesToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoDesdePedidoToolStripMenuItem, Me.ToolStripSeparator25, Me.NuevoDesdePresupuestosToolStripMenuItem})
        Me.ImputacionComprobantesToolStripDropDownButton1.Image = My.Resources.paperclip
        Me.ImputacionComprobantesToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImputacionComprobantesToolStripDropDownButton1.Name = "ImputacionComprobantesToolStripDropDownButton1"
        Me.ImputacionComprobantesToolStripDropDownButton1.Size = New System.Drawing.Size(108, 22)
        Me.ImputacionComprobantesToolStripDropDownButton1.Text = "Imputaciones"
        '
        'NuevoDesdePedidoToolStripMenuItem
        '
        Me.NuevoDesdePedidoToolStripMenuItem.Name = "NuevoDesdePedidoToolStripMenuItem"
        Me.NuevoDesdePedidoToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.NuevoDesdePedidoToolStripMenuItem.Text = "Factura desde Pedido"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(212, 6)
        '
        'NuevoDesdePresupuestosToolStripMenuItem
        '
        Me.NuevoDesdePresupuestosToolStripMenuItem.Name = "NuevoDesdePresupuestosToolStripMenuItem"
        Me.NuevoDesdePresupuestosToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.NuevoDesdePresupuestosToolStripMenuItem.Text = "Factura desde Presupuesto"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'VistasToolStripButton3
        '
        Me.VistasToolStripButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CuadriculaUsuarioToolStripMenuItem, Me.CuadriculaPredeterminadaToolStripMenuItem2, Me.ToolStripSeparator29, Me.GuardarCuadriculaUsuarioToolStripMenuItem})
        Me.VistasToolStripButton3.Image = My.Resources.photo_scenery
        Me.VistasToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VistasToolStripButton3.Name = "VistasToolStripButton3"
        Me.VistasToolStripButton3.Size = New System.Drawing.Size(52, 22)
        Me.VistasToolStripButton3.Text = "Ver"
        '
        'CuadriculaUsuarioToolStripMenuItem
        '
        Me.CuadriculaUsuarioToolStripMenuItem.Image = My.Resources.table_view
        Me.CuadriculaUsuarioToolStripMenuItem.Name = "CuadriculaUsuarioToolStripMenuItem"
        Me.CuadriculaUsuarioToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.CuadriculaUsuarioToolStripMenuItem.Text = "&Cuadricula del usuario"
        '
        'CuadriculaPredeterminadaToolStripMenuItem2
        '
        Me.CuadriculaPredeterminadaToolStripMenuItem2.Image = My.Resources.table_sql
        Me.CuadriculaPredeterminadaToolStripMenuItem2.Name = "CuadriculaPredeterminadaToolStripMenuItem2"
        Me.CuadriculaPredeterminadaToolStripMenuItem2.Size = New System.Drawing.Size(235, 22)
        Me.CuadriculaPredeterminadaToolStripMenuItem2.Text = "&Cuadricula predeterminada"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(232, 6)
        '
        'GuardarCuadriculaUsuarioToolStripMenuItem
        '
        Me.GuardarCuadriculaUsuarioToolStripMenuItem.Image = My.Resources.disk_blue
        Me.GuardarCuadriculaUsuarioToolStripMenuItem.Name = "GuardarCuadriculaUsuarioToolStripMenuItem"
        Me.GuardarCuadriculaUsuarioToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.GuardarCuadriculaUsuarioToolStripMenuItem.Text = "&Guardar cuadrícula del usuario"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Image = My.Resources.shell32_221
        Me.SalirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton.Text = "&Salir"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel11, Me.txtImporte_percepcion_municipal, Me.ToolStripStatusLabel10, Me.txtImporte_impuestos_internos, Me.ToolStripStatusLabel12, Me.txtImporte_impuesto_iclygn, Me.ToolStripStatusLabel13, Me.txtImporte_impuesto_th, Me.ToolStripStatusLabel14, Me.txtImporte_tasa_forestal, Me.ToolStripStatusLabel16, Me.txtImporte_otros_tributos, Me.ToolStripStatusLabel3, Me.txtImporte_total})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 621)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1084, 24)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(107, 19)
        Me.ToolStripStatusLabel11.Text = "PERC. MUNICIPAL"
        '
        'txtImporte_percepcion_municipal
        '
        Me.txtImporte_percepcion_municipal.AutoSize = False
        Me.txtImporte_percepcion_municipal.BackColor = System.Drawing.Color.White
        Me.txtImporte_percepcion_municipal.Name = "txtImporte_percepcion_municipal"
        Me.txtImporte_percepcion_municipal.Size = New System.Drawing.Size(90, 19)
        Me.txtImporte_percepcion_municipal.Text = "0.00"
        Me.txtImporte_percepcion_municipal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(23, 19)
        Me.ToolStripStatusLabel10.Text = "I.I."
        '
        'txtImporte_impuestos_internos
        '
        Me.txtImporte_impuestos_internos.AutoSize = False
        Me.txtImporte_impuestos_internos.BackColor = System.Drawing.Color.White
        Me.txtImporte_impuestos_internos.Name = "txtImporte_impuestos_internos"
        Me.txtImporte_impuestos_internos.Size = New System.Drawing.Size(90, 19)
        Me.txtImporte_impuestos_internos.Text = "0.00"
        Me.txtImporte_impuestos_internos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel12
        '
        Me.ToolStripStatusLabel12.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        Me.ToolStripStatusLabel12.Size = New System.Drawing.Size(28, 19)
        Me.ToolStripStatusLabel12.Text = "ICL"
        '
        'txtImporte_impuesto_iclygn
        '
        Me.txtImporte_impuesto_iclygn.AutoSize = False
        Me.txtImporte_impuesto_iclygn.BackColor = System.Drawing.Color.White
        Me.txtImporte_impuesto_iclygn.Name = "txtImporte_impuesto_iclygn"
        Me.txtImporte_impuesto_iclygn.Size = New System.Drawing.Size(90, 19)
        Me.txtImporte_impuesto_iclygn.Text = "0.00"
        Me.txtImporte_impuesto_iclygn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel13
        '
        Me.ToolStripStatusLabel13.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel13.Name = "ToolStripStatusLabel13"
        Me.ToolStripStatusLabel13.Size = New System.Drawing.Size(30, 19)
        Me.ToolStripStatusLabel13.Text = "IDC"
        '
        'txtImporte_impuesto_th
        '
        Me.txtImporte_impuesto_th.AutoSize = False
        Me.txtImporte_impuesto_th.BackColor = System.Drawing.Color.White
        Me.txtImporte_impuesto_th.Name = "txtImporte_impuesto_th"
        Me.txtImporte_impuesto_th.Size = New System.Drawing.Size(90, 19)
        Me.txtImporte_impuesto_th.Text = "0.00"
        Me.txtImporte_impuesto_th.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel14
        '
        Me.ToolStripStatusLabel14.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel14.Name = "ToolStripStatusLabel14"
        Me.ToolStripStatusLabel14.Size = New System.Drawing.Size(94, 19)
        Me.ToolStripStatusLabel14.Text = "TASA FORESTAL"
        '
        'txtImporte_tasa_forestal
        '
        Me.txtImporte_tasa_forestal.AutoSize = False
        Me.txtImporte_tasa_forestal.BackColor = System.Drawing.Color.White
        Me.txtImporte_tasa_forestal.Name = "txtImporte_tasa_forestal"
        Me.txtImporte_tasa_forestal.Size = New System.Drawing.Size(90, 19)
        Me.txtImporte_tasa_forestal.Text = "0.00"
        Me.txtImporte_tasa_forestal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel16
        '
        Me.ToolStripStatusLabel16.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel16.Name = "ToolStripStatusLabel16"
        Me.ToolStripStatusLabel16.Size = New System.Drawing.Size(101, 19)
        Me.ToolStripStatusLabel16.Text = "OTROS TRIBUTOS"
        '
        'txtImporte_otros_tributos
        '
        Me.txtImporte_otros_tributos.AutoSize = False
        Me.txtImporte_otros_tributos.BackColor = System.Drawing.Color.White
        Me.txtImporte_otros_tributos.Name = "txtImporte_otros_tributos"
        Me.txtImporte_otros_tributos.Size = New System.Drawing.Size(90, 19)
        Me.txtImporte_otros_tributos.Text = "0.00"
        Me.txtImporte_otros_tributos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(43, 19)
        Me.ToolStripStatusLabel3.Text = "TOTAL"
        '
        'txtImporte_total
        '
        Me.txtImporte_total.AutoSize = False
        Me.txtImporte_total.BackColor = System.Drawing.Color.White
        Me.txtImporte_total.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtImporte_total.Name = "txtImporte_total"
        Me.txtImporte_total.Size = New System.Drawing.Size(90, 19)
        Me.txtImporte_total.Text = "0.00"
        Me.txtImporte_total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(0, 1396)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalir.TabIndex = 6
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(1084, 33)
        Me.txtTitulo.TabIndex = 10073
        Me.txtTitulo.Text = "FACTURACION"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.dg.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dg.ColumnHeadersHeight = 52
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcNumero_local, Me.dgcRegistro, Me.dgcAnulado, Me.Column1, Me.dgcFecha, Me.dgcNumero1, Me.dgcTipo_comprobante, Me.dgcNumero2, Me.Column7, Me.dgcNumero_cliente, Me.dgcNombre, Me.dgcDescripcion_tipo_documento, Me.dgcNumero_documento, Me.dgcTipo_condicion_iva, Me.dgcCondicion_venta, Me.Column55, Me.Column56, Me.Column57, Me.Column58, Me.Column47, Me.Column48, Me.dgcNombre_provincia, Me.Column9, Me.Column42, Me.Column43, Me.dgcTotal, Me.Column30, Me.Column37, Me.dgcImporte_pagado, Me.Column31, Me.dgcImporte_saldo, Me.dgcIncobrable, Me.Column49, Me.Column50, Me.Column51, Me.Column52, Me.Column53, Me.Column54, Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.Column17, Me.Column18, Me.Column19, Me.Column20, Me.Column21, Me.Column25, Me.Column26, Me.Column23, Me.Column40, Me.Column32, Me.dgcDescripcion, Me.Column36, Me.dgcDescripcion_tipo_forma_emision, Me.dgcCAE, Me.Column4, Me.Column2, Me.Column41, Me.Column35, Me.Column10, Me.Column46, Me.Column5, Me.Column12, Me.Column24, Me.Column11, Me.Column28, Me.Column3, Me.Column33, Me.dgcMail, Me.dgcFecha_mail, Me.Column22, Me.Column27, Me.dgcTipo_interno, Me.Column8, Me.Column45, Me.Column29, Me.Column34, Me.Column6, Me.Column38, Me.Column39, Me.dgcVendedor1, Me.dgcVendedor3, Me.dgcUsuario, Me.dgcTerminal, Me.dgcF_alta, Me.dgcF_modi, Me.Column44})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle3
        Me.dg.EnableHeadersVisualStyles = False
        Me.dg.Location = New System.Drawing.Point(0, 98)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dg.RowTemplate.Height = 30
        Me.dg.Size = New System.Drawing.Size(1084, 496)
        Me.dg.TabIndex = 10074
        '
        'dgcNumero_local
        '
        Me.dgcNumero_local.DataPropertyName = "NUMERO_LOCAL"
        Me.dgcNumero_local.HeaderText = "LOC"
        Me.dgcNumero_local.Name = "dgcNumero_local"
        Me.dgcNumero_local.ReadOnly = True
        Me.dgcNumero_local.Width = 20
        '
        'dgcRegistro
        '
        Me.dgcRegistro.DataPropertyName = "REGISTRO"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcRegistro.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgcRegistro.HeaderText = "REGISTRO"
        Me.dgcRegistro.Name = "dgcRegistro"
        Me.dgcRegistro.ReadOnly = True
        Me.dgcRegistro.Width = 88
        '
        'dgcAnulado
        '
        Me.dgcAnulado.DataPropertyName = "ANULADO"
        Me.dgcAnulado.HeaderText = "ANUL"
        Me.dgcAnulado.Name = "dgcAnulado"
        Me.dgcAnulado.ReadOnly = True
        Me.dgcAnulado.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcAnulado.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgcAnulado.Width = 61
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "HOJAS"
        Me.Column1.HeaderText = "HOJAS"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 67
        '
        'dgcFecha
        '
        Me.dgcFecha.DataPropertyName = "FECHA"
        DataGridViewCellStyle6.Format = "dd/MM/yyyy"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.dgcFecha.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgcFecha.HeaderText = "FECHA"
        Me.dgcFecha.Name = "dgcFecha"
        Me.dgcFecha.ReadOnly = True
        Me.dgcFecha.Width = 67
        '
        'dgcNumero1
        '
        Me.dgcNumero1.DataPropertyName = "NUMERO1"
        DataGridViewCellStyle7.Format = "00000"
        Me.dgcNumero1.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgcNumero1.HeaderText = "PUNTO VENTA"
        Me.dgcNumero1.Name = "dgcNumero1"
        Me.dgcNumero1.ReadOnly = True
        Me.dgcNumero1.Width = 110
        '
        'dgcTipo_comprobante
        '
        Me.dgcTipo_comprobante.DataPropertyName = "DESCRIPCION_TIPO_COMPROBANTE"
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcTipo_comprobante.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgcTipo_comprobante.HeaderText = "TIPO COMPROBANTE"
        Me.dgcTipo_comprobante.Name = "dgcTipo_comprobante"
        Me.dgcTipo_comprobante.ReadOnly = True
        Me.dgcTipo_comprobante.Width = 160
        '
        'dgcNumero2
        '
        Me.dgcNumero2.DataPropertyName = "NUMERO2"
        DataGridViewCellStyle9.Format = "00000000"
        Me.dgcNumero2.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgcNumero2.HeaderText = "NUMERO"
        Me.dgcNumero2.Name = "dgcNumero2"
        Me.dgcNumero2.ReadOnly = True
        Me.dgcNumero2.Width = 80
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "NUMERO2_HASTA"
        DataGridViewCellStyle10.Format = "00000000"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column7.HeaderText = "HASTA"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 68
        '
        'dgcNumero_cliente
        '
        Me.dgcNumero_cliente.DataPropertyName = "NUMERO_CLIENTE"
        Me.dgcNumero_cliente.HeaderText = "Nº CLIENTE"
        Me.dgcNumero_cliente.Name = "dgcNumero_cliente"
        Me.dgcNumero_cliente.ReadOnly = True
        Me.dgcNumero_cliente.Width = 92
        '
        'dgcNombre
        '
        Me.dgcNombre.DataPropertyName = "NOMBRE"
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgcNombre.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgcNombre.HeaderText = "NOMBRE"
        Me.dgcNombre.Name = "dgcNombre"
        Me.dgcNombre.ReadOnly = True
        Me.dgcNombre.Width = 250
        '
        'dgcDescripcion_tipo_documento
        '
        Me.dgcDescripcion_tipo_documento.DataPropertyName = "DESCRIPCION_TIPO_DOCUMENTO"
        Me.dgcDescripcion_tipo_documento.HeaderText = "TIPO DOCUMENTO"
        Me.dgcDescripcion_tipo_documento.Name = "dgcDescripcion_tipo_documento"
        Me.dgcDescripcion_tipo_documento.ReadOnly = True
        Me.dgcDescripcion_tipo_documento.Width = 120
        '
        'dgcNumero_documento
        '
        Me.dgcNumero_documento.DataPropertyName = "NUMERO_DOCUMENTO"
        Me.dgcNumero_documento.FillWeight = 130.0!
        Me.dgcNumero_documento.HeaderText = "Nº DE DOCUMENTO"
        Me.dgcNumero_documento.Name = "dgcNumero_documento"
        Me.dgcNumero_documento.ReadOnly = True
        Me.dgcNumero_documento.Width = 120
        '
        'dgcTipo_condicion_iva
        '
        Me.dgcTipo_condicion_iva.DataPropertyName = "DESCRIPCION_CONDICION_IVA"
        Me.dgcTipo_condicion_iva.HeaderText = "CONDICION IVA"
        Me.dgcTipo_condicion_iva.Name = "dgcTipo_condicion_iva"
        Me.dgcTipo_condicion_iva.ReadOnly = True
        Me.dgcTipo_condicion_iva.Width = 150
        '
        'dgcCondicion_venta
        '
        Me.dgcCondicion_venta.DataPropertyName = "DESCRIPCION_CONDICION_VENTA"
        Me.dgcCondicion_venta.HeaderText = "CONDICION VENTA"
        Me.dgcCondicion_venta.Name = "dgcCondicion_venta"
        Me.dgcCondicion_venta.ReadOnly = True
        Me.dgcCondicion_venta.Width = 120
        '
        'Column55
        '
        Me.Column55.DataPropertyName = "DESCRIPCION_TIPO_CONCEPTO_FE"
        Me.Column55.HeaderText = "CONCEPTO"
        Me.Column55.Name = "Column55"
        Me.Column55.ReadOnly = True
        '
        'Column56
        '
        Me.Column56.DataPropertyName = "FECHA_DESDE"
        DataGridViewCellStyle12.Format = "dd/MM/yyyy"
        Me.Column56.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column56.HeaderText = "P. DESDE"
        Me.Column56.Name = "Column56"
        Me.Column56.ReadOnly = True
        Me.Column56.Width = 5
        '
        'Column57
        '
        Me.Column57.DataPropertyName = "FECHA_HASTA"
        DataGridViewCellStyle13.Format = " dd/MM/yyyy"
        Me.Column57.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column57.HeaderText = "P.HASTA"
        Me.Column57.Name = "Column57"
        Me.Column57.ReadOnly = True
        Me.Column57.Width = 5
        '
        'Column58
        '
        Me.Column58.DataPropertyName = "FECHA_VENCE"
        DataGridViewCellStyle14.Format = "dd/MM/yyyy"
        Me.Column58.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column58.HeaderText = "F.VENCE"
        Me.Column58.Name = "Column58"
        Me.Column58.ReadOnly = True
        Me.Column58.Width = 5
        '
        'Column47
        '
        Me.Column47.DataPropertyName = "LOCALIDAD"
        Me.Column47.HeaderText = "LOCALIDAD"
        Me.Column47.Name = "Column47"
        Me.Column47.ReadOnly = True
        '
        'Column48
        '
        Me.Column48.DataPropertyName = "CP"
        Me.Column48.HeaderText = "CP"
        Me.Column48.Name = "Column48"
        Me.Column48.ReadOnly = True
        '
        'dgcNombre_provincia
        '
        Me.dgcNombre_provincia.DataPropertyName = "NOMBRE_PROVINCIA"
        Me.dgcNombre_provincia.HeaderText = "PROVINCIA"
        Me.dgcNombre_provincia.Name = "dgcNombre_provincia"
        Me.dgcNombre_provincia.ReadOnly = True
        Me.dgcNombre_provincia.Width = 120
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "PORCENTAJE_DESCUENTO"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle15
        Me.Column9.HeaderText = "% DTO"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 80
        '
        'Column42
        '
        Me.Column42.DataPropertyName = "SIGNO_MONEDA"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column42.DefaultCellStyle = DataGridViewCellStyle16
        Me.Column42.HeaderText = "MONEDA"
        Me.Column42.Name = "Column42"
        Me.Column42.ReadOnly = True
        Me.Column42.Width = 60
        '
        'Column43
        '
        Me.Column43.DataPropertyName = "COTIZACION_MONEDA"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column43.DefaultCellStyle = DataGridViewCellStyle17
        Me.Column43.HeaderText = "COTIZ"
        Me.Column43.Name = "Column43"
        Me.Column43.ReadOnly = True
        Me.Column43.Width = 60
        '
        'dgcTotal
        '
        Me.dgcTotal.DataPropertyName = "IMPORTE_TOTAL"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.Format = "#,###,##0.00"
        Me.dgcTotal.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgcTotal.HeaderText = "TOTAL"
        Me.dgcTotal.Name = "dgcTotal"
        Me.dgcTotal.ReadOnly = True
        '
        'Column30
        '
        Me.Column30.DataPropertyName = "IMPORTE_CONTADO"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "#,###,##0.00"
        Me.Column30.DefaultCellStyle = DataGridViewCellStyle19
        Me.Column30.HeaderText = "IMPORTE CONTADO"
        Me.Column30.Name = "Column30"
        Me.Column30.ReadOnly = True
        Me.Column30.Width = 137
        '
        'Column37
        '
        Me.Column37.DataPropertyName = "IMPORTE_CUENTA_CORRIENTE"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "#,###,##0.00"
        Me.Column37.DefaultCellStyle = DataGridViewCellStyle20
        Me.Column37.HeaderText = "IMPORTE CTA.CTE"
        Me.Column37.Name = "Column37"
        Me.Column37.ReadOnly = True
        Me.Column37.Width = 129
        '
        'dgcImporte_pagado
        '
        Me.dgcImporte_pagado.DataPropertyName = "IMPORTE_PAGADO"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "#,###,##0.00"
        Me.dgcImporte_pagado.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgcImporte_pagado.HeaderText = "IMPORTE PAGADO"
        Me.dgcImporte_pagado.Name = "dgcImporte_pagado"
        Me.dgcImporte_pagado.ReadOnly = True
        Me.dgcImporte_pagado.Width = 129
        '
        'Column31
        '
        Me.Column31.DataPropertyName = "IMPORTE_OTROS_CREDITOS"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "#,###,##0.00"
        Me.Column31.DefaultCellStyle = DataGridViewCellStyle22
        Me.Column31.HeaderText = "OTROS CREDITOS"
        Me.Column31.Name = "Column31"
        Me.Column31.ReadOnly = True
        Me.Column31.Width = 128
        '
        'dgcImporte_saldo
        '
        Me.dgcImporte_saldo.DataPropertyName = "IMPORTE_SALDO"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "#,###,##0.00"
        Me.dgcImporte_saldo.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgcImporte_saldo.HeaderText = "SALDO"
        Me.dgcImporte_saldo.Name = "dgcImporte_saldo"
        Me.dgcImporte_saldo.ReadOnly = True
        '
        'dgcIncobrable
        '
        Me.dgcIncobrable.DataPropertyName = "INCOBRABLE"
        Me.dgcIncobrable.HeaderText = "INCOBRABLE"
        Me.dgcIncobrable.Name = "dgcIncobrable"
        Me.dgcIncobrable.ReadOnly = True
        Me.dgcIncobrable.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcIncobrable.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Column49
        '
        Me.Column49.DataPropertyName = "IMPORTE_GRAVADO_210"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "#,###,##0.00;  -#,###,##0.00; "
        DataGridViewCellStyle24.NullValue = Nothing
        Me.Column49.DefaultCellStyle = DataGridViewCellStyle24
        Me.Column49.HeaderText = "IMPORTE GRAVADO 210"
        Me.Column49.Name = "Column49"
        Me.Column49.ReadOnly = True
        Me.Column49.Width = 120
        '
        'Column50
        '
        Me.Column50.DataPropertyName = "IMPORTE_GRAVADO_105"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "#,###,##0.00;  -#,###,##0.00; "
        DataGridViewCellStyle25.NullValue = Nothing
        Me.Column50.DefaultCellStyle = DataGridViewCellStyle25
        Me.Column50.HeaderText = "IMPORTE GRAVADO 105"
        Me.Column50.Name = "Column50"
        Me.Column50.ReadOnly = True
        Me.Column50.Width = 120
        '
        'Column51
        '
        Me.Column51.DataPropertyName = "IMPORTE_GRAVADO_270"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "#,###,##0.00;  -#,###,##0.00; "
        DataGridViewCellStyle26.NullValue = Nothing
        Me.Column51.DefaultCellStyle = DataGridViewCellStyle26
        Me.Column51.HeaderText = "IMPORTE GRAVADO 270"
        Me.Column51.Name = "Column51"
        Me.Column51.ReadOnly = True
        Me.Column51.Width = 120
        '
        'Column52
        '
        Me.Column52.DataPropertyName = "IMPORTE_GRAVADO_050"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "#,###,##0.00;  -#,###,##0.00; "
        Me.Column52.DefaultCellStyle = DataGridViewCellStyle27
        Me.Column52.HeaderText = "IMPORTE GRAVADO 050"
        Me.Column52.Name = "Column52"
        Me.Column52.ReadOnly = True
        Me.Column52.Width = 120
        '
        'Column53
        '
        Me.Column53.DataPropertyName = "IMPORTE_GRAVADO_025"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "#,###,##0.00;  -#,###,##0.00; "
        Me.Column53.DefaultCellStyle = DataGridViewCellStyle28
        Me.Column53.HeaderText = "IMPORTE GRAVADO 025"
        Me.Column53.Name = "Column53"
        Me.Column53.ReadOnly = True
        Me.Column53.Width = 120
        '
        'Column54
        '
        Me.Column54.DataPropertyName = "IMPORTE_GRAVADO_000"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "#,###,##0.00;  -#,###,##0.00; "
        Me.Column54.DefaultCellStyle = DataGridViewCellStyle29
        Me.Column54.HeaderText = "IMPORTE GRAVADO 000"
        Me.Column54.Name = "Column54"
        Me.Column54.ReadOnly = True
        Me.Column54.Width = 120
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "IMPORTE_GRAVADO"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Format = "#,###,##0.00;  -#,###,##0.00; "
        Me.Column13.DefaultCellStyle = DataGridViewCellStyle30
        Me.Column13.HeaderText = "IMPORTE TOTAL GRAVADO"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Width = 150
        '
        'Column14
        '
        Me.Column14.DataPropertyName = "IMPORTE_EXENTO"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Format = "#,###,##0.00"
        Me.Column14.DefaultCellStyle = DataGridViewCellStyle31
        Me.Column14.HeaderText = "IMPORTE EXENTO"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Width = 128
        '
        'Column15
        '
        Me.Column15.DataPropertyName = "IMPORTE_NO_GRAVADO"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "#,###,##0.00"
        Me.Column15.DefaultCellStyle = DataGridViewCellStyle32
        Me.Column15.HeaderText = "IMPORTE NO GRAVADO"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Width = 156
        '
        'Column16
        '
        Me.Column16.DataPropertyName = "IMPORTE_IVA"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Format = "#,###,##0.00"
        Me.Column16.DefaultCellStyle = DataGridViewCellStyle33
        Me.Column16.HeaderText = "TOTAL_IMPORTE IVA"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.Width = 101
        '
        'Column17
        '
        Me.Column17.DataPropertyName = "IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Format = "#,###,##0.00"
        Me.Column17.DefaultCellStyle = DataGridViewCellStyle34
        Me.Column17.HeaderText = "IMPORTE PERCEPCION IVA NO CATEGORIZADO"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        Me.Column17.Width = 280
        '
        'Column18
        '
        Me.Column18.DataPropertyName = "IMPORTE_PERCEPCION_IVA"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Format = "#,###,##0.00"
        Me.Column18.DefaultCellStyle = DataGridViewCellStyle35
        Me.Column18.HeaderText = "IMPORTE PERCEPCION IVA"
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        Me.Column18.Width = 173
        '
        'Column19
        '
        Me.Column19.DataPropertyName = "IMPORTE_PERCEPCION_IIBB"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle36.Format = "#,###,##0.00"
        Me.Column19.DefaultCellStyle = DataGridViewCellStyle36
        Me.Column19.HeaderText = "IMPORTE PERCEPCION IIBB"
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        Me.Column19.Width = 176
        '
        'Column20
        '
        Me.Column20.DataPropertyName = "IMPORTE_PERCEPCION_MUNICIPAL"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle37.Format = "#,###,##0.00"
        Me.Column20.DefaultCellStyle = DataGridViewCellStyle37
        Me.Column20.HeaderText = "IMPORTE PERCEPCION MUNICIPAL"
        Me.Column20.Name = "Column20"
        Me.Column20.ReadOnly = True
        Me.Column20.Width = 214
        '
        'Column21
        '
        Me.Column21.DataPropertyName = "IMPORTE_IMPUESTOS_INTERNOS"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle38.Format = "#,###,##0.00"
        Me.Column21.DefaultCellStyle = DataGridViewCellStyle38
        Me.Column21.HeaderText = "IMPORTE IMPUESTOS INTERNOS"
        Me.Column21.Name = "Column21"
        Me.Column21.ReadOnly = True
        Me.Column21.Width = 206
        '
        'Column25
        '
        Me.Column25.DataPropertyName = "IMPORTE_IMPUESTO_ICLYGN"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle39.Format = "#,###,##0.00"
        Me.Column25.DefaultCellStyle = DataGridViewCellStyle39
        Me.Column25.HeaderText = "IMPORTE IMPUESTO ITC"
        Me.Column25.Name = "Column25"
        Me.Column25.ReadOnly = True
        Me.Column25.Width = 160
        '
        'Column26
        '
        Me.Column26.DataPropertyName = "IMPORTE_IMPUESTO_TH"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle40.Format = "#,###,##0.00"
        Me.Column26.DefaultCellStyle = DataGridViewCellStyle40
        Me.Column26.HeaderText = "IMPORTE IMPUESTO DIOXIDO"
        Me.Column26.Name = "Column26"
        Me.Column26.ReadOnly = True
        Me.Column26.Width = 188
        '
        'Column23
        '
        Me.Column23.DataPropertyName = "MONTO_TASA_FORESTAL"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle41.Format = "#,###,##0.00"
        Me.Column23.DefaultCellStyle = DataGridViewCellStyle41
        Me.Column23.HeaderText = "IMPORTE TASA FORESTAL"
        Me.Column23.Name = "Column23"
        Me.Column23.ReadOnly = True
        Me.Column23.Width = 171
        '
        'Column40
        '
        Me.Column40.DataPropertyName = "IMPORTE_OTROS_TRIBUTOS"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle42.Format = "#,###,##0.00"
        Me.Column40.DefaultCellStyle = DataGridViewCellStyle42
        Me.Column40.HeaderText = "IMPORTE OTROS TRIBUTOS"
        Me.Column40.Name = "Column40"
        Me.Column40.ReadOnly = True
        Me.Column40.Width = 170
        '
        'Column32
        '
        Me.Column32.DataPropertyName = "IMPORTE_DESCUENTO"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle43.Format = "#,###,##0.00"
        Me.Column32.DefaultCellStyle = DataGridViewCellStyle43
        Me.Column32.HeaderText = "IMPORTE DESCUENTO"
        Me.Column32.Name = "Column32"
        Me.Column32.ReadOnly = True
        Me.Column32.Width = 151
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        Me.dgcDescripcion.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 300
        '
        'Column36
        '
        Me.Column36.DataPropertyName = "DESCRIPCION_TIPO_FORMA_EMISION"
        Me.Column36.HeaderText = "FORMA DE EMISION"
        Me.Column36.Name = "Column36"
        Me.Column36.ReadOnly = True
        Me.Column36.Width = 136
        '
        'dgcDescripcion_tipo_forma_emision
        '
        Me.dgcDescripcion_tipo_forma_emision.DataPropertyName = "DESCRIPCION_REGIMEN_FACTURACION"
        Me.dgcDescripcion_tipo_forma_emision.HeaderText = "REGIMEN FACTURACION"
        Me.dgcDescripcion_tipo_forma_emision.Name = "dgcDescripcion_tipo_forma_emision"
        Me.dgcDescripcion_tipo_forma_emision.ReadOnly = True
        Me.dgcDescripcion_tipo_forma_emision.Width = 161
        '
        'dgcCAE
        '
        Me.dgcCAE.DataPropertyName = "NUMERO_CAEI"
        Me.dgcCAE.HeaderText = "CAE"
        Me.dgcCAE.Name = "dgcCAE"
        Me.dgcCAE.ReadOnly = True
        Me.dgcCAE.Width = 200
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "NOMBRE_VENDEDOR"
        Me.Column4.HeaderText = "VENDEDOR"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 200
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "NUMERO_FACTURA_REGISTRO_FACTURA"
        Me.Column2.HeaderText = "FACTURA ASOCIADA"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 5
        '
        'Column41
        '
        Me.Column41.DataPropertyName = "COMPROBANTES_ASOCIADOS"
        Me.Column41.HeaderText = "COMPROBANTE ASOCIADO"
        Me.Column41.Name = "Column41"
        Me.Column41.ReadOnly = True
        Me.Column41.Width = 160
        '
        'Column35
        '
        Me.Column35.DataPropertyName = "NUMEROS_REMITOS"
        Me.Column35.HeaderText = "Nº REMITOS"
        Me.Column35.Name = "Column35"
        Me.Column35.ReadOnly = True
        Me.Column35.Width = 120
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "NUMERO_PRESUPUESTO"
        Me.Column10.HeaderText = "Nº PRESUPUESTO"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 150
        '
        'Column46
        '
        Me.Column46.DataPropertyName = "NUMEROS_PEDIDOS"
        Me.Column46.HeaderText = "Nº PEDIDO"
        Me.Column46.Name = "Column46"
        Me.Column46.ReadOnly = True
        Me.Column46.Width = 200
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "NUMERO_RECIBO"
        Me.Column5.HeaderText = "Nº RECIBO"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 150
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "FECHA_RECIBO"
        DataGridViewCellStyle44.Format = "d"
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle44
        Me.Column12.HeaderText = "FECHA RECIBO"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Width = 150
        '
        'Column24
        '
        Me.Column24.DataPropertyName = "NUMERO_CAJA"
        Me.Column24.HeaderText = "Nº DE CAJA"
        Me.Column24.Name = "Column24"
        Me.Column24.ReadOnly = True
        Me.Column24.Width = 150
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "DESCRIPCION_CAJA"
        Me.Column11.HeaderText = "CAJA"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Width = 150
        '
        'Column28
        '
        Me.Column28.DataPropertyName = "NUMERO_CIERRE_CAJA"
        Me.Column28.HeaderText = "Nº CIERRE CAJA"
        Me.Column28.Name = "Column28"
        Me.Column28.ReadOnly = True
        Me.Column28.Width = 150
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "DESCRIPCION_TIPO_CONTROL_ENTREGA"
        Me.Column3.HeaderText = "TIPO ENTREGA"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 150
        '
        'Column33
        '
        Me.Column33.DataPropertyName = "DESCRIPCION_ALMACEN"
        Me.Column33.HeaderText = "ALMACEN DE ORIGEN"
        Me.Column33.Name = "Column33"
        Me.Column33.ReadOnly = True
        Me.Column33.Width = 200
        '
        'dgcMail
        '
        Me.dgcMail.DataPropertyName = "MAIL"
        Me.dgcMail.HeaderText = "MAIL"
        Me.dgcMail.Name = "dgcMail"
        Me.dgcMail.ReadOnly = True
        Me.dgcMail.Width = 200
        '
        'dgcFecha_mail
        '
        Me.dgcFecha_mail.DataPropertyName = "FE_FECHA_MAIL"
        DataGridViewCellStyle45.Format = "dd/MM/yyyy HH:mm:ss"
        Me.dgcFecha_mail.DefaultCellStyle = DataGridViewCellStyle45
        Me.dgcFecha_mail.HeaderText = "FECHA MAIL"
        Me.dgcFecha_mail.Name = "dgcFecha_mail"
        Me.dgcFecha_mail.ReadOnly = True
        Me.dgcFecha_mail.Width = 150
        '
        'Column22
        '
        Me.Column22.DataPropertyName = "REDONDEO_CONTABLE"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle46.Format = "#,###,##0.00##"
        Me.Column22.DefaultCellStyle = DataGridViewCellStyle46
        Me.Column22.HeaderText = "REDONDEO CONTABLE"
        Me.Column22.Name = "Column22"
        Me.Column22.ReadOnly = True
        Me.Column22.Width = 150
        '
        'Column27
        '
        Me.Column27.DataPropertyName = "REDONDEO_FISCAL"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle47.Format = "#,###,##0.00##"
        Me.Column27.DefaultCellStyle = DataGridViewCellStyle47
        Me.Column27.HeaderText = "REDONDEO_FISCAL"
        Me.Column27.Name = "Column27"
        Me.Column27.ReadOnly = True
        Me.Column27.Width = 136
        '
        'dgcTipo_interno
        '
        Me.dgcTipo_interno.DataPropertyName = "TIPO_INTERNO"
        Me.dgcTipo_interno.HeaderText = "TI"
        Me.dgcTipo_interno.Name = "dgcTipo_interno"
        Me.dgcTipo_interno.ReadOnly = True
        Me.dgcTipo_interno.Width = 42
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "NUMERO2_CIERRE_Z"
        DataGridViewCellStyle48.Format = "00000000"
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle48
        Me.Column8.HeaderText = "Nº CIERRE Z"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 150
        '
        'Column45
        '
        Me.Column45.DataPropertyName = "DESCRIPCION_TIPO_COBRANZA_FACTURA_CREDITO"
        Me.Column45.HeaderText = "COBRANZA F-CREDITO"
        Me.Column45.Name = "Column45"
        Me.Column45.ReadOnly = True
        '
        'Column29
        '
        Me.Column29.DataPropertyName = "DESCRIPCION_UNIDAD_NEGOCIO"
        DataGridViewCellStyle49.Format = "00000"
        Me.Column29.DefaultCellStyle = DataGridViewCellStyle49
        Me.Column29.HeaderText = "UNIDAD DE NEGOCIO"
        Me.Column29.Name = "Column29"
        Me.Column29.ReadOnly = True
        Me.Column29.Width = 150
        '
        'Column34
        '
        Me.Column34.DataPropertyName = "DESCRIPCION_ESTABLECIMIENTO"
        Me.Column34.HeaderText = "ESTABLECIMIENTO"
        Me.Column34.Name = "Column34"
        Me.Column34.ReadOnly = True
        Me.Column34.Width = 200
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "NUMERO_TRANSMISION"
        Me.Column6.HeaderText = "Nº TRANSMISION"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 200
        '
        'Column38
        '
        Me.Column38.DataPropertyName = "VALOR_TIPO_COBRANZA_FACTURA_CREDITO"
        Me.Column38.HeaderText = "TIPO FACTURA CREDITO"
        Me.Column38.Name = "Column38"
        Me.Column38.ReadOnly = True
        Me.Column38.Width = 120
        '
        'Column39
        '
        Me.Column39.DataPropertyName = "DESCRIPCION_CODIGO_ESTADO"
        Me.Column39.HeaderText = "ESTADO COMPROBANTE"
        Me.Column39.Name = "Column39"
        Me.Column39.ReadOnly = True
        Me.Column39.Width = 200
        '
        'dgcVendedor1
        '
        Me.dgcVendedor1.DataPropertyName = "VENDEDOR_NOMBRE_PROVEEDOR"
        Me.dgcVendedor1.HeaderText = "COMISION - Nº PROVEEDOR"
        Me.dgcVendedor1.Name = "dgcVendedor1"
        Me.dgcVendedor1.ReadOnly = True
        Me.dgcVendedor1.Width = 200
        '
        'dgcVendedor3
        '
        Me.dgcVendedor3.DataPropertyName = "VENDEDOR_IMPORTE_TOTAL"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle50.Format = "#,###,###,##0.00"
        Me.dgcVendedor3.DefaultCellStyle = DataGridViewCellStyle50
        Me.dgcVendedor3.HeaderText = "COMISION - IMPORTE"
        Me.dgcVendedor3.Name = "dgcVendedor3"
        Me.dgcVendedor3.ReadOnly = True
        '
        'dgcUsuario
        '
        Me.dgcUsuario.DataPropertyName = "USUARIO"
        Me.dgcUsuario.HeaderText = "USUARIO"
        Me.dgcUsuario.Name = "dgcUsuario"
        Me.dgcUsuario.ReadOnly = True
        Me.dgcUsuario.Width = 200
        '
        'dgcTerminal
        '
        Me.dgcTerminal.DataPropertyName = "TERMINAL"
        Me.dgcTerminal.HeaderText = "TERMINAL"
        Me.dgcTerminal.Name = "dgcTerminal"
        Me.dgcTerminal.ReadOnly = True
        '
        'dgcF_alta
        '
        Me.dgcF_alta.DataPropertyName = "F_ALTA"
        DataGridViewCellStyle51.Format = "dd/MM/yyyy HH:mm:ss"
        Me.dgcF_alta.DefaultCellStyle = DataGridViewCellStyle51
        Me.dgcF_alta.HeaderText = "F.ALTA"
        Me.dgcF_alta.Name = "dgcF_alta"
        Me.dgcF_alta.ReadOnly = True
        Me.dgcF_alta.Width = 130
        '
        'dgcF_modi
        '
        Me.dgcF_modi.DataPropertyName = "F_MODI"
        DataGridViewCellStyle52.Format = "dd/MM/yyyy HH:mm:ss"
        Me.dgcF_modi.DefaultCellStyle = DataGridViewCellStyle52
        Me.dgcF_modi.HeaderText = "F.MODI"
        Me.dgcF_modi.Name = "dgcF_modi"
        Me.dgcF_modi.ReadOnly = True
        Me.dgcF_modi.Width = 130
        '
        'Column44
        '
        Me.Column44.DataPropertyName = "VER"
        Me.Column44.HeaderText = "VER"
        Me.Column44.Name = "Column44"
        Me.Column44.ReadOnly = True
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5, Me.txtCantidad_registros, Me.ToolStripStatusLabel15, Me.txtMoneda, Me.ProcesoToolStripStatusLabel, Me.ProgresoToolStripProgressBar})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 645)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(1084, 24)
        Me.StatusStrip2.TabIndex = 10075
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(68, 19)
        Me.ToolStripStatusLabel4.Text = "ESC -> Salir"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(69, 19)
        Me.ToolStripStatusLabel5.Text = "REGISTROS"
        '
        'txtCantidad_registros
        '
        Me.txtCantidad_registros.AutoSize = False
        Me.txtCantidad_registros.BackColor = System.Drawing.Color.White
        Me.txtCantidad_registros.Name = "txtCantidad_registros"
        Me.txtCantidad_registros.Size = New System.Drawing.Size(100, 19)
        Me.txtCantidad_registros.Text = "0"
        Me.txtCantidad_registros.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel15
        '
        Me.ToolStripStatusLabel15.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel15.Name = "ToolStripStatusLabel15"
        Me.ToolStripStatusLabel15.Size = New System.Drawing.Size(62, 19)
        Me.ToolStripStatusLabel15.Text = "MONEDA"
        '
        'txtMoneda
        '
        Me.txtMoneda.AutoSize = False
        Me.txtMoneda.BackColor = System.Drawing.Color.White
        Me.txtMoneda.Name = "txtMoneda"
        Me.txtMoneda.Size = New System.Drawing.Size(80, 19)
        Me.txtMoneda.Text = "EMISION"
        Me.txtMoneda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProcesoToolStripStatusLabel
        '
        Me.ProcesoToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ProcesoToolStripStatusLabel.Name = "ProcesoToolStripStatusLabel"
        Me.ProcesoToolStripStatusLabel.Size = New System.Drawing.Size(146, 19)
        Me.ProcesoToolStripStatusLabel.Text = "                                             "
        '
        'ProgresoToolStripProgressBar
        '
        Me.ProgresoToolStripProgressBar.Name = "ProgresoToolStripProgressBar"
        Me.ProgresoToolStripProgressBar.Size = New System.Drawing.Size(300, 18)
        Me.ProgresoToolStripProgressBar.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtBuscar)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 58)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1084, 34)
        Me.Panel1.TabIndex = 0
        '
        'txtBuscar
        '
        Me.txtBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuscar.Location = New System.Drawing.Point(68, 7)
        Me.txtBuscar.Multiline = True
        Me.txtBuscar.Name = "txtBuscar"
        Me.txtBuscar.Size = New System.Drawing.Size(1013, 24)
        Me.txtBuscar.TabIndex = 0
        Me.ToolTip2.SetToolTip(Me.txtBuscar, "Número de cliente, nombre, tipo de documento, número de documento, provincia, descripción, condición en IVA, condición de venta, tipo de comprobante, número de comprobante.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(3, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 20)
        Me.Label2.TabIndex = 10154
        Me.Label2.Text = "Buscar"
        '
        'ToolTip2
        '
        Me.ToolTip2.AutoPopDelay = 5000
        Me.ToolTip2.InitialDelay = 10
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.ReshowDelay = 100
        '
        'StatusStrip3
        '
        Me.StatusStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.txtImporte_gravado, Me.ToolStripStatusLabel2, Me.txtImporte_no_gravado, Me.ToolStripStatusLabel7, Me.txtImporte_exento, Me.ToolStripStatusLabel8, Me.txtImporte_iva, Me.ToolStripStatusLabel6, Me.txtImporte_percepcion_iibb, Me.ToolStripStatusLabel9, Me.txtImporte_percepcion_iva})
        Me.StatusStrip3.Location = New System.Drawing.Point(0, 597)
        Me.StatusStrip3.Name = "StatusStrip3"
        Me.StatusStrip3.Size = New System.Drawing.Size(1084, 24)
        Me.StatusStrip3.TabIndex = 10076
        Me.StatusStrip3.Text = "StatusStrip3"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(64, 19)
        Me.ToolStripStatusLabel1.Text = "GRAVADO"
        '
        'txtImporte_gravado
        '
        Me.txtImporte_gravado.AutoSize = False
        Me.txtImporte_gravado.BackColor = System.Drawing.Color.White
        Me.txtImporte_gravado.Name = "txtImporte_gravado"
        Me.txtImporte_gravado.Size = New System.Drawing.Size(90, 19)
        Me.txtImporte_gravado.Text = "0.00"
        Me.txtImporte_gravado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(85, 19)
        Me.ToolStripStatusLabel2.Text = "NO GRAVADO"
        '
        'txtImporte_no_gravado
        '
        Me.txtImporte_no_gravado.AutoSize = False
        Me.txtImporte_no_gravado.BackColor = System.Drawing.Color.White
        Me.txtImporte_no_gravado.Name = "txtImporte_no_gravado"
        Me.txtImporte_no_gravado.Size = New System.Drawing.Size(90, 19)
        Me.txtImporte_no_gravado.Text = "0.00"
        Me.txtImporte_no_gravado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(53, 19)
        Me.ToolStripStatusLabel7.Text = "EXENTO"
        '
        'txtImporte_exento
        '
        Me.txtImporte_exento.AutoSize = False
        Me.txtImporte_exento.BackColor = System.Drawing.Color.White
        Me.txtImporte_exento.Name = "txtImporte_exento"
        Me.txtImporte_exento.Size = New System.Drawing.Size(90, 19)
        Me.txtImporte_exento.Text = "0.00"
        Me.txtImporte_exento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(28, 19)
        Me.ToolStripStatusLabel8.Text = "IVA"
        '
        'txtImporte_iva
        '
        Me.txtImporte_iva.AutoSize = False
        Me.txtImporte_iva.BackColor = System.Drawing.Color.White
        Me.txtImporte_iva.Name = "txtImporte_iva"
        Me.txtImporte_iva.Size = New System.Drawing.Size(90, 19)
        Me.txtImporte_iva.Text = "0.00"
        Me.txtImporte_iva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(62, 19)
        Me.ToolStripStatusLabel6.Text = "PERC.IIBB"
        '
        'txtImporte_percepcion_iibb
        '
        Me.txtImporte_percepcion_iibb.AutoSize = False
        Me.txtImporte_percepcion_iibb.BackColor = System.Drawing.Color.White
        Me.txtImporte_percepcion_iibb.Name = "txtImporte_percepcion_iibb"
        Me.txtImporte_percepcion_iibb.Size = New System.Drawing.Size(90, 19)
        Me.txtImporte_percepcion_iibb.Text = "0.00"
        Me.txtImporte_percepcion_iibb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(62, 19)
        Me.ToolStripStatusLabel9.Text = "PERC. IVA"
        '
        'txtImporte_percepcion_iva
        '
        Me.txtImporte_percepcion_iva.AutoSize = False
        Me.txtImporte_percepcion_iva.BackColor = System.Drawing.Color.White
        Me.txtImporte_percepcion_iva.Name = "txtImporte_percepcion_iva"
        Me.txtImporte_percepcion_iva.Size = New System.Drawing.Size(90, 19)
        Me.txtImporte_percepcion_iva.Text = "0.00"
        Me.txtImporte_percepcion_iva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(292, 6)
        '
        'CalcularImportesActualizadosToolStripMenuItem
        '
        Me.CalcularImportesActualizadosToolStripMenuItem.Name = "CalcularImportesActualizadosToolStripMenuItem"
        Me.CalcularImportesActualizadosToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.CalcularImportesActualizadosToolStripMenuItem.Text = "Calcular importes actualizados"
        '
        'NotaDeDebitPorDiferenciaDePreciosToolStripMenuItem
        '
        Me.NotaDeDebitPorDiferenciaDePreciosToolStripMenuItem.Name = "NotaDeDebitPorDiferenciaDePreciosToolStripMenuItem"
        Me.NotaDeDebitPorDiferenciaDePreciosToolStripMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.NotaDeDebitPorDiferenciaDePreciosToolStripMenuItem.Text = "&Nota de debit por diferencia de precios"
        '
        'frmMovimientos_ventas_facturacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(1084, 669)
        Me.Controls.Add(Me.StatusStrip3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.StatusStrip2)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.dg)
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_ventas_facturacion"
        Me.Tag = ""
        Me.Text = "Facturación"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.StatusStrip3.ResumeLayout(False)
        Me.StatusStrip3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents NuevoToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ManualToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModificarToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BorrarToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BuscarToolStripDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents FiltroHoyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEstaSemanaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEsteMesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEsteAñoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BuscarElMesPasadoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BuscarOtrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PorComisionistaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BuscarParametrizadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImprimirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EnviarMailToolStripLabel1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RevertirAnuladoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CambiarImportePagadoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActualizarIncobrableToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualizarRevertirIncobrableToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FormaEmisionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambiarEmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RectificarFechaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificarNumeroVendedorToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RectificarTipoControlEntregaFacturaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnularFacturasSinRemitirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActualizarTipoInternoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RectificarPagoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CamibarNumeroCierreCajaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RectificarNumeroUnidadNegocioToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RectificarNumeroEstablecimientoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificarNumeroAlmacenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActualizarDescripcionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualizarNumeroClienteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualizarNúmeroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FCEActualizarEstadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModificarEstadoComprobanteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImputacionRemitosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OtrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiquidaciónDeComisiónPorVentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConsultasToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents VinculacionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReimprimirConstanciaVentaDeCtacteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConsultaDetalleDeFacturaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MediosDePagoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConsultaImpuestosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImputacionComprobantesToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents NuevoDesdePedidoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NuevoDesdePresupuestosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VistasToolStripButton3 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents CuadriculaUsuarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CuadriculaPredeterminadaToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GuardarCuadriculaUsuarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel11 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents txtImporte_percepcion_municipal As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel10 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents txtImporte_impuestos_internos As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel12 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents txtImporte_impuesto_iclygn As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel13 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents txtImporte_impuesto_th As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel14 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents txtImporte_tasa_forestal As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel16 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents txtImporte_otros_tributos As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtImporte_total As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Private WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents dgcNumero_local As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRegistro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcAnulado As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_comprobante As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_documento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_documento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_condicion_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCondicion_venta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column55 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column56 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column57 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column47 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column48 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNombre_provincia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_pagado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_saldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcIncobrable As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column49 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column50 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column51 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column52 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column53 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column54 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_forma_emision As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCAE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcMail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha_mail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_interno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcVendedor1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcVendedor3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcUsuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTerminal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcF_alta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcF_modi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusStrip2 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents txtCantidad_registros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel15 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents txtMoneda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProcesoToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProgresoToolStripProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtBuscar As System.Windows.Forms.TextBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents StatusStrip3 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents txtImporte_gravado As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents txtImporte_no_gravado As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents txtImporte_exento As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents txtImporte_iva As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents txtImporte_percepcion_iibb As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents txtImporte_percepcion_iva As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CalcularImportesActualizadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotaDeDebitPorDiferenciaDePreciosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
