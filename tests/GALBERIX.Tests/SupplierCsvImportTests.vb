Imports Fenix_Datos_GT
Imports Xunit

' Herramientas > Importar productos de proveedor desde CSV, through its own screen on a station made
' by PointOfSaleTests.Estacion: the file is chosen in the open dialog as a user would, and message
' boxes are answered by PointOfSaleTests.Cajero.
<Collection("mDB")>
Public Class SupplierCsvImportTests
    Implements IDisposable

    Private Const ENCABEZADO As String = "SCANNER;CODIGO;DESCRIPCION;UNIDAD;PORCENTAJE IVA;PRECIO COMPRA NETO;PORCENTAJE UTILIDAD"
    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTCSV", cajero)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>Imports a file of these lines on a new screen and hands the screen to revisar.</summary>
    Private Sub Importar(lineas As String(), revisar As Action(Of GALBERIX.frmHerramientasImportarIProductosProveedorCSV))
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "proveedor-" & Guid.NewGuid().ToString("N") & ".csv")
        IO.File.WriteAllLines(archivo, lineas)
        cajero.Acciones("DialogForm") = Sub(f) DataMembersColumnsTests.GuardarComo(f, archivo)
        Using frm As New GALBERIX.frmHerramientasImportarIProductosProveedorCSV()
            frm.Show()
            frm.ImportarToolStripButton1.PerformClick()
            revisar(frm)
        End Using
    End Sub

    <Fact>
    Public Sub Una_fila_con_menos_columnas_se_informa_y_no_habilita_grabar()
        Importar({ENCABEZADO, "7790001000011;P1;YERBA;UN;21;100"},
                 Sub(frm) Assert.False(frm.AltasToolStripButton1.Enabled))
    End Sub

    <Fact>
    Public Sub Sin_catalogo_una_fila_sin_codigo_de_barras_no_es_alta()
        Importar({ENCABEZADO, ";P2;SIN CODIGO;UN;21;100;30", "7790001000028;P3;AZUCAR;KG;21;50;30"},
                 Sub(frm) Assert.Equal({"### ERROR ### SIN CODIGO DE BARRAS", "ALTA"}, PointOfSaleTests.Celdas(frm.dg, frm.dgcMovimientos).OrderBy(Function(m) m).ToArray()))
    End Sub
End Class
