' Dialog that reads and writes the PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA flag for the current
' REGISTRO_CUIT through oTABLA_CUITS. CANCELADO turns False only after the update returns.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_pedir_datos_transportista_remitos_venta

    ' Stays True unless the values are saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_pedir_datos_transportista_remitos_venta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkPedir_datos_transporte.Checked = oTABLA_CUITS.SELECT_PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA(mDB.REGISTRO_CUIT)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' The checkbox state is saved as it is, with no check, so Aceptar always writes even when
        ' nothing changed.
        oTABLA_CUITS.UPDATE_PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA(mDB.REGISTRO_CUIT, chkPedir_datos_transporte.Checked)
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
