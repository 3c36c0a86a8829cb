''' <summary>
''' Dialog for entering the local's SQL Server host: Save pings that host (asking whether to
''' continue if it does not answer), and both buttons hide the form, leaving CANCELADO for the
''' caller to read.
''' </summary>
Public Class frmArchivos_parametros_locales_tcpip
    Public CANCELADO As Boolean
    Public PARAMETRO_NUMERO As Byte

    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click
        Dim lResultado As Boolean

        Try
            Me.Cursor = Cursors.WaitCursor
            ' Any exception from the ping reports the error and aborts the save, leaving the form
            ' open.
            lResultado = My.Computer.Network.Ping(Me.txtServidor_sqlserver.Text)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudo realizar Ping al servidor.", "ARCHIVOS > PARAMETROS > TABLA DE LOCALES > Datos de TCP/IP", ex, Nothing)
            Exit Sub
        End Try

        If lResultado = False Then
            ' No is the default button, so pressing Enter keeps the dialog open.
            If Fenix_Mensajes_Pantalla.oMessageBox.MostrarPregunta("El servidor no responde a Ping." & vbCrLf & "Ignorar y continuar ?", "ARCHIVOS > PARAMETROS > TABLA DE LOCALES > Datos TCP/IP", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
        End If

        Me.CANCELADO = False
        ' Hiding instead of closing lets the caller still read the entered values and CANCELADO.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Me.CANCELADO = True
        Me.Hide()
    End Sub

End Class
