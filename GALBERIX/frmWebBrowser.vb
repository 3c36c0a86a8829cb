''' <summary>
''' Shows the page named by PARAMETRO_ARCHIVO_TXT (set by the caller before Show/ShowDialog). An
''' address without a scheme, such as "www.example/page.htm", is opened over http.
''' </summary>
Public Class frmWebBrowser

    Public PARAMETRO_ARCHIVO_TXT As String = ""

    Private Sub frmWebBrowser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim direccion As String = PARAMETRO_ARCHIVO_TXT.Trim()
        If direccion = "" Then
            Exit Sub
        End If
        If Not direccion.Contains("://") Then
            direccion = "http://" & direccion
        End If
        Me.Text = direccion
        Try
            wb.Navigate(direccion)
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudo abrir " & direccion & ".", Me.Text, ex, Nothing)
        End Try
    End Sub

End Class
