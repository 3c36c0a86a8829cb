<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHerramientas_consultas_web_service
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHerramientas_consultas_web_service))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LogToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ArchivosToolStripButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.LeerCotizacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.FEDummyAppServerToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.FEDummyAuthServerToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.FEDummyDbSErverToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.FECompUltimoAutorizadoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.FECompConsultarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CotizacionToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TablasToolStripButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TiposDeDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasTiposDeMonedaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposDeComprobanteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposDeConceptoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposAlícuotasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposOpcionalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposDeTributoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PuntosDeVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContizaciónAduanaFEParamGetCotizacionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.txtRespuesta = New System.Windows.Forms.TextBox()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.GrabarColaVentaToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.LogToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1311, 24)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'LogToolStripStatusLabel
        '
        Me.LogToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.LogToolStripStatusLabel.Name = "LogToolStripStatusLabel"
        Me.LogToolStripStatusLabel.Size = New System.Drawing.Size(77, 19)
        Me.LogToolStripStatusLabel.Text = "                      "
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivosToolStripButton1, Me.ToolStripSeparator8, Me.FEDummyAppServerToolStripButton1, Me.ToolStripSeparator1, Me.FEDummyAuthServerToolStripButton2, Me.ToolStripSeparator2, Me.FEDummyDbSErverToolStripButton3, Me.ToolStripSeparator3, Me.FECompUltimoAutorizadoToolStripButton, Me.ToolStripSeparator4, Me.FECompConsultarToolStripButton, Me.ToolStripSeparator5, Me.CotizacionToolStripButton1, Me.ToolStripSeparator7, Me.TablasToolStripButton, Me.ToolStripSeparator6, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1311, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ArchivosToolStripButton1
        '
        Me.ArchivosToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ArchivosToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LeerCotizacionesToolStripMenuItem})
        Me.ArchivosToolStripButton1.Image = CType(resources.GetObject("ArchivosToolStripButton1.Image"), System.Drawing.Image)
        Me.ArchivosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ArchivosToolStripButton1.Name = "ArchivosToolStripButton1"
        Me.ArchivosToolStripButton1.Size = New System.Drawing.Size(66, 22)
        Me.ArchivosToolStripButton1.Text = "&Archivos"
        '
        'LeerCotizacionesToolStripMenuItem
        '
        Me.LeerCotizacionesToolStripMenuItem.Name = "LeerCotizacionesToolStripMenuItem"
        Me.LeerCotizacionesToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.LeerCotizacionesToolStripMenuItem.Text = "&Actualizar cotizaciones"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'FEDummyAppServerToolStripButton1
        '
        Me.FEDummyAppServerToolStripButton1.Image = My.Resources.Resources.Net16
        Me.FEDummyAppServerToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FEDummyAppServerToolStripButton1.Name = "FEDummyAppServerToolStripButton1"
        Me.FEDummyAppServerToolStripButton1.Size = New System.Drawing.Size(139, 22)
        Me.FEDummyAppServerToolStripButton1.Text = "FEDummy.AppServer"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'FEDummyAuthServerToolStripButton2
        '
        Me.FEDummyAuthServerToolStripButton2.Image = My.Resources.Resources.Net16
        Me.FEDummyAuthServerToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FEDummyAuthServerToolStripButton2.Name = "FEDummyAuthServerToolStripButton2"
        Me.FEDummyAuthServerToolStripButton2.Size = New System.Drawing.Size(143, 22)
        Me.FEDummyAuthServerToolStripButton2.Text = "FEDummy.AuthServer"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'FEDummyDbSErverToolStripButton3
        '
        Me.FEDummyDbSErverToolStripButton3.Image = My.Resources.Resources.Net16
        Me.FEDummyDbSErverToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FEDummyDbSErverToolStripButton3.Name = "FEDummyDbSErverToolStripButton3"
        Me.FEDummyDbSErverToolStripButton3.Size = New System.Drawing.Size(132, 22)
        Me.FEDummyDbSErverToolStripButton3.Text = "FEDummy.DbServer"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'FECompUltimoAutorizadoToolStripButton
        '
        Me.FECompUltimoAutorizadoToolStripButton.Image = My.Resources.Resources.Net02
        Me.FECompUltimoAutorizadoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FECompUltimoAutorizadoToolStripButton.Name = "FECompUltimoAutorizadoToolStripButton"
        Me.FECompUltimoAutorizadoToolStripButton.Size = New System.Drawing.Size(166, 22)
        Me.FECompUltimoAutorizadoToolStripButton.Text = "FECompUltimoAutorizado"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'FECompConsultarToolStripButton
        '
        Me.FECompConsultarToolStripButton.Image = My.Resources.Resources.Net02
        Me.FECompConsultarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FECompConsultarToolStripButton.Name = "FECompConsultarToolStripButton"
        Me.FECompConsultarToolStripButton.Size = New System.Drawing.Size(123, 22)
        Me.FECompConsultarToolStripButton.Text = "FECompConsultar"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'CotizacionToolStripButton1
        '
        Me.CotizacionToolStripButton1.Image = My.Resources.Resources.Net02
        Me.CotizacionToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CotizacionToolStripButton1.Name = "CotizacionToolStripButton1"
        Me.CotizacionToolStripButton1.Size = New System.Drawing.Size(147, 22)
        Me.CotizacionToolStripButton1.Text = "FEParamGetCotizacion"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'TablasToolStripButton
        '
        Me.TablasToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TiposDeDocumentoToolStripMenuItem, Me.HerramientasTiposDeMonedaToolStripMenuItem, Me.TiposDeComprobanteToolStripMenuItem, Me.TiposDeConceptoToolStripMenuItem, Me.TiposAlícuotasToolStripMenuItem, Me.TiposOpcionalToolStripMenuItem, Me.TiposDeTributoToolStripMenuItem, Me.PuntosDeVentaToolStripMenuItem, Me.ContizaciónAduanaFEParamGetCotizacionToolStripMenuItem})
        Me.TablasToolStripButton.Image = My.Resources.Resources.table_sql
        Me.TablasToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TablasToolStripButton.Name = "TablasToolStripButton"
        Me.TablasToolStripButton.Size = New System.Drawing.Size(68, 22)
        Me.TablasToolStripButton.Text = "&Tablas"
        '
        'TiposDeDocumentoToolStripMenuItem
        '
        Me.TiposDeDocumentoToolStripMenuItem.Name = "TiposDeDocumentoToolStripMenuItem"
        Me.TiposDeDocumentoToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
        Me.TiposDeDocumentoToolStripMenuItem.Text = "&Tipos de documento (FEParamGetTiposDoc)"
        '
        'HerramientasTiposDeMonedaToolStripMenuItem
        '
        Me.HerramientasTiposDeMonedaToolStripMenuItem.Name = "HerramientasTiposDeMonedaToolStripMenuItem"
        Me.HerramientasTiposDeMonedaToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
        Me.HerramientasTiposDeMonedaToolStripMenuItem.Text = "&Tipos de moneda (FEParamGetTiposMonedas)"
        '
        'TiposDeComprobanteToolStripMenuItem
        '
        Me.TiposDeComprobanteToolStripMenuItem.Name = "TiposDeComprobanteToolStripMenuItem"
        Me.TiposDeComprobanteToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
        Me.TiposDeComprobanteToolStripMenuItem.Text = "&Tipos de comprobante (FEParamGetTiposCbte)"
        '
        'TiposDeConceptoToolStripMenuItem
        '
        Me.TiposDeConceptoToolStripMenuItem.Name = "TiposDeConceptoToolStripMenuItem"
        Me.TiposDeConceptoToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
        Me.TiposDeConceptoToolStripMenuItem.Text = "&Tipos de concepto (EParamGetTiposConcepto)"
        '
        'TiposAlícuotasToolStripMenuItem
        '
        Me.TiposAlícuotasToolStripMenuItem.Name = "TiposAlícuotasToolStripMenuItem"
        Me.TiposAlícuotasToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
        Me.TiposAlícuotasToolStripMenuItem.Text = "&Tipos iva (FEParamGetTiposIva)"
        '
        'TiposOpcionalToolStripMenuItem
        '
        Me.TiposOpcionalToolStripMenuItem.Name = "TiposOpcionalToolStripMenuItem"
        Me.TiposOpcionalToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
        Me.TiposOpcionalToolStripMenuItem.Text = "&Tipos opcional (FEParamGetTiposOpcional)"
        '
        'TiposDeTributoToolStripMenuItem
        '
        Me.TiposDeTributoToolStripMenuItem.Name = "TiposDeTributoToolStripMenuItem"
        Me.TiposDeTributoToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
        Me.TiposDeTributoToolStripMenuItem.Text = "&Tipos de tributo (FEParamGetTiposTributos)"
        '
        'PuntosDeVentaToolStripMenuItem
        '
        Me.PuntosDeVentaToolStripMenuItem.Name = "PuntosDeVentaToolStripMenuItem"
        Me.PuntosDeVentaToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
        Me.PuntosDeVentaToolStripMenuItem.Text = "&Puntos de venta (FEParamGetPtosVenta)"
        '
        'ContizaciónAduanaFEParamGetCotizacionToolStripMenuItem
        '
        Me.ContizaciónAduanaFEParamGetCotizacionToolStripMenuItem.Name = "ContizaciónAduanaFEParamGetCotizacionToolStripMenuItem"
        Me.ContizaciónAduanaFEParamGetCotizacionToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
        Me.ContizaciónAduanaFEParamGetCotizacionToolStripMenuItem.Text = "&Contización aduana (FEParamGetCotizacion)"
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
        'txtRespuesta
        '
        Me.txtRespuesta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRespuesta.Location = New System.Drawing.Point(13, 53)
        Me.txtRespuesta.Multiline = True
        Me.txtRespuesta.Name = "txtRespuesta"
        Me.txtRespuesta.Size = New System.Drawing.Size(1286, 484)
        Me.txtRespuesta.TabIndex = 2
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator13, Me.GrabarColaVentaToolStripButton5})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(1311, 25)
        Me.ToolStrip2.TabIndex = 3
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'GrabarColaVentaToolStripButton5
        '
        Me.GrabarColaVentaToolStripButton5.Image = My.Resources.Resources.Net02
        Me.GrabarColaVentaToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GrabarColaVentaToolStripButton5.Name = "GrabarColaVentaToolStripButton5"
        Me.GrabarColaVentaToolStripButton5.Size = New System.Drawing.Size(184, 22)
        Me.GrabarColaVentaToolStripButton5.Text = "&Enviar a la cola de facturacion"
        '
        'frmHerramientas_consultas_web_service
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1311, 562)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.txtRespuesta)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "frmHerramientas_consultas_web_service"
        Me.Text = "Herramientas de control de cliente  WebService"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents FEDummyAppServerToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtRespuesta As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FEDummyAuthServerToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FEDummyDbSErverToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FECompUltimoAutorizadoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LogToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FECompConsultarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TablasToolStripButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents HerramientasTiposDeMonedaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TiposDeDocumentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiposDeComprobanteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiposDeConceptoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiposAlícuotasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiposOpcionalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiposDeTributoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PuntosDeVentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContizaciónAduanaFEParamGetCotizacionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CotizacionToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ArchivosToolStripButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents LeerCotizacionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GrabarColaVentaToolStripButton5 As System.Windows.Forms.ToolStripButton

End Class
