' Tests of the data layer's core (009, Fenix_Datos_GT): connection settings, CUIT/CBU checks, periods and rounding,
' the licence dates, and against the SQL Server stand-in (127.0.0.1:1433) the version tables, the company lookup and
' the permission check.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Xunit

''' <summary>
''' Both test classes in this file join the xUnit collection "mDB", so their tests run one at a
''' time. mDB keeps the connection settings between calls: ParametrosConexionBaseDatos sets them and
''' every later CADENA_CONEXION_SQLSERVER reads them. Tests that ran in parallel would overwrite
''' each other's server and database.
''' </summary>
<Collection("mDB")>
Public Class DataCoreRulesTests

    <Fact>
    Public Sub Connection_string_uses_the_settings_server_and_sql_login_without_instance()
        ' The server is given with spaces around it and an instance name of SQLEXPRESS. The
        ' assertions show that only the trimmed server reaches DataSource, and that the login
        ' switches IntegratedSecurity off.
        mDB.ParametrosConexionBaseDatos(" 127.0.0.1,1433 ", "SQLEXPRESS", "sa", "clave", "GT_PRUEBA")
        ' Integer.MinValue as the timeout argument yields the default of 15 seconds, while an
        ' explicit 600 is passed through unchanged. SqlConnectionStringBuilder parses the result,
        ' so the assertions check the keys themselves rather than the text of the string.
        Dim csb As New SqlConnectionStringBuilder(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
        Assert.Equal("127.0.0.1,1433", csb.DataSource)
        Assert.Equal("GT_PRUEBA", csb.InitialCatalog)
        Assert.False(csb.IntegratedSecurity)
        Assert.Equal("sa", csb.UserID)
        Assert.Equal("clave", csb.Password)
        Assert.Equal(15, csb.ConnectTimeout)
        Assert.Equal(600, New SqlConnectionStringBuilder(mDB.CADENA_CONEXION_SQLSERVER(600)).ConnectTimeout)
        ' an empty database name keeps the one already set
        mDB.ParametrosConexionBaseDatos("127.0.0.1", "", "sa", "clave", "")
        ' The call with no argument also gives a usable string. These settings stay in mDB after
        ' this test ends, which is why the database class below sets its own in its constructor.
        Assert.Equal("GT_PRUEBA", New SqlConnectionStringBuilder(mDB.CADENA_CONEXION_SQLSERVER()).InitialCatalog)
    End Sub

    <Fact>
    Public Sub Cuit_check_digit_and_length_are_checked()
        ' With the dashes removed, the first ten digits times the usual CUIT weights
        ' 5,4,3,2,7,6,5,4,3,2 sum to 10+0+3+4+21+24+25+24+21+16 = 148. Then 148 mod 11 = 5 and 11
        ' − 5 = 6, so 6 is the only last digit accepted. The dashed and plain spellings pass
        ' alike, and the same number ending in 5 fails.
        Assert.True(mDB.CuitValido("20-12345678-6"))
        Assert.True(mDB.CuitValido("20123456786"))
        Assert.False(mDB.CuitValido("20-12345678-5"))
        ' Ten digits fail on length alone, and a letter among the digits fails even though the
        ' check digit is right.
        Assert.False(mDB.CuitValido("2012345678"))
        Assert.False(mDB.CuitValido("20-1234567A-6"))
        ' a remainder of 1 gives check digit 10, which no CUIT has
        Assert.False(mDB.CuitValido("20000000010"))
    End Sub

    <Fact>
    Public Sub Cbu_checks_both_blocks()
        ' A CBU is 22 digits in two blocks, each closed by its own check digit. In the first block
        ' the digits 2,8,5,0,5,9,0 times 7,1,3,9,7,1,3 sum to 81. Since 81 mod 10 = 1 and 10 − 1 =
        ' 9, the eighth digit must be 9. The next two lines break the first block and then only
        ' the last digit, so each block's check is exercised alone. The last line is one digit
        ' short.
        Assert.True(mDB.ValidaCBU("2850590940090418135201"))
        Assert.False(mDB.ValidaCBU("2850590840090418135201"))
        Assert.False(mDB.ValidaCBU("2850590940090418135202"))
        Assert.False(mDB.ValidaCBU("285059094009041813520"))
    End Sub

    <Fact>
    Public Sub Final_and_net_price_are_inverse()
        ' With a net of 100, the five amounts after it add 34.5, giving 134.5. CALCULA_PRECIO_NETO
        ' must then return exactly 100 from that final price, so the two calculations round-trip
        ' in Decimal with no drift.
        Dim final As Decimal = mDB.CALCULA_PRECIO_FINAL(100D, 21D, 10D, 2D, 1D, 0.5D)
        Assert.Equal(134.5D, final)
        Assert.Equal(100D, mDB.CALCULA_PRECIO_NETO(final, 21D, 10D, 2D, 1D, 0.5D))
    End Sub

    <Fact>
    Public Sub Periods_read_in_both_orders_and_rounding_is_half_away_from_zero()
        ' Periods are read both as yyyyMM and as MM/yyyy. A four-character string holds no month,
        ' and reading one throws ArgumentException instead of returning a default.
        Assert.Equal(2024, Fenix_Datos_GT.Module2.GetAnioPeriodo("202403"))
        Assert.Equal(3, Fenix_Datos_GT.Module2.GetMesPeriodo("202403"))
        Assert.Equal(2024, Fenix_Datos_GT.Module2.GetAnioPeriodo("03/2024"))
        Assert.Equal(3, Fenix_Datos_GT.Module2.GetMesPeriodo("03/2024"))
        Assert.Throws(Of ArgumentException)(Function() Fenix_Datos_GT.Module2.GetMesPeriodo("2024"))
        ' Decimal's Math.Round defaults to banker's rounding, which would give 2 here. Redondeo
        ' gives 3 and −3 instead. Because 1.005 is exact in Decimal, the 1.01 result tests the
        ' midpoint rule rather than a binary fraction.
        Assert.Equal(3D, Fenix_Datos_GT.Module2.Redondeo(2.5D, 0))
        Assert.Equal(-3D, Fenix_Datos_GT.Module2.Redondeo(-2.5D, 0))
        Assert.Equal(1.01D, Fenix_Datos_GT.Module2.Redondeo(1.005D, 2))
    End Sub

    <Fact>
    Public Sub Without_a_licence_date_every_date_is_past_the_licence()
        ' With no control type and the minimum date, even today counts as past the licence.
        oDatosLicencia.TIPO_CONTOL_LICENCIA = ""
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
        Assert.True(oDatosLicencia.LICENCIA_VENCIDA(Today))
        oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY"
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = New Date(2030, 1, 31)
        ' On the expiry day itself, even at 18:00, the licence still holds; the next day it has
        ' run out. The comparison is therefore by whole day, not by the time of day.
        Assert.False(oDatosLicencia.LICENCIA_VENCIDA(New Date(2030, 1, 31, 18, 0, 0)))
        Assert.True(oDatosLicencia.LICENCIA_VENCIDA(New Date(2030, 2, 1)))
        ' the constant-date licence has no date, so choosing it never extends anything
        oDatosLicencia.TIPO_CONTOL_LICENCIA = "CONSTANTE"
        Assert.True(oDatosLicencia.LICENCIA_VENCIDA(Today))
        ' oDatosLicencia is shared by every test of the collection, so its type and date are put
        ' back to the empty state the first case started from.
        oDatosLicencia.TIPO_CONTOL_LICENCIA = ""
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub Spellings_of_one_kind_share_its_value()
        ' Each pair is two names for one numeric value. Code that saves under one name and
        ' compares under the other relies on them staying equal.
        Assert.Equal(CInt(mTiposGeneral.KeyPressedENUM.DECIMALES), CInt(mTiposGeneral.KeyPressedENUM.NUMEROS_DECIMALES))
        Assert.Equal(CInt(mTiposGeneral.KeyPressedENUM.ENTEROS), CInt(mTiposGeneral.KeyPressedENUM.NUMEROS_ENTEROS))
        Assert.Equal(1001, CInt(mTiposGeneral.TiposComprobanteENUM.COMPROBANTE_1001))
        ' The local currency global must match the PESOS member, because lookups such as the
        ' currency sign and rate are made with MONEDA_LOCAL.
        Assert.Equal(CInt(mTiposGeneral.TiposMonedaENUM.PESOS), CInt(mVariablesGlobales.MONEDA_LOCAL))
        Assert.Equal(1, CInt(mTiposGeneral.TiposDocumentoENUM.CUIT))
    End Sub

    ''' <summary>Codes that one screen saves under one name and another reads back under another name.</summary>
    <Fact>
    Public Sub Codes_saved_under_one_name_are_found_under_the_other()
        ' a customer's current-account sales are saved with TiposCondicionVentaENUM and summed with CondicionVentaENUM
        Assert.Equal(CInt(mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE), CInt(mTiposGeneral.CondicionVentaENUM.Cuenta_corriente))
        ' the company's IVA condition is stored as RESPONSABLE_INSCRIPTO and tested as RESPONSABLE_INCRIPTO_1
        Assert.Equal(CInt(mTiposGeneral.TiposCondicionIVAEmpresasENUM.RESPONSABLE_INSCRIPTO), CInt(mTiposGeneral.TiposCondicionIVAEmpresasENUM.RESPONSABLE_INCRIPTO_1))
        ' a stock transaction's entry in ASIENTOS_STOCK must not read as a sales or purchase document's
        Dim documentos = [Enum].GetValues(GetType(mTiposGeneral.TiposMovimientoStockENUM)).Cast(Of Integer)()
        ' STOCK_INICIAL comes from TiposMovimientosStockENUM (plural), while the values searched
        ' come from TiposMovimientoStockENUM. The next line also requires that no two members of
        ' the latter share a value, so each document kind reads back as exactly one member.
        Assert.DoesNotContain(CInt(mTiposGeneral.TiposMovimientosStockENUM.STOCK_INICIAL), documentos)
        Assert.Equal(documentos.Count, documentos.Distinct().Count)
        ' the harvest-crew payment order: chosen as CUADRILLA, saved as SERVICIO_DE_COSECHA_AGRICOLA, printed as CUADRILLEROS
        Assert.Equal(CInt(mTiposGeneral.TiposFormaEmisionOrdenPagoENUM.SERVICIO_DE_COSECHA_AGRICOLA), CInt(mTiposGeneral.TiposFormaEmisionOrdenPagoENUM.CUADRILLA))
        ' CUADRILLA and CUADRILLEROS both equal SERVICIO_DE_COSECHA_AGRICOLA, but differ from
        ' PROVEEDORES, so a crew order is never printed as a supplier's.
        Assert.Equal(CInt(mTiposGeneral.TiposFormaEmisionOrdenPagoENUM.SERVICIO_DE_COSECHA_AGRICOLA), CInt(mTiposGeneral.TiposFormaEmisionOrdenPagoENUM.CUADRILLEROS))
        Assert.NotEqual(CInt(mTiposGeneral.TiposFormaEmisionOrdenPagoENUM.PROVEEDORES), CInt(mTiposGeneral.TiposFormaEmisionOrdenPagoENUM.CUADRILLEROS))
        ' the internal-taxes row of a sale is one kind for every screen that writes it, and a perception another
        Assert.Equal(CInt(mTiposGeneral.TiposTipoDeterminacionImpuestosENUM.IMPORTE_FIJO), CInt(mTiposGeneral.TiposDeterminacionImpuestoENUM.DeterminacionPorTipoValor))
        ' TiposDeterminacionImpuestos is referenced without the mTiposGeneral prefix. The check
        ' ties the value from the imported namespace to IMPORTE_FIJO as well.
        Assert.Equal(CInt(mTiposGeneral.TiposTipoDeterminacionImpuestosENUM.IMPORTE_FIJO), CInt(TiposDeterminacionImpuestos.Impuestos_liquidos))
        Assert.Equal(CInt(mTiposGeneral.TiposTipoDeterminacionImpuestosENUM.IMPORTE_FIJO), CInt(mTiposGeneral.TiposDeterminacionEnum.Automática))
        Assert.Equal(CInt(mTiposGeneral.TiposTipoDeterminacionImpuestosENUM.PORCENTAJE_SOBRE_BASE_IMPONIBLE), CInt(mTiposGeneral.TiposDeterminacionImpuestoENUM.DeterminacionPercenpcion))
        Assert.NotEqual(CInt(mTiposGeneral.TiposTipoDeterminacionImpuestosENUM.IMPORTE_FIJO), CInt(mTiposGeneral.TiposTipoDeterminacionImpuestosENUM.PORCENTAJE_SOBRE_BASE_IMPONIBLE))
        ' taxes of TABLA_IMPUESTOS_VENTAS are row kind 4, the one whose description is read back by its code
        Assert.Equal(4, CInt(mTiposGeneral.TiposImpuestosDeterminacionENUM.TablaImpuestosVentas))
        ' The enum of the current-account combos must use the same 4, or the description lookup by
        ' code would read another row kind.
        Assert.Equal(4, CInt(TiposDeterminaciones_CuentasCorrientes.COMBOS_MANUALES_TABLA_IMPUESTOS_VENTAS))
    End Sub

End Class

''' <summary>
''' Runs against the SQL Server stand-in: a fresh database is made through oSQLServerManagement
''' and the data layer's own CREATE methods.
''' </summary>
<Collection("mDB")>
Public Class DataCoreDatabaseTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for every test, so each test gets its own database: GT_DATOS_
    ''' followed by the first 8 of the Guid's 32 hex digits, in upper case.
    ''' </summary>
    Private ReadOnly base As String = "GT_DATOS_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    ''' <summary>
    ''' The comma is SQL Server's syntax for a TCP port in Data Source. No instance name is used.
    ''' </summary>
    Private Const SERVIDOR As String = "127.0.0.1,1433"

    Public Sub New()
        ' The database must not exist before creation, which guards against the 8-character name
        ' colliding with one left by another run.
        Assert.False(oSQLServerManagement.EXISTE_DATABASE(SERVIDOR, "", base, "sa", "standin"))
        oSQLServerManagement.CREATE_DATABASE(SERVIDOR, "", base, "", "sa", "standin")
        Assert.True(oSQLServerManagement.EXISTE_DATABASE(SERVIDOR, "", base, "sa", "standin"))
        ' mDB must point at the new database before EnTransaccion runs, because EnTransaccion
        ' builds its connection string from mDB.
        mDB.ParametrosConexionBaseDatos(SERVIDOR, "", "sa", "standin", base)
        ' All the tables are created in one transaction. If any CREATE throws, Commit is never
        ' reached and closing the connection rolls back the whole lot.
        EnTransaccion(Sub(trs)
                          oGT_TABLAS.CREATE(trs)
                          oVERSION.CREATE_VERSION(trs)
                          oVERSION.CREATE_VERSION_HISTORIAL(trs)
                          oTABLA_CUITS.CREATE(trs)
                          oSEGURIDAD_GRUPOS.CREATE(trs)
                          oSEGURIDAD_PERMISOS.CREATE(trs)
                          oSEGURIDAD_USUARIOS.CREATE(trs)
                          oSEGURIDAD_USUARIOS_GRUPOS.CREATE(trs)
                          oSEGURIDAD_MODULOS.CREATE(trs)
                      End Sub)
    End Sub

    ''' <summary>
    ''' Each call opens its own connection with the default timeout, runs the action inside a new
    ''' transaction and commits it. On an exception Commit is skipped and the Using block closes the
    ''' connection, which rolls back the pending transaction.
    ''' </summary>
    Private Shared Sub EnTransaccion(ByVal accion As Action(Of SqlTransaction))
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            accion(trs)
            trs.Commit()
        End Using
    End Sub

    <Fact>
    Public Sub Database_version_starts_empty_and_follows_the_steps()
        ' A database fresh from CREATE_VERSION reports version 0.
        Assert.Equal(0, oVERSION.SELECT_VERSION())
        EnTransaccion(Sub(trs)
                          oVERSION.UPDATE_VERSION(trs, 1400, New Date(2023, 1, 1))
                          oVERSION.INSERT_HISTORIAL_VERSION(trs, 1400, "1.0", New Date(2023, 1, 1), "")
                      End Sub)
        Assert.Equal(1400, oVERSION.SELECT_VERSION())
        ' Main refuses to go on while the database is older than the executable
        Assert.True(oVERSION.SELECT_VERSION() < oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE)
        ' Raising the stored number to the source's constant ends the "older than the executable"
        ' condition the previous assertion held.
        EnTransaccion(Sub(trs) oVERSION.UPDATE_VERSION(trs, oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE))
        Assert.False(oVERSION.SELECT_VERSION() < oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE)
        ' a table's step version: none recorded reads 0, and UPDATE records a table it did not know
        EnTransaccion(Sub(trs)
                          ' The reads pass the same transaction, so they see the UPDATE before it
                          ' is committed. A separate connection could block on its locks instead.
                          Assert.Equal(0, oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS"))
                          oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", 1473, New Date(2025, 2, 10))
                          Assert.Equal(1473, oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS"))
                          Assert.True(oGT_TABLAS.EXISTE(trs, "TABLA_CUITS"))
                      End Sub)
    End Sub

    <Fact>
    Public Sub Company_is_found_by_cuit_and_its_settings_are_read()
        ' The new database holds no companies. The row below is inserted on a plain connection
        ' without a transaction, so it is committed at once and the lookup methods can see it.
        Assert.Equal(0, oTABLA_CUITS.SELECT_COUNT())
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using cmd As New SqlCommand("INSERT INTO TABLA_CUITS (REGISTRO, CUIT, NOMBRE, CALLE, NUMERO_CASA, CP, LOCALIDAD, DECIMALES_PRECIO, CONDICION_IVA) VALUES (7, '20-12345678-6', 'EMPRESA SA', 'SAN MARTIN', '123', '3300', 'POSADAS', 3, @CONDICION_IVA)", cn)
                ' Passing a Byte makes AddWithValue send a tinyint. VB is case-insensitive, so
                ' TiposCondicionIvaEmpresasENUM is the same enum as the IVA spelling used above.
                cmd.Parameters.AddWithValue("@CONDICION_IVA", CByte(mTiposGeneral.TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO))
                cmd.ExecuteNonQuery()
            End Using
        End Using
        ' The stored CUIT has dashes, yet both the plain and the dashed form find register 7. A
        ' CUIT that is not stored returns 0 rather than throwing.
        Assert.Equal(7, oTABLA_CUITS.SELECT_REGISTRO_CUIT("20123456786"))
        Assert.Equal(7, oTABLA_CUITS.SELECT_REGISTRO_CUIT("20-12345678-6"))
        Assert.Equal(0, oTABLA_CUITS.SELECT_REGISTRO_CUIT("30-11111111-8"))
        Assert.True(oTABLA_CUITS.EXISTE(7))
        Assert.False(oTABLA_CUITS.EXISTE(8))
        Assert.Equal("EMPRESA SA", oTABLA_CUITS.SELECT_NOMBRE(7))
        Assert.Equal(3, oTABLA_CUITS.SELECT_DECIMALES_PRECIO(7))
        ' a column the row leaves out takes the table's default: 2 decimals
        Assert.Equal(2, oTABLA_CUITS.SELECT_DECIMALES_CANTIDAD(7))
        ' The address is built as street, house number, " - ", postal code and locality, from the
        ' columns inserted above.
        Assert.Equal("SAN MARTIN 123 - 3300 POSADAS", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(7))
        Assert.Equal(mTiposGeneral.TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO, CType(oTABLA_CUITS.SELECT_CONDICION_IVA(7), mTiposGeneral.TiposCondicionIvaEmpresasENUM))
        ' A company with no certificate stored reads back as Nothing.
        Assert.Null(oTABLA_CUITS.SELECT_FE_CERTIFICADO_X509(7))
        oTABLA_CUITS.UPDATE_MAIL_ESTUDIO_CONTABLE(7, "estudio@example.com")
        Assert.Equal("estudio@example.com", oTABLA_CUITS.SELECT_MAIL_ESTUDIO_CONTABLE(7))
    End Sub

    <Fact>
    Public Sub Supervisor_may_do_everything_and_other_users_only_what_their_groups_may()
        ' The test inserts none of these rows, so the supervisor user, its group and the module
        ' row all come from the security CREATE calls in the constructor. The user is found even
        ' when written in lower case.
        Assert.True(oSEGURIDAD_USUARIOS.EXISTE_SEGURIDAD_USUARIOS("supervisor"))
        Assert.True(oSEGURIDAD_USUARIOS_GRUPOS.EXISTE("SUPERVISOR", "SUPERVISORES"))
        Assert.True(oSEGURIDAD_MODULOS.EXISTE("GESTION", "ARCHIVOS", "VENDEDORES"))
        Assert.True(oSEGURIDAD_PERMISOS.IMPRIMIR("SUPERVISOR", "GESTION", "ARCHIVOS", "VENDEDORES"))
        EnTransaccion(Sub(trs)
                          ' The user, the group and the membership are inserted in that order
                          ' inside one transaction. The membership row names both of the others.
                          Using cmd As New SqlCommand("INSERT INTO SEGURIDAD_USUARIOS (USUARIO, NOMBRE, PASSWORD, PROTEGIDO) VALUES ('CAJERO', 'Juan Cajero', '', 0); ", trs.Connection, trs)
                              cmd.ExecuteNonQuery()
                          End Using
                          Using cmd As New SqlCommand("INSERT INTO SEGURIDAD_GRUPOS (GRUPO) VALUES ('CAJEROS')", trs.Connection, trs)
                              cmd.ExecuteNonQuery()
                          End Using
                          Using cmd As New SqlCommand("INSERT INTO SEGURIDAD_USUARIOS_GRUPOS (USUARIO, GRUPO) VALUES ('CAJERO', 'CAJEROS')", trs.Connection, trs)
                              cmd.ExecuteNonQuery()
                          End Using
                          ' The two rows differ only in the last flag: True for VENDEDORES, False
                          ' for CAJAS. The IMPRIMIR results below follow that flag.
                          oSEGURIDAD_PERMISOS.UPDATE(trs, "CAJEROS", "GESTION", "ARCHIVOS", "VENDEDORES", True, False, False, False, True)
                          oSEGURIDAD_PERMISOS.UPDATE(trs, "CAJEROS", "GESTION", "ARCHIVOS", "CAJAS", True, False, False, False, False)
                      End Sub)
        ' the user name is matched as the security library stores it (trimmed, upper case)
        Assert.True(oSEGURIDAD_PERMISOS.IMPRIMIR(" cajero", "GESTION", "ARCHIVOS", "VENDEDORES"))
        ' CAJAS has a permission row for the group, but with the last flag False. ALMACENES has no
        ' row at all. Both read as not allowed.
        Assert.False(oSEGURIDAD_PERMISOS.IMPRIMIR("cajero", "GESTION", "ARCHIVOS", "CAJAS"))
        Assert.False(oSEGURIDAD_PERMISOS.IMPRIMIR("cajero", "GESTION", "ARCHIVOS", "ALMACENES"))
        Assert.False(oSEGURIDAD_USUARIOS_GRUPOS.EXISTE("CAJERO", "SUPERVISORES"))
        Assert.Equal("Juan Cajero", oSEGURIDAD_USUARIOS.SELECT_SEGURIDAD_USUARIOS_NOMBRE("CAJERO"))
    End Sub


    ''' <summary>Every lookup and settings table of the part is created, with its fixed rows, as frmBase_datos_crear does.</summary>
    <Fact>
    Public Sub Lookup_tables_are_created_with_their_fixed_rows()
        EnTransaccion(Sub(trs)
                          ' Every exported type whose name starts with oTIPOS_ is created through
                          ' reflection. The shared CREATE(SqlTransaction) is used if present, else
                          ' CREATE_TIPOS_DOCUMENTO, and types with neither are skipped. Invoke
                          ' gets Nothing as its target, so only shared members can be called this
                          ' way.
                          For Each tipo As Type In GetType(mDB).Assembly.GetExportedTypes().Where(Function(t) t.Name.StartsWith("oTIPOS_"))
                              Dim crear = If(tipo.GetMethod("CREATE", New Type() {GetType(SqlTransaction)}), tipo.GetMethod("CREATE_TIPOS_DOCUMENTO"))
                              If crear IsNot Nothing Then crear.Invoke(Nothing, New Object() {trs})
                          Next
                          oTABLA_CONSTANTES.CREATE(trs)
                          oTABLA_LOCALES.CREATE(trs)
                          ' The 3 passed here is the local number that SELECT_NUMERO_LOCAL reads
                          ' back below.
                          oGT_META_DATOS.CREATE(trs, 3)
                          oGT_MODULOS_HABILITADOS.CREATE(trs)
                          oGT_DATAGRIDVIEWS.CREATE(trs)
                      End Sub)
        Assert.Equal(1S, oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(mTiposGeneral.TiposComprobanteENUM.FacturaA))
        Assert.Equal("A", oTIPOS_COMPROBANTE.SELECT_LETRA(mTiposGeneral.TiposComprobanteENUM.FacturaA))
        ' The sign comes back as a Short, −1 for a credit note. FacturaA discriminates IVA and
        ' FacturaB does not.
        Assert.Equal(-1S, oTIPOS_COMPROBANTE.SELECT_SIGNO(mTiposGeneral.TiposComprobanteENUM.NotaCreditoB))
        Assert.True(oTIPOS_COMPROBANTE.SELECT_DISCRIMINA_IVA(mTiposGeneral.TiposComprobanteENUM.FacturaA))
        Assert.False(oTIPOS_COMPROBANTE.SELECT_DISCRIMINA_IVA(mTiposGeneral.TiposComprobanteENUM.FacturaB))
        ' the internal voucher has no AFIP code, and an AFIP code maps back to the electronic voucher first
        Assert.Equal(Short.MinValue, oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(mTiposGeneral.TiposComprobanteENUM.COMPROBANTE_1001))
        Assert.Equal(CShort(mTiposGeneral.TiposComprobanteENUM.Factura_electronica_A), oTIPOS_COMPROBANTE.SELECT_TIPO(1))
        Assert.False(oTIPOS_COMPROBANTE.EXISTE_TIPO_AFIP(999))
        ' The IVA percentage is a Single (21.0F), while the rate lookup for the local currency
        ' returns a Decimal.
        Assert.Equal(21.0F, oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21))
        Assert.Equal(CByte(mTiposGeneral.TiposPorcentajeIvaENUM.IVA_10_5), oTIPOS_PORCENTAJE_IVA.SELECT_TIPO(4))
        Assert.Equal(80S, oTIPOS_DOCUMENTO.SELECT_TIPO_AFIP(mTiposGeneral.TiposDocumentoENUM.CUIT))
        Assert.Equal("$", oTIPOS_MONEDA.SELECT_SIGNO(mVariablesGlobales.MONEDA_LOCAL))
        Assert.Equal(1D, oTIPOS_MONEDA.SELECT_COTIZACION(mVariablesGlobales.MONEDA_LOCAL))
        ' The code for 19 is looked up first, and that code's name is then read back.
        Assert.Equal("MISIONES", oTIPOS_PROVINCIA.SELECT_NOMBRE(oTIPOS_PROVINCIA.SELECT_CODIGO(19)))
        Assert.Equal("", oTIPOS_WEBSERVICES.SELECT_URLWSFEV1(mTiposGeneral.TiposWebServicesEnum.NINGUNO))
        Assert.Equal("EFECTIVO", oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(mTiposGeneral.TiposMedioPagoENUM.Efectivo))
        Assert.Equal(3, oGT_META_DATOS.SELECT_NUMERO_LOCAL())
        Assert.True(oGT_MODULOS_HABILITADOS.TESORERIA)
        Assert.False(oGT_MODULOS_HABILITADOS.YERBA_MATE)
        ' This amount is one of the fixed rows that oTABLA_CONSTANTES.CREATE writes.
        Assert.Equal(46360D, oTABLA_CONSTANTES.SELECT_IMPORTE_MAXIMO_EFECTIVO())
        ' the customers' IVA conditions are read by the program's statements from TIPOS_CONDICION_IVA_CLIENTES
        Assert.Equal("RI", oTIPOS_CONDICION_IVA_CLIENTE.SELECT_DESCRIPCION_CORTA(mTiposGeneral.TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO))
        ' A raw query with no transaction confirms the table name TIPOS_CONDICION_IVA_CLIENTES and
        ' its short text, apart from the oTIPOS_ member.
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlCommand("SELECT DESCRIPCION_CORTA FROM TIPOS_CONDICION_IVA_CLIENTES WHERE TIPO = 5", cn)
                Assert.Equal("CF", cmd.ExecuteScalar())
            End Using
        End Using
        Assert.Equal("CUENTA CORRIENTE", oTIPOS_CONDICION_VENTA.SELECT_DESCRIPCION(mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE))
    End Sub


    ''' <summary>A line whose date holds Nothing (Date.MinValue) is saved with that column NULL; a real date is kept.</summary>
    <Fact>
    Public Sub Lines_of_a_document_save_an_unset_date_as_null()
        ' mDB.REGISTRO_CUIT is the company that the INSERT below writes under, and the query later
        ' filters on the same 7.
        mDB.REGISTRO_CUIT = 7
        EnTransaccion(Sub(trs)
                          oVENTAS_PEDIDOS.CREATE(trs)
                          oVENTAS_PEDIDOS_ITEMS.CREATE(trs)
                          oVENTAS_PEDIDOS_IMPUESTOS.CREATE(trs)
                      End Sub)
        Dim ds As New DataSetVENTAS_PEDIDOS
        ' The array infers Date, so Nothing becomes the default Date value. The first line
        ' therefore carries the unset date and the second a real one.
        For Each fecha In {Nothing, New Date(2024, 5, 2)}
            Dim item = ds.VENTAS_PEDIDOS_ITEMS.NewVENTAS_PEDIDOS_ITEMSRow
            item.CODIGO = "100"
            item.CANTIDAD = 1D
            item.FECHA_PRECIO_COMPRA = fecha
            ds.VENTAS_PEDIDOS_ITEMS.AddVENTAS_PEDIDOS_ITEMSRow(item)
        Next
        Dim registro As Integer
        EnTransaccion(Sub(trs)
                          ' INSERT writes the header and the lines of ds in one transaction and
                          ' returns the header's register, which the query then reads by.
                          registro = oVENTAS_PEDIDOS.INSERT(trs, New Date(2024, 5, 1), 1, 1, 10, 5, 96, "0", "CLIENTE", "", "", "", "", "", "", 14, "", 1, 1,
                                                            Nothing, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 1, 1D, "", Integer.MinValue, Nothing, Nothing, Nothing, Nothing, False, ds)
                      End Sub)
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' Ordering by RENGLON returns the lines in the order they were added, so the first is
            ' the unset date.
            Using cmd As New SqlCommand("SELECT FECHA_PRECIO_COMPRA FROM VENTAS_PEDIDOS_ITEMS WHERE REGISTRO_CUIT = 7 AND REGISTRO = @REGISTRO ORDER BY RENGLON", cn)
                cmd.Parameters.AddWithValue("@REGISTRO", registro)
                Dim fechas As New List(Of Object)
                Using rd = cmd.ExecuteReader()
                    While rd.Read()
                        fechas.Add(rd(0))
                    End While
                End Using
                Assert.Equal(2, fechas.Count)
                Assert.IsType(Of DBNull)(fechas(0))
                Assert.Equal(New Date(2024, 5, 2), CDate(fechas(1)))
            End Using
        End Using
    End Sub

    ''' <summary>The structure questions and changes that the migration steps make.</summary>
    <Fact>
    Public Sub Migration_helpers_change_the_schema_only_when_needed()
        ' Every schema change and question runs in the same transaction, so each check sees the
        ' change before it.
        EnTransaccion(Sub(trs)
                          Assert.True(oSQLServerManagement.EXISTE_TABLA(trs, "TABLA_CUITS"))
                          Assert.False(oSQLServerManagement.EXISTE_TABLA(trs, "NO_EXISTE"))
                          Assert.False(oSQLServerManagement.COLUMNA_EXISTE(trs, "TABLA_CUITS", "NUEVA_COLUMNA"))
                          ' The second identical call must neither throw nor add a second column,
                          ' so a migration step can be run again.
                          mDB.ALTER_TABLE_ADD_COLUMN(trs, "TABLA_CUITS", "NUEVA_COLUMNA", "TINYINT")
                          ' a second run of the same step leaves the column as it is
                          mDB.ALTER_TABLE_ADD_COLUMN(trs, "TABLA_CUITS", "NUEVA_COLUMNA", "TINYINT")
                          Assert.True(oSQLServerManagement.COLUMNA_EXISTE(trs, "TABLA_CUITS", "NUEVA_COLUMNA"))
                          mDB.ALTER_TABLE_RENAME_COLUMN(trs, "TABLA_CUITS", "NUEVA_COLUMNA", "OTRA_COLUMNA")
                          Assert.False(oSQLServerManagement.COLUMNA_EXISTE(trs, "TABLA_CUITS", "NUEVA_COLUMNA"))
                          Assert.True(oSQLServerManagement.COLUMNA_EXISTE(trs, "TABLA_CUITS", "OTRA_COLUMNA"))
                          Assert.Equal("PK_TABLA_CUITS", oSQLServerManagement.CLAVE_PRIMARIA(trs, "TABLA_CUITS"))
                          ' OBJECT_ID comes back as DBNull for a missing object, not Nothing.
                          Assert.IsNotType(Of DBNull)(oSQLServerManagement.OBJECT_ID(trs, "TABLA_CUITS"))
                          Assert.IsType(Of DBNull)(oSQLServerManagement.OBJECT_ID(trs, "NO_EXISTE"))
                          Using cmd As New SqlCommand("CREATE INDEX IX_TABLA_CUITS_CUIT ON TABLA_CUITS (CUIT)", trs.Connection, trs)
                              cmd.ExecuteNonQuery()
                          End Using
                          Assert.True(oSQLServerManagement.INDICES_EXISTE(trs, "TABLA_CUITS", "IX_TABLA_CUITS_CUIT"))
                          Assert.False(oSQLServerManagement.INDICES_EXISTE(trs, "TABLA_CUITS", "IX_OTRO"))
                          ' Dropping a table that does not exist passes silently. Dropping a real
                          ' one removes it.
                          mDB.DROP_TABLE(trs, "NO_EXISTE")
                          mDB.DROP_TABLE(trs, "VERSION_HISTORIAL")
                          Assert.False(oSQLServerManagement.EXISTE_TABLA(trs, "VERSION_HISTORIAL"))
                      End Sub)
    End Sub

    ''' <summary>
    ''' Pooled connections keep sessions open on the test database, and DROP DATABASE fails while
    ''' the database is in use, so the pools are cleared first. The drop runs from master. A
    ''' SqlException from it is caught and ignored, so Dispose itself does not fail.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        SqlConnection.ClearAllPools()
        Try
            Using cn As New SqlConnection("Data Source=" & SERVIDOR & ";Initial Catalog=master;User ID=sa;Password=standin")
                cn.Open()
                Using cmd As New SqlCommand("DROP DATABASE [" & base & "]", cn)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As SqlException
        End Try
    End Sub

End Class
