<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_familias_grabar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_familias_grabar))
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtDescripcion_actividad_tipo2 = New System.Windows.Forms.Label()
        Me.txtDescripcion_actividad_tipo1 = New System.Windows.Forms.Label()
        Me.cmdBuscar_actividad_tipo2 = New System.Windows.Forms.Button()
        Me.cmdBuscar_actividad_tipo1 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCodigo_actividad_tipo2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCodigo_actividad_tipo1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TabPageCostos = New System.Windows.Forms.TabPage()
        Me.txtDescripcion_cuenta_costos = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtCodigo_cuenta_costos = New System.Windows.Forms.TextBox()
        Me.cmdBuscarCuentaCostos = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TabPageImputacionContable = New System.Windows.Forms.TabPage()
        Me.cmdBuscar_codigo_cuenta_compras = New System.Windows.Forms.Button()
        Me.cmdBuscar_codigo_cuenta_ventas = New System.Windows.Forms.Button()
        Me.txtCodigo_imputacion_compras = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCodigo_imputacion_ventas = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPageCostos.SuspendLayout()
        Me.TabPageImputacionContable.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(125, 19)
        Me.txtCodigo.MaxLength = 12
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(6, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "DESCRIPCION"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "CODIGO"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.Location = New System.Drawing.Point(125, 48)
        Me.txtDescripcion.MaxLength = 30
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescripcion.Size = New System.Drawing.Size(494, 20)
        Me.txtDescripcion.TabIndex = 1
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 422)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(662, 24)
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
        Me.Panel1.Location = New System.Drawing.Point(0, 375)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(662, 47)
        Me.Panel1.TabIndex = 10072
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(539, 10)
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
        Me.cmdGrabar.Location = New System.Drawing.Point(428, 10)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(105, 28)
        Me.cmdGrabar.TabIndex = 10
        Me.cmdGrabar.Text = "&Grabar"
        Me.cmdGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrabar.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPageCostos)
        Me.TabControl1.Controls.Add(Me.TabPageImputacionContable)
        Me.TabControl1.Location = New System.Drawing.Point(7, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(637, 347)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtDescripcion_actividad_tipo2)
        Me.TabPage1.Controls.Add(Me.txtDescripcion_actividad_tipo1)
        Me.TabPage1.Controls.Add(Me.cmdBuscar_actividad_tipo2)
        Me.TabPage1.Controls.Add(Me.cmdBuscar_actividad_tipo1)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtCodigo_actividad_tipo2)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.txtCodigo_actividad_tipo1)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.txtCodigo)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtDescripcion)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(629, 321)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtDescripcion_actividad_tipo2
        '
        Me.txtDescripcion_actividad_tipo2.Location = New System.Drawing.Point(258, 260)
        Me.txtDescripcion_actividad_tipo2.Name = "txtDescripcion_actividad_tipo2"
        Me.txtDescripcion_actividad_tipo2.Size = New System.Drawing.Size(362, 39)
        Me.txtDescripcion_actividad_tipo2.TabIndex = 10202
        '
        'txtDescripcion_actividad_tipo1
        '
        Me.txtDescripcion_actividad_tipo1.Location = New System.Drawing.Point(257, 186)
        Me.txtDescripcion_actividad_tipo1.Name = "txtDescripcion_actividad_tipo1"
        Me.txtDescripcion_actividad_tipo1.Size = New System.Drawing.Size(362, 39)
        Me.txtDescripcion_actividad_tipo1.TabIndex = 10201
        '
        'cmdBuscar_actividad_tipo2
        '
        Me.cmdBuscar_actividad_tipo2.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscar_actividad_tipo2.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscar_actividad_tipo2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscar_actividad_tipo2.FlatAppearance.BorderSize = 0
        Me.cmdBuscar_actividad_tipo2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar_actividad_tipo2.ImageKey = "CP 09.ico"
        Me.cmdBuscar_actividad_tipo2.Location = New System.Drawing.Point(231, 260)
        Me.cmdBuscar_actividad_tipo2.Name = "cmdBuscar_actividad_tipo2"
        Me.cmdBuscar_actividad_tipo2.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_actividad_tipo2.TabIndex = 10200
        Me.cmdBuscar_actividad_tipo2.TabStop = False
        Me.cmdBuscar_actividad_tipo2.UseVisualStyleBackColor = False
        '
        'cmdBuscar_actividad_tipo1
        '
        Me.cmdBuscar_actividad_tipo1.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscar_actividad_tipo1.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscar_actividad_tipo1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscar_actividad_tipo1.FlatAppearance.BorderSize = 0
        Me.cmdBuscar_actividad_tipo1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar_actividad_tipo1.ImageKey = "CP 09.ico"
        Me.cmdBuscar_actividad_tipo1.Location = New System.Drawing.Point(231, 186)
        Me.cmdBuscar_actividad_tipo1.Name = "cmdBuscar_actividad_tipo1"
        Me.cmdBuscar_actividad_tipo1.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_actividad_tipo1.TabIndex = 10199
        Me.cmdBuscar_actividad_tipo1.TabStop = False
        Me.cmdBuscar_actividad_tipo1.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 233)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(250, 13)
        Me.Label9.TabIndex = 10198
        Me.Label9.Text = "Mayorista o igual que la tipo 1 si no hay distinciones"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(255, 13)
        Me.Label8.TabIndex = 10197
        Me.Label8.Text = "El código para minoristas u otras con actividad única"
        '
        'txtCodigo_actividad_tipo2
        '
        Me.txtCodigo_actividad_tipo2.Location = New System.Drawing.Point(125, 258)
        Me.txtCodigo_actividad_tipo2.MaxLength = 12
        Me.txtCodigo_actividad_tipo2.Name = "txtCodigo_actividad_tipo2"
        Me.txtCodigo_actividad_tipo2.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_actividad_tipo2.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(16, 260)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 10196
        Me.Label6.Text = "TIPO 2"
        '
        'txtCodigo_actividad_tipo1
        '
        Me.txtCodigo_actividad_tipo1.Location = New System.Drawing.Point(125, 186)
        Me.txtCodigo_actividad_tipo1.MaxLength = 12
        Me.txtCodigo_actividad_tipo1.Name = "txtCodigo_actividad_tipo1"
        Me.txtCodigo_actividad_tipo1.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_actividad_tipo1.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(16, 188)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 10194
        Me.Label7.Text = "TIPO 1"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(9, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(610, 41)
        Me.Label5.TabIndex = 10192
        Me.Label5.Text = "Identifique el código de actividad atribuible a cada tipo de operación. Si la act" & _
    "ividad es única puede repetirla en ambos renglones."
        '
        'Label45
        '
        Me.Label45.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.BackColor = System.Drawing.SystemColors.Control
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(6, 81)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(614, 25)
        Me.Label45.TabIndex = 10190
        Me.Label45.Text = "Código de actividad condicional"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageCostos
        '
        Me.TabPageCostos.Controls.Add(Me.txtDescripcion_cuenta_costos)
        Me.TabPageCostos.Controls.Add(Me.Label33)
        Me.TabPageCostos.Controls.Add(Me.txtCodigo_cuenta_costos)
        Me.TabPageCostos.Controls.Add(Me.cmdBuscarCuentaCostos)
        Me.TabPageCostos.Controls.Add(Me.Label14)
        Me.TabPageCostos.Controls.Add(Me.Label32)
        Me.TabPageCostos.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCostos.Name = "TabPageCostos"
        Me.TabPageCostos.Size = New System.Drawing.Size(629, 321)
        Me.TabPageCostos.TabIndex = 2
        Me.TabPageCostos.Text = "Costos"
        Me.TabPageCostos.UseVisualStyleBackColor = True
        '
        'txtDescripcion_cuenta_costos
        '
        Me.txtDescripcion_cuenta_costos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion_cuenta_costos.Location = New System.Drawing.Point(219, 79)
        Me.txtDescripcion_cuenta_costos.Name = "txtDescripcion_cuenta_costos"
        Me.txtDescripcion_cuenta_costos.Size = New System.Drawing.Size(394, 20)
        Me.txtDescripcion_cuenta_costos.TabIndex = 10257
        Me.txtDescripcion_cuenta_costos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(10, 82)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(49, 13)
        Me.Label33.TabIndex = 10255
        Me.Label33.Text = "CODIGO"
        '
        'txtCodigo_cuenta_costos
        '
        Me.txtCodigo_cuenta_costos.Location = New System.Drawing.Point(80, 79)
        Me.txtCodigo_cuenta_costos.MaxLength = 12
        Me.txtCodigo_cuenta_costos.Name = "txtCodigo_cuenta_costos"
        Me.txtCodigo_cuenta_costos.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_cuenta_costos.TabIndex = 10254
        '
        'cmdBuscarCuentaCostos
        '
        Me.cmdBuscarCuentaCostos.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCuentaCostos.BackgroundImage = CType(resources.GetObject("cmdBuscarCuentaCostos.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCuentaCostos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCuentaCostos.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCuentaCostos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCuentaCostos.ImageKey = "(ninguno)"
        Me.cmdBuscarCuentaCostos.Location = New System.Drawing.Point(190, 81)
        Me.cmdBuscarCuentaCostos.Name = "cmdBuscarCuentaCostos"
        Me.cmdBuscarCuentaCostos.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCuentaCostos.TabIndex = 10256
        Me.cmdBuscarCuentaCostos.TabStop = False
        Me.cmdBuscarCuentaCostos.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(5, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(621, 36)
        Me.Label14.TabIndex = 10253
        Me.Label14.Text = resources.GetString("Label14.Text")
        '
        'Label32
        '
        Me.Label32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Location = New System.Drawing.Point(3, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(623, 23)
        Me.Label32.TabIndex = 10250
        Me.Label32.Text = "Código de cuenta de costos"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageImputacionContable
        '
        Me.TabPageImputacionContable.Controls.Add(Me.cmdBuscar_codigo_cuenta_compras)
        Me.TabPageImputacionContable.Controls.Add(Me.cmdBuscar_codigo_cuenta_ventas)
        Me.TabPageImputacionContable.Controls.Add(Me.txtCodigo_imputacion_compras)
        Me.TabPageImputacionContable.Controls.Add(Me.Label4)
        Me.TabPageImputacionContable.Controls.Add(Me.txtCodigo_imputacion_ventas)
        Me.TabPageImputacionContable.Controls.Add(Me.Label3)
        Me.TabPageImputacionContable.Location = New System.Drawing.Point(4, 22)
        Me.TabPageImputacionContable.Name = "TabPageImputacionContable"
        Me.TabPageImputacionContable.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageImputacionContable.Size = New System.Drawing.Size(629, 321)
        Me.TabPageImputacionContable.TabIndex = 1
        Me.TabPageImputacionContable.Text = "Imputación contable"
        Me.TabPageImputacionContable.UseVisualStyleBackColor = True
        '
        'cmdBuscar_codigo_cuenta_compras
        '
        Me.cmdBuscar_codigo_cuenta_compras.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscar_codigo_cuenta_compras.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscar_codigo_cuenta_compras.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscar_codigo_cuenta_compras.FlatAppearance.BorderSize = 0
        Me.cmdBuscar_codigo_cuenta_compras.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar_codigo_cuenta_compras.ImageKey = "CP 09.ico"
        Me.cmdBuscar_codigo_cuenta_compras.Location = New System.Drawing.Point(234, 56)
        Me.cmdBuscar_codigo_cuenta_compras.Name = "cmdBuscar_codigo_cuenta_compras"
        Me.cmdBuscar_codigo_cuenta_compras.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_codigo_cuenta_compras.TabIndex = 10201
        Me.cmdBuscar_codigo_cuenta_compras.TabStop = False
        Me.cmdBuscar_codigo_cuenta_compras.UseVisualStyleBackColor = False
        '
        'cmdBuscar_codigo_cuenta_ventas
        '
        Me.cmdBuscar_codigo_cuenta_ventas.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscar_codigo_cuenta_ventas.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscar_codigo_cuenta_ventas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscar_codigo_cuenta_ventas.FlatAppearance.BorderSize = 0
        Me.cmdBuscar_codigo_cuenta_ventas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar_codigo_cuenta_ventas.ImageKey = "CP 09.ico"
        Me.cmdBuscar_codigo_cuenta_ventas.Location = New System.Drawing.Point(234, 18)
        Me.cmdBuscar_codigo_cuenta_ventas.Name = "cmdBuscar_codigo_cuenta_ventas"
        Me.cmdBuscar_codigo_cuenta_ventas.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_codigo_cuenta_ventas.TabIndex = 10200
        Me.cmdBuscar_codigo_cuenta_ventas.TabStop = False
        Me.cmdBuscar_codigo_cuenta_ventas.UseVisualStyleBackColor = False
        '
        'txtCodigo_imputacion_compras
        '
        Me.txtCodigo_imputacion_compras.Location = New System.Drawing.Point(128, 54)
        Me.txtCodigo_imputacion_compras.MaxLength = 12
        Me.txtCodigo_imputacion_compras.Name = "txtCodigo_imputacion_compras"
        Me.txtCodigo_imputacion_compras.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_imputacion_compras.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(9, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "CODIGO COMPRAS"
        '
        'txtCodigo_imputacion_ventas
        '
        Me.txtCodigo_imputacion_ventas.Location = New System.Drawing.Point(128, 18)
        Me.txtCodigo_imputacion_ventas.MaxLength = 12
        Me.txtCodigo_imputacion_ventas.Name = "txtCodigo_imputacion_ventas"
        Me.txtCodigo_imputacion_ventas.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_imputacion_ventas.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(9, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "CODIGO VENTAS"
        '
        'frmArchivos_familias_grabar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(662, 446)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmArchivos_familias_grabar"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Familia de Items"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPageCostos.ResumeLayout(False)
        Me.TabPageCostos.PerformLayout()
        Me.TabPageImputacionContable.ResumeLayout(False)
        Me.TabPageImputacionContable.PerformLayout()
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
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPageImputacionContable As System.Windows.Forms.TabPage
    Friend WithEvents txtCodigo_imputacion_ventas As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_imputacion_compras As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_actividad_tipo2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_actividad_tipo1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscar_actividad_tipo2 As System.Windows.Forms.Button
    Friend WithEvents cmdBuscar_actividad_tipo1 As System.Windows.Forms.Button
    Friend WithEvents txtDescripcion_actividad_tipo2 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion_actividad_tipo1 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscar_codigo_cuenta_compras As System.Windows.Forms.Button
    Friend WithEvents cmdBuscar_codigo_cuenta_ventas As System.Windows.Forms.Button
    Friend WithEvents TabPageCostos As System.Windows.Forms.TabPage
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion_cuenta_costos As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_cuenta_costos As System.Windows.Forms.TextBox
    Friend WithEvents cmdBuscarCuentaCostos As System.Windows.Forms.Button
End Class
