<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_movimientos_estadisticas_tesoreria_ingreso_por_ventas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListados_movimientos_estadisticas_tesoreria_ingreso_por_ventas))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.dtpDesde = New System.Windows.Forms.DateTimePicker
        Me.dtpHasta = New System.Windows.Forms.DateTimePicker
        Me.txtPeriodo_hasta = New System.Windows.Forms.MaskedTextBox
        Me.txtPeriodo_desde = New System.Windows.Forms.MaskedTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tb = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.txtDescripcion_cuenta_tesoreria = New System.Windows.Forms.Label
        Me.cmdBuscarCuentaTesoreria = New System.Windows.Forms.Button
        Me.txtCodigo_cuenta_tesoreria = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDescripcion_establecimiento = New System.Windows.Forms.Label
        Me.cmdBuscarEstablecimiento = New System.Windows.Forms.Button
        Me.txtNumero_establecimiento = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDescripcion_familia = New System.Windows.Forms.Label
        Me.txtCodigo_medio_pago = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabPageCodigoMedioPago = New System.Windows.Forms.TabPage
        Me.dgCodigoMedioPago = New System.Windows.Forms.DataGridView
        Me.TabPageCodigoCuentaTesoreria = New System.Windows.Forms.TabPage
        Me.dgCodigoCuentaTesoreria = New System.Windows.Forms.DataGridView
        Me.TabPagePuntoVenta = New System.Windows.Forms.TabPage
        Me.dgPuntoVenta = New System.Windows.Forms.DataGridView
        Me.TabPageEstablecimiento = New System.Windows.Forms.TabPage
        Me.dgEstablecimiento = New System.Windows.Forms.DataGridView
        Me.TabPageUnidadNegocio = New System.Windows.Forms.TabPage
        Me.dgUnidadNegocio = New System.Windows.Forms.DataGridView
        Me.txtTitulo = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.EjecutarToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExcelToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.SalirToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.tb.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPageCodigoMedioPago.SuspendLayout()
        CType(Me.dgCodigoMedioPago, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageCodigoCuentaTesoreria.SuspendLayout()
        CType(Me.dgCodigoCuentaTesoreria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePuntoVenta.SuspendLayout()
        CType(Me.dgPuntoVenta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageEstablecimiento.SuspendLayout()
        CType(Me.dgEstablecimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageUnidadNegocio.SuspendLayout()
        CType(Me.dgUnidadNegocio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 539)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'dtpDesde
        '
        Me.dtpDesde.CustomFormat = "dd/MM/yyyy"
        Me.dtpDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDesde.Location = New System.Drawing.Point(141, 66)
        Me.dtpDesde.Name = "dtpDesde"
        Me.dtpDesde.Size = New System.Drawing.Size(19, 20)
        Me.dtpDesde.TabIndex = 9
        '
        'dtpHasta
        '
        Me.dtpHasta.CustomFormat = "dd/MM/yyyy"
        Me.dtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHasta.Location = New System.Drawing.Point(390, 66)
        Me.dtpHasta.Name = "dtpHasta"
        Me.dtpHasta.Size = New System.Drawing.Size(19, 20)
        Me.dtpHasta.TabIndex = 8
        '
        'txtPeriodo_hasta
        '
        Me.txtPeriodo_hasta.Location = New System.Drawing.Point(324, 66)
        Me.txtPeriodo_hasta.Mask = "00/0000"
        Me.txtPeriodo_hasta.Name = "txtPeriodo_hasta"
        Me.txtPeriodo_hasta.Size = New System.Drawing.Size(85, 20)
        Me.txtPeriodo_hasta.TabIndex = 6
        '
        'txtPeriodo_desde
        '
        Me.txtPeriodo_desde.Location = New System.Drawing.Point(75, 66)
        Me.txtPeriodo_desde.Mask = "00/0000"
        Me.txtPeriodo_desde.Name = "txtPeriodo_desde"
        Me.txtPeriodo_desde.Size = New System.Drawing.Size(85, 20)
        Me.txtPeriodo_desde.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(262, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "HASTA"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "DESDE"
        '
        'tb
        '
        Me.tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tb.Controls.Add(Me.TabPage3)
        Me.tb.Controls.Add(Me.TabPageCodigoMedioPago)
        Me.tb.Controls.Add(Me.TabPageCodigoCuentaTesoreria)
        Me.tb.Controls.Add(Me.TabPagePuntoVenta)
        Me.tb.Controls.Add(Me.TabPageEstablecimiento)
        Me.tb.Controls.Add(Me.TabPageUnidadNegocio)
        Me.tb.Location = New System.Drawing.Point(0, 92)
        Me.tb.Name = "tb"
        Me.tb.SelectedIndex = 0
        Me.tb.Size = New System.Drawing.Size(995, 444)
        Me.tb.TabIndex = 10
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtDescripcion_cuenta_tesoreria)
        Me.TabPage3.Controls.Add(Me.cmdBuscarCuentaTesoreria)
        Me.TabPage3.Controls.Add(Me.txtCodigo_cuenta_tesoreria)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.txtDescripcion_establecimiento)
        Me.TabPage3.Controls.Add(Me.cmdBuscarEstablecimiento)
        Me.TabPage3.Controls.Add(Me.txtNumero_establecimiento)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.txtDescripcion_familia)
        Me.TabPage3.Controls.Add(Me.txtCodigo_medio_pago)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(987, 418)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Filtros"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txtDescripcion_cuenta_tesoreria
        '
        Me.txtDescripcion_cuenta_tesoreria.BackColor = System.Drawing.Color.White
        Me.txtDescripcion_cuenta_tesoreria.Location = New System.Drawing.Point(317, 58)
        Me.txtDescripcion_cuenta_tesoreria.Name = "txtDescripcion_cuenta_tesoreria"
        Me.txtDescripcion_cuenta_tesoreria.Size = New System.Drawing.Size(366, 20)
        Me.txtDescripcion_cuenta_tesoreria.TabIndex = 10182
        Me.txtDescripcion_cuenta_tesoreria.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBuscarCuentaTesoreria
        '
        Me.cmdBuscarCuentaTesoreria.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarCuentaTesoreria.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscarCuentaTesoreria.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarCuentaTesoreria.FlatAppearance.BorderSize = 0
        Me.cmdBuscarCuentaTesoreria.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarCuentaTesoreria.ImageKey = "CP 09.ico"
        Me.cmdBuscarCuentaTesoreria.Location = New System.Drawing.Point(269, 60)
        Me.cmdBuscarCuentaTesoreria.Name = "cmdBuscarCuentaTesoreria"
        Me.cmdBuscarCuentaTesoreria.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarCuentaTesoreria.TabIndex = 10181
        Me.cmdBuscarCuentaTesoreria.TabStop = False
        Me.cmdBuscarCuentaTesoreria.UseVisualStyleBackColor = False
        '
        'txtCodigo_cuenta_tesoreria
        '
        Me.txtCodigo_cuenta_tesoreria.Location = New System.Drawing.Point(197, 60)
        Me.txtCodigo_cuenta_tesoreria.Name = "txtCodigo_cuenta_tesoreria"
        Me.txtCodigo_cuenta_tesoreria.Size = New System.Drawing.Size(66, 20)
        Me.txtCodigo_cuenta_tesoreria.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(16, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(134, 13)
        Me.Label6.TabIndex = 10180
        Me.Label6.Text = "CUENTA DE TESORERIA"
        '
        'txtDescripcion_establecimiento
        '
        Me.txtDescripcion_establecimiento.BackColor = System.Drawing.Color.White
        Me.txtDescripcion_establecimiento.Location = New System.Drawing.Point(317, 89)
        Me.txtDescripcion_establecimiento.Name = "txtDescripcion_establecimiento"
        Me.txtDescripcion_establecimiento.Size = New System.Drawing.Size(366, 20)
        Me.txtDescripcion_establecimiento.TabIndex = 10178
        Me.txtDescripcion_establecimiento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdBuscarEstablecimiento
        '
        Me.cmdBuscarEstablecimiento.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarEstablecimiento.BackgroundImage = My.Resources.Resources.CP_09
        Me.cmdBuscarEstablecimiento.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarEstablecimiento.FlatAppearance.BorderSize = 0
        Me.cmdBuscarEstablecimiento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarEstablecimiento.ImageKey = "CP 09.ico"
        Me.cmdBuscarEstablecimiento.Location = New System.Drawing.Point(269, 91)
        Me.cmdBuscarEstablecimiento.Name = "cmdBuscarEstablecimiento"
        Me.cmdBuscarEstablecimiento.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarEstablecimiento.TabIndex = 10177
        Me.cmdBuscarEstablecimiento.TabStop = False
        Me.cmdBuscarEstablecimiento.UseVisualStyleBackColor = False
        '
        'txtNumero_establecimiento
        '
        Me.txtNumero_establecimiento.Location = New System.Drawing.Point(197, 91)
        Me.txtNumero_establecimiento.Name = "txtNumero_establecimiento"
        Me.txtNumero_establecimiento.Size = New System.Drawing.Size(66, 20)
        Me.txtNumero_establecimiento.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(16, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(158, 13)
        Me.Label5.TabIndex = 10176
        Me.Label5.Text = "NUMERO ESTABLECIMIENTO"
        '
        'txtDescripcion_familia
        '
        Me.txtDescripcion_familia.BackColor = System.Drawing.Color.White
        Me.txtDescripcion_familia.Location = New System.Drawing.Point(317, 86)
        Me.txtDescripcion_familia.Name = "txtDescripcion_familia"
        Me.txtDescripcion_familia.Size = New System.Drawing.Size(366, 20)
        Me.txtDescripcion_familia.TabIndex = 10173
        Me.txtDescripcion_familia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigo_medio_pago
        '
        Me.txtCodigo_medio_pago.Location = New System.Drawing.Point(197, 30)
        Me.txtCodigo_medio_pago.Name = "txtCodigo_medio_pago"
        Me.txtCodigo_medio_pago.Size = New System.Drawing.Size(66, 20)
        Me.txtCodigo_medio_pago.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(16, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(138, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "CODIGO MEDIO DE PAGO"
        '
        'TabPageCodigoMedioPago
        '
        Me.TabPageCodigoMedioPago.Controls.Add(Me.dgCodigoMedioPago)
        Me.TabPageCodigoMedioPago.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCodigoMedioPago.Name = "TabPageCodigoMedioPago"
        Me.TabPageCodigoMedioPago.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCodigoMedioPago.Size = New System.Drawing.Size(987, 418)
        Me.TabPageCodigoMedioPago.TabIndex = 0
        Me.TabPageCodigoMedioPago.Text = "Codigo de medio de pago"
        Me.TabPageCodigoMedioPago.UseVisualStyleBackColor = True
        '
        'dgCodigoMedioPago
        '
        Me.dgCodigoMedioPago.AllowUserToAddRows = False
        Me.dgCodigoMedioPago.AllowUserToDeleteRows = False
        Me.dgCodigoMedioPago.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgCodigoMedioPago.BackgroundColor = System.Drawing.Color.White
        Me.dgCodigoMedioPago.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgCodigoMedioPago.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCodigoMedioPago.Location = New System.Drawing.Point(4, 6)
        Me.dgCodigoMedioPago.Name = "dgCodigoMedioPago"
        Me.dgCodigoMedioPago.ReadOnly = True
        Me.dgCodigoMedioPago.Size = New System.Drawing.Size(975, 406)
        Me.dgCodigoMedioPago.TabIndex = 0
        '
        'TabPageCodigoCuentaTesoreria
        '
        Me.TabPageCodigoCuentaTesoreria.Controls.Add(Me.dgCodigoCuentaTesoreria)
        Me.TabPageCodigoCuentaTesoreria.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCodigoCuentaTesoreria.Name = "TabPageCodigoCuentaTesoreria"
        Me.TabPageCodigoCuentaTesoreria.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCodigoCuentaTesoreria.Size = New System.Drawing.Size(987, 418)
        Me.TabPageCodigoCuentaTesoreria.TabIndex = 1
        Me.TabPageCodigoCuentaTesoreria.Text = "Codigo de cuenta de tesoreria"
        Me.TabPageCodigoCuentaTesoreria.UseVisualStyleBackColor = True
        '
        'dgCodigoCuentaTesoreria
        '
        Me.dgCodigoCuentaTesoreria.AllowUserToAddRows = False
        Me.dgCodigoCuentaTesoreria.AllowUserToDeleteRows = False
        Me.dgCodigoCuentaTesoreria.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgCodigoCuentaTesoreria.BackgroundColor = System.Drawing.Color.White
        Me.dgCodigoCuentaTesoreria.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgCodigoCuentaTesoreria.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCodigoCuentaTesoreria.Location = New System.Drawing.Point(6, 6)
        Me.dgCodigoCuentaTesoreria.Name = "dgCodigoCuentaTesoreria"
        Me.dgCodigoCuentaTesoreria.ReadOnly = True
        Me.dgCodigoCuentaTesoreria.Size = New System.Drawing.Size(975, 406)
        Me.dgCodigoCuentaTesoreria.TabIndex = 1
        '
        'TabPagePuntoVenta
        '
        Me.TabPagePuntoVenta.Controls.Add(Me.dgPuntoVenta)
        Me.TabPagePuntoVenta.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePuntoVenta.Name = "TabPagePuntoVenta"
        Me.TabPagePuntoVenta.Size = New System.Drawing.Size(987, 418)
        Me.TabPagePuntoVenta.TabIndex = 3
        Me.TabPagePuntoVenta.Text = "Punto de venta"
        Me.TabPagePuntoVenta.UseVisualStyleBackColor = True
        '
        'dgPuntoVenta
        '
        Me.dgPuntoVenta.AllowUserToAddRows = False
        Me.dgPuntoVenta.AllowUserToDeleteRows = False
        Me.dgPuntoVenta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgPuntoVenta.BackgroundColor = System.Drawing.Color.White
        Me.dgPuntoVenta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgPuntoVenta.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgPuntoVenta.Location = New System.Drawing.Point(6, 3)
        Me.dgPuntoVenta.Name = "dgPuntoVenta"
        Me.dgPuntoVenta.ReadOnly = True
        Me.dgPuntoVenta.Size = New System.Drawing.Size(975, 412)
        Me.dgPuntoVenta.TabIndex = 2
        '
        'TabPageEstablecimiento
        '
        Me.TabPageEstablecimiento.Controls.Add(Me.dgEstablecimiento)
        Me.TabPageEstablecimiento.Location = New System.Drawing.Point(4, 22)
        Me.TabPageEstablecimiento.Name = "TabPageEstablecimiento"
        Me.TabPageEstablecimiento.Size = New System.Drawing.Size(987, 418)
        Me.TabPageEstablecimiento.TabIndex = 4
        Me.TabPageEstablecimiento.Text = "Establecimiento"
        Me.TabPageEstablecimiento.UseVisualStyleBackColor = True
        '
        'dgEstablecimiento
        '
        Me.dgEstablecimiento.AllowUserToAddRows = False
        Me.dgEstablecimiento.AllowUserToDeleteRows = False
        Me.dgEstablecimiento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgEstablecimiento.BackgroundColor = System.Drawing.Color.White
        Me.dgEstablecimiento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgEstablecimiento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgEstablecimiento.Location = New System.Drawing.Point(6, 3)
        Me.dgEstablecimiento.Name = "dgEstablecimiento"
        Me.dgEstablecimiento.ReadOnly = True
        Me.dgEstablecimiento.Size = New System.Drawing.Size(975, 396)
        Me.dgEstablecimiento.TabIndex = 3
        '
        'TabPageUnidadNegocio
        '
        Me.TabPageUnidadNegocio.Controls.Add(Me.dgUnidadNegocio)
        Me.TabPageUnidadNegocio.Location = New System.Drawing.Point(4, 22)
        Me.TabPageUnidadNegocio.Name = "TabPageUnidadNegocio"
        Me.TabPageUnidadNegocio.Size = New System.Drawing.Size(987, 418)
        Me.TabPageUnidadNegocio.TabIndex = 5
        Me.TabPageUnidadNegocio.Text = "Unidad de negocio"
        Me.TabPageUnidadNegocio.UseVisualStyleBackColor = True
        '
        'dgUnidadNegocio
        '
        Me.dgUnidadNegocio.AllowUserToAddRows = False
        Me.dgUnidadNegocio.AllowUserToDeleteRows = False
        Me.dgUnidadNegocio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgUnidadNegocio.BackgroundColor = System.Drawing.Color.White
        Me.dgUnidadNegocio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgUnidadNegocio.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgUnidadNegocio.Location = New System.Drawing.Point(6, 4)
        Me.dgUnidadNegocio.Name = "dgUnidadNegocio"
        Me.dgUnidadNegocio.ReadOnly = True
        Me.dgUnidadNegocio.Size = New System.Drawing.Size(975, 411)
        Me.dgUnidadNegocio.TabIndex = 4
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(984, 33)
        Me.txtTitulo.TabIndex = 12
        Me.txtTitulo.Text = "INFORMES COMPARATIVOS DE INGRESOS POR VENTAS PERIODICO"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EjecutarToolStripButton1, Me.ToolStripSeparator1, Me.ExcelToolStripButton, Me.ToolStripSeparator2, Me.SalirToolStripButton2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 13
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'EjecutarToolStripButton1
        '
        Me.EjecutarToolStripButton1.Image = My.Resources.Resources.Media01
        Me.EjecutarToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EjecutarToolStripButton1.Name = "EjecutarToolStripButton1"
        Me.EjecutarToolStripButton1.Size = New System.Drawing.Size(69, 22)
        Me.EjecutarToolStripButton1.Text = "&Ejecutar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ExcelToolStripButton
        '
        Me.ExcelToolStripButton.Enabled = False
        Me.ExcelToolStripButton.Image = CType(resources.GetObject("ExcelToolStripButton.Image"), System.Drawing.Image)
        Me.ExcelToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExcelToolStripButton.Name = "ExcelToolStripButton"
        Me.ExcelToolStripButton.Size = New System.Drawing.Size(107, 22)
        Me.ExcelToolStripButton.Text = "Microsoft Excel"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton2
        '
        Me.SalirToolStripButton2.Image = My.Resources.Resources.shell32_221
        Me.SalirToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton2.Name = "SalirToolStripButton2"
        Me.SalirToolStripButton2.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton2.Text = "&Salir"
        '
        'frmListados_movimientos_estadisticas_tesoreria_ingreso_por_ventas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(984, 561)
        Me.Controls.Add(Me.tb)
        Me.Controls.Add(Me.dtpDesde)
        Me.Controls.Add(Me.dtpHasta)
        Me.Controls.Add(Me.txtPeriodo_hasta)
        Me.Controls.Add(Me.txtPeriodo_desde)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.txtTitulo)
        Me.KeyPreview = True
        Me.Name = "frmListados_movimientos_estadisticas_tesoreria_ingreso_por_ventas"
        Me.Text = "Informes comparativos de ingresos por venta periódico"
        Me.tb.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPageCodigoMedioPago.ResumeLayout(False)
        CType(Me.dgCodigoMedioPago, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageCodigoCuentaTesoreria.ResumeLayout(False)
        CType(Me.dgCodigoCuentaTesoreria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePuntoVenta.ResumeLayout(False)
        CType(Me.dgPuntoVenta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageEstablecimiento.ResumeLayout(False)
        CType(Me.dgEstablecimiento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageUnidadNegocio.ResumeLayout(False)
        CType(Me.dgUnidadNegocio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents dtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtPeriodo_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtPeriodo_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tb As System.Windows.Forms.TabControl
    Friend WithEvents TabPageCodigoMedioPago As System.Windows.Forms.TabPage
    Friend WithEvents dgCodigoMedioPago As System.Windows.Forms.DataGridView
    Friend WithEvents TabPageCodigoCuentaTesoreria As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents dgCodigoCuentaTesoreria As System.Windows.Forms.DataGridView
    Friend WithEvents txtCodigo_medio_pago As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion_familia As System.Windows.Forms.Label
    Friend WithEvents TabPagePuntoVenta As System.Windows.Forms.TabPage
    Friend WithEvents dgPuntoVenta As System.Windows.Forms.DataGridView
    Friend WithEvents TabPageEstablecimiento As System.Windows.Forms.TabPage
    Friend WithEvents dgEstablecimiento As System.Windows.Forms.DataGridView
    Friend WithEvents cmdBuscarEstablecimiento As System.Windows.Forms.Button
    Friend WithEvents txtNumero_establecimiento As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion_establecimiento As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion_cuenta_tesoreria As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarCuentaTesoreria As System.Windows.Forms.Button
    Friend WithEvents txtCodigo_cuenta_tesoreria As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabPageUnidadNegocio As System.Windows.Forms.TabPage
    Friend WithEvents dgUnidadNegocio As System.Windows.Forms.DataGridView
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents EjecutarToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExcelToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton2 As System.Windows.Forms.ToolStripButton
End Class
