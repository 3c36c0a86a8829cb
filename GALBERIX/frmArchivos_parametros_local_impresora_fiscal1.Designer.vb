<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_parametros_local_impresora_fiscal1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_parametros_local_impresora_fiscal1))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtImpresora_instalada = New System.Windows.Forms.Label()
        Me.cmdBuscarImpresora = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAplicar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPuerto = New System.Windows.Forms.TextBox()
        Me.txtVelocidad = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLongitud_medio_pago = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtLongitud_domicilio = New System.Windows.Forms.TextBox()
        Me.txtLongitud_encabezado = New System.Windows.Forms.TextBox()
        Me.txtLongitud_pie = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkUsarDescripcionCorta = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkFiscalizada = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTipo_tecnologia = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtIp_impresora_fiscal = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtPuerto_tcp = New System.Windows.Forms.TextBox()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 538)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(712, 24)
        Me.StatusStrip1.TabIndex = 10079
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(72, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = Global.GALBERIX.My.Resources.Resources.printer
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Location = New System.Drawing.Point(11, 9)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(50, 42)
        Me.Panel4.TabIndex = 10116
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(91, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(172, 25)
        Me.Label3.TabIndex = 10117
        Me.Label3.Text = "Impresora Fiscal"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Silver
        Me.Panel6.Location = New System.Drawing.Point(96, 82)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(600, 1)
        Me.Panel6.TabIndex = 10118
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(93, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(603, 35)
        Me.Label4.TabIndex = 10119
        Me.Label4.Text = "Indique los parámetros de la impresora fiscal instalada. Se recomienda leer el man" & _
            "ual del dipositivo para obtener un funcionamiento optimizado."
        '
        'txtImpresora_instalada
        '
        Me.txtImpresora_instalada.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImpresora_instalada.Location = New System.Drawing.Point(96, 125)
        Me.txtImpresora_instalada.Name = "txtImpresora_instalada"
        Me.txtImpresora_instalada.Size = New System.Drawing.Size(563, 23)
        Me.txtImpresora_instalada.TabIndex = 10120
        Me.txtImpresora_instalada.Text = "No hay impresora conectada"
        '
        'cmdBuscarImpresora
        '
        Me.cmdBuscarImpresora.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBuscarImpresora.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarImpresora.BackgroundImage = CType(resources.GetObject("cmdBuscarImpresora.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarImpresora.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarImpresora.FlatAppearance.BorderSize = 0
        Me.cmdBuscarImpresora.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarImpresora.ImageKey = "(ninguno)"
        Me.cmdBuscarImpresora.Location = New System.Drawing.Point(648, 125)
        Me.cmdBuscarImpresora.Name = "cmdBuscarImpresora"
        Me.cmdBuscarImpresora.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarImpresora.TabIndex = 10122
        Me.cmdBuscarImpresora.TabStop = False
        Me.cmdBuscarImpresora.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAplicar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 490)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(712, 48)
        Me.Panel1.TabIndex = 10123
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(600, 8)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAplicar
        '
        Me.cmdAplicar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAplicar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAplicar.Location = New System.Drawing.Point(494, 8)
        Me.cmdAplicar.Name = "cmdAplicar"
        Me.cmdAplicar.Size = New System.Drawing.Size(100, 28)
        Me.cmdAplicar.TabIndex = 0
        Me.cmdAplicar.Text = "&Aplicar"
        Me.cmdAplicar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAplicar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(93, 225)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(326, 20)
        Me.Label1.TabIndex = 10124
        Me.Label1.Text = "Indique el número de puerto en la que instaló la impresora"
        '
        'txtPuerto
        '
        Me.txtPuerto.Location = New System.Drawing.Point(96, 251)
        Me.txtPuerto.Name = "txtPuerto"
        Me.txtPuerto.Size = New System.Drawing.Size(100, 20)
        Me.txtPuerto.TabIndex = 10
        '
        'txtVelocidad
        '
        Me.txtVelocidad.Location = New System.Drawing.Point(431, 251)
        Me.txtVelocidad.Name = "txtVelocidad"
        Me.txtVelocidad.Size = New System.Drawing.Size(100, 20)
        Me.txtVelocidad.TabIndex = 15
        Me.txtVelocidad.Text = "9600"
        Me.txtVelocidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(428, 225)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(268, 20)
        Me.Label2.TabIndex = 10126
        Me.Label2.Text = "Indique la velocidad de trabajo en baudios"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Location = New System.Drawing.Point(96, 443)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(600, 1)
        Me.Panel2.TabIndex = 10119
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(93, 457)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(603, 25)
        Me.Label6.TabIndex = 10127
        Me.Label6.Text = "Si no encuentra el modelo de su impresora se ruega comunicarse al porte técnico d" & _
            "e Fénix Software."
        '
        'txtLongitud_medio_pago
        '
        Me.txtLongitud_medio_pago.Location = New System.Drawing.Point(428, 417)
        Me.txtLongitud_medio_pago.Name = "txtLongitud_medio_pago"
        Me.txtLongitud_medio_pago.Size = New System.Drawing.Size(100, 20)
        Me.txtLongitud_medio_pago.TabIndex = 45
        Me.txtLongitud_medio_pago.Text = "50"
        Me.txtLongitud_medio_pago.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtLongitud_medio_pago, "Cada impresora especifica la longitud máxima en caracteres que es capaz de admitir" & _
                " para imprimir los medios de pago.")
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(425, 389)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(271, 20)
        Me.Label7.TabIndex = 10129
        Me.Label7.Text = "Máxima longitud en caracteres para el medio de pago"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'txtLongitud_domicilio
        '
        Me.txtLongitud_domicilio.Location = New System.Drawing.Point(96, 412)
        Me.txtLongitud_domicilio.Name = "txtLongitud_domicilio"
        Me.txtLongitud_domicilio.Size = New System.Drawing.Size(100, 20)
        Me.txtLongitud_domicilio.TabIndex = 40
        Me.txtLongitud_domicilio.Text = "50"
        Me.txtLongitud_domicilio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtLongitud_domicilio, "Cada impresora especifica la longitud máxima en caracteres que es capaz de admitir" & _
                " para imprimir el domicilio.")
        '
        'txtLongitud_encabezado
        '
        Me.txtLongitud_encabezado.Location = New System.Drawing.Point(96, 366)
        Me.txtLongitud_encabezado.Name = "txtLongitud_encabezado"
        Me.txtLongitud_encabezado.Size = New System.Drawing.Size(100, 20)
        Me.txtLongitud_encabezado.TabIndex = 30
        Me.txtLongitud_encabezado.Text = "50"
        Me.txtLongitud_encabezado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtLongitud_encabezado, "Cada impresora especifica la longitud máxima en caracteres que es capaz de admitir" & _
                " para imprimir el domicilio.")
        '
        'txtLongitud_pie
        '
        Me.txtLongitud_pie.Location = New System.Drawing.Point(428, 366)
        Me.txtLongitud_pie.Name = "txtLongitud_pie"
        Me.txtLongitud_pie.Size = New System.Drawing.Size(100, 20)
        Me.txtLongitud_pie.TabIndex = 35
        Me.txtLongitud_pie.Text = "50"
        Me.txtLongitud_pie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtLongitud_pie, "Cada impresora especifica la longitud máxima en caracteres que es capaz de admitir" & _
                " para imprimir el domicilio.")
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(93, 389)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(321, 20)
        Me.Label10.TabIndex = 10134
        Me.Label10.Text = "Máxima longitud en caracteres para domicilio"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(93, 342)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(321, 20)
        Me.Label9.TabIndex = 10135
        Me.Label9.Text = "Máxima longitud en caracteres para encabezado"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(425, 342)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(271, 20)
        Me.Label11.TabIndex = 10136
        Me.Label11.Text = "Máxima longitud en caracteres para pie"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(93, 282)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(326, 20)
        Me.Label8.TabIndex = 10131
        Me.Label8.Text = "Largo de descripción de Items de venta"
        '
        'chkUsarDescripcionCorta
        '
        Me.chkUsarDescripcionCorta.AutoSize = True
        Me.chkUsarDescripcionCorta.Location = New System.Drawing.Point(96, 307)
        Me.chkUsarDescripcionCorta.Name = "chkUsarDescripcionCorta"
        Me.chkUsarDescripcionCorta.Size = New System.Drawing.Size(305, 17)
        Me.chkUsarDescripcionCorta.TabIndex = 20
        Me.chkUsarDescripcionCorta.Text = "Descripciones cortas 20 caracteres (tiques y tiques factura)"
        Me.chkUsarDescripcionCorta.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(425, 282)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(271, 20)
        Me.Label12.TabIndex = 10137
        Me.Label12.Text = "Impresora fiscalizada"
        '
        'chkFiscalizada
        '
        Me.chkFiscalizada.AutoSize = True
        Me.chkFiscalizada.Location = New System.Drawing.Point(428, 307)
        Me.chkFiscalizada.Name = "chkFiscalizada"
        Me.chkFiscalizada.Size = New System.Drawing.Size(99, 17)
        Me.chkFiscalizada.TabIndex = 25
        Me.chkFiscalizada.Text = "Está fiscalizada"
        Me.chkFiscalizada.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(97, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(603, 20)
        Me.Label5.TabIndex = 10138
        Me.Label5.Text = "Marca y modelo de impresora"
        '
        'txtTipo_tecnologia
        '
        Me.txtTipo_tecnologia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_tecnologia.FormattingEnabled = True
        Me.txtTipo_tecnologia.Items.AddRange(New Object() {"(Tecnología)", "1 - Vieja tecnología", "2 - Nueva tecnología"})
        Me.txtTipo_tecnologia.Location = New System.Drawing.Point(96, 188)
        Me.txtTipo_tecnologia.Name = "txtTipo_tecnologia"
        Me.txtTipo_tecnologia.Size = New System.Drawing.Size(305, 21)
        Me.txtTipo_tecnologia.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(93, 165)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(308, 20)
        Me.Label13.TabIndex = 10140
        Me.Label13.Text = "Tecnología de impresora"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(428, 165)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(268, 20)
        Me.Label14.TabIndex = 10141
        Me.Label14.Text = "Indique la velocidad de trabajo en baudios"
        '
        'txtIp_impresora_fiscal
        '
        Me.txtIp_impresora_fiscal.Location = New System.Drawing.Point(452, 189)
        Me.txtIp_impresora_fiscal.Name = "txtIp_impresora_fiscal"
        Me.txtIp_impresora_fiscal.Size = New System.Drawing.Size(79, 20)
        Me.txtIp_impresora_fiscal.TabIndex = 1
        Me.txtIp_impresora_fiscal.Text = "127.0.0.1"
        Me.txtIp_impresora_fiscal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(431, 192)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 13)
        Me.Label15.TabIndex = 10142
        Me.Label15.Text = "IP"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(546, 192)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(76, 13)
        Me.Label17.TabIndex = 10144
        Me.Label17.Text = "PUERTO TCP"
        '
        'txtPuerto_tcp
        '
        Me.txtPuerto_tcp.Location = New System.Drawing.Point(628, 188)
        Me.txtPuerto_tcp.Name = "txtPuerto_tcp"
        Me.txtPuerto_tcp.Size = New System.Drawing.Size(68, 20)
        Me.txtPuerto_tcp.TabIndex = 2
        Me.txtPuerto_tcp.Text = "80"
        Me.txtPuerto_tcp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmArchivos_parametros_local_impresora_fiscal1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(712, 562)
        Me.Controls.Add(Me.txtPuerto_tcp)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtIp_impresora_fiscal)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtTipo_tecnologia)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.chkFiscalizada)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.chkUsarDescripcionCorta)
        Me.Controls.Add(Me.txtLongitud_pie)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtLongitud_encabezado)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtLongitud_domicilio)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtLongitud_medio_pago)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtVelocidad)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPuerto)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdBuscarImpresora)
        Me.Controls.Add(Me.txtImpresora_instalada)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label4)
        Me.Name = "frmArchivos_parametros_local_impresora_fiscal1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuración de Impresora Fiscal"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtImpresora_instalada As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarImpresora As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAplicar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPuerto As System.Windows.Forms.TextBox
    Friend WithEvents txtVelocidad As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLongitud_medio_pago As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtLongitud_domicilio As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtLongitud_encabezado As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtLongitud_pie As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkUsarDescripcionCorta As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkFiscalizada As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_tecnologia As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtIp_impresora_fiscal As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtPuerto_tcp As System.Windows.Forms.TextBox

End Class
