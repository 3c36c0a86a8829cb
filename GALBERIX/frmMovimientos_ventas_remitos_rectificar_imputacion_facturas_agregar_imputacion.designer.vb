<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_ventas_remitos_rectificar_imputacion_facturas_agregar_imputacion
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
        Me.lv = New System.Windows.Forms.ListView()
        Me.lvc = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.dgcNumero_local = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcRegistro = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcFecha = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcLetra = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcPunto_venta = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcNumero = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcRenglon = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcDescripcion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcUnidad_medida = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcCantidad = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CountToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgcNumero_cliente = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.dgcNombre_cliente = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lv
        '
        Me.lv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvc, Me.dgcNumero_local, Me.lvcRegistro, Me.lvcFecha, Me.lvcLetra, Me.lvcPunto_venta, Me.lvcNumero, Me.lvcRenglon, Me.lvcCodigo, Me.lvcDescripcion, Me.lvcUnidad_medida, Me.lvcCantidad, Me.dgcNumero_cliente, Me.dgcNombre_cliente})
        Me.lv.FullRowSelect = True
        Me.lv.HideSelection = False
        Me.lv.Location = New System.Drawing.Point(0, 3)
        Me.lv.MultiSelect = False
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(1103, 418)
        Me.lv.TabIndex = 10108
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'lvc
        '
        Me.lvc.Text = ""
        Me.lvc.Width = 25
        '
        'dgcNumero_local
        '
        Me.dgcNumero_local.DisplayIndex = 11
        Me.dgcNumero_local.Text = "Nº LOCAL"
        Me.dgcNumero_local.Width = 0
        '
        'lvcRegistro
        '
        Me.lvcRegistro.DisplayIndex = 1
        Me.lvcRegistro.Text = "REGISTRO FACTURA"
        Me.lvcRegistro.Width = 0
        '
        'lvcFecha
        '
        Me.lvcFecha.DisplayIndex = 2
        Me.lvcFecha.Text = "FECHA"
        Me.lvcFecha.Width = 80
        '
        'lvcLetra
        '
        Me.lvcLetra.DisplayIndex = 3
        Me.lvcLetra.Text = "LETRA"
        Me.lvcLetra.Width = 50
        '
        'lvcPunto_venta
        '
        Me.lvcPunto_venta.DisplayIndex = 4
        Me.lvcPunto_venta.Text = "PUNTO"
        Me.lvcPunto_venta.Width = 87
        '
        'lvcNumero
        '
        Me.lvcNumero.DisplayIndex = 5
        Me.lvcNumero.Text = "NUMERO"
        Me.lvcNumero.Width = 89
        '
        'lvcRenglon
        '
        Me.lvcRenglon.DisplayIndex = 6
        Me.lvcRenglon.Text = "RENGLON"
        Me.lvcRenglon.Width = 70
        '
        'lvcCodigo
        '
        Me.lvcCodigo.DisplayIndex = 7
        Me.lvcCodigo.Text = "CODIGO"
        Me.lvcCodigo.Width = 100
        '
        'lvcDescripcion
        '
        Me.lvcDescripcion.DisplayIndex = 8
        Me.lvcDescripcion.Text = "DESCRIPCION"
        Me.lvcDescripcion.Width = 207
        '
        'lvcUnidad_medida
        '
        Me.lvcUnidad_medida.DisplayIndex = 9
        Me.lvcUnidad_medida.Text = "UNIDAD"
        Me.lvcUnidad_medida.Width = 78
        '
        'lvcCantidad
        '
        Me.lvcCantidad.DisplayIndex = 10
        Me.lvcCantidad.Text = "CANTIDAD"
        Me.lvcCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lvcCantidad.Width = 100
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.CountToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 465)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1103, 24)
        Me.StatusStrip1.TabIndex = 10109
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
        'CountToolStripStatusLabel2
        '
        Me.CountToolStripStatusLabel2.BackColor = System.Drawing.Color.Transparent
        Me.CountToolStripStatusLabel2.Name = "CountToolStripStatusLabel2"
        Me.CountToolStripStatusLabel2.Size = New System.Drawing.Size(64, 19)
        Me.CountToolStripStatusLabel2.Text = "Registros..."
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(991, 7)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 10111
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAceptar.Location = New System.Drawing.Point(885, 7)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(100, 28)
        Me.cmdAceptar.TabIndex = 10110
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Location = New System.Drawing.Point(0, 420)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1103, 42)
        Me.Panel1.TabIndex = 10112
        '
        'dgcNumero_cliente
        '
        Me.dgcNumero_cliente.Text = "Nº CLIENTE"
        Me.dgcNumero_cliente.Width = 81
        '
        'dgcNombre_cliente
        '
        Me.dgcNombre_cliente.Text = "NOMBRE"
        Me.dgcNombre_cliente.Width = 140
        '
        'frmMovimientos_ventas_remitos_rectificar_imputacion_facturas_agregar_imputacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(1103, 489)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lv)
        Me.KeyPreview = True
        Me.Name = "frmMovimientos_ventas_remitos_rectificar_imputacion_facturas_agregar_imputacion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Selección de facturas"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents lvc As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcRegistro As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcPunto_venta As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcFecha As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcDescripcion As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lvcNumero As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcCodigo As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcUnidad_medida As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcCantidad As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcRenglon As System.Windows.Forms.ColumnHeader
    Friend WithEvents CountToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lvcLetra As System.Windows.Forms.ColumnHeader
    Friend WithEvents dgcNumero_local As System.Windows.Forms.ColumnHeader
    Friend WithEvents dgcNumero_cliente As System.Windows.Forms.ColumnHeader
    Friend WithEvents dgcNombre_cliente As System.Windows.Forms.ColumnHeader
End Class
