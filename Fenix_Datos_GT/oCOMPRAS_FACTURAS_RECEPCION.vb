''' <summary>The quantity each voucher line takes from each reception line; written by oCOMPRAS_FACTURAS.</summary>
Public Class oCOMPRAS_FACTURAS_RECEPCION

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.EJECUTAR(trs, "CREATE TABLE COMPRAS_FACTURAS_RECEPCION (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, RENGLON SMALLINT NOT NULL, REGISTRO_RECEPCION INT NOT NULL, RENGLON_RECEPCION INT NOT NULL, CANTIDAD DECIMAL(18, 4) NOT NULL DEFAULT 0, CONSTRAINT PK_COMPRAS_FACTURAS_RECEPCION PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO, RENGLON, REGISTRO_RECEPCION, RENGLON_RECEPCION))")
    End Sub

    ''' <summary>Whether some voucher is imputed to this reception (so it cannot be changed or deleted).</summary>
    Public Shared Function EXISTE_REGISTRO_RECEPCION(ByVal registro_recepcion As Integer) As Boolean
        Return mDatosSQL.ESCALAR(Nothing, "SELECT TOP 1 REGISTRO FROM COMPRAS_FACTURAS_RECEPCION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_RECEPCION = @RECEPCION", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@RECEPCION", registro_recepcion) IsNot DBNull.Value
    End Function

End Class
