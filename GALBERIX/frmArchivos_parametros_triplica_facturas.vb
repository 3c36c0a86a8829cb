' Shows and saves one yes/no setting of the current company record. Load reads it into the
' checkbox for mDB.REGISTRO_CUIT, and Aceptar writes it back and clears CANCELADO. Both buttons
' hide the form rather than close it, so the caller can still read CANCELADO.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_triplica_facturas

    ' Stays True unless the values are saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_triplica_facturas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkTriplicado.Checked = oTABLA_CUITS.SELECT_TRIPLICADO(mDB.REGISTRO_CUIT)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        oTABLA_CUITS.UPDATE_TRIPLICADO(mDB.REGISTRO_CUIT, chkTriplicado.Checked)
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
