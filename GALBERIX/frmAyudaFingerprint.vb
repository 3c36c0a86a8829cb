Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Hardware_Finger_Print

''' <summary>
''' Shows what support needs to renew a fingerprint licence: the subscriber number, this PC's
''' fingerprint and the licence's expiry date.
''' </summary>
Public Class frmAyudaFingerprint

    Private Sub frmAyudaFingerprint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtNumeroAbonado.Text = oConfiguracionLocal.NUMERO_ABONADO
        txtFingerprint.Text = oFingerPrintPC.GetUniqueSystemFingerprint()
        If oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Nothing OrElse oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue Then
            txtVencimiento.Text = ""
        Else
            txtVencimiento.Text = Format(oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE, "dd/MM/yyyy")
        End If
    End Sub

    Private Sub cmdCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub

End Class
