''' <summary>
''' Rutas de datos que puede usar esta estación. Se leen de PATHS.XML, junto al programa:
''' &lt;PATHS&gt;&lt;PATH&gt;carpeta&lt;/PATH&gt;...&lt;/PATHS&gt;. Sin archivo o sin rutas, la única ruta es la
''' carpeta del programa. Con más de una ruta, Sub Main le pide al usuario que elija.
''' </summary>
Public Class oConfiguracionPATHs

    Public Shared PATHS As New List(Of String)
    Public Shared PATH_ACTUAL As String = ""

    Public Shared ReadOnly Property ARCHIVO_PATHS() As String
        Get
            Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PATHS.XML")
        End Get
    End Property

    Public Shared Sub Init()
        PATHS = New List(Of String)

        If IO.File.Exists(ARCHIVO_PATHS) Then
            Dim xml As New Xml.XmlDocument
            xml.Load(ARCHIVO_PATHS)
            For Each nodo As Xml.XmlNode In xml.SelectNodes("//PATH")
                Dim ruta As String = nodo.InnerText.Trim
                If ruta <> "" AndAlso Not PATHS.Contains(ruta) Then
                    PATHS.Add(ruta)
                End If
            Next
        End If

        If PATHS.Count = 0 Then
            PATHS.Add(AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar))
        End If

        PATH_ACTUAL = PATHS(0)
    End Sub

End Class
