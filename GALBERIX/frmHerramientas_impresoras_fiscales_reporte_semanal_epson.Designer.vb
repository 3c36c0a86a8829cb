<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHerramientas_impresoras_fiscales_reporte_semanal_epson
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
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ConfirmarDescargaToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DescargarReporteSemanalToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConsultarJornadaPendienteToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 480)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(930, 22)
        Me.StatusStrip1.TabIndex = 10077
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 17)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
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
        Me.txtTitulo.Size = New System.Drawing.Size(930, 33)
        Me.txtTitulo.TabIndex = 10078
        Me.txtTitulo.Text = "REPORTE SEMANAL FISCAL EPSON"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfirmarDescargaToolStripButton1, Me.ToolStripSeparator2, Me.DescargarReporteSemanalToolStripButton1, Me.ToolStripSeparator1, Me.ConsultarJornadaPendienteToolStripButton2, Me.ToolStripSeparator3, Me.SalirToolStripButton6})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 33)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(930, 25)
        Me.ToolStrip1.TabIndex = 10079
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ConfirmarDescargaToolStripButton1
        '
        Me.ConfirmarDescargaToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.check2
        Me.ConfirmarDescargaToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ConfirmarDescargaToolStripButton1.Name = "ConfirmarDescargaToolStripButton1"
        Me.ConfirmarDescargaToolStripButton1.Size = New System.Drawing.Size(131, 22)
        Me.ConfirmarDescargaToolStripButton1.Text = "Confirmar descarga"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'DescargarReporteSemanalToolStripButton1
        '
        Me.DescargarReporteSemanalToolStripButton1.Image = Global.GALBERIX.My.Resources.Resources.disk_blue
        Me.DescargarReporteSemanalToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DescargarReporteSemanalToolStripButton1.Name = "DescargarReporteSemanalToolStripButton1"
        Me.DescargarReporteSemanalToolStripButton1.Size = New System.Drawing.Size(150, 22)
        Me.DescargarReporteSemanalToolStripButton1.Text = "Grabar reporte semanal"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ConsultarJornadaPendienteToolStripButton2
        '
        Me.ConsultarJornadaPendienteToolStripButton2.Image = Global.GALBERIX.My.Resources.Resources.Sign_10
        Me.ConsultarJornadaPendienteToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ConsultarJornadaPendienteToolStripButton2.Name = "ConsultarJornadaPendienteToolStripButton2"
        Me.ConsultarJornadaPendienteToolStripButton2.Size = New System.Drawing.Size(161, 22)
        Me.ConsultarJornadaPendienteToolStripButton2.Text = "Primer jornada pendiente"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton6
        '
        Me.SalirToolStripButton6.Image = Global.GALBERIX.My.Resources.Resources.shell32_221
        Me.SalirToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton6.Name = "SalirToolStripButton6"
        Me.SalirToolStripButton6.Size = New System.Drawing.Size(106, 22)
        Me.SalirToolStripButton6.Text = "&Salir                   "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(49, 150)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(577, 13)
        Me.Label1.TabIndex = 10080
        Me.Label1.Text = "1. Confirmar descarga: Marca los cierres Z o jornadas como candidatos a eliminar " & _
            "cuando el controlador fiscal lo requiera."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(49, 195)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(623, 13)
        Me.Label2.TabIndex = 10081
        Me.Label2.Text = "2. Grabar reporte semanal: Graba los archivos de datos extraidos de la memoria fis" & _
            "cal necesarios para presentar en el sitio de AFIP."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(49, 239)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(704, 13)
        Me.Label3.TabIndex = 10082
        Me.Label3.Text = "3. Primer jornada pendiente: Consulta la memoria fiscal la información de las des" & _
            "cargas anterioes informando la fecha de la primer jornada pendiente."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.GALBERIX.My.Resources.Resources.about
        Me.PictureBox1.Location = New System.Drawing.Point(14, 142)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(31, 28)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 10138
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.GALBERIX.My.Resources.Resources.about
        Me.PictureBox2.Location = New System.Drawing.Point(14, 188)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(31, 28)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 10139
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = Global.GALBERIX.My.Resources.Resources.about
        Me.PictureBox3.Location = New System.Drawing.Point(14, 233)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(31, 28)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 10140
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = Global.GALBERIX.My.Resources.Resources.Alert33
        Me.PictureBox4.Location = New System.Drawing.Point(12, 68)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(31, 28)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 10141
        Me.PictureBox4.TabStop = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(49, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(869, 32)
        Me.Label4.TabIndex = 10142
        Me.Label4.Text = "IMPORTANTE: No realice estas operaciones mientras el punto de venta está abierto." & _
            " Podría causar errores de conflicto durante la apertura de puertos u operación d" & _
            "el equipo impresor."
        '
        'frmHerramientas_impresoras_fiscales_reporte_semanal_epson
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(930, 502)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "frmHerramientas_impresoras_fiscales_reporte_semanal_epson"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporte semanal fiscal Epson"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DescargarReporteSemanalToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ConsultarJornadaPendienteToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ConfirmarDescargaToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton6 As System.Windows.Forms.ToolStripButton
End Class
