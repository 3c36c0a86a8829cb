<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_movimientos_remitos_internos_por_item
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListados_movimientos_remitos_internos_por_item))
        Me.Label3 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.PantallaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ImpresoraToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.FiltrosToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.ItemsDeVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ComprobantesDeVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.SeleccionarTodoToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.DeseleccionarTodoToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.dtpDesde = New System.Windows.Forms.DateTimePicker
        Me.dtpHasta = New System.Windows.Forms.DateTimePicker
        Me.txtFecha_hasta = New System.Windows.Forms.MaskedTextBox
        Me.txtFecha_desde = New System.Windows.Forms.MaskedTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.SaveDlg = New System.Windows.Forms.SaveFileDialog
        Me.cmdSalir = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.TituloFiltroToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ProcesandoToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.TabPagePorCliente = New System.Windows.Forms.TabPage
        Me.lvClientes = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.TabPageNoAgrupado = New System.Windows.Forms.TabPage
        Me.tc = New System.Windows.Forms.TabControl
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabPagePorCliente.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Int32), CType(CType(100, Byte), Int32), CType(CType(150, Byte), Int32))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(984, 33)
        Me.Label3.TabIndex = 10120
        Me.Label3.Text = "REMITOS INTERNOS POR ITEM A VALORES DE COMPRA"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PantallaToolStripButton, Me.ToolStripSeparator10, Me.ImpresoraToolStripButton, Me.ToolStripSeparator1, Me.FiltrosToolStripDropDownButton, Me.ToolStripSeparator3, Me.SeleccionarTodoToolStripButton, Me.ToolStripSeparator4, Me.DeseleccionarTodoToolStripButton, Me.ToolStripSeparator5, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 10121
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'PantallaToolStripButton
        '
        Me.PantallaToolStripButton.Image = CType(resources.GetObject("PantallaToolStripButton.Image"), System.Drawing.Image)
        Me.PantallaToolStripButton.ImageTransparentColor = System.Drawing.Color.Linen
        Me.PantallaToolStripButton.Name = "PantallaToolStripButton"
        Me.PantallaToolStripButton.Size = New System.Drawing.Size(69, 22)
        Me.PantallaToolStripButton.Text = "&Pantalla"
        Me.PantallaToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ImpresoraToolStripButton
        '
        Me.ImpresoraToolStripButton.Image = CType(resources.GetObject("ImpresoraToolStripButton.Image"), System.Drawing.Image)
        Me.ImpresoraToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImpresoraToolStripButton.Name = "ImpresoraToolStripButton"
        Me.ImpresoraToolStripButton.Size = New System.Drawing.Size(80, 22)
        Me.ImpresoraToolStripButton.Text = "&Impresora"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'FiltrosToolStripDropDownButton
        '
        Me.FiltrosToolStripDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemsDeVentaToolStripMenuItem, Me.ComprobantesDeVentaToolStripMenuItem})
        Me.FiltrosToolStripDropDownButton.Image = Global.GALBERIX.My.Resources.Resources.CP_09
        Me.FiltrosToolStripDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FiltrosToolStripDropDownButton.Name = "FiltrosToolStripDropDownButton"
        Me.FiltrosToolStripDropDownButton.Size = New System.Drawing.Size(71, 22)
        Me.FiltrosToolStripDropDownButton.Text = "&Buscar"
        '
        'ItemsDeVentaToolStripMenuItem
        '
        Me.ItemsDeVentaToolStripMenuItem.Name = "ItemsDeVentaToolStripMenuItem"
        Me.ItemsDeVentaToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ItemsDeVentaToolStripMenuItem.Text = "&Items de venta"
        '
        'ComprobantesDeVentaToolStripMenuItem
        '
        Me.ComprobantesDeVentaToolStripMenuItem.Name = "ComprobantesDeVentaToolStripMenuItem"
        Me.ComprobantesDeVentaToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ComprobantesDeVentaToolStripMenuItem.Text = "&Remitos"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'SeleccionarTodoToolStripButton
        '
        Me.SeleccionarTodoToolStripButton.Image = Global.GALBERIX.My.Resources.Resources.check
        Me.SeleccionarTodoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SeleccionarTodoToolStripButton.Name = "SeleccionarTodoToolStripButton"
        Me.SeleccionarTodoToolStripButton.Size = New System.Drawing.Size(115, 22)
        Me.SeleccionarTodoToolStripButton.Text = "Seleccionar todo"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'DeseleccionarTodoToolStripButton
        '
        Me.DeseleccionarTodoToolStripButton.Image = Global.GALBERIX.My.Resources.Resources.selection
        Me.DeseleccionarTodoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeseleccionarTodoToolStripButton.Name = "DeseleccionarTodoToolStripButton"
        Me.DeseleccionarTodoToolStripButton.Size = New System.Drawing.Size(135, 22)
        Me.DeseleccionarTodoToolStripButton.Text = "Seleccionar ninguno"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Image = Global.GALBERIX.My.Resources.Resources.shell32_221
        Me.SalirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton.Text = "&Salir"
        '
        'dtpDesde
        '
        Me.dtpDesde.CustomFormat = "dd/MM/yyyy"
        Me.dtpDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDesde.Location = New System.Drawing.Point(136, 73)
        Me.dtpDesde.Name = "dtpDesde"
        Me.dtpDesde.Size = New System.Drawing.Size(19, 20)
        Me.dtpDesde.TabIndex = 3
        '
        'dtpHasta
        '
        Me.dtpHasta.CustomFormat = "dd/MM/yyyy"
        Me.dtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHasta.Location = New System.Drawing.Point(385, 73)
        Me.dtpHasta.Name = "dtpHasta"
        Me.dtpHasta.Size = New System.Drawing.Size(19, 20)
        Me.dtpHasta.TabIndex = 2
        '
        'txtFecha_hasta
        '
        Me.txtFecha_hasta.Location = New System.Drawing.Point(319, 73)
        Me.txtFecha_hasta.Mask = "00/00/0000"
        Me.txtFecha_hasta.Name = "txtFecha_hasta"
        Me.txtFecha_hasta.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_hasta.TabIndex = 1
        '
        'txtFecha_desde
        '
        Me.txtFecha_desde.Location = New System.Drawing.Point(70, 73)
        Me.txtFecha_desde.Mask = "00/00/0000"
        Me.txtFecha_desde.Name = "txtFecha_desde"
        Me.txtFecha_desde.Size = New System.Drawing.Size(85, 20)
        Me.txtFecha_desde.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(257, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "HASTA"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(3, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "DESDE"
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(0, 700)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(100, 27)
        Me.cmdSalir.TabIndex = 10122
        Me.cmdSalir.Text = "&Salir                "
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.TituloFiltroToolStripStatusLabel, Me.ProcesandoToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 508)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
        Me.StatusStrip1.TabIndex = 10133
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(62, 19)
        Me.ToolStripStatusLabel.Text = "ESC->Salir"
        '
        'TituloFiltroToolStripStatusLabel
        '
        Me.TituloFiltroToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TituloFiltroToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.TituloFiltroToolStripStatusLabel.Name = "TituloFiltroToolStripStatusLabel"
        Me.TituloFiltroToolStripStatusLabel.Size = New System.Drawing.Size(260, 19)
        Me.TituloFiltroToolStripStatusLabel.Text = "                                                                                   "
        '
        'ProcesandoToolStripStatusLabel
        '
        Me.ProcesandoToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ProcesandoToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ProcesandoToolStripStatusLabel.Name = "ProcesandoToolStripStatusLabel"
        Me.ProcesandoToolStripStatusLabel.Size = New System.Drawing.Size(101, 19)
        Me.ProcesandoToolStripStatusLabel.Text = "                              "
        '
        'TabPagePorCliente
        '
        Me.TabPagePorCliente.Controls.Add(Me.lvClientes)
        Me.TabPagePorCliente.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePorCliente.Name = "TabPagePorCliente"
        Me.TabPagePorCliente.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePorCliente.Size = New System.Drawing.Size(951, 360)
        Me.TabPagePorCliente.TabIndex = 1
        Me.TabPagePorCliente.Text = "Por cliente almacén"
        Me.TabPagePorCliente.UseVisualStyleBackColor = True
        '
        'lvClientes
        '
        Me.lvClientes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvClientes.CheckBoxes = True
        Me.lvClientes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvClientes.FullRowSelect = True
        Me.lvClientes.GridLines = True
        Me.lvClientes.HideSelection = False
        Me.lvClientes.Location = New System.Drawing.Point(3, 3)
        Me.lvClientes.Name = "lvClientes"
        Me.lvClientes.Size = New System.Drawing.Size(945, 354)
        Me.lvClientes.TabIndex = 95
        Me.lvClientes.UseCompatibleStateImageBehavior = False
        Me.lvClientes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 30
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Nº CLIENTE"
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "NOMBRE"
        Me.ColumnHeader3.Width = 400
        '
        'TabPageNoAgrupado
        '
        Me.TabPageNoAgrupado.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNoAgrupado.Name = "TabPageNoAgrupado"
        Me.TabPageNoAgrupado.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNoAgrupado.Size = New System.Drawing.Size(976, 360)
        Me.TabPageNoAgrupado.TabIndex = 0
        Me.TabPageNoAgrupado.Text = "No agrupado"
        Me.TabPageNoAgrupado.UseVisualStyleBackColor = True
        '
        'tc
        '
        Me.tc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tc.Controls.Add(Me.TabPageNoAgrupado)
        Me.tc.Controls.Add(Me.TabPagePorCliente)
        Me.tc.Location = New System.Drawing.Point(0, 119)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(984, 386)
        Me.tc.TabIndex = 10134
        '
        'frmListados_movimientos_remitos_internos_por_item
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(984, 532)
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.dtpDesde)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.dtpHasta)
        Me.Controls.Add(Me.txtFecha_hasta)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtFecha_desde)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Name = "frmListados_movimientos_remitos_internos_por_item"
        Me.Text = "Remitos internos por ítem a valores de compra"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabPagePorCliente.ResumeLayout(False)
        Me.tc.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents PantallaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImpresoraToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFecha_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SaveDlg As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TituloFiltroToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProcesandoToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TabPagePorCliente As System.Windows.Forms.TabPage
    Friend WithEvents TabPageNoAgrupado As System.Windows.Forms.TabPage
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents SeleccionarTodoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeseleccionarTodoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lvClientes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents FiltrosToolStripDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ItemsDeVentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComprobantesDeVentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
End Class
