Imports Fenix_Datos_GT
Imports Fenix_Driver_HARDKey_GT

''' <summary>
''' Renewal of an expired HARDKey licence through the remote licence server. cancelado becomes
''' False only when the server granted a renewal; the caller then rereads the key's expiry date.
''' </summary>
Public Class frmHabilitacionLicenciaUso

    Public cancelado As Boolean = True

    Private Sub frmHabilitacionLicenciaUso_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Nothing here is the default Date, so an unset expiry date gets the generic title; a
        ' licence is in force through its expiry date, as Main checks it.
        If oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE <> Nothing AndAlso oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE <> Date.MinValue Then
            txtTitulo.Text = "La licencia de uso " & If(Today > oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE, "ha vencido", "vence") & " el " & Format(oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE, "dd/MM/yyyy")
        Else
            txtTitulo.Text = "Extender licencia de Uso"
        End If
        Try
            txtNumeroLlave.Text = "Número de llave: " & oHARDKEY.LeerNumeSerieHARDKey()
        Catch ex As Exception
            txtNumeroLlave.Text = "Número de llave: " & mHARDKEY.HARDKEY_MENSAJE_ERROR
        End Try
    End Sub

    Private Sub cmdRemoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRemoto.Click
        Me.Cursor = Cursors.WaitCursor
        Dim habilitada As Boolean = oHabilitacionLicenciaUsoRemotaHardkey.HbilitacionRemotaAutomatica(10000)
        Me.Cursor = Cursors.Default
        If habilitada Then
            cancelado = False
            Me.Hide()
        Else
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El servidor de licencias no concedió la renovación.", "Habilitación remota de licencia.", "Comuníquese con el soporte técnico del sistema.", Nothing)
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

End Class
