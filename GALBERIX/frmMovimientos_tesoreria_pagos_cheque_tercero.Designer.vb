<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_tesoreria_pagos_cheque_tercero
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
        Me.lvc0 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcFecha_ingres = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcNombre = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcBanco = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcCodigo_banco = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcNumero_cheque = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcTipo_clausula = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcFecha_emision = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcFecha_cobro = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcImporte = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcCodigo_cuenta = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcDescripcion_cuenta = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcHabilitado_pagos = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcNumero_local_cheque = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcRegistro_interno_cheque = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CantidadToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TotalToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.BuscarToolStripDropDownButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MarcarTodosToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionarNingunoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtTipo_entrega_cheque = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.lvcCodigo_sucursal = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvcNumero_cuenta = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lv
        '
        Me.lv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lv.CheckBoxes = True
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvc0, Me.lvcFecha_ingres, Me.lvcNombre, Me.lvcBanco, Me.lvcCodigo_banco, Me.lvcCodigo_sucursal, Me.lvcNumero_cuenta, Me.lvcNumero_cheque, Me.lvcTipo_clausula, Me.lvcFecha_emision, Me.lvcFecha_cobro, Me.lvcImporte, Me.lvcCodigo_cuenta, Me.lvcDescripcion_cuenta, Me.lvcHabilitado_pagos, Me.lvcNumero_local_cheque, Me.lvcRegistro_interno_cheque})
        Me.lv.FullRowSelect = True
        Me.lv.HideSelection = False
        Me.lv.Location = New System.Drawing.Point(1, 28)
        Me.lv.MultiSelect = False
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(955, 420)
        Me.lv.TabIndex = 0
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'lvc0
        '
        Me.lvc0.Text = ""
        Me.lvc0.Width = 30
        '
        'lvcFecha_ingres
        '
        Me.lvcFecha_ingres.Text = "INGRESO"
        Me.lvcFecha_ingres.Width = 86
        '
        'lvcNombre
        '
        Me.lvcNombre.Text = "ENDOSANTE"
        Me.lvcNombre.Width = 176
        '
        'lvcBanco
        '
        Me.lvcBanco.Text = "BANCO"
        Me.lvcBanco.Width = 123
        '
        'lvcCodigo_banco
        '
        Me.lvcCodigo_banco.DisplayIndex = 14
        Me.lvcCodigo_banco.Text = "CODIGO BCO"
        Me.lvcCodigo_banco.Width = 0
        '
        'lvcNumero_cheque
        '
        Me.lvcNumero_cheque.DisplayIndex = 4
        Me.lvcNumero_cheque.Text = "Nº DE CHEQUE"
        Me.lvcNumero_cheque.Width = 134
        '
        'lvcTipo_clausula
        '
        Me.lvcTipo_clausula.DisplayIndex = 5
        Me.lvcTipo_clausula.Text = "CLAUSULA"
        Me.lvcTipo_clausula.Width = 70
        '
        'lvcFecha_emision
        '
        Me.lvcFecha_emision.DisplayIndex = 6
        Me.lvcFecha_emision.Text = "FECHA EMISION"
        Me.lvcFecha_emision.Width = 100
        '
        'lvcFecha_cobro
        '
        Me.lvcFecha_cobro.DisplayIndex = 7
        Me.lvcFecha_cobro.Text = "FECHA COBRO"
        Me.lvcFecha_cobro.Width = 90
        '
        'lvcImporte
        '
        Me.lvcImporte.DisplayIndex = 8
        Me.lvcImporte.Text = "IMPORTE"
        Me.lvcImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lvcImporte.Width = 100
        '
        'lvcCodigo_cuenta
        '
        Me.lvcCodigo_cuenta.DisplayIndex = 9
        Me.lvcCodigo_cuenta.Text = "CODIGO CUENTA"
        Me.lvcCodigo_cuenta.Width = 110
        '
        'lvcDescripcion_cuenta
        '
        Me.lvcDescripcion_cuenta.DisplayIndex = 10
        Me.lvcDescripcion_cuenta.Text = "DESCRIPCION CUENTA"
        Me.lvcDescripcion_cuenta.Width = 150
        '
        'lvcHabilitado_pagos
        '
        Me.lvcHabilitado_pagos.DisplayIndex = 11
        Me.lvcHabilitado_pagos.Text = "HABILITADO PARA PAGOS"
        Me.lvcHabilitado_pagos.Width = 0
        '
        'lvcNumero_local_cheque
        '
        Me.lvcNumero_local_cheque.DisplayIndex = 12
        Me.lvcNumero_local_cheque.Width = 0
        '
        'lvcRegistro_interno_cheque
        '
        Me.lvcRegistro_interno_cheque.DisplayIndex = 13
        Me.lvcRegistro_interno_cheque.Width = 0
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.CantidadToolStripStatusLabel, Me.TotalToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 494)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(956, 24)
        Me.StatusStrip1.TabIndex = 10134
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(62, 19)
        Me.ToolStripStatusLabel.Text = "ESC->Salir"
        '
        'CantidadToolStripStatusLabel
        '
        Me.CantidadToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.CantidadToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.CantidadToolStripStatusLabel.Name = "CantidadToolStripStatusLabel"
        Me.CantidadToolStripStatusLabel.Size = New System.Drawing.Size(260, 19)
        Me.CantidadToolStripStatusLabel.Text = "                                 " & _
            "                                                  "
        '
        'TotalToolStripStatusLabel1
        '
        Me.TotalToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.TotalToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.TotalToolStripStatusLabel1.Name = "TotalToolStripStatusLabel1"
        Me.TotalToolStripStatusLabel1.Size = New System.Drawing.Size(260, 19)
        Me.TotalToolStripStatusLabel1.Text = "                                 " & _
            "                                                  "
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuscarToolStripDropDownButton, Me.ToolStripSeparator3, Me.MarcarTodosToolStripButton, Me.ToolStripSeparator1, Me.SeleccionarNingunoToolStripButton, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.txtTipo_entrega_cheque, Me.ToolStripSeparator4, Me.SalirToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(956, 25)
        Me.ToolStrip1.TabIndex = 10135
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'BuscarToolStripDropDownButton
        '
        Me.BuscarToolStripDropDownButton.Image = My.Resources.Resources.CP_09
        Me.BuscarToolStripDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BuscarToolStripDropDownButton.Name = "BuscarToolStripDropDownButton"
        Me.BuscarToolStripDropDownButton.Size = New System.Drawing.Size(62, 22)
        Me.BuscarToolStripDropDownButton.Text = "&Buscar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'MarcarTodosToolStripButton
        '
        Me.MarcarTodosToolStripButton.Image = My.Resources.Resources.check
        Me.MarcarTodosToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MarcarTodosToolStripButton.Name = "MarcarTodosToolStripButton"
        Me.MarcarTodosToolStripButton.Size = New System.Drawing.Size(92, 22)
        Me.MarcarTodosToolStripButton.Text = "&Marcar todo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'SeleccionarNingunoToolStripButton
        '
        Me.SeleccionarNingunoToolStripButton.Image = My.Resources.Resources.selection
        Me.SeleccionarNingunoToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SeleccionarNingunoToolStripButton.Name = "SeleccionarNingunoToolStripButton"
        Me.SeleccionarNingunoToolStripButton.Size = New System.Drawing.Size(111, 22)
        Me.SeleccionarNingunoToolStripButton.Text = "Desmarcar todo"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripLabel1.Text = "Tipo de entrega de cheque : "
        '
        'txtTipo_entrega_cheque
        '
        Me.txtTipo_entrega_cheque.AutoSize = False
        Me.txtTipo_entrega_cheque.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_entrega_cheque.Name = "txtTipo_entrega_cheque"
        Me.txtTipo_entrega_cheque.Size = New System.Drawing.Size(250, 23)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'SalirToolStripButton
        '
        Me.SalirToolStripButton.Image = My.Resources.Resources.shell32_221
        Me.SalirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton.Name = "SalirToolStripButton"
        Me.SalirToolStripButton.Size = New System.Drawing.Size(49, 22)
        Me.SalirToolStripButton.Text = "&Salir"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 446)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(956, 48)
        Me.Panel1.TabIndex = 10136
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(842, 8)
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
        Me.cmdAceptar.Location = New System.Drawing.Point(736, 8)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(100, 28)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "&Aceptar"
        Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'lvcCodigo_sucursal
        '
        Me.lvcCodigo_sucursal.DisplayIndex = 15
        Me.lvcCodigo_sucursal.Width = 0
        '
        'lvcNumero_cuenta
        '
        Me.lvcNumero_cuenta.DisplayIndex = 16
        Me.lvcNumero_cuenta.Width = 0
        '
        'frmMovimientos_tesoreria_pagos_cheque_tercero
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(956, 518)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lv)
        Me.Name = "frmMovimientos_tesoreria_pagos_cheque_tercero"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cheques de terceros en cartera"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CantidadToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MarcarTodosToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeleccionarNingunoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lvcBanco As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcNumero_cheque As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcFecha_emision As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcFecha_cobro As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcImporte As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lvc0 As System.Windows.Forms.ColumnHeader
    Friend WithEvents BuscarToolStripDropDownButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents lvcCodigo_cuenta As System.Windows.Forms.ColumnHeader
    Friend WithEvents TotalToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lvcNombre As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcHabilitado_pagos As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcRegistro_interno_cheque As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcNumero_local_cheque As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcFecha_ingres As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcDescripcion_cuenta As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtTipo_entrega_cheque As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lvcTipo_clausula As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcCodigo_banco As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcCodigo_sucursal As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcNumero_cuenta As System.Windows.Forms.ColumnHeader
End Class
