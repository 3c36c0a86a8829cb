<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPV_Archivos_parametros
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
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Opciones de inicio")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Parámetros de conexión al Servidor central")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Logo en punto de venta")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Código de medio de pago de cotado abreviado")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tipo de comprobante de inicio del punto de venta")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Punto de venta de caja para para tiques consumidor final")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Punto de venta de factura electrónica en caja consumidor final")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Punto de venta para otros comprobantes")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Impresora de caja consumidor final")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Impresión automática factura electrónica A/B/C")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Impresión automática otros comprobanes X")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Formato de impresión de facturas electrónicas A/B/C")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Formato de impresión otros comprobantes X")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Impresión instantánea de comprobantes en controlador fiscal")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Parámetros del sistema", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5, TreeNode6, TreeNode7, TreeNode8, TreeNode9, TreeNode10, TreeNode11, TreeNode12, TreeNode13, TreeNode14})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPV_Archivos_parametros))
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
        Me.tv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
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
        TreeNode1.Name = "NodoOpcionesInicio"
        TreeNode1.SelectedImageKey = "check2.ico"
        TreeNode1.Text = "Opciones de inicio"
        TreeNode2.ImageKey = "check2.ico"
        TreeNode2.Name = "NodoParametrosConexionServidorCentral"
        TreeNode2.SelectedImageKey = "check2.ico"
        TreeNode2.Text = "Parámetros de conexión al Servidor central"
        TreeNode3.ImageKey = "check2.ico"
        TreeNode3.Name = "NodoImagenLogoPuntoVenta"
        TreeNode3.SelectedImageKey = "check2.ico"
        TreeNode3.Text = "Logo en punto de venta"
        TreeNode4.ImageKey = "Sign 10.ico"
        TreeNode4.Name = "NodoCodigoMedioPagoAbreviado"
        TreeNode4.SelectedImageKey = "Sign 10.ico"
        TreeNode4.Text = "Código de medio de pago de cotado abreviado"
        TreeNode5.ImageKey = "Sign 10.ico"
        TreeNode5.Name = "NodoTipoComprobanteInicialPuntoVenta"
        TreeNode5.SelectedImageKey = "Sign 10.ico"
        TreeNode5.Text = "Tipo de comprobante de inicio del punto de venta"
        TreeNode6.ImageKey = "check2.ico"
        TreeNode6.Name = "NodoPuntoVentaCajaTiques"
        TreeNode6.SelectedImageKey = "check2.ico"
        TreeNode6.Text = "Punto de venta de caja para para tiques consumidor final"
        TreeNode7.ImageKey = "check2.ico"
        TreeNode7.Name = "NodoPuntoVentaCajaFacturaElectronica"
        TreeNode7.SelectedImageKey = "check2.ico"
        TreeNode7.Text = "Punto de venta de factura electrónica en caja consumidor final"
        TreeNode8.ImageKey = "check2.ico"
        TreeNode8.Name = "NodoPuntoVentasOtros"
        TreeNode8.SelectedImageKey = "check2.ico"
        TreeNode8.Text = "Punto de venta para otros comprobantes"
        TreeNode9.ImageKey = "check2.ico"
        TreeNode9.Name = "NodoImpresoraCajaConsumidorFinal"
        TreeNode9.SelectedImageKey = "check2.ico"
        TreeNode9.Text = "Impresora de caja consumidor final"
        TreeNode10.ImageKey = "check2.ico"
        TreeNode10.Name = "NodoImprimirAutomaticamenteFacturaElectronicaCajaConsumidorFinal"
        TreeNode10.SelectedImageKey = "check2.ico"
        TreeNode10.Text = "Impresión automática factura electrónica A/B/C"
        TreeNode11.ImageKey = "check2.ico"
        TreeNode11.Name = "NodoImprimirAutomaticamenteComprobante1001"
        TreeNode11.SelectedImageKey = "check2.ico"
        TreeNode11.Text = "Impresión automática otros comprobanes X"
        TreeNode12.ImageKey = "check2.ico"
        TreeNode12.Name = "NodoLocalFacturacionFormatoImpresionFECajaCF"
        TreeNode12.SelectedImageKey = "check2.ico"
        TreeNode12.Text = "Formato de impresión de facturas electrónicas A/B/C"
        TreeNode13.ImageKey = "check2.ico"
        TreeNode13.Name = "NodoLocalFacturacionFormatoImpresionFacturaX"
        TreeNode13.SelectedImageKey = "check2.ico"
        TreeNode13.Text = "Formato de impresión otros comprobantes X"
        TreeNode14.ImageKey = "check2.ico"
        TreeNode14.Name = "NodoEImpresionInstantanea"
        TreeNode14.SelectedImageKey = "check2.ico"
        TreeNode14.Text = "Impresión instantánea de comprobantes en controlador fiscal"
        TreeNode15.Name = "NodoTablaParametros"
        TreeNode15.Text = "Parámetros del sistema"
        Me.tv.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode15})
        Me.tv.SelectedImageKey = "CP 29.ico"
        Me.tv.ShowRootLines = False
        Me.tv.Size = New System.Drawing.Size(841, 499)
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
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(964, 33)
        Me.Label1.TabIndex = 10075
        Me.Label1.Text = "PARAMETROS DEL PUNTO DE VENTA"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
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
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(850, 36)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(105, 28)
        Me.cmdSalir.TabIndex = 10080
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'frmPV_Archivos_parametros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(964, 562)
        Me.Controls.Add(Me.tv)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmPV_Archivos_parametros"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parámetros del punto de venta"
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
