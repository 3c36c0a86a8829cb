''' <summary>La ayuda en línea del programa: F1 abre la página del tema en el navegador.</summary>
Public Module mHELP
    Public Const URL_AYUDA As String = "http://ayuda.example/ayudas/gt/"

    ''' <summary>Abre la página de ayuda (ruta relativa a URL_AYUDA); si no se puede abrir, lo avisa.</summary>
    Public Sub Help(ByVal pagina As String)
        Try
            Process.Start(URL_AYUDA & pagina)
        Catch ex As Exception
            MessageBox.Show("No se pudo abrir la ayuda: " & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
End Module
