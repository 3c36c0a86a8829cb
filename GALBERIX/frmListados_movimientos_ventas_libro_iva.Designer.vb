<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListados_movimientos_ventas_libro_iva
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.PantallaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresoraToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExcelToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPeriodo = New System.Windows.Forms.MaskedTextBox()
        Me.chkResumir_consumidor_final = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbtDetallado = New System.Windows.Forms.RadioButton()
        Me.rbtResumido_por_letra = New System.Windows.Forms.RadioButton()
        Me.rbtResumido_por_punto_venta = New System.Windows.Forms.RadioButton()
        Me.rbtResumido_por_alicuota = New System.Windows.Forms.RadioButton()
        Me.chkMembrete = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPagina = New System.Windows.Forms.TextBox()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtImporte_total = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.RegistrosToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PantallaToolStripButton, Me.ToolStripSeparator1, Me.ImpresoraToolStripButton, Me.ToolStripSeparator2, Me.ExcelToolStripButton, Me.ToolStripSeparator3, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(900, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'PantallaToolStripButton
        '
        Me.PantallaToolStripButton.Name = "PantallaToolStripButton"
        Me.PantallaToolStripButton.Size = New System.Drawing.Size(55, 22)
        Me.PantallaToolStripButton.Text = "&Pantalla"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ImpresoraToolStripButton
        '
        Me.ImpresoraToolStripButton.Name = "ImpresoraToolStripButton"
        Me.ImpresoraToolStripButton.Size = New System.Drawing.Size(63, 22)
        Me.ImpresoraToolStripButton.Text = "&Impresora"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ExcelToolStripButton
        '
        Me.ExcelToolStripButton.Name = "ExcelToolStripButton"
        Me.ExcelToolStripButton.Size = New System.Drawing.Size(37, 22)
        Me.ExcelToolStripButton.Text = "&Excel"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Size = New System.Drawing.Size(33, 22)
        Me.SalirToolStripButton.Text = "&Salir"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Período (MM/AAAA):"
        '
        'txtPeriodo
        '
        Me.txtPeriodo.Location = New System.Drawing.Point(130, 37)
        Me.txtPeriodo.Mask = "00/0000"
        Me.txtPeriodo.Name = "txtPeriodo"
        Me.txtPeriodo.Size = New System.Drawing.Size(60, 20)
        Me.txtPeriodo.TabIndex = 2
        '
        'chkResumir_consumidor_final
        '
        Me.chkResumir_consumidor_final.AutoSize = True
        Me.chkResumir_consumidor_final.Location = New System.Drawing.Point(15, 70)
        Me.chkResumir_consumidor_final.Name = "chkResumir_consumidor_final"
        Me.chkResumir_consumidor_final.Size = New System.Drawing.Size(230, 17)
        Me.chkResumir_consumidor_final.TabIndex = 3
        Me.chkResumir_consumidor_final.Text = "Agrupar las ventas a consumidor final"
        Me.chkResumir_consumidor_final.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtDetallado)
        Me.GroupBox1.Controls.Add(Me.rbtResumido_por_letra)
        Me.GroupBox1.Controls.Add(Me.rbtResumido_por_punto_venta)
        Me.GroupBox1.Controls.Add(Me.rbtResumido_por_alicuota)
        Me.GroupBox1.Controls.Add(Me.chkMembrete)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtPagina)
        Me.GroupBox1.Location = New System.Drawing.Point(300, 30)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(588, 65)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Impresión"
        '
        'rbtDetallado
        '
        Me.rbtDetallado.AutoSize = True
        Me.rbtDetallado.Checked = True
        Me.rbtDetallado.Location = New System.Drawing.Point(10, 18)
        Me.rbtDetallado.Name = "rbtDetallado"
        Me.rbtDetallado.Size = New System.Drawing.Size(70, 17)
        Me.rbtDetallado.TabIndex = 0
        Me.rbtDetallado.TabStop = True
        Me.rbtDetallado.Text = "Detallado"
        Me.rbtDetallado.UseVisualStyleBackColor = True
        '
        'rbtResumido_por_letra
        '
        Me.rbtResumido_por_letra.AutoSize = True
        Me.rbtResumido_por_letra.Location = New System.Drawing.Point(100, 18)
        Me.rbtResumido_por_letra.Name = "rbtResumido_por_letra"
        Me.rbtResumido_por_letra.Size = New System.Drawing.Size(115, 17)
        Me.rbtResumido_por_letra.TabIndex = 1
        Me.rbtResumido_por_letra.Text = "Resumido por letra"
        Me.rbtResumido_por_letra.UseVisualStyleBackColor = True
        '
        'rbtResumido_por_punto_venta
        '
        Me.rbtResumido_por_punto_venta.AutoSize = True
        Me.rbtResumido_por_punto_venta.Location = New System.Drawing.Point(230, 18)
        Me.rbtResumido_por_punto_venta.Name = "rbtResumido_por_punto_venta"
        Me.rbtResumido_por_punto_venta.Size = New System.Drawing.Size(170, 17)
        Me.rbtResumido_por_punto_venta.TabIndex = 2
        Me.rbtResumido_por_punto_venta.Text = "Resumido por punto de venta"
        Me.rbtResumido_por_punto_venta.UseVisualStyleBackColor = True
        '
        'rbtResumido_por_alicuota
        '
        Me.rbtResumido_por_alicuota.AutoSize = True
        Me.rbtResumido_por_alicuota.Location = New System.Drawing.Point(410, 18)
        Me.rbtResumido_por_alicuota.Name = "rbtResumido_por_alicuota"
        Me.rbtResumido_por_alicuota.Size = New System.Drawing.Size(140, 17)
        Me.rbtResumido_por_alicuota.TabIndex = 3
        Me.rbtResumido_por_alicuota.Text = "Resumido por alícuota"
        Me.rbtResumido_por_alicuota.UseVisualStyleBackColor = True
        '
        'chkMembrete
        '
        Me.chkMembrete.AutoSize = True
        Me.chkMembrete.Checked = True
        Me.chkMembrete.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMembrete.Location = New System.Drawing.Point(10, 41)
        Me.chkMembrete.Name = "chkMembrete"
        Me.chkMembrete.Size = New System.Drawing.Size(72, 17)
        Me.chkMembrete.TabIndex = 4
        Me.chkMembrete.Text = "Membrete"
        Me.chkMembrete.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(100, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Página inicial:"
        '
        'txtPagina
        '
        Me.txtPagina.Location = New System.Drawing.Point(200, 39)
        Me.txtPagina.Name = "txtPagina"
        Me.txtPagina.Size = New System.Drawing.Size(50, 20)
        Me.txtPagina.TabIndex = 6
        Me.txtPagina.Text = "1"
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Location = New System.Drawing.Point(12, 105)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.Size = New System.Drawing.Size(876, 380)
        Me.dg.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(680, 495)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "TOTAL:"
        '
        'txtImporte_total
        '
        Me.txtImporte_total.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImporte_total.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImporte_total.Location = New System.Drawing.Point(738, 492)
        Me.txtImporte_total.Name = "txtImporte_total"
        Me.txtImporte_total.Size = New System.Drawing.Size(150, 20)
        Me.txtImporte_total.TabIndex = 7
        Me.txtImporte_total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegistrosToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 520)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(900, 22)
        Me.StatusStrip1.TabIndex = 8
        '
        'RegistrosToolStripStatusLabel
        '
        Me.RegistrosToolStripStatusLabel.Name = "RegistrosToolStripStatusLabel"
        Me.RegistrosToolStripStatusLabel.Size = New System.Drawing.Size(0, 17)
        '
        'frmListados_movimientos_ventas_libro_iva
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 542)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtImporte_total)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkResumir_consumidor_final)
        Me.Controls.Add(Me.txtPeriodo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "frmListados_movimientos_ventas_libro_iva"
        Me.Text = "LISTADOS > MOVIMIENTOS > VENTAS > LIBRO IVA VENTAS"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents PantallaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImpresoraToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExcelToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPeriodo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chkResumir_consumidor_final As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtDetallado As System.Windows.Forms.RadioButton
    Friend WithEvents rbtResumido_por_letra As System.Windows.Forms.RadioButton
    Friend WithEvents rbtResumido_por_punto_venta As System.Windows.Forms.RadioButton
    Friend WithEvents rbtResumido_por_alicuota As System.Windows.Forms.RadioButton
    Friend WithEvents chkMembrete As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPagina As System.Windows.Forms.TextBox
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_total As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents RegistrosToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
End Class
