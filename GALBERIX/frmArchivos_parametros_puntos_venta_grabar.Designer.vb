<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_parametros_puntos_venta_grabar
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_parametros_puntos_venta_grabar))
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdGrabar = New System.Windows.Forms.Button()
        Me.txtCodigo_jurisdiccion = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCAI = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFecha_vence_cai = New System.Windows.Forms.MaskedTextBox()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcTipo_comprobante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcContador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTipo_forma_emision_factura = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.txtNumero_base_datos_local = New System.Windows.Forms.TextBox()
        Me.txtNumero_establecimiento = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageGeneral = New System.Windows.Forms.TabPage()
        Me.txtNumero_unidad_negocio = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabPageDomicilio = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtDomicilio2 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtDomicilio1 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtDescripcion_establecimiento = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TabPageCostos = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtDescripcion_centro_costo = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtCodigo_centro_costo = New System.Windows.Forms.TextBox()
        Me.cmdBuscarCentroCosto = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPageGeneral.SuspendLayout()
        Me.TabPageDomicilio.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPageCostos.SuspendLayout()
        Me.SuspendLayout()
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
        Me.txtTitulo.Size = New System.Drawing.Size(685, 30)
        Me.txtTitulo.TabIndex = 10114
        Me.txtTitulo.Text = "PUNTO DE VENTA"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(4, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(171, 13)
        Me.Label1.TabIndex = 10115
        Me.Label1.Text = "NUMERO DE PUNTO DE VENTA"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumero
        '
        Me.txtNumero.Location = New System.Drawing.Point(198, 38)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(98, 20)
        Me.txtNumero.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdGrabar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 567)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(685, 44)
        Me.Panel1.TabIndex = 99
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(5, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(214, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Para cambiar un contador haga click en la celda e ingrese el nuevo valor."
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(578, 6)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdGrabar
        '
        Me.cmdGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrabar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrabar.Location = New System.Drawing.Point(472, 6)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(100, 28)
        Me.cmdGrabar.TabIndex = 0
        Me.cmdGrabar.Text = "&Grabar"
        Me.cmdGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrabar.UseVisualStyleBackColor = True
        '
        'txtCodigo_jurisdiccion
        '
        Me.txtCodigo_jurisdiccion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodigo_jurisdiccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_jurisdiccion.FormattingEnabled = True
        Me.txtCodigo_jurisdiccion.Location = New System.Drawing.Point(191, 65)
        Me.txtCodigo_jurisdiccion.Name = "txtCodigo_jurisdiccion"
        Me.txtCodigo_jurisdiccion.Size = New System.Drawing.Size(476, 21)
        Me.txtCodigo_jurisdiccion.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 10117
        Me.Label3.Text = "JURISDICCIÓN"
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 10118
        Me.Label4.Text = "CAI"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCAI
        '
        Me.txtCAI.Location = New System.Drawing.Point(191, 13)
        Me.txtCAI.MaxLength = 20
        Me.txtCAI.Name = "txtCAI"
        Me.txtCAI.Size = New System.Drawing.Size(161, 20)
        Me.txtCAI.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtCAI, "Indique el vencimiento si el régimen es otro distinto a factura electrónica")
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(8, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 13)
        Me.Label5.TabIndex = 10120
        Me.Label5.Text = "VENCIMIENTO DEL CAI"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFecha_vence_cai
        '
        Me.txtFecha_vence_cai.Location = New System.Drawing.Point(191, 39)
        Me.txtFecha_vence_cai.Mask = "00/00/0000"
        Me.txtFecha_vence_cai.Name = "txtFecha_vence_cai"
        Me.txtFecha_vence_cai.Size = New System.Drawing.Size(98, 20)
        Me.txtFecha_vence_cai.TabIndex = 2
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcTipo_comprobante, Me.dgcDescripcion, Me.dgcContador, Me.Column1})
        Me.dg.Location = New System.Drawing.Point(1, 340)
        Me.dg.Name = "dg"
        Me.dg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dg.Size = New System.Drawing.Size(684, 226)
        Me.dg.TabIndex = 5
        '
        'dgcTipo_comprobante
        '
        Me.dgcTipo_comprobante.DataPropertyName = "TIPO_COMPROBANTE"
        Me.dgcTipo_comprobante.Frozen = True
        Me.dgcTipo_comprobante.HeaderText = ""
        Me.dgcTipo_comprobante.Name = "dgcTipo_comprobante"
        Me.dgcTipo_comprobante.ReadOnly = True
        Me.dgcTipo_comprobante.Visible = False
        '
        'dgcDescripcion
        '
        Me.dgcDescripcion.DataPropertyName = "DESCRIPCION"
        Me.dgcDescripcion.Frozen = True
        Me.dgcDescripcion.HeaderText = "COMPROBANTE"
        Me.dgcDescripcion.Name = "dgcDescripcion"
        Me.dgcDescripcion.ReadOnly = True
        Me.dgcDescripcion.Width = 400
        '
        'dgcContador
        '
        Me.dgcContador.DataPropertyName = "CONTADOR"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcContador.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgcContador.HeaderText = "CONTADOR"
        Me.dgcContador.Name = "dgcContador"
        '
        'Column1
        '
        Me.Column1.HeaderText = ""
        Me.Column1.Name = "Column1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(5, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(176, 13)
        Me.Label6.TabIndex = 10122
        Me.Label6.Text = "TIPO DE EMISIÓN DE FACTURAS"
        '
        'txtTipo_forma_emision_factura
        '
        Me.txtTipo_forma_emision_factura.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTipo_forma_emision_factura.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_forma_emision_factura.FormattingEnabled = True
        Me.txtTipo_forma_emision_factura.Location = New System.Drawing.Point(188, 125)
        Me.txtTipo_forma_emision_factura.Name = "txtTipo_forma_emision_factura"
        Me.txtTipo_forma_emision_factura.Size = New System.Drawing.Size(479, 21)
        Me.txtTipo_forma_emision_factura.TabIndex = 4
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObservaciones.Location = New System.Drawing.Point(188, 152)
        Me.txtObservaciones.MaxLength = 50
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(476, 20)
        Me.txtObservaciones.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtObservaciones, "Indique el vencimiento si el régimen es otro distinto a factura electrónica")
        '
        'txtNumero_base_datos_local
        '
        Me.txtNumero_base_datos_local.Location = New System.Drawing.Point(191, 197)
        Me.txtNumero_base_datos_local.MaxLength = 20
        Me.txtNumero_base_datos_local.Name = "txtNumero_base_datos_local"
        Me.txtNumero_base_datos_local.Size = New System.Drawing.Size(98, 20)
        Me.txtNumero_base_datos_local.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtNumero_base_datos_local, "Número interno de base de datos en sistemas distribuidos en varias bases que tran" & _
                "smiten al servidor central.")
        '
        'txtNumero_establecimiento
        '
        Me.txtNumero_establecimiento.Location = New System.Drawing.Point(188, 71)
        Me.txtNumero_establecimiento.MaxLength = 20
        Me.txtNumero_establecimiento.Name = "txtNumero_establecimiento"
        Me.txtNumero_establecimiento.Size = New System.Drawing.Size(98, 20)
        Me.txtNumero_establecimiento.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtNumero_establecimiento, "Número de establecimiento donde se ubica la impresora.")
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Location = New System.Drawing.Point(8, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(664, 22)
        Me.Label7.TabIndex = 10123
        Me.Label7.Text = "Indique si es factura electrónica, impresora fiscal, formulario preimpreso, etc."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(8, 155)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 13)
        Me.Label9.TabIndex = 10127
        Me.Label9.Text = "OBSERVACIONES"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPageGeneral)
        Me.TabControl1.Controls.Add(Me.TabPageDomicilio)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPageCostos)
        Me.TabControl1.Location = New System.Drawing.Point(3, 66)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(683, 268)
        Me.TabControl1.TabIndex = 1
        Me.TabControl1.TabStop = False
        '
        'TabPageGeneral
        '
        Me.TabPageGeneral.Controls.Add(Me.txtNumero_unidad_negocio)
        Me.TabPageGeneral.Controls.Add(Me.Label11)
        Me.TabPageGeneral.Controls.Add(Me.Label10)
        Me.TabPageGeneral.Controls.Add(Me.txtCAI)
        Me.TabPageGeneral.Controls.Add(Me.txtObservaciones)
        Me.TabPageGeneral.Controls.Add(Me.Label9)
        Me.TabPageGeneral.Controls.Add(Me.txtCodigo_jurisdiccion)
        Me.TabPageGeneral.Controls.Add(Me.Label3)
        Me.TabPageGeneral.Controls.Add(Me.Label4)
        Me.TabPageGeneral.Controls.Add(Me.Label5)
        Me.TabPageGeneral.Controls.Add(Me.txtFecha_vence_cai)
        Me.TabPageGeneral.Controls.Add(Me.Label6)
        Me.TabPageGeneral.Controls.Add(Me.Label7)
        Me.TabPageGeneral.Controls.Add(Me.txtTipo_forma_emision_factura)
        Me.TabPageGeneral.Location = New System.Drawing.Point(4, 22)
        Me.TabPageGeneral.Name = "TabPageGeneral"
        Me.TabPageGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageGeneral.Size = New System.Drawing.Size(675, 242)
        Me.TabPageGeneral.TabIndex = 0
        Me.TabPageGeneral.Text = "General"
        Me.TabPageGeneral.UseVisualStyleBackColor = True
        '
        'txtNumero_unidad_negocio
        '
        Me.txtNumero_unidad_negocio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumero_unidad_negocio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtNumero_unidad_negocio.FormattingEnabled = True
        Me.txtNumero_unidad_negocio.Location = New System.Drawing.Point(188, 208)
        Me.txtNumero_unidad_negocio.Name = "txtNumero_unidad_negocio"
        Me.txtNumero_unidad_negocio.Size = New System.Drawing.Size(476, 21)
        Me.txtNumero_unidad_negocio.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(5, 213)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 13)
        Me.Label11.TabIndex = 10130
        Me.Label11.Text = "Nº DE UNIDAD"
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Location = New System.Drawing.Point(8, 178)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(664, 22)
        Me.Label10.TabIndex = 10128
        Me.Label10.Text = "Número de unidad de negocio"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageDomicilio
        '
        Me.TabPageDomicilio.Controls.Add(Me.Label26)
        Me.TabPageDomicilio.Controls.Add(Me.txtDomicilio2)
        Me.TabPageDomicilio.Controls.Add(Me.Label20)
        Me.TabPageDomicilio.Controls.Add(Me.txtDomicilio1)
        Me.TabPageDomicilio.Controls.Add(Me.Label19)
        Me.TabPageDomicilio.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDomicilio.Name = "TabPageDomicilio"
        Me.TabPageDomicilio.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDomicilio.Size = New System.Drawing.Size(675, 242)
        Me.TabPageDomicilio.TabIndex = 3
        Me.TabPageDomicilio.Text = "Domicilio"
        Me.TabPageDomicilio.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(5, 78)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(127, 13)
        Me.Label26.TabIndex = 10258
        Me.Label26.Text = "DOMICILIO RENGLON 2"
        '
        'txtDomicilio2
        '
        Me.txtDomicilio2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDomicilio2.Location = New System.Drawing.Point(148, 75)
        Me.txtDomicilio2.MaxLength = 50
        Me.txtDomicilio2.Name = "txtDomicilio2"
        Me.txtDomicilio2.Size = New System.Drawing.Size(518, 20)
        Me.txtDomicilio2.TabIndex = 200
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(5, 52)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(127, 13)
        Me.Label20.TabIndex = 10257
        Me.Label20.Text = "DOMICILIO RENGLON 1"
        '
        'txtDomicilio1
        '
        Me.txtDomicilio1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDomicilio1.Location = New System.Drawing.Point(148, 49)
        Me.txtDomicilio1.MaxLength = 50
        Me.txtDomicilio1.Name = "txtDomicilio1"
        Me.txtDomicilio1.Size = New System.Drawing.Size(518, 20)
        Me.txtDomicilio1.TabIndex = 0
        '
        'Label19
        '
        Me.Label19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Location = New System.Drawing.Point(6, 17)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(660, 23)
        Me.Label19.TabIndex = 10254
        Me.Label19.Text = "Domicilio que imprime en comprobantes. Debajo de estos se imprimen localidad y pro" & _
            "vincia."
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.txtDescripcion_establecimiento)
        Me.TabPage1.Controls.Add(Me.txtNumero_establecimiento)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.txtNumero_base_datos_local)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(675, 242)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Nº de base de datos local"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(8, 26)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(614, 33)
        Me.Label18.TabIndex = 10142
        Me.Label18.Text = "Indique el número de establecimiento donde esta radicado el punto de venta. Esta " & _
            "información permitirá agrupar informes por el número de establecimiento donde se" & _
            " raliza la venta."
        '
        'txtDescripcion_establecimiento
        '
        Me.txtDescripcion_establecimiento.Location = New System.Drawing.Point(317, 73)
        Me.txtDescripcion_establecimiento.Name = "txtDescripcion_establecimiento"
        Me.txtDescripcion_establecimiento.Size = New System.Drawing.Size(305, 23)
        Me.txtDescripcion_establecimiento.TabIndex = 10141
        '
        'Label17
        '
        Me.Label17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(8, 71)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(140, 13)
        Me.Label17.TabIndex = 10139
        Me.Label17.Text = "Nº DE ESTABLECIMIENTO"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Location = New System.Drawing.Point(1, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(671, 22)
        Me.Label16.TabIndex = 10138
        Me.Label16.Text = "Número de establecimiento"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(317, 200)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(248, 13)
        Me.Label15.TabIndex = 10137
        Me.Label15.Text = "Indique 0 (cero) si está en la base de datos central."
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(11, 145)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(614, 33)
        Me.Label14.TabIndex = 10136
        Me.Label14.Text = resources.GetString("Label14.Text")
        '
        'Label13
        '
        Me.Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(11, 200)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(126, 13)
        Me.Label13.TabIndex = 10135
        Me.Label13.Text = "Nº DE BASE DE DATOS"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Location = New System.Drawing.Point(1, 105)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(671, 22)
        Me.Label12.TabIndex = 10132
        Me.Label12.Text = "Número interno de base de datos"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageCostos
        '
        Me.TabPageCostos.Controls.Add(Me.Label8)
        Me.TabPageCostos.Controls.Add(Me.Label32)
        Me.TabPageCostos.Controls.Add(Me.txtDescripcion_centro_costo)
        Me.TabPageCostos.Controls.Add(Me.Label33)
        Me.TabPageCostos.Controls.Add(Me.txtCodigo_centro_costo)
        Me.TabPageCostos.Controls.Add(Me.cmdBuscarCentroCosto)
        Me.TabPageCostos.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCostos.Name = "TabPageCostos"
        Me.TabPageCostos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCostos.Size = New System.Drawing.Size(675, 242)
        Me.TabPageCostos.TabIndex = 1
        Me.TabPageCostos.Text = "Costos"
        Me.TabPageCostos.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(11, 97)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(614, 54)
        Me.Label8.TabIndex = 10255
        Me.Label8.Text = "El asiento de costos de la mercadería vendida será imputado al centro de costo que" & _
            " se indique en este casillero."
        '
        'Label32
        '
        Me.Label32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Location = New System.Drawing.Point(1, 3)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(668, 23)
        Me.Label32.TabIndex = 10254
        Me.Label32.Text = "Imputación del centro de costo de la mercadería vendida"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescripcion_centro_costo
        '
        Me.txtDescripcion_centro_costo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion_centro_costo.Location = New System.Drawing.Point(265, 50)
        Me.txtDescripcion_centro_costo.Name = "txtDescripcion_centro_costo"
        Me.txtDescripcion_centro_costo.Size = New System.Drawing.Size(404, 20)
        Me.txtDescripcion_centro_costo.TabIndex = 10253
        Me.txtDescripcion_centro_costo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(8, 53)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(110, 13)
        Me.Label33.TabIndex = 10251
        Me.Label33.Text = "CENTRO DE COSTO"
        '
        'txtCodigo_centro_costo
        '
        Me.txtCodigo_centro_costo.Location = New System.Drawing.Point(135, 50)
        Me.txtCodigo_centro_costo.MaxLength = 12
        Me.txtCodigo_centro_costo.Name = "txtCodigo_centro_costo"
        Me.txtCodigo_centro_costo.Size = New System.Drawing.Size(100, 20)
        Me.txtCodigo_centro_costo.TabIndex = 10250
        '
        'cmdBuscarCentroCosto
        '
        Me.cmdBuscarCentroCosto.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCentroCosto.BackgroundImage = CType(resources.GetObject("cmdBuscarCentroCosto.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarCentroCosto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCentroCosto.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCentroCosto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCentroCosto.ImageKey = "(ninguno)"
        Me.cmdBuscarCentroCosto.Location = New System.Drawing.Point(239, 52)
        Me.cmdBuscarCentroCosto.Name = "cmdBuscarCentroCosto"
        Me.cmdBuscarCentroCosto.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCentroCosto.TabIndex = 10252
        Me.cmdBuscarCentroCosto.TabStop = False
        Me.cmdBuscarCentroCosto.UseVisualStyleBackColor = False
        '
        'frmArchivos_parametros_puntos_venta_grabar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(685, 611)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtNumero)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmArchivos_parametros_puntos_venta_grabar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Punto de venta"
        Me.Panel1.ResumeLayout(False)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageGeneral.ResumeLayout(False)
        Me.TabPageGeneral.PerformLayout()
        Me.TabPageDomicilio.ResumeLayout(False)
        Me.TabPageDomicilio.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPageCostos.ResumeLayout(False)
        Me.TabPageCostos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNumero As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdGrabar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_jurisdiccion As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCAI As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_vence_cai As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_forma_emision_factura As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dgcTipo_comprobante As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcContador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageGeneral As System.Windows.Forms.TabPage
    Friend WithEvents TabPageCostos As System.Windows.Forms.TabPage
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion_centro_costo As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarCentroCosto As System.Windows.Forms.Button
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_centro_costo As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_unidad_negocio As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_base_datos_local As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_establecimiento As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion_establecimiento As System.Windows.Forms.Label
    Friend WithEvents TabPageDomicilio As System.Windows.Forms.TabPage
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtDomicilio2 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtDomicilio1 As System.Windows.Forms.TextBox
End Class
