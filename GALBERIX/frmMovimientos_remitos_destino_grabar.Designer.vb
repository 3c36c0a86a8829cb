<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_remitos_destino_grabar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_remitos_destino_grabar))
        Me.txtDescripcion_centro_costos = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCodigo_centro_costos = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ImporteGastoToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CantidadExcedenteToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdIgnorar = New System.Windows.Forms.Button()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdBuscar_centro_costos = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDescripcion_centro_costos
        '
        Me.txtDescripcion_centro_costos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion_centro_costos.BackColor = System.Drawing.Color.Transparent
        Me.txtDescripcion_centro_costos.Location = New System.Drawing.Point(248, 73)
        Me.txtDescripcion_centro_costos.Name = "txtDescripcion_centro_costos"
        Me.txtDescripcion_centro_costos.Size = New System.Drawing.Size(372, 20)
        Me.txtDescripcion_centro_costos.TabIndex = 10259
        Me.txtDescripcion_centro_costos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(15, 77)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 13)
        Me.Label8.TabIndex = 10258
        Me.Label8.Text = "CENTRO DE COSTO"
        '
        'txtCodigo_centro_costos
        '
        Me.txtCodigo_centro_costos.Location = New System.Drawing.Point(131, 73)
        Me.txtCodigo_centro_costos.MaxLength = 14
        Me.txtCodigo_centro_costos.Name = "txtCodigo_centro_costos"
        Me.txtCodigo_centro_costos.Size = New System.Drawing.Size(79, 20)
        Me.txtCodigo_centro_costos.TabIndex = 4
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.ImporteGastoToolStripStatusLabel1, Me.CantidadExcedenteToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 249)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(629, 24)
        Me.StatusStrip1.TabIndex = 10262
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(74, 19)
        Me.ToolStripStatusLabel2.Text = "ESC -> Salir  "
        '
        'ImporteGastoToolStripStatusLabel1
        '
        Me.ImporteGastoToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ImporteGastoToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ImporteGastoToolStripStatusLabel1.Name = "ImporteGastoToolStripStatusLabel1"
        Me.ImporteGastoToolStripStatusLabel1.Size = New System.Drawing.Size(129, 19)
        Me.ImporteGastoToolStripStatusLabel1.Text = "IMPORTE DEL GASTO: "
        '
        'CantidadExcedenteToolStripStatusLabel1
        '
        Me.CantidadExcedenteToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.CantidadExcedenteToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.CantidadExcedenteToolStripStatusLabel1.Name = "CantidadExcedenteToolStripStatusLabel1"
        Me.CantidadExcedenteToolStripStatusLabel1.Size = New System.Drawing.Size(142, 19)
        Me.CantidadExcedenteToolStripStatusLabel1.Text = "CANTIDAD EXCEDENTE: "
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdIgnorar)
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 202)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(629, 47)
        Me.Panel1.TabIndex = 10263
        '
        'cmdIgnorar
        '
        Me.cmdIgnorar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdIgnorar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIgnorar.Location = New System.Drawing.Point(388, 10)
        Me.cmdIgnorar.Name = "cmdIgnorar"
        Me.cmdIgnorar.Size = New System.Drawing.Size(114, 28)
        Me.cmdIgnorar.TabIndex = 11
        Me.cmdIgnorar.Text = "&Ignorar y continuar"
        Me.cmdIgnorar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdIgnorar.UseVisualStyleBackColor = True
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(506, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(114, 28)
        Me.cmdCancelar.TabIndex = 12
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAceptar.Location = New System.Drawing.Point(270, 10)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(114, 28)
        Me.cmdAceptar.TabIndex = 10
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(15, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(605, 27)
        Me.Label1.TabIndex = 10264
        Me.Label1.Text = "Indicar el destino del gasto"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(15, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(605, 20)
        Me.Label5.TabIndex = 10286
        Me.Label5.Text = "Destino"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBuscar_centro_costos
        '
        Me.cmdBuscar_centro_costos.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscar_centro_costos.BackgroundImage = CType(resources.GetObject("cmdBuscar_centro_costos.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscar_centro_costos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscar_centro_costos.FlatAppearance.BorderSize = 0
        Me.cmdBuscar_centro_costos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar_centro_costos.ImageKey = "(ninguno)"
        Me.cmdBuscar_centro_costos.Location = New System.Drawing.Point(216, 74)
        Me.cmdBuscar_centro_costos.Name = "cmdBuscar_centro_costos"
        Me.cmdBuscar_centro_costos.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_centro_costos.TabIndex = 10257
        Me.cmdBuscar_centro_costos.TabStop = False
        Me.cmdBuscar_centro_costos.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(18, 140)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(602, 55)
        Me.Label2.TabIndex = 10287
        Me.Label2.Text = "Esta ventana le permite establecer el destino del asiento de costos en caso que t" &
    "odos los productos del comprobante queden afectados a un único destino."
        '
        'frmMovimientos_remitos_destino_grabar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(629, 273)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtDescripcion_centro_costos)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmdBuscar_centro_costos)
        Me.Controls.Add(Me.txtCodigo_centro_costos)
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_remitos_destino_grabar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Destino del costo"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDescripcion_centro_costos As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscar_centro_costos As System.Windows.Forms.Button
    Friend WithEvents txtCodigo_centro_costos As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtImporte As System.Windows.Forms.TextBox
    Friend WithEvents ImporteGastoToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CantidadExcedenteToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmdIgnorar As Button
    Friend WithEvents Label2 As Label
End Class
