' The program's error log: the unhandled exceptions that Sub Main's handler records.
Imports System.IO
Imports System.Text

''' <summary>
''' Writes to ERRORES.LOG in the folder PathLog names (Sub Main sets it to the data path); with no
''' folder set, the program's own folder.
''' </summary>
Public Class oLogger

    Public Const NOMBRE_ARCHIVO_LOG As String = "ERRORES.LOG"

    Public Shared PathLog As String = ""

    Public Shared ReadOnly Property ArchivoLog As String
        Get
            Dim carpeta As String = If(String.IsNullOrEmpty(PathLog), AppDomain.CurrentDomain.BaseDirectory, PathLog)
            Return Path.Combine(carpeta, NOMBRE_ARCHIVO_LOG)
        End Get
    End Property

    ''' <summary>
    ''' Logs an error: date and time, the message, where it was raised (the frame's method, file and
    ''' line when it has them) and the exception with its stack. Unlike the dialog log, a failure to
    ''' write throws, so the caller can fall back to telling the user.
    ''' </summary>
    Public Shared Sub e(ByVal mensaje As String, ByVal ex As Exception, Optional ByVal frame As StackFrame = Nothing)
        Dim sb As New StringBuilder
        sb.Append(Now.ToString("yyyy-MM-dd HH:mm:ss")).Append(" ERROR ").AppendLine(mensaje)
        If frame IsNot Nothing AndAlso frame.GetMethod IsNot Nothing Then
            Dim metodo As Reflection.MethodBase = frame.GetMethod
            sb.Append("  en ").Append(If(metodo.DeclaringType Is Nothing, "", metodo.DeclaringType.FullName & ".")).Append(metodo.Name)
            If frame.GetFileName IsNot Nothing Then
                sb.Append(" (").Append(frame.GetFileName).Append(":").Append(frame.GetFileLineNumber).Append(")")
            End If
            sb.AppendLine()
        End If
        If ex IsNot Nothing Then
            sb.AppendLine(ex.ToString)
        End If
        SyncLock GetType(oLogger)
            File.AppendAllText(ArchivoLog, sb.ToString, Encoding.UTF8)
        End SyncLock
    End Sub

End Class
