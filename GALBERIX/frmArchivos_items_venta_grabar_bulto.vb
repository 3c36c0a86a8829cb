Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_items_venta_grabar_bulto
    ' One item of a bundle: which item, how many of it and what share of the bundle's price it takes.
    Public CANCELADO As Boolean = True
    ' The bundle's items so far, to refuse an item that is already in it.
    Public PARAMETRO_TABLA_ITEMS_VENTA_BULTO As DataTable

    Private Sub txtCodigo_Leave(sender As Object, e As EventArgs) Handles txtCodigo.Leave
        If txtCodigo.Text.Trim = "" Then Exit Sub
        txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(txtCodigo.Text.Trim)
        txtUnidad_medida.Text = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text.Trim)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        txtCodigo.Text = txtCodigo.Text.Trim
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            oMessageBox.MostrarError("El código de item no existe.", "ARCHIVOS > ITEMS DE VENTA > BULTO")
            txtCodigo.Focus()
            Exit Sub
        End If
        ' A new line (code box enabled) may not repeat an item of the bundle.
        If txtCodigo.Enabled AndAlso PARAMETRO_TABLA_ITEMS_VENTA_BULTO IsNot Nothing AndAlso
           PARAMETRO_TABLA_ITEMS_VENTA_BULTO.Select("CODIGO = '" & txtCodigo.Text.Replace("'", "''") & "'").Length > 0 Then
            oMessageBox.MostrarError("El item ya está en el bulto.", "ARCHIVOS > ITEMS DE VENTA > BULTO")
            txtCodigo.Focus()
            Exit Sub
        End If
        txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(txtCodigo.Text)
        txtUnidad_medida.Text = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text)
        Dim cantidad As Decimal
        If Not Decimal.TryParse(txtCantidad.Text, cantidad) Then
            MessageBox.Show("Cantidad incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Exit Sub
        End If
        Dim porcentaje As Decimal
        If Not Decimal.TryParse(txtPorcentaje_precio.Text, porcentaje) Then
            MessageBox.Show("Porcentaje del precio incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPorcentaje_precio.Focus()
            Exit Sub
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
