''' <summary>The purchase orders a purchase voucher settles; written by oCOMPRAS_FACTURAS.</summary>
Public Class oCOMPRAS_FACTURAS_ORDENES_COMPRA

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.EJECUTAR(trs, "CREATE TABLE COMPRAS_FACTURAS_ORDENES_COMPRA (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, REGISTRO_ORDEN_COMPRA INT NOT NULL, CONSTRAINT PK_COMPRAS_FACTURAS_ORDENES_COMPRA PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO, REGISTRO_ORDEN_COMPRA))")
    End Sub

    ''' <summary>Whether some voucher settles this purchase order (so it cannot be changed or deleted).</summary>
    Public Shared Function EXISTE_REGISTRO_ORDEN_COMPRA(ByVal registro_orden_compra As Integer) As Boolean
        Return mDatosSQL.ESCALAR(Nothing, "SELECT TOP 1 REGISTRO FROM COMPRAS_FACTURAS_ORDENES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_ORDEN_COMPRA = @ORDEN", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@ORDEN", registro_orden_compra) IsNot DBNull.Value
    End Function

End Class
