<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_formato_factura_propiedades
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_formato_factura_propiedades))
        Me.txtTamaño_fuente_encabezado = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtNombre_Fuente_encabezado = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtNombre_fuente_detalle = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTamaño_fuente_detalle = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdBuscarFuenteDetalle = New System.Windows.Forms.Button()
        Me.txtNombre_fuente_totales = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTamaño_fuente_totales = New System.Windows.Forms.TextBox()
        Me.cmdBuscarFuenteTotales = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtAltura_encabezado = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkImprimir_titulos_campo = New System.Windows.Forms.CheckBox()
        Me.txtInterlineado = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtPosicion_Y_totales = New System.Windows.Forms.TextBox()
        Me.txtPosicion_X_totales = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtLugar_titulo_total = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtAlineado_campo_total = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAltura_totales = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmdDialogoFuenteEncabezado = New System.Windows.Forms.Button()
        Me.txtAltura_pagina = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.chkEncabezado_imprimir_negrita = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkDetalle_Imprimir_negrita = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtTotales2_altura = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.chkTotales_imprimir_negrita = New System.Windows.Forms.CheckBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTamaño_fuente_encabezado
        '
        Me.txtTamaño_fuente_encabezado.Location = New System.Drawing.Point(196, 160)
        Me.txtTamaño_fuente_encabezado.MaxLength = 15
        Me.txtTamaño_fuente_encabezado.Name = "txtTamaño_fuente_encabezado"
        Me.txtTamaño_fuente_encabezado.Size = New System.Drawing.Size(79, 20)
        Me.txtTamaño_fuente_encabezado.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(23, 163)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "TAMAÑO FUENTE"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 505)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(596, 48)
        Me.Panel1.TabIndex = 999
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(484, 8)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAceptar.Location = New System.Drawing.Point(378, 8)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(100, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(86, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(256, 22)
        Me.Label8.TabIndex = 10144
        Me.Label8.Text = "Párametros del comprobante"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(88, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(416, 40)
        Me.Label11.TabIndex = 10145
        Me.Label11.Text = "Introduzca la configuración de fuentes y otros parámeros del comprobante." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Las coordenadas, altu" & _
    "ra e interlineado del detalle se indican en cm." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel4.Location = New System.Drawing.Point(12, 80)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(581, 1)
        Me.Panel4.TabIndex = 10146
        '
        'txtNombre_Fuente_encabezado
        '
        Me.txtNombre_Fuente_encabezado.Location = New System.Drawing.Point(196, 134)
        Me.txtNombre_Fuente_encabezado.Name = "txtNombre_Fuente_encabezado"
        Me.txtNombre_Fuente_encabezado.Size = New System.Drawing.Size(351, 20)
        Me.txtNombre_Fuente_encabezado.TabIndex = 20
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(23, 137)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(126, 13)
        Me.Label6.TabIndex = 10147
        Me.Label6.Text = "FUENTE ENCABEZADO"
        '
        'Panel5
        '
        Me.Panel5.BackgroundImage = My.Resources.Resources.CP_60
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.Location = New System.Drawing.Point(12, 12)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(68, 54)
        Me.Panel5.TabIndex = 10143
        '
        'txtNombre_fuente_detalle
        '
        Me.txtNombre_fuente_detalle.Location = New System.Drawing.Point(143, 63)
        Me.txtNombre_fuente_detalle.Name = "txtNombre_fuente_detalle"
        Me.txtNombre_fuente_detalle.Size = New System.Drawing.Size(401, 20)
        Me.txtNombre_fuente_detalle.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(22, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 13)
        Me.Label1.TabIndex = 10153
        Me.Label1.Text = "FUENTE DETALLE"
        '
        'txtTamaño_fuente_detalle
        '
        Me.txtTamaño_fuente_detalle.Location = New System.Drawing.Point(143, 89)
        Me.txtTamaño_fuente_detalle.MaxLength = 15
        Me.txtTamaño_fuente_detalle.Name = "txtTamaño_fuente_detalle"
        Me.txtTamaño_fuente_detalle.Size = New System.Drawing.Size(79, 20)
        Me.txtTamaño_fuente_detalle.TabIndex = 31
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(20, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 13)
        Me.Label2.TabIndex = 10151
        Me.Label2.Text = "TAMAÑO FUENTE"
        '
        'cmdBuscarFuenteDetalle
        '
        Me.cmdBuscarFuenteDetalle.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarFuenteDetalle.BackgroundImage = CType(resources.GetObject("cmdBuscarFuenteDetalle.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarFuenteDetalle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarFuenteDetalle.FlatAppearance.BorderSize = 0
        Me.cmdBuscarFuenteDetalle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarFuenteDetalle.ImageKey = "(ninguno)"
        Me.cmdBuscarFuenteDetalle.Location = New System.Drawing.Point(523, 64)
        Me.cmdBuscarFuenteDetalle.Name = "cmdBuscarFuenteDetalle"
        Me.cmdBuscarFuenteDetalle.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarFuenteDetalle.TabIndex = 10154
        Me.cmdBuscarFuenteDetalle.TabStop = False
        Me.cmdBuscarFuenteDetalle.UseVisualStyleBackColor = False
        '
        'txtNombre_fuente_totales
        '
        Me.txtNombre_fuente_totales.Location = New System.Drawing.Point(138, 59)
        Me.txtNombre_fuente_totales.Name = "txtNombre_fuente_totales"
        Me.txtNombre_fuente_totales.Size = New System.Drawing.Size(378, 20)
        Me.txtNombre_fuente_totales.TabIndex = 40
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(17, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 13)
        Me.Label3.TabIndex = 10159
        Me.Label3.Text = "FUENTE DETALLE"
        '
        'txtTamaño_fuente_totales
        '
        Me.txtTamaño_fuente_totales.Location = New System.Drawing.Point(138, 85)
        Me.txtTamaño_fuente_totales.MaxLength = 15
        Me.txtTamaño_fuente_totales.Name = "txtTamaño_fuente_totales"
        Me.txtTamaño_fuente_totales.Size = New System.Drawing.Size(79, 20)
        Me.txtTamaño_fuente_totales.TabIndex = 41
        '
        'cmdBuscarFuenteTotales
        '
        Me.cmdBuscarFuenteTotales.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscarFuenteTotales.BackgroundImage = CType(resources.GetObject("cmdBuscarFuenteTotales.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscarFuenteTotales.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscarFuenteTotales.FlatAppearance.BorderSize = 0
        Me.cmdBuscarFuenteTotales.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscarFuenteTotales.ImageKey = "(ninguno)"
        Me.cmdBuscarFuenteTotales.Location = New System.Drawing.Point(522, 57)
        Me.cmdBuscarFuenteTotales.Name = "cmdBuscarFuenteTotales"
        Me.cmdBuscarFuenteTotales.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscarFuenteTotales.TabIndex = 10160
        Me.cmdBuscarFuenteTotales.TabStop = False
        Me.cmdBuscarFuenteTotales.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 107)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 13)
        Me.Label10.TabIndex = 10164
        Me.Label10.Text = "Encabezado"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(18, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(524, 20)
        Me.Label12.TabIndex = 10165
        Me.Label12.Text = "Totales"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAltura_encabezado
        '
        Me.txtAltura_encabezado.Location = New System.Drawing.Point(196, 188)
        Me.txtAltura_encabezado.MaxLength = 15
        Me.txtAltura_encabezado.Name = "txtAltura_encabezado"
        Me.txtAltura_encabezado.Size = New System.Drawing.Size(79, 20)
        Me.txtAltura_encabezado.TabIndex = 22
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(24, 195)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(126, 13)
        Me.Label13.TabIndex = 10166
        Me.Label13.Text = "ALTURA ENCABEZADO"
        '
        'chkImprimir_titulos_campo
        '
        Me.chkImprimir_titulos_campo.AutoSize = True
        Me.chkImprimir_titulos_campo.ForeColor = System.Drawing.Color.Navy
        Me.chkImprimir_titulos_campo.Location = New System.Drawing.Point(143, 140)
        Me.chkImprimir_titulos_campo.Name = "chkImprimir_titulos_campo"
        Me.chkImprimir_titulos_campo.Size = New System.Drawing.Size(142, 17)
        Me.chkImprimir_titulos_campo.TabIndex = 7
        Me.chkImprimir_titulos_campo.Text = "Imprime titulos de campo"
        Me.chkImprimir_titulos_campo.UseVisualStyleBackColor = True
        '
        'txtInterlineado
        '
        Me.txtInterlineado.Location = New System.Drawing.Point(143, 114)
        Me.txtInterlineado.MaxLength = 15
        Me.txtInterlineado.Name = "txtInterlineado"
        Me.txtInterlineado.Size = New System.Drawing.Size(76, 20)
        Me.txtInterlineado.TabIndex = 32
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(22, 121)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(87, 13)
        Me.Label14.TabIndex = 10170
        Me.Label14.Text = "INTERLINEADO"
        '
        'txtPosicion_Y_totales
        '
        Me.txtPosicion_Y_totales.Location = New System.Drawing.Point(183, 174)
        Me.txtPosicion_Y_totales.MaxLength = 15
        Me.txtPosicion_Y_totales.Name = "txtPosicion_Y_totales"
        Me.txtPosicion_Y_totales.Size = New System.Drawing.Size(59, 20)
        Me.txtPosicion_Y_totales.TabIndex = 44
        '
        'txtPosicion_X_totales
        '
        Me.txtPosicion_X_totales.Location = New System.Drawing.Point(183, 148)
        Me.txtPosicion_X_totales.MaxLength = 15
        Me.txtPosicion_X_totales.Name = "txtPosicion_X_totales"
        Me.txtPosicion_X_totales.Size = New System.Drawing.Size(79, 20)
        Me.txtPosicion_X_totales.TabIndex = 43
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(18, 151)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(124, 13)
        Me.Label16.TabIndex = 10173
        Me.Label16.Text = "POSICION X DE TOTAL"
        '
        'txtLugar_titulo_total
        '
        Me.txtLugar_titulo_total.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtLugar_titulo_total.FormattingEnabled = True
        Me.txtLugar_titulo_total.Items.AddRange(New Object() {"", "Sobre el importe", "A la izquierda del importe", "No imprimir"})
        Me.txtLugar_titulo_total.Location = New System.Drawing.Point(183, 114)
        Me.txtLugar_titulo_total.Name = "txtLugar_titulo_total"
        Me.txtLugar_titulo_total.Size = New System.Drawing.Size(359, 21)
        Me.txtLugar_titulo_total.TabIndex = 42
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(18, 120)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(152, 13)
        Me.Label17.TabIndex = 10178
        Me.Label17.Text = "LUGAR DE TITULO ""TOTAL"""
        '
        'txtAlineado_campo_total
        '
        Me.txtAlineado_campo_total.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtAlineado_campo_total.FormattingEnabled = True
        Me.txtAlineado_campo_total.Items.AddRange(New Object() {"IZQUIERDA", "DERECHA"})
        Me.txtAlineado_campo_total.Location = New System.Drawing.Point(183, 200)
        Me.txtAlineado_campo_total.Name = "txtAlineado_campo_total"
        Me.txtAlineado_campo_total.Size = New System.Drawing.Size(359, 21)
        Me.txtAlineado_campo_total.TabIndex = 45
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(18, 175)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(124, 13)
        Me.Label20.TabIndex = 10174
        Me.Label20.Text = "POSICION Y DE TOTAL"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(18, 204)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(117, 13)
        Me.Label19.TabIndex = 10180
        Me.Label19.Text = "ALINEADO DE TOTAL"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(17, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 13)
        Me.Label4.TabIndex = 10157
        Me.Label4.Text = "TAMAÑO FUENTE"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(20, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(524, 20)
        Me.Label5.TabIndex = 10181
        Me.Label5.Text = "Detalles"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(23, 103)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(524, 20)
        Me.Label7.TabIndex = 10182
        Me.Label7.Text = "Encabezado"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAltura_totales
        '
        Me.txtAltura_totales.Location = New System.Drawing.Point(183, 228)
        Me.txtAltura_totales.MaxLength = 15
        Me.txtAltura_totales.Name = "txtAltura_totales"
        Me.txtAltura_totales.Size = New System.Drawing.Size(79, 20)
        Me.txtAltura_totales.TabIndex = 46
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(18, 233)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(102, 13)
        Me.Label15.TabIndex = 10184
        Me.Label15.Text = "ALTURA TOTALES"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(23, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(524, 20)
        Me.Label21.TabIndex = 10185
        Me.Label21.Text = "Página"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdDialogoFuenteEncabezado
        '
        Me.cmdDialogoFuenteEncabezado.BackColor = System.Drawing.Color.Transparent
        Me.cmdDialogoFuenteEncabezado.BackgroundImage = CType(resources.GetObject("cmdDialogoFuenteEncabezado.BackgroundImage"), System.Drawing.Image)
        Me.cmdDialogoFuenteEncabezado.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdDialogoFuenteEncabezado.FlatAppearance.BorderSize = 0
        Me.cmdDialogoFuenteEncabezado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDialogoFuenteEncabezado.ImageKey = "(ninguno)"
        Me.cmdDialogoFuenteEncabezado.Location = New System.Drawing.Point(526, 135)
        Me.cmdDialogoFuenteEncabezado.Name = "cmdDialogoFuenteEncabezado"
        Me.cmdDialogoFuenteEncabezado.Size = New System.Drawing.Size(20, 18)
        Me.cmdDialogoFuenteEncabezado.TabIndex = 10148
        Me.cmdDialogoFuenteEncabezado.TabStop = False
        Me.cmdDialogoFuenteEncabezado.UseVisualStyleBackColor = False
        '
        'txtAltura_pagina
        '
        Me.txtAltura_pagina.Location = New System.Drawing.Point(198, 59)
        Me.txtAltura_pagina.MaxLength = 15
        Me.txtAltura_pagina.Name = "txtAltura_pagina"
        Me.txtAltura_pagina.Size = New System.Drawing.Size(79, 20)
        Me.txtAltura_pagina.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(23, 62)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(111, 13)
        Me.Label22.TabIndex = 10187
        Me.Label22.Text = "ALTURA DE PAGINA"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(291, 63)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(63, 13)
        Me.Label23.TabIndex = 10188
        Me.Label23.Text = "centímetros"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(281, 195)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(63, 13)
        Me.Label24.TabIndex = 10189
        Me.Label24.Text = "centímetros"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 87)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(578, 402)
        Me.TabControl1.TabIndex = 10190
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chkEncabezado_imprimir_negrita)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.txtAltura_pagina)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.txtTamaño_fuente_encabezado)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.cmdDialogoFuenteEncabezado)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.txtAltura_encabezado)
        Me.TabPage1.Controls.Add(Me.txtNombre_Fuente_encabezado)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(570, 376)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Encabezado"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'chkEncabezado_imprimir_negrita
        '
        Me.chkEncabezado_imprimir_negrita.AutoSize = True
        Me.chkEncabezado_imprimir_negrita.ForeColor = System.Drawing.Color.Navy
        Me.chkEncabezado_imprimir_negrita.Location = New System.Drawing.Point(307, 163)
        Me.chkEncabezado_imprimir_negrita.Name = "chkImprimir_negrita_encabezado"
        Me.chkEncabezado_imprimir_negrita.Size = New System.Drawing.Size(111, 17)
        Me.chkEncabezado_imprimir_negrita.TabIndex = 10197
        Me.chkEncabezado_imprimir_negrita.Text = "Imprimir en negrita"
        Me.chkEncabezado_imprimir_negrita.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chkDetalle_Imprimir_negrita)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.txtTotales2_altura)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.txtTamaño_fuente_detalle)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.cmdBuscarFuenteDetalle)
        Me.TabPage2.Controls.Add(Me.chkImprimir_titulos_campo)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.txtInterlineado)
        Me.TabPage2.Controls.Add(Me.txtNombre_fuente_detalle)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(570, 376)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Detalle"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'chkDetalle_Imprimir_negrita
        '
        Me.chkDetalle_Imprimir_negrita.AutoSize = True
        Me.chkDetalle_Imprimir_negrita.ForeColor = System.Drawing.Color.Navy
        Me.chkDetalle_Imprimir_negrita.Location = New System.Drawing.Point(275, 92)
        Me.chkDetalle_Imprimir_negrita.Name = "chkImprimir_negrita_detalle"
        Me.chkDetalle_Imprimir_negrita.Size = New System.Drawing.Size(111, 17)
        Me.chkDetalle_Imprimir_negrita.TabIndex = 10196
        Me.chkDetalle_Imprimir_negrita.Text = "Imprimir en negrita"
        Me.chkDetalle_Imprimir_negrita.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(225, 117)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(63, 13)
        Me.Label28.TabIndex = 10192
        Me.Label28.Text = "centímetros"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(290, 215)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(63, 13)
        Me.Label26.TabIndex = 10191
        Me.Label26.Text = "centímetros"
        '
        'txtTotales2_altura
        '
        Me.txtTotales2_altura.Location = New System.Drawing.Point(197, 211)
        Me.txtTotales2_altura.MaxLength = 16
        Me.txtTotales2_altura.Name = "txtTotales2_altura"
        Me.txtTotales2_altura.Size = New System.Drawing.Size(79, 20)
        Me.txtTotales2_altura.TabIndex = 10189
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(22, 214)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 13)
        Me.Label27.TabIndex = 10190
        Me.Label27.Text = "ALTURA DE TOTALES"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(22, 174)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(522, 20)
        Me.Label25.TabIndex = 10182
        Me.Label25.Text = "Totales 2"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.chkTotales_imprimir_negrita)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.txtAltura_totales)
        Me.TabPage3.Controls.Add(Me.txtAlineado_campo_total)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.txtTamaño_fuente_totales)
        Me.TabPage3.Controls.Add(Me.txtLugar_titulo_total)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.txtNombre_fuente_totales)
        Me.TabPage3.Controls.Add(Me.txtPosicion_Y_totales)
        Me.TabPage3.Controls.Add(Me.cmdBuscarFuenteTotales)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.txtPosicion_X_totales)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(570, 376)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Totales al pie (1)"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'chkTotales_imprimir_negrita
        '
        Me.chkTotales_imprimir_negrita.AutoSize = True
        Me.chkTotales_imprimir_negrita.ForeColor = System.Drawing.Color.Navy
        Me.chkTotales_imprimir_negrita.Location = New System.Drawing.Point(234, 88)
        Me.chkTotales_imprimir_negrita.Name = "chkImprimir_negrita_totales"
        Me.chkTotales_imprimir_negrita.Size = New System.Drawing.Size(111, 17)
        Me.chkTotales_imprimir_negrita.TabIndex = 10195
        Me.chkTotales_imprimir_negrita.Text = "Imprimir en negrita"
        Me.chkTotales_imprimir_negrita.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(263, 177)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(63, 13)
        Me.Label30.TabIndex = 10194
        Me.Label30.Text = "centímetros"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(282, 151)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(63, 13)
        Me.Label29.TabIndex = 10193
        Me.Label29.Text = "centímetros"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(282, 231)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(63, 13)
        Me.Label18.TabIndex = 10192
        Me.Label18.Text = "centímetros"
        '
        'frmArchivos_formato_factura_propiedades
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(596, 553)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArchivos_formato_factura_propiedades"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Párametros del comprobante"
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
    Friend WithEvents txtTamaño_fuente_encabezado As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtNombre_Fuente_encabezado As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNombre_fuente_detalle As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTamaño_fuente_detalle As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdBuscarFuenteDetalle As System.Windows.Forms.Button
    Friend WithEvents txtNombre_fuente_totales As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTamaño_fuente_totales As System.Windows.Forms.TextBox
    Friend WithEvents cmdBuscarFuenteTotales As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtAltura_encabezado As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkImprimir_titulos_campo As System.Windows.Forms.CheckBox
    Friend WithEvents txtInterlineado As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPosicion_Y_totales As System.Windows.Forms.TextBox
    Friend WithEvents txtPosicion_X_totales As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtLugar_titulo_total As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtAlineado_campo_total As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAltura_totales As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmdDialogoFuenteEncabezado As System.Windows.Forms.Button
    Friend WithEvents txtAltura_pagina As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtTotales2_altura As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkTotales_imprimir_negrita As System.Windows.Forms.CheckBox
    Friend WithEvents chkDetalle_Imprimir_negrita As System.Windows.Forms.CheckBox
    Friend WithEvents chkEncabezado_imprimir_negrita As System.Windows.Forms.CheckBox
End Class
