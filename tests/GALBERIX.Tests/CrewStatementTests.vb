Imports Fenix_Datos_GT
Imports Xunit
Imports ZenlaNix

' The crew leaders' statement on a database created by frmBase_datos_crear checks its number against the crews'
' table, where the screen also reads the name: a crew that is no supplier has its statement.
<Collection("mDB")>
Public Class CrewStatementTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTCRS", cajero)
        oConfiguracionLocal.INTERFAZ_MDI = False
        cajero.Mensajes.Clear()
        ' Crew 5 (no supplier 5) harvested tickets TB 1501 and TB 1502 of producer 20; crew payment order 1-1 pays both.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 20, 'PRODUCTOR 20')",
                                  "INSERT INTO TABLA_CUADRILLEROS (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 5, 'BENITEZ RAMON ANIBAL')",
                                  "INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, PESO_NETO2, TIPO_COSECHADOR, NUMERO_CUADRILLERO, TIPO_COSTO_CUADRILLERO, IMPORTE_TOTAL, IMPORTE_TOTAL_CUADRILLERO) " &
                                  "VALUES (@R, 1, '20260310', 1, 1501, 1, 20, 10961, 1, 5, 1, 0, 438440), (@R, 2, '20260311', 1, 1502, 1, 20, 13483, 1, 5, 1, 0, 539320)",
                                  "INSERT INTO ORDENES_PAGO (REGISTRO_CUIT, REGISTRO, TIPO_FORMA_EMISION, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, NOMBRE, DESCRIPCION, IMPORTE_PAGO_A_CUENTA, IMPORTE_TOTAL) " &
                                  "VALUES (@R, 1, 3, '20260312', 1, 1, 20, 'PRODUCTOR 20', 'COSECHA', 977760, 977760)",
                                  "INSERT INTO ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS (REGISTRO_CUIT, REGISTRO, REGISTRO_TIQUE_BASCULA, IMPORTE) VALUES (@R, 1, 1, 438440), (@R, 1, 2, 539320)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub A_crew_that_is_no_supplier_gets_its_statement_on_screen_printer_and_Excel_and_an_unknown_crew_does_not()
        Using frm As New GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_cuenta_cuadrilleros()
            frm.Show()
            frm.txtNumero_cuadrillero.Text = "5"
            frm.txtFecha_desde.Text = "01/01/2026"
            frm.txtFecha_hasta.Text = "12/12/2026"
            frm.MostrarToolStripButton.PerformClick()
            Assert.Empty(cajero.Mensajes)
            ' opening balance, the two tickets in DEBE, the order in HABER
            Assert.Equal("SALDO INICIAL", PointOfSaleTests.Celdas(frm.dg, "DESCRIPCION")(0))
            Assert.Equal(Format(438440D, "#,###,##0.00"), PointOfSaleTests.Celdas(frm.dg, "IMPORTE_DEBE")(1))
            Assert.Equal(Format(539320D, "#,###,##0.00"), PointOfSaleTests.Celdas(frm.dg, "IMPORTE_DEBE")(2))
            Assert.Equal(Format(977760D, "#,###,##0.00"), PointOfSaleTests.Celdas(frm.dg, "IMPORTE_HABER")(3))
            Assert.Equal(Format(0D, "#,###,##0.00"), frm.txtImporte_saldo.Text)

            frm.ImpresoraToolStripButton.PerformClick()
            Assert.Contains("frmReportesViewer", cajero.Vistos)
            Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "cuadrillero-" & Guid.NewGuid().ToString("N") & ".xlsx")
            cajero.Acciones("DialogForm") = Sub(f) DataMembersColumnsTests.GuardarComo(f, archivo)
            Try
                frm.ExcelToolStripButton.PerformClick()
            Catch ex As ComponentModel.Win32Exception
                ' the workbook written is then opened with the desktop's program for it, which this station lacks
            End Try
            Assert.Empty(cajero.Mensajes)
            Assert.True(IO.File.Exists(archivo))

            ' no crew 77: the check stops Mostrar with its message
            frm.txtNumero_cuadrillero.Text = "77"
            frm.MostrarToolStripButton.PerformClick()
            Assert.Single(cajero.Mensajes)
        End Using
    End Sub

    ''' <summary>Raw material 100 from producer 20: TB 2001 billable and not invoiced, TB 2002 already invoiced, TB 2003 not billable; raw material 200: TB 2004.</summary>
    Private Shared Sub TiquesMateriaPrima()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA) VALUES (@R, '100', 'HOJA VERDE', 'KG', 2), (@R, '200', 'CANCHADA', 'KG', 2)",
                                  "INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, CODIGO_MATERIA_PRIMA, PESO_NETO2, IMPORTE_TOTAL, TIPO_CONTROL_FACTURACION) " &
                                  "VALUES (@R, 11, '20260401', 1, 2001, 1, 20, '100', 1000, 5000, 1), (@R, 12, '20260402', 1, 2002, 1, 20, '100', 1000, 5000, 1), " &
                                  "(@R, 13, '20260403', 1, 2003, 1, 20, '100', 1000, 5000, 0), (@R, 14, '20260404', 1, 2004, 1, 20, '200', 1000, 5000, 1)",
                                  "INSERT INTO COMPRAS_FACTURAS_TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, RENGLON, REGISTRO_TIQUE_BASCULA, IMPORTE, PESO) VALUES (@R, 1, 1, 12, 5000, 1000)")
    End Sub

    <Fact>
    Public Sub The_Excel_export_for_settlement_lists_the_same_tickets_as_the_screen_billable_and_not_yet_invoiced()
        TiquesMateriaPrima()
        Using frm As New GALBERIX.frmListados_movimientos_compras_tiques_bascula_para_liquidacion()
            frm.Show()
            frm.txtCodigo_materia_prima.Text = "100"
            frm.txtFecha_desde.Text = "01/01/2026"
            frm.txtFecha_hasta.Text = "31/12/2026"
            frm.ActualizarToolStripButton1.PerformClick()
            Assert.Equal(1, frm.lvProveedores.Items.Count)

            Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "liquidacion-" & Guid.NewGuid().ToString("N") & ".xlsx")
            cajero.Acciones("DialogForm") = Sub(f) DataMembersColumnsTests.GuardarComo(f, archivo)
            Try
                frm.ExcelToolStripButton.PerformClick()
            Catch ex As ComponentModel.Win32Exception
                ' the workbook written is then opened with the desktop's program for it, which this station lacks
            End Try
            Assert.Empty(cajero.Mensajes)
            Using libro As New ClosedXML.Excel.XLWorkbook(archivo)
                Dim hoja = libro.Worksheet(1)
                Dim columna = Function(nombre As String) hoja.Row(9).CellsUsed().First(Function(c) c.GetString() = nombre).Address.ColumnNumber
                ' only TB 2001: TB 2002 is invoiced and TB 2003 is not billable; the totals row sums it alone
                Assert.Equal(2001.0, hoja.Cell(10, columna("NUMERO_TIQUE")).GetDouble())
                Assert.True(hoja.Cell(11, columna("NUMERO_TIQUE")).IsEmpty())
                Assert.Equal(5000.0, hoja.Cell(11, columna("IMPORTE_TOTAL")).Value.GetNumber())
            End Using
            IO.File.Delete(archivo)
        End Using
    End Sub

End Class
