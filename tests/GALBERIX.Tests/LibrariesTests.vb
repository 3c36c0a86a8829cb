' Tests the shared library modules: the dialog log that oMessageBox writes, the error log of
' oLogger, permission and password checks in oSeguridad, tax formulas compiled at run time by
' oImpuestos, DES encryption round trips, and licence checks that find no valid licence. Several
' of these modules keep their settings in shared state (log file name, PathLog, the compiled tax
' collection and its failure flags), so each test sets what it needs and the Dispose or Finally
' blocks put file settings back to empty. Tax formulas must go through compile, collection start
' and parameter start, in that order, before a tax is read.
Imports System.IO
Imports Xunit

' Tests of the libraries that no part held: dialog log, error log, security rules, dynamic tax
' formulas, password encryption and the licence devices' refusal.

Public Class MensajesPantallaTests
    Implements IDisposable

    ''' <summary>
    ''' A GUID in "N" form makes the file name unique to each test instance, so tests never read a
    ''' log another test wrote.
    ''' </summary>
    Private ReadOnly archivo As String = Path.Combine(Path.GetTempPath(), "dialogos_" & Guid.NewGuid().ToString("N") & ".log")

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Resetting to "" turns dialog logging off again, as the third test shows, so later
        ' dialogs in the process write nothing.
        Fenix_Mensajes_Pantalla.oMessageBox.NOMBRE_ARCHVIVO_DIALOGOS_LOG = ""
        If File.Exists(archivo) Then File.Delete(archivo)
    End Sub

    <Fact>
    Public Sub GrabarArchivoLog_agrega_una_linea_por_dialogo_con_fuente_respuesta_y_mensaje()
        Fenix_Mensajes_Pantalla.oMessageBox.NOMBRE_ARCHVIVO_DIALOGOS_LOG = archivo

        ' The message holds a CRLF; the log must still keep each dialog on one line.
        Fenix_Mensajes_Pantalla.oMessageBox.GrabarArchivoLog("Log de control", "Tique 00001 - 00000012" & vbCrLf & "grabado.", "MOVIMIENTOS > PUNTOS DE VENTA > Grabar", DialogResult.OK)
        Fenix_Mensajes_Pantalla.oMessageBox.GrabarArchivoLog("Pregunta", "Continúa?", "ARCHIVOS", DialogResult.No)

        Dim lineas As String() = File.ReadAllLines(archivo)
        Assert.Equal(2, lineas.Length)
        Dim campos As String() = lineas(0).Split(ControlChars.Tab)
        ' The first tab-separated field is not checked; after it come title, source, answer and
        ' message, with the line break written as " | ".
        Assert.Equal({"Log de control", "MOVIMIENTOS > PUNTOS DE VENTA > Grabar", "OK", "Tique 00001 - 00000012 | grabado."}, campos.Skip(1).ToArray())
        ' The answer is written as the DialogResult name, here No.
        Assert.EndsWith(vbTab & "No" & vbTab & "Continúa?", lineas(1))
    End Sub

    <Fact>
    Public Sub Cada_dialogo_mostrado_queda_en_el_log_con_su_respuesta()
        Fenix_Mensajes_Pantalla.oMessageBox.NOMBRE_ARCHVIVO_DIALOGOS_LOG = archivo
        ' Answers the question as soon as it is on screen, as a user pressing Escape (No).
        Dim reloj As New Timer With {.Interval = 200}
        AddHandler reloj.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Text = "ARCHIVOS > CLIENTES > Borrar").ToArray()
                                       f.Close()
                                   Next
                               End Sub
        reloj.Start()
        Dim respuesta As DialogResult = Fenix_Mensajes_Pantalla.oMessageBox.MostrarPregunta("Borra 2 registros?", "ARCHIVOS > CLIENTES > Borrar", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question)
        reloj.Stop()

        ' Closing the form without a button gives a non-Yes answer, and the log must hold that
        ' same value.
        Assert.NotEqual(DialogResult.Yes, respuesta)
        ' Single requires that the dialog was logged exactly once.
        Dim campos As String() = File.ReadAllLines(archivo).Single(Function(l) l.Contains("ARCHIVOS > CLIENTES > Borrar")).Split(ControlChars.Tab)
        Assert.Equal({"Pregunta", "ARCHIVOS > CLIENTES > Borrar", respuesta.ToString(), "Borra 2 registros?"}, campos.Skip(1).ToArray())
    End Sub

    <Fact>
    Public Sub GrabarArchivoLog_sin_archivo_definido_no_escribe_nada()
        Fenix_Mensajes_Pantalla.oMessageBox.NOMBRE_ARCHVIVO_DIALOGOS_LOG = ""

        Fenix_Mensajes_Pantalla.oMessageBox.GrabarArchivoLog("Error", "x", "y", DialogResult.OK)

        ' With no file name set, no file is created at all.
        Assert.False(File.Exists(archivo))
    End Sub
