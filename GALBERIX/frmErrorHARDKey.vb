' Shows the reason a hardware-key check failed and a suggestion that depends on the configured key
' connection mode. The user's choice is saved in CANCELADO, and the form hides itself instead of
' closing. That way, whoever called ShowDialog can still read the choice after the call returns. A
' third button opens the key configuration dialog without closing this one.
Imports Fenix_Driver_HARDKey_GT
Imports ZenlaNix

Public Class frmErrorHARDKey
    ''' <summary>
    ''' Starts as True, so a fresh instance that is dismissed without either button reads as a
    ''' cancel.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Private Sub frmErrorLlaveNoEsta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtDescripcionError.Text = HARDKEY_MENSAJE_ERROR

        ' Any mode other than LOCAL, LAN or IP falls to Case Else and leaves the suggestion box
        ' unchanged.
        Select Case oConfiguracionLocal.HARDKEY_CONEXION
            Case Is = "LOCAL"
                txtSugerencias.Text = "Verifique que la llave esté conectada y parpadeando."
            Case Is = "LAN"
                txtSugerencias.Text = "Verifique que el Servidor de llave HARDKey esté encendido, la llave esté conectada y parpadeando."
            Case Is = "IP"
                txtSugerencias.Text = "Verifique que el Servidor de llave HARDKey esté encendido, la llave esté conectada y parpadeando." & vbCrLf & "La configuración de EC indica que la llave está en la dirección IP: " & oConfiguracionLocal.HARDKEY_IP & ". Con esta configuración el Servidor de Llave debe estar en dicha IP y además el servicio ""HARDKey - Servidor de Red"" debe haberse iniciado."
            Case Else
        End Select

    End Sub

    Private Sub cmdReintentar_Click(sender As Object, e As EventArgs) Handles cmdReintentar.Click
        CANCELADO = False
        ' Hide keeps the instance alive so the caller can read CANCELADO once ShowDialog returns.
        Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Hide()
    End Sub

    Private Sub cmdConfigurar_Click(sender As Object, e As EventArgs) Handles cmdConfigurar.Click
        ' This form stays open underneath the modal configuration dialog, which is disposed once
        ' it closes.
        With frmConfiguracionHARDKey
            .ShowDialog()
            .Dispose()
        End With
    End Sub
End Class
