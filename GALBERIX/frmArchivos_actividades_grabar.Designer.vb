<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_actividades_grabar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_actividades_grabar))
        Me.txtCodigo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDescripcion = New System.Windows.Forms.TextBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdCancelar = New System.Windows.Forms.Button
        Me.cmdGrabar = New System.Windows.Forms.Button
        Me.txtTitulo = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPorcentaje_inscripto = New System.Windows.Forms.TextBox
        Me.txtPorcentaje_cf = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtCodigo_afip = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCodigo_dgr = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmdBuscar_codigo_cuenta_ventas = New System.Windows.Forms.Button
        Me.txtCodigo_imputacion_ventas = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtDescripcion_imputacion_contable = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(125, 40)
        Me.txtCodigo.MaxLength = 10
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(11, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "DESCRIPCION"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(11, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "CODIGO"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Location = New System.Drawing.Point(125, 69)
        Me.txtDescripcion.MaxLength = 120
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(504, 20)
        Me.txtDescripcion.TabIndex = 1
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 460)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(640, 24)
        Me.StatusStrip1.TabIndex = 10071
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(72, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(95, 19)
        Me.ToolStripStatusLabel2.Text = "F12 -> Terminar"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdGrabar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 413)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(640, 47)
        Me.Panel1.TabIndex = 10072
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(524, 8)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(105, 28)
        Me.cmdCancelar.TabIndex = 11
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdGrabar
        '
        Me.cmdGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrabar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrabar.Location = New System.Drawing.Point(413, 8)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(105, 28)
        Me.cmdGrabar.TabIndex = 10
        Me.cmdGrabar.Text = "&Grabar"
        Me.cmdGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrabar.UseVisualStyleBackColor = True
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(640, 30)
        Me.txtTitulo.TabIndex = 10108
        Me.txtTitulo.Text = "ACTIVIDAD"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(12, 222)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 13)
        Me.Label3.TabIndex = 10182
        Me.Label3.Text = "PORCENTAJE INSC."
        '
        'txtPorcentaje_inscripto
        '
        Me.txtPorcentaje_inscripto.Location = New System.Drawing.Point(163, 219)
        Me.txtPorcentaje_inscripto.MaxLength = 255
        Me.txtPorcentaje_inscripto.Name = "txtPorcentaje_inscripto"
        Me.txtPorcentaje_inscripto.Size = New System.Drawing.Size(100, 20)
        Me.txtPorcentaje_inscripto.TabIndex = 4
        '
        'txtPorcentaje_cf
        '
        Me.txtPorcentaje_cf.Location = New System.Drawing.Point(163, 247)
        Me.txtPorcentaje_cf.MaxLength = 255
        Me.txtPorcentaje_cf.Name = "txtPorcentaje_cf"
        Me.txtPorcentaje_cf.Size = New System.Drawing.Size(100, 20)
        Me.txtPorcentaje_cf.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(12, 250)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 10186
        Me.Label5.Text = "% OTROS"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(11, 180)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(617, 23)
        Me.Label12.TabIndex = 10244
        Me.Label12.Text = "Alícuotas de ingresos brutos"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(11, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(292, 23)
        Me.Label6.TabIndex = 10245
        Me.Label6.Text = "CODIGO AFIP"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigo_afip
        '
        Me.txtCodigo_afip.Location = New System.Drawing.Point(125, 145)
        Me.txtCodigo_afip.MaxLength = 10
        Me.txtCodigo_afip.Name = "txtCodigo_afip"
        Me.txtCodigo_afip.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_afip.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(11, 148)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 10247
        Me.Label7.Text = "CODIGO"
        '
        'txtCodigo_dgr
        '
        Me.txtCodigo_dgr.Location = New System.Drawing.Point(452, 145)
        Me.txtCodigo_dgr.MaxLength = 10
        Me.txtCodigo_dgr.Name = "txtCodigo_dgr"
        Me.txtCodigo_dgr.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_dgr.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(338, 148)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 10249
        Me.Label8.Text = "CODIGO"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(338, 108)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(291, 23)
        Me.Label9.TabIndex = 10250
        Me.Label9.Text = "CODIGO DGR"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBuscar_codigo_cuenta_ventas
        '
        Me.cmdBuscar_codigo_cuenta_ventas.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscar_codigo_cuenta_ventas.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscar_codigo_cuenta_ventas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscar_codigo_cuenta_ventas.FlatAppearance.BorderSize = 0
        Me.cmdBuscar_codigo_cuenta_ventas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar_codigo_cuenta_ventas.ImageKey = "CP 09.ico"
        Me.cmdBuscar_codigo_cuenta_ventas.Location = New System.Drawing.Point(269, 361)
        Me.cmdBuscar_codigo_cuenta_ventas.Name = "cmdBuscar_codigo_cuenta_ventas"
        Me.cmdBuscar_codigo_cuenta_ventas.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_codigo_cuenta_ventas.TabIndex = 10253
        Me.cmdBuscar_codigo_cuenta_ventas.TabStop = False
        Me.cmdBuscar_codigo_cuenta_ventas.UseVisualStyleBackColor = False
        '
        'txtCodigo_imputacion_ventas
        '
        Me.txtCodigo_imputacion_ventas.Location = New System.Drawing.Point(163, 361)
        Me.txtCodigo_imputacion_ventas.MaxLength = 12
        Me.txtCodigo_imputacion_ventas.Name = "txtCodigo_imputacion_ventas"
        Me.txtCodigo_imputacion_ventas.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_imputacion_ventas.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(11, 364)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 13)
        Me.Label4.TabIndex = 10252
        Me.Label4.Text = "CODIGO CUENTA"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(11, 285)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(617, 23)
        Me.Label10.TabIndex = 10254
        Me.Label10.Text = "Imputación contable"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescripcion_imputacion_contable
        '
        Me.txtDescripcion_imputacion_contable.Location = New System.Drawing.Point(295, 360)
        Me.txtDescripcion_imputacion_contable.Name = "txtDescripcion_imputacion_contable"
        Me.txtDescripcion_imputacion_contable.Size = New System.Drawing.Size(333, 23)
        Me.txtDescripcion_imputacion_contable.TabIndex = 10255
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(15, 312)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(613, 46)
        Me.Label11.TabIndex = 10256
        Me.Label11.Text = resources.GetString("Label11.Text")
        '
        'frmArchivos_actividades_grabar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(640, 484)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtDescripcion_imputacion_contable)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmdBuscar_codigo_cuenta_ventas)
        Me.Controls.Add(Me.txtCodigo_imputacion_ventas)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtCodigo_dgr)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtCodigo_afip)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtPorcentaje_cf)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPorcentaje_inscripto)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmArchivos_actividades_grabar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Actividad"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdGrabar As System.Windows.Forms.Button
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPorcentaje_inscripto As System.Windows.Forms.TextBox
    Friend WithEvents txtPorcentaje_cf As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_afip As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_dgr As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscar_codigo_cuenta_ventas As System.Windows.Forms.Button
    Friend WithEvents txtCodigo_imputacion_ventas As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion_imputacion_contable As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
