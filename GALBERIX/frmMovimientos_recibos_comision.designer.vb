<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_recibos_comision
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_recibos_comision))
		Me.Label1 = New System.Windows.Forms.Label()
		Me.txtImporte_comision_facturas = New System.Windows.Forms.TextBox()
		Me.txtNumero_proveedor = New System.Windows.Forms.TextBox()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.txtNombre_proveedor = New System.Windows.Forms.Label()
		Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
		Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.txtImporte_adelanto = New System.Windows.Forms.ToolStripStatusLabel()
		Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.txtImporte_imputacion_adelanto = New System.Windows.Forms.ToolStripStatusLabel()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.cmdCancelar = New System.Windows.Forms.Button()
		Me.cmdAceptar = New System.Windows.Forms.Button()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.txtImporte_comision_adelanto = New System.Windows.Forms.TextBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
		Me.PorcentajeSobreAdelantoToolStripButton1 = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.PorcentajeSobreAdelantoNetoToolStripButton1 = New System.Windows.Forms.ToolStripButton()
		Me.Panel2 = New System.Windows.Forms.Panel()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.txtImporte_comision_imputacion_adelanto = New System.Windows.Forms.TextBox()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
		Me.ComoToolStripButton1 = New System.Windows.Forms.ToolStripButton()
		Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
		Me.FacturasToolStripButton1 = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.cmdBuscarProveedor = New System.Windows.Forms.Button()
		Me.StatusStrip1.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.ToolStrip1.SuspendLayout()
		Me.Panel2.SuspendLayout()
		Me.ToolStrip2.SuspendLayout()
		Me.ToolStrip3.SuspendLayout()
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.ForeColor = System.Drawing.Color.Navy
		Me.Label1.Location = New System.Drawing.Point(18, 204)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(56, 13)
		Me.Label1.TabIndex = 10067
		Me.Label1.Text = "IMPORTE"
		'
		'txtImporte_comision_facturas
		'
		Me.txtImporte_comision_facturas.Enabled = False
		Me.txtImporte_comision_facturas.Location = New System.Drawing.Point(160, 199)
		Me.txtImporte_comision_facturas.Name = "txtImporte_comision_facturas"
		Me.txtImporte_comision_facturas.Size = New System.Drawing.Size(108, 20)
		Me.txtImporte_comision_facturas.TabIndex = 10104
		Me.txtImporte_comision_facturas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtNumero_proveedor
		'
		Me.txtNumero_proveedor.Location = New System.Drawing.Point(160, 87)
		Me.txtNumero_proveedor.MaxLength = 10
		Me.txtNumero_proveedor.Name = "txtNumero_proveedor"
		Me.txtNumero_proveedor.Size = New System.Drawing.Size(108, 20)
		Me.txtNumero_proveedor.TabIndex = 10103
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.BackColor = System.Drawing.Color.Transparent
		Me.Label14.ForeColor = System.Drawing.Color.Navy
		Me.Label14.Location = New System.Drawing.Point(18, 91)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(108, 13)
		Me.Label14.TabIndex = 10105
		Me.Label14.Text = "Nº DE PROVEEDOR"
		'
		'txtNombre_proveedor
		'
		Me.txtNombre_proveedor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtNombre_proveedor.Location = New System.Drawing.Point(300, 90)
		Me.txtNombre_proveedor.Name = "txtNombre_proveedor"
		Me.txtNombre_proveedor.Size = New System.Drawing.Size(353, 23)
		Me.txtNombre_proveedor.TabIndex = 10107
		'
		'StatusStrip1
		'
		Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.txtImporte_adelanto, Me.ToolStripStatusLabel3, Me.txtImporte_imputacion_adelanto})
		Me.StatusStrip1.Location = New System.Drawing.Point(0, 496)
		Me.StatusStrip1.Name = "StatusStrip1"
		Me.StatusStrip1.Size = New System.Drawing.Size(656, 24)
		Me.StatusStrip1.TabIndex = 10108
		Me.StatusStrip1.Text = "StatusStrip1"
		'
		'ToolStripStatusLabel1
		'
		Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
		Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
		Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(52, 19)
		Me.ToolStripStatusLabel1.Text = "ESC Salir"
		'
		'ToolStripStatusLabel2
		'
		Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
		Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
		Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
		Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(121, 19)
		Me.ToolStripStatusLabel2.Text = "IMPORTE ADELANTO"
		'
		'txtImporte_adelanto
		'
		Me.txtImporte_adelanto.AutoSize = False
		Me.txtImporte_adelanto.Name = "txtImporte_adelanto"
		Me.txtImporte_adelanto.Size = New System.Drawing.Size(100, 19)
		Me.txtImporte_adelanto.Text = "0.00"
		Me.txtImporte_adelanto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'ToolStripStatusLabel3
		'
		Me.ToolStripStatusLabel3.BackColor = System.Drawing.SystemColors.Control
		Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
		Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
		Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(195, 19)
		Me.ToolStripStatusLabel3.Text = "IMPORTE IMPUTACION ADELANTO"
		'
		'txtImporte_imputacion_adelanto
		'
		Me.txtImporte_imputacion_adelanto.AutoSize = False
		Me.txtImporte_imputacion_adelanto.Name = "txtImporte_imputacion_adelanto"
		Me.txtImporte_imputacion_adelanto.Size = New System.Drawing.Size(100, 19)
		Me.txtImporte_imputacion_adelanto.Text = "0.00"
		Me.txtImporte_imputacion_adelanto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Panel1
		'
		Me.Panel1.BackColor = System.Drawing.SystemColors.Control
		Me.Panel1.Controls.Add(Me.cmdCancelar)
		Me.Panel1.Controls.Add(Me.cmdAceptar)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Panel1.Location = New System.Drawing.Point(0, 449)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(656, 47)
		Me.Panel1.TabIndex = 10150
		'
		'cmdCancelar
		'
		Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancelar.Location = New System.Drawing.Point(548, 10)
		Me.cmdCancelar.Name = "cmdCancelar"
		Me.cmdCancelar.Size = New System.Drawing.Size(105, 28)
		Me.cmdCancelar.TabIndex = 11
		Me.cmdCancelar.Text = "&Cancelar"
		Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdCancelar.UseVisualStyleBackColor = True
		'
		'cmdAceptar
		'
		Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdAceptar.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAceptar.Location = New System.Drawing.Point(437, 10)
		Me.cmdAceptar.Name = "cmdAceptar"
		Me.cmdAceptar.Size = New System.Drawing.Size(105, 28)
		Me.cmdAceptar.TabIndex = 10
		Me.cmdAceptar.Text = "&Aceptar"
		Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdAceptar.UseVisualStyleBackColor = True
		'
		'Label2
		'
		Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(18, 40)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(626, 33)
		Me.Label2.TabIndex = 10110
		Me.Label2.Text = "Indique el adelanto en moneda local que corresponde a la comisión. Indique import" & _
    "e cero en caso que desee eliminarla."
		'
		'txtImporte_comision_adelanto
		'
		Me.txtImporte_comision_adelanto.Location = New System.Drawing.Point(145, 44)
		Me.txtImporte_comision_adelanto.Name = "txtImporte_comision_adelanto"
		Me.txtImporte_comision_adelanto.Size = New System.Drawing.Size(108, 20)
		Me.txtImporte_comision_adelanto.TabIndex = 10112
		Me.txtImporte_comision_adelanto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.ForeColor = System.Drawing.Color.Navy
		Me.Label3.Location = New System.Drawing.Point(13, 47)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(56, 13)
		Me.Label3.TabIndex = 10111
		Me.Label3.Text = "IMPORTE"
		'
		'Label6
		'
		Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.ForeColor = System.Drawing.Color.Black
		Me.Label6.Location = New System.Drawing.Point(18, 233)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(635, 19)
		Me.Label6.TabIndex = 10117
		Me.Label6.Text = "COMISION ADELANTOS"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label7
		'
		Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.ForeColor = System.Drawing.Color.Black
		Me.Label7.Location = New System.Drawing.Point(18, 134)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(635, 19)
		Me.Label7.TabIndex = 10118
		Me.Label7.Text = "COMISION FACTURAS"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'ToolStrip1
		'
		Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PorcentajeSobreAdelantoToolStripButton1, Me.ToolStripSeparator1, Me.PorcentajeSobreAdelantoNetoToolStripButton1})
		Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
		Me.ToolStrip1.Name = "ToolStrip1"
		Me.ToolStrip1.Size = New System.Drawing.Size(638, 25)
		Me.ToolStrip1.TabIndex = 10120
		Me.ToolStrip1.Text = "ToolStrip1"
		'
		'PorcentajeSobreAdelantoToolStripButton1
		'
		Me.PorcentajeSobreAdelantoToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.calculator
		Me.PorcentajeSobreAdelantoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.PorcentajeSobreAdelantoToolStripButton1.Name = "PorcentajeSobreAdelantoToolStripButton1"
		Me.PorcentajeSobreAdelantoToolStripButton1.Size = New System.Drawing.Size(164, 22)
		Me.PorcentajeSobreAdelantoToolStripButton1.Text = "&Porcentaje sobre adelanto"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
		'
		'PorcentajeSobreAdelantoNetoToolStripButton1
		'
		Me.PorcentajeSobreAdelantoNetoToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.calculator
		Me.PorcentajeSobreAdelantoNetoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.PorcentajeSobreAdelantoNetoToolStripButton1.Name = "PorcentajeSobreAdelantoNetoToolStripButton1"
		Me.PorcentajeSobreAdelantoNetoToolStripButton1.Size = New System.Drawing.Size(191, 22)
		Me.PorcentajeSobreAdelantoNetoToolStripButton1.Text = "&Porcentaje sobre adelanto neto"
		'
		'Panel2
		'
		Me.Panel2.Controls.Add(Me.ToolStrip1)
		Me.Panel2.Controls.Add(Me.Label3)
		Me.Panel2.Controls.Add(Me.txtImporte_comision_adelanto)
		Me.Panel2.Location = New System.Drawing.Point(15, 263)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(638, 88)
		Me.Panel2.TabIndex = 10121
		'
		'Label4
		'
		Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.ForeColor = System.Drawing.Color.Black
		Me.Label4.Location = New System.Drawing.Point(15, 374)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(635, 19)
		Me.Label4.TabIndex = 10151
		Me.Label4.Text = "COMISION IMPUTACION ADELANTOS (*)"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.ForeColor = System.Drawing.Color.Navy
		Me.Label5.Location = New System.Drawing.Point(15, 411)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(56, 13)
		Me.Label5.TabIndex = 10152
		Me.Label5.Text = "IMPORTE"
		'
		'txtImporte_comision_imputacion_adelanto
		'
		Me.txtImporte_comision_imputacion_adelanto.Enabled = False
		Me.txtImporte_comision_imputacion_adelanto.Location = New System.Drawing.Point(160, 411)
		Me.txtImporte_comision_imputacion_adelanto.Name = "txtImporte_comision_imputacion_adelanto"
		Me.txtImporte_comision_imputacion_adelanto.Size = New System.Drawing.Size(108, 20)
		Me.txtImporte_comision_imputacion_adelanto.TabIndex = 10153
		Me.txtImporte_comision_imputacion_adelanto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label8
		'
		Me.Label8.Location = New System.Drawing.Point(287, 411)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(363, 35)
		Me.Label8.TabIndex = 10154
		Me.Label8.Text = "(*) El importe consignado será restado de las comisiones. El cálculo es automátic" & _
    "o y no puede modificarse."
		'
		'ToolStrip2
		'
		Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComoToolStripButton1})
		Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
		Me.ToolStrip2.Name = "ToolStrip2"
		Me.ToolStrip2.Size = New System.Drawing.Size(656, 25)
		Me.ToolStrip2.TabIndex = 10155
		Me.ToolStrip2.Text = "ToolStrip2"
		'
		'ComoToolStripButton1
		'
		Me.ComoToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.help
		Me.ComoToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ComoToolStripButton1.Name = "ComoToolStripButton1"
		Me.ComoToolStripButton1.Size = New System.Drawing.Size(99, 22)
		Me.ComoToolStripButton1.Text = "&Cómo trabaja"
		'
		'ToolStrip3
		'
		Me.ToolStrip3.AutoSize = False
		Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
		Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FacturasToolStripButton1, Me.ToolStripSeparator2})
		Me.ToolStrip3.Location = New System.Drawing.Point(18, 153)
		Me.ToolStrip3.Name = "ToolStrip3"
		Me.ToolStrip3.Size = New System.Drawing.Size(638, 25)
		Me.ToolStrip3.TabIndex = 10156
		Me.ToolStrip3.Text = "ToolStrip3"
		'
		'FacturasToolStripButton1
		'
		Me.FacturasToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.table_view
		Me.FacturasToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.FacturasToolStripButton1.Name = "FacturasToolStripButton1"
		Me.FacturasToolStripButton1.Size = New System.Drawing.Size(71, 22)
		Me.FacturasToolStripButton1.Text = "&Facturas"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
		'
		'cmdBuscarProveedor
		'
		Me.cmdBuscarProveedor.BackColor = System.Drawing.Color.Transparent
		Me.cmdBuscarProveedor.BackgroundImage = CType(resources.GetObject("cmdBuscarProveedor.BackgroundImage"), System.Drawing.Image)
		Me.cmdBuscarProveedor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.cmdBuscarProveedor.FlatAppearance.BorderSize = 0
		Me.cmdBuscarProveedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdBuscarProveedor.ImageKey = "(ninguno)"
		Me.cmdBuscarProveedor.Location = New System.Drawing.Point(274, 87)
		Me.cmdBuscarProveedor.Name = "cmdBuscarProveedor"
		Me.cmdBuscarProveedor.Size = New System.Drawing.Size(20, 18)
		Me.cmdBuscarProveedor.TabIndex = 10104
		Me.cmdBuscarProveedor.TabStop = False
		Me.cmdBuscarProveedor.UseVisualStyleBackColor = False
		'
		'frmMovimientos_recibos_comision
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.ClientSize = New System.Drawing.Size(656, 520)
		Me.Controls.Add(Me.ToolStrip3)
		Me.Controls.Add(Me.ToolStrip2)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.txtImporte_comision_imputacion_adelanto)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Panel2)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.StatusStrip1)
		Me.Controls.Add(Me.txtNombre_proveedor)
		Me.Controls.Add(Me.txtNumero_proveedor)
		Me.Controls.Add(Me.Label14)
		Me.Controls.Add(Me.cmdBuscarProveedor)
		Me.Controls.Add(Me.txtImporte_comision_facturas)
		Me.Controls.Add(Me.Label1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmMovimientos_recibos_comision"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Comisión"
		Me.StatusStrip1.ResumeLayout(False)
		Me.StatusStrip1.PerformLayout()
		Me.Panel1.ResumeLayout(False)
		Me.ToolStrip1.ResumeLayout(False)
		Me.ToolStrip1.PerformLayout()
		Me.Panel2.ResumeLayout(False)
		Me.Panel2.PerformLayout()
		Me.ToolStrip2.ResumeLayout(False)
		Me.ToolStrip2.PerformLayout()
		Me.ToolStrip3.ResumeLayout(False)
		Me.ToolStrip3.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

    End Sub
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents txtImporte_comision_facturas As System.Windows.Forms.TextBox
	Friend WithEvents txtNumero_proveedor As System.Windows.Forms.TextBox
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents cmdBuscarProveedor As System.Windows.Forms.Button

	Friend WithEvents txtNombre_proveedor As System.Windows.Forms.Label
	Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
	Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents cmdCancelar As System.Windows.Forms.Button
	Friend WithEvents cmdAceptar As System.Windows.Forms.Button
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents txtImporte_comision_adelanto As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents txtImporte_adelanto As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
	Friend WithEvents PorcentajeSobreAdelantoToolStripButton1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents PorcentajeSobreAdelantoNetoToolStripButton1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents txtImporte_imputacion_adelanto As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents txtImporte_comision_imputacion_adelanto As System.Windows.Forms.TextBox
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
	Friend WithEvents ComoToolStripButton1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
	Friend WithEvents FacturasToolStripButton1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class
