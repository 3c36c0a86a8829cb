' A Windows Forms test bench that runs scripted command sequences against the driver object stored
' in mDriverIF.oDriverImpresoraFiscal and records each step in a log file. Each test follows the
' same order: it gets a new object from GetObjectImpresoraFiscal, opens a session with Comenzar,
' sends commands and checks their Boolean results or the comando_ok flag, then closes with
' Finalizar. The shared field in mDriverIF is the only state the tests have in common, and each
' test overwrites it. Some button handlers disable the form and show a progress bar around a test,
' while others run the sequence directly. Failures go to message boxes and to GrabarLog.
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports System.Windows.Forms
Imports System.IO

Public Class frmTestMelrilia_Driver_IF
    ''' <summary>
    ''' Runs Tique while the form is locked. On a full run the user sees three messages: the start
    ''' notice, the message Tique shows itself, and the closing one shown here.
    ''' </summary>
    Private Sub cmdTique_Click(sender As Object, e As EventArgs) Handles cmdTique.Click
        MostrarInformacion("Se dará inicio al test ...", "HERRAMIENTAS > TEST Fénix IF.DLL")
        ' The test runs on the UI thread, so disabling the form keeps a second click from starting
        ' another sequence on the same shared driver object. The Finally re-enables the form even
        ' when Tique throws.
        Me.Enabled = False
        ProgressBar1.Visible = True
        Try
            Tique()
        Finally
            ProgressBar1.Visible = False
            Me.Enabled = True
        End Try
        MostrarInformacion("Proceso concluido.", "HERRAMIENTAS > TEST Fénix IF.DLL")
    End Sub

    ''' <summary>
    ''' Same wrapper as cmdTique_Click, but it runs the repeated status-request test.
    ''' </summary>
    Private Sub cmdEnviarSolicitudEstados_Click(sender As Object, e As EventArgs) Handles cmdEnviarSolicitudEstados.Click
        MostrarInformacion("Se dará inicio al test ...", "HERRAMIENTAS > TEST Fénix IF.DLL")
        Me.Enabled = False
        ProgressBar1.Visible = True
        Try
            TestSolicitudEstado()
        Finally
            ProgressBar1.Visible = False
            Me.Enabled = True
        End Try
        MostrarInformacion("Proceso concluido.", "HERRAMIENTAS > TEST Fénix IF.DLL")
    End Sub

    ''' <summary>
    ''' Same wrapper as cmdTique_Click, but it runs the DNF sequence.
    ''' </summary>
    Private Sub cmdDNF_Click(sender As Object, e As EventArgs) Handles cmdDNF.Click
        MostrarInformacion("Se dará inicio al test ...", "HERRAMIENTAS > TEST Fénix IF.DLL")
        Me.Enabled = False
        ProgressBar1.Visible = True
        Try
            DNF()
        Finally
            ProgressBar1.Visible = False
            Me.Enabled = True
        End Try
        MostrarInformacion("Proceso concluido.", "HERRAMIENTAS > TEST Fénix IF.DLL")
    End Sub

    ''' <summary>
    ''' The loop runs from 1 to 1001 inclusive, so it makes up to 1001 calls. Each call replaces the
    ''' shared field with a new object, and no session is opened or closed on any of them. The loop
    ''' stops at the first exception after logging it.
    ''' </summary>
    Private Sub cmdOpen1000hd_Click(sender As Object, e As EventArgs) Handles cmdOpen1000hd.Click
        Dim i As Integer
        For i = 1 To 1001
            Try
                mDriverIF.oDriverImpresoraFiscal = mDriverIF.GetObjectImpresoraFiscal
            Catch ex As Exception
                MessageBox.Show("Excepción durante GetObjectImpresoraFiscal()" & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                GrabarLog("Excepcion: Ex.Message = " & ex.Message)
                Exit For
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Sends a status request up to 100 times in one session. The run ends early when comando_ok
    ''' turns False or when a send throws, and both ways reach SALIR, which calls Finalizar.
    ''' </summary>
    Private Sub TestSolicitudEstado()
        Dim i As Integer
        ' Each later "Catch ex" without an As clause binds to this local variable rather than
        ' declaring a new one.
        Dim ex As Exception
        GrabarLog("Inicio de Test")
        GrabarLog("GetObjectImpresoraFiscal")
        Try
            mDriverIF.oDriverImpresoraFiscal = mDriverIF.GetObjectImpresoraFiscal
        Catch ex
            MessageBox.Show("Excepción durante GetObjectImpresoraFiscal()" & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GrabarLog("Excepcion: Ex.Message = " & ex.Message)
            Exit Sub
        End Try
        GrabarLog("Inicio de TestSolicitudEstado")
        GrabarLog("oDriverImpresoraFiscal.Comenzar()")
        Try
            mDriverIF.oDriverImpresoraFiscal.Comenzar()
        Catch ex
            MessageBox.Show("Excepción durante Comenzar()" & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GrabarLog("Excepcion: Ex.Message = " & ex.Message)
            Exit Sub
        End Try
        ' The loop runs exactly 100 times when every request succeeds.
        For i = 1 To 100
            Try
                mDriverIF.oDriverImpresoraFiscal.EnviarSolicitudDeEstado()
                ' The send does not return a result that is checked here. Success is read from the
                ' object's comando_ok flag after each call.
                If (Not mDriverIF.oDriverImpresoraFiscal.comando_ok) Then
                    GoTo SALIR
                End If
            Catch ex
                MessageBox.Show("Excepción durante EnviarSolicitudDeEstado()" & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                GrabarLog("Excepcion: Ex.Message = " & ex.Message)
                Exit For
            End Try
        Next
' Reached in three ways: by the GoTo on a failed command, by Exit For after an exception, or when
' all 100 iterations finish.
SALIR:
        GrabarLog("Finalizar()")
        mDriverIF.oDriverImpresoraFiscal.Finalizar()
        MessageBox.Show("Proceso concluido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Prints a full test receipt in one session: cancel pending work, read the point-of-sale
    ''' number, reset fixed data, open, add twenty lines, a discount and a surcharge, add two
    ''' payments, then close. Every logged step stops the run on its first failure.
    ''' </summary>
    Private Sub Tique()
        Dim i As Integer
        Dim ex As Exception
        Dim hay_error As Boolean
        GrabarLog("Inicio de Tique")
        GrabarLog("GetObjectImpresoraFiscal")
        Try
            mDriverIF.oDriverImpresoraFiscal = mDriverIF.GetObjectImpresoraFiscal
        Catch ex
            MessageBox.Show("Excepción durante GetObjectImpresoraFiscal()" & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GrabarLog("Excepcion: Ex.Message = " & ex.Message)
            Exit Sub
        End Try
        ' Finalizar is called first and its errors are ignored. This closes any session a previous
        ' test left open before Comenzar starts a new one.
        hay_error = False
        ' Only an exception from Comenzar reaches this outer Catch and sets hay_error. In that
        ' case nothing else runs, and no message is shown.
        Try
            Try
                GrabarLog("Finalizar()")
                mDriverIF.oDriverImpresoraFiscal.Finalizar()
            Catch ex1 As Exception
            End Try
            GrabarLog("Comenzar()")
            mDriverIF.oDriverImpresoraFiscal.Comenzar()

        Catch ex
            GrabarLog("EXPECION: " & ex.Message)
            hay_error = True
        End Try

        If Not hay_error Then
            ' The Finally covers every Exit Sub inside this block, including the early exits after
            ' NumeroPuntoDeVenta and EnviarPonerDatosFijo. Any exit still runs Finalizar.
            Try
                GrabarLog("CancelarTodo()")
                ' This call has no Catch of its own. If it throws, the Finally runs Finalizar and
                ' the exception then leaves Tique.
                mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                Try
                    GrabarLog("NumeroPuntoDeVenta()")
                    mDriverIF.oDriverImpresoraFiscal.NumeroPuntoDeVenta()
                Catch ex
                    GrabarLog("EXPECION: " & ex.Message)
                    Exit Sub
                End Try
                ' The four clear calls share one Try with an empty Catch. If one throws, the
                ' remaining clears are skipped and nothing about the exception is logged.
                Try
                    GrabarLog("EnviarBorrarDatosfijos()")
                    mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(11)
                    GrabarLog("EnviarBorrarDatosfijos()")
                    mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(12)
                    GrabarLog("EnviarBorrarDatosfijos()")
                    mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(13)
                    GrabarLog("EnviarBorrarDatosfijos()")
                    mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(14)
                Catch ex
                End Try
                Try
                    GrabarLog("EnviarPonerDatosFijo()")
                    ' Slot 12 was cleared just above and is then set again, so the text sent here
                    ' is the only value left in it.
                    mDriverIF.oDriverImpresoraFiscal.EnviarPonerDatosFijo(12, "VENDEDOR: XXXXXXXXXXXXXXX")
                Catch ex
                    GrabarLog("EXPECION: " & ex.Message)
                    Exit Sub
                End Try
                GrabarLog("EnviarAbrirTique()")
                ' Every early exit from here on still calls Finalizar on the way out.
                If Not mDriverIF.oDriverImpresoraFiscal.EnviarAbrirTique Then
                    GrabarLog("ERROR: EnviarAbrirTique devuelve False")
                    Exit Sub
                End If
                ' This call's result is neither checked nor logged, so it cannot stop the
                ' sequence.
                mDriverIF.oDriverImpresoraFiscal.EnviarUltimoNumeroComprobanteBC()
                GrabarLog("EnviarObtenerFecha()")
                Try
                    mDriverIF.oDriverImpresoraFiscal.EnviarObtenerFecha()
                    ' The response is read only after the request has been sent. The returned date
                    ' is ignored here, unlike in cmdFecha_Click.
                    mDriverIF.oDriverImpresoraFiscal.Respuesta_EnviarObtenerFecha()
                Catch ex
                    GrabarLog("EXPECION: " & ex.Message)
                    Exit Sub
                End Try
                ' The loop adds twenty lines labelled "ITEM: 1" through "ITEM: 20", each with the
                ' same 1, 0.01 and 21 percent rate arguments.
                For i = 1 To 20
                    GrabarLog("EnviarImprimirRenglonTique()")
                    If Not mDriverIF.oDriverImpresoraFiscal.EnviarImprimirRenglonTique("ITEM: " & i.ToString, 1D, 0.01D, TiposPorcentajeIvaENUM.Tasa_21, 21D, 0D, 0D, "1", "", "", "") Then
                        GrabarLog("ERROR: EnviarImprimirRenglonTique devuelve False")
                        Exit Sub
                    End If
                Next
                GrabarLog("EnviarDescuentoGeneralTique()")
                ' The discount and the surcharge both go through EnviarDescuentoGeneralTique, and
                ' only the sign of the amount tells them apart. Here -0.01 and +0.01 cancel each
                ' other.
                If Not mDriverIF.oDriverImpresoraFiscal.EnviarDescuentoGeneralTique("DESCUENTO", -0.01D) Then
                    GrabarLog("ERROR: EnviarDescuentoGeneralTique devuelve False")
                    Exit Sub
                End If
                GrabarLog("EnviarDescuentoGeneralTique()")
                If Not mDriverIF.oDriverImpresoraFiscal.EnviarDescuentoGeneralTique("RECARGO", 0.01D) Then
                    GrabarLog("ERROR: EnviarDescuentoGeneralTique (recargo)  devuelve False")
                    Exit Sub
                End If
                For i = 1 To 2
                    GrabarLog("EnviarImprimirPagoTique()")
                    ' Two payments of 0.1 each add up to 0.20, which matches twenty lines of 0.01.
                    If Not mDriverIF.oDriverImpresoraFiscal.EnviarImprimirPagoTique("MEDIO PAGO: " & i.ToString, 0.1D) Then
                        GrabarLog("ERROR: EnviarImprimirPagoTique (recargo)  devuelve False")
                        Exit Sub
                    End If
                Next
                GrabarLog("EnviarCerrarComprobanteFiscal()")
                If Not mDriverIF.oDriverImpresoraFiscal.EnviarCerrarComprobanteFiscal() Then
                    GrabarLog("ERROR: EnviarCerrarComprobanteFiscal devuelve False")
                    Exit Sub
                End If
            Finally
                GrabarLog("Finalizar()")
                mDriverIF.oDriverImpresoraFiscal.Finalizar()
            End Try
            ' Any Exit Sub inside the Try leaves the method before this line, so the message
            ' appears only when every step succeeded.
            MessageBox.Show("Proceso concluido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Opens a session, checks status, then prints a DNF: it opens the document, sends text lines
    ''' and closes it. When a command returns False, the method also calls Finalizar and sets the
    ''' shared field to Nothing. When a call throws, it calls Finalizar but keeps the object.
    ''' </summary>
    Private Sub DNF()
        Dim i As Integer
        Dim ex As Exception
        GrabarLog("Inicio de Test")
        GrabarLog("GetObjectImpresoraFiscal")
        Try
            mDriverIF.oDriverImpresoraFiscal = mDriverIF.GetObjectImpresoraFiscal
        Catch ex
            MessageBox.Show("Excepción durante GetObjectImpresoraFiscal()" & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GrabarLog("Excepcion: Ex.Message = " & ex.Message)
            Exit Sub
        End Try
        GrabarLog("Comenzar()")
        Try
            mDriverIF.oDriverImpresoraFiscal.Comenzar()
        Catch ex
            MessageBox.Show("Excepción durante Comenzar()" & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GrabarLog("Excepcion: Ex.Message = " & ex.Message)
            Exit Sub
        End Try
        GrabarLog("CancelarTodo()")
        Try
            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
        Catch ex
            MessageBox.Show("Excepción durante CancelarTodo()" & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GrabarLog("Excepcion: Ex.Message = " & ex.Message)
            mDriverIF.oDriverImpresoraFiscal.Finalizar()
            Exit Sub
        End Try
        ' This call is not wrapped in a Try, so an exception here leaves the method without
        ' Finalizar. A normal failure is detected through comando_ok.
        mDriverIF.oDriverImpresoraFiscal.EnviarSolicitudDeEstado()
        If Not mDriverIF.oDriverImpresoraFiscal.comando_ok Then
            mDriverIF.oDriverImpresoraFiscal.Finalizar()
            mDriverIF.oDriverImpresoraFiscal = Nothing
            GrabarLog("cmando_ok de EnviarSolicitudDeEstado() = False")
            Exit Sub
        End If
        Try
            mDriverIF.oDriverImpresoraFiscal.NumeroPuntoDeVenta()
        Catch ex
            MessageBox.Show("Excepción durante NumeroPuntoDeVenta()" & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GrabarLog("Excepcion: Ex.Message = " & ex.Message)
            mDriverIF.oDriverImpresoraFiscal.Finalizar()
            Exit Sub
        End Try
        GrabarLog("EnviarAbrirDNF()")
        If Not mDriverIF.oDriverImpresoraFiscal.EnviarAbrirDNF() Then
            mDriverIF.oDriverImpresoraFiscal.Finalizar()
            mDriverIF.oDriverImpresoraFiscal = Nothing
            GrabarLog("ERROR: comando_ok de EnviarAbrirDNF() = False")
            Exit Sub
        End If
        ' The range 0 To 10 sends eleven lines, numbered "Linea i = 0" through "Linea i = 10".
        For i = 0 To 10
            GrabarLog("EnviarTextoNoFiscal()")
            If Not mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal("Linea i = " & i.ToString) Then
                mDriverIF.oDriverImpresoraFiscal.Finalizar()
                mDriverIF.oDriverImpresoraFiscal = Nothing
                GrabarLog("ERROR: comando_ok de EnviarTextoNoFiscal() = False")
                Exit Sub
            End If
        Next
        GrabarLog("EnviarCerrarDNF()")
        If Not mDriverIF.oDriverImpresoraFiscal.EnviarCerrarDNF() Then
            mDriverIF.oDriverImpresoraFiscal.Finalizar()
            mDriverIF.oDriverImpresoraFiscal = Nothing
            GrabarLog("ERROR: comando_ok de EnviarCerrarDNF() = False")
            Exit Sub
        End If
        GrabarLog("Finalizar()")
        mDriverIF.oDriverImpresoraFiscal.Finalizar()
        MessageBox.Show("Proceso concluido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Each call opens the log in append mode, writes a timestamp line, the message and a blank
    ''' line, then closes the file, so the file is not held open between calls. Any error while
    ''' writing is swallowed, so logging can never stop a test.
    ''' </summary>
    Private Sub GrabarLog(ByVal Mensaje As String)
        Try
            Dim file As StreamWriter
            file = New StreamWriter(oConfiguracionPATHs.PATH_ACTUAL & "\TEST.LOG ", True, System.Text.Encoding.UTF8)
            ' The time uses 24-hour HH. For example, half past three in the afternoon is written
            ' as 15:30:00.
            file.WriteLine(Format(Date.Now, "dd/MM/yyyy HH:mm:ss"))
            file.WriteLine(Mensaje)
            file.WriteLine()
            file.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs directly on the UI thread without locking the form. The sequence is: open the session,
    ''' cancel pending work, check status, then read the date and show it before closing.
    ''' </summary>
    Private Sub cmdFecha_Click(sender As Object, e As EventArgs) Handles cmdFecha.Click
        Dim fecha As Date
        Dim ex As Exception
        GrabarLog("Inicio de Test")
        GrabarLog("GetObjectImpresoraFiscal")
        Try
            mDriverIF.oDriverImpresoraFiscal = mDriverIF.GetObjectImpresoraFiscal
        Catch ex
            MessageBox.Show("Excepción durante GetObjectImpresoraFiscal()" & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GrabarLog("Excepcion: Ex.Message = " & ex.Message)
            Exit Sub
        End Try
        GrabarLog("Comenzar()")
        Try
            mDriverIF.oDriverImpresoraFiscal.Comenzar()
        Catch ex
            MessageBox.Show("Excepción durante Comenzar()" & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GrabarLog("Excepcion: Ex.Message = " & ex.Message)
            Exit Sub
        End Try
        GrabarLog("CancelarTodo()")
        Try
            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
        Catch ex
            MessageBox.Show("Excepción durante CancelarTodo()" & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GrabarLog("Excepcion: Ex.Message = " & ex.Message)
            mDriverIF.oDriverImpresoraFiscal.Finalizar()
            Exit Sub
        End Try
        mDriverIF.oDriverImpresoraFiscal.EnviarSolicitudDeEstado()
        If Not mDriverIF.oDriverImpresoraFiscal.comando_ok Then
            mDriverIF.oDriverImpresoraFiscal.Finalizar()
            mDriverIF.oDriverImpresoraFiscal = Nothing
            GrabarLog("cmando_ok de EnviarSolicitudDeEstado() = False")
            Exit Sub
        End If
        Try
            mDriverIF.oDriverImpresoraFiscal.EnviarObtenerFecha()
            ' EnviarObtenerFecha sends the request, and Respuesta_EnviarObtenerFecha then returns
            ' the value as a Date. A failure in either call is caught here and closes the session.
            fecha = mDriverIF.oDriverImpresoraFiscal.Respuesta_EnviarObtenerFecha()
        Catch ex
            MessageBox.Show("Excepción durante EnviarObtenerFecha()" & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GrabarLog("Excepcion: Ex.Message = " & ex.Message)
            mDriverIF.oDriverImpresoraFiscal.Finalizar()
            Exit Sub
        End Try
        ' fecha.ToString formats the date with the current culture settings.
        MessageBox.Show("Fecha: " & fecha.ToString)
        GrabarLog("Finalizar()")
        mDriverIF.oDriverImpresoraFiscal.Finalizar()
        MessageBox.Show("Proceso concluido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Follows the same sequence as cmdFecha_Click, except that the value read is the date returned
    ''' by the certificate validity query.
    ''' </summary>
    Private Sub cmdConsultarVigenciaCertificado_Click(sender As Object, e As EventArgs) Handles cmdConsultarVigenciaCertificado.Click
        Dim fecha As Date
        Dim ex As Exception
        GrabarLog("Inicio de Test")
        GrabarLog("GetObjectImpresoraFiscal")
        Try
            mDriverIF.oDriverImpresoraFiscal = mDriverIF.GetObjectImpresoraFiscal
        Catch ex
            MessageBox.Show("Excepción durante GetObjectImpresoraFiscal()" & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GrabarLog("Excepcion: Ex.Message = " & ex.Message)
            Exit Sub
        End Try
        GrabarLog("Comenzar()")
        Try
            mDriverIF.oDriverImpresoraFiscal.Comenzar()
        Catch ex
            MessageBox.Show("Excepción durante Comenzar()" & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GrabarLog("Excepcion: Ex.Message = " & ex.Message)
            Exit Sub
        End Try
        GrabarLog("CancelarTodo()")
        Try
            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
        Catch ex
            MessageBox.Show("Excepción durante CancelarTodo()" & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GrabarLog("Excepcion: Ex.Message = " & ex.Message)
            mDriverIF.oDriverImpresoraFiscal.Finalizar()
            Exit Sub
        End Try
        mDriverIF.oDriverImpresoraFiscal.EnviarSolicitudDeEstado()
        If Not mDriverIF.oDriverImpresoraFiscal.comando_ok Then
            mDriverIF.oDriverImpresoraFiscal.Finalizar()
            mDriverIF.oDriverImpresoraFiscal = Nothing
            GrabarLog("cmando_ok de EnviarSolicitudDeEstado() = False")
            Exit Sub
        End If
        Try
            mDriverIF.oDriverImpresoraFiscal.EnviarConsultarVigenciaCertificados()
            ' The response is read as a parameterless member right after the query is sent, and it
            ' is stored as a Date.
            fecha = mDriverIF.oDriverImpresoraFiscal.Respuesta_ConsultarVigenciaCertificados
        Catch ex
            MessageBox.Show("Excepción durante EnviarConsultarVigenciaCertificados()" & vbCrLf & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GrabarLog("Excepcion: Ex.Message = " & ex.Message)
            mDriverIF.oDriverImpresoraFiscal.Finalizar()
            Exit Sub
        End Try
        ' The same culture-dependent formatting as in cmdFecha_Click is used before the session is
        ' closed.
        MessageBox.Show("Fecha: " & fecha.ToString)
        GrabarLog("Finalizar()")
        mDriverIF.oDriverImpresoraFiscal.Finalizar()
        MessageBox.Show("Proceso concluido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
