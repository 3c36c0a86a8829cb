Imports Fenix_Datos_GT
Imports Xunit
Imports ZenlaNix

' The lines of a billing list's invoice, on a database created by frmBase_datos_crear on the SQL Server stand-in;
' modal screens and message boxes are answered by PointOfSaleTests.Cajero.
<Collection("mDB")>
Public Class BillingListsTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTBLT", cajero)
        oConfiguracionLocal.INTERFAZ_MDI = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>The focus leaving a control, as the program's handlers of LostFocus expect it.</summary>
    Private Shared Sub Salir(c As Control)
        GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Un_renglon_guarda_la_descripcion_y_el_precio_escritos_tras_el_codigo()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 1, 'LISTA NORMAL')",
                 "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA) VALUES (@R, '7', 'ABONO MENSUAL', 'UN', 2)",
                 "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (@R, '7', 1, 100)")
        Using frm As New GALBERIX.frmArchivos_listas_facturacion_comprobante_item()
            frm.Show()
            frm.txtCodigo.Text = "7"
            Salir(frm.txtCodigo)
            Assert.Equal("ABONO MENSUAL", frm.txtDescripcion.Text)
            frm.txtDescripcion.Text = "ABONO DE MARZO"
            frm.txtPrecio.Text = 80D.ToString()
            ' back through the code box without changing it
            Salir(frm.txtCodigo)
            Assert.Equal("ABONO DE MARZO", frm.txtDescripcion.Text)
            Assert.Equal(80D.ToString(), frm.txtPrecio.Text)
        End Using
    End Sub
End Class
