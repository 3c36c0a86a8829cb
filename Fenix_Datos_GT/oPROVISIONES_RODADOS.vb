''' <summary>
''' The supplies given to vehicles (PROVISIONES_RODADOS): date, vehicle, its km at the time, the
''' supplier and how the voucher was issued; the items supplied are in PROVISIONES_RODADOS_ITEMS.
''' A deleted supply is kept marked BORRADO.
''' </summary>
Public Class oPROVISIONES_RODADOS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.CREAR(trs, "CREATE TABLE PROVISIONES_RODADOS (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INT NOT NULL, FECHA DATETIME NOT NULL, NUMERO_RODADO SMALLINT NOT NULL, KM DECIMAL(18, 2), TIPO_PROVEEDOR TINYINT, NUMERO_PROVEEDOR INT, TIPO_FORMA_EMISION TINYINT, NUMERO1 INT, NUMERO2 INT, OBSERVACIONES NVARCHAR(255), BORRADO BIT NOT NULL DEFAULT 0, F_ALTA DATETIME, F_MODI DATETIME, F_BORR DATETIME, USUARIO NVARCHAR(30), CONSTRAINT PK_PROVISIONES_RODADOS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO))")
    End Sub

    ''' <summary>Whether the vehicle has supplies on file (so it may not be deleted).</summary>
    Public Shared Function EXISTE_RODADO(ByVal numero_rodado As Short) As Boolean
        Return mDatosSQL.EXISTE_FILA(Nothing, "SELECT TOP 1 REGISTRO FROM PROVISIONES_RODADOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_RODADO = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero_rodado)
    End Function

End Class
