<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchivos_items_ventas_grabar_porcentaje_utilidades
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchivos_items_ventas_grabar_porcentaje_utilidades))
        Me.txtPorcentaje_utilidades = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdGrabar = New System.Windows.Forms.Button()
        Me.txtLeyenda = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPorcentaje_diferencial = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTipo_actualizacion_precio_venta = New System.Windows.Forms.ComboBox()
        Me.txtComentarios_tipo_actualizacion = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPorcentaje_utilidades
        '
        Me.txtPorcentaje_utilidades.Location = New System.Drawing.Point(124, 210)
        Me.txtPorcentaje_utilidades.Name = "txtPorcentaje_utilidades"
        Me.txtPorcentaje_utilidades.Size = New System.Drawing.Size(114, 20)
        Me.txtPorcentaje_utilidades.TabIndex = 1
        Me.txtPorcentaje_utilidades.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(13, 215)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "% UTILIDADES"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.cmdCancelar)
        Me.Panel2.Controls.Add(Me.cmdGrabar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 382)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(532, 47)
        Me.Panel2.TabIndex = 2
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(409, 10)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(105, 28)
        Me.cmdCancelar.TabIndex = 11
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancelar.UseVisualStyleBackColor = True
        '
        'cmdGrabar
        '
        Me.cmdGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGrabar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrabar.Location = New System.Drawing.Point(298, 10)
        Me.cmdGrabar.Name = "cmdGrabar"
        Me.cmdGrabar.Size = New System.Drawing.Size(105, 28)
        Me.cmdGrabar.TabIndex = 10
        Me.cmdGrabar.Text = "&Grabar"
        Me.cmdGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGrabar.UseVisualStyleBackColor = True
        '
        'txtLeyenda
        '
        Me.txtLeyenda.Location = New System.Drawing.Point(272, 210)
        Me.txtLeyenda.Name = "txtLeyenda"
        Me.txtLeyenda.Size = New System.Drawing.Size(243, 47)
        Me.txtLeyenda.TabIndex = 5
        Me.txtLeyenda.Text = "Indique el porcentaje de utilidades s/costo para la lista. Será de utilidad única" &
    "mente si el tipo de actualización establecido es desatendido."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(13, 276)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "% DIFERENCIAL"
        '
        'txtPorcentaje_diferencial
        '
        Me.txtPorcentaje_diferencial.Location = New System.Drawing.Point(124, 271)
        Me.txtPorcentaje_diferencial.Name = "txtPorcentaje_diferencial"
        Me.txtPorcentaje_diferencial.Size = New System.Drawing.Size(114, 20)
        Me.txtPorcentaje_diferencial.TabIndex = 2
        Me.txtPorcentaje_diferencial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(272, 272)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(243, 92)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'txtTipo_actualizacion_precio_venta
        '
        Me.txtTipo_actualizacion_precio_venta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo_actualizacion_precio_venta.FormattingEnabled = True
        Me.txtTipo_actualizacion_precio_venta.Location = New System.Drawing.Point(13, 82)
        Me.txtTipo_actualizacion_precio_venta.Name = "txtTipo_actualizacion_precio_venta"
        Me.txtTipo_actualizacion_precio_venta.Size = New System.Drawing.Size(502, 21)
        Me.txtTipo_actualizacion_precio_venta.TabIndex = 0
        '
        'txtComentarios_tipo_actualizacion
        '
        Me.txtComentarios_tipo_actualizacion.BackColor = System.Drawing.SystemColors.Info
        Me.txtComentarios_tipo_actualizacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtComentarios_tipo_actualizacion.Location = New System.Drawing.Point(13, 110)
        Me.txtComentarios_tipo_actualizacion.Name = "txtComentarios_tipo_actualizacion"
        Me.txtComentarios_tipo_actualizacion.Size = New System.Drawing.Size(502, 42)
        Me.txtComentarios_tipo_actualizacion.TabIndex = 10204
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Location = New System.Drawing.Point(13, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(502, 23)
        Me.Label4.TabIndex = 10205
        Me.Label4.Text = "Parámetros"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Location = New System.Drawing.Point(13, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(502, 23)
        Me.Label5.TabIndex = 10206
        Me.Label5.Text = "Tipo de actualización de precio de venta"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(13, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(502, 38)
        Me.Label6.TabIndex = 10207
        Me.Label6.Text = "ATENCION: Recuerde que la actualización desatendida tendrá efectos únicamente que" &
    " se active además la actualización desatendida en el precio de compra."
        '
        'frmArchivos_items_ventas_grabar_porcentaje_utilidades
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(532, 429)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtComentarios_tipo_actualizacion)
        Me.Controls.Add(Me.txtTipo_actualizacion_precio_venta)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPorcentaje_diferencial)
        Me.Controls.Add(Me.txtLeyenda)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPorcentaje_utilidades)
        Me.Name = "frmArchivos_items_ventas_grabar_porcentaje_utilidades"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Porcentajes para cálculo de precio"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPorcentaje_utilidades As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdGrabar As Button
    Friend WithEvents txtLeyenda As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtPorcentaje_diferencial As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtTipo_actualizacion_precio_venta As ComboBox
    Friend WithEvents txtComentarios_tipo_actualizacion As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
End Class