End Class

Public Class LoggerTests
    <Fact>
    Public Sub e_registra_mensaje_lugar_y_excepcion_en_la_carpeta_de_PathLog()
        Dim carpeta As String = Path.Combine(Path.GetTempPath(), "logger_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(carpeta)
        Try
            Fenix_Logger_GT.oLogger.PathLog = carpeta
            Try
                Throw New InvalidOperationException("falla de prueba")
            Catch ex As Exception
                ' StackFrame(0, True) is the frame of this test method, so its name must appear in
                ' the log as the place of the error.
                Fenix_Logger_GT.oLogger.e("Error", ex, New StackFrame(0, True))
            End Try

            Dim texto As String = File.ReadAllText(Path.Combine(carpeta, "ERRORES.LOG"))
            Assert.Contains(" ERROR Error", texto)
            Assert.Contains("e_registra_mensaje_lugar_y_excepcion_en_la_carpeta_de_PathLog", texto)
            Assert.Contains("System.InvalidOperationException: falla de prueba", texto)
        Finally
            ' PathLog is shared, so it is cleared before the folder is deleted recursively with
            ' the log inside.
            Fenix_Logger_GT.oLogger.PathLog = ""
            Directory.Delete(carpeta, True)
        End Try
    End Sub
End Class

Public Class SeguridadTests

    Private Shared Function Permisos(ParamArray filas As Object()()) As DataTable
        Dim dt As New DataTable
        For Each columna As String In {"GRUPO", "INGRESO", "AGREGAR", "MODIFICAR", "BORRAR", "IMPRIMIR"}
            ' GRUPO is text and the action columns Boolean; cells may still be DBNull, as the
            ' tests pass.
            dt.Columns.Add(columna, If(columna = "GRUPO", GetType(String), GetType(Boolean)))
        Next
        For Each f As Object() In filas
            dt.Rows.Add(f)
        Next
        Return dt
    End Function

    Private Shared Function Usuario(ByVal nombre As String, ByVal password As String) As DataRow
        Dim dt As New DataTable
        dt.Columns.Add("USUARIO", GetType(String))
        dt.Columns.Add("PASSWORD", GetType(String))
        ' The stored password is the hash of user name and password, the form Autentica compares
        ' against; Rows.Add returns the new row.
        Return dt.Rows.Add(nombre, Fenix_Seguridad_SQLServer_GT.oSeguridad.HashPassword(nombre, password))
    End Function

    <Fact>
    Public Sub Permiso_concedido_cuando_algun_grupo_del_usuario_tiene_la_accion()
        ' VENDEDORES lacks BORRAR but SUPERVISORES has it, and one granting group is enough.
        Dim dt As DataTable = Permisos(New Object() {"VENDEDORES", True, False, False, False, DBNull.Value},
                                       New Object() {"SUPERVISORES", True, True, True, True, True})

        Assert.True(Fenix_Seguridad_SQLServer_GT.oSeguridad.Concede(dt, "BORRAR"))
    End Sub

    <Fact>
    Public Sub Permiso_negado_sin_la_accion_en_ningun_grupo_o_sin_filas()
        Dim dt As DataTable = Permisos(New Object() {"VENDEDORES", True, False, False, False, DBNull.Value})

        Assert.False(Fenix_Seguridad_SQLServer_GT.oSeguridad.Concede(dt, "MODIFICAR"))
        ' A DBNull action cell counts as not granted.
        Assert.False(Fenix_Seguridad_SQLServer_GT.oSeguridad.Concede(dt, "IMPRIMIR"))
        ' A table with no rows grants nothing.
        Assert.False(Fenix_Seguridad_SQLServer_GT.oSeguridad.Concede(Permisos(), "INGRESO"))
    End Sub

    <Fact>
    Public Sub Login_con_password_incorrecta_o_usuario_inexistente_es_rechazado()
        Dim fila As DataRow = Usuario("CAJERO", "clave1")

        Assert.False(Fenix_Seguridad_SQLServer_GT.oSeguridad.Autentica(fila, "clave2"))
        Assert.False(Fenix_Seguridad_SQLServer_GT.oSeguridad.Autentica(fila, ""))
        ' A missing user row is rejected instead of failing.
        Assert.False(Fenix_Seguridad_SQLServer_GT.oSeguridad.Autentica(Nothing, "clave1"))
        Assert.True(Fenix_Seguridad_SQLServer_GT.oSeguridad.Autentica(fila, "clave1"))
    End Sub

    <Fact>
    Public Sub Usuario_sin_password_entra_solo_con_password_vacia()
        Dim fila As DataRow = Usuario("SUPERVISOR", "")

        Assert.True(Fenix_Seguridad_SQLServer_GT.oSeguridad.Autentica(fila, ""))
        Assert.False(Fenix_Seguridad_SQLServer_GT.oSeguridad.Autentica(fila, "cualquiera"))
    End Sub
End Class

<Collection("ImpuestosDinamicos")>
Public Class ImpuestosDinamicosTests

    Private Shared Function Items(ParamArray filas As Decimal()()) As DataTable
        Dim dt As New DataTable
        For Each columna As String In {"IMPORTE_GRAVADO", "PORCENTAJE_IVA", "IMPORTE_EXENTO", "IMPORTE_NO_GRAVADO"}
            dt.Columns.Add(columna, GetType(Decimal))
        Next
        For Each f As Decimal() In filas
            dt.Rows.Add(f(0), f(1), f(2), f(3))
        Next
        Return dt
    End Function

    Private Shared Function Compila(ByVal codigo As Short, ByVal porciva As String, ByVal base As String, ByVal alic As String, ByVal importe As String, ByVal incluir As String) As Boolean
        ' IniciaCompilador, GeneraClaseImpuestoDinamica and CompilarCodigoDinamico run in this
        ' order; the result is False when compiling fails, with the errors left in
        ' sbErroresCompilacion.
        Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.IniciaCompilador()
        Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.GeneraClaseImpuestoDinamica(codigo, "PERC.IVA", porciva, base, alic, importe, incluir, 1, Short.MinValue, "", "")
        Return Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.CompilarCodigoDinamico()
    End Function

    <Fact>
    Public Sub Linea_de_impuesto_calculada_con_las_formulas_de_la_empresa()
        ' Worked values: the base is the 21 % taxed amount, 1000; the amount is 1000 × 3 / 100 =
        ' 30, which exceeds 21.30, so INCLUIR gives 1.
        Assert.True(Compila(7, "21.00", "GRIVA(21)", "3", "BASE * ALIC / 100", "IMPORTE > 21.30 AND SI"))
        Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.IniciarColeccionImpuestos()
        ' 1000 taxed at 21% and 500 at 10.5%: only the first is the base.
        Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.IniciarParametros(1, 0D, Nothing, Items({1000D, 21D, 0D, 0D}, {500D, 10.5D, 0D, 0D}))

        ' The compiled tax is stored under "K" followed by its code.
        Dim impuesto As Fenix_Datos_GT.ClassImpuesto = CType(Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.ColeccionImpuestos("K7"), Fenix_Datos_GT.ClassImpuesto)
        Assert.Equal(7S, impuesto.codigo)
        Assert.Equal(21.0F, impuesto.PORCIVA())
        Assert.Equal(1000D, impuesto.BASE())
        Assert.Equal(30D, impuesto.IMPORTE())
        Assert.Equal(1S, impuesto.INCLUIR())
        Assert.False(Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.FALLA_CALCULO)

        ' A credit note (sign -1) turns the base and the amount negative, so INCLUIR fails.
        Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.IniciarParametros(-1, 0D, Nothing, Items({1000D, 21D, 0D, 0D}))
        Assert.Equal(-30D, impuesto.IMPORTE())
        ' With sign −1 the base is −1000 and the amount −30, which is not above 21.30, so INCLUIR
        ' gives 0.
        Assert.Equal(0S, impuesto.INCLUIR())
    End Sub

    <Fact>
    Public Sub Formula_incorrecta_no_compila_y_el_error_nombra_la_formula()
        ' The unbalanced parenthesis stops compiling, and the error names tax 8, its description,
        ' the BASE formula and its text.
        Assert.False(Compila(8, "21", "NETO(", "3", "BASE * ALIC / 100", "SI"))

        Dim errores As String = Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.sbErroresCompilacion.ToString()
        Assert.Contains("Impuesto 8 PERC.IVA, fórmula BASE: NETO(", errores)
    End Sub

    <Fact>
    Public Sub Formula_que_falla_al_calcular_marca_FALLA_CALCULO_con_su_mensaje()
        ' This formula compiles but fails when evaluated with these parameters.
        Assert.True(Compila(9, "21", "NETO / PORCDTO", "3", "BASE * ALIC / 100", "SI"))
        Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.IniciarColeccionImpuestos()
        Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.IniciarParametros(1, 0D, Nothing, Items({100D, 21D, 0D, 0D}))
        ' Cleared just before the call so the assertion can only see a failure from this
        ' evaluation.
        Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.FALLA_CALCULO = False

        Dim impuesto As Fenix_Datos_GT.ClassImpuesto = CType(Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.ColeccionImpuestos("K9"), Fenix_Datos_GT.ClassImpuesto)
        ' BASE records the failure in FALLA_CALCULO and FALLA_MENSAJE instead of throwing,
        ' otherwise this line would end the test.
        impuesto.BASE()

        Assert.True(Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.FALLA_CALCULO)
        Assert.StartsWith("Impuesto 9 PERC.IVA, fórmula BASE: ", Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.FALLA_MENSAJE)
    End Sub
End Class

Public Class EncriptaTests
    <Fact>
    Public Sub Password_encriptada_vuelve_a_su_texto_y_vacia_queda_vacia()
        ' The module function and the oEncripta instance method must agree, since the text is
        ' encrypted with one and decrypted with the other.
        Dim cifrada As String = Fenix_Encripta_Lib.EncriptaDES("clave sql", Fenix_Encripta_Lib.KeyDES, Fenix_Encripta_Lib.KeyDES)

        Assert.NotEqual("clave sql", cifrada)
        Assert.Equal("clave sql", Fenix_Encripta_Lib.oEncripta.DesencriptaDES(cifrada, Fenix_Encripta_Lib.oEncripta.KeyDES, Fenix_Encripta_Lib.oEncripta.KeyDES))
        ' An empty password survives the round trip as an empty string.
        Assert.Equal("", Fenix_Encripta_Lib.DesencriptaDES(Fenix_Encripta_Lib.EncriptaDES("", Fenix_Encripta_Lib.KeyDES, Fenix_Encripta_Lib.KeyDES), Fenix_Encripta_Lib.KeyDES, Fenix_Encripta_Lib.KeyDES))
    End Sub
End Class

Public Class LicenciaTests
    <Fact>
    Public Sub La_comprobacion_de_licencia_siempre_es_rechazada()
        ' The HARDKey steps of Sub Main: no key answers, so no date, module or renewal is granted.
        Fenix_Driver_HARDKey_GT.mHARDKEY.HARDKeyIniciar("LOCAL")
        Fenix_Driver_HARDKey_GT.mHARDKEY.HARDKeyIniciarConexion(21)
        Assert.NotEqual("00000", Fenix_Driver_HARDKey_GT.mHARDKEY.HARDKeyEstado)
        Assert.NotEqual("", Fenix_Driver_HARDKey_GT.oHARDKEY.HARDKEY_MENSAJE_ERROR)
        Assert.False(Fenix_Driver_HARDKey_GT.mHARDKEY.HARDKeyModuloHabilitado(10))
        ' The expiry read from the key lies before today.
        Assert.True(Today > Fenix_Driver_HARDKey_GT.oHARDKEY.FechaVencimientoLicenciaUsoHARDKey())
        Assert.NotEqual(1S, Fenix_Driver_HARDKey_GT.oHARDKEY.LeerOpcionalHARDKEY(3))
        Assert.False(Fenix_Driver_HARDKey_GT.oHabilitacionLicenciaUsoRemotaHardkey.HbilitacionRemotaAutomatica(10000))

        ' The fingerprint steps: the remote licence stays expired.
        Fenix_Hardware_Finger_Print.oHabilitacionLicenciaUsoRemotaFingerprint.ActualizacionRemotaLicenciaFingerPrintProactiva(5000)
        Assert.False(Fenix_Hardware_Finger_Print.oHabilitacionLicenciaUsoRemotaFingerprint.HbilitacionRemotaAutomatica(10000))
        ' The fingerprint expiry lies more than 90 days before today.
        Assert.True(Today > Fenix_Hardware_Finger_Print.oHabilitacionLicenciaUsoRemotaFingerprint.FechaVencidaFingerprint().AddDays(90))
    End Sub
End Class
