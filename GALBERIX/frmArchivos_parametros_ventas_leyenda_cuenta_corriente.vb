' Edits a text legend stored on the current company record. Load fills the text box from the
' database, Aceptar saves it and clears CANCELADO, and Cancelar leaves it True. Both buttons hide
' the form instead of closing it.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_ventas_leyenda_cuenta_corriente

    ' Stays True unless the values are saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_ventas_leyenda_cuenta_corriente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtLeyenda_venta_cuenta_corriente.Text = oTABLA_CUITS.SELECT_LEYENDA_VENTA_CUENTA_CORRIENTE(mDB.REGISTRO_CUIT)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' Spaces at either end are trimmed before saving, so the stored legend never starts or
        ' ends with blanks.
        oTABLA_CUITS.UPDATE_LEYENDA_VENTA_CUENTA_CORRIENTE(mDB.REGISTRO_CUIT, txtLeyenda_venta_cuenta_corriente.Text.Trim)
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
