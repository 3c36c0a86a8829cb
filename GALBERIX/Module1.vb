''' <summary>
''' Starts the desktop application and holds helpers shared by its forms. Main runs a fixed startup
''' sequence: it checks the regional number separators, picks a data folder, checks the license,
''' opens the SQL Server database, logs the user in and makes sure a company record is selected. It
''' then runs either the central menu or the point-of-sale menu and shuts down the web-service
''' objects when that form closes. Settings flow from ZenlaNix configuration objects into
''' Fenix_Datos_GT.mDB and this module's fields, where later steps and other forms read them, so the
''' order of steps matters.
''' </summary>
Module Module1

    ''' <summary>
    ''' Digits of a weighed-item barcode that hold the item code. Read from the company record
    ''' during startup, and only after a company record has been chosen.
    ''' </summary>
    Public LONGITUD_PLU_BARRAS_PESABLES As Integer
    ''' <summary>
    ''' Digits left for the amount in a weighed-item barcode. Always set to 10 minus
    ''' LONGITUD_PLU_BARRAS_PESABLES, so a code length of 4 leaves 6 digits.
    ''' </summary>
    Public LONGITUD_IMPORTE_BARRAS_PESABLES As Integer
    Public PREFIJO_CODIGO_BARRA_PESABLES As String
    ''' <summary>
    ''' Full path of the user's temporary folder, resolved once in Main.
    ''' </summary>
    Public PATH_TEMP As String
    ''' <summary>
    ''' Id of this process, captured before anything else runs.
    ''' </summary>
    Public GLOBAL_CURRENT_PROCESS_ID As Integer
    ''' <summary>
    ''' Latest version text reported by the versions web service. It is reset to empty at the start
    ''' of each check, so a failed call leaves it empty.
    ''' </summary>
    Public VERSION_GT_MAS_RECIENTE As String = ""

    ''' <summary>
    ''' The modal dialogs and SendKeys used by this module run on this thread, so it is marked
    ''' single-threaded apartment as Windows Forms expects.
    ''' </summary>
    <STAThread()>
    Public Sub Main()

        ' Registered before any other step so that unhandled exceptions raised by the rest of
        ' startup reach CurrentDomain_UnhandledException.
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf CurrentDomain_UnhandledException

        GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id

        ' Startup refuses to continue when the Windows number and currency decimal separators
        ' differ. End stops the process at once, so nothing after this point runs.
        If Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator <> Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Los separadores deicmales numéricos y monetarios no coinciden.", "Main()", "Rectifique el error y reintente.", Nothing)
            End
        End If

        ' If the decimal and thousands separators are the same character, for example both ",",
        ' text such as 1,234 cannot be told apart, so startup stops.
        If Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator = Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyGroupSeparator Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Error en la configuración numérca de Windows, el serparador decimal es idéntico al separador de miles.", "Main()", "Rectifique el error y reintente.", Nothing)
            End
        End If

        ' Called before the first form is created from My.Forms, so every later form uses visual
        ' styles.
        Application.EnableVisualStyles()

        ' Menu and window sizes are the primary monitor's maximized area minus fixed margins. For
        ' example, 1936 x 1056 gives a menu of 1921 x 936 and windows of 1921 x 926.
        Fenix_Datos_GT.mCONSTANTES._WIDTH_MENU = SystemInformation.PrimaryMonitorMaximizedWindowSize.Width - 15
        Fenix_Datos_GT.mCONSTANTES._HEIGHT_MENU = SystemInformation.PrimaryMonitorMaximizedWindowSize.Height - 120
        Fenix_Datos_GT.mCONSTANTES._WIDTH_VENTANA = SystemInformation.PrimaryMonitorMaximizedWindowSize.Width - 15
        Fenix_Datos_GT.mCONSTANTES._HEIGHT_VENTANA = SystemInformation.PrimaryMonitorMaximizedWindowSize.Height - 130

        Fenix_Datos_GT.mDB.PATH_ARCHIVOS_DE_PROGRAMA = Application.StartupPath

        ' Loads the list of configured data paths. Every later step depends on PATH_ACTUAL, which
        ' is chosen next.
        ZenlaNix.oConfiguracionPATHs.Init()

        ' With several paths the user picks one in frmPaths; cancelling leaves Main, so
        ' Application.Run is never reached and the program ends.
        If ZenlaNix.oConfiguracionPATHs.PATHS.Count > 1 Then
            Dim salir As Boolean
            Dim frmSeleccionPath As frmPaths = My.Forms.frmPaths
            frmSeleccionPath.ShowDialog()
            If Not frmSeleccionPath.CANCELADO Then
                ' The path is the second column of the first selected row, so a form that is not
                ' cancelled must leave one row selected.
                ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL = frmSeleccionPath.lv.SelectedItems(0).SubItems(1).Text
                salir = False
            Else
                salir = True
            End If
            frmSeleccionPath.Dispose()
            frmSeleccionPath = Nothing
            If salir Then
                Exit Sub
            End If
        Else
            ' With a single configured path it is used directly; PATHS(0) needs Init to have
            ' produced at least one entry.
            ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL = ZenlaNix.oConfiguracionPATHs.PATHS(0)
        End If

        ' Log files go to the chosen data path from here on.
        Fenix_Logger_GT.oLogger.PathLog = ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL

        ' Loaded only after PATH_ACTUAL is fixed. The license check and all database settings
        ' below read from it.
        ZenlaNix.oConfiguracionLocal.Init()

        If Not CONTROL_LICENCIA() Then
            End
        End If

        ' DirectoryInfo.FullName turns the Temp folder path into a full, normalized path.
        PATH_TEMP = New IO.DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.Temp).FullName

        ' With no server configured the database form is forced open first; cancelling it ends the
        ' program.
        If ZenlaNix.oConfiguracionLocal.SERVIDOR_SQLSERVER = "" Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No se ha configurado la ubicación de la base de datos " & Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, "Iniciando aplicacion.", "A continuación establezca la ubicación de la base de datos " & Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Nothing)
            Dim frmBaseDatos As frmBase_datos = My.Forms.frmBase_datos
            frmBaseDatos.ShowDialog()
            Dim canceladoBaseDatos As Boolean
            If Not frmBaseDatos.cancelado Then
                canceladoBaseDatos = False
            Else
                canceladoBaseDatos = True
            End If
            frmBaseDatos.Dispose()
            If canceladoBaseDatos Then
                End
            End If
        End If

        ' Hands the connection parameters to the data layer. CADENA_CONEXION_SQLSERVER builds
        ' connection strings from them from here on.
        Fenix_Datos_GT.mDB.ParametrosConexionBaseDatos(ZenlaNix.oConfiguracionLocal.SERVIDOR_SQLSERVER, ZenlaNix.oConfiguracionLocal.INSTANCIA_SQLSERVER, ZenlaNix.oConfiguracionLocal.LOGIN_NAME_SQLSERVER, ZenlaNix.oConfiguracionLocal.PASSWORD_SQLSERVER, ZenlaNix.oConfiguracionLocal.NOMBRE_BASE_DATOS)

        ' Trial open of the database. Using closes the connection again whether or not it opened.
        Using cn As New System.Data.SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Try
                cn.Open()
            Catch ex As Exception
                ' On failure the user may edit the access parameters (the default answer is No,
                ' which ends the program). After that form closes, startup continues without
                ' reopening this trial connection.
                If cn.State = ConnectionState.Closed Then
                    If MessageBox.Show("Falló el intento de abrir la base de datos." & vbCrLf & vbCrLf & "Esto podría suceder si no hay conexión de red, el servidor está apagado o hubo algun problema en SQL Server." & vbCrLf & vbCrLf & "Detalles: " & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Desea cambiar los parámetros de acceso?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        MessageBox.Show("Restablezca la conectividad y reintente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End
                    End If
                    Dim frmBaseDatosConexion As frmBase_datos = My.Forms.frmBase_datos
                    frmBaseDatosConexion.ShowDialog()
                    Dim canceladoConexion As Boolean
                    If Not frmBaseDatosConexion.cancelado Then
                        canceladoConexion = False
                    Else
                        canceladoConexion = True
                    End If
                    frmBaseDatosConexion.Dispose()
                    If canceladoConexion Then
                        End
                    End If
                End If
            End Try
        End Using

        ' When the configuration holds a CUIT text but no record number yet, the record number is
        ' looked up and saved. A lookup result of 0 leaves the configuration unchanged.
        If ZenlaNix.oConfiguracionLocal.REGISTRO_CUIT = 0 AndAlso ZenlaNix.oConfiguracionLocal.CUIT <> "" AndAlso Fenix_Datos_GT.oTABLA_CUITS.SELECT_REGISTRO_CUIT(ZenlaNix.oConfiguracionLocal.CUIT) <> 0 Then
            ZenlaNix.oConfiguracionLocal.REGISTRO_CUIT = Fenix_Datos_GT.oTABLA_CUITS.SELECT_REGISTRO_CUIT(ZenlaNix.oConfiguracionLocal.CUIT)
            ZenlaNix.oConfiguracionLocal.Grabar()
        End If

        ' Runs before login and before the version comparison below.
        VERSION.ACTUALIZA_BASE_DATOS()

        ' Login is offered with the last saved user name. On success, the name the data layer now
        ' holds is saved as the new default; on failure Main ends without running any form.
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.Login(ZenlaNix.oConfiguracionLocal.USUARIO) Then

            ZenlaNix.oConfiguracionLocal.USUARIO = Fenix_Datos_GT.mDB.USUARIO
            ZenlaNix.oConfiguracionLocal.Grabar()

            ' A database whose stored version is below the number built into the code stops
            ' startup. For example, database 40 against code 41 ends the program.
            If Fenix_Datos_GT.oVERSION.SELECT_VERSION() < Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El ejecutable (GT.EXE) corresponde a una versión de base de datos anterior.", "Main()", "Pongase en contacto con su administrador de sistemas.", Nothing)
                End
            End If

            ' Local number 0 makes the central connection point at this same database. Any other
            ' number uses the separate central settings, and only when a central server is
            ' configured.
            Fenix_Datos_GT.mDB.P_NUMERO_LOCAL = Fenix_Datos_GT.oGT_META_DATOS.SELECT_NUMERO_LOCAL()

            If Fenix_Datos_GT.mDB.P_NUMERO_LOCAL = 0 Then
                Fenix_Datos_GT.oDBCentral.ParametrosConexionBaseDatosCentral(ZenlaNix.oConfiguracionLocal.SERVIDOR_SQLSERVER, ZenlaNix.oConfiguracionLocal.INSTANCIA_SQLSERVER, ZenlaNix.oConfiguracionLocal.LOGIN_NAME_SQLSERVER, ZenlaNix.oConfiguracionLocal.PASSWORD_SQLSERVER, ZenlaNix.oConfiguracionLocal.NOMBRE_BASE_DATOS)
            ElseIf ZenlaNix.oConfiguracionLocal.SERVIDOR_SQLSERVER_CENTRAL <> "" Then
                Fenix_Datos_GT.oDBCentral.ParametrosConexionBaseDatosCentral(ZenlaNix.oConfiguracionLocal.SERVIDOR_SQLSERVER_CENTRAL, ZenlaNix.oConfiguracionLocal.INSTANCIA_SQLSERVER_CENTRAL, ZenlaNix.oConfiguracionLocal.LOGIN_NAME_SQLSERVER_CENTRAL, ZenlaNix.oConfiguracionLocal.PASSWORD_SQLSERVER_CENTRAL, ZenlaNix.oConfiguracionLocal.NOMBRE_BASE_DATOS_CENTRAL)
            End If

            ' An empty company table offers to create the first CUIT (the default answer is No).
            ' The CUIT text and its looked-up record are saved even when the form is cancelled,
            ' and only then does the program end.
            If Fenix_Datos_GT.oTABLA_CUITS.SELECT_COUNT() = 0 AndAlso MessageBox.Show("La base de datos está vacía. Desea inicar ahora ingresando la CUIT?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Dim frmCuit As frmArchivos_admin_cuits_grabar = My.Forms.frmArchivos_admin_cuits_grabar
                frmCuit.StartPosition = FormStartPosition.CenterScreen
                frmCuit.PARAMETRO_REGISTRO = 0
                frmCuit.ShowDialog()
                Dim canceladoCuit As Boolean = frmCuit.CANCELADO
                ZenlaNix.oConfiguracionLocal.CUIT = frmCuit.txtCuit.Text
                ZenlaNix.oConfiguracionLocal.REGISTRO_CUIT = Fenix_Datos_GT.oTABLA_CUITS.SELECT_REGISTRO_CUIT(frmCuit.txtCuit.Text)
                ZenlaNix.oConfiguracionLocal.Grabar()
                frmCuit.Dispose()
                If canceladoCuit Then
                    End
                End If
            End If

            ' Uses Or, so EXISTE is called even when REGISTRO_CUIT is 0. If the search form is
            ' cancelled the configuration is left as it was and startup goes on to the checks
            ' below.
            If ZenlaNix.oConfiguracionLocal.REGISTRO_CUIT = 0 Or Not Fenix_Datos_GT.oTABLA_CUITS.EXISTE(ZenlaNix.oConfiguracionLocal.REGISTRO_CUIT) Then
                MessageBox.Show("Aún no se ha configurado el establecimiento de inicio." & vbCrLf & vbCrLf & "Haga click en aceptar y seleccione el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Dim frmBuscar As frmBuscar_cuit = My.Forms.frmBuscar_cuit
                frmBuscar.ShowDialog()
                If Not frmBuscar.CANCELADO Then
                    ZenlaNix.oConfiguracionLocal.CUIT = Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(frmBuscar.PARAMETRO_REGISTRO)
                    ZenlaNix.oConfiguracionLocal.REGISTRO_CUIT = frmBuscar.PARAMETRO_REGISTRO
                    ZenlaNix.oConfiguracionLocal.Grabar()
                End If
                frmBuscar.Dispose()
                frmBuscar = Nothing
            End If

            ' The clock check runs only for this setting. FechaHoraServidorLAN returning
            ' Date.MinValue is taken as failure to read the server time.
            If ZenlaNix.oConfiguracionLocal.TIPO_CONTROL_RTC = "SERVIDOR_SQLSERVER_CENTRAL" Then
                Dim fechaServidor As Date = FechaHoraServidorLAN()
                If fechaServidor <> Date.MinValue Then
                    ' The difference is taken in either direction. A PC at 10:00 against a server
                    ' at 10:20 gives 20 minutes, which is over 15, so the user is asked; answering
                    ' No leaves Main.
                    If Math.Abs(DateDiff(DateInterval.Minute, Now, fechaServidor)) > 15 AndAlso Fenix_Mensajes_Pantalla.oMessageBox.MostrarPregunta("La fecha y hora de su PC " & Format(Now, "dd/MM/yyyy HH:mm") & " comparada con " & vbCrLf & "la fecha y hora de su servidor de red " & ZenlaNix.oConfiguracionLocal.SERVIDOR_SQLSERVER_CENTRAL & " " & Format(fechaServidor, "dd/MM/yyyy HH:mm") & vbCrLf & "no coinciden." & vbCrLf & vbCrLf & "Se sugiere cerrar el sistema y corregir el problema antes de continuar." & vbCrLf & vbCrLf & "Ignorar y continuar?", "Control de hora de PC", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
                        Exit Sub
                    End If
                Else
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No fue posible obtener la hora del Servidor de red " & Fenix_Datos_GT.mDB.SERVIDOR_SQLSERVER & ".", "Control de hora de PC", "", Nothing)
                End If
            End If

            ' Startup call: errors are silent and the dialog appears only for a newer version not
            ' yet acknowledged.
            MostrarDialogoActualizacionDisponible(False)

            ' The start screen is shown when PANTALLA_INICIAL is on or no company record is set.
            ' Cancelling it skips everything below and Main ends.
            If Not (ZenlaNix.oConfiguracionLocal.PANTALLA_INICIAL Or ZenlaNix.oConfiguracionLocal.REGISTRO_CUIT = 0) OrElse PantallaIicial() Then

                ' If the saved record no longer exists, the start screen is offered again. If
                ' accepted, startup continues with whatever REGISTRO_CUIT holds once it closes.
                If Fenix_Datos_GT.oTABLA_CUITS.EXISTE(ZenlaNix.oConfiguracionLocal.REGISTRO_CUIT) OrElse PantallaIicial() Then

                    ' From here on every company-dependent query reads mDB.REGISTRO_CUIT.
                    Fenix_Datos_GT.mDB.REGISTRO_CUIT = ZenlaNix.oConfiguracionLocal.REGISTRO_CUIT

                    Try
                        ' Company-level settings. Any exception is shown and ends the program,
                        ' since the menus below need them.
                        ZenlaNix.oConfiguracionLocalEmpresa.Init(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    Catch ex As Exception
                        Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(ex.Message, "Inicio", "", Nothing)
                        End
                    End Try

                    ' The flag is only ever set to True here, never cleared.
                    If ZenlaNix.oConfiguracionLocal.COMPROBANTES_1001 Then
                        Fenix_Datos_GT.mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001 = True
                    End If

                    ' Both logs live in the data folder; for example, PATH_ACTUAL C:\Datos gives
                    ' C:\Datos\FISCAL.LOG and C:\Datos\GT.LOG.
                    EvriRex.Module1.NOMBRE_ARCHIVO_DIALOGOS_FISCAL_LOG = ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL & "\FISCAL.LOG"
                    Fenix_Mensajes_Pantalla.oMessageBox.NOMBRE_ARCHVIVO_DIALOGOS_LOG = ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL & "\GT.LOG"

                    ' Each of these four objects is initialized before the main form runs, and the
                    ' matching Terminar calls run in the same order after it closes.
                    oDriverWSAfip.Init()
                    oWSFEV1.Init()
                    oWSPadronA5.Init()
                    oWSFECred.Init()

                    ' Per-company decimal places for quantities and prices, kept globally for the
                    ' forms.
                    Fenix_Datos_GT.mVariablesGlobales.DECIMALES_CANTIDAD = Fenix_Datos_GT.oTABLA_CUITS.SELECT_DECIMALES_CANTIDAD(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    Fenix_Datos_GT.mVariablesGlobales.DECIMALES_PRECIO = Fenix_Datos_GT.oTABLA_CUITS.SELECT_DECIMALES_PRECIO(Fenix_Datos_GT.mDB.REGISTRO_CUIT)

                    ' Code digits and amount digits together always make 10; a code length of 5
                    ' leaves 5 amount digits.
                    LONGITUD_PLU_BARRAS_PESABLES = Fenix_Datos_GT.oTABLA_CUITS.SELECT_LONGITUD_CODIGO_PESABLES(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    LONGITUD_IMPORTE_BARRAS_PESABLES = 10 - LONGITUD_PLU_BARRAS_PESABLES
                    PREFIJO_CODIGO_BARRA_PESABLES = Fenix_Datos_GT.oTABLA_CUITS.SELECT_PREFIJO_CODIGO_PESABLES(Fenix_Datos_GT.mDB.REGISTRO_CUIT)

                    ' An empty VENTA_INICIO picks the form from the local number: 0 runs frmMenu;
                    ' any other number runs frmPV_Menu with its central-movements item hidden. "1"
                    ' forces frmMenu but refuses branch databases, and "2" forces frmPV_Menu. Any
                    ' other value runs no form and goes straight to shutdown.
                    If ZenlaNix.oConfiguracionLocal.VENTANA_INICIO = "" Then
                        If Fenix_Datos_GT.oGT_META_DATOS.SELECT_NUMERO_LOCAL() = 0 Then
                            ' INTERFAZ_MDI decides whether frmMenu hosts child windows; without it
                            ' the menu also opens in normal window state.
                            If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                                My.Forms.frmMenu.IsMdiContainer = True
                            Else
                                With My.Forms.frmMenu
                                    .WindowState = FormWindowState.Normal
                                    .IsMdiContainer = False
                                End With
                            End If
                            ' Application.Run blocks until the menu closes. Shutdown below runs
                            ' only after that.
                            Application.Run(My.Forms.frmMenu)
                        Else
                            My.Forms.frmPV_Menu.MovimientosGTCentralToolStripMenuItem.Visible = False
                            Application.Run(My.Forms.frmPV_Menu)
                        End If
                    ElseIf ZenlaNix.oConfiguracionLocal.VENTANA_INICIO = "1" Then
                        If Fenix_Datos_GT.oGT_META_DATOS.SELECT_NUMERO_LOCAL() <> 0 Then
                            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Las bases de dato de sucursal no puede abrirse en modo GT Central.", "Main()", "", Nothing)
                            Exit Sub
                        End If
                        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                            My.Forms.frmMenu.IsMdiContainer = True
                        Else
                            With My.Forms.frmMenu
                                .WindowState = FormWindowState.Normal
                                .IsMdiContainer = False
                            End With
                        End If
                        Application.Run(My.Forms.frmMenu)
                    ElseIf ZenlaNix.oConfiguracionLocal.VENTANA_INICIO = "2" Then
                        Application.Run(My.Forms.frmPV_Menu)
                    End If

                    ' Releases the objects initialized before Application.Run, in the same order.
                    oDriverWSAfip.Terminar()
                    oWSFEV1.Terminar()
                    oWSPadronA5.Terminar()
                    oWSFECred.Terminar()

                    ' The key connection is closed only when CONTROL_LICENCIA chose the
                    ' hardware-key mode at startup.
                    If Fenix_Datos_GT.oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY" Then
                        Fenix_Driver_HARDKey_GT.oHARDKEY.FinConexionHARDKey(10)
                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Shows frmInicio modally, disposes it and returns True when it was not cancelled.
    ''' </summary>
    Private Function PantallaIicial() As Boolean
        Dim frmPantallaInicio As frmInicio = My.Forms.frmInicio
        frmPantallaInicio.ShowDialog()
        Dim cancelado As Boolean = frmPantallaInicio.CANCELADO
        If Not frmPantallaInicio.CANCELADO Then
            cancelado = False
        Else
            cancelado = True
        End If
        frmPantallaInicio.Dispose()
        Return Not cancelado
    End Function

    ''' <summary>
    ''' Picks the license mode in this order: a preset CONSTANTE mode; otherwise a subscriber number
    ''' that is not blank and not "000000" selects fingerprint; otherwise the hardware key. The
    ''' chosen mode is stored so the shutdown code in Main knows which one ran. And evaluates both
    ''' sides, so NUMERO_ABONADO must not be Nothing.
    ''' </summary>
    Private Function CONTROL_LICENCIA() As Boolean
        Dim resultado As Boolean = False
        If Fenix_Datos_GT.oDatosLicencia.TIPO_CONTOL_LICENCIA = "CONSTANTE" Then
            resultado = CONTROL_LICENCIA_TIPO_CONSTANTE()
        ElseIf ZenlaNix.oConfiguracionLocal.NUMERO_ABONADO.Trim() <> "" And ZenlaNix.oConfiguracionLocal.NUMERO_ABONADO <> "000000" Then
            resultado = CONTROL_LICENCIA_TIPO_FINGERPRINT()
            Fenix_Datos_GT.oDatosLicencia.TIPO_CONTOL_LICENCIA = "FINGERPRINT"
        Else
            resultado = CONTROL_LICENCIA_TIPO_HARDKEY()
            Fenix_Datos_GT.oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY"
        End If
        Return resultado
    End Function

    ''' <summary>
    ''' Checks against a fixed expiry date. Past it, an error is shown on every start, but the
    ''' program may still run for 90 more days: 30 days past gives the message and True, 91 days
    ''' past gives False.
    ''' </summary>
    Private Function CONTROL_LICENCIA_TIPO_CONSTANTE() As Boolean
        Dim resultado As Boolean
        If Today <= Fenix_Datos_GT.oDatosLicencia.CONST_FECHA_VENCE_CONSTANTE Then
            resultado = True
        Else
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("La encia está vencida.", "ERROR", "Contacte de inmediato al soporte del Software pare extender su licencia.", Nothing)
            If Today > Fenix_Datos_GT.oDatosLicencia.CONST_FECHA_VENCE_CONSTANTE.AddDays(90) Then
                resultado = False
            Else
                resultado = True
            End If
        End If
        Return resultado
    End Function

    ''' <summary>
    ''' Configures the key when needed, then connects, checks the module and compares the key's
    ''' expiry date with today. It tries automatic and then manual remote renewal, and allows a
    ''' 90-day grace period after expiry.
    ''' </summary>
    Private Function CONTROL_LICENCIA_TIPO_HARDKEY() As Boolean
        Dim resultado As Boolean
        Dim cancelado As Boolean

        ' With no connection configured the setup form is forced; cancelling it fails the check.
        If ZenlaNix.oConfiguracionLocal.HARDKEY_CONEXION = "" Then
            MessageBox.Show("A continuación configure los parámetros de la llave HARDKey.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Dim frmConfiguracion As frmConfiguracionHARDKey = My.Forms.frmConfiguracionHARDKey
            frmConfiguracion.ShowDialog()
            cancelado = frmConfiguracion.cancelado
            frmConfiguracion.Dispose()
            If cancelado Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No podrá continuar hasta configurar la llave.", "CONTROL DE LICENCIA", "", Nothing)
                Return False
            End If
        End If

        ' Repeats both initialization calls until HARDKeyEstado reports "00000". Each failure
        ' shows the error form, where continuing retries and cancelling fails the check.
        Do
            Fenix_Driver_HARDKey_GT.mHARDKEY.HARDKeyIniciar(ZenlaNix.oConfiguracionLocal.HARDKEY_CONEXION)
            Fenix_Driver_HARDKey_GT.mHARDKEY.HARDKeyIniciarConexion(21)
            If Fenix_Driver_HARDKey_GT.mHARDKEY.HARDKeyEstado = "00000" Then
                Exit Do
            End If
            Dim frmError As frmErrorHARDKey = My.Forms.frmErrorHARDKey
            frmError.txtDescripcionError.Text = Fenix_Driver_HARDKey_GT.oHARDKEY.HARDKEY_MENSAJE_ERROR
            frmError.ShowDialog()
            If frmError.CANCELADO Then
                cancelado = True
            Else
                cancelado = False
            End If
            frmError.Dispose()
            If cancelado Then
                Return False
            End If
        Loop

        If Not Fenix_Driver_HARDKey_GT.mHARDKEY.HARDKeyModuloHabilitado(10) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El módulo Fénix Gestión Total no está habilitado.", "Verificar Licencia de uso.", "", Nothing)
            resultado = False
        Else
            Try
                ' A read failure fails the check outright rather than falling through to the date
                ' comparisons.
                Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Fenix_Driver_HARDKey_GT.oHARDKEY.FechaVencimientoLicenciaUsoHARDKey()
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error durante la lectura de la llave.", "CONTROL DE LICENCIA", ex, "Comuníquese con el soporte técnico de Fénix Software.")
                Return False
            End Try

            ' Date.MinValue means no date was read. After the message, today is later than that
            ' value, so control goes on to the renewal path below.
            If Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(Fenix_Driver_HARDKey_GT.mHARDKEY.HARDKEY_MENSAJE_ERROR, "VerificarLicenciaDeUso", "Comuníquese con el soporte técnico de Fénix Software.", Nothing)
            End If

            If Today <= Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE Then
                resultado = True
            Else
                ' The date is re-read only when automatic renewal reports success; otherwise the
                ' old value is compared again.
                If oHabilitacionLicenciaUsoRemotaHardkey.HbilitacionRemotaAutomatica(10000) Then
                    Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Fenix_Driver_HARDKey_GT.oHARDKEY.FechaVencimientoLicenciaUsoHARDKey()
                End If

                If Today <= Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE Then
                    resultado = True
                Else
                    ' Manual renewal: whether the wizard was cancelled does not decide the result;
                    ' only the date re-read afterwards does.
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Licencia vencida." & vbCrLf & "A continuación podrá solicitar la renovación remota." & vbCrLf & vbCrLf & "En caso de no ser posible renovar cancele para iniciar de todas formas y comuníquelo a su soporte técnico de Sistema.", "HARDKEY.", "A continuación siga el asistente para renovar el período de licencia.", Nothing)
                    Dim frmHabilitacion As frmHabilitacionLicenciaUso = My.Forms.frmHabilitacionLicenciaUso
                    frmHabilitacion.ShowDialog()
                    If Not frmHabilitacion.cancelado Then
                        cancelado = False
                    Else
                        cancelado = True
                    End If
                    frmHabilitacion.Dispose()

                    Try
                        Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Fenix_Driver_HARDKey_GT.oHARDKEY.FechaVencimientoLicenciaUsoHARDKey()
                    Catch ex As Exception
                        Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error interceptable.", "VerificarLicenciaDeUso", ex, "Comuníquese con el soporte técnico de Fénix Software.")
                    End Try

                    ' A 90-day grace period after expiry: inside it the user is warned and the
                    ' program runs; beyond it the check fails.
                    If Today > Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE.AddDays(90) Then
                        Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Plazo de habilitación excedido.", "CONTROL LICENCIA", "", Nothing)
                        resultado = False
                    Else
                        If Today > Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE Then
                            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExclamacion("Actualice a la brevedad...", "CONTROL DE LICENCIA HK")
                        End If
                        resultado = True
                    End If
                End If
            End If
        End If

        Return resultado
    End Function

    ''' <summary>
    ''' Tries a proactive remote update, then automatic renewal, then the manual wizard. After each
    ''' step it re-reads FechaVencidaFingerprint and records it once it is not past.
    ''' </summary>
    Private Function CONTROL_LICENCIA_TIPO_FINGERPRINT() As Boolean
        Dim resultado As Boolean
        If ZenlaNix.oConfiguracionLocal.NUMERO_ABONADO = "" Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El parámetro número de abonado no ha sido hallado.", "Control de licencia por Fingerprint de Hardware.", "Comuníquese con el soporte técnico.", Nothing)
            resultado = False
        Else
            ' The proactive update runs on every start and its result is not checked; only the
            ' expiry date read next counts.
            oHabilitacionLicenciaUsoRemotaFingerprint.ActualizacionRemotaLicenciaFingerPrintProactiva(5000)
            If Today <= oHabilitacionLicenciaUsoRemotaFingerprint.FechaVencidaFingerprint() Then
                Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = oHabilitacionLicenciaUsoRemotaFingerprint.FechaVencidaFingerprint()
                resultado = True
            Else
                oHabilitacionLicenciaUsoRemotaFingerprint.HbilitacionRemotaAutomatica(10000)
                If Today <= oHabilitacionLicenciaUsoRemotaFingerprint.FechaVencidaFingerprint() Then
                    Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = oHabilitacionLicenciaUsoRemotaFingerprint.FechaVencidaFingerprint()
                    resultado = True
                Else
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Licencia Número " & ZenlaNix.oConfiguracionLocal.NUMERO_ABONADO & " está vencida desde el " & oHabilitacionLicenciaUsoRemotaFingerprint.FechaVencidaFingerprint().ToString("dd/MM/yyyy"), "Control por Fingerprint de Hardware.", "A continuación siga el asistente para renovar el período de licencia.", Nothing)
                    ' The wizard's outcome is not read; the expiry date re-read after it decides
                    ' the result.
                    Dim frmHabilitacion As frmHabilitacionLicenciaUsoFingerprint = My.Forms.frmHabilitacionLicenciaUsoFingerprint
                    frmHabilitacion.ShowDialog()
                    frmHabilitacion.Dispose()
                    If Today <= oHabilitacionLicenciaUsoRemotaFingerprint.FechaVencidaFingerprint() Then
                        Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = oHabilitacionLicenciaUsoRemotaFingerprint.FechaVencidaFingerprint()
                        resultado = True
                    ElseIf Today > Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE.AddDays(90) Then
                        Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El período de gracia ha vencido. Solicite la extensión de la licencia.", "CONTROL LICENCIA", "", Nothing)
                        resultado = False
                    Else
                        Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = oHabilitacionLicenciaUsoRemotaFingerprint.FechaVencidaFingerprint()
                        resultado = True
                    End If
                End If
            End If
        End If
        Return resultado
    End Function

    ''' <summary>
    ''' Shared KeyPress helper. Enter is swallowed and sent as Tab, so focus moves to the next
    ''' control for every mode.
    ''' </summary>
    Public Sub KeyPressed(ByRef e As KeyPressEventArgs, Optional ByVal Tipo As Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM = Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.NORMAL_NO_VALIDAR)
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            SendKeys.Send("{TAB}")
            Exit Sub
        End If
        Select Case Tipo
            Case Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.DECIMALES
                ' Format(0, ".0") gives the culture's decimal separator first, for example ",0"
                ' under a comma culture. A typed "." is then replaced by ",". Under a dot culture
                ' the key passes unchanged.
                If e.KeyChar = "." And Left(Format(0, ".0"), 1) <> "." Then
                    e.Handled = True
                    SendKeys.Send(Left(Format(0, ".0"), 1))
                    Exit Sub
                End If
            Case Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.ENTEROS
                ' Integer fields simply drop ".", but other non-digit keys are not filtered here.
                If e.KeyChar = "." Then
                    e.Handled = True
                    Exit Sub
                End If
            Case Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.MAYUSCULAS
                ' Uppercase mode rewrites the character in place; any other mode leaves the key
                ' untouched.
                e.KeyChar = UCase(e.KeyChar)
        End Select
    End Sub

    ''' <summary>
    ''' Deletes every file directly inside the folder, but not subfolders. Directory.GetFiles throws
    ''' if the folder does not exist.
    ''' </summary>
    Public Sub DeleteMailFacturasElectronicas()
        Dim archivos() As String = IO.Directory.GetFiles(Fenix_Datos_GT.mCONSTANTES.CONST_CARPETA_APPLICATION_DATA)
        For Each archivo As String In archivos
            IO.File.Delete(archivo)
        Next
    End Sub

    ''' <summary>
    ''' Builds a table of setup problems, one row per failed check, with TIPO as category and
    ''' DESCRIPCION as text. An empty table means no problem was found. The certificate expiry check
    ''' is the exception: it shows a message directly instead of adding a row.
    ''' </summary>
    Public Function CHECK_ERRORES_PARAMETROSDataTable() As DataSetERRORES_PARAMETROS.ERRORESDataTable

        Dim tabla As New DataSetERRORES_PARAMETROS.ERRORESDataTable

        If Fenix_Datos_GT.oTABLA_PUNTOS_VENTA.SELECT_COUNT() = 0 Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "PARAMETRO GLOBAL"
            fila.DESCRIPCION = "No hay puntos de venta"
            tabla.Rows.Add(fila)
        End If

        If Fenix_Datos_GT.oTABLA_CAJAS.SELECT_COUNT() = 0 Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "ARCHIVOS"
            fila.DESCRIPCION = "No hay cajas definidas"
            tabla.Rows.Add(fila)
        End If

        ' Short.MinValue and Integer.MinValue mark settings that were never defined, here and in
        ' the local checks below.
        If ZenlaNix.oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL = Short.MinValue Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "PARAMETRO LOCAL"
            fila.DESCRIPCION = "No ha definido la impresora fiscal"
            tabla.Rows.Add(fila)
        End If

        If Fenix_Datos_GT.oTABLA_CUITS.SELECT_FE_CERTIFICADO_X509(Fenix_Datos_GT.mDB.REGISTRO_CUIT) Is Nothing Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "PARAMETRO GLOBAL"
            fila.DESCRIPCION = "No está cargado el certificado digital X509 para facturación electrónica"
            tabla.Rows.Add(fila)
        End If

        If Fenix_Datos_GT.oTABLA_CUITS.SELECT_FE_CERTIFICADO_X509(Fenix_Datos_GT.mDB.REGISTRO_CUIT) IsNot Nothing Then
            Dim vence As Date = Fenix_Datos_GT.oTABLA_CUITS.SELECT_FE_CERTIFICADO_X509(Fenix_Datos_GT.mDB.REGISTRO_CUIT).NotAfter
            ' DateSerial drops the time of day so the comparison is by calendar day. Already
            ' expired shows an error; expiring within 30 days, for example in 20, shows a notice;
            ' 31 days or more shows nothing.
            If DateSerial(vence.Year, vence.Month, vence.Day) < DateSerial(Today.Year, Today.Month, Today.Day) Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El certificado digital está vencido desde " & Format(vence, "dd/MM/yyyy") & " y deberá renovarlo antes de emitir comprobantes Facturas electrónicas." & vbCrLf & vbCrLf & "Haga click en Aceptar para continuar.", "MOVIMIENTOS > VENTAS > FACTURACION", "", Nothing)
            ElseIf DateDiff(DateInterval.Day, DateSerial(Today.Year, Today.Month, Today.Day), DateSerial(vence.Year, vence.Month, vence.Day)) <= 30 Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("El día " & Format(vence, "dd/MM/yyyy") & " vence su certificado digital. Pasados el día de vencimiento el sistema de autorización de CAE de Afip rechazará cualquier solicitud.", "Iniciando...")
            End If
        End If

        If Fenix_Datos_GT.oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(Fenix_Datos_GT.mDB.REGISTRO_CUIT) = Fenix_Datos_GT.mTiposGeneral.TiposWebServicesEnum.NINGUNO Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "PARAMETRO GLOBAL"
            fila.DESCRIPCION = "No ha definido la URL del Web Service"
            tabla.Rows.Add(fila)
        End If

        If Fenix_Datos_GT.oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MAIL(Fenix_Datos_GT.mDB.REGISTRO_CUIT) = "" Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "PARAMETRO GLOBAL"
            fila.DESCRIPCION = "No ha definido parametros de Envío de e-mails (SMTP)"
            tabla.Rows.Add(fila)
        End If

        ' Registered taxpayers need both A and B formats; any other tax condition needs only the C
        ' format.
        If Fenix_Datos_GT.oTABLA_CUITS.SELECT_CONDICION_IVA(Fenix_Datos_GT.mDB.REGISTRO_CUIT) = Fenix_Datos_GT.mTiposGeneral.TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO Then
            If Fenix_Datos_GT.oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_A(Fenix_Datos_GT.mDB.REGISTRO_CUIT) = "" Then
                Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
                fila.TIPO = "PARAMETRO GLOBAL"
                fila.DESCRIPCION = "No ha definido el formato de comprobants A"
                tabla.Rows.Add(fila)
            End If
            If Fenix_Datos_GT.oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_B(Fenix_Datos_GT.mDB.REGISTRO_CUIT) = "" Then
                Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
                fila.TIPO = "PARAMETRO GLOBAL"
                fila.DESCRIPCION = "No ha definido el formato de comprobants B"
                tabla.Rows.Add(fila)
            End If
        ElseIf Fenix_Datos_GT.oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_C(Fenix_Datos_GT.mDB.REGISTRO_CUIT) = "" Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "PARAMETRO GLOBAL"
            fila.DESCRIPCION = "No ha definido el formato de comprobants C"
            tabla.Rows.Add(fila)
        End If

        If Fenix_Datos_GT.oTABLA_PERFILES_VENTA.SELECT_COUNT() = 0 Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "PARAMETRO GLOBAL"
            fila.DESCRIPCION = "No ha definido Perfiles de venta"
            tabla.Rows.Add(fila)
        End If

        If Fenix_Datos_GT.oTABLA_CUITS.SELECT_FORMATO_REMITOS_R(Fenix_Datos_GT.mDB.REGISTRO_CUIT) = "" Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "PARAMETRO GLOBAL"
            fila.DESCRIPCION = "No ha definido el formato de remitos R"
            tabla.Rows.Add(fila)
        End If

        If Fenix_Datos_GT.oTABLA_CUITS.SELECT_FORMATO_REMITOS_X(Fenix_Datos_GT.mDB.REGISTRO_CUIT) = "" Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "PARAMETRO GLOBAL"
            fila.DESCRIPCION = "No ha definido el formato de remitos X"
            tabla.Rows.Add(fila)
        End If

        If ZenlaNix.oConfiguracionLocalEmpresa.TIPOS_COMPROBANTES_VENTA.Count = 0 Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "PARAMETRO LOCAL"
            fila.DESCRIPCION = "No ha definido los comprobantes de este punto de este venta"
            tabla.Rows.Add(fila)
        End If

        If ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_RECIBOS_X = Integer.MinValue Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "PARAMETRO LOCAL"
            fila.DESCRIPCION = "No ha definido el punto de venta para Recibos X"
            tabla.Rows.Add(fila)
        End If

        If ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_REMITOS_R = Integer.MinValue Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "PARAMETRO LOCAL"
            fila.DESCRIPCION = "No ha definido el punto de venta para Remitos"
            tabla.Rows.Add(fila)
        End If

        If ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_ORDENES_PAGO = Integer.MinValue Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "PARAMETRO LOCAL"
            fila.DESCRIPCION = "No ha definido el punto de venta para Ordenes de pago"
            tabla.Rows.Add(fila)
        End If

        If ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_CAJA = Short.MinValue Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "PARAMETRO LOCAL"
            fila.DESCRIPCION = "No ha definido el número de caja"
            tabla.Rows.Add(fila)
        End If

        If Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_COUNT() = 0 Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "ARCHIVOS"
            fila.DESCRIPCION = "No hay registro en la tabla de cuentas de tesorería"
            tabla.Rows.Add(fila)
        End If

        If Fenix_Datos_GT.oTABLA_FAMILIAS_ITEMS.SELECT_COUNT() = 0 Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "ARCHIVOS"
            fila.DESCRIPCION = "No hay registro en la tabla de familia de ítems"
            tabla.Rows.Add(fila)
        End If

        If Fenix_Datos_GT.oTABLA_ACTIVIDADES.SELECT_COUNT() = 0 Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "ARCHIVOS"
            fila.DESCRIPCION = "No hay registro en la tabla de actividades"
            tabla.Rows.Add(fila)
        End If

        If Fenix_Datos_GT.oTABLA_VENDEDORES.SELECT_COUNT() = 0 Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "ARCHIVOS"
            fila.DESCRIPCION = "No hay registro en la tabla de vendedores"
            tabla.Rows.Add(fila)
        End If

        If Fenix_Datos_GT.oTABLA_TRANSPORTISTAS.SELECT_COUNT() = 0 Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "ARCHIVOS"
            fila.DESCRIPCION = "No hay registro en la tabla de transportistas"
            tabla.Rows.Add(fila)
        End If

        If Fenix_Datos_GT.oTABLA_CAJAS_MEDIOS_PAGO.SELECT_COUNT(1) = 0 Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "ARCHIVOS"
            fila.DESCRIPCION = "No hay registro en la tabla de medios de pago"
            tabla.Rows.Add(fila)
        End If

        ' Any pending entry in the invoice queue adds a row.
        If Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES() > 0 Then
            Dim fila As DataSetERRORES_PARAMETROS.ERRORESRow = tabla.NewERRORESRow()
            fila.TIPO = "VENTAS"
            fila.DESCRIPCION = "Hay registros en la cola de comprobantes que requieren ser resueltos"
            tabla.Rows.Add(fila)
        End If

        Return tabla

    End Function

    ''' <summary>
    ''' Checks the certificate loaded in FE.Module1, not the one in the database. Missing or expired
    ''' returns False with an error titled with modulo. A certificate expiring today is still valid:
    ''' DateDiff gives 0, which is within 30, so a notice is shown and True is returned.
    ''' </summary>
    Public Function ValidaCertificadoX509(ByVal modulo As String) As Boolean
        Dim resultado As Boolean
        If FE.Module1.CERTIFICADO_X509 Is Nothing Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No cuenta con un certificado instalado.", modulo, "", Nothing)
            resultado = False
        Else
            Dim vence As Date = FE.Module1.CERTIFICADO_X509.NotAfter
            If DateSerial(vence.Year, vence.Month, vence.Day) < DateSerial(Today.Year, Today.Month, Today.Day) Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El día " & Format(vence, "dd/MM/yyyy") & " vencio su certificado digital." & vbCrLf & "Haga click en aceptar para continuar...", modulo, "", Nothing)
                resultado = False
            Else
                If DateDiff(DateInterval.Day, DateSerial(Today.Year, Today.Month, Today.Day), DateSerial(vence.Year, vence.Month, vence.Day)) <= 30 Then
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("El día " & Format(vence, "dd/MM/yyyy") & " vence su certificado digital. Pasados el día de vencimiento el sistema de autorización de CAE de Afip rechazará cualquier solicitud.", modulo)
                End If
                resultado = True
            End If
        End If
        Return resultado
    End Function

    ''' <summary>
    ''' Silent variant. No certificate counts as not expired, so it returns False.
    ''' </summary>
    Public Function CertificadoX509Vencido() As Boolean
        Dim resultado As Boolean
        If FE.Module1.CERTIFICADO_X509 Is Nothing Then
            resultado = False
        Else
            Dim vence As Date = FE.Module1.CERTIFICADO_X509.NotAfter
            If DateSerial(vence.Year, vence.Month, vence.Day) < DateSerial(Today.Year, Today.Month, Today.Day) Then
                resultado = True
            Else
                resultado = False
            End If
        End If
        Return resultado
    End Function

    ''' <summary>
    ''' Reads oDBCentral, so it is meaningful only after Main has set the central connection
    ''' parameters. "(LOCAL)" in any case is replaced by this computer's name before
    ''' mHora.GetNetRemoteTOD is called.
    ''' </summary>
    Public Function FechaHoraServidorLAN() As Date
        Dim servidor As String
        If Fenix_Datos_GT.oDBCentral.SERVIDOR_SQLSERVER_CENTRAL.ToUpper() = "(LOCAL)" Then
            servidor = My.Computer.Name
        Else
            servidor = Fenix_Datos_GT.oDBCentral.SERVIDOR_SQLSERVER_CENTRAL
        End If
        Return mHora.GetNetRemoteTOD(servidor)
    End Function

    ''' <summary>
    ''' Logs the exception with its stack frame. If logging itself throws, a message box is
    ''' attempted and the application is told to exit either way; the CType fails for a
    ''' non-Exception object and takes that same path.
    ''' </summary>
    Private Sub CurrentDomain_UnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        Try
            Dim exError As Exception = CType(e.ExceptionObject, Exception)
            Fenix_Logger_GT.oLogger.e("Error", exError, New StackFrame(True))
        Catch exLog As Exception
            Try
                MessageBox.Show("Fatal Non-UI Error. No se pudo registrar un error en el registro de errores no controlados. Razón: " & exLog.Message, "Fatal Non-UI Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Finally
                Application.Exit()
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the saved column widths for this grid name and user in one transaction: delete,
    ''' then one insert per column keyed by DataPropertyName. If an insert throws, the transaction
    ''' is disposed without Commit and rolls back, so earlier widths survive.
    ''' </summary>
    Public Sub GuardarVista(ByVal dg As DataGridView, ByVal nombre As String, ByVal usuario As String)
        Using cn As New System.Data.SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using tr As System.Data.SqlClient.SqlTransaction = cn.BeginTransaction()
                Fenix_Datos_GT.oGT_DATAGRIDVIEWS.DELETE(tr, nombre, usuario)
                For i As Integer = 0 To dg.ColumnCount - 1
                    Fenix_Datos_GT.oGT_DATAGRIDVIEWS.INSERT(tr, nombre, usuario, dg.Columns(i).DataPropertyName, dg.Columns(i).Width)
                Next
                tr.Commit()
            End Using
        End Using
    End Sub

    Public Sub RestablecerVista(ByVal dg As DataGridView, ByVal nombre As String, ByVal usuario As String)
        Dim tabla As DataTable = Fenix_Datos_GT.oGT_DATAGRIDVIEWS.SELECT_DATAGRIDVIEW(nombre, usuario)
        For i As Integer = 0 To dg.ColumnCount - 1
            ' Single quotes are doubled for the DataTable.Select filter, so a property named COD'X
            ' becomes 'COD''X'. Columns with no saved row keep their width, and only the first
            ' match is used.
            Dim filas() As DataRow = tabla.Select("PROPIEDAD = '" & Replace(dg.Columns(i).DataPropertyName, "'", "''") & "'")
            If filas.Count() > 0 Then
                dg.Columns(i).Width = CInt(filas(0)("ANCHO"))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens the help page whose address is a fixed base followed by NombreTXT, in a modal browser
    ''' form.
    ''' </summary>
    Public Sub ComoTrabaja(ByVal NombreTXT As String)
        Dim frm As frmWebBrowserComoTrabaja = My.Forms.frmWebBrowserComoTrabaja
        frm.PARAMETRO_ARCHIVO_TXT = "http://ayuda.example/ayudas/gt/como trabaja/" & NombreTXT
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Shows any address in the modal browser form and disposes it on close.
    ''' </summary>
    Public Sub Navegar(ByVal URL As String)
        Dim frm As frmWebBrowser = My.Forms.frmWebBrowser
        frm.PARAMETRO_ARCHIVO_TXT = URL
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' With menu True (asked by the user) the dialog is always shown and errors are reported. With
    ''' menu False (startup) errors are silent and it is shown only for a newer version.
    ''' </summary>
    Public Sub MostrarDialogoActualizacionDisponible(ByVal menu As Boolean)

        VERSION_GT_MAS_RECIENTE = ""
        Dim resumen() As String = New String() {}
        Dim fechaVersion As Date = Nothing

        Try

            Dim ws As New wsVERSIONES.VERSIONES
            ws.Url = ZenlaNix.oConfiguracionLocal.wsVERSION
            ws.Timeout = 5000

            VERSION_GT_MAS_RECIENTE = ws.VersionGT()

            ' System.Version compares numerically by component, so "2.10.0" is newer than "2.9.5".
            ' An empty or malformed version text throws and ends in the Catch.
            If New System.Version(Application.ProductVersion) < New System.Version(VERSION_GT_MAS_RECIENTE) Then
                fechaVersion = ws.FechaVersionGT()
                resumen = ws.ResumenVersionGTPreciso(Application.ProductVersion)
            Else
                ' Gives two elements; the second stays Nothing and adds a blank line to the
                ' details.
                ReDim Preserve resumen(1)
                resumen(0) = "No existe una actualización disponible. El sistema está al día."
            End If

            ws = Nothing

            Dim mostrar As Boolean
            If menu Then
                mostrar = True
            ElseIf New System.Version(Application.ProductVersion) < New System.Version(VERSION_GT_MAS_RECIENTE) Then
                ' With "always inform" on, the dialog is shown every time. Otherwise it is shown
                ' only for a version newer than the last one acknowledged: informed "3.1" against
                ' latest "3.2" shows it, and "3.2" against "3.2" does not.
                If ZenlaNix.oConfiguracionLocal.INFORMAR_ACTUALIZACION_DISPONIBLE Then
                    mostrar = True
                ElseIf ZenlaNix.oConfiguracionLocal.VERSION_ACTUALIZACION_INFORMADA = "" OrElse New System.Version(ZenlaNix.oConfiguracionLocal.VERSION_ACTUALIZACION_INFORMADA) < New System.Version(VERSION_GT_MAS_RECIENTE) Then
                    mostrar = True
                Else
                    mostrar = False
                End If
            Else
                mostrar = False
            End If

            If mostrar Then
                Dim frm As frmNuevaVersion = My.Forms.frmNuevaVersion
                frm.txtVersion.Text = "Versión más reciente: " & VERSION_GT_MAS_RECIENTE & vbCrLf
                ' With no update, fechaVersion stays at Date's default value, and that is what the
                ' date line shows when opened from the menu.
                frm.txtFecha.Text = "Fecha: " & Format(fechaVersion, "dd/MM/yyyy")
                frm.chkMostrarSiempre.Checked = ZenlaNix.oConfiguracionLocal.INFORMAR_ACTUALIZACION_DISPONIBLE
                For i As Integer = 0 To resumen.Length - 1
                    frm.txtDetalles.Text = frm.txtDetalles.Text & resumen(i) & vbCrLf
                Next
                frm.ShowDialog()
                ' The checkbox is saved and the version is marked as acknowledged, so the next
                ' startup stays quiet about it unless the box was checked.
                ZenlaNix.oConfiguracionLocal.INFORMAR_ACTUALIZACION_DISPONIBLE = frm.chkMostrarSiempre.Checked
                ZenlaNix.oConfiguracionLocal.VERSION_ACTUALIZACION_INFORMADA = VERSION_GT_MAS_RECIENTE
                ZenlaNix.oConfiguracionLocal.Grabar()
                frm.Dispose()
                frm = Nothing
            End If

        Catch ex As Exception
            ' Startup calls swallow the error, so a missing connection never blocks the program.
            If menu Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudo obtener datos de la versión más reciente.", "Mostrar la versión más reciente.", ex, Nothing)
            End If
        End Try

    End Sub

End Module
