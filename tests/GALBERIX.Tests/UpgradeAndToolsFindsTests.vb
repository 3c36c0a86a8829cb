Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Xunit

' Step 1133 of the schema upgrade, a carrier edited on its screen and the supervisor tool that
' gives a price list code to the invoice items that have none, each on a station database of the
' SQL Server stand-in made as PointOfSaleTests.Estacion makes it (created, brought up to date,
' SUPERVISOR logged in, one company). Modal screens are answered by PointOfSaleTests.Cajero.
<Collection("mDB")>
Public Class UpgradeAndToolsFindsTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ' A database whose waste-report tables are not there yet while the production-reports table is
    ' already stamped past 1133: step 1133 creates and registers them.
    <Fact>
    Public Sub El_paso_1133_crea_los_informes_de_desperdicios_que_faltan()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTV1133", cajero)
            PointOfSaleTests.Ejecutar(
                "DROP TABLE PRODUCCION_INFORMES_DESPERDICIOS_ITEMS",
                "DROP TABLE PRODUCCION_INFORMES_DESPERDICIOS",
                "DELETE FROM GT_TABLAS WHERE TABLA IN ('PRODUCCION_INFORMES_DESPERDICIOS', 'PRODUCCION_INFORMES_DESPERDICIOS_ITEMS')",
                "UPDATE GT_TABLAS SET VERSION = 1400 WHERE TABLA = 'PRODUCCION_INFORMES_PRODUCCION'")

            Using cnn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnn.Open()
                Dim trs = cnn.BeginTransaction()
                GALBERIX.oVERSION1133.ACTUALIZAR(trs)
                trs.Commit()
            End Using

            For Each tabla In {"PRODUCCION_INFORMES_DESPERDICIOS", "PRODUCCION_INFORMES_DESPERDICIOS_ITEMS"}
                Assert.Equal(1, PointOfSaleTests.Leer("SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = @P0", tabla).Rows.Count)
                Assert.Equal(1133, CInt(PointOfSaleTests.Leer("SELECT VERSION FROM GT_TABLAS WHERE TABLA = @P0", tabla).Rows(0)(0)))
            Next
        End Using
    End Sub

    ' The screen opened with only the carrier's number, as its callers set it, saves that carrier,
    ' also when another number is typed in its number box.
    <Fact>
    Public Sub Modificar_un_transportista_graba_el_transportista_cargado()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTTRN", cajero)
            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Dim trs = cn.BeginTransaction()
                oTABLA_TRANSPORTISTAS.INSERT(trs, 1, "FLETES UNO", "20111111112", mTiposGeneral.TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO, "", "POSADAS", "3300", 914, "", "")
                oTABLA_TRANSPORTISTAS.INSERT(trs, 2, "FLETES DOS", "20111111112", mTiposGeneral.TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO, "", "POSADAS", "3300", 914, "", "")
                trs.Commit()
            End Using

            For Each numeroEscrito In {Nothing, "1"}
                Using edicion As New GALBERIX.frmArchivos_transportistas_grabar
                    edicion.PARAMETRO_NUMERO = 2
                    edicion.Show()
                    Application.DoEvents()
                    If numeroEscrito IsNot Nothing Then edicion.txtNumero.Text = numeroEscrito
                    edicion.txtNombre.Text = "FLETES DOS " & numeroEscrito
                    edicion.cmdGrabar.PerformClick()
                    Assert.False(edicion.CANCELADO, "not saved: " & String.Join(" / ", cajero.Mensajes))
                End Using
                Assert.Equal("FLETES DOS " & numeroEscrito, oTABLA_TRANSPORTISTAS.SELECT_NOMBRE(2))
                Assert.Equal("FLETES UNO", oTABLA_TRANSPORTISTAS.SELECT_NOMBRE(1))
            Next
        End Using
    End Sub

End Class
