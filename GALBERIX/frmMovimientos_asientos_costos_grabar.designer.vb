<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_asientos_costos_grabar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_asientos_costos_grabar))
        Me.txtDescripcion_cuenta_costos = New System.Windows.Forms.Label()
        Me.txtCodigo_cuenta_costos = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtImporte = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TipoPrecioToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtUnidad_medida = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.cmdBuscarCuentaCostos = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtLetra_comprobante = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtNumero1_comprobante = New System.Windows.Forms.TextBox()
        Me.txtNumero2_comprobante = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.txtFecha = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNombre_proveedor = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodigo_concepto_gasto = New System.Windows.Forms.TextBox()
        Me.cmdBuscarConceptoGasto = New System.Windows.Forms.Button()
        Me.txtDescripcion_concepto_gasto = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDescripcion_cuenta_costos
        '
        Me.txtDescripcion_cuenta_costos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion_cuenta_costos.Location = New System.Drawing.Point(300, 58)
        Me.txtDescripcion_cuenta_costos.Name = "txtDescripcion_cuenta_costos"
        Me.txtDescripcion_cuenta_costos.Size = New System.Drawing.Size(373, 20)
        Me.txtDescripcion_cuenta_costos.TabIndex = 10240
        Me.txtDescripcion_cuenta_costos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigo_cuenta_costos
        '
        Me.txtCodigo_cuenta_costos.Location = New System.Drawing.Point(165, 60)
        Me.txtCodigo_cuenta_costos.MaxLength = 14
        Me.txtCodigo_cuenta_costos.Name = "txtCodigo_cuenta_costos"
        Me.txtCodigo_cuenta_costos.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_cuenta_costos.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(13, 62)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(143, 13)
        Me.Label8.TabIndex = 10238
        Me.Label8.Text = "CODIGO CUENTA COSTOS"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(13, 330)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 13)
        Me.Label10.TabIndex = 10242
        Me.Label10.Text = "COSTO"
        '
        'txtImporte
        '
        Me.txtImporte.Location = New System.Drawing.Point(165, 327)
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.Size = New System.Drawing.Size(100, 20)
        Me.txtImporte.TabIndex = 15
        Me.txtImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.TipoPrecioToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 407)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(682, 24)
        Me.StatusStrip1.TabIndex = 10243
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(74, 19)
        Me.ToolStripStatusLabel2.Text = "ESC -> Salir  "
        '
        'TipoPrecioToolStripStatusLabel1
        '
        Me.TipoPrecioToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.TipoPrecioToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.TipoPrecioToolStripStatusLabel1.Name = "TipoPrecioToolStripStatusLabel1"
        Me.TipoPrecioToolStripStatusLabel1.Size = New System.Drawing.Size(113, 19)
        Me.TipoPrecioToolStripStatusLabel1.Text = "                                  "
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Location = New System.Drawing.Point(0, 361)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(682, 47)
        Me.Panel1.TabIndex = 10244
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(568, 10)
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
        Me.cmdAceptar.Location = New System.Drawing.Point(457, 10)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(105, 28)
        Me.cmdAceptar.TabIndex = 10
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(13, 256)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 13)
        Me.Label5.TabIndex = 10253
        Me.Label5.Text = "UNIDAD MEDIDA"
        '
        'txtUnidad_medida
        '
        Me.txtUnidad_medida.Location = New System.Drawing.Point(165, 253)
        Me.txtUnidad_medida.MaxLength = 20
        Me.txtUnidad_medida.Name = "txtUnidad_medida"
        Me.txtUnidad_medida.Size = New System.Drawing.Size(100, 20)
        Me.txtUnidad_medida.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(13, 305)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 13)
        Me.Label9.TabIndex = 10255
        Me.Label9.Text = "CANTIDAD"
        '
        'txtCantidad
        '
        Me.txtCantidad.Location = New System.Drawing.Point(165, 302)
        Me.txtCantidad.MaxLength = 20
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(100, 20)
        Me.txtCantidad.TabIndex = 14
        Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdBuscarCuentaCostos
        '
        Me.cmdBuscarCuentaCostos.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCuentaCostos.BackgroundImage = CType(resources.GetObject("cmdBuscarCuentaCostos.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCuentaCostos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCuentaCostos.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCuentaCostos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCuentaCostos.ImageKey = "(ninguno)"
        Me.cmdBuscarCuentaCostos.Location = New System.Drawing.Point(271, 60)
        Me.cmdBuscarCuentaCostos.Name = "cmdBuscarCuentaCostos"
        Me.cmdBuscarCuentaCostos.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCuentaCostos.TabIndex = 10239
        Me.cmdBuscarCuentaCostos.TabStop = False
        Me.cmdBuscarCuentaCostos.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.Location = New System.Drawing.Point(287, 330)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(386, 20)
        Me.Label12.TabIndex = 10257
        Me.Label12.Text = "Indique el total neto de impuestos."
        '
        'txtLetra_comprobante
        '
        Me.txtLetra_comprobante.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLetra_comprobante.Location = New System.Drawing.Point(165, 147)
        Me.txtLetra_comprobante.MaxLength = 1
        Me.txtLetra_comprobante.Name = "txtLetra_comprobante"
        Me.txtLetra_comprobante.Size = New System.Drawing.Size(20, 20)
        Me.txtLetra_comprobante.TabIndex = 6
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(13, 150)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(123, 13)
        Me.Label20.TabIndex = 10276
        Me.Label20.Text = "Nº DE COMPROBANTE"
        '
        'txtNumero1_comprobante
        '
        Me.txtNumero1_comprobante.Location = New System.Drawing.Point(189, 147)
        Me.txtNumero1_comprobante.MaxLength = 5
        Me.txtNumero1_comprobante.Name = "txtNumero1_comprobante"
        Me.txtNumero1_comprobante.Size = New System.Drawing.Size(53, 20)
        Me.txtNumero1_comprobante.TabIndex = 7
        '
        'txtNumero2_comprobante
        '
        Me.txtNumero2_comprobante.Location = New System.Drawing.Point(246, 147)
        Me.txtNumero2_comprobante.MaxLength = 8
        Me.txtNumero2_comprobante.Name = "txtNumero2_comprobante"
        Me.txtNumero2_comprobante.Size = New System.Drawing.Size(70, 20)
        Me.txtNumero2_comprobante.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(13, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 10274
        Me.Label3.Text = "FECHA"
        '
        'dtpFecha
        '
        Me.dtpFecha.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha.Location = New System.Drawing.Point(246, 121)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha.TabIndex = 10275
        Me.dtpFecha.TabStop = False
        '
        'txtFecha
        '
        Me.txtFecha.Location = New System.Drawing.Point(165, 121)
        Me.txtFecha.Mask = "00/00/0000"
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(100, 20)
        Me.txtFecha.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(13, 175)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 13)
        Me.Label6.TabIndex = 10280
        Me.Label6.Text = "PROVEEDOR"
        '
        'txtNombre_proveedor
        '
        Me.txtNombre_proveedor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombre_proveedor.Location = New System.Drawing.Point(165, 172)
        Me.txtNombre_proveedor.MaxLength = 50
        Me.txtNombre_proveedor.Name = "txtNombre_proveedor"
        Me.txtNombre_proveedor.Size = New System.Drawing.Size(508, 20)
        Me.txtNombre_proveedor.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(13, 233)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 13)
        Me.Label2.TabIndex = 10281
        Me.Label2.Text = "CODIGO CONCEPTO"
        '
        'txtCodigo_concepto_gasto
        '
        Me.txtCodigo_concepto_gasto.Location = New System.Drawing.Point(165, 230)
        Me.txtCodigo_concepto_gasto.MaxLength = 12
        Me.txtCodigo_concepto_gasto.Name = "txtCodigo_concepto_gasto"
        Me.txtCodigo_concepto_gasto.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_concepto_gasto.TabIndex = 11
        '
        'cmdBuscarConceptoGasto
        '
        Me.cmdBuscarConceptoGasto.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarConceptoGasto.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscarConceptoGasto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarConceptoGasto.FlatAppearance.BorderSize = 0
        Me.cmdBuscarConceptoGasto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarConceptoGasto.ImageKey = "CP 09.ico"
        Me.cmdBuscarConceptoGasto.Location = New System.Drawing.Point(271, 232)
        Me.cmdBuscarConceptoGasto.Name = "cmdBuscarConceptoGasto"
        Me.cmdBuscarConceptoGasto.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarConceptoGasto.TabIndex = 10283
        Me.cmdBuscarConceptoGasto.TabStop = False
        Me.cmdBuscarConceptoGasto.UseVisualStyleBackColor = False
        '
        'txtDescripcion_concepto_gasto
        '
        Me.txtDescripcion_concepto_gasto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion_concepto_gasto.Location = New System.Drawing.Point(165, 277)
        Me.txtDescripcion_concepto_gasto.MaxLength = 50
        Me.txtDescripcion_concepto_gasto.Name = "txtDescripcion_concepto_gasto"
        Me.txtDescripcion_concepto_gasto.Size = New System.Drawing.Size(508, 20)
        Me.txtDescripcion_concepto_gasto.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(13, 280)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 10285
        Me.Label4.Text = "DESCRIPCION"
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(13, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 13)
        Me.Label1.TabIndex = 10245
        Me.Label1.Text = "Indique los datos del gasto"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(13, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(660, 20)
        Me.Label7.TabIndex = 10286
        Me.Label7.Text = "Cuenta de costos"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(13, 90)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(660, 20)
        Me.Label11.TabIndex = 10287
        Me.Label11.Text = "Comprobante de gasto"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(13, 200)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(660, 20)
        Me.Label13.TabIndex = 10288
        Me.Label13.Text = "Concepto de gasto"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmMovimientos_asientos_costos_grabar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(682, 431)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtDescripcion_concepto_gasto)
        Me.Controls.Add(Me.cmdBuscarConceptoGasto)
        Me.Controls.Add(Me.txtCodigo_concepto_gasto)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNombre_proveedor)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtLetra_comprobante)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtNumero1_comprobante)
        Me.Controls.Add(Me.txtNumero2_comprobante)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpFecha)
        Me.Controls.Add(Me.txtFecha)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtCantidad)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtUnidad_medida)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtImporte)
        Me.Controls.Add(Me.txtDescripcion_cuenta_costos)
        Me.Controls.Add(Me.cmdBuscarCuentaCostos)
        Me.Controls.Add(Me.txtCodigo_cuenta_costos)
        Me.Controls.Add(Me.Label8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMovimientos_asientos_costos_grabar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Asiento de costo"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDescripcion_cuenta_costos As Label
    Friend WithEvents cmdBuscarCuentaCostos As Button
    Friend WithEvents txtCodigo_cuenta_costos As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents txtImporte As TextBox
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents TipoPrecioToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents txtUnidad_medida As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtCantidad As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtLetra_comprobante As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents txtNumero1_comprobante As TextBox
    Friend WithEvents txtNumero2_comprobante As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents dtpFecha As DateTimePicker
    Friend WithEvents txtFecha As MaskedTextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtNombre_proveedor As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtCodigo_concepto_gasto As TextBox
    Friend WithEvents cmdBuscarConceptoGasto As Button
    Friend WithEvents txtDescripcion_concepto_gasto As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label13 As Label
End Class
