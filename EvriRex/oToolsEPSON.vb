''' <summary>
''' Wraps the Epson printer interface functions in shared subs that talk to one printer at a time
''' through shared state. Each sub stores the interface's return code in RETORNO_COMANDO, and the
''' query subs leave their text answer in STRING_RESPUESTA, so callers read both after each call.
''' AbrirPuerto must run before any query and CerrarPuerto ends the session. Most failures are
''' written to the interface log with the text that DescripcionError builds from the last return
''' code. mEpson holds the single characters for printer stations and delivery notes, plus the ASCII
''' file separator (code 28).
''' </summary>
Module mEpson
    Public EPSON_CHAR_FS As Char = ChrW(28)
    Public EPSON_CHAR_ABRIR_REMITO As Char = "`"c
    Public EPSON_CHAR_CERRAR_REMITO As Char = "e"c
    Public EPSON_ESTACION_FORMULARIO_CONTINUO As Char = "C"c
    Public EPSON_ESTACION_TICKET As Char = "C"c
    Public EPSON_ESTACION_SLIP As Char = "S"c

End Module


Public Class oToolsEPSON
    ''' <summary>
    ''' Last return code of the interface, shared by all callers; 0 means success in every check
    ''' here, and DescripcionError reads it, so it must be read before the next call overwrites it.
    ''' </summary>
    Public Shared RETORNO_COMANDO As Integer
    ''' <summary>
    ''' Text answer of the last query. ConsultarEstado clears it first, but
    ''' ConsultarJornadaPendiente sets it only on success, so after a failed pending-day query it
    ''' still holds an earlier answer.
    ''' </summary>
    Public Shared STRING_RESPUESTA As String

    ''' <summary>
    ''' Port and speed are configured before Conectar, so the connection uses them; a nonzero result
    ''' is logged and left in RETORNO_COMANDO for the caller.
    ''' </summary>
    Public Shared Sub AbrirPuerto(puerto As String, velocidad As Integer)
        ConfigurarPuerto(puerto)
        ConfigurarVelocidad(velocidad)
        RETORNO_COMANDO = Conectar()
        If RETORNO_COMANDO <> 0 Then GrabarArchivoLogInterface("Comando", DescripcionError(), "Conectar()")
    End Sub

    Public Shared Sub CerrarPuerto()
        RETORNO_COMANDO = Desconectar()
    End Sub

    Public Shared Sub ConsultarJornadaPendiente()
        Dim mBuffer As New System.Text.StringBuilder(200)
        ' The answer is copied to STRING_RESPUESTA only when the call returns 0.
        RETORNO_COMANDO = ConsultarFechaPrimerJornadaPendiente(mBuffer, 20)
        If RETORNO_COMANDO = 0 Then
            STRING_RESPUESTA = mBuffer.ToString
        End If
        If RETORNO_COMANDO <> 0 Then GrabarArchivoLogInterface("Comando", DescripcionError(), "Conectar()")
    End Sub

    Public Shared Sub DescargarPeriodoPendiente(Path As String)
        ' Errors creating the folder are ignored, so the download still runs and its own return
        ' code is what gets checked and logged.
        Try
            My.Computer.FileSystem.CreateDirectory(Path)
        Catch ex As Exception

        End Try
        RETORNO_COMANDO = mInterfaceEpsonNT.DescargarPeriodoPendiente(Path)
        If RETORNO_COMANDO <> 0 Then GrabarArchivoLogInterface("Comando", DescripcionError(), "Conectar()")
    End Sub

    Public Shared Sub ConfirmarDescargas(Fecha As DateTime)
        ' "/" in a custom format is the culture's date separator; the invariant culture keeps it a
        ' slash, giving day, month and two-digit year such as "dd/MM/yy" in every locale.
        Dim Fecha1 As String = Fecha.ToString("dd/MM/yy", System.Globalization.CultureInfo.InvariantCulture)
        RETORNO_COMANDO = ConfimarDescarga(Fecha1)
    End Sub

    ''' <summary>
    ''' Reads the printer state once and turns the returned number into a Spanish text chosen by
    ''' TipoConsulta. For example, query 1011 with state 2 gives "Memoria fiscal llena". An unknown
    ''' query code or state leaves STRING_RESPUESTA empty.
    ''' </summary>
    Public Shared Sub ConsultarEstado(TipoConsulta As Integer)
        STRING_RESPUESTA = ""
        Dim idAux_ByRef As Integer
        Dim estado_ByRef As Integer
        RETORNO_COMANDO = mInterfaceEpsonNT.ConsultarEstado(idAux_ByRef, estado_ByRef)
        ' On failure STRING_RESPUESTA stays empty and nothing is logged; the caller sees only
        ' RETORNO_COMANDO.
        If RETORNO_COMANDO <> 0 Then Return
        Select Case TipoConsulta
            Case 1003
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Sin documentos en progreso")
                    Case 1 : STRING_RESPUESTA = ("Tique/Tique-Nota de Crédito")
                    Case 2 : STRING_RESPUESTA = ("Tique-Factura A/B/C/M")
                    Case 3 : STRING_RESPUESTA = ("Tique-Nota de Crédito A/B/C/M")
                    Case 4 : STRING_RESPUESTA = ("Tique-Nota de Débito A/B/C/M")
                    Case 6 : STRING_RESPUESTA = ("Documento de Auditoría")
                    Case 8 : STRING_RESPUESTA = ("DNFH Genérico/Uso Interno (rollo)")
                    Case 10 : STRING_RESPUESTA = ("DNFH")
                End Select

            Case 1006
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Sin subestados")
                    Case 1 : STRING_RESPUESTA = ("Solicitud o carga de certificado digital")
                    Case 2 : STRING_RESPUESTA = ("Configuración de Scanner")
                    Case 3 : STRING_RESPUESTA = ("Configuración de Logo")
                    Case 4 : STRING_RESPUESTA = ("Auditoría en progreso")
                    Case 5 : STRING_RESPUESTA = ("Descarga de reporte en progreso")
                    Case 6 : STRING_RESPUESTA = ("Reimpresión en progreso")
                    Case 7 : STRING_RESPUESTA = ("Descarga de reporte de eventos en progreso")
                End Select

            Case 1007
                ' Unlike the other queries, 1007 maps every nonzero state to an open day, so no
                ' value is left without text.
                If estado_ByRef = 0 Then
                    STRING_RESPUESTA = "Jornada cerrada"
                Else
                    STRING_RESPUESTA = "Jornada abierta"
                End If

            Case 1009
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Memoria de transacciones en perfecto estado")
                    Case 1 : STRING_RESPUESTA = ("Memoria de transacciones cerca de su llenado")
                    Case 2 : STRING_RESPUESTA = ("Memoria de transacciones llena")
                    Case 3 : STRING_RESPUESTA = ("Memoria de transacciones con desperfectos")
                End Select

            Case 1011
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Memoria fiscal en perfecto estado")
                    Case 1 : STRING_RESPUESTA = ("Memoria fiscal cerca de su llenado")
                    Case 2 : STRING_RESPUESTA = ("Memoria fiscal llena")
                    Case 3 : STRING_RESPUESTA = ("Memoria fiscal con desperfectos")
                End Select

            Case 1012
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Modo técnico inactivo")
                    Case 1 : STRING_RESPUESTA = ("Modo técnico activo")
                End Select

            Case 1013
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Certificados digitales válidos")
                    Case 1 : STRING_RESPUESTA = ("certificados digitales vencido(s), cercano(s) de su expiración, inválido(s)")
                End Select

            Case 1015
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Modo bloqueado por software")
                    Case 1 : STRING_RESPUESTA = ("Modo manufactura")
                    Case 2 : STRING_RESPUESTA = ("Modo entrenamiento")
                    Case 3 : STRING_RESPUESTA = ("Modo fiscal")
                    Case 15 : STRING_RESPUESTA = ("Bloqueo por hardware")
                End Select

            Case 7001
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Sin problemas")
                    Case 1 : STRING_RESPUESTA = ("Poco papel disponible")
                    Case 2 : STRING_RESPUESTA = ("Papel no disponible")
                End Select

            Case 7003
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Sin problemas")
                    Case 1 : STRING_RESPUESTA = ("Poco papel disponible")
                    Case 2 : STRING_RESPUESTA = ("Papel no disponible")
                End Select

            Case 7004
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Sin papel")
                    Case 1 : STRING_RESPUESTA = ("Con papel")
                End Select

            Case 7005
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Sin papel")
                    Case 1 : STRING_RESPUESTA = ("Con papel")
                End Select

            Case 7006
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Sin papel")
                    Case 1 : STRING_RESPUESTA = ("Con papel")
                End Select


            Case 7008
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Estado normal (sin espera)")
                    Case 1 : STRING_RESPUESTA = ("A la espera de carga de papel")
                    Case 2 : STRING_RESPUESTA = ("A la espera de remoción de papel")
                End Select

            Case 7010
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Receipt (recibos)")
                    Case 1 : STRING_RESPUESTA = ("Slip (hojas sueltas)")
                    Case 2 : STRING_RESPUESTA = ("Validación")
                    Case 3 : STRING_RESPUESTA = ("MICR")
                End Select

            Case 7012
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Cajón de dinero cerrado")
                    Case 1 : STRING_RESPUESTA = ("Cajón de dinero abierto")
                End Select

            Case 7013
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Tapa de impresora cerrada")
                    Case 1 : STRING_RESPUESTA = ("Tapa de impresora abierta")
                End Select

            Case 7014
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Impresora sin error")
                    Case 1 : STRING_RESPUESTA = ("Impresora con error")
                End Select


            Case 7015
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Impresora en línea (online)")
                    Case 1 : STRING_RESPUESTA = ("Impresora fuera de línea (offline)")
                End Select

            Case 9003
                Select Case estado_ByRef
                    Case 0 : STRING_RESPUESTA = ("Sin Conexión")
                    Case 1 : STRING_RESPUESTA = ("Equipo ocupado")
                    Case 2 : STRING_RESPUESTA = ("Equipo disponible para comunicarse. (IDLE)")
                End Select

        End Select
    End Sub

    Public Shared Function DescripcionError() As String
        ' Asks the interface for the text of RETORNO_COMANDO in a 500-character buffer and puts
        ' the code in four-digit hex before it. For example, 513 gives "Error: 0x0201 " followed
        ' by the interface text. When the code is 0 the buffer is replaced by an empty one, so the
        ' result is "".
        Dim mBuffer As New System.Text.StringBuilder(500)
        Dim MensajeError As String = ""
        If RETORNO_COMANDO <> 0 Then
            ConsultarDescripcionDeError(RETORNO_COMANDO, mBuffer, 500)
            MensajeError = "Error: 0x" + String.Format("{0:X4}", RETORNO_COMANDO) + " "

        Else
            mBuffer = New System.Text.StringBuilder("")
        End If
        Return (MensajeError + mBuffer.ToString())
    End Function


End Class
