<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_archivos_proveedores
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListados_archivos_proveedores))
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.PantallaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresoraToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExcelToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarToolStripDropDownButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionarTodoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeseleccionarTodoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.TabPageNoAgrupado = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPageCondicionIVA = New System.Windows.Forms.TabPage()
        Me.lvCondicion_iva = New System.Windows.Forms.ListView()
        Me.lvc = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcTipo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcDescripcion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPageProvincia = New System.Windows.Forms.TabPage()
        Me.lvProvincia = New System.Windows.Forms.ListView()
        Me.lvcProvincia = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcProvincia_tipo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcProvincia_nombre = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.SaveDlg = New System.Windows.Forms.SaveFileDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TituloFiltroToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProcesandoToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.TabPageNoAgrupado.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPageCondicionIVA.SuspendLayout()
        Me.TabPageProvincia.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(0, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(984, 33)
        Me.Label19.TabIndex = 10075
        Me.Label19.Text = "LISTADO DE PROVEEDORES"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PantallaToolStripButton, Me.ToolStripSeparator10, Me.ImpresoraToolStripButton, Me.ToolStripSeparator1, Me.ExcelToolStripButton, Me.ToolStripSeparator2, Me.BuscarToolStripDropDownButton, Me.ToolStripSeparator3, Me.SeleccionarTodoToolStripButton, Me.ToolStripSeparator4, Me.DeseleccionarTodoToolStripButton, Me.ToolStripSeparator5, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 10076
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
        'ExcelToolStripButton
        '
        Me.ExcelToolStripButton.Image = CType(resources.GetObject("ExcelToolStripButton.Image"), System.Drawing.Image)
        Me.ExcelToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExcelToolStripButton.Name = "ExcelToolStripButton"
        Me.ExcelToolStripButton.Size = New System.Drawing.Size(107, 22)
        Me.ExcelToolStripButton.Text = "Microsoft Excel"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BuscarToolStripDropDownButton
        '
        Me.BuscarToolStripDropDownButton.Image = My.Resources.Resources.CP_09
        Me.BuscarToolStripDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BuscarToolStripDropDownButton.Name = "BuscarToolStripDropDownButton"
        Me.BuscarToolStripDropDownButton.Size = New System.Drawing.Size(62, 22)
        Me.BuscarToolStripDropDownButton.Text = "&Buscar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'SeleccionarTodoToolStripButton
        '
        Me.SeleccionarTodoToolStripButton.Image = My.Resources.Resources.check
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
        Me.DeseleccionarTodoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeseleccionarTodoToolStripButton.Name = "DeseleccionarTodoToolStripButton"
        Me.DeseleccionarTodoToolStripButton.Size = New System.Drawing.Size(119, 22)
        Me.DeseleccionarTodoToolStripButton.Text = "Seleccionar ninguno"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Image = My.Resources.Resources.shell32_221
        Me.SalirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton.Text = "&Salir"
        '
        'tc
        '
        Me.tc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tc.Controls.Add(Me.TabPageNoAgrupado)
        Me.tc.Controls.Add(Me.TabPageCondicionIVA)
        Me.tc.Controls.Add(Me.TabPageProvincia)
        Me.tc.Location = New System.Drawing.Point(0, 66)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(984, 439)
        Me.tc.TabIndex = 10077
        '
        'TabPageNoAgrupado
        '
        Me.TabPageNoAgrupado.Controls.Add(Me.GroupBox1)
        Me.TabPageNoAgrupado.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNoAgrupado.Name = "TabPageNoAgrupado"
        Me.TabPageNoAgrupado.Size = New System.Drawing.Size(976, 413)
        Me.TabPageNoAgrupado.TabIndex = 4
        Me.TabPageNoAgrupado.Text = "No Agrupado"
        Me.TabPageNoAgrupado.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(962, 395)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(21, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(306, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "No hay agrupamiento. El informe se imprime en orden alfabético"
        '
        'TabPageCondicionIVA
        '
        Me.TabPageCondicionIVA.Controls.Add(Me.lvCondicion_iva)
        Me.TabPageCondicionIVA.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCondicionIVA.Name = "TabPageCondicionIVA"
        Me.TabPageCondicionIVA.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCondicionIVA.Size = New System.Drawing.Size(976, 413)
        Me.TabPageCondicionIVA.TabIndex = 6
        Me.TabPageCondicionIVA.Text = "Por condición IVA"
        Me.TabPageCondicionIVA.UseVisualStyleBackColor = True
        '
        'lvCondicion_iva
        '
        Me.lvCondicion_iva.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvCondicion_iva.CheckBoxes = True
        Me.lvCondicion_iva.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvc, Me.lvcTipo, Me.lvcDescripcion})
        Me.lvCondicion_iva.FullRowSelect = True
        Me.lvCondicion_iva.GridLines = True
        Me.lvCondicion_iva.HideSelection = False
        Me.lvCondicion_iva.Location = New System.Drawing.Point(8, 4)
        Me.lvCondicion_iva.Name = "lvCondicion_iva"
        Me.lvCondicion_iva.Size = New System.Drawing.Size(961, 433)
        Me.lvCondicion_iva.TabIndex = 91
        Me.lvCondicion_iva.UseCompatibleStateImageBehavior = False
        Me.lvCondicion_iva.View = System.Windows.Forms.View.Details
        '
        'lvc
        '
        Me.lvc.Text = ""
        Me.lvc.Width = 30
        '
        'lvcTipo
        '
        Me.lvcTipo.Text = "TIPO"
        Me.lvcTipo.Width = 0
        '
        'lvcDescripcion
        '
        Me.lvcDescripcion.Text = "CONDICION IVA"
        Me.lvcDescripcion.Width = 400
        '
        'TabPageProvincia
        '
        Me.TabPageProvincia.Controls.Add(Me.lvProvincia)
        Me.TabPageProvincia.Location = New System.Drawing.Point(4, 22)
        Me.TabPageProvincia.Name = "TabPageProvincia"
        Me.TabPageProvincia.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageProvincia.Size = New System.Drawing.Size(976, 413)
        Me.TabPageProvincia.TabIndex = 7
        Me.TabPageProvincia.Text = "Por provincia"
        Me.TabPageProvincia.UseVisualStyleBackColor = True
        '
        'lvProvincia
        '
        Me.lvProvincia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvProvincia.CheckBoxes = True
        Me.lvProvincia.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvcProvincia, Me.lvcProvincia_tipo, Me.lvcProvincia_nombre})
        Me.lvProvincia.FullRowSelect = True
        Me.lvProvincia.GridLines = True
        Me.lvProvincia.HideSelection = False
        Me.lvProvincia.Location = New System.Drawing.Point(8, 5)
        Me.lvProvincia.Name = "lvProvincia"
        Me.lvProvincia.Size = New System.Drawing.Size(961, 433)
        Me.lvProvincia.TabIndex = 92
        Me.lvProvincia.UseCompatibleStateImageBehavior = False
        Me.lvProvincia.View = System.Windows.Forms.View.Details
        '
        'lvcProvincia
        '
        Me.lvcProvincia.Text = ""
        Me.lvcProvincia.Width = 30
        '
        'lvcProvincia_tipo
        '
        Me.lvcProvincia_tipo.Text = "TIPO"
        Me.lvcProvincia_tipo.Width = 0
        '
        'lvcProvincia_nombre
        '
        Me.lvcProvincia_nombre.Text = "PROVINCIA"
        Me.lvcProvincia_nombre.Width = 400
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(0, 670)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(75, 23)
        Me.cmdSalir.TabIndex = 10078
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.TituloFiltroToolStripStatusLabel, Me.ProcesandoToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 508)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
        Me.StatusStrip1.TabIndex = 10134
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
        'frmListados_archivos_proveedores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(984, 532)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmdSalir)
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label19)
        Me.Name = "frmListados_archivos_proveedores"
        Me.Text = "Listado de Proveedores"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.TabPageNoAgrupado.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPageCondicionIVA.ResumeLayout(False)
        Me.TabPageProvincia.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents PantallaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImpresoraToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExcelToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents SeleccionarTodoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeseleccionarTodoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents TabPageNoAgrupado As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPageCondicionIVA As System.Windows.Forms.TabPage
    Friend WithEvents lvCondicion_iva As System.Windows.Forms.ListView
    Friend WithEvents lvc As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcTipo As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcDescripcion As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPageProvincia As System.Windows.Forms.TabPage
    Friend WithEvents lvProvincia As System.Windows.Forms.ListView
    Friend WithEvents lvcProvincia As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcProvincia_tipo As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcProvincia_nombre As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents SaveDlg As System.Windows.Forms.SaveFileDialog
    Friend WithEvents BuscarToolStripDropDownButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TituloFiltroToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProcesandoToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
End Class
