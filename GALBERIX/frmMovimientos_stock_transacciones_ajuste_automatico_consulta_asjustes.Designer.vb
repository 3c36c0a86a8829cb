<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_stock_transacciones_ajuste_automatico_consulta_asjustes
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAltas_compras_facturas = New System.Windows.Forms.Label()
        Me.txtAltas_compras_recepcion = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFecha_stock_fisico = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtAltas_ventas_remitos = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtAltas_tiques_bascula = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtAltas_tiques_basucla_internos = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.StockStatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtBajas_ventas_facturas = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtBajas_ventas_remitos = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtBajas_tiques_bascula_internos = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtStock_fisico = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtStock_fisico_actual = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtStock_registrado = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtAjuste_stock = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.cmdSalir = New System.Windows.Forms.Button()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.StockStatusStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(5, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(255, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Altas de stock por compras luego del recuento físico"
        '
        'txtAltas_compras_facturas
        '
        Me.txtAltas_compras_facturas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAltas_compras_facturas.Location = New System.Drawing.Point(248, 25)
        Me.txtAltas_compras_facturas.Name = "txtAltas_facturas_compra"
        Me.txtAltas_compras_facturas.Size = New System.Drawing.Size(142, 20)
        Me.txtAltas_compras_facturas.TabIndex = 16
        Me.txtAltas_compras_facturas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAltas_compras_recepcion
        '
        Me.txtAltas_compras_recepcion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAltas_compras_recepcion.Location = New System.Drawing.Point(248, 27)
        Me.txtAltas_compras_recepcion.Name = "txtAltas_recepcion_compras"
        Me.txtAltas_compras_recepcion.Size = New System.Drawing.Size(142, 20)
        Me.txtAltas_compras_recepcion.TabIndex = 18
        Me.txtAltas_compras_recepcion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(5, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(206, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "ALTAS POR RECEPCION DE COMPRAS"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(5, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 13)
        Me.Label5.TabIndex = 10124
        Me.Label5.Text = "FECHA DE RECUENTO FÍSICO"
        '
        'txtFecha_stock_fisico
        '
        Me.txtFecha_stock_fisico.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFecha_stock_fisico.Location = New System.Drawing.Point(248, 21)
        Me.txtFecha_stock_fisico.Name = "txtFecha_stock_fisico"
        Me.txtFecha_stock_fisico.Size = New System.Drawing.Size(142, 20)
        Me.txtFecha_stock_fisico.TabIndex = 10125
        Me.txtFecha_stock_fisico.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(5, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(194, 13)
        Me.Label7.TabIndex = 10126
        Me.Label7.Text = "ALTAS POR FACTURAS DE COMPRA"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(5, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(262, 13)
        Me.Label8.TabIndex = 10127
        Me.Label8.Text = "Altas de stock por recepción luego del recuento físico"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(5, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(353, 13)
        Me.Label9.TabIndex = 10130
        Me.Label9.Text = "Altas de stock por recepción de remitos internos luego del recuento físico"
        '
        'txtAltas_ventas_remitos
        '
        Me.txtAltas_ventas_remitos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAltas_ventas_remitos.Location = New System.Drawing.Point(248, 28)
        Me.txtAltas_ventas_remitos.Name = "txtAltas_remitos_internos"
        Me.txtAltas_ventas_remitos.Size = New System.Drawing.Size(142, 20)
        Me.txtAltas_ventas_remitos.TabIndex = 10129
        Me.txtAltas_ventas_remitos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(5, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(178, 13)
        Me.Label11.TabIndex = 10128
        Me.Label11.Text = "ALTAS POR REMITOS INTERNOS"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(5, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(231, 13)
        Me.Label12.TabIndex = 10133
        Me.Label12.Text = "Altas de stock por tiques de compra en báscula"
        '
        'txtAltas_tiques_bascula
        '
        Me.txtAltas_tiques_bascula.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAltas_tiques_bascula.Location = New System.Drawing.Point(248, 26)
        Me.txtAltas_tiques_bascula.Name = "txtAltas_tiques_bascula"
        Me.txtAltas_tiques_bascula.Size = New System.Drawing.Size(142, 20)
        Me.txtAltas_tiques_bascula.TabIndex = 10132
        Me.txtAltas_tiques_bascula.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(5, 30)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(180, 13)
        Me.Label14.TabIndex = 10131
        Me.Label14.Text = "ALTAS POR TIQUES DE BASCULA"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(5, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(163, 13)
        Me.Label15.TabIndex = 10136
        Me.Label15.Text = "Altas de stock por tiques internos"
        '
        'txtAltas_tiques_basucla_internos
        '
        Me.txtAltas_tiques_basucla_internos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAltas_tiques_basucla_internos.Location = New System.Drawing.Point(248, 26)
        Me.txtAltas_tiques_basucla_internos.Name = "txtAltas_tiques_basucla_internos"
        Me.txtAltas_tiques_basucla_internos.Size = New System.Drawing.Size(142, 20)
        Me.txtAltas_tiques_basucla_internos.TabIndex = 10135
        Me.txtAltas_tiques_basucla_internos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(5, 30)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(232, 13)
        Me.Label17.TabIndex = 10134
        Me.Label17.Text = "ALTAS POR TIQUES DE BASCULA INTERNO"
        '
        'StockStatusStrip1
        '
        Me.StockStatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StockStatusStrip1.Location = New System.Drawing.Point(0, 491)
        Me.StockStatusStrip1.Name = "StockStatusStrip1"
        Me.StockStatusStrip1.Size = New System.Drawing.Size(844, 24)
        Me.StockStatusStrip1.TabIndex = 10137
        Me.StockStatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 19)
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
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(5, 31)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(183, 13)
        Me.Label18.TabIndex = 10140
        Me.Label18.Text = "BAJAS POR FACTURAS DE VENTA"
        '
        'txtBajas_ventas_facturas
        '
        Me.txtBajas_ventas_facturas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBajas_ventas_facturas.Location = New System.Drawing.Point(247, 30)
        Me.txtBajas_ventas_facturas.Name = "txtBajas_facturas_venta"
        Me.txtBajas_ventas_facturas.Size = New System.Drawing.Size(142, 20)
        Me.txtBajas_ventas_facturas.TabIndex = 10139
        Me.txtBajas_ventas_facturas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(5, 4)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(250, 13)
        Me.Label20.TabIndex = 10138
        Me.Label20.Text = "Bajas de stock por ventas luego del recuento físico"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(9, 30)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(176, 13)
        Me.Label21.TabIndex = 10143
        Me.Label21.Text = "BAJAS POR VENTA CON REMITO"
        '
        'txtBajas_ventas_remitos
        '
        Me.txtBajas_ventas_remitos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBajas_ventas_remitos.Location = New System.Drawing.Point(247, 29)
        Me.txtBajas_ventas_remitos.Name = "txtBajas_remitos_venta"
        Me.txtBajas_ventas_remitos.Size = New System.Drawing.Size(142, 20)
        Me.txtBajas_ventas_remitos.TabIndex = 10142
        Me.txtBajas_ventas_remitos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(9, 9)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(316, 13)
        Me.Label23.TabIndex = 10141
        Me.Label23.Text = "Bajas de stock por entregas con remitos luego del recuento físico"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(9, 33)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(205, 13)
        Me.Label24.TabIndex = 10146
        Me.Label24.Text = "BAJAS TIQUES DE BASCULA INTERNO"
        '
        'txtBajas_tiques_bascula_internos
        '
        Me.txtBajas_tiques_bascula_internos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBajas_tiques_bascula_internos.Location = New System.Drawing.Point(247, 30)
        Me.txtBajas_tiques_bascula_internos.Name = "txtBajas_tiques_bascula_internos"
        Me.txtBajas_tiques_bascula_internos.Size = New System.Drawing.Size(142, 20)
        Me.txtBajas_tiques_bascula_internos.TabIndex = 10145
        Me.txtBajas_tiques_bascula_internos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(9, 7)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(386, 23)
        Me.Label26.TabIndex = 10144
        Me.Label26.Text = "Bajas de stock por entregas con tiques de bascula interno luego del recuento físi" & _
            "co"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(13, 104)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(589, 13)
        Me.Label29.TabIndex = 10149
        Me.Label29.Text = "Luego del recuento físico podrían haberse registrado movimientos en el stock que " & _
            "deben ser considerados para el ajuste...."
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(13, 13)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(396, 13)
        Me.Label30.TabIndex = 10150
        Me.Label30.Text = "Como resultado del ajuste se va a regsitrar un alta y/o baja de stock"
        '
        'txtStock_fisico
        '
        Me.txtStock_fisico.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStock_fisico.Location = New System.Drawing.Point(666, 24)
        Me.txtStock_fisico.Name = "txtStock_fisico"
        Me.txtStock_fisico.Size = New System.Drawing.Size(142, 20)
        Me.txtStock_fisico.TabIndex = 10152
        Me.txtStock_fisico.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(424, 28)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 13)
        Me.Label32.TabIndex = 10151
        Me.Label32.Text = "STOCK FISICO"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Location = New System.Drawing.Point(7, 8)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(174, 13)
        Me.Label33.TabIndex = 10153
        Me.Label33.Text = "Altas en stock desde el recuento ..."
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtStock_fisico_actual
        '
        Me.txtStock_fisico_actual.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStock_fisico_actual.Location = New System.Drawing.Point(247, 25)
        Me.txtStock_fisico_actual.Name = "txtStock_fisico_actual"
        Me.txtStock_fisico_actual.Size = New System.Drawing.Size(142, 20)
        Me.txtStock_fisico_actual.TabIndex = 10155
        Me.txtStock_fisico_actual.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(7, 29)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(125, 13)
        Me.Label35.TabIndex = 10154
        Me.Label35.Text = "STOCK FÍSICO ACTUAL"
        '
        'txtStock_registrado
        '
        Me.txtStock_registrado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStock_registrado.Location = New System.Drawing.Point(666, 50)
        Me.txtStock_registrado.Name = "txtStock_registrado"
        Me.txtStock_registrado.Size = New System.Drawing.Size(142, 20)
        Me.txtStock_registrado.TabIndex = 10157
        Me.txtStock_registrado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(424, 54)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(117, 13)
        Me.Label37.TabIndex = 10156
        Me.Label37.Text = "STOCK REGISTRADO"
        '
        'txtAjuste_stock
        '
        Me.txtAjuste_stock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAjuste_stock.Location = New System.Drawing.Point(665, 25)
        Me.txtAjuste_stock.Name = "txtAjuste_stock"
        Me.txtAjuste_stock.Size = New System.Drawing.Size(142, 20)
        Me.txtAjuste_stock.TabIndex = 10159
        Me.txtAjuste_stock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Location = New System.Drawing.Point(427, 29)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(105, 13)
        Me.Label39.TabIndex = 10158
        Me.Label39.Text = "AJUSTE DE STOCK"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.txtAltas_compras_facturas)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Location = New System.Drawing.Point(15, 127)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(403, 55)
        Me.Panel2.TabIndex = 10161
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.txtAltas_tiques_bascula)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Location = New System.Drawing.Point(15, 308)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(403, 55)
        Me.Panel3.TabIndex = 10162
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.txtAltas_ventas_remitos)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Location = New System.Drawing.Point(15, 249)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(403, 55)
        Me.Panel4.TabIndex = 10163
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.txtAltas_compras_recepcion)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Location = New System.Drawing.Point(15, 188)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(403, 55)
        Me.Panel5.TabIndex = 10164
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.txtAltas_tiques_basucla_internos)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Location = New System.Drawing.Point(434, 127)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(403, 55)
        Me.Panel1.TabIndex = 10165
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.Control
        Me.Panel7.Controls.Add(Me.Label24)
        Me.Panel7.Controls.Add(Me.Label26)
        Me.Panel7.Controls.Add(Me.txtBajas_tiques_bascula_internos)
        Me.Panel7.Location = New System.Drawing.Point(434, 310)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(398, 55)
        Me.Panel7.TabIndex = 10163
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.SystemColors.Control
        Me.Panel8.Controls.Add(Me.txtBajas_ventas_remitos)
        Me.Panel8.Controls.Add(Me.Label23)
        Me.Panel8.Controls.Add(Me.Label21)
        Me.Panel8.Location = New System.Drawing.Point(434, 249)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(398, 55)
        Me.Panel8.TabIndex = 10163
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.SystemColors.Control
        Me.Panel9.Controls.Add(Me.Label20)
        Me.Panel9.Controls.Add(Me.txtBajas_ventas_facturas)
        Me.Panel9.Controls.Add(Me.Label18)
        Me.Panel9.Location = New System.Drawing.Point(434, 188)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(398, 55)
        Me.Panel9.TabIndex = 10163
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.Controls.Add(Me.cmdSalir)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 447)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(844, 44)
        Me.Panel6.TabIndex = 10201
        '
        'cmdSalir
        '
        Me.cmdSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSalir.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalir.Location = New System.Drawing.Point(739, 7)
        Me.cmdSalir.Name = "cmdSalir"
        Me.cmdSalir.Size = New System.Drawing.Size(100, 28)
        Me.cmdSalir.TabIndex = 1
        Me.cmdSalir.Text = "&Salir"
        Me.cmdSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSalir.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.SystemColors.Control
        Me.Panel10.Controls.Add(Me.txtStock_fisico)
        Me.Panel10.Controls.Add(Me.Label5)
        Me.Panel10.Controls.Add(Me.txtFecha_stock_fisico)
        Me.Panel10.Controls.Add(Me.Label32)
        Me.Panel10.Controls.Add(Me.Label37)
        Me.Panel10.Controls.Add(Me.txtStock_registrado)
        Me.Panel10.Location = New System.Drawing.Point(15, 34)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(817, 83)
        Me.Panel10.TabIndex = 10202
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.SystemColors.Control
        Me.Panel11.Controls.Add(Me.txtStock_fisico_actual)
        Me.Panel11.Controls.Add(Me.Label35)
        Me.Panel11.Controls.Add(Me.Label39)
        Me.Panel11.Controls.Add(Me.txtAjuste_stock)
        Me.Panel11.Controls.Add(Me.Label33)
        Me.Panel11.Location = New System.Drawing.Point(16, 378)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(817, 56)
        Me.Panel11.TabIndex = 10163
        '
        'frmMovimientos_stock_transacciones_ajuste_automatico_consulta_asjustes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdSalir
        Me.ClientSize = New System.Drawing.Size(844, 515)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.StockStatusStrip1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmMovimientos_stock_transacciones_ajuste_automatico_consulta_asjustes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ver ajuste de stock"
        Me.StockStatusStrip1.ResumeLayout(False)
        Me.StockStatusStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAltas_compras_facturas As System.Windows.Forms.Label
    Friend WithEvents txtAltas_compras_recepcion As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_stock_fisico As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAltas_ventas_remitos As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtAltas_tiques_bascula As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtAltas_tiques_basucla_internos As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents StockStatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtBajas_ventas_facturas As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtBajas_ventas_remitos As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtBajas_tiques_bascula_internos As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtStock_fisico As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtStock_fisico_actual As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtStock_registrado As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtAjuste_stock As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
End Class
