<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_compras_conceptos_gastos_grabar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_compras_conceptos_gastos_grabar))
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdGrabar = New System.Windows.Forms.Button()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.txtLongitud_descripcion = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTipo_porcentaje_iva = New System.Windows.Forms.ComboBox()
        Me.txtTipo_credito_fiscal_iva = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtUnidad_medida = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCodigo_imputacion = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDescripcion_cuenta_costos = New System.Windows.Forms.Label()
        Me.cmdBuscarCuentaCostos = New System.Windows.Forms.Button()
        Me.txtCodigo_cuenta_costos = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdBuscarCodigoCuenta = New System.Windows.Forms.Button()
        Me.txtDescripcion_imputacion = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(126, 15)
        Me.txtCodigo.MaxLength = 12
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "DESCRIPCION"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(8, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "CODIGO"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Location = New System.Drawing.Point(126, 44)
        Me.txtDescripcion.MaxLength = 255
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescripcion.Size = New System.Drawing.Size(465, 77)
        Me.txtDescripcion.TabIndex = 1
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 398)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(664, 24)
        Me.StatusStrip1.TabIndex = 10071
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 19)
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
        Me.Panel1.Location = New System.Drawing.Point(0, 351)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(664, 47)
        Me.Panel1.TabIndex = 10072
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(541, 10)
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
        Me.cmdGrabar.Location = New System.Drawing.Point(430, 10)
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
        Me.txtTitulo.Size = New System.Drawing.Size(664, 30)
        Me.txtTitulo.TabIndex = 10108
        Me.txtTitulo.Text = "CONCEPTO DE GASTO"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLongitud_descripcion
        '
        Me.txtLongitud_descripcion.Location = New System.Drawing.Point(472, 21)
        Me.txtLongitud_descripcion.Name = "txtLongitud_descripcion"
        Me.txtLongitud_descripcion.Size = New System.Drawing.Size(116, 20)
        Me.txtLongitud_descripcion.TabIndex = 10109
        Me.txtLongitud_descripcion.Text = "0/255"
        Me.txtLongitud_descripcion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(10, 183)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 10110
        Me.Label4.Text = "IVA"
        '
        'txtTipo_porcentaje_iva
        '
        Me.txtTipo_porcentaje_iva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_porcentaje_iva.FormattingEnabled = True
        Me.txtTipo_porcentaje_iva.Location = New System.Drawing.Point(126, 180)
        Me.txtTipo_porcentaje_iva.Name = "txtTipo_porcentaje_iva"
        Me.txtTipo_porcentaje_iva.Size = New System.Drawing.Size(465, 21)
        Me.txtTipo_porcentaje_iva.TabIndex = 4
        '
        'txtTipo_credito_fiscal_iva
        '
        Me.txtTipo_credito_fiscal_iva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_credito_fiscal_iva.FormattingEnabled = True
        Me.txtTipo_credito_fiscal_iva.Location = New System.Drawing.Point(126, 207)
        Me.txtTipo_credito_fiscal_iva.Name = "txtTipo_credito_fiscal_iva"
        Me.txtTipo_credito_fiscal_iva.Size = New System.Drawing.Size(465, 21)
        Me.txtTipo_credito_fiscal_iva.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(10, 210)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 13)
        Me.Label3.TabIndex = 10112
        Me.Label3.Text = "TIPO CREDITO FISC."
        '
        'txtUnidad_medida
        '
        Me.txtUnidad_medida.Location = New System.Drawing.Point(126, 141)
        Me.txtUnidad_medida.MaxLength = 15
        Me.txtUnidad_medida.Name = "txtUnidad_medida"
        Me.txtUnidad_medida.Size = New System.Drawing.Size(465, 20)
        Me.txtUnidad_medida.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 144)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 13)
        Me.Label7.TabIndex = 10115
        Me.Label7.Text = "UNIDAD DE MEDIDA"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(7, 33)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(646, 278)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtCodigo)
        Me.TabPage1.Controls.Add(Me.txtUnidad_medida)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtTipo_credito_fiscal_iva)
        Me.TabPage1.Controls.Add(Me.txtDescripcion)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtLongitud_descripcion)
        Me.TabPage1.Controls.Add(Me.txtTipo_porcentaje_iva)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(638, 252)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtDescripcion_imputacion)
        Me.TabPage2.Controls.Add(Me.cmdBuscarCodigoCuenta)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.txtCodigo_imputacion)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(638, 252)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Imputación contable"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Location = New System.Drawing.Point(10, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(600, 23)
        Me.Label9.TabIndex = 10244
        Me.Label9.Text = "Código de cuenta contable. Será necesario si utiliza el módulo de generar asiento" & _
            "s contables."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigo_imputacion
        '
        Me.txtCodigo_imputacion.Location = New System.Drawing.Point(83, 56)
        Me.txtCodigo_imputacion.MaxLength = 12
        Me.txtCodigo_imputacion.Name = "txtCodigo_imputacion"
        Me.txtCodigo_imputacion.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_imputacion.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(13, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "CODIGO"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.txtDescripcion_cuenta_costos)
        Me.TabPage3.Controls.Add(Me.cmdBuscarCuentaCostos)
        Me.TabPage3.Controls.Add(Me.txtCodigo_cuenta_costos)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(638, 252)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Cuenta de costos"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Location = New System.Drawing.Point(10, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(614, 23)
        Me.Label8.TabIndex = 10243
        Me.Label8.Text = "Código de cuenta de costos"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescripcion_cuenta_costos
        '
        Me.txtDescripcion_cuenta_costos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion_cuenta_costos.Location = New System.Drawing.Point(223, 54)
        Me.txtDescripcion_cuenta_costos.Name = "txtDescripcion_cuenta_costos"
        Me.txtDescripcion_cuenta_costos.Size = New System.Drawing.Size(394, 20)
        Me.txtDescripcion_cuenta_costos.TabIndex = 10242
        Me.txtDescripcion_cuenta_costos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBuscarCuentaCostos
        '
        Me.cmdBuscarCuentaCostos.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCuentaCostos.BackgroundImage = CType(resources.GetObject("cmdBuscarCuentaCostos.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCuentaCostos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCuentaCostos.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCuentaCostos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCuentaCostos.ImageKey = "(ninguno)"
        Me.cmdBuscarCuentaCostos.Location = New System.Drawing.Point(194, 56)
        Me.cmdBuscarCuentaCostos.Name = "cmdBuscarCuentaCostos"
        Me.cmdBuscarCuentaCostos.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCuentaCostos.TabIndex = 10241
        Me.cmdBuscarCuentaCostos.TabStop = False
        Me.cmdBuscarCuentaCostos.UseVisualStyleBackColor = False
        '
        'txtCodigo_cuenta_costos
        '
        Me.txtCodigo_cuenta_costos.Location = New System.Drawing.Point(84, 54)
        Me.txtCodigo_cuenta_costos.MaxLength = 12
        Me.txtCodigo_cuenta_costos.Name = "txtCodigo_cuenta_costos"
        Me.txtCodigo_cuenta_costos.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_cuenta_costos.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(14, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "CODIGO"
        '
        'cmdBuscarCodigoCuenta
        '
        Me.cmdBuscarCodigoCuenta.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCodigoCuenta.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscarCodigoCuenta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCodigoCuenta.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCodigoCuenta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCodigoCuenta.ImageKey = "(ninguno)"
        Me.cmdBuscarCodigoCuenta.Location = New System.Drawing.Point(189, 56)
        Me.cmdBuscarCodigoCuenta.Name = "cmdBuscarCodigoCuenta"
        Me.cmdBuscarCodigoCuenta.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCodigoCuenta.TabIndex = 10245
        Me.cmdBuscarCodigoCuenta.TabStop = False
        Me.cmdBuscarCodigoCuenta.UseVisualStyleBackColor = False
        '
        'txtDescripcion_imputacion
        '
        Me.txtDescripcion_imputacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion_imputacion.Location = New System.Drawing.Point(216, 56)
        Me.txtDescripcion_imputacion.Name = "txtDescripcion_imputacion"
        Me.txtDescripcion_imputacion.Size = New System.Drawing.Size(394, 20)
        Me.txtDescripcion_imputacion.TabIndex = 10246
        Me.txtDescripcion_imputacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmArchivos_compras_conceptos_gastos_grabar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(664, 422)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmArchivos_compras_conceptos_gastos_grabar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Concepto de gasto"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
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
    Friend WithEvents txtLongitud_descripcion As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_porcentaje_iva As System.Windows.Forms.ComboBox
    Friend WithEvents txtTipo_credito_fiscal_iva As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUnidad_medida As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtCodigo_imputacion As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtCodigo_cuenta_costos As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion_cuenta_costos As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarCuentaCostos As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarCodigoCuenta As System.Windows.Forms.Button
    Friend WithEvents txtDescripcion_imputacion As System.Windows.Forms.Label
End Class
