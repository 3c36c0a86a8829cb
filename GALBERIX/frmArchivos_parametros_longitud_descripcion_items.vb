' Dialog that edits the maximum item description length stored for the current REGISTRO_CUIT in
' oTABLA_CUITS, with CANCELADO telling the caller whether the value was saved.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_longitud_descripcion_items

    ' Stays True unless the values are saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_longitud_descripcion_items_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtLongitud_descripcion_item.Text = oTABLA_CUITS.SELECT_LONGITUD_DESCRIPCION_ITEM(mDB.REGISTRO_CUIT).ToString
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim v_longitud_descripcion_item As Short
        ' Short.TryParse accepts -32768 to 32767, so "40000" is rejected, while zero or a negative
        ' number passes to the update unchanged.
        If Not Short.TryParse(txtLongitud_descripcion_item.Text, v_longitud_descripcion_item) Then
            oMessageBox.MostrarError("Valor incorrecto: Longitud de la descripción", "ARCHIVOS > PARAMETROS > LONGITUD DESCRIPCION DE ITEMS > Grabar", "", Nothing)
            txtLongitud_descripcion_item.Focus()
            Exit Sub
        End If
        ' With no Try here, a failing update leaves the handler before CANCELADO turns False.
        oTABLA_CUITS.UPDATE_LONGITUD_DESCRIPCION_ITEM(mDB.REGISTRO_CUIT, v_longitud_descripcion_item)
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
