<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_parametros_local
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
        Me.components = New System.ComponentModel.Container()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Opciones visuales")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Mostrar la pantalla de inicio al ingresar")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Vender con escaner")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Servidor Proxy")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Punto de venta de ordenes de pago")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Punto de venta de recibos X")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Punto de venta de remitos X")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Punto de venta de remitos R")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Punto de venta de presupuestos")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Punto de venta para facturación por listas")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Punto de venta para pedidos")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Punto de venta para Liquidaciones de compra")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Punto de venta para órdenes de compra")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Punto de venta para comprobantes tipo otros")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Comprobantes")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Impresora fiscal")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: tipo de actividad")
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Tipo de validación de documentos en servidor AFIP")
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Tipo de precio de venta: neto o final")
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Alerta al vencer precios")
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: leer saldo en cada venta")
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Formato de facturas electrónicas")
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Formato de otros comprobantes X")
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturacion: Tipo de concepto de facturas de venta")
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Impresora para facturas")
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facturación: Ruta del logo para comprobantes")
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tesorería: Número de caja")
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tesoreria: Formato de recibos X")
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Remitos: Pedir observaciones en remitos R")
        Dim TreeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock: Advertencias de stock")
        Dim TreeNode31 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock: Almacén de stock para descargas en ventas")
        Dim TreeNode32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Parámetros locales", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5, TreeNode6, TreeNode7, TreeNode8, TreeNode9, TreeNode10, TreeNode11, TreeNode12, TreeNode13, TreeNode14, TreeNode15, TreeNode16, TreeNode17, TreeNode18, TreeNode19, TreeNode20, TreeNode21, TreeNode22, TreeNode23, TreeNode24, TreeNode25, TreeNode26, TreeNode27, TreeNode28, TreeNode29, TreeNode30, TreeNode31})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_parametros_local))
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
        TreeNode1.ImageKey = "check2.ico"
        TreeNode1.Name = "NodoOpcionesVisuales"
        TreeNode1.SelectedImageKey = "check2.ico"
        TreeNode1.Text = "Opciones visuales"
        TreeNode2.ImageKey = "check2.ico"
        TreeNode2.Name = "NodoPantallaInicio"
        TreeNode2.SelectedImageKey = "check2.ico"
        TreeNode2.Text = "Mostrar la pantalla de inicio al ingresar"
        TreeNode3.ImageKey = "check2.ico"
        TreeNode3.Name = "NodoLocalVenderConEscaner"
        TreeNode3.SelectedImageKey = "check2.ico"
        TreeNode3.Text = "Vender con escaner"
        TreeNode4.ImageKey = "Sign 10.ico"
        TreeNode4.Name = "NodoProxy"
        TreeNode4.Text = "Servidor Proxy"
        TreeNode5.ImageIndex = 2
        TreeNode5.Name = "NodoPuntoVentaOrdenesPago"
        TreeNode5.SelectedImageKey = "Sign 10.ico"
        TreeNode5.Text = "Punto de venta de ordenes de pago"
        TreeNode6.ImageKey = "Sign 10.ico"
        TreeNode6.Name = "NodoPuntoVentaRecibosX"
        TreeNode6.SelectedImageKey = "Sign 10.ico"
        TreeNode6.Text = "Punto de venta de recibos X"
        TreeNode7.ImageKey = "Sign 10.ico"
        TreeNode7.Name = "NodoPuntoVentaRemitosX"
        TreeNode7.Text = "Punto de venta de remitos X"
        TreeNode8.ImageKey = "Sign 10.ico"
        TreeNode8.Name = "NodoPuntoVentaRemitosR"
        TreeNode8.SelectedImageKey = "Sign 10.ico"
        TreeNode8.Text = "Punto de venta de remitos R"
        TreeNode9.ImageKey = "Sign 10.ico"
        TreeNode9.Name = "NodoPuntoVentaPresupuestos"
        TreeNode9.SelectedImageKey = "Sign 10.ico"
        TreeNode9.Text = "Punto de venta de presupuestos"
        TreeNode10.ImageKey = "Sign 10.ico"
        TreeNode10.Name = "NodoPuntoVentaFacturacionListas"
        TreeNode10.SelectedImageKey = "Sign 10.ico"
        TreeNode10.Text = "Punto de venta para facturación por listas"
        TreeNode11.ImageKey = "Sign 10.ico"
        TreeNode11.Name = "NodoPuntoVentaPedidos"
        TreeNode11.SelectedImageKey = "Sign 10.ico"
        TreeNode11.Text = "Punto de venta para pedidos"
        TreeNode12.ImageKey = "Sign 10.ico"
        TreeNode12.Name = "NodoPuntoVentaLiquidacionesCompra"
        TreeNode12.SelectedImageKey = "Sign 10.ico"
        TreeNode12.Text = "Punto de venta para Liquidaciones de compra"
        TreeNode13.ImageKey = "Sign 10.ico"
        TreeNode13.Name = "NodoPuntoVentaOrdenesCompra"
        TreeNode13.SelectedImageKey = "Sign 10.ico"
        TreeNode13.Text = "Punto de venta para órdenes de compra"
        TreeNode14.ImageKey = "Sign 10.ico"
        TreeNode14.Name = "NodoPuntoVentasOtros"
        TreeNode14.SelectedImageKey = "Sign 10.ico"
        TreeNode14.Text = "Punto de venta para comprobantes tipo otros"
        TreeNode15.ImageKey = "Sign 10.ico"
        TreeNode15.Name = "NodoComprobantes"
        TreeNode15.SelectedImageKey = "Sign 10.ico"
        TreeNode15.Text = "Facturación: Comprobantes"
        TreeNode16.ImageKey = "Sign 10.ico"
        TreeNode16.Name = "NodoImpresoraFiscal"
        TreeNode16.Text = "Facturación: Impresora fiscal"
        TreeNode17.ImageKey = "check2.ico"
        TreeNode17.Name = "NodoLocalFacturacionTipoActividad"
        TreeNode17.SelectedImageKey = "check2.ico"
        TreeNode17.Text = "Facturación: tipo de actividad"
        TreeNode18.ImageKey = "Sign 10.ico"
        TreeNode18.Name = "NodoTipoValidacionDocumentosAFIP"
        TreeNode18.SelectedImageKey = "Sign 10.ico"
        TreeNode18.Text = "Facturación: Tipo de validación de documentos en servidor AFIP"
        TreeNode19.ImageKey = "check2.ico"
        TreeNode19.Name = "NodoTipoPrecioVentaManual"
        TreeNode19.SelectedImageKey = "check2.ico"
        TreeNode19.Text = "Facturación: Tipo de precio de venta: neto o final"
        TreeNode20.ImageKey = "check2.ico"
        TreeNode20.Name = "NodoAlertaPrecioVencido"
        TreeNode20.SelectedImageKey = "check2.ico"
        TreeNode20.Text = "Facturación: Alerta al vencer precios"
        TreeNode21.ImageKey = "check2.ico"
        TreeNode21.Name = "NodoLocalFacturacionLeerSaldoCadaVenta"
        TreeNode21.SelectedImageKey = "check2.ico"
        TreeNode21.Text = "Facturación: leer saldo en cada venta"
        TreeNode22.ImageKey = "check2.ico"
        TreeNode22.Name = "NodoLocalFacturacionFormatoImpresionFE"
        TreeNode22.SelectedImageKey = "check2.ico"
        TreeNode22.Text = "Facturación: Formato de facturas electrónicas"
        TreeNode23.ImageKey = "check2.ico"
        TreeNode23.Name = "NodoLocalFacturacionFormatoImpresionFacturasX"
        TreeNode23.SelectedImageKey = "check2.ico"
        TreeNode23.Text = "Facturación: Formato de otros comprobantes X"
        TreeNode24.ImageKey = "check2.ico"
        TreeNode24.Name = "NodoLocalFacturacionTipoConceptoFacturaVenta"
        TreeNode24.SelectedImageKey = "check2.ico"
        TreeNode24.Text = "Facturacion: Tipo de concepto de facturas de venta"
        TreeNode25.ImageKey = "Sign 10.ico"
        TreeNode25.Name = "NodoLocalImpresoraFacturas"
        TreeNode25.SelectedImageKey = "Sign 10.ico"
        TreeNode25.Text = "Facturación: Impresora para facturas"
        TreeNode26.ImageKey = "check2.ico"
        TreeNode26.Name = "NodoLocalRutaLogoComprobantes"
        TreeNode26.SelectedImageKey = "check2.ico"
        TreeNode26.Text = "Facturación: Ruta del logo para comprobantes"
        TreeNode27.ImageKey = "Sign 10.ico"
        TreeNode27.Name = "NodoNumeroCaja"
        TreeNode27.SelectedImageKey = "Sign 10.ico"
        TreeNode27.Text = "Tesorería: Número de caja"
        TreeNode28.ImageKey = "check2.ico"
        TreeNode28.Name = "NodoLocalTesoreriaFormatoRecibosX"
        TreeNode28.SelectedImageKey = "check2.ico"
        TreeNode28.Text = "Tesoreria: Formato de recibos X"
        TreeNode29.ImageKey = "check2.ico"
        TreeNode29.Name = "NodoPedirObservacionesRemitosR"
        TreeNode29.SelectedImageKey = "check2.ico"
        TreeNode29.Text = "Remitos: Pedir observaciones en remitos R"
        TreeNode30.ImageKey = "check2.ico"
        TreeNode30.Name = "NodoAdvertenciasStock"
        TreeNode30.SelectedImageKey = "check2.ico"
        TreeNode30.Text = "Stock: Advertencias de stock"
        TreeNode31.ImageKey = "Sign 10.ico"
        TreeNode31.Name = "NodoNumeroAlmacenVentas"
        TreeNode31.SelectedImageKey = "Sign 10.ico"
        TreeNode31.Text = "Stock: Almacén de stock para descargas en ventas"
        TreeNode32.Name = "NodoLocal"
        TreeNode32.Text = "Parámetros locales"
        Me.tv.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode32})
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
        Me.Label1.Text = "PARAMETROS LOCALES"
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
        'frmArchivos_parametros_local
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
        Me.Name = "frmArchivos_parametros_local"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parámetros"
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
