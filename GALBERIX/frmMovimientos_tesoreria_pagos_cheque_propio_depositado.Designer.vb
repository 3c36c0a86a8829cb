<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMovimientos_tesoreria_pagos_cheque_propio_depositado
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMovimientos_tesoreria_pagos_cheque_propio_depositado))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.txtTitulo = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDeposito_codigo_sucursal = New System.Windows.Forms.TextBox()
        Me.txtDeposito_codigo_banco = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDeposito_numero_cuenta = New System.Windows.Forms.TextBox()
        Me.cmdBuscar_codigo_banco = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cmdCancelar)
        Me.Panel1.Controls.Add(Me.cmdAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 124)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(622, 48)
        Me.Panel1.TabIndex = 100
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(511, 8)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAceptar.Location = New System.Drawing.Point(405, 8)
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
        Me.txtTitulo.Size = New System.Drawing.Size(622, 30)
        Me.txtTitulo.TabIndex = 10107
        Me.txtTitulo.Text = "DEPOSITO"
        Me.txtTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(12, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 13)
        Me.Label5.TabIndex = 10118
        Me.Label5.Text = "CODIGO SUCURSAL"
        '
        'txtDeposito_codigo_sucursal
        '
        Me.txtDeposito_codigo_sucursal.Location = New System.Drawing.Point(152, 63)
        Me.txtDeposito_codigo_sucursal.MaxLength = 12
        Me.txtDeposito_codigo_sucursal.Name = "txtDeposito_codigo_sucursal"
        Me.txtDeposito_codigo_sucursal.Size = New System.Drawing.Size(93, 20)
        Me.txtDeposito_codigo_sucursal.TabIndex = 20
        Me.txtDeposito_codigo_sucursal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDeposito_codigo_banco
        '
        Me.txtDeposito_codigo_banco.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtDeposito_codigo_banco.FormattingEnabled = True
        Me.txtDeposito_codigo_banco.Location = New System.Drawing.Point(152, 36)
        Me.txtDeposito_codigo_banco.MaxLength = 50
        Me.txtDeposito_codigo_banco.Name = "txtDeposito_codigo_banco"
        Me.txtDeposito_codigo_banco.Size = New System.Drawing.Size(433, 21)
        Me.txtDeposito_codigo_banco.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(12, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 10120
        Me.Label1.Text = "BANCO"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(12, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 13)
        Me.Label6.TabIndex = 10122
        Me.Label6.Text = "Nº DE CUENTA/CBU"
        '
        'txtDeposito_numero_cuenta
        '
        Me.txtDeposito_numero_cuenta.Location = New System.Drawing.Point(152, 89)
        Me.txtDeposito_numero_cuenta.MaxLength = 50
        Me.txtDeposito_numero_cuenta.Name = "txtDeposito_numero_cuenta"
        Me.txtDeposito_numero_cuenta.Size = New System.Drawing.Size(203, 20)
        Me.txtDeposito_numero_cuenta.TabIndex = 30
        Me.txtDeposito_numero_cuenta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdBuscar_codigo_banco
        '
        Me.cmdBuscar_codigo_banco.BackColor = System.Drawing.Color.Transparent
        Me.cmdBuscar_codigo_banco.BackgroundImage = CType(resources.GetObject("cmdBuscar_codigo_banco.BackgroundImage"), System.Drawing.Image)
        Me.cmdBuscar_codigo_banco.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBuscar_codigo_banco.FlatAppearance.BorderSize = 0
        Me.cmdBuscar_codigo_banco.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBuscar_codigo_banco.ImageKey = "(ninguno)"
        Me.cmdBuscar_codigo_banco.Location = New System.Drawing.Point(591, 36)
        Me.cmdBuscar_codigo_banco.Name = "cmdBuscar_codigo_banco"
        Me.cmdBuscar_codigo_banco.Size = New System.Drawing.Size(20, 18)
        Me.cmdBuscar_codigo_banco.TabIndex = 10123
        Me.cmdBuscar_codigo_banco.TabStop = False
        Me.cmdBuscar_codigo_banco.UseVisualStyleBackColor = False
        '
        'frmMovimientos_valores_egresos_cheque_propio_depositado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(622, 172)
        Me.Controls.Add(Me.cmdBuscar_codigo_banco)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtDeposito_numero_cuenta)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDeposito_codigo_banco)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDeposito_codigo_sucursal)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmMovimientos_valores_egresos_cheque_propio_depositado"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Depósito"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDeposito_codigo_sucursal As System.Windows.Forms.TextBox
    Friend WithEvents txtDeposito_codigo_banco As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDeposito_numero_cuenta As System.Windows.Forms.TextBox
    Friend WithEvents cmdBuscar_codigo_banco As System.Windows.Forms.Button
End Class
