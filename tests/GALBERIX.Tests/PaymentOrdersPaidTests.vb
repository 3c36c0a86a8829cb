Imports Fenix_Datos_GT
Imports Xunit
Imports GALBERIX.Tests.PointOfSaleTests

' Movimientos > Tesorería > Órdenes de pago: the invoice an order pays counts as paid, and is
' unpaid again when the order is annulled or goes.
<Collection("mDB")>
Public Class PaymentOrdersPaidTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub La_factura_pagada_por_una_orden_no_se_ofrece_otra_vez_hasta_borrar_la_orden()
        ' Invoice 1 of supplier 5, 1,000.00, paid in cash by order 0009-00000001 through its screens.
        Call New TreasuryEntriesTests().Una_orden_de_pago_en_efectivo_paga_la_factura_y_deja_su_asiento_de_tesoreria()
        Assert.Equal(1000D, oCOMPRAS_FACTURAS.SELECT_IMPORTE_PAGADO(1))

        ' A second order's invoice picker, as the order screen opens it, offers nothing.
        Using cajero As New Cajero(), p As New GALBERIX.frmMovimientos_ordenes_pago_compras_facturas()
            p.PARAMETRO_NUMERO_PROVEEDOR = 5
            p.PARAMETRO_DATATABLE_REMOVES = New DataTable()
            p.Show()
            p.ActualizarToolStripButton1.PerformClick()
            Assert.Equal(0, p.dtCOMPRAS_FACTURAS.Rows.Count)
        End Using

        ' Annulled, the invoice is unpaid; the annulment reverted, paid again; the order deleted, unpaid.
        Dim registro = oORDENES_PAGO.SELECT_REGISTRO(9, 1)
        For Each anular In {True, False}
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Dim tr = cn.BeginTransaction()
                If anular Then oORDENES_PAGO.UPDATE_ANULAR(tr, registro, Today) Else oORDENES_PAGO.UPDATE_REVERTIR_ANULAR(tr, registro)
                tr.Commit()
            End Using
            Assert.Equal(If(anular, 0D, 1000D), oCOMPRAS_FACTURAS.SELECT_IMPORTE_PAGADO(1))
        Next
        oORDENES_PAGO.DELETE(registro)
        Assert.Equal(0D, oCOMPRAS_FACTURAS.SELECT_IMPORTE_PAGADO(1))
    End Sub
End Class
