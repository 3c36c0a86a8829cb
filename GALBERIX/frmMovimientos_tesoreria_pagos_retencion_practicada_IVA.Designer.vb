<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_tesoreria_pagos_retencion_practicada_IVA
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtImporte_retencion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.txtCodigo_cuenta = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_neto = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_iva = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtImporte_total = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.dgcPorcentaje_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcDescripcion_porcentaje_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcPorcentaje_retencion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcImporte_retencion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CodigoRegimenToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtNumero_certificado = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtImporte_retencion
        '
        Me.txtImporte_retencion.Location = New System.Drawing.Point(141, 157)
        Me.txtImporte_retencion.Name = "txtImporte_retencion"
        Me.txtImporte_retencion.Size = New System.Drawing.Size(110, 20)
        Me.txtImporte_retencion.TabIndex = 30
        Me.txtImporte_retencion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(4, 160)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 10096
        Me.Label2.Text = "IMPORTE"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 283)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(668, 48)
        Me.Panel1.TabIndex = 100
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(554, 8)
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
        Me.cmdAceptar.Location = New System.Drawing.Point(448, 8)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(100, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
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
        Me.txtTitulo.Size = New System.Drawing.Size(668, 30)
        Me.txtTitulo.TabIndex = 10107
        Me.txtTitulo.Text = "RETENCION DE IVA"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCodigo_cuenta
        '
        Me.txtCodigo_cuenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCodigo_cuenta.FormattingEnabled = True
        Me.txtCodigo_cuenta.Location = New System.Drawing.Point(141, 211)
        Me.txtCodigo_cuenta.Name = "txtCodigo_cuenta"
        Me.txtCodigo_cuenta.Size = New System.Drawing.Size(508, 21)
        Me.txtCodigo_cuenta.TabIndex = 40
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(4, 214)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 13)
        Me.Label1.TabIndex = 10120
        Me.Label1.Text = "CUENTA DE TESORERIA"
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel2, Me.txtImporte_neto, Me.ToolStripStatusLabel1, Me.txtImporte_iva, Me.ToolStripStatusLabel3, Me.txtImporte_total})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 331)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(668, 24)
        Me.StatusStrip2.TabIndex = 10127
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(52, 19)
        Me.ToolStripStatusLabel5.Text = "ESC Salir"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(91, 19)
        Me.ToolStripStatusLabel2.Text = "IMPORTE NETO"
        '
        'txtImporte_neto
        '
        Me.txtImporte_neto.AutoSize = False
        Me.txtImporte_neto.Name = "txtImporte_neto"
        Me.txtImporte_neto.Size = New System.Drawing.Size(100, 19)
        Me.txtImporte_neto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(79, 19)
        Me.ToolStripStatusLabel1.Text = "IMPORTE IVA"
        '
        'txtImporte_iva
        '
        Me.txtImporte_iva.AutoSize = False
        Me.txtImporte_iva.Name = "txtImporte_iva"
        Me.txtImporte_iva.Size = New System.Drawing.Size(100, 19)
        Me.txtImporte_iva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(94, 19)
        Me.ToolStripStatusLabel3.Text = "IMPORTE TOTAL"
        '
        'txtImporte_total
        '
        Me.txtImporte_total.AutoSize = False
        Me.txtImporte_total.Name = "txtImporte_total"
        Me.txtImporte_total.Size = New System.Drawing.Size(100, 19)
        Me.txtImporte_total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcPorcentaje_iva, Me.dgcDescripcion_porcentaje_iva, Me.dgcImporte_iva, Me.dgcPorcentaje_retencion, Me.dgcImporte_retencion})
        Me.dg.EnableHeadersVisualStyles = False
        Me.dg.Location = New System.Drawing.Point(0, 31)
        Me.dg.Name = "dg"
        Me.dg.Size = New System.Drawing.Size(668, 94)
        Me.dg.TabIndex = 10128
        '
        'dgcPorcentaje_iva
        '
        Me.dgcPorcentaje_iva.DataPropertyName = "PORCENTAJE_IVA"
        Me.dgcPorcentaje_iva.Frozen = True
        Me.dgcPorcentaje_iva.HeaderText = "PORCENTAJE IVA"
        Me.dgcPorcentaje_iva.Name = "dgcPorcentaje_iva"
        Me.dgcPorcentaje_iva.Visible = False
        Me.dgcPorcentaje_iva.Width = 200
        '
        'dgcDescripcion_porcentaje_iva
        '
        Me.dgcDescripcion_porcentaje_iva.DataPropertyName = "DESCRIPCION_TIPO_PORCENTAJE_IVA"
        Me.dgcDescripcion_porcentaje_iva.HeaderText = "% IVA"
        Me.dgcDescripcion_porcentaje_iva.Name = "dgcDescripcion_porcentaje_iva"
        Me.dgcDescripcion_porcentaje_iva.ReadOnly = True
        Me.dgcDescripcion_porcentaje_iva.Width = 200
        '
        'dgcImporte_iva
        '
        Me.dgcImporte_iva.DataPropertyName = "IMPORTE_IVA"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcImporte_iva.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgcImporte_iva.HeaderText = "IMPORTE IVA"
        Me.dgcImporte_iva.Name = "dgcImporte_iva"
        Me.dgcImporte_iva.ReadOnly = True
        Me.dgcImporte_iva.Width = 120
        '
        'dgcPorcentaje_retencion
        '
        Me.dgcPorcentaje_retencion.DataPropertyName = "PORCENTAJE_RETENCION"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        Me.dgcPorcentaje_retencion.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgcPorcentaje_retencion.HeaderText = "% RETENCION"
        Me.dgcPorcentaje_retencion.Name = "dgcPorcentaje_retencion"
        Me.dgcPorcentaje_retencion.Width = 120
        '
        'dgcImporte_retencion
        '
        Me.dgcImporte_retencion.DataPropertyName = "IMPORTE_RETENCION"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "#,###,##0.00"
        Me.dgcImporte_retencion.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgcImporte_retencion.HeaderText = "RETENCION"
        Me.dgcImporte_retencion.Name = "dgcImporte_retencion"
        Me.dgcImporte_retencion.ReadOnly = True
        Me.dgcImporte_retencion.Width = 170
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 13)
        Me.Label4.TabIndex = 10130
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Location = New System.Drawing.Point(7, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(649, 19)
        Me.Label5.TabIndex = 10131
        Me.Label5.Text = "RETENCION"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel4, Me.CodigoRegimenToolStripStatusLabel2, Me.ToolStripStatusLabel6})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 355)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(668, 22)
        Me.StatusStrip1.TabIndex = 10151
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(105, 17)
        Me.ToolStripStatusLabel4.Text = "CODIGO REGIMEN"
        '
        'CodigoRegimenToolStripStatusLabel2
        '
        Me.CodigoRegimenToolStripStatusLabel2.AutoSize = False
        Me.CodigoRegimenToolStripStatusLabel2.BackColor = System.Drawing.Color.White
        Me.CodigoRegimenToolStripStatusLabel2.Name = "CodigoRegimenToolStripStatusLabel2"
        Me.CodigoRegimenToolStripStatusLabel2.Size = New System.Drawing.Size(100, 17)
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(4, 17)
        '
        'txtNumero_certificado
        '
        Me.txtNumero_certificado.Location = New System.Drawing.Point(141, 183)
        Me.txtNumero_certificado.MaxLength = 12
        Me.txtNumero_certificado.Name = "txtNumero_certificado"
        Me.txtNumero_certificado.Size = New System.Drawing.Size(508, 20)
        Me.txtNumero_certificado.TabIndex = 31
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(4, 186)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(111, 13)
        Me.Label3.TabIndex = 10153
        Me.Label3.Text = "Nº DE CERTIFICADO"
        '
        'frmMovimientos_tesoreria_pagos_retencion_practicada_IVA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(668, 377)
        Me.Controls.Add(Me.txtNumero_certificado)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtCodigo_cuenta)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.txtImporte_retencion)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.StatusStrip2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_tesoreria_pagos_retencion_practicada_IVA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Retención de IVA"
        Me.Panel1.ResumeLayout(False)
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtImporte_retencion As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_cuenta As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip2 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtImporte_total As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtImporte_neto As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtImporte_iva As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dgcPorcentaje_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_porcentaje_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_retencion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_retencion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CodigoRegimenToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtNumero_certificado As TextBox
    Friend WithEvents Label3 As Label
End Class
