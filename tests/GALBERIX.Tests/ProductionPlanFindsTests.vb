' Listados > Producción > PRM (frmMovimientos_produccion_prm) on a new database of the SQL Server stand-in
' (PointOfSaleTests.Estacion): a material reached by two lines of one structure, and orders of a week without demand.
<Xunit.Collection("mDB")>
Public Class ProductionPlanFindsTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        Fenix_Datos_GT.mDB.P_NUMERO_LOCAL = 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    Private Shared Function Item(codigo As String, planificar As Integer, lote As Integer) As String
        Return "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, PLANIFICAR_REQUERIMIENTOS, LOTE_PEDIDO, TIEMPO_REPOSICION) VALUES (@R, '" & codigo & "', '" & codigo & "', 'UN', " & planificar & ", " & lote & ", 2)"
    End Function

    Private Shared Function Pedido(codigo As String, cantidad As Integer, dias As Integer) As String()
        Return {"INSERT INTO VENTAS_PEDIDOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, FECHA_VENCIMIENTO) VALUES (@R, 0, 1, '" & Format(Today, "yyyyMMdd") & "', '" & Format(Today.AddDays(dias), "yyyyMMdd") & "')",
                "INSERT INTO VENTAS_PEDIDOS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, CANTIDAD, CANTIDAD_IMPUTADO, CANTIDAD_ANULADO) VALUES (@R, 0, 1, 1, '" & codigo & "', " & cantidad & ", 0, 0)"}
    End Function

    ''' <summary>The screen's plan from today, by weeks, for the days given.</summary>
    Private Function Planificar(dias As Integer) As GALBERIX.DataSetMovimientos_produccion_prm.PRMDataTable
        cajero.Mensajes.Clear()
        Using prm As New GALBERIX.frmMovimientos_produccion_prm()
            prm.Show()
            prm.txtFecha_desde.Text = Format(Today, "dd/MM/yyyy")
            prm.txtFecha_hasta.Text = Format(Today.AddDays(dias), "dd/MM/yyyy")
            prm.txtDias_por_ciclo.Text = "7"
            prm.ComenzarToolStripButton1.PerformClick()
        End Using
        Xunit.Assert.Empty(cajero.Mensajes)
        Return GALBERIX.oMovimientos_produccion_prm.dsPRM.PRM
    End Function

    ''' <summary>
    ''' P takes 1 A and 2 B, A takes 1 B, B takes 1 S; 25 P are ordered for next week, planned as 30. B is needed
    ''' 30 through A and 60 directly: 90 missing, planned as 100 (lots of 50), and S needs those 100, once.
    ''' </summary>
    <Xunit.Fact>
    Public Sub Material_de_dos_renglones_suma_su_necesidad_una_vez()
        PointOfSaleTests.Estacion("GTPR", cajero)
        PointOfSaleTests.Ejecutar(Item("P", 1, 10), Item("A", 0, 10), Item("B", 0, 50), Item("S", 0, 1),
            "INSERT INTO TABLA_ITEMS_VENTA_ESTRUCTURA (REGISTRO_CUIT, CODIGO, CODIGO_MATERIA_PRIMA, CANTIDAD) VALUES (@R, 'P', 'A', 1), (@R, 'P', 'B', 2), (@R, 'A', 'B', 1), (@R, 'B', 'S', 1)")
        PointOfSaleTests.Ejecutar(Pedido("P", 25, 8))
        Dim plan = Planificar(14)
        Dim b = plan.FindByF1CODIGO(Today.AddDays(7), "B")
        Xunit.Assert.Equal({90D, 90D, 100D}, {b.CANTIDAD_PEDIDOS, b.CANTIDAD_FALTANTE, b.CANTIDAD_PLANIFICADA})
        Xunit.Assert.Equal(100D, plan.FindByF1CODIGO(Today.AddDays(7), "S").CANTIDAD_PEDIDOS)
    End Sub

    ''' <summary>
    ''' A production order of 10 Q ends this week and next week has no demand; the 5 Q ordered for the week after
    ''' come from those 10, so nothing is missing.
    ''' </summary>
    <Xunit.Fact>
    Public Sub Ordenes_de_una_semana_sin_demanda_pasan_a_la_siguiente()
        PointOfSaleTests.Estacion("GTPO", cajero)
        PointOfSaleTests.Ejecutar(Item("Q", 1, 10),
            "INSERT INTO ORDENES_PRODUCCION (REGISTRO_CUIT, REGISTRO, FECHA, CODIGO, CANTIDAD, FECHA_TERMINACION) VALUES (@R, 1, '" & Format(Today, "yyyyMMdd") & "', 'Q', 10, '" & Format(Today.AddDays(2), "yyyyMMdd") & "')")
        PointOfSaleTests.Ejecutar(Pedido("Q", 5, 15))
        Dim q = Planificar(21).FindByF1CODIGO(Today.AddDays(14), "Q")
        Xunit.Assert.Equal({10D, 0D}, {q.STOCK, q.CANTIDAD_FALTANTE})
    End Sub

End Class
