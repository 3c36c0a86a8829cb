' Shows and saves two flags of the current REGISTRO_CUIT through oTABLA_CUITS: whether cost
' recording is enabled and whether a cost destination is requested on purchase invoices.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_habilita_registro_costos

    ' Stays True unless the values are saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_habilita_registro_costos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkHabilitar_registro_costos.Checked = oTABLA_CUITS.SELECT_HABILITAR_REGISTRO_COSTOS(mDB.REGISTRO_CUIT)
        chkSolicitar_destino_costo_factura_compra.Checked = oTABLA_CUITS.SELECT_SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA(mDB.REGISTRO_CUIT)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' The flags are written by separate calls with no dependency between them, so either can
        ' be on while the other is off.
        oTABLA_CUITS.UPDATE_HABILITAR_REGISTRO_COSTOS(mDB.REGISTRO_CUIT, chkHabilitar_registro_costos.Checked)
        oTABLA_CUITS.UPDATE_SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA(mDB.REGISTRO_CUIT, chkSolicitar_destino_costo_factura_compra.Checked)
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
