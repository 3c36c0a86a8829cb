Public Module Module1

    ''' <summary>
    ''' An empty name turns off every log write in this module. All writers append to this one
    ''' shared file.
    ''' </summary>
    Public NOMBRE_ARCHIVO_DIALOGOS_FISCAL_LOG As String = ""

    ''' <summary>
    ''' determina si un bit de un estado fiscal se encuentra o no prendido
    ''' </summary>
    ''' <param name="EstadoHex">estado a ser probado</param>
    ''' <param name="ibit">valor de bit a ser probado</param>
    ''' <returns>true o false</returns>
    Friend Function CalculaEstadoBit(ByVal EstadoHex As String, ByVal ibit As Short) As Boolean
        ' EstadoHex is read as hexadecimal, so an empty or non-hex string throws here. Example:
        ' "0004" with ibit 2 gives True.
        Dim Estado As Integer = Integer.Parse(EstadoHex, Globalization.NumberStyles.HexNumber)
        Dim i As Integer
        Dim salida As Integer = 1
        ' Only bits 0 to 15 are tested. Any other ibit leaves the loop without assigning, so the
        ' function returns False.
        For i = 1 To 16
            If i - 1 = ibit Then
                CalculaEstadoBit = (Estado And salida) <> 0
                Exit Function
            End If
            salida = salida * 2
        Next i
    End Function


    Friend Function Redondeo(ByVal importe As Decimal, ByVal decimales As Integer) As Decimal
        ' Rounds half away from zero, unlike Math.Round's default to-even. The value passes
        ' through Double. Example: 2.5 with 0 decimales gives 3, and -2.5 gives -3.
        Redondeo = CDec(System.Math.Sign(importe) * Int(CDbl(System.Math.Abs(importe)) * Math.Pow(10, decimales) + 0.5) / Math.Pow(10, decimales))
    End Function

    ''' <summary>
    ''' dirección línea 1 en formato (calle y número) coma separados
    ''' proveer dos parámetros, siendo el segundo opcional
    ''' </summary>
    Public Function Direccion1_IF(ByVal calle As String, ByVal numero_casa As String) As String
        Dim direccion1 As String
        ' A blank calle yields an empty line even when numero_casa is given. The parts are joined
        ' by a space.
        If (calle.Trim <> "") Then
            direccion1 = calle.Trim
            If (numero_casa.Trim <> "") Then
                direccion1 += " " + numero_casa.Trim
            End If
            direccion1 = Trim(direccion1)
        Else
            direccion1 = ""
        End If
        Return direccion1
    End Function

    ''' <summary>
    ''' dirección línea 2 en formato (piso y dpto) coma separados
    ''' proveer dos parámetros, siendo el segundo opcional
    ''' </summary>
    Public Function Direccion2_IF(ByVal piso As String, ByVal dpto As String) As String
        Dim direccion2 As String
        ' dpto is dropped when piso is blank. Example: "3", "B" gives "PISO: 3 DPTO: B".
        If (piso.Trim <> "") Then
            direccion2 = "PISO: " + piso.Trim
            If (dpto.Trim <> "") Then
                direccion2 += " DPTO: " + dpto.Trim
            End If
        Else
            direccion2 = ""
        End If
        Return direccion2
    End Function

    ''' <summary>
    ''' dirección línea 3 en formato (localidad y provincia) coma separados
    ''' proveer dos parámetros, ambos obligatorios
    ''' </summary>
    Public Function Direccion3_IF(ByVal localidad As String, ByVal provincia As String) As String
        ' If localidad is blank but provincia is not, the result starts with " - ".
        Dim direccion3 As String = localidad.Trim
        If (provincia.Trim <> "") Then
            direccion3 += " - " + provincia.Trim
        End If
        Return direccion3
    End Function

    Friend Function MostrarErrorReintentoSiNo(Mensaje As String, fuente As String) As DialogResult
        Dim resultado As DialogResult = MessageBox.Show(Mensaje & vbCrLf & vbCrLf & "Reintentar la operación?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
        ' Logged only after the modal dialog closes, so the cashier's Yes/No answer is recorded
        ' under the event name "MostrarErrorComando".
        GrabarArchivoLogInterface("MostrarErrorComando", Mensaje, fuente, resultado)
        Return resultado
    End Function

    ''' <summary>
    ''' Muestra una ventana con la qepcion
    ''' </summary>
    ''' <param name="mensaje">Mensaje a mostrar</param>
    ''' <param name="sugerencia">Accion a sugerir</param>
    ''' <param name="Fuente">fuente del error</param>
    Friend Sub MostrarExepcion(mensaje As String, Fuente As String, Ex As Exception, Optional sugerencia As String = "")
        If sugerencia <> "" Then
            MessageBox.Show(mensaje & vbCrLf & vbCrLf & "Detalles: " & vbCrLf & Ex.Message & vbCrLf & vbCrLf & "Sugerencia:" & vbCrLf & sugerencia & vbCrLf & vbCrLf & "Fuente: " & vbCrLf & Fuente, "EXEPCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Else
            MessageBox.Show(mensaje & vbCrLf & vbCrLf & "Detalles: " & vbCrLf & Ex.Message & vbCrLf & vbCrLf & "Sugerencia:" & vbCrLf & "No hay sugerencias." & vbCrLf & vbCrLf & "Fuente: " & vbCrLf & Fuente, "EXEPCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If

        ' Written after the modal dialog is dismissed. The log keeps Ex.Message but not the
        ' suggestion.
        GrabarArchivoLogInterface("MostrarExcepcion", mensaje & vbCrLf & vbCrLf & "Ex.Message: " & Ex.Message, Fuente, DialogResult.OK)
    End Sub

    ''' <summary>
    ''' Muestra una ventana con los elementos del error al usuario
    ''' </summary>
    ''' <param name="mensaje">Mensaje a mostrar</param>
    ''' <param name="sugerencia">Accion a sugerir</param>
    ''' <param name="fuente">Fuente del error</param>
    Friend Sub MostrarError(mensaje As String, fuente As String, Optional sugerencia As String = "", Optional f As Form = Nothing)
        If sugerencia <> "" Then
            ' When f is Nothing, the dialog has no owner form.
            MessageBox.Show(f, mensaje & vbCrLf & vbCrLf & "Sugerencia:" & vbCrLf & sugerencia & vbCrLf & vbCrLf & "Fuente: " & vbCrLf & fuente, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Else
            MessageBox.Show(f, mensaje & vbCrLf & vbCrLf & "Fuente: " & vbCrLf & fuente, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If

        GrabarArchivoLogInterface("MostrarError", mensaje, fuente, DialogResult.OK)
    End Sub

    Friend Sub GrabarArchivoLogInterface(TipoEvento As String, Mensaje As String, fuente As String, result As DialogResult)
        Try
            If NOMBRE_ARCHIVO_DIALOGOS_FISCAL_LOG <> "" Then
                ' The file is opened in append mode and closed on every call. Any I/O failure is
                ' swallowed, so logging never interrupts a printer operation.
                Dim sw__1 As New System.IO.StreamWriter(NOMBRE_ARCHIVO_DIALOGOS_FISCAL_LOG, True, System.Text.Encoding.UTF8)
                sw__1.WriteLine(Format(Date.Now, "dd/MM/yyyy HH:mm:ss"))
                sw__1.WriteLine("Evento: " & TipoEvento)
                sw__1.WriteLine("Mensaje: " & Mensaje)
                sw__1.WriteLine("Fuente: " & fuente)
                sw__1.WriteLine("DialogResult: " & result)
                sw__1.WriteLine("* Fin *")
                sw__1.WriteLine()
                sw__1.Close()
            End If
        Catch ex As Exception
            'no hacer nada, el archivo log es de soposte.
        End Try
    End Sub

    Friend Sub GrabarArchivoLogInterface(TipoEvento As String, Mensaje As String, fuente As String)
        Try
            If NOMBRE_ARCHIVO_DIALOGOS_FISCAL_LOG <> "" Then
                Dim sw__1 As New System.IO.StreamWriter(NOMBRE_ARCHIVO_DIALOGOS_FISCAL_LOG, True, System.Text.Encoding.UTF8)
                sw__1.WriteLine(Format(Date.Now, "dd/MM/yyyy HH:mm:ss"))
                sw__1.WriteLine("Evento: " & TipoEvento)
                sw__1.WriteLine("Mensaje: " & Mensaje)
                sw__1.WriteLine("Fuente: " & fuente)
                sw__1.WriteLine("* Fin *")
                sw__1.WriteLine()
                sw__1.Close()
            End If
        Catch ex As Exception
            'no hacer nada, el archivo log es de soposte.
        End Try
    End Sub

    Friend Sub GrabarArchivoLogComando(Comando As String)
        Try
            If NOMBRE_ARCHIVO_DIALOGOS_FISCAL_LOG <> "" Then
                Dim sw__2 As New System.IO.StreamWriter(NOMBRE_ARCHIVO_DIALOGOS_FISCAL_LOG, True, System.Text.Encoding.UTF8)
                sw__2.WriteLine(Format(Date.Now, "dd/MM/yyyy HH:mm:ss") & " Comando: " & Comando)
                sw__2.WriteLine()
                sw__2.Close()
            End If
        Catch ex As Exception
            'no hacer nada, el archivo log es de soposte.
        End Try
    End Sub
End Module
