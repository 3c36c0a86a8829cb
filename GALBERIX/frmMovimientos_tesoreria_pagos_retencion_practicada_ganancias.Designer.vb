<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_tesoreria_pagos_retencion_practicada_ganancias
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtImporte_pagos_mes = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.txtImporte_retencion_acumulada_mes = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtImporte_neto = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPorcentaje = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtImporte_retencion = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCodigo_regimen = New System.Windows.Forms.Label()
        Me.txtNumero_certificado = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtConcepto_retencion = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtSubtotal1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtSubtotal2 = New System.Windows.Forms.Label()
        Me.txtImporte_no_imponible = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtImporte_retencion_mes = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.txtFecha = New System.Windows.Forms.MaskedTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CodigoRegimenToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 466)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(822, 48)
        Me.Panel1.TabIndex = 100
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(708, 8)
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
        Me.cmdAceptar.Location = New System.Drawing.Point(602, 8)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(100, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'txtImporte_pagos_mes
        '
        Me.txtImporte_pagos_mes.Location = New System.Drawing.Point(186, 169)
        Me.txtImporte_pagos_mes.Name = "txtImporte_pagos_mes"
        Me.txtImporte_pagos_mes.Size = New System.Drawing.Size(110, 20)
        Me.txtImporte_pagos_mes.TabIndex = 3
        Me.txtImporte_pagos_mes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(12, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(132, 13)
        Me.Label7.TabIndex = 10110
        Me.Label7.Text = "TOTAL PAGOS DEL MES"
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.ForeColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(0, 0)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(822, 30)
        Me.txtTitulo.TabIndex = 10116
        Me.txtTitulo.Text = "RETENCION DE GANANCIAS"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtImporte_retencion_acumulada_mes
        '
        Me.txtImporte_retencion_acumulada_mes.Location = New System.Drawing.Point(186, 411)
        Me.txtImporte_retencion_acumulada_mes.Name = "txtImporte_retencion_acumulada_mes"
        Me.txtImporte_retencion_acumulada_mes.Size = New System.Drawing.Size(110, 20)
        Me.txtImporte_retencion_acumulada_mes.TabIndex = 2
        Me.txtImporte_retencion_acumulada_mes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(12, 413)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(147, 13)
        Me.Label1.TabIndex = 10142
        Me.Label1.Text = "RETENCIONES ACUM. MES"
        '
        'txtImporte_neto
        '
        Me.txtImporte_neto.Location = New System.Drawing.Point(186, 195)
        Me.txtImporte_neto.Name = "txtImporte_neto"
        Me.txtImporte_neto.Size = New System.Drawing.Size(110, 20)
        Me.txtImporte_neto.TabIndex = 4
        Me.txtImporte_neto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(12, 197)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 10144
        Me.Label2.Text = "IMPORTE NETO"
        '
        'txtPorcentaje
        '
        Me.txtPorcentaje.Location = New System.Drawing.Point(186, 313)
        Me.txtPorcentaje.Name = "txtPorcentaje"
        Me.txtPorcentaje.Size = New System.Drawing.Size(110, 20)
        Me.txtPorcentaje.TabIndex = 10
        Me.txtPorcentaje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(12, 316)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 10146
        Me.Label6.Text = "ALIC."
        '
        'txtImporte_retencion
        '
        Me.txtImporte_retencion.Location = New System.Drawing.Point(186, 437)
        Me.txtImporte_retencion.Name = "txtImporte_retencion"
        Me.txtImporte_retencion.Size = New System.Drawing.Size(110, 20)
        Me.txtImporte_retencion.TabIndex = 20
        Me.txtImporte_retencion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(12, 439)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(115, 13)
        Me.Label9.TabIndex = 10148
        Me.Label9.Text = "IMPORTE RETENIDO"
        '
        'txtCodigo_regimen
        '
        Me.txtCodigo_regimen.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodigo_regimen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodigo_regimen.ForeColor = System.Drawing.Color.Navy
        Me.txtCodigo_regimen.Location = New System.Drawing.Point(186, 42)
        Me.txtCodigo_regimen.Name = "txtCodigo_regimen"
        Me.txtCodigo_regimen.Size = New System.Drawing.Size(110, 23)
        Me.txtCodigo_regimen.TabIndex = 10150
        Me.txtCodigo_regimen.Text = "19"
        Me.txtCodigo_regimen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumero_certificado
        '
        Me.txtNumero_certificado.BackColor = System.Drawing.SystemColors.Control
        Me.txtNumero_certificado.Enabled = False
        Me.txtNumero_certificado.Location = New System.Drawing.Point(186, 104)
        Me.txtNumero_certificado.MaxLength = 16
        Me.txtNumero_certificado.Name = "txtNumero_certificado"
        Me.txtNumero_certificado.Size = New System.Drawing.Size(110, 20)
        Me.txtNumero_certificado.TabIndex = 0
        Me.txtNumero_certificado.TabStop = False
        Me.txtNumero_certificado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(12, 107)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 13)
        Me.Label10.TabIndex = 10115
        Me.Label10.Text = "Nº DE CERTIFICADO"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(12, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 10152
        Me.Label5.Text = "CODIGO"
        '
        'txtConcepto_retencion
        '
        Me.txtConcepto_retencion.Location = New System.Drawing.Point(323, 42)
        Me.txtConcepto_retencion.Name = "txtConcepto_retencion"
        Me.txtConcepto_retencion.Size = New System.Drawing.Size(499, 23)
        Me.txtConcepto_retencion.TabIndex = 10153
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(302, 172)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(327, 26)
        Me.Label4.TabIndex = 10154
        Me.Label4.Text = "-- > Total neto de impuestos en pagos anterioes del mes"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(302, 414)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(277, 13)
        Me.Label8.TabIndex = 10155
        Me.Label8.Text = "-- > Total retenciones del mes practicadas en otros pagos"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(302, 198)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(226, 13)
        Me.Label11.TabIndex = 10156
        Me.Label11.Text = "-- > Total neto de impuestos del pago en curso"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(12, 257)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(136, 13)
        Me.Label12.TabIndex = 10158
        Me.Label12.Text = "IMPORTE NO IMPONIBLE"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(12, 227)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(73, 13)
        Me.Label14.TabIndex = 10160
        Me.Label14.Text = "SUBTOTAL 1"
        '
        'txtSubtotal1
        '
        Me.txtSubtotal1.BackColor = System.Drawing.SystemColors.Control
        Me.txtSubtotal1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubtotal1.ForeColor = System.Drawing.Color.Navy
        Me.txtSubtotal1.Location = New System.Drawing.Point(186, 222)
        Me.txtSubtotal1.Name = "txtSubtotal1"
        Me.txtSubtotal1.Size = New System.Drawing.Size(110, 23)
        Me.txtSubtotal1.TabIndex = 10159
        Me.txtSubtotal1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(12, 286)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(73, 13)
        Me.Label15.TabIndex = 10162
        Me.Label15.Text = "SUBTOTAL 2"
        '
        'txtSubtotal2
        '
        Me.txtSubtotal2.BackColor = System.Drawing.SystemColors.Control
        Me.txtSubtotal2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubtotal2.ForeColor = System.Drawing.Color.Navy
        Me.txtSubtotal2.Location = New System.Drawing.Point(186, 281)
        Me.txtSubtotal2.Name = "txtSubtotal2"
        Me.txtSubtotal2.Size = New System.Drawing.Size(110, 23)
        Me.txtSubtotal2.TabIndex = 10161
        Me.txtSubtotal2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtImporte_no_imponible
        '
        Me.txtImporte_no_imponible.Location = New System.Drawing.Point(186, 254)
        Me.txtImporte_no_imponible.Name = "txtImporte_no_imponible"
        Me.txtImporte_no_imponible.Size = New System.Drawing.Size(110, 20)
        Me.txtImporte_no_imponible.TabIndex = 5
        Me.txtImporte_no_imponible.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(302, 286)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(253, 13)
        Me.Label13.TabIndex = 10163
        Me.Label13.Text = "-- > Importe subtotal 1 menos el importe no imponible"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(302, 227)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(508, 31)
        Me.Label16.TabIndex = 10164
        Me.Label16.Text = "-- > Total neto de impuestos en pagos anteriores del mes + el importe neto de imp" & _
    "uestos del pago en curso"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(302, 440)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(240, 13)
        Me.Label17.TabIndex = 10165
        Me.Label17.Text = "-- > Importe a retener en el pago el presente pago"
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Location = New System.Drawing.Point(12, 139)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(793, 23)
        Me.Label18.TabIndex = 10166
        Me.Label18.Text = "RETENCION DEL MES"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Location = New System.Drawing.Point(15, 374)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(793, 23)
        Me.Label19.TabIndex = 10167
        Me.Label19.Text = "IMPORTE A RETENER EN LA OP"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(12, 345)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(148, 13)
        Me.Label20.TabIndex = 10169
        Me.Label20.Text = "IMPORTE RETENCION MES"
        '
        'txtImporte_retencion_mes
        '
        Me.txtImporte_retencion_mes.BackColor = System.Drawing.SystemColors.Control
        Me.txtImporte_retencion_mes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImporte_retencion_mes.ForeColor = System.Drawing.Color.Navy
        Me.txtImporte_retencion_mes.Location = New System.Drawing.Point(186, 340)
        Me.txtImporte_retencion_mes.Name = "txtImporte_retencion_mes"
        Me.txtImporte_retencion_mes.Size = New System.Drawing.Size(110, 23)
        Me.txtImporte_retencion_mes.TabIndex = 10168
        Me.txtImporte_retencion_mes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(12, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 10140
        Me.Label3.Text = "FECHA"
        '
        'dtpFecha
        '
        Me.dtpFecha.CustomFormat = "dd/MM/yyyy"
        Me.dtpFecha.Enabled = False
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha.Location = New System.Drawing.Point(277, 78)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(19, 20)
        Me.dtpFecha.TabIndex = 10139
        Me.dtpFecha.TabStop = False
        '
        'txtFecha
        '
        Me.txtFecha.Enabled = False
        Me.txtFecha.Location = New System.Drawing.Point(186, 78)
        Me.txtFecha.Mask = "00/00/0000"
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.Size = New System.Drawing.Size(110, 20)
        Me.txtFecha.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(302, 257)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(229, 13)
        Me.Label21.TabIndex = 10170
        Me.Label21.Text = "-- > Parámetro establecido en el medio de pago"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(302, 316)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(229, 13)
        Me.Label22.TabIndex = 10171
        Me.Label22.Text = "-- > Parámetro establecido en el medio de pago"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(302, 345)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(224, 13)
        Me.Label23.TabIndex = 10172
        Me.Label23.Text = "-- > Total retención del mes incluido este pago"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.CodigoRegimenToolStripStatusLabel2, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 514)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(822, 22)
        Me.StatusStrip1.TabIndex = 10173
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(105, 17)
        Me.ToolStripStatusLabel1.Text = "CODIGO REGIMEN"
        '
        'CodigoRegimenToolStripStatusLabel2
        '
        Me.CodigoRegimenToolStripStatusLabel2.AutoSize = False
        Me.CodigoRegimenToolStripStatusLabel2.BackColor = System.Drawing.Color.White
        Me.CodigoRegimenToolStripStatusLabel2.Name = "CodigoRegimenToolStripStatusLabel2"
        Me.CodigoRegimenToolStripStatusLabel2.Size = New System.Drawing.Size(100, 17)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(4, 17)
        '
        'frmMovimientos_tesoreria_pagos_retencion_practicada_ganancias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(822, 536)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtImporte_retencion_mes)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtImporte_no_imponible)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtSubtotal2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtSubtotal1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtConcepto_retencion)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtCodigo_regimen)
        Me.Controls.Add(Me.txtImporte_retencion)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtPorcentaje)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtImporte_neto)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtImporte_retencion_acumulada_mes)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpFecha)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.txtNumero_certificado)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtImporte_pagos_mes)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtFecha)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "frmMovimientos_tesoreria_pagos_retencion_practicada_ganancias"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Retención de Ganancias"
        Me.Panel1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents txtImporte_pagos_mes As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents txtImporte_retencion_acumulada_mes As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_neto As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPorcentaje As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_retencion As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_regimen As System.Windows.Forms.Label
    Friend WithEvents txtNumero_certificado As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtConcepto_retencion As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSubtotal1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSubtotal2 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_no_imponible As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_retencion_mes As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFecha As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CodigoRegimenToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
End Class
