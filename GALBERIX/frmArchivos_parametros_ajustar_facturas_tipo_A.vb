' Shows and saves one flag of the current REGISTRO_CUIT, read and written through oTABLA_CUITS:
' whether the totals of type A invoices are adjusted.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_ajustar_facturas_tipo_A

    ' Stays True unless the values are saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_ajustar_facturas_tipo_A_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkAjustar_total_facturas_A.Checked = oTABLA_CUITS.SELECT_AJUSTAR_TOTAL_FACTURAS_A(mDB.REGISTRO_CUIT)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' A checkbox has only two states, so its value is written as is, followed by a
        ' confirmation message.
        oTABLA_CUITS.UPDATE_AJUSTAR_TOTAL_FACTURAS_A(mDB.REGISTRO_CUIT, chkAjustar_total_facturas_A.Checked)
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
