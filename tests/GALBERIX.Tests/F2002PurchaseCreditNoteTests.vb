' Runs the VAT F.2002 calculation screen for period 11/2026 over one purchase invoice and one
' purchase credit note, then checks the tax authority total and the balance it shows. The
' constructor sets branch 1 and builds a station for the cashier that answers message boxes.
' Dispose frees the cashier and clears the license expiry so later tests in the "mDB" collection
' see no leftover state.
Imports Fenix_Datos_GT
Imports Xunit

' Listados > DDJJ > IVA F.2002 with a purchase credit note, through its own screen
' on a station made by PointOfSaleTests.Estacion.
<Collection("mDB")>
Public Class F2002PurchaseCreditNoteTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTNC", cajero)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub F2002_adds_the_purchase_credit_notes_VAT_to_the_AFIP_total()
        ' Purchase invoice A for 10000 + 2100 of VAT and credit note A for 1000 + 210, stored positive.
        For Each c In {New Object() {1, 5, 10000}, New Object() {2, 10, 1000}}
            ' Each c holds the record number, the voucher type and the taxable amount. {1, 5,
            ' 10000} gives VAT 2100 and a total of 12100, and {2, 10, 1000} gives VAT 210 and
            ' 1210. The item row shares the header's record number, which ties them together.
            PointOfSaleTests.Ejecutar("INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_CONTABLE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, IMPORTE_GRAVADO, IMPORTE_IVA, IMPORTE_IVA_COMPUTABLE, IMPORTE_TOTAL, ANULADO) VALUES (@R, " & c(0) & ", '20261110', '20261110', " & c(1) & ", 'A', 1, " & c(0) & ", 3, " & c(2) & ", " & c(2) * 0.21 & ", " & c(2) * 0.21 & ", " & c(2) * 1.21 & ", 0)",
                                      "INSERT INTO COMPRAS_FACTURAS_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, CANTIDAD, PRECIO, TIPO_PORCENTAJE_IVA, PORCENTAJE_IVA, IMPORTE_GRAVADO, IMPORTE_IVA, IMPORTE_IVA_COMPUTABLE, IMPORTE_TOTAL) VALUES (@R, " & c(0) & ", 1, 1, 'YER', 'YERBA', 1, " & c(2) & ", 2, 21, " & c(2) & ", " & c(2) * 0.21 & ", " & c(2) * 0.21 & ", " & c(2) * 1.21 & ")")
        Next
        ' Messages raised while seeding are dropped, so the emptiness check sees only what the
        ' screen raised.
        cajero.Mensajes.Clear()
        Using f As New GALBERIX.frmListados_ddjj_f2002_calculos()
            f.PERIODO = "11/2026"
            f.Show()
            ' Waits until the form is enabled again, pumping messages every 20 ms. After 60
            ' seconds it stops waiting, so a hang fails the assertions instead of blocking the
            ' run.
            Dim limite = Now.AddSeconds(60)
            While Not f.Enabled AndAlso Now < limite
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            Assert.Empty(cajero.Mensajes)
            ' Expected values go through the same format pattern, so the comparison does not
            ' depend on the culture's separators.
            Assert.Equal(Format(210D, "###,###,##0.00"), f.txtTotal_afip.Text)
            ' 210 - 2100.
            Assert.Equal(Format(-1890D, "###,###,##0.00"), f.txtSaldo.Text)
        End Using
    End Sub

End Class
