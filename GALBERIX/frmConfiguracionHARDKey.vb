Imports ZenlaNix

''' <summary>
''' Where the HARDKey licence key is reached: LOCAL (this PC), LAN (a key server found on the
''' network) or IP (a key server at a fixed address). Saved in the local configuration; the caller
''' reads cancelado after ShowDialog, so the form hides rather than closes.
''' </summary>
Public Class frmConfiguracionHARDKey

    Public cancelado As Boolean = True

    Private Sub frmConfiguracionHARDKey_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case oConfiguracionLocal.HARDKEY_CONEXION
            Case "LAN"
                rbLan.Checked = True
            Case "IP"
                rbIP.Checked = True
            Case Else
                rbLocal.Checked = True
        End Select
        txtIP.Text = oConfiguracionLocal.HARDKEY_IP
        txtIP.Enabled = rbIP.Checked
    End Sub

    Private Sub rbIP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbIP.CheckedChanged
        txtIP.Enabled = rbIP.Checked
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim ip As System.Net.IPAddress = Nothing
        If rbIP.Checked AndAlso Not System.Net.IPAddress.TryParse(txtIP.Text.Trim(), ip) Then
            MessageBox.Show("Indique una dirección IP válida para el Servidor de llave.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtIP.Focus()
            Exit Sub
        End If
        If rbLan.Checked Then
            oConfiguracionLocal.HARDKEY_CONEXION = "LAN"
        ElseIf rbIP.Checked Then
            oConfiguracionLocal.HARDKEY_CONEXION = "IP"
            oConfiguracionLocal.HARDKEY_IP = txtIP.Text.Trim()
        Else
            oConfiguracionLocal.HARDKEY_CONEXION = "LOCAL"
        End If
        oConfiguracionLocal.Grabar()
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

End Class
