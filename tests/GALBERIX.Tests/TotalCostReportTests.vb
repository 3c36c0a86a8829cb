' Tests of Listados > Movimientos > Costos > Costo total (ClassProcesoCostos, as its screen runs it) against the SQL
' Server stand-in (127.0.0.1:1433): the local charges counted on a parent account,
' and the centres that the screen lists for the chosen cost type.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Xunit

''' <summary>A database of its own on the stand-in, with the cost tables made by the data layer's own CREATE methods.</summary>
<Collection("mDB")>
Public Class TotalCostReportTests

    Private ReadOnly base As String = "GT_COSTOS_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    Private Const SERVIDOR As String = "127.0.0.1,1433"

    Public Sub New()
        oSQLServerManagement.CREATE_DATABASE(SERVIDOR, "", base, "", "sa", "standin")
        mDB.ParametrosConexionBaseDatos(SERVIDOR, "", "sa", "standin", base)
        mDB.REGISTRO_CUIT = 4
        mDB.P_NUMERO_LOCAL = 0
        mDB.USUARIO = "SUPERVISOR"
        EnTransaccion(Sub(trs)
                          oTABLA_CUENTAS_COSTOS.CREATE(trs)
                          oTABLA_CENTROS_COSTO.CREATE(trs)
                          oASIENTOS_COSTOS_CONCEPTOS.CREATE(trs)
                          oASIENTOS_COSTOS_DESTINOS.CREATE(trs)
                          oTIPOS_MOVIMIENTO_ASIENTOS_COSTOS_CONCEPTOS.CREATE(trs)
                      End Sub)
    End Sub

    Private Shared Function EnTransaccion(Of T)(ByVal accion As Func(Of SqlTransaction, T)) As T
        Dim resultado As T
        EnTransaccion(Sub(trs) resultado = accion(trs))
        Return resultado
    End Function

    Private Shared Sub EnTransaccion(ByVal accion As Action(Of SqlTransaction))
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            accion(trs)
            trs.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Account 5 GASTOS over its leaves 5.1 LUZ and 5.2 GAS, and the centre 01 PLANTA; a local charge of March on each
    ''' leaf, not allocated yet; then the report of March, accounts to level 1, as the screen's Cálculo runs it.
    ''' </summary>
    <Fact>
    Public Sub Una_cuenta_con_dos_subcuentas_cuenta_los_cargos_de_ambas()
        Dim gastos As Integer = oTABLA_CUENTAS_COSTOS.INSERT("5", "GASTOS", Integer.MinValue, False)
        Dim planta As Integer = EnTransaccion(Function(trs) oTABLA_CENTROS_COSTO.INSERT(trs, "01", "PLANTA", Integer.MinValue, True, mTiposGeneral.TiposCentroCostoENUM.Parcial))
        For Each cargo In {New With {.Cuenta = oTABLA_CUENTAS_COSTOS.INSERT("5.1", "LUZ", gastos, True), .Importe = 100D},
                           New With {.Cuenta = oTABLA_CUENTAS_COSTOS.INSERT("5.2", "GAS", gastos, True), .Importe = 40D}}
            EnTransaccion(Function(trs) oASIENTOS_COSTOS_CONCEPTOS.INSERT(trs, mTiposGeneral.TiposMovimientosAsientosCostosConceptosENUM.CargoLocal, #3/5/2024#, "A", 1, 25, "", Integer.MinValue, "PROVEEDOR", cargo.Cuenta, mTiposGeneral.TiposConceptoCostoENUM.Sin_concepto, "", "SERVICIO", "UN", 1D, cargo.Importe))
        Next

        Dim ds As New DataSetListados_movimientos_costos_costo_total
        Dim proceso As New GALBERIX.ClassProcesoCostos
        proceso.CalculaCostoTotal(ds, mTiposGeneral.TiposCentroCostoENUM.Parcial, #3/1/2024#, #3/31/2024#, 1, 0, False, New List(Of Integer) From {planta})

        Dim cuenta = ds.CUENTAS.Single(Function(c) c.CODIGO = "5")
        Assert.Equal(140D, cuenta.TOTAL_GASTO)
        Assert.Equal(2, cuenta.CANTIDAD_REGISTROS_ASIENTOS_COSTOS_CONCEPTOS)
    End Sub

    ''' <summary>
    ''' A charge entered at branch 1 (only one there) and allocated to the centre at branch 0: the detail reads the
    ''' charge where it was entered.
    ''' </summary>
    <Fact>
    Public Sub Un_cargo_de_un_local_destinado_en_la_central_se_detalla()
        Dim fletes As Integer = oTABLA_CUENTAS_COSTOS.INSERT("6", "FLETES", Integer.MinValue, True)
        Dim planta As Integer = EnTransaccion(Function(trs) oTABLA_CENTROS_COSTO.INSERT(trs, "01", "PLANTA", Integer.MinValue, True, mTiposGeneral.TiposCentroCostoENUM.Parcial))
        mDB.P_NUMERO_LOCAL = 1
        Dim cargo As Integer = EnTransaccion(Function(trs) oASIENTOS_COSTOS_CONCEPTOS.INSERT(trs, mTiposGeneral.TiposMovimientosAsientosCostosConceptosENUM.CargoLocal, #3/5/2024#, "A", 1, 25, "", Integer.MinValue, "PROVEEDOR", fletes, mTiposGeneral.TiposConceptoCostoENUM.Sin_concepto, "", "FLETE", "UN", 1D, 80D))
        mDB.P_NUMERO_LOCAL = 0
        EnTransaccion(Function(trs) oASIENTOS_COSTOS_DESTINOS.INSERT(trs, 1, cargo, mTiposGeneral.TiposMovimientosAsientosCostosDestinosENUM.Manuales, #3/6/2024#, 1, 7, "DESTINO", planta, 1D, 80D))

        Dim ds As New DataSetListados_movimientos_costos_costo_total
        Dim proceso As New GALBERIX.ClassProcesoCostos
        proceso.CalculaCostoTotal(ds, mTiposGeneral.TiposCentroCostoENUM.Parcial, #3/1/2024#, #3/31/2024#, 1, 0, False, New List(Of Integer) From {planta})

        Dim detalle = ds.INFORME_DETALLADO.Single()
        Assert.Equal("FLETE", detalle.DESCRIPCION_CONCEPTO)
        Assert.Equal(80D, detalle.IMPORTE)
    End Sub

    ''' <summary>
    ''' A centre of each cost type: the screen opens on operation costs and lists that type's centre; choosing production
    ''' costs lists the other one alone, the centres the calculation then filters by.
    ''' </summary>
    <Fact>
    Public Sub Al_cambiar_el_tipo_de_costo_la_lista_muestra_los_centros_de_ese_tipo()
        EnTransaccion(Function(trs) oTABLA_CENTROS_COSTO.INSERT(trs, "01", "PLANTA", Integer.MinValue, True, mTiposGeneral.TiposCentroCostoENUM.Parcial))
        EnTransaccion(Function(trs) oTABLA_CENTROS_COSTO.INSERT(trs, "02", "FABRICA", Integer.MinValue, True, CType(2, mTiposGeneral.TiposCentroCostoENUM)))

        ZenlaNix.oConfiguracionPATHs.Init()
        ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), base)).FullName
        ZenlaNix.oConfiguracionLocal.Init()
        ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI = True
        Using pantalla As New GALBERIX.frmListados_movimientos_costos_costo_total
            pantalla.Show()
            Assert.Equal("PLANTA", pantalla.lvFiltroCentrosCosto.Items.Cast(Of ListViewItem).Single().SubItems(2).Text)
            pantalla.txtTipo_costo.SelectedIndex = 2
            Assert.Equal("FABRICA", pantalla.lvFiltroCentrosCosto.Items.Cast(Of ListViewItem).Single().SubItems(2).Text)
        End Using
    End Sub

End Class
