' Tests for the sales-invoice audit screen. The constructor seeds item ALF and two type 6 invoices
' a week apart, each with one ALF line. Each test then opens the screen, clicks one menu filter
' and compares the sorted NUMERO column with the invoices it expects.
Imports Fenix_Datos_GT
Imports Xunit

' Herramientas > Auditoría > Ventas, through its own screen on a station made by
' PointOfSaleTests.Estacion; the item search it opens is answered by PointOfSaleTests.Cajero.
<Collection("mDB")>
Public Class SalesAuditTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTAUD", cajero)
        ' Invoice 1 of this week's Sunday and invoice 2 of the next Sunday, an item each.
        Dim domingo = Today.AddDays(-CInt(Today.DayOfWeek))
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, ITEM_VENTA) VALUES (@R, 'ALF', 'ALFAJOR', 1)")
        ' Each pair is a register and a date, and the register also serves as NUMERO2. Invoice 1
        ' falls on this week's Sunday and invoice 2 seven days later; on a Wednesday, for example,
        ' DayOfWeek 3 moves the first date back three days.
        For Each c In {New Object() {1, domingo}, New Object() {2, domingo.AddDays(7)}}
            PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_COMPROBANTE, FECHA, NUMERO1, NUMERO2, HOJA, ANULADO) VALUES (@R, 1, " & c(0) & ", 6, '" & Format(CDate(c(1)), "yyyyMMdd") & "', 3, " & c(0) & ", 1, 0)",
                                      "INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, CANTIDAD) VALUES (@R, 1, " & c(0) & ", 1, 'ALF', 'ALFAJOR', 1)")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    Private Shared Function Numeros(frm As GALBERIX.frmHerramientas_auditoria_ventas_facturas) As Integer()
        ' The numbers are sorted, so the check does not depend on the grid's row order.
        Return frm.dg.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells("NUMERO").Value)).OrderBy(Function(n) n).ToArray()
    End Function

    <Fact>
    Public Sub Esta_semana_va_de_domingo_a_sabado()
        Using frm As New GALBERIX.frmHerramientas_auditoria_ventas_facturas()
            frm.Show()
            frm.FiltroEstaSemanaToolStripMenuItem.PerformClick()
            ' Only invoice 1 is expected, because next Sunday lies past this week's Saturday.
            Assert.Equal({1}, Numeros(frm))
        End Using
    End Sub

    <Fact>
    Public Sub Items_parametrizado_lista_las_ventas_del_item_elegido()
        ' When the item search opens, the cashier types ALF into it and accepts.
        cajero.Acciones("frmBuscar_items_venta_sin_precio1") = Sub(f)
                                                                   CType(f, GALBERIX.frmBuscar_items_venta_sin_precio1).txtCodigo.Text = "ALF"
                                                                   CType(f, GALBERIX.frmBuscar_items_venta_sin_precio1).cmdAceptar.PerformClick()
                                                               End Sub
        Using frm As New GALBERIX.frmHerramientas_auditoria_ventas_facturas()
            frm.Show()
            frm.ItemsParametrizadoToolStripMenuItem.PerformClick()
            ' Both invoices carry ALF, so both are listed whatever their date.
            Assert.Equal({1, 2}, Numeros(frm))
        End Using
    End Sub
End Class
