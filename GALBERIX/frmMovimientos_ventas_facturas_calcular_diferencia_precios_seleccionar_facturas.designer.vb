<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas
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
        Me.lv = New System.Windows.Forms.ListView()
        Me.lvc = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcNumero_local = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcRegistro = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcTipo_comprobante = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcPunto_venta = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcNumero = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcFecha = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcSimbolo_moneda = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcImporte = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcDescripcion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtDescripcion_signo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtCotizacion_moneda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTotal_unidades = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTotal_seleccionados_unidades = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTotal_seleccionados_pesos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtTipo_moneda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NuevoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitarToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdGrabar = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lv
        '
        Me.lv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lv.CheckBoxes = True
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvc, Me.lvcNumero_local, Me.lvcRegistro, Me.lvcTipo_comprobante, Me.lvcPunto_venta, Me.lvcNumero, Me.lvcFecha, Me.lvcSimbolo_moneda, Me.lvcImporte, Me.lvcDescripcion})
        Me.lv.FullRowSelect = True
        Me.lv.GridLines = True
        Me.lv.HideSelection = False
        Me.lv.Location = New System.Drawing.Point(0, 28)
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(980, 379)
        Me.lv.TabIndex = 0
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'lvc
        '
        Me.lvc.Text = ""
        Me.lvc.Width = 25
        '
        'lvcNumero_local
        '
        Me.lvcNumero_local.Text = "Nº LOCAL"
        Me.lvcNumero_local.Width = 0
        '
        'lvcRegistro
        '
        Me.lvcRegistro.Text = "REGISTRO"
        Me.lvcRegistro.Width = 0
        '
        'lvcTipo_comprobante
        '
        Me.lvcTipo_comprobante.Text = "COMPROBANTE"
        Me.lvcTipo_comprobante.Width = 107
        '
        'lvcPunto_venta
        '
        Me.lvcPunto_venta.Text = "PUNTO VENTA"
        Me.lvcPunto_venta.Width = 92
        '
        'lvcNumero
        '
        Me.lvcNumero.Text = "NUMERO"
        Me.lvcNumero.Width = 100
        '
        'lvcFecha
        '
        Me.lvcFecha.Text = "FECHA"
        Me.lvcFecha.Width = 82
        '
        'lvcSimbolo_moneda
        '
        Me.lvcSimbolo_moneda.Text = "MONEDA"
        '
        'lvcImporte
        '
        Me.lvcImporte.Text = "IMPORTE"
        Me.lvcImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lvcImporte.Width = 100
        '
        'lvcDescripcion
        '
        Me.lvcDescripcion.Text = "DESCRIPCION"
        Me.lvcDescripcion.Width = 316
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel5, Me.txtDescripcion_signo, Me.ToolStripStatusLabel8, Me.txtCotizacion_moneda, Me.ToolStripStatusLabel2, Me.txtTotal_unidades, Me.ToolStripStatusLabel3, Me.txtTotal_seleccionados_unidades, Me.ToolStripStatusLabel4, Me.txtTotal_seleccionados_pesos, Me.txtTipo_moneda})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 447)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(984, 24)
        Me.StatusStrip1.TabIndex = 10077
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 19)
        Me.ToolStripStatusLabel1.Text = "ESC -> Salir"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(62, 19)
        Me.ToolStripStatusLabel5.Text = "MONEDA"
        '
        'txtDescripcion_signo
        '
        Me.txtDescripcion_signo.BackColor = System.Drawing.Color.White
        Me.txtDescripcion_signo.Name = "txtDescripcion_signo"
        Me.txtDescripcion_signo.Size = New System.Drawing.Size(26, 19)
        Me.txtDescripcion_signo.Text = "PES"
        Me.txtDescripcion_signo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel8.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(66, 19)
        Me.ToolStripStatusLabel8.Text = "COTIZA $: "
        '
        'txtCotizacion_moneda
        '
        Me.txtCotizacion_moneda.BackColor = System.Drawing.Color.White
        Me.txtCotizacion_moneda.Name = "txtCotizacion_moneda"
        Me.txtCotizacion_moneda.Size = New System.Drawing.Size(40, 19)
        Me.txtCotizacion_moneda.Text = "1.0000"
        Me.txtCotizacion_moneda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(95, 19)
        Me.ToolStripStatusLabel2.Text = "TOT. UNIDADES:"
        Me.ToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotal_unidades
        '
        Me.txtTotal_unidades.AutoSize = False
        Me.txtTotal_unidades.BackColor = System.Drawing.Color.White
        Me.txtTotal_unidades.Name = "txtTotal_unidades"
        Me.txtTotal_unidades.Size = New System.Drawing.Size(100, 19)
        Me.txtTotal_unidades.Text = "0.00"
        Me.txtTotal_unidades.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(78, 19)
        Me.ToolStripStatusLabel3.Text = "SELECCION: "
        '
        'txtTotal_seleccionados_unidades
        '
        Me.txtTotal_seleccionados_unidades.AutoSize = False
        Me.txtTotal_seleccionados_unidades.BackColor = System.Drawing.Color.White
        Me.txtTotal_seleccionados_unidades.Name = "txtTotal_seleccionados_unidades"
        Me.txtTotal_seleccionados_unidades.Size = New System.Drawing.Size(100, 19)
        Me.txtTotal_seleccionados_unidades.Text = "0.00"
        Me.txtTotal_seleccionados_unidades.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(66, 19)
        Me.ToolStripStatusLabel4.Text = "SALDO $ : "
        Me.ToolStripStatusLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotal_seleccionados_pesos
        '
        Me.txtTotal_seleccionados_pesos.AutoSize = False
        Me.txtTotal_seleccionados_pesos.BackColor = System.Drawing.Color.White
        Me.txtTotal_seleccionados_pesos.Name = "txtTotal_seleccionados_pesos"
        Me.txtTotal_seleccionados_pesos.Size = New System.Drawing.Size(100, 19)
        Me.txtTotal_seleccionados_pesos.Text = "0.00"
        Me.txtTotal_seleccionados_pesos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTipo_moneda
        '
        Me.txtTipo_moneda.BackColor = System.Drawing.Color.White
        Me.txtTipo_moneda.Name = "txtTipo_moneda"
        Me.txtTipo_moneda.Size = New System.Drawing.Size(0, 19)
        Me.txtTipo_moneda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtTipo_moneda.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoToolStripButton, Me.ToolStripSeparator1, Me.QuitarToolStripButton1, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 10078
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'NuevoToolStripButton
        '
        Me.NuevoToolStripButton.Image = My.Resources.Resources.document_new
        Me.NuevoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NuevoToolStripButton.Name = "NuevoToolStripButton"
        Me.NuevoToolStripButton.Size = New System.Drawing.Size(62, 22)
        Me.NuevoToolStripButton.Text = "&Nuevo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'QuitarToolStripButton1
        '
        Me.QuitarToolStripButton1.Image = My.Resources.Resources.Cancelar
        Me.QuitarToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuitarToolStripButton1.Name = "QuitarToolStripButton1"
        Me.QuitarToolStripButton1.Size = New System.Drawing.Size(60, 22)
        Me.QuitarToolStripButton1.Text = "&Quitar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(872, 413)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 2
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdGrabar
        '
        Me.cmdGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrabar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrabar.Location = New System.Drawing.Point(766, 413)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(100, 28)
        Me.cmdGrabar.TabIndex = 1
        Me.cmdGrabar.Text = "&Aceptar"
        Me.cmdGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrabar.UseVisualStyleBackColor = True
        '
        'frmMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(984, 471)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdGrabar)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lv)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_fa" & _
            "cturas"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Imputacion de facturas"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents lvc As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcPunto_venta As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcNumero As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcFecha As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcImporte As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcDescripcion As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents NuevoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdGrabar As System.Windows.Forms.Button
    Friend WithEvents lvcTipo_comprobante As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcRegistro As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTotal_unidades As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTotal_seleccionados_unidades As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lvcNumero_local As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lvcSimbolo_moneda As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTotal_seleccionados_pesos As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtDescripcion_signo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtCotizacion_moneda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTipo_moneda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents QuitarToolStripButton1 As System.Windows.Forms.ToolStripButton
End Class
