''' <summary>The weighbridges (TABLA_BASCULAS) on which tickets are weighed.</summary>
Public Class oTABLA_BASCULAS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' Each company numbers its own weighbridges: the key is REGISTRO_CUIT plus NUMERO.
        mDatosSQL.EJECUTAR(trs, "
        CREATE TABLE TABLA_BASCULAS (
            REGISTRO_CUIT INT NOT NULL,
            NUMERO SMALLINT NOT NULL,
            DESCRIPCION NVARCHAR(50),
            F_ALTA DATETIME,
            F_MODI DATETIME,
            USUARIO NVARCHAR(50),
            CONSTRAINT PK_TABLA_BASCULAS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO))")
    End Sub

    Public Shared Sub DELETE(ByVal numero As Short)
        ' Deletes the current company's weighbridge of that number; no transaction is passed.
        mDatosSQL.EJECUTAR(Nothing, "DELETE FROM TABLA_BASCULAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero)
    End Sub

End Class
