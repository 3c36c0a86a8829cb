' Checks that running the expense concept reimputation screen with only a source code typed leaves
' a purchase invoice line's concept code as it was. Before each test the constructor sets branch 1
' and builds a station for the shared cashier. Dispose frees that cashier and resets the license
' expiry, so the next test in the "mDB" collection starts from the same shared state.
Imports Fenix_Datos_GT
Imports Xunit

' Herramientas > Compras > Reimputación de conceptos de gastos, through its own screen on a station
' made by PointOfSaleTests.Estacion; message boxes are answered by PointOfSaleTests.Cajero.
<Collection("mDB")>
Public Class ExpenseConceptReimputationTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTRCG", cajero)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub Sin_concepto_de_destino_las_lineas_de_compra_quedan_como_estaban()
        ' The item row has the expense concept type and the code LUZ, matching the concept row, so
        ' it is a line the screen would pick up.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CONCEPTOS_GASTOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 'LUZ', 'ENERGIA ELECTRICA')",
                                  "INSERT INTO COMPRAS_FACTURAS_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, CANTIDAD, PRECIO, IMPORTE_GRAVADO) VALUES (@R, 1, 1, " &
                                  CInt(mTiposGeneral.TiposConceptoCompraENUM.CONCEPTO_GASTOS) & ", 'LUZ', 'ENERGIA ELECTRICA', 1, 500, 500)")
        Using frm As New GALBERIX.frmHerramientasComprasReimputacionConceptoGastos()
            frm.Show()
            frm.txtCodigo1.Text = "LUZ"
            ' Only txtCodigo1 is filled, so no destination code is given, and the assertion reads
            ' CODIGO back to see that it still holds LUZ.
            frm.cmdAceptar.PerformClick()
        End Using
        Assert.Equal("LUZ", PointOfSaleTests.Leer("SELECT CODIGO FROM COMPRAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @R").Rows(0)(0).ToString())
    End Sub
End Class
