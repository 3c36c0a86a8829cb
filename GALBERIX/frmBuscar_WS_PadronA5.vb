' Asks the A5 register web service about one CUIT and keeps the answer in PERSONA5. The typed CUIT
' loses its dashes and spaces and is checked, the service is initialised on its first use, and the
' dialog hides only when the answer holds datosGenerales.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmBuscar_WS_PadronA5

    Public CANCELADO As Boolean = True
    ' The register's answer for the CUIT typed, once CANCELADO is False.
    Public PERSONA5 As FE.WSPadronA5.personaReturn

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim cuit As String = txtCUIT.Text.Replace("-", "").Replace(" ", "")
        If Not mDB.CuitValido(cuit) Then
            MessageBox.Show("CUIT inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCUIT.Focus()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Init runs only while no login ticket is held, so later searches reuse the same one.
            If oWSPadronA5.oLoginTicketPadronA5 Is Nothing Then oWSPadronA5.Init()
            PERSONA5 = oWSPadronA5.ObtenerDatos(cuit)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            oMessageBox.MostrarExepcion("No se pudo consultar el padrón.", "BUSCAR > PADRON A5", ex)
            txtCUIT.Focus()
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        If PERSONA5 Is Nothing OrElse PERSONA5.datosGenerales Is Nothing Then
            oMessageBox.MostrarError("El padrón no devolvió datos para la CUIT " & cuit & ".", "BUSCAR > PADRON A5")
            txtCUIT.Focus()
            Exit Sub
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
