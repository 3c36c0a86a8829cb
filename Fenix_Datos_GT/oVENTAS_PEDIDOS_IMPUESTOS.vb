''' <summary>Taxes of a sales order (VENTAS_PEDIDOS_IMPUESTOS), with the tax columns of the vouchers.</summary>
Public Class oVENTAS_PEDIDOS_IMPUESTOS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE VENTAS_PEDIDOS_IMPUESTOS (" & oVENTAS_FACTURAS_IMPUESTOS.COLUMNAS & " CONSTRAINT PK_VENTAS_PEDIDOS_IMPUESTOS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON))")
    End Sub
End Class
