' Loads two current-account sales flags for the CUIT in mDB.REGISTRO_CUIT into checkboxes, saves
' them back on cmdGrabar, and signals through CANCELADO whether they were saved.
Imports Fenix_Datos_GT

Public Class frmArchivos_parametros_ventas_cuenta_corriente
    ''' <summary>
    ''' Starts True, so the caller sees a cancel unless the save handler finishes.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_ventas_cuenta_corriente_Load(sender As Object, e As EventArgs) Handles Me.Load
        chkImprimir_tique_ctacte.Checked = oTABLA_CUITS.SELECT_IMPRIMIR_CONSTANCIA_VENTA_CTACTE(mDB.REGISTRO_CUIT)
        chkVenta_cuenta_corriente_limitada.Checked = oTABLA_CUITS.SELECT_VENTA_CUENTA_CORRIENTE_LIMITADA(mDB.REGISTRO_CUIT)

    End Sub
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        ' Hiding, not closing, keeps the form alive so the caller can still read CANCELADO.
        Me.Hide()
    End Sub
    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click

        oTABLA_CUITS.UPDATE_IMPRIMIR_TIQUE_CTACTE(mDB.REGISTRO_CUIT, chkImprimir_tique_ctacte.Checked)
        oTABLA_CUITS.UPDATE_VENTA_CUENTA_CORRIENTE_LIMITADA(mDB.REGISTRO_CUIT, chkVenta_cuenta_corriente_limitada.Checked)

        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Set only after both updates return, so an exception in either leaves CANCELADO True.
        CANCELADO = False
        Me.Hide()

    End Sub

End Class
