' Edits two numbers of the current REGISTRO_CUIT: the decimal places for quantities and for
' prices. Both are loaded through oTABLA_CUITS and written back only after both parse.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_decimales

    ' Stays True unless the values are saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_decimales_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtDecimales_cantidad.Text = oTABLA_CUITS.SELECT_DECIMALES_CANTIDAD(mDB.REGISTRO_CUIT).ToString
        txtDecimales_precio.Text = oTABLA_CUITS.SELECT_DECIMALES_PRECIO(mDB.REGISTRO_CUIT).ToString
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim v_decimales_cantidad As Byte
        ' Byte.TryParse accepts whole numbers from 0 to 255; "-1", "2.5" and "300" are refused.
        If Not Byte.TryParse(txtDecimales_cantidad.Text, v_decimales_cantidad) Then
            oMessageBox.MostrarError("Valor incorrecto: Decimales de las cantidades", "ARCHIVOS > PARAMETROS > DECIMALES > Grabar", "", Nothing)
            txtDecimales_cantidad.Focus()
            Exit Sub
        End If
        Dim v_decimales_precio As Byte
        If Not Byte.TryParse(txtDecimales_precio.Text, v_decimales_precio) Then
            oMessageBox.MostrarError("Valor incorrecto: Decimales de los precios", "ARCHIVOS > PARAMETROS > DECIMALES > Grabar", "", Nothing)
            txtDecimales_precio.Focus()
            Exit Sub
        End If
        ' Both values are validated before either is written, so a bad price value also leaves the
        ' stored quantity value unchanged. The two writes are separate calls.
        oTABLA_CUITS.UPDATE_DECIMALES_CANTIDAD(mDB.REGISTRO_CUIT, v_decimales_cantidad)
        oTABLA_CUITS.UPDATE_DECIMALES_PRECIO(mDB.REGISTRO_CUIT, v_decimales_precio)
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
