<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_cierre_z_nuevo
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
        Me.txtNumero_ultimo_df_bc = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.txtImporte_total_df = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PanelCargaManual = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdGrabar = New System.Windows.Forms.Button()
        Me.txtImporte_total_iva_df = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtNumero_ultimo_df_a = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtImporte_total_percepciones_df = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtImporte_total_percepciones_nc = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtImporte_total_nc = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtImporte_total_iva_nc = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCantidad_df_a = New System.Windows.Forms.TextBox()
        Me.txtCantidad_df_bc = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNumero_ultimo_nc_a = New System.Windows.Forms.TextBox()
        Me.txtNumero_ultimo_nc_bc = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCantidad_nc_a = New System.Windows.Forms.TextBox()
        Me.txtCantidad_nc_bc = New System.Windows.Forms.TextBox()
        Me.txtNumero2 = New System.Windows.Forms.TextBox()
        Me.txtNumero1 = New System.Windows.Forms.TextBox()
        Me.txtFecha = New System.Windows.Forms.MaskedTextBox()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtImporte_total_impuestos_internos_df = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtImporte_total_impuestos_internos_nc = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtNumero_local = New System.Windows.Forms.TextBox()
        Me.StatusStrip1.SuspendLayout()
        Me.PanelCargaManual.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNumero_ultimo_df_bc
        '
        Me.txtNumero_ultimo_df_bc.Location = New System.Drawing.Point(275, 143)
        Me.txtNumero_ultimo_df_bc.MaxLength = 10
        Me.txtNumero_ultimo_df_bc.Name = "txtNumero_ultimo_df_bc"
        Me.txtNumero_ultimo_df_bc.Size = New System.Drawing.Size(99, 20)
        Me.txtNumero_ultimo_df_bc.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(11, 146)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(164, 13)
        Me.Label14.TabIndex = 10142
        Me.Label14.Text = "Nº DEL ULTIMO DF TIQUE/B/C"
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.SteelBlue
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(794, 37)
        Me.txtTitulo.TabIndex = 10144
        Me.txtTitulo.Text = "CIERRE Z"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtImporte_total_df
        '
        Me.txtImporte_total_df.Location = New System.Drawing.Point(275, 316)
        Me.txtImporte_total_df.MaxLength = 10
        Me.txtImporte_total_df.Name = "txtImporte_total_df"
        Me.txtImporte_total_df.Size = New System.Drawing.Size(99, 20)
        Me.txtImporte_total_df.TabIndex = 2
        Me.txtImporte_total_df.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(11, 316)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 13)
        Me.Label1.TabIndex = 10146
        Me.Label1.Text = "TOTAL FACTURADO"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 483)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(794, 24)
        Me.StatusStrip1.TabIndex = 10149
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
        'PanelCargaManual
        '
        Me.PanelCargaManual.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCargaManual.BackColor = System.Drawing.SystemColors.Control
        Me.PanelCargaManual.Controls.Add(Me.cmdCancelar)
        Me.PanelCargaManual.Controls.Add(Me.cmdGrabar)
        Me.PanelCargaManual.Location = New System.Drawing.Point(0, 438)
        Me.PanelCargaManual.Name = "PanelCargaManual"
        Me.PanelCargaManual.Size = New System.Drawing.Size(794, 46)
        Me.PanelCargaManual.TabIndex = 4
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.Location = New System.Drawing.Point(688, 8)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 105
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdGrabar
        '
        Me.cmdGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrabar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGrabar.Location = New System.Drawing.Point(583, 8)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(99, 28)
        Me.cmdGrabar.TabIndex = 103
        Me.cmdGrabar.Text = "&Grabar"
        Me.cmdGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrabar.UseVisualStyleBackColor = True
        '
        'txtImporte_total_iva_df
        '
        Me.txtImporte_total_iva_df.Location = New System.Drawing.Point(275, 342)
        Me.txtImporte_total_iva_df.MaxLength = 10
        Me.txtImporte_total_iva_df.Name = "txtImporte_total_iva_df"
        Me.txtImporte_total_iva_df.Size = New System.Drawing.Size(99, 20)
        Me.txtImporte_total_iva_df.TabIndex = 3
        Me.txtImporte_total_iva_df.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(11, 342)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 13)
        Me.Label9.TabIndex = 10165
        Me.Label9.Text = "TOTAL IVA"
        '
        'txtNumero_ultimo_df_a
        '
        Me.txtNumero_ultimo_df_a.Location = New System.Drawing.Point(275, 169)
        Me.txtNumero_ultimo_df_a.MaxLength = 10
        Me.txtNumero_ultimo_df_a.Name = "txtNumero_ultimo_df_a"
        Me.txtNumero_ultimo_df_a.Size = New System.Drawing.Size(99, 20)
        Me.txtNumero_ultimo_df_a.TabIndex = 10180
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(11, 172)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(114, 13)
        Me.Label19.TabIndex = 10181
        Me.Label19.Text = "Nº DEL ULTIMO DF A"
        '
        'txtImporte_total_percepciones_df
        '
        Me.txtImporte_total_percepciones_df.Location = New System.Drawing.Point(275, 392)
        Me.txtImporte_total_percepciones_df.MaxLength = 10
        Me.txtImporte_total_percepciones_df.Name = "txtImporte_total_percepciones_df"
        Me.txtImporte_total_percepciones_df.Size = New System.Drawing.Size(99, 20)
        Me.txtImporte_total_percepciones_df.TabIndex = 10182
        Me.txtImporte_total_percepciones_df.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(11, 392)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(128, 13)
        Me.Label21.TabIndex = 10183
        Me.Label21.Text = "TOTAL PERCEPCIONES"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.Location = New System.Drawing.Point(394, 284)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(369, 23)
        Me.Label35.TabIndex = 10193
        Me.Label35.Text = "Totales en notas de crédito"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Location = New System.Drawing.Point(6, 284)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(368, 23)
        Me.Label33.TabIndex = 10191
        Me.Label33.Text = "Totales en documentos fiscales"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtImporte_total_percepciones_nc
        '
        Me.txtImporte_total_percepciones_nc.Location = New System.Drawing.Point(664, 392)
        Me.txtImporte_total_percepciones_nc.MaxLength = 10
        Me.txtImporte_total_percepciones_nc.Name = "txtImporte_total_percepciones_nc"
        Me.txtImporte_total_percepciones_nc.Size = New System.Drawing.Size(99, 20)
        Me.txtImporte_total_percepciones_nc.TabIndex = 10189
        Me.txtImporte_total_percepciones_nc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(394, 392)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(128, 13)
        Me.Label30.TabIndex = 10190
        Me.Label30.Text = "TOTAL PERCEPCIONES"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(394, 323)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(111, 13)
        Me.Label31.TabIndex = 10187
        Me.Label31.Text = "TOTAL FACTURADO"
        '
        'txtImporte_total_nc
        '
        Me.txtImporte_total_nc.Location = New System.Drawing.Point(664, 316)
        Me.txtImporte_total_nc.MaxLength = 10
        Me.txtImporte_total_nc.Name = "txtImporte_total_nc"
        Me.txtImporte_total_nc.Size = New System.Drawing.Size(99, 20)
        Me.txtImporte_total_nc.TabIndex = 10185
        Me.txtImporte_total_nc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(394, 349)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(62, 13)
        Me.Label32.TabIndex = 10188
        Me.Label32.Text = "TOTAL IVA"
        '
        'txtImporte_total_iva_nc
        '
        Me.txtImporte_total_iva_nc.Location = New System.Drawing.Point(664, 342)
        Me.txtImporte_total_iva_nc.MaxLength = 10
        Me.txtImporte_total_iva_nc.Name = "txtImporte_total_iva_nc"
        Me.txtImporte_total_iva_nc.Size = New System.Drawing.Size(99, 20)
        Me.txtImporte_total_iva_nc.TabIndex = 10186
        Me.txtImporte_total_iva_nc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Location = New System.Drawing.Point(12, 111)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(753, 23)
        Me.Label29.TabIndex = 10184
        Me.Label29.Text = "Datos extraidos del controlador fiscal"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(394, 175)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 10197
        Me.Label2.Text = "CANTIDAD DF A"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(394, 149)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 13)
        Me.Label3.TabIndex = 10195
        Me.Label3.Text = "CANTIDAD DF TIQUE/B/C"
        '
        'txtCantidad_df_a
        '
        Me.txtCantidad_df_a.Location = New System.Drawing.Point(664, 172)
        Me.txtCantidad_df_a.MaxLength = 10
        Me.txtCantidad_df_a.Name = "txtCantidad_df_a"
        Me.txtCantidad_df_a.Size = New System.Drawing.Size(99, 20)
        Me.txtCantidad_df_a.TabIndex = 10196
        '
        'txtCantidad_df_bc
        '
        Me.txtCantidad_df_bc.Location = New System.Drawing.Point(664, 146)
        Me.txtCantidad_df_bc.MaxLength = 10
        Me.txtCantidad_df_bc.Name = "txtCantidad_df_bc"
        Me.txtCantidad_df_bc.Size = New System.Drawing.Size(99, 20)
        Me.txtCantidad_df_bc.TabIndex = 10194
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(11, 224)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 13)
        Me.Label4.TabIndex = 10201
        Me.Label4.Text = "Nº DEL ULTIMO NC A"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(11, 198)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(127, 13)
        Me.Label5.TabIndex = 10199
        Me.Label5.Text = "Nº DEL ULTIMO NC B/C"
        '
        'txtNumero_ultimo_nc_a
        '
        Me.txtNumero_ultimo_nc_a.Location = New System.Drawing.Point(275, 221)
        Me.txtNumero_ultimo_nc_a.MaxLength = 10
        Me.txtNumero_ultimo_nc_a.Name = "txtNumero_ultimo_nc_a"
        Me.txtNumero_ultimo_nc_a.Size = New System.Drawing.Size(99, 20)
        Me.txtNumero_ultimo_nc_a.TabIndex = 10200
        '
        'txtNumero_ultimo_nc_bc
        '
        Me.txtNumero_ultimo_nc_bc.Location = New System.Drawing.Point(275, 195)
        Me.txtNumero_ultimo_nc_bc.MaxLength = 10
        Me.txtNumero_ultimo_nc_bc.Name = "txtNumero_ultimo_nc_bc"
        Me.txtNumero_ultimo_nc_bc.Size = New System.Drawing.Size(99, 20)
        Me.txtNumero_ultimo_nc_bc.TabIndex = 10198
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(394, 230)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.TabIndex = 10205
        Me.Label6.Text = "CANTIDAD NC A"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(394, 204)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 13)
        Me.Label7.TabIndex = 10203
        Me.Label7.Text = "CANTIDAD NC B/C"
        '
        'txtCantidad_nc_a
        '
        Me.txtCantidad_nc_a.Location = New System.Drawing.Point(664, 227)
        Me.txtCantidad_nc_a.MaxLength = 10
        Me.txtCantidad_nc_a.Name = "txtCantidad_nc_a"
        Me.txtCantidad_nc_a.Size = New System.Drawing.Size(99, 20)
        Me.txtCantidad_nc_a.TabIndex = 10204
        '
        'txtCantidad_nc_bc
        '
        Me.txtCantidad_nc_bc.Location = New System.Drawing.Point(664, 201)
        Me.txtCantidad_nc_bc.MaxLength = 10
        Me.txtCantidad_nc_bc.Name = "txtCantidad_nc_bc"
        Me.txtCantidad_nc_bc.Size = New System.Drawing.Size(99, 20)
        Me.txtCantidad_nc_bc.TabIndex = 10202
        '
        'txtNumero2
        '
        Me.txtNumero2.Location = New System.Drawing.Point(676, 79)
        Me.txtNumero2.MaxLength = 8
        Me.txtNumero2.Name = "txtNumero2"
        Me.txtNumero2.Size = New System.Drawing.Size(87, 20)
        Me.txtNumero2.TabIndex = 3
        '
        'txtNumero1
        '
        Me.txtNumero1.Location = New System.Drawing.Point(612, 79)
        Me.txtNumero1.MaxLength = 5
        Me.txtNumero1.Name = "txtNumero1"
        Me.txtNumero1.Size = New System.Drawing.Size(58, 20)
        Me.txtNumero1.TabIndex = 2
        '
        'txtFecha
        '
        Me.txtFecha.Location = New System.Drawing.Point(145, 79)
        Me.txtFecha.Mask = "00/00/0000"
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(87, 20)
        Me.txtFecha.TabIndex = 1
        '
        'dtpFecha
        '
        Me.dtpFecha.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha.Location = New System.Drawing.Point(213, 79)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha.TabIndex = 10135
        Me.dtpFecha.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(11, 85)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(108, 13)
        Me.Label17.TabIndex = 10137
        Me.Label17.Text = "FECHA DE EMISION"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(481, 82)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(123, 13)
        Me.Label20.TabIndex = 10140
        Me.Label20.Text = "Nº DE COMPROBANTE"
        '
        'txtImporte_total_impuestos_internos_df
        '
        Me.txtImporte_total_impuestos_internos_df.Location = New System.Drawing.Point(275, 366)
        Me.txtImporte_total_impuestos_internos_df.MaxLength = 10
        Me.txtImporte_total_impuestos_internos_df.Name = "txtImporte_total_impuestos_internos_df"
        Me.txtImporte_total_impuestos_internos_df.Size = New System.Drawing.Size(99, 20)
        Me.txtImporte_total_impuestos_internos_df.TabIndex = 10206
        Me.txtImporte_total_impuestos_internos_df.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(11, 368)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(167, 13)
        Me.Label8.TabIndex = 10207
        Me.Label8.Text = "TOTAL IMPUESTOS INTERNOS"
        '
        'txtImporte_total_impuestos_internos_nc
        '
        Me.txtImporte_total_impuestos_internos_nc.Location = New System.Drawing.Point(664, 366)
        Me.txtImporte_total_impuestos_internos_nc.MaxLength = 10
        Me.txtImporte_total_impuestos_internos_nc.Name = "txtImporte_total_impuestos_internos_nc"
        Me.txtImporte_total_impuestos_internos_nc.Size = New System.Drawing.Size(99, 20)
        Me.txtImporte_total_impuestos_internos_nc.TabIndex = 10208
        Me.txtImporte_total_impuestos_internos_nc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(394, 372)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(167, 13)
        Me.Label10.TabIndex = 10209
        Me.Label10.Text = "TOTAL IMPUESTOS INTERNOS"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(11, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 13)
        Me.Label11.TabIndex = 10210
        Me.Label11.Text = "Nº LOCAL"
        '
        'txtNumero_local
        '
        Me.txtNumero_local.Location = New System.Drawing.Point(145, 53)
        Me.txtNumero_local.MaxLength = 4
        Me.txtNumero_local.Name = "txtNumero_local"
        Me.txtNumero_local.Size = New System.Drawing.Size(87, 20)
        Me.txtNumero_local.TabIndex = 0
        '
        'frmMovimientos_cierre_z_nuevo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(794, 507)
        Me.Controls.Add(Me.txtNumero_local)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtImporte_total_impuestos_internos_nc)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtImporte_total_impuestos_internos_df)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dtpFecha)
        Me.Controls.Add(Me.txtCantidad_nc_a)
        Me.Controls.Add(Me.txtFecha)
        Me.Controls.Add(Me.txtCantidad_nc_bc)
        Me.Controls.Add(Me.txtNumero1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNumero2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtNumero_ultimo_nc_a)
        Me.Controls.Add(Me.txtNumero_ultimo_nc_bc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCantidad_df_a)
        Me.Controls.Add(Me.txtCantidad_df_bc)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.PanelCargaManual)
        Me.Controls.Add(Me.txtImporte_total_percepciones_nc)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.txtImporte_total_nc)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.txtImporte_total_iva_df)
        Me.Controls.Add(Me.txtImporte_total_iva_nc)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtImporte_total_df)
        Me.Controls.Add(Me.txtImporte_total_percepciones_df)
        Me.Controls.Add(Me.txtNumero_ultimo_df_a)
        Me.Controls.Add(Me.txtNumero_ultimo_df_bc)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label21)
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_cierre_z_nuevo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cierre Z"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.PanelCargaManual.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNumero_ultimo_df_bc As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents txtImporte_total_df As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PanelCargaManual As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdGrabar As System.Windows.Forms.Button
    Friend WithEvents txtImporte_total_iva_df As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_ultimo_df_a As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_total_percepciones_df As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_total_percepciones_nc As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_total_nc As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_total_iva_nc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCantidad_df_a As System.Windows.Forms.TextBox
    Friend WithEvents txtCantidad_df_bc As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_ultimo_nc_a As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero_ultimo_nc_bc As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCantidad_nc_a As System.Windows.Forms.TextBox
    Friend WithEvents txtCantidad_nc_bc As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero1 As System.Windows.Forms.TextBox
    Friend WithEvents txtFecha As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_total_impuestos_internos_df As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_total_impuestos_internos_nc As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtNumero_local As System.Windows.Forms.TextBox
End Class
