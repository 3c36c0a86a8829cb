Imports Xunit

' What Sub Main does behind the licence check, through the program's own code: the database is
' created by frmBase_datos_crear against the SQL Server stand-in (127.0.0.1:1433), then the schema
' update (VERSION.ACTUALIZA_BASE_DATOS), the login (frmLogin), a company picked in frmBuscar_cuit,
' the company settings, and the menu that Main runs: frmMenu for the central database, frmPV_Menu
' for a branch one, each opening one of its screens. The dialogs the program shows are answered
' by Respondedor, as a user would.
<Collection("mDB")>
Public Class StartupChainTests

    ''' <summary>
    ''' Answers the modal dialogs that appear while a step runs: message boxes with their first
    ''' choice (Yes/OK), the login with SUPERVISOR and no password (a new database's user), the
    ''' company search with its first row; any other modal screen is noted and closed.
    ''' </summary>
    Private Class Respondedor
        Implements IDisposable
        Public ReadOnly Vistos As New List(Of String)
        Public ReadOnly Mensajes As New List(Of String)
        Private WithEvents Reloj As New Timer With {.Interval = 150}

        Public Sub New()
            Reloj.Start()
        End Sub

        Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If Not f.Visible OrElse Not f.Modal Then Continue For
                Vistos.Add(f.GetType().Name)
                If f.GetType().Name.Contains("MessageBox") Then
                    Mensajes.Add(String.Join(" ", f.Controls.Cast(Of Control)().Select(Function(c) c.Text)) & f.Text)
                    f.DialogResult = DialogResult.Yes
                ElseIf f.GetType().Name = "frmLogin" Then
                    Dim aceptar = f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Aceptar")
                    aceptar.PerformClick()
                ElseIf TypeOf f Is GALBERIX.frmBuscar_cuit Then
                    Dim buscar = CType(f, GALBERIX.frmBuscar_cuit)
                    buscar.dg.CurrentCell = buscar.dg.Rows(0).Cells(buscar.dg.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Visible).Index)
                    buscar.cmdAceptar.PerformClick()
                Else
                    f.Close()
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Reloj.Dispose()
        End Sub
    End Class

    ''' <summary>The station's data folder and configuration, as Main sets them before the licence check.</summary>
    Private Shared Sub Estacion()
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "gt-startup-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        ZenlaNix.oConfiguracionPATHs.Init()
        ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL = carpeta
        ZenlaNix.oConfiguracionLocal.Init()
        ' The menu opens a browser on the version notes when this is older than 0099.
        ZenlaNix.oConfiguracionLocal.NOVEDADES_VERSION = "0099"
    End Sub

    ''' <summary>
    ''' Creates the database with the program's form, as frmBase_datos does on a first start, then
    ''' runs Main's steps up to the company settings. Returns the company chosen.
    ''' </summary>
    Private Shared Function ArranqueHastaLaEmpresa(numeroLocal As Integer, respondedor As Respondedor) As Integer
        Estacion()
        Dim nombre = "GTARRANQUE" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        Using crear As New GALBERIX.frmBase_datos_crear()
            crear.Show()
            crear.txtFolder.Text = IO.Path.Combine(IO.Path.GetTempPath(), nombre)
            crear.txtNombreServidor.Text = "127.0.0.1"
            crear.txtNombreInstancia.Text = ""
            crear.txtLogin_name.Text = "sa"
            crear.txtPassword.Text = "gt"
            crear.txtNombre_base_datos.Text = nombre
            crear.txtNumero_local.Value = numeroLocal
            crear.cmdIniciar.PerformClick()
            Assert.False(crear.cancelado)
        End Using
        Assert.Equal(nombre, ZenlaNix.oConfiguracionLocal.NOMBRE_BASE_DATOS)

        ' Main, after the licence check.
        Fenix_Datos_GT.mDB.ParametrosConexionBaseDatos(ZenlaNix.oConfiguracionLocal.SERVIDOR_SQLSERVER, ZenlaNix.oConfiguracionLocal.INSTANCIA_SQLSERVER, ZenlaNix.oConfiguracionLocal.LOGIN_NAME_SQLSERVER, ZenlaNix.oConfiguracionLocal.PASSWORD_SQLSERVER, ZenlaNix.oConfiguracionLocal.NOMBRE_BASE_DATOS)
        GALBERIX.VERSION.ACTUALIZA_BASE_DATOS()
        Assert.Equal(Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.SELECT_VERSION())
        Assert.True(Fenix_Seguridad_SQLServer_GT.oSeguridad.Login("SUPERVISOR"))
        Assert.Equal("SUPERVISOR", Fenix_Datos_GT.mDB.USUARIO)
        Assert.Equal(numeroLocal, CInt(Fenix_Datos_GT.oGT_META_DATOS.SELECT_NUMERO_LOCAL()))

        ' The company, then the search Main shows when none is configured.
        Dim registro As Integer
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                registro = Fenix_Datos_GT.oTABLA_CUITS.INSERT(trs, "EMPRESA DE PRUEBA SA", Fenix_Datos_GT.mTiposGeneral.TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO, Fenix_Datos_GT.mTiposGeneral.TiposRegimenIngresosBrutosENUM.IngresosBrutosMisiones, "30-71234567-1", "", "", Today, "", "", "", "CALLE", "1", "", "", "", "", "", "POSADAS", "3300", 14, Fenix_Datos_GT.mTiposGeneral.TiposPersonaEnum.Juridica, "", "", "", "", "", "", "", "", "", Nothing)
                trs.Commit()
            End Using
        End Using
        Using buscar As New GALBERIX.frmBuscar_cuit()
            buscar.ShowDialog()
            Assert.False(buscar.CANCELADO)
            Assert.Equal(registro, buscar.PARAMETRO_REGISTRO)
            ZenlaNix.oConfiguracionLocal.CUIT = Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(buscar.PARAMETRO_REGISTRO)
            ZenlaNix.oConfiguracionLocal.REGISTRO_CUIT = buscar.PARAMETRO_REGISTRO
            ZenlaNix.oConfiguracionLocal.Grabar()
        End Using
        Fenix_Datos_GT.mDB.REGISTRO_CUIT = ZenlaNix.oConfiguracionLocal.REGISTRO_CUIT
        ZenlaNix.oConfiguracionLocalEmpresa.Init(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        Return registro
    End Function

    <Fact>
    Public Sub Detras_de_la_licencia_una_base_central_llega_a_frmMenu_y_abre_una_pantalla()
        Using respondedor As New Respondedor()
            ArranqueHastaLaEmpresa(0, respondedor)

            ' A database one step behind is brought up by that step alone, which leaves its history row.
            Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using trs = cn.BeginTransaction()
                    Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, 1473, Today)
                    trs.Commit()
                End Using
                GALBERIX.VERSION.ACTUALIZA_BASE_DATOS()
                Assert.Equal(1474, Fenix_Datos_GT.oVERSION.SELECT_VERSION())
                Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM VERSION_HISTORIAL WHERE VERSION = 1474", cn)
                    Assert.Equal(1, CInt(cmd.ExecuteScalar()))
                End Using
            End Using

            Using menu As New GALBERIX.frmMenu()
                menu.Show()
                Application.DoEvents()
                Assert.Equal("EMPRESA DE PRUEBA SA", menu.EmpresaToolStripStatusLabel.Text)
                Assert.Equal("SUPERVISOR", menu.UsuarioToolStripStatusLabel.Text)
                Assert.Equal("&Archivos", menu.MenuPrincipalStrip.Items(0).Text)
                Assert.True(CType(menu.MenuPrincipalStrip.Items(0), ToolStripMenuItem).DropDownItems.Count > 5)

                ' Herramientas > Fingerprint opens the licence help screen.
                menu.HerramientasFingerprintToolStripMenuItem1.PerformClick()
                Assert.Contains("frmAyudaFingerprint", respondedor.Vistos)
                menu.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Detras_de_la_licencia_una_base_de_sucursal_llega_a_frmPV_Menu_y_abre_una_pantalla()
        Using respondedor As New Respondedor()
            ArranqueHastaLaEmpresa(1, respondedor)

            ' Main: a branch database (local number other than 0) opens the point-of-sale menu
            ' with the central movements entry hidden.
            Using pv As New GALBERIX.frmPV_Menu()
                pv.MovimientosGTCentralToolStripMenuItem.Visible = False
                pv.Show()
                Application.DoEvents()
                Assert.True(pv.TransmitirServidorCentralToolStripMenuItem6.Available)
                Assert.False(pv.MovimientosGTCentralToolStripMenuItem.Available)

                ' Herramientas > Terminal de consulta de precios.
                pv.HerramientasTerminalDeConsultaDePreciosToolStripMenuItem.PerformClick()
                Assert.Contains("frmTerminalConsultaPrecios", respondedor.Vistos)
                pv.Close()
            End Using
        End Using
    End Sub

End Class
