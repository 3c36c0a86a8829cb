<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ordenes_pago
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_ordenes_pago))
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NuevoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.FiltroHoyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEstaSemanaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteMesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroEsteAñoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ElMesPasadoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarParametrizadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RevertirAnuladoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.RectificarPagosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.CambiarNúmeroDeCajaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarNúmeroDeCierreDeCajaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarImputaciónContableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConsultasToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ConsultaMediosPagoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.RetencionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImputacionHaciaOtrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImputacionesDesdeOtrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerToolStripButton3 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.VerCuadricualaUsuarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerCuadriculaPredeterminadaToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerGuardarCuadriculaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NuevoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RegistrosToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TotalToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.txtBuscar = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Column16 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgcRegistro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcAnulado = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgcFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcNumero_cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcF_alta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcF_modi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoToolStripButton, Me.ToolStripSeparator1, Me.ModificarToolStripButton, Me.ToolStripSeparator3, Me.BorrarToolStripButton, Me.ToolStripSeparator2, Me.ImprimirToolStripButton, Me.ToolStripSeparator6, Me.BuscarToolStripDropDownButton, Me.SalirToolStripButton, Me.ToolStripButton2, Me.ToolStripSeparator11, Me.ConsultasToolStripDropDownButton1, Me.ToolStripSeparator10, Me.VerToolStripButton3, Me.ToolStripSeparator5, Me.ToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1248, 25)
        Me.ToolStrip1.TabIndex = 4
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
        Me.ModificarToolStripButton.Image = CType(resources.GetObject("ModificarToolStripButton.Image"), System.Drawing.Image)
        Me.ModificarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarToolStripButton.Name = "ModificarToolStripButton"
        Me.ModificarToolStripButton.Size = New System.Drawing.Size(78, 22)
        Me.ModificarToolStripButton.Text = "&Modificar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'BorrarToolStripButton
        '
        Me.BorrarToolStripButton.Image = My.Resources.Resources.delete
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
        'ImprimirToolStripButton
        '
        Me.ImprimirToolStripButton.Image = My.Resources.Resources.Print
        Me.ImprimirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImprimirToolStripButton.Name = "ImprimirToolStripButton"
        Me.ImprimirToolStripButton.Size = New System.Drawing.Size(73, 22)
        Me.ImprimirToolStripButton.Text = "&Imprimir"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'BuscarToolStripDropDownButton
        '
        Me.BuscarToolStripDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FiltroHoyToolStripMenuItem, Me.FiltroEstaSemanaToolStripMenuItem, Me.FiltroEsteMesToolStripMenuItem, Me.FiltroEsteAñoToolStripMenuItem, Me.ToolStripSeparator12, Me.ElMesPasadoToolStripMenuItem1, Me.ToolStripSeparator7, Me.BuscarParametrizadoToolStripMenuItem})
        Me.BuscarToolStripDropDownButton.Image = My.Resources.Resources.CP_09
        Me.BuscarToolStripDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BuscarToolStripDropDownButton.Name = "BuscarToolStripDropDownButton"
        Me.BuscarToolStripDropDownButton.Size = New System.Drawing.Size(71, 22)
        Me.BuscarToolStripDropDownButton.Text = "&Buscar"
        '
        'FiltroHoyToolStripMenuItem
        '
        Me.FiltroHoyToolStripMenuItem.Name = "FiltroHoyToolStripMenuItem"
        Me.FiltroHoyToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.FiltroHoyToolStripMenuItem.Text = "&Hoy"
        '
        'FiltroEstaSemanaToolStripMenuItem
        '
        Me.FiltroEstaSemanaToolStripMenuItem.Name = "FiltroEstaSemanaToolStripMenuItem"
        Me.FiltroEstaSemanaToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.FiltroEstaSemanaToolStripMenuItem.Text = "&Esta semana"
        '
        'FiltroEsteMesToolStripMenuItem
        '
        Me.FiltroEsteMesToolStripMenuItem.Name = "FiltroEsteMesToolStripMenuItem"
        Me.FiltroEsteMesToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.FiltroEsteMesToolStripMenuItem.Text = "&Este mes"
        '
        'FiltroEsteAñoToolStripMenuItem
        '
        Me.FiltroEsteAñoToolStripMenuItem.Name = "FiltroEsteAñoToolStripMenuItem"
        Me.FiltroEsteAñoToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.FiltroEsteAñoToolStripMenuItem.Text = "&Este año"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(156, 6)
        '
        'ElMesPasadoToolStripMenuItem1
        '
        Me.ElMesPasadoToolStripMenuItem1.Name = "ElMesPasadoToolStripMenuItem1"
        Me.ElMesPasadoToolStripMenuItem1.Size = New System.Drawing.Size(159, 22)
        Me.ElMesPasadoToolStripMenuItem1.Text = "&El mes pasado"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(156, 6)
        '
        'BuscarParametrizadoToolStripMenuItem
        '
        Me.BuscarParametrizadoToolStripMenuItem.Name = "BuscarParametrizadoToolStripMenuItem"
        Me.BuscarParametrizadoToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.BuscarParametrizadoToolStripMenuItem.Text = "Parametrizado..."
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripSeparator9, Me.RectificarPagosToolStripMenuItem, Me.ToolStripSeparator8, Me.CambiarNúmeroDeCajaToolStripMenuItem, Me.CambiarNúmeroDeCierreDeCajaToolStripMenuItem, Me.ToolStripSeparator4, Me.ModificarImputaciónContableToolStripMenuItem})
        Me.ToolStripButton2.Image = My.Resources.Resources.pen_blue
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(88, 22)
        Me.ToolStripButton2.Text = "&Actualizar"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnularToolStripMenuItem, Me.RevertirAnuladoToolStripMenuItem})
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.note_delete
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(255, 22)
        Me.ToolStripMenuItem1.Text = "&Anular comprobante"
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
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(252, 6)
        '
        'RectificarPagosToolStripMenuItem
        '
        Me.RectificarPagosToolStripMenuItem.Image = My.Resources.Resources.cashier
        Me.RectificarPagosToolStripMenuItem.Name = "RectificarPagosToolStripMenuItem"
        Me.RectificarPagosToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.RectificarPagosToolStripMenuItem.Text = "&Modifi car  pago y número de caja"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(252, 6)
        '
        'CambiarNúmeroDeCajaToolStripMenuItem
        '
        Me.CambiarNúmeroDeCajaToolStripMenuItem.Name = "CambiarNúmeroDeCajaToolStripMenuItem"
        Me.CambiarNúmeroDeCajaToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.CambiarNúmeroDeCajaToolStripMenuItem.Text = "&Modificar número de caja"
        '
        'CambiarNúmeroDeCierreDeCajaToolStripMenuItem
        '
        Me.CambiarNúmeroDeCierreDeCajaToolStripMenuItem.Name = "CambiarNúmeroDeCierreDeCajaToolStripMenuItem"
        Me.CambiarNúmeroDeCierreDeCajaToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.CambiarNúmeroDeCierreDeCajaToolStripMenuItem.Text = "Modificar de cierre de caja"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(252, 6)
        '
        'ModificarImputaciónContableToolStripMenuItem
        '
        Me.ModificarImputaciónContableToolStripMenuItem.Name = "ModificarImputaciónContableToolStripMenuItem"
        Me.ModificarImputaciónContableToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.ModificarImputaciónContableToolStripMenuItem.Text = "Modificar imputación contable"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'ConsultasToolStripDropDownButton1
        '
        Me.ConsultasToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConsultaMediosPagoToolStripMenuItem, Me.ToolStripSeparator14, Me.RetencionesToolStripMenuItem, Me.ToolStripSeparator13, Me.ImputacionHaciaOtrosToolStripMenuItem, Me.ImputacionesDesdeOtrosToolStripMenuItem})
        Me.ConsultasToolStripDropDownButton1.Image = My.Resources.Resources.book_blue_view
        Me.ConsultasToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ConsultasToolStripDropDownButton1.Name = "ConsultasToolStripDropDownButton1"
        Me.ConsultasToolStripDropDownButton1.Size = New System.Drawing.Size(88, 22)
        Me.ConsultasToolStripDropDownButton1.Text = "Consultas"
        '
        'ConsultaMediosPagoToolStripMenuItem
        '
        Me.ConsultaMediosPagoToolStripMenuItem.Name = "ConsultaMediosPagoToolStripMenuItem"
        Me.ConsultaMediosPagoToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ConsultaMediosPagoToolStripMenuItem.Text = "&Medios de pago"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(207, 6)
        '
        'RetencionesToolStripMenuItem
        '
        Me.RetencionesToolStripMenuItem.Name = "RetencionesToolStripMenuItem"
        Me.RetencionesToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.RetencionesToolStripMenuItem.Text = "&Retenciones practicadas"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(207, 6)
        '
        'ImputacionHaciaOtrosToolStripMenuItem
        '
        Me.ImputacionHaciaOtrosToolStripMenuItem.Name = "ImputacionHaciaOtrosToolStripMenuItem"
        Me.ImputacionHaciaOtrosToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ImputacionHaciaOtrosToolStripMenuItem.Text = "&Imputación hacia otros"
        '
        'ImputacionesDesdeOtrosToolStripMenuItem
        '
        Me.ImputacionesDesdeOtrosToolStripMenuItem.Name = "ImputacionesDesdeOtrosToolStripMenuItem"
        Me.ImputacionesDesdeOtrosToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ImputacionesDesdeOtrosToolStripMenuItem.Text = "&Imputaciones desde otros"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'VerToolStripButton3
        '
        Me.VerToolStripButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerCuadricualaUsuarioToolStripMenuItem, Me.VerCuadriculaPredeterminadaToolStripMenuItem2, Me.ToolStripSeparator15, Me.VerGuardarCuadriculaToolStripMenuItem})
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
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(232, 6)
        '
        'VerGuardarCuadriculaToolStripMenuItem
        '
        Me.VerGuardarCuadriculaToolStripMenuItem.Image = My.Resources.Resources.disk_blue
        Me.VerGuardarCuadriculaToolStripMenuItem.Name = "VerGuardarCuadriculaToolStripMenuItem"
        Me.VerGuardarCuadriculaToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.VerGuardarCuadriculaToolStripMenuItem.Text = "&Guardar cuadrícula del usuario"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.shell32_221
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton1.Text = "&Salir"
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        Me.dg.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dg.ColumnHeadersHeight = 52
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column16, Me.dgcRegistro, Me.dgcAnulado, Me.dgcFecha, Me.Column1, Me.dgcNumero1, Me.dgcNumero2, Me.dgcNombre, Me.Column3, Me.Column4, Me.dgcNumero_cliente, Me.dgcTotal, Me.Column10, Me.Column12, Me.Column11, Me.Column13, Me.dgcDescripcion, Me.Column8, Me.Column2, Me.Column14, Me.Column5, Me.Column7, Me.Column9, Me.Column15, Me.dgcF_alta, Me.dgcF_modi, Me.dgcUsuario, Me.Column6})
        Me.dg.ContextMenuStrip = Me.ContextMenuStrip2
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle7
        Me.dg.EnableHeadersVisualStyles = False
        Me.dg.Location = New System.Drawing.Point(0, 100)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dg.RowTemplate.Height = 30
        Me.dg.Size = New System.Drawing.Size(1248, 524)
        Me.dg.TabIndex = 5
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoToolStripMenuItem2, Me.ModificarToolStripMenuItem2, Me.BorrarToolStripMenuItem2})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(126, 70)
        '
        'NuevoToolStripMenuItem2
        '
        Me.NuevoToolStripMenuItem2.Image = My.Resources.Resources.document_new
        Me.NuevoToolStripMenuItem2.Name = "NuevoToolStripMenuItem2"
        Me.NuevoToolStripMenuItem2.Size = New System.Drawing.Size(125, 22)
        Me.NuevoToolStripMenuItem2.Text = "&Nuevo"
        '
        'ModificarToolStripMenuItem2
        '
        Me.ModificarToolStripMenuItem2.Image = My.Resources.Resources.document_edit
        Me.ModificarToolStripMenuItem2.Name = "ModificarToolStripMenuItem2"
        Me.ModificarToolStripMenuItem2.Size = New System.Drawing.Size(125, 22)
        Me.ModificarToolStripMenuItem2.Text = "&Modificar"
        '
        'BorrarToolStripMenuItem2
        '
        Me.BorrarToolStripMenuItem2.Image = My.Resources.Resources.delete
        Me.BorrarToolStripMenuItem2.Name = "BorrarToolStripMenuItem2"
        Me.BorrarToolStripMenuItem2.Size = New System.Drawing.Size(125, 22)
        Me.BorrarToolStripMenuItem2.Text = "&Borrar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.RegistrosToolStripStatusLabel, Me.ToolStripStatusLabel3, Me.TotalToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 627)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1248, 24)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(72, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(69, 19)
        Me.ToolStripStatusLabel2.Text = "REGISTROS"
        '
        'RegistrosToolStripStatusLabel
        '
        Me.RegistrosToolStripStatusLabel.AutoSize = False
        Me.RegistrosToolStripStatusLabel.BackColor = System.Drawing.Color.White
        Me.RegistrosToolStripStatusLabel.Name = "RegistrosToolStripStatusLabel"
        Me.RegistrosToolStripStatusLabel.Size = New System.Drawing.Size(100, 19)
        Me.RegistrosToolStripStatusLabel.Text = "0"
        Me.RegistrosToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(43, 19)
        Me.ToolStripStatusLabel3.Text = "TOTAL"
        '
        'TotalToolStripStatusLabel2
        '
        Me.TotalToolStripStatusLabel2.AutoSize = False
        Me.TotalToolStripStatusLabel2.BackColor = System.Drawing.Color.White
        Me.TotalToolStripStatusLabel2.Name = "TotalToolStripStatusLabel2"
        Me.TotalToolStripStatusLabel2.Size = New System.Drawing.Size(100, 19)
        Me.TotalToolStripStatusLabel2.Text = "0.00"
        Me.TotalToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1248, 33)
        Me.Label1.TabIndex = 10074
        Me.Label1.Text = "ORDENES DE PAGO"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(0, 789)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalir.TabIndex = 10075
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.UseVisualStyleBackColor = True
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
        Me.ToolTip1.SetToolTip(Me.txtBuscar, "Número de proveedor, nombre, tipo de documento, número de documento, descripción," & _
        " número de órden de pago.")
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
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 10
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'Column16
        '
        Me.Column16.DataPropertyName = "BORRADO"
        Me.Column16.HeaderText = "  *"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column16.Width = 30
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
        Me.dgcAnulado.Width = 84
        '
        'dgcFecha
        '
        Me.dgcFecha.DataPropertyName = "FECHA"
        DataGridViewCellStyle9.Format = "dd/MM/yyyy"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.dgcFecha.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgcFecha.HeaderText = "FECHA"
        Me.dgcFecha.Name = "dgcFecha"
        Me.dgcFecha.ReadOnly = True
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "DESCRIPCION_TIPO_FORMA_EMISION"
        Me.Column1.HeaderText = "CONCEPTO"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 150
        '
        'dgcNumero1
        '
        Me.dgcNumero1.DataPropertyName = "NUMERO1"
        DataGridViewCellStyle10.Format = "00000"
        Me.dgcNumero1.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgcNumero1.HeaderText = "PUNTO VENTA"
        Me.dgcNumero1.Name = "dgcNumero1"
        Me.dgcNumero1.ReadOnly = True
        '
        'dgcNumero2
        '
        Me.dgcNumero2.DataPropertyName = "NUMERO2"
        DataGridViewCellStyle11.Format = "00000000"
        Me.dgcNumero2.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgcNumero2.HeaderText = "NUMERO"
        Me.dgcNumero2.Name = "dgcNumero2"
        Me.dgcNumero2.ReadOnly = True
        Me.dgcNumero2.Width = 80
        '
        'dgcNombre
        '
        Me.dgcNombre.DataPropertyName = "NOMBRE"
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgcNombre.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgcNombre.HeaderText = "NOMBRE"
        Me.dgcNombre.Name = "dgcNombre"
        Me.dgcNombre.ReadOnly = True
        Me.dgcNombre.Width = 250
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "DESCRIPCION_TIPO_DOCUMENTO"
        Me.Column3.HeaderText = "TIPO DOCUMENTO"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 120
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "NUMERO_DOCUMENTO"
        Me.Column4.HeaderText = "NUMERO DOCUMENTO"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 140
        '
        'dgcNumero_cliente
        '
        Me.dgcNumero_cliente.DataPropertyName = "NUMERO_PROVEEDOR"
        Me.dgcNumero_cliente.HeaderText = "Nº PROVEEDOR"
        Me.dgcNumero_cliente.Name = "dgcNumero_cliente"
        Me.dgcNumero_cliente.ReadOnly = True
        Me.dgcNumero_cliente.Width = 120
        '
        'dgcTotal
        '
        Me.dgcTotal.DataPropertyName = "IMPORTE_TOTAL"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.Format = "#,###,##0.00"
        Me.dgcTotal.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgcTotal.DividerWidth = 1
        Me.dgcTotal.HeaderText = "TOTAL"
        Me.dgcTotal.Name = "dgcTotal"
        Me.dgcTotal.ReadOnly = True
        Me.dgcTotal.Width = 120
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "IMPORTE_FACTURAS"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "#,###,##0.00"
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column10.HeaderText = "IMPORTE FACTURAS"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 150
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "IMPORTE_PAGO_A_CUENTA"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "#,###,##0.00"
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle15
        Me.Column12.HeaderText = "IMPORTE ADELANTOS"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Width = 150
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "IMPORTE_OTROS"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "#,###,##0.00"
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle16
        Me.Column11.HeaderText = "IMPORTE OTROS"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Width = 150
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle17.Format = "#,###,##0.00"
        Me.Column13.DefaultCellStyle = DataGridViewCellStyle17
        Me.Column13.DividerWidth = 1
        Me.Column13.HeaderText = "IMPORTE IMPUTACION ADELANTOS"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Width = 220
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        Me.dgcDescripcion.HeaderText = "DESCRIPCION"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 300
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "SALDO_ADELANTO"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.Format = "#,###,##0.00"
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle18
        Me.Column8.HeaderText = "SALDO ADELANTO"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 130
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "IMPORTE_PAGO_A_CUENTA_IMPUTADO"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "#,###,##0.00"
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle19
        Me.Column2.HeaderText = "IMPORTE ADELANTO IMPUTADO"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 140
        '
        'Column14
        '
        Me.Column14.DataPropertyName = "IMPORTE_RETENCIONES"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "#,###,##0.00"
        Me.Column14.DefaultCellStyle = DataGridViewCellStyle20
        Me.Column14.HeaderText = "IMPORTE RETENCIONES"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Width = 150
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "CODIGO_REGIMEN_RETENCION_GANANCIAS"
        Me.Column5.HeaderText = "CODIGO RET.GAN"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 150
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "DESCRIPCION_CAJA"
        Me.Column7.HeaderText = "CAJA"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 150
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "NUMERO_CIERRE_CAJA"
        Me.Column9.HeaderText = "Nº DE CIERRE"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 150
        '
        'Column15
        '
        Me.Column15.DataPropertyName = "DESCRIPCION_IMPUTACION_CONTABLE"
        Me.Column15.HeaderText = "IMPUTACION CONTABLE"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Width = 200
        '
        'dgcF_alta
        '
        Me.dgcF_alta.DataPropertyName = "F_ALTA"
        DataGridViewCellStyle21.Format = "G"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.dgcF_alta.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgcF_alta.HeaderText = "F_ALTA"
        Me.dgcF_alta.Name = "dgcF_alta"
        Me.dgcF_alta.ReadOnly = True
        Me.dgcF_alta.Width = 130
        '
        'dgcF_modi
        '
        Me.dgcF_modi.DataPropertyName = "F_MODI"
        DataGridViewCellStyle22.Format = "G"
        Me.dgcF_modi.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgcF_modi.HeaderText = "F_MODI"
        Me.dgcF_modi.Name = "dgcF_modi"
        Me.dgcF_modi.ReadOnly = True
        Me.dgcF_modi.Width = 130
        '
        'dgcUsuario
        '
        Me.dgcUsuario.DataPropertyName = "USUARIO"
        Me.dgcUsuario.HeaderText = "USUARIO"
        Me.dgcUsuario.Name = "dgcUsuario"
        Me.dgcUsuario.ReadOnly = True
        Me.dgcUsuario.Width = 130
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "VER"
        Me.Column6.HeaderText = "VER"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 130
        '
        'frmMovimientos_ordenes_pago
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(1248, 651)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.dg)
        Me.Name = "frmMovimientos_ordenes_pago"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ordenes de pago"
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
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents NuevoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModificarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImprimirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BuscarToolStripDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents FiltroHoyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEstaSemanaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEsteMesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroEsteAñoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BuscarParametrizadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BorrarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NuevoToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificarToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RegistrosToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TotalToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RectificarPagosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambiarNúmeroDeCierreDeCajaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CambiarNúmeroDeCajaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ElMesPasadoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsultasToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ConsultaMediosPagoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImputacionHaciaOtrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImputacionesDesdeOtrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RetencionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtBuscar As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RevertirAnuladoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerToolStripButton3 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents VerGuardarCuadriculaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerCuadricualaUsuarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerCuadriculaPredeterminadaToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModificarImputaciónContableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgcRegistro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcAnulado As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgcFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcF_alta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcF_modi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcUsuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
