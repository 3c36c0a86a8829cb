<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ordenes_compra_grabar_items_centros_costo_conceptos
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
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtUnidad_medida = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdBuscarConceptoGasto = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdBuscarCentroCosto = New System.Windows.Forms.Button()
        Me.txtCodigo_centro_costo = New System.Windows.Forms.TextBox()
        Me.txtDescripcion_centro_costo = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        'txtCodigo
        Me.txtCodigo.Location = New System.Drawing.Point(156, 23)
        Me.txtCodigo.MaxLength = 12
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(108, 20)
        Me.txtCodigo.TabIndex = 0
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(14, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "CODIGO"
        'cmdCancelar
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(682, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(105, 28)
        Me.cmdCancelar.TabIndex = 11
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        'cmdAceptar
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAceptar.Location = New System.Drawing.Point(571, 10)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(105, 28)
        Me.cmdAceptar.TabIndex = 10
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        'txtCantidad
        Me.txtCantidad.Location = New System.Drawing.Point(156, 49)
        Me.txtCantidad.MaxLength = 20
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(108, 20)
        Me.txtCantidad.TabIndex = 2
        Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(14, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "CANTIDAD"
        'Panel1
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Location = New System.Drawing.Point(0, 122)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(790, 47)
        Me.Panel1.TabIndex = 19
        'txtUnidad_medida
        Me.txtUnidad_medida.BackColor = System.Drawing.Color.White
        Me.txtUnidad_medida.Location = New System.Drawing.Point(312, 48)
        Me.txtUnidad_medida.Name = "txtUnidad_medida"
        Me.txtUnidad_medida.Size = New System.Drawing.Size(466, 20)
        Me.txtUnidad_medida.TabIndex = 22
        Me.txtUnidad_medida.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'StatusStrip1
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 170)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(790, 22)
        Me.StatusStrip1.TabIndex = 33
        Me.StatusStrip1.Text = "StatusStrip1"
        'ToolStripStatusLabel2
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(74, 17)
        Me.ToolStripStatusLabel2.Text = "ESC -> Salir  "
        'cmdBuscarConceptoGasto
        Me.cmdBuscarConceptoGasto.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarConceptoGasto.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscarConceptoGasto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarConceptoGasto.FlatAppearance.BorderSize = 0
        Me.cmdBuscarConceptoGasto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarConceptoGasto.ImageKey = "CP 09.ico"
        Me.cmdBuscarConceptoGasto.Location = New System.Drawing.Point(271, 23)
        Me.cmdBuscarConceptoGasto.Name = "cmdBuscarConceptoGasto"
        Me.cmdBuscarConceptoGasto.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarConceptoGasto.TabIndex = 12
        Me.cmdBuscarConceptoGasto.TabStop = False
        Me.cmdBuscarConceptoGasto.UseVisualStyleBackColor = False
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(14, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.TabIndex = 10114
        Me.Label1.Text = "CENTRO DE COSTO"
        'cmdBuscarCentroCosto
        Me.cmdBuscarCentroCosto.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCentroCosto.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscarCentroCosto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCentroCosto.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCentroCosto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCentroCosto.ImageKey = "CP 09.ico"
        Me.cmdBuscarCentroCosto.Location = New System.Drawing.Point(271, 77)
        Me.cmdBuscarCentroCosto.Name = "cmdBuscarCentroCosto"
        Me.cmdBuscarCentroCosto.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCentroCosto.TabIndex = 10115
        Me.cmdBuscarCentroCosto.TabStop = False
        Me.cmdBuscarCentroCosto.UseVisualStyleBackColor = False
        'txtCodigo_centro_costo
        Me.txtCodigo_centro_costo.Location = New System.Drawing.Point(156, 75)
        Me.txtCodigo_centro_costo.MaxLength = 12
        Me.txtCodigo_centro_costo.Name = "txtCodigo_centro_costo"
        Me.txtCodigo_centro_costo.Size = New System.Drawing.Size(108, 20)
        Me.txtCodigo_centro_costo.TabIndex = 3
        'txtDescripcion_centro_costo
        Me.txtDescripcion_centro_costo.Location = New System.Drawing.Point(315, 75)
        Me.txtDescripcion_centro_costo.Name = "txtDescripcion_centro_costo"
        Me.txtDescripcion_centro_costo.Size = New System.Drawing.Size(463, 20)
        Me.txtDescripcion_centro_costo.TabIndex = 10117
        Me.txtDescripcion_centro_costo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtDescripcion
        Me.txtDescripcion.Location = New System.Drawing.Point(298, 23)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(480, 20)
        Me.txtDescripcion.TabIndex = 10118
        'frmMovimientos_ordenes_compra_grabar_items_centros_costo_conceptos
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(790, 192)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.txtDescripcion_centro_costo)
        Me.Controls.Add(Me.txtCodigo_centro_costo)
        Me.Controls.Add(Me.cmdBuscarCentroCosto)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtUnidad_medida)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtCantidad)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdBuscarConceptoGasto)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_ordenes_compra_grabar_items_centros_costo_conceptos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Concepto de gasto"
        Me.Panel1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarConceptoGasto As Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtUnidad_medida As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents Label1 As Label
    Friend WithEvents cmdBuscarCentroCosto As Button
    Friend WithEvents txtCodigo_centro_costo As TextBox
    Friend WithEvents txtDescripcion_centro_costo As Label
    Friend WithEvents txtDescripcion As Label
End Class
