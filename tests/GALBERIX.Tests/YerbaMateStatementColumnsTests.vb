Imports Fenix_Datos_GT
Imports Xunit
Imports ZenlaNix

' The yerba mate statements (producers', crew leaders') on a database created by frmBase_datos_crear: the columns
' their grids and Excel headers read by name.
<Collection("mDB")>
Public Class YerbaMateStatementColumnsTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTYMS", cajero)
        oConfiguracionLocal.INTERFAZ_MDI = False
        cajero.Mensajes.Clear()
        ' One weighbridge ticket 00001-00000077 of 10/03/2026: bought from producer 20 for 4.514,00, harvested by crew leader 20 for 600,00.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 20, 'PRODUCTOR 20')",
                                  "INSERT INTO TABLA_CUADRILLEROS (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 20, 'CUADRILLERO 20')",
                                  "INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, PESO_NETO2, TIPO_COSECHADOR, NUMERO_CUADRILLERO, TIPO_COSTO_CUADRILLERO, IMPORTE_TOTAL, IMPORTE_TOTAL_CUADRILLERO) " &
                                  "VALUES (@R, 1, '20260310', 1, 77, 1, 20, 1000, 1, 20, 1, 4514, 600)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub Producer_and_crew_leader_statements_show_date_number_and_running_balance_on_screen_and_in_Excel()
        Using frm As New GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_cuenta_productores()
            frm.Show()
            frm.txtNumero_proveedor.Text = "20"
            Resumen(frm.txtFecha_desde, frm.txtFecha_hasta, frm.MostrarToolStripButton, frm.ExcelToolStripButton, frm.dg, 4514D)
        End Using
        Using frm As New GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_cuenta_cuadrilleros()
            frm.Show()
            frm.txtNumero_cuadrillero.Text = "20"
            Resumen(frm.txtFecha_desde, frm.txtFecha_hasta, frm.MostrarToolStripButton, frm.ExcelToolStripButton, frm.dg, 600D)
        End Using
    End Sub

    ''' <summary>Shows the statement of 2026 and saves its Excel file: the ticket's row follows the opening balance's.</summary>
    Private Sub Resumen(desde As MaskedTextBox, hasta As MaskedTextBox, mostrar As ToolStripButton, excel As ToolStripButton, dg As DataGridView, saldo As Decimal)
        ' Day and month alike, so the dates read the same in any culture.
        desde.Text = "01/01/2026"
        hasta.Text = "12/12/2026"
        mostrar.PerformClick()
        Assert.Equal(Format(#3/10/2026#, "d"), PointOfSaleTests.Celdas(dg, "FECHA")(1))
        Assert.Equal("TB    00001 - 00000077", PointOfSaleTests.Celdas(dg, "NUMERO_COMPROBANTE")(1))
        Assert.Equal(Format(saldo, "#,###,##0.00"), PointOfSaleTests.Celdas(dg, "SALDO ACUMULADO")(1))
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "resumen-" & Guid.NewGuid().ToString("N") & ".xlsx")
        cajero.Acciones("DialogForm") = Sub(f) DataMembersColumnsTests.GuardarComo(f, archivo)
        Try
            excel.PerformClick()
        Catch ex As ComponentModel.Win32Exception
            ' the workbook written is then opened with the desktop's program for it, which this station lacks
        End Try
        Assert.Empty(cajero.Mensajes)
        ' headers on row 9, the opening balance on row 10, the ticket on row 11
        Using libro As New ClosedXML.Excel.XLWorkbook(archivo)
            Assert.Equal(#3/10/2026#, libro.Worksheet(1).Cell(11, 1).GetDateTime())
            Assert.Equal("TB    00001 - 00000077", libro.Worksheet(1).Cell(11, 2).GetString())
            Assert.Equal(CDbl(saldo), libro.Worksheet(1).Cell(11, 6).GetDouble())
        End Using
    End Sub

End Class
