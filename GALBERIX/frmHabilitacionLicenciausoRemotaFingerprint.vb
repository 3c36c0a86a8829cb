' Load shows the subscriber number and this PC's fingerprint so the user can quote them to
' support. Solicitar and Cancelar only hide the form, so the caller can still read cancelado
' afterwards.
Imports ZenlaNix
Imports Fenix_Hardware_Finger_Print

''' <summary>
''' Asks the remote licence server to renew the licence of this PC's subscriber number and
''' fingerprint. cancelado becomes False only when the renewal was granted.
''' </summary>
Public Class frmHabilitacionLicenciausoRemotaFingerprint

    ''' <summary>
    ''' Starts True so that a form closed in any other way counts as not renewed.
    ''' </summary>
    Public cancelado As Boolean = True

    Private Sub frmHabilitacionLicenciausoRemotaFingerprint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtNumeroAbonado.Text = oConfiguracionLocal.NUMERO_ABONADO
        txtFingerprint.Text = oFingerPrintPC.GetUniqueSystemFingerprint()
    End Sub

    Private Sub cmdSolicitar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSolicitar.Click
        Me.Cursor = Cursors.WaitCursor
        Dim habilitada As Boolean = oHabilitacionLicenciaUsoRemotaFingerprint.HbilitacionRemotaAutomatica(10000)
        Me.Cursor = Cursors.Default
        ' A granted call is not enough: the renewed expiry date must also be today or later. A
        ' grant whose date is still in the past keeps cancelado True and shows the message.
        If habilitada AndAlso Today <= oHabilitacionLicenciaUsoRemotaFingerprint.FechaVencidaFingerprint() Then
            cancelado = False
            Me.Hide()
        Else
            txtEstado.Text = "El servidor de licencias no concedió la renovación." & vbCrLf & "Comuníquese con el soporte técnico indicando el número de abonado y el fingerprint de esta PC."
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

End Class
