<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_archivos_items_listas_precio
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.PantallaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboLista1 = New System.Windows.Forms.ComboBox()
        Me.cboLista2 = New System.Windows.Forms.ComboBox()
        Me.cboLista3 = New System.Windows.Forms.ComboBox()
        Me.cboLista4 = New System.Windows.Forms.ComboBox()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.TabPageNoAgrupado = New System.Windows.Forms.TabPage()
        Me.TabPageFamilia = New System.Windows.Forms.TabPage()
        Me.lvFamilias = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ToolStrip1.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.TabPageFamilia.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PantallaToolStripButton, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(520, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'PantallaToolStripButton
        '
        Me.PantallaToolStripButton.Name = "PantallaToolStripButton"
        Me.PantallaToolStripButton.Size = New System.Drawing.Size(55, 22)
        Me.PantallaToolStripButton.Text = "&Pantalla"
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Size = New System.Drawing.Size(33, 22)
        Me.SalirToolStripButton.Text = "&Salir"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Listas de precios:"
        '
        'cboLista1
        '
        Me.cboLista1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLista1.Location = New System.Drawing.Point(120, 33)
        Me.cboLista1.Name = "cboLista1"
        Me.cboLista1.Size = New System.Drawing.Size(300, 21)
        Me.cboLista1.TabIndex = 2
        '
        'cboLista2
        '
        Me.cboLista2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLista2.Location = New System.Drawing.Point(120, 60)
        Me.cboLista2.Name = "cboLista2"
        Me.cboLista2.Size = New System.Drawing.Size(300, 21)
        Me.cboLista2.TabIndex = 3
        '
        'cboLista3
        '
        Me.cboLista3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLista3.Location = New System.Drawing.Point(120, 87)
        Me.cboLista3.Name = "cboLista3"
        Me.cboLista3.Size = New System.Drawing.Size(300, 21)
        Me.cboLista3.TabIndex = 4
        '
        'cboLista4
        '
        Me.cboLista4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLista4.Location = New System.Drawing.Point(120, 114)
        Me.cboLista4.Name = "cboLista4"
        Me.cboLista4.Size = New System.Drawing.Size(300, 21)
        Me.cboLista4.TabIndex = 5
        '
        'tc
        '
        Me.tc.Controls.Add(Me.TabPageNoAgrupado)
        Me.tc.Controls.Add(Me.TabPageFamilia)
        Me.tc.Location = New System.Drawing.Point(12, 145)
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.Size = New System.Drawing.Size(496, 250)
        Me.tc.TabIndex = 6
        '
        'TabPageNoAgrupado
        '
        Me.TabPageNoAgrupado.Name = "TabPageNoAgrupado"
        Me.TabPageNoAgrupado.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNoAgrupado.Size = New System.Drawing.Size(488, 224)
        Me.TabPageNoAgrupado.TabIndex = 0
        Me.TabPageNoAgrupado.Text = "No agrupado"
        Me.TabPageNoAgrupado.UseVisualStyleBackColor = True
        '
        'TabPageFamilia
        '
        Me.TabPageFamilia.Controls.Add(Me.lvFamilias)
        Me.TabPageFamilia.Name = "TabPageFamilia"
        Me.TabPageFamilia.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageFamilia.Size = New System.Drawing.Size(488, 224)
        Me.TabPageFamilia.TabIndex = 1
        Me.TabPageFamilia.Text = "Por familia"
        Me.TabPageFamilia.UseVisualStyleBackColor = True
        '
        'lvFamilias
        '
        Me.lvFamilias.CheckBoxes = True
        Me.lvFamilias.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvFamilias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvFamilias.FullRowSelect = True
        Me.lvFamilias.Name = "lvFamilias"
        Me.lvFamilias.TabIndex = 0
        Me.lvFamilias.UseCompatibleStateImageBehavior = False
        Me.lvFamilias.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 24
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "CODIGO"
        Me.ColumnHeader2.Width = 80
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "DESCRIPCION"
        Me.ColumnHeader3.Width = 340
        '
        'frmListados_archivos_items_listas_precio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 407)
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.cboLista4)
        Me.Controls.Add(Me.cboLista3)
        Me.Controls.Add(Me.cboLista2)
        Me.Controls.Add(Me.cboLista1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmListados_archivos_items_listas_precio"
        Me.Text = "LISTADOS > ARCHIVOS > Precios por lista de item"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPageFamilia.ResumeLayout(False)
        Me.tc.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents PantallaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboLista1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLista2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLista3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLista4 As System.Windows.Forms.ComboBox
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents TabPageNoAgrupado As System.Windows.Forms.TabPage
    Friend WithEvents TabPageFamilia As System.Windows.Forms.TabPage
    Friend WithEvents lvFamilias As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
End Class
