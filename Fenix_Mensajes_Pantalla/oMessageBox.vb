' The program's dialogs: errors, exceptions, questions and notices, each also written to the dialog log.
Imports System.IO
Imports System.Text

''' <summary>
''' Every dialog names what happened (mensaje), where (titulo or fuente) and, where given, what to do
''' (sugerencia). Each one, and the answer given to it, is appended to NOMBRE_ARCHVIVO_DIALOGOS_LOG
''' once Sub Main has set it; until then nothing is logged.
''' </summary>
Public Class oMessageBox

    Public Shared NOMBRE_ARCHVIVO_DIALOGOS_LOG As String = ""

    Public Shared Sub MostrarError(ByVal mensaje As String, Optional ByVal titulo As String = "", Optional ByVal sugerencia As String = "", Optional ByVal parent As IWin32Window = Nothing)
        Dim resultado As DialogResult = Mostrar(parent, Texto(mensaje, sugerencia), titulo, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        GrabarArchivoLog("Error", Texto(mensaje, sugerencia), titulo, resultado)
    End Sub

    Public Shared Sub MostrarError(ByVal parent As IWin32Window, ByVal mensaje As String, ByVal fuente As String, Optional ByVal sugerencia As String = "")
        MostrarError(mensaje, fuente, sugerencia, parent)
    End Sub

    ''' <summary>
    ''' Shows the message with the exception's own message (and the inner one's); the log also gets
    ''' the exception type and stack.
    ''' </summary>
    Public Shared Sub MostrarExepcion(ByVal mensaje As String, ByVal fuente As String, ByVal ex As Exception, Optional ByVal sugerencia As String = "")
        MostrarExepcion(Nothing, mensaje, fuente, ex, sugerencia)
    End Sub

    Public Shared Sub MostrarExepcion(ByVal parent As IWin32Window, ByVal mensaje As String, ByVal fuente As String, ByVal ex As Exception, Optional ByVal sugerencia As String = "")
        Dim detalle As New StringBuilder(mensaje)
        If ex IsNot Nothing Then
            detalle.Append(vbCrLf & vbCrLf & "Excepción: " & ex.Message)
            If ex.InnerException IsNot Nothing Then
                detalle.Append(vbCrLf & ex.InnerException.Message)
            End If
        End If
        Dim resultado As DialogResult = Mostrar(parent, Texto(detalle.ToString, sugerencia), fuente, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        GrabarArchivoLog("Excepción", Texto(mensaje, sugerencia) & If(ex Is Nothing, "", vbCrLf & ex.ToString), fuente, resultado)
    End Sub

    Public Shared Sub MostrarInformacion(ByVal mensaje As String, Optional ByVal titulo As String = "")
        Dim resultado As DialogResult = Mostrar(Nothing, mensaje, titulo, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        GrabarArchivoLog("Información", mensaje, titulo, resultado)
    End Sub

    Public Shared Sub MostrarExclamacion(ByVal mensaje As String, Optional ByVal titulo As String = "")
        Dim resultado As DialogResult = Mostrar(Nothing, mensaje, titulo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        GrabarArchivoLog("Exclamación", mensaje, titulo, resultado)
    End Sub

    ''' <summary>
    ''' A Yes/No question; returns DialogResult.Yes or DialogResult.No. No is the default answer
    ''' unless the caller names another button.
    ''' </summary>
    Public Shared Function MostrarPregunta(ByVal mensaje As String, ByVal titulo As String, Optional ByVal boton_predeterminado As MessageBoxDefaultButton = MessageBoxDefaultButton.Button2, Optional ByVal icono As MessageBoxIcon = MessageBoxIcon.Question) As DialogResult
        Dim resultado As DialogResult = Mostrar(Nothing, mensaje, titulo, MessageBoxButtons.YesNo, icono, boton_predeterminado)
        GrabarArchivoLog("Pregunta", mensaje, titulo, resultado)
        Return resultado
    End Function

    ''' <summary>
    ''' An error after which the caller can retry: Yes retries, No gives up.
    ''' </summary>
    Public Shared Function MostrarErrorReintentoSiNo(ByVal mensaje As String, ByVal fuente As String, Optional ByVal boton_predeterminado As MessageBoxDefaultButton = MessageBoxDefaultButton.Button2) As DialogResult
        Dim resultado As DialogResult = Mostrar(Nothing, mensaje & vbCrLf & vbCrLf & "¿Reintentar?", fuente, MessageBoxButtons.YesNo, MessageBoxIcon.Error, boton_predeterminado)
        GrabarArchivoLog("Error reintento", mensaje, fuente, resultado)
        Return resultado
    End Function

    ''' <summary>
    ''' The operation is refused by a policy set for the user (politica) in a section of the user
    ''' policies (seccion).
    ''' </summary>
    Public Shared Sub MostrarPoliticasUsuario(ByVal politica As String, ByVal seccion As String)
        Dim mensaje As String = "Operación no permitida por la política de usuario """ & politica & """ de la sección " & seccion & "."
        Dim resultado As DialogResult = Mostrar(Nothing, Texto(mensaje, "Solicite el cambio de la política al administrador del sistema."), "POLITICAS DE USUARIO > " & seccion, MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
        GrabarArchivoLog("Política de usuario", mensaje, seccion, resultado)
    End Sub

    ''' <summary>
    ''' Appends one line to the dialog log: date and time, kind, source, answer and message (line
    ''' breaks turned into " | "). With no log file set it does nothing, and a log that cannot be
    ''' written never stops the program.
    ''' </summary>
    Public Shared Sub GrabarArchivoLog(ByVal tipo As String, ByVal mensaje As String, ByVal fuente As String, ByVal resultado As DialogResult)
        If String.IsNullOrEmpty(NOMBRE_ARCHVIVO_DIALOGOS_LOG) Then Exit Sub
        Dim linea As String = String.Join(vbTab, New String() {
            Now.ToString("yyyy-MM-dd HH:mm:ss"),
            tipo,
            Plano(fuente),
            resultado.ToString,
            Plano(mensaje)})
        Try
            SyncLock GetType(oMessageBox)
                File.AppendAllText(NOMBRE_ARCHVIVO_DIALOGOS_LOG, linea & Environment.NewLine, Encoding.UTF8)
            End SyncLock
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is NotSupportedException OrElse TypeOf ex Is ArgumentException
        End Try
    End Sub

    Private Shared Function Texto(ByVal mensaje As String, ByVal sugerencia As String) As String
        If String.IsNullOrEmpty(sugerencia) Then Return mensaje
        Return mensaje & vbCrLf & vbCrLf & "Sugerencia: " & sugerencia
    End Function

    Private Shared Function Plano(ByVal texto As String) As String
        If texto Is Nothing Then Return ""
        Return texto.Replace(vbCrLf, " | ").Replace(vbLf, " | ").Replace(vbCr, " | ").Replace(vbTab, " ")
    End Function

    Private Shared Function Mostrar(ByVal parent As IWin32Window, ByVal texto As String, ByVal titulo As String, ByVal botones As MessageBoxButtons, ByVal icono As MessageBoxIcon, ByVal boton_predeterminado As MessageBoxDefaultButton) As DialogResult
        If String.IsNullOrEmpty(titulo) Then titulo = "ATENCION"
        If parent IsNot Nothing Then
            Return MessageBox.Show(parent, texto, titulo, botones, icono, boton_predeterminado)
        End If
        Return MessageBox.Show(texto, titulo, botones, icono, boton_predeterminado)
    End Function

End Class
