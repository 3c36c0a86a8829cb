' Edits a single number of the current REGISTRO_CUIT through oTABLA_CUITS: the decimal places of
' the unattended sale price. It is loaded on open and written only when it parses.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_decimales_precio_desatendido

    ' Stays True unless the values are saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_decimales_precio_desatendido_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtDecimales_precio_venta_desatendido.Text = oTABLA_CUITS.SELECT_DECIMALES_PRECIO_VENTA_DESATENDIDO(mDB.REGISTRO_CUIT).ToString
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim v_decimales_precio_venta_desatendido As Byte
        ' Follows the Byte range: 0 to 255 are accepted, while negatives, fractions and values
        ' over 255 show an error and keep the dialog open.
        If Not Byte.TryParse(txtDecimales_precio_venta_desatendido.Text, v_decimales_precio_venta_desatendido) Then
            oMessageBox.MostrarError("Valor incorrecto: Decimales del precio", "ARCHIVOS > PARAMETROS > DECIMALES DEL PRECIO DE VENTA DESATENDIDO > Grabar", "", Nothing)
            txtDecimales_precio_venta_desatendido.Focus()
            Exit Sub
        End If
        oTABLA_CUITS.UPDATE_DECIMALES_PRECIO_VENTA_DESATENDIDO(mDB.REGISTRO_CUIT, v_decimales_precio_venta_desatendido)
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
