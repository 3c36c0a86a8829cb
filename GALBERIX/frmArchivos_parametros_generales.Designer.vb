<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_parametros_generales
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
        Dim NodoPuntosVenta As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Puntos de venta")
        Dim NodoTriplicaComprobantes As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Impresión de comprobantes por triplicado")
        Dim NodoPerfilesVentas As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Perfiles de venta")
        Dim NodoAjustarFacturasTipoA As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Ajustar factura tipo A")
        Dim NodoFechaFacturaFE As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Fecha de facturas electrónicas")
        Dim NodoCodigoListaPreciosFacturasA As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Código de lista de precios para Facturas A/C")
        Dim NodoCodigoListaPreciosFacturasB As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Código de lista de precios para Facturas B")
        Dim NodoCodigoListaPreciosTiques As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Código de lista de precios para punto de venta a consumidor final")
        Dim NodoImprimirVentasCuentaCorriente As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Ventas en cuenta corriente.")
        Dim NodoDecimales As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Decimales")
        Dim NodoLeyendaVentaCuentaCorriente As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Leyenda de ventas en cuenta corriente")
        Dim NodoWebServices As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("URL del Web Service")
        Dim NodoCertificadoDigital As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Certificado digital (X.509)")
        Dim NodoSmtp As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Envío de e-mails (SMTP)")
        Dim NodoFE As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Factura electrónica", New System.Windows.Forms.TreeNode() {NodoWebServices, NodoCertificadoDigital, NodoSmtp})
        Dim NodoFacturacion As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturacion", New System.Windows.Forms.TreeNode() {NodoTriplicaComprobantes, NodoPerfilesVentas, NodoAjustarFacturasTipoA, NodoFechaFacturaFE, NodoCodigoListaPreciosFacturasA, NodoCodigoListaPreciosFacturasB, NodoCodigoListaPreciosTiques, NodoImprimirVentasCuentaCorriente, NodoDecimales, NodoLeyendaVentaCuentaCorriente, NodoFE})
        Dim NodoTipoControlFacturacionRemitos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tipo de control de facturación de Remitos")
        Dim NodoDatosTransporteRemitoVenta As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Pedir datos del transporte en Remitos")
        Dim NodoDiasVigenciaPresupuesto As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Días de vigencia para Prespuesto")
        Dim NodoFormatoFacturaA As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Formato de comprobantes A")
        Dim NodoFormatoFacturaB As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Formato de comprobantes B")
        Dim NodoFormatoFacturaC As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Formato de comprobantes C")
        Dim NodoFormatoRemitosR As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Formato de remitos R")
        Dim NodoFormatoRemitosX As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Formato de remitos X")
        Dim NodoCP As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Plantillas para comprobantes preimpresos", New System.Windows.Forms.TreeNode() {NodoFormatoFacturaA, NodoFormatoFacturaB, NodoFormatoFacturaC, NodoFormatoRemitosR, NodoFormatoRemitosX})
        Dim NodoLongitudDescripcionItems As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Descripción de Items de venta")
        Dim NodoTipoFormatoLibroIVA As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Formato del libro IVA")
        Dim NodoFormulasTributos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tributos y fórmulas")
        Dim NodoLongitudPLU As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Longitud de PLUs en c. de barras")
        Dim NodoMaximosPorComprobante As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Importes máximos de venta por comprobante")
        Dim NodoImportesMaximosSinIdentificarComprador As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Importes máximos sin identificar al comprador")
        Dim NodoVentas As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ventas", New System.Windows.Forms.TreeNode() {NodoFacturacion, NodoTipoControlFacturacionRemitos, NodoDatosTransporteRemitoVenta, NodoDiasVigenciaPresupuesto, NodoCP, NodoLongitudDescripcionItems, NodoTipoFormatoLibroIVA, NodoFormulasTributos, NodoLongitudPLU, NodoMaximosPorComprobante, NodoImportesMaximosSinIdentificarComprador})
        Dim NodoContabilizaCostos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Contabiliza costos")
        Dim NodoCuentaCostoMercaderiaVendida As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Código cuenta costo para la mercadería vendida")
        Dim NodoCostos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Costos", New System.Windows.Forms.TreeNode() {NodoContabilizaCostos, NodoCuentaCostoMercaderiaVendida})
        Dim NodoDecimalesPreciosDesatendidos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Decimales para precios de venta desatendidos")
        Dim NodoTipoControlFacturacionRecepcionCompra As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tipo de control de factruación de Recepción de compras")
        Dim NodoCompras As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Compras", New System.Windows.Forms.TreeNode() {NodoDecimalesPreciosDesatendidos, NodoTipoControlFacturacionRecepcionCompra})
        Dim NodoFirmaDigitalRecibosX As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Firma de recibos X")
        Dim NodoTesoreria As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tesoreria", New System.Windows.Forms.TreeNode() {NodoFirmaDigitalRecibosX})
        Dim NodoTipoIngresosBrutos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Régimen de ingresos brutos")
        Dim nodoImpuestos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Impuestos", New System.Windows.Forms.TreeNode() {NodoTipoIngresosBrutos})
        Dim NodoUnidadesNegocio As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unidades de negocio")
        Dim NodoLogotipo As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Logotipo")
        Dim NodoContraseniaSupervisorCajas As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Contraseña upervisor de cajas")
        Dim NodoLocales As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Metadatos: Locales/sucursales")
        Dim NodoEstablecimientos As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Metadatos: Establecimientos")
        Dim NodoGlobal As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Parámetros generales", New System.Windows.Forms.TreeNode() {NodoPuntosVenta, NodoVentas, NodoCostos, NodoCompras, NodoTesoreria, nodoImpuestos, NodoUnidadesNegocio, NodoLogotipo, NodoContraseniaSupervisorCajas, NodoLocales, NodoEstablecimientos})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_parametros_generales))
        Me.tv = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tv
        '
        Me.tv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tv.FullRowSelect = True
        Me.tv.HideSelection = False
        Me.tv.HotTracking = True
        Me.tv.ImageIndex = 0
        Me.tv.ImageList = Me.ImageList1
        Me.tv.Indent = 40
        Me.tv.ItemHeight = 20
        Me.tv.Location = New System.Drawing.Point(0, 36)
        Me.tv.Name = "tv"
        NodoPuntosVenta.ImageKey = "(predeterminada)"
        NodoPuntosVenta.Name = "NodoPuntosVenta"
        NodoPuntosVenta.Text = "Puntos de venta"
        NodoTriplicaComprobantes.ImageKey = "check2.ico"
        NodoTriplicaComprobantes.Name = "NodoTriplicaComprobantes"
        NodoTriplicaComprobantes.SelectedImageKey = "check2.ico"
        NodoTriplicaComprobantes.Text = "Facturación: Impresión de comprobantes por triplicado"
        NodoPerfilesVentas.Name = "NodoPerfilesVentas"
        NodoPerfilesVentas.Text = "Facturación: Perfiles de venta"
        NodoAjustarFacturasTipoA.ImageKey = "check2.ico"
        NodoAjustarFacturasTipoA.Name = "NodoAjustarFacturasTipoA"
        NodoAjustarFacturasTipoA.SelectedImageKey = "check2.ico"
        NodoAjustarFacturasTipoA.Text = "Facturación: Ajustar factura tipo A"
        NodoFechaFacturaFE.Name = "NodoFechaFacturaFE"
        NodoFechaFacturaFE.Text = "Facturación: Fecha de facturas electrónicas"
        NodoCodigoListaPreciosFacturasA.ImageKey = "Sign 10.ico"
        NodoCodigoListaPreciosFacturasA.Name = "NodoCodigoListaPreciosFacturasA"
        NodoCodigoListaPreciosFacturasA.SelectedImageKey = "Sign 10.ico"
        NodoCodigoListaPreciosFacturasA.Text = "Facturación: Código de lista de precios para Facturas A/C"
        NodoCodigoListaPreciosFacturasB.ImageKey = "Sign 10.ico"
        NodoCodigoListaPreciosFacturasB.Name = "NodoCodigoListaPreciosFacturasB"
        NodoCodigoListaPreciosFacturasB.SelectedImageKey = "Sign 10.ico"
        NodoCodigoListaPreciosFacturasB.Text = "Facturación: Código de lista de precios para Facturas B"
        NodoCodigoListaPreciosTiques.ImageKey = "Sign 10.ico"
        NodoCodigoListaPreciosTiques.Name = "NodoCodigoListaPreciosTiques"
        NodoCodigoListaPreciosTiques.SelectedImageKey = "Sign 10.ico"
        NodoCodigoListaPreciosTiques.Text = "Facturación: Código de lista de precios para punto de venta a consumidor final"
        NodoImprimirVentasCuentaCorriente.ImageKey = "check2.ico"
        NodoImprimirVentasCuentaCorriente.Name = "NodoImprimirVentasCuentaCorriente"
        NodoImprimirVentasCuentaCorriente.SelectedImageKey = "check2.ico"
        NodoImprimirVentasCuentaCorriente.Text = "Facturación: Ventas en cuenta corriente."
        NodoDecimales.ImageKey = "check2.ico"
        NodoDecimales.Name = "NodoDecimales"
        NodoDecimales.SelectedImageKey = "check2.ico"
        NodoDecimales.Text = "Facturación: Decimales"
        NodoLeyendaVentaCuentaCorriente.ImageKey = "check2.ico"
        NodoLeyendaVentaCuentaCorriente.Name = "NodoLeyendaVentaCuentaCorriente"
        NodoLeyendaVentaCuentaCorriente.SelectedImageKey = "check2.ico"
        NodoLeyendaVentaCuentaCorriente.Text = "Facturación: Leyenda de ventas en cuenta corriente"
        NodoWebServices.ImageKey = "(predeterminada)"
        NodoWebServices.Name = "NodoWebServices"
        NodoWebServices.Text = "URL del Web Service"
        NodoCertificadoDigital.ImageKey = "(predeterminada)"
        NodoCertificadoDigital.Name = "NodoCertificadoDigital"
        NodoCertificadoDigital.Text = "Certificado digital (X.509)"
        NodoSmtp.ImageKey = "(predeterminada)"
        NodoSmtp.Name = "NodoSmtp"
        NodoSmtp.Text = "Envío de e-mails (SMTP)"
        NodoFE.Name = "NodoFE"
        NodoFE.Text = "Facturación: Factura electrónica"
        NodoFacturacion.Name = "NodoFacturacion"
        NodoFacturacion.Text = "Facturacion"
        NodoTipoControlFacturacionRemitos.ImageKey = "check2.ico"
        NodoTipoControlFacturacionRemitos.Name = "NodoTipoControlFacturacionRemitos"
        NodoTipoControlFacturacionRemitos.SelectedImageKey = "check2.ico"
        NodoTipoControlFacturacionRemitos.Text = "Tipo de control de facturación de Remitos"
        NodoDatosTransporteRemitoVenta.ImageKey = "check2.ico"
        NodoDatosTransporteRemitoVenta.Name = "NodoDatosTransporteRemitoVenta"
        NodoDatosTransporteRemitoVenta.SelectedImageKey = "check2.ico"
        NodoDatosTransporteRemitoVenta.Text = "Pedir datos del transporte en Remitos"
        NodoDiasVigenciaPresupuesto.ImageKey = "check2.ico"
        NodoDiasVigenciaPresupuesto.Name = "NodoDiasVigenciaPresupuesto"
        NodoDiasVigenciaPresupuesto.SelectedImageKey = "check2.ico"
        NodoDiasVigenciaPresupuesto.Text = "Días de vigencia para Prespuesto"
        NodoFormatoFacturaA.ImageKey = "check2.ico"
        NodoFormatoFacturaA.Name = "NodoFormatoFacturaA"
        NodoFormatoFacturaA.SelectedImageKey = "check2.ico"
        NodoFormatoFacturaA.Text = "Formato de comprobantes A"
        NodoFormatoFacturaB.ImageKey = "check2.ico"
        NodoFormatoFacturaB.Name = "NodoFormatoFacturaB"
        NodoFormatoFacturaB.SelectedImageIndex = 1
        NodoFormatoFacturaB.Text = "Formato de comprobantes B"
        NodoFormatoFacturaC.ImageKey = "check2.ico"
        NodoFormatoFacturaC.Name = "NodoFormatoFacturaC"
        NodoFormatoFacturaC.SelectedImageKey = "check2.ico"
        NodoFormatoFacturaC.Text = "Formato de comprobantes C"
        NodoFormatoRemitosR.ImageKey = "check2.ico"
        NodoFormatoRemitosR.Name = "NodoFormatoRemitosR"
        NodoFormatoRemitosR.SelectedImageKey = "check2.ico"
        NodoFormatoRemitosR.Text = "Formato de remitos R"
        NodoFormatoRemitosX.ImageKey = "check2.ico"
        NodoFormatoRemitosX.Name = "NodoFormatoRemitosX"
        NodoFormatoRemitosX.SelectedImageKey = "check2.ico"
        NodoFormatoRemitosX.Text = "Formato de remitos X"
        NodoCP.ImageKey = "Folder 025.ico"
        NodoCP.Name = "NodoCP"
        NodoCP.SelectedImageKey = "Folder 025.ico"
        NodoCP.Text = "Plantillas para comprobantes preimpresos"
        NodoLongitudDescripcionItems.ImageKey = "check2.ico"
        NodoLongitudDescripcionItems.Name = "NodoLongitudDescripcionItems"
        NodoLongitudDescripcionItems.SelectedImageKey = "check2.ico"
        NodoLongitudDescripcionItems.Text = "Descripción de Items de venta"
        NodoTipoFormatoLibroIVA.ImageKey = "check2.ico"
        NodoTipoFormatoLibroIVA.Name = "NodoTipoFormatoLibroIVA"
        NodoTipoFormatoLibroIVA.SelectedImageKey = "check2.ico"
        NodoTipoFormatoLibroIVA.Text = "Formato del libro IVA"
        NodoFormulasTributos.ImageKey = "check2.ico"
        NodoFormulasTributos.Name = "NodoFormulasTributos"
        NodoFormulasTributos.SelectedImageKey = "check2.ico"
        NodoFormulasTributos.Text = "Tributos y fórmulas"
        NodoLongitudPLU.ImageKey = "check2.ico"
        NodoLongitudPLU.Name = "NodoLongitudPLU"
        NodoLongitudPLU.SelectedImageKey = "check2.ico"
        NodoLongitudPLU.Text = "Longitud de PLUs en c. de barras"
        NodoMaximosPorComprobante.ImageKey = "check2.ico"
        NodoMaximosPorComprobante.Name = "NodoMaximosPorComprobante"
        NodoMaximosPorComprobante.SelectedImageKey = "check2.ico"
        NodoMaximosPorComprobante.Text = "Importes máximos de venta por comprobante"
        NodoImportesMaximosSinIdentificarComprador.ImageKey = "check2.ico"
        NodoImportesMaximosSinIdentificarComprador.Name = "NodoImportesMaximosSinIdentificarComprador"
        NodoImportesMaximosSinIdentificarComprador.SelectedImageKey = "check2.ico"
        NodoImportesMaximosSinIdentificarComprador.Text = "Importes máximos sin identificar al comprador"
        NodoVentas.Name = "NodoVentas"
        NodoVentas.Text = "Ventas"
        NodoContabilizaCostos.ImageKey = "check2.ico"
        NodoContabilizaCostos.Name = "NodoContabilizaCostos"
        NodoContabilizaCostos.SelectedImageKey = "check2.ico"
        NodoContabilizaCostos.Text = "Contabiliza costos"
        NodoCuentaCostoMercaderiaVendida.ImageKey = "Sign 10.ico"
        NodoCuentaCostoMercaderiaVendida.Name = "NodoCuentaCostoMercaderiaVendida"
        NodoCuentaCostoMercaderiaVendida.SelectedImageKey = "Sign 10.ico"
        NodoCuentaCostoMercaderiaVendida.Text = "Código cuenta costo para la mercadería vendida"
        NodoCostos.Name = "NodoCostos"
        NodoCostos.Text = "Costos"
        NodoDecimalesPreciosDesatendidos.ImageKey = "check2.ico"
        NodoDecimalesPreciosDesatendidos.Name = "NodoDecimalesPreciosDesatendidos"
        NodoDecimalesPreciosDesatendidos.SelectedImageKey = "check2.ico"
        NodoDecimalesPreciosDesatendidos.Text = "Decimales para precios de venta desatendidos"
        NodoTipoControlFacturacionRecepcionCompra.ImageKey = "check2.ico"
        NodoTipoControlFacturacionRecepcionCompra.Name = "NodoTipoControlFacturacionRecepcionCompra"
        NodoTipoControlFacturacionRecepcionCompra.SelectedImageKey = "check2.ico"
        NodoTipoControlFacturacionRecepcionCompra.Text = "Tipo de control de factruación de Recepción de compras"
        NodoCompras.Name = "NodoCompras"
        NodoCompras.Text = "Compras"
        NodoFirmaDigitalRecibosX.ImageKey = "check2.ico"
        NodoFirmaDigitalRecibosX.Name = "NodoFirmaDigitalRecibosX"
        NodoFirmaDigitalRecibosX.SelectedImageKey = "check2.ico"
        NodoFirmaDigitalRecibosX.Text = "Firma de recibos X"
        NodoTesoreria.ImageKey = "(predeterminada)"
        NodoTesoreria.Name = "NodoTesoreria"
        NodoTesoreria.Text = "Tesoreria"
        NodoTipoIngresosBrutos.ImageKey = "check2.ico"
        NodoTipoIngresosBrutos.Name = "NodoTipoIngresosBrutos"
        NodoTipoIngresosBrutos.SelectedImageKey = "check2.ico"
        NodoTipoIngresosBrutos.Text = "Régimen de ingresos brutos"
        nodoImpuestos.Name = "nodoImpuestos"
        nodoImpuestos.Text = "Impuestos"
        NodoUnidadesNegocio.ImageKey = "check2.ico"
        NodoUnidadesNegocio.Name = "NodoUnidadesNegocio"
        NodoUnidadesNegocio.SelectedImageKey = "check2.ico"
        NodoUnidadesNegocio.Text = "Unidades de negocio"
        NodoLogotipo.ImageKey = "check2.ico"
        NodoLogotipo.Name = "NodoLogotipo"
        NodoLogotipo.SelectedImageKey = "check2.ico"
        NodoLogotipo.Text = "Logotipo"
        NodoContraseniaSupervisorCajas.ImageKey = "check2.ico"
        NodoContraseniaSupervisorCajas.Name = "NodoContraseniaSupervisorCajas"
        NodoContraseniaSupervisorCajas.SelectedImageKey = "check2.ico"
        NodoContraseniaSupervisorCajas.Text = "Contraseña upervisor de cajas"
        NodoLocales.ImageKey = "check2.ico"
        NodoLocales.Name = "NodoLocales"
        NodoLocales.SelectedImageKey = "check2.ico"
        NodoLocales.Text = "Metadatos: Locales/sucursales"
        NodoEstablecimientos.ImageKey = "check2.ico"
        NodoEstablecimientos.Name = "NodoEstablecimientos"
        NodoEstablecimientos.SelectedImageKey = "check2.ico"
        NodoEstablecimientos.Text = "Metadatos: Establecimientos"
        NodoGlobal.Name = "NodoGlobal"
        NodoGlobal.Text = "Parámetros generales"
        Me.tv.Nodes.AddRange(New System.Windows.Forms.TreeNode() {NodoGlobal})
        Me.tv.SelectedImageKey = "CP 29.ico"
        Me.tv.ShowRootLines = False
        Me.tv.Size = New System.Drawing.Size(841, 518)
        Me.tv.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Folder 025.ico")
        Me.ImageList1.Images.SetKeyName(1, "check2.ico")
        Me.ImageList1.Images.SetKeyName(2, "Sign 10.ico")
        Me.ImageList1.Images.SetKeyName(3, "Alert 05.ico")
        Me.ImageList1.Images.SetKeyName(4, "forbidden.ico")
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(964, 33)
        Me.Label1.TabIndex = 10075
        Me.Label1.Text = "PARAMETROS GENERALES"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 557)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(964, 24)
        Me.StatusStrip1.TabIndex = 10077
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(72, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(850, 36)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(105, 28)
        Me.cmdSalir.TabIndex = 10080
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'frmArchivos_parametros_generales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(964, 581)
        Me.Controls.Add(Me.tv)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmArchivos_parametros_generales"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parámetros generales"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tv As System.Windows.Forms.TreeView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
End Class
