' Prints three kinds of sale voucher through the program and checks what each one produces. A cash
' sale is rung up on the point-of-sale screens and must open the report viewer. An electronic
' credit invoice's Crystal report must carry the company's bank parameters. A current-account slip
' sent to a file printer is read back as text. PointOfSaleTests.Cajero drives each screen through
' the action stored under its form name, and collects the messages and the forms shown. The tests
' touch the shared mDB globals, so the class sits in the "mDB" collection, and each test starts
' and ends through the constructor and Dispose.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit
Imports ZenlaNix

' Printing of sales vouchers: the point of sale's cash ticket, the electronic invoice on A4 and the
' current-account slip on the roll, on a branch database of the SQL Server stand-in.
<Collection("mDB")>
Public Class PrintFindsTests
    Implements IDisposable

    Public Sub New()
        ' Every test in this class works as branch 1.
        mDB.P_NUMERO_LOCAL = 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Resets the global license expiry so the next test in the collection starts from the same
        ' value.
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub Una_venta_de_contado_imprime_su_tique_con_la_impresion_de_contado_habilitada()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Sucursal(cajero)
            ' Printing of cash tickets on (A4 Crystal format); that of account sales off.
            oConfiguracionLocalEmpresa.IMPRIMIR_TIQUES_1001_CONTADO = True
            oConfiguracionLocalEmpresa.IMPRIMIR_TIQUES_OTROS_CUENTA_CORRIENTE = False
            oConfiguracionLocalEmpresa.FORMATO_IMPRESION_FACTURA_X_CONSUMIDOR_FINAL = 1
            ' The sale screen takes one scanned code, Enter adds it, F10 goes on to payment, and
            ' Close ends the screen the menu opened.
            cajero.Acciones("frmPV_Movimientos_punto_de_venta") =
                Sub(f)
                    Dim pv = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta)
                    pv.txtEscaner.Text = "'ALF"
                    PointOfSaleTests.Tecla(pv.txtEscaner, Keys.Enter)
                    PointOfSaleTests.Tecla(pv, Keys.F10)
                    pv.Close()
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago") =
                Sub(f)
                    Dim pago = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago)
                    ' The first payment row is made current so that Enter acts on it and opens the
                    ' cash dialog handled below.
                    pago.dg.CurrentCell = pago.dg.Rows(0).Cells(pago.dgcDescripcion.Index)
                    PointOfSaleTests.Tecla(pago.dg, Keys.Enter)
                    ' The screen is re-enabled before F10 because a screen can stay disabled after
                    ' a dialog opened from it closes, as Respondedor notes for Mono.
                    pago.Enabled = True
                    PointOfSaleTests.Tecla(pago.dg, Keys.F10)
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago_efectivo") =
                Sub(f)
                    Dim efectivo = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago_efectivo)
                    ' 200 is tendered in cash, and Enter accepts it.
                    efectivo.txtImporte.Text = "200"
                    PointOfSaleTests.Tecla(efectivo.txtImporte, Keys.Enter)
                End Sub
            ' Messages are cleared first, so the empty check below covers only this sale.
            cajero.Mensajes.Clear()
            Using menu As New GALBERIX.frmPV_Menu()
                menu.Show()
                menu.MovimientosVentasConsumidorFinalToolStripMenuItem.PerformClick()
                menu.Close()
            End Using
            ' The counter must be exactly 1 after this single sale.
            Assert.Equal(1, oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(9, 1001))
            Assert.Empty(cajero.Mensajes)
            ' The ticket is shown in the report viewer after the payment.
            Assert.Contains("frmReportesViewer", cajero.Vistos)
        End Using
    End Sub

    <Fact>
    Public Sub La_factura_de_credito_electronica_en_A4_lleva_el_alias_de_la_cuenta()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTIMP", cajero)
            ' The first statement gives the company the bank details that the report must show.
            ' The second inserts invoice 1 (type 111, B 3-1) for the report call below.
            PointOfSaleTests.Ejecutar("UPDATE TABLA_CUITS SET CUIT = '30712345671', NUMERO_CBU = '0110599520000001234567', ALIAS_CBU = 'EMPRESA.PRUEBA.ALIAS' WHERE REGISTRO = @R",
                                      "INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, CONDICION_IVA, IMPORTE_TOTAL, NUMERO_CAEI, FECHA_VENCE_CAEI, COTIZACION_MONEDA) " &
                                      "VALUES (@R, 1, 1, GETDATE(), 111, 'B', 3, 1, 80, '20111111112', 'JUAN PEREZ', 5, 121, '71234567890123', GETDATE(), 1)")
            ' Factura de crédito electrónica B, a type that shows the bank details.
            Dim reporte = GALBERIX.oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.ImprimirFacturaElectronicaCrearReport(1, 1, 2, "")
            Try
                Assert.Equal("0110599520000001234567", reporte.DataDefinition.ParameterFields("NUMERO_CBU").CurrentValue)
                Assert.Equal("EMPRESA.PRUEBA.ALIAS", reporte.DataDefinition.ParameterFields("ALIAS_CBU").CurrentValue)
            Finally
                ' The report is closed even when an assertion fails.
                reporte.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub La_constancia_de_cuenta_corriente_en_rollo_imprime_numero_y_fecha_en_sus_renglones()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTIMP", cajero)
            ' A random name marks this slip, so a file left by an earlier print is not taken for
            ' it.
            Dim nombre = "CLIENTE " & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
            ' The total of 1500 with 500 paid in cash leaves 1000 on account, which the last
            ' assertion checks. F_ALTA supplies the time printed on the slip.
            PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, CONDICION_IVA, CONDICION_VENTA, IMPORTE_TOTAL, IMPORTE_CONTADO, F_ALTA) " &
                                      "VALUES (@R, 1, 1, '2024-05-10', 27, 'B', 3, 125, 96, '28111222', '" & nombre & "', 5, 2, 1500, 500, '2024-05-10 15:30:45')")
            ' The station's default printer is the file printer GT_ARCHIVO.
            Dim archivo = IO.Path.Combine(IO.Path.GetDirectoryName(Environment.GetEnvironmentVariable("CUPS_SERVER")), "out", "GT_ARCHIVO.ps")
            GALBERIX.oMovimientos_ventas_facturas_imprimir_printer_rollo_comprobante_ctacte.Imprimir(1, 1)
            Dim texto As String = ""
            ' The printer writes the file asynchronously, so the loop polls up to 50 times at 200
            ' ms (about 10 s). It stops once the text holds this slip's name.
            For intento As Integer = 1 To 50
                If IO.File.Exists(archivo) Then
                    texto = TextoPostScript(archivo)
                    If texto.Contains(nombre) Then Exit For
                End If
                Threading.Thread.Sleep(200)
            Next
            ' The text is split into trimmed, non-empty lines, so each assertion matches one
            ' printed line.
            Dim renglones = texto.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(r) r.Trim()).ToArray()
            Assert.Contains(renglones, Function(r) r = nombre)
            ' The number, then the date with the time of the sale, each on a line of its own.
            Assert.Contains(renglones, Function(r) r.EndsWith("CPTE: 00003 - 00000125"))
            Assert.Contains(renglones, Function(r) r.StartsWith("Fecha: 10/05/2024") AndAlso r.EndsWith("Hora: 15:30:45"))
            Assert.Contains(renglones, Function(r) r.StartsWith("Importe: 1000"))
        End Using
    End Sub

    ''' <summary>The text of a PostScript file, as ghostscript reads it back.</summary>
    Private Shared Function TextoPostScript(archivo As String) As String
        ' Ghostscript's txtwrite device sends the extracted text to standard output, and -dSAFER
        ' limits what the file may do.
        Dim inicio As New ProcessStartInfo("gs", "-q -dNOPAUSE -dBATCH -dSAFER -sDEVICE=txtwrite -sOutputFile=- """ & archivo & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using gs As Process = Process.Start(inicio)
            ' Output is read to the end before WaitForExit, so a full pipe cannot keep gs waiting.
            Dim texto As String = gs.StandardOutput.ReadToEnd()
            gs.WaitForExit()
            Return texto
        End Using
    End Function

End Class
