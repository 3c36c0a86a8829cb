<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHerramientas_impresoras_epson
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHerramientas_impresoras_epson))
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.SolicitiarEstadoToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.CancelarTodoToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.AbrirTiqueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AbrirFacturaAToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AbrirFacturaBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.TiqueFacturaBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TiqueNotaDeDébitoAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip
        Me.LeerEncabezadosToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.EncabezadosToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.CierreZToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.CierreXToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.dg = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.AbrirPuertoToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip
        Me.ConsultaZToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip2.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SolicitiarEstadoToolStripButton1, Me.ToolStripSeparator7, Me.CancelarTodoToolStripButton2, Me.ToolStripSeparator6, Me.ToolStripButton1})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'SolicitiarEstadoToolStripButton1
        '
        Me.SolicitiarEstadoToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SolicitiarEstadoToolStripButton1.Image = CType(resources.GetObject("SolicitiarEstadoToolStripButton1.Image"), System.Drawing.Image)
        Me.SolicitiarEstadoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SolicitiarEstadoToolStripButton1.Name = "SolicitiarEstadoToolStripButton1"
        Me.SolicitiarEstadoToolStripButton1.Size = New System.Drawing.Size(123, 22)
        Me.SolicitiarEstadoToolStripButton1.Text = "&Solicitud de estado ..."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'CancelarTodoToolStripButton2
        '
        Me.CancelarTodoToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CancelarTodoToolStripButton2.Image = CType(resources.GetObject("CancelarTodoToolStripButton2.Image"), System.Drawing.Image)
        Me.CancelarTodoToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CancelarTodoToolStripButton2.Name = "CancelarTodoToolStripButton2"
        Me.CancelarTodoToolStripButton2.Size = New System.Drawing.Size(97, 22)
        Me.CancelarTodoToolStripButton2.Text = "Cancelar todo ..."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AbrirTiqueToolStripMenuItem, Me.AbrirFacturaAToolStripMenuItem1, Me.AbrirFacturaBToolStripMenuItem, Me.ToolStripMenuItem2, Me.TiqueFacturaBToolStripMenuItem, Me.TiqueNotaDeDébitoAToolStripMenuItem})
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(123, 22)
        Me.ToolStripButton1.Text = "Abrir Comprobante"
        '
        'AbrirTiqueToolStripMenuItem
        '
        Me.AbrirTiqueToolStripMenuItem.Name = "AbrirTiqueToolStripMenuItem"
        Me.AbrirTiqueToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.AbrirTiqueToolStripMenuItem.Text = "&Abrir Tique"
        '
        'AbrirFacturaAToolStripMenuItem1
        '
        Me.AbrirFacturaAToolStripMenuItem1.Name = "AbrirFacturaAToolStripMenuItem1"
        Me.AbrirFacturaAToolStripMenuItem1.Size = New System.Drawing.Size(198, 22)
        Me.AbrirFacturaAToolStripMenuItem1.Text = "Factura A"
        '
        'AbrirFacturaBToolStripMenuItem
        '
        Me.AbrirFacturaBToolStripMenuItem.Name = "AbrirFacturaBToolStripMenuItem"
        Me.AbrirFacturaBToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.AbrirFacturaBToolStripMenuItem.Text = "Factura B"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(198, 22)
        Me.ToolStripMenuItem2.Text = "Tique Factura A"
        '
        'TiqueFacturaBToolStripMenuItem
        '
        Me.TiqueFacturaBToolStripMenuItem.Name = "TiqueFacturaBToolStripMenuItem"
        Me.TiqueFacturaBToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.TiqueFacturaBToolStripMenuItem.Text = "Tique Factura B"
        '
        'TiqueNotaDeDébitoAToolStripMenuItem
        '
        Me.TiqueNotaDeDébitoAToolStripMenuItem.Name = "TiqueNotaDeDébitoAToolStripMenuItem"
        Me.TiqueNotaDeDébitoAToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.TiqueNotaDeDébitoAToolStripMenuItem.Text = "Tique Nota de Débito A"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.AutoSize = False
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LeerEncabezadosToolStripButton1, Me.ToolStripSeparator4, Me.EncabezadosToolStripButton1, Me.ToolStripSeparator2, Me.CierreZToolStripButton1, Me.ToolStripSeparator3, Me.CierreXToolStripButton1, Me.ToolStripSeparator5})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 50)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip3.TabIndex = 2
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'LeerEncabezadosToolStripButton1
        '
        Me.LeerEncabezadosToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.LeerEncabezadosToolStripButton1.Image = CType(resources.GetObject("LeerEncabezadosToolStripButton1.Image"), System.Drawing.Image)
        Me.LeerEncabezadosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LeerEncabezadosToolStripButton1.Name = "LeerEncabezadosToolStripButton1"
        Me.LeerEncabezadosToolStripButton1.Size = New System.Drawing.Size(104, 22)
        Me.LeerEncabezadosToolStripButton1.Text = "&Leer encabezados"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'EncabezadosToolStripButton1
        '
        Me.EncabezadosToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.EncabezadosToolStripButton1.Image = CType(resources.GetObject("EncabezadosToolStripButton1.Image"), System.Drawing.Image)
        Me.EncabezadosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EncabezadosToolStripButton1.Name = "EncabezadosToolStripButton1"
        Me.EncabezadosToolStripButton1.Size = New System.Drawing.Size(135, 22)
        Me.EncabezadosToolStripButton1.Text = "&Establecer encabezados"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'CierreZToolStripButton1
        '
        Me.CierreZToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CierreZToolStripButton1.Image = CType(resources.GetObject("CierreZToolStripButton1.Image"), System.Drawing.Image)
        Me.CierreZToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CierreZToolStripButton1.Name = "CierreZToolStripButton1"
        Me.CierreZToolStripButton1.Size = New System.Drawing.Size(52, 22)
        Me.CierreZToolStripButton1.Text = "Cierre Z"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'CierreXToolStripButton1
        '
        Me.CierreXToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CierreXToolStripButton1.Image = CType(resources.GetObject("CierreXToolStripButton1.Image"), System.Drawing.Image)
        Me.CierreXToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CierreXToolStripButton1.Name = "CierreXToolStripButton1"
        Me.CierreXToolStripButton1.Size = New System.Drawing.Size(52, 22)
        Me.CierreXToolStripButton1.Text = "Cierre X"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.dg.Location = New System.Drawing.Point(0, 103)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.Size = New System.Drawing.Size(984, 460)
        Me.dg.TabIndex = 3
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "CAMPO"
        Me.Column1.HeaderText = "CAMPO"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "RESPUESTA"
        Me.Column2.HeaderText = "RESPUESTA"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 300
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AbrirPuertoToolStripButton1, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'AbrirPuertoToolStripButton1
        '
        Me.AbrirPuertoToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AbrirPuertoToolStripButton1.Image = CType(resources.GetObject("AbrirPuertoToolStripButton1.Image"), System.Drawing.Image)
        Me.AbrirPuertoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AbrirPuertoToolStripButton1.Name = "AbrirPuertoToolStripButton1"
        Me.AbrirPuertoToolStripButton1.Size = New System.Drawing.Size(87, 22)
        Me.AbrirPuertoToolStripButton1.Text = "Abrir puerto ..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStrip4
        '
        Me.ToolStrip4.AutoSize = False
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConsultaZToolStripButton2, Me.ToolStripSeparator11, Me.ToolStripButton6})
        Me.ToolStrip4.Location = New System.Drawing.Point(0, 75)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip4.TabIndex = 6
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'ConsultaZToolStripButton2
        '
        Me.ConsultaZToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ConsultaZToolStripButton2.Image = CType(resources.GetObject("ConsultaZToolStripButton2.Image"), System.Drawing.Image)
        Me.ConsultaZToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ConsultaZToolStripButton2.Name = "ConsultaZToolStripButton2"
        Me.ConsultaZToolStripButton2.Size = New System.Drawing.Size(68, 22)
        Me.ConsultaZToolStripButton2.Text = "&Consulta Z"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripButton6.Text = "&Salir                   "
        '
        'frmHerramientas_impresoras_epson
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(984, 561)
        Me.Controls.Add(Me.ToolStrip4)
        Me.Controls.Add(Me.ToolStrip3)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.dg)
        Me.MinimizeBox = False
        Me.Name = "frmHerramientas_impresoras_epson"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Herramienta para impresoras EPSON"
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents CancelarTodoToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SolicitiarEstadoToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents EncabezadosToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CierreZToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CierreXToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents AbrirPuertoToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LeerEncabezadosToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AbrirTiqueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbrirFacturaAToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbrirFacturaBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiqueFacturaBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiqueNotaDeDébitoAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents ConsultaZToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
End Class
