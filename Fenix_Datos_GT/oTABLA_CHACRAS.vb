''' <summary>The company's own farms (TABLA_CHACRAS), the origin of weighbridge tickets of TIPO_PRODUCTOR CHACRAS.</summary>
Public Class oTABLA_CHACRAS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The key is REGISTRO_CUIT plus NUMERO, so each company numbers its farms on its own.
        ' NUMERO has no default, so it must be supplied on insert.
        mDatosSQL.EJECUTAR(trs, "
        CREATE TABLE TABLA_CHACRAS (
            REGISTRO_CUIT INT NOT NULL,
            NUMERO INT NOT NULL,
            NOMBRE NVARCHAR(50),
            F_ALTA DATETIME,
            F_MODI DATETIME,
            USUARIO NVARCHAR(50),
            CONSTRAINT PK_TABLA_CHACRAS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO))")
    End Sub

    Public Shared Function SELECT_NOMBRE(ByVal numero As Integer) As String
        ' The lookup is limited to the current mDB.REGISTRO_CUIT. A farm number that belongs only
        ' to another company reads as whatever A_TEXTO makes of an empty result.
        Return mDatosSQL.A_TEXTO(mDatosSQL.ESCALAR(Nothing, "SELECT NOMBRE FROM TABLA_CHACRAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero))
    End Function

    Public Shared Sub DELETE(ByVal numero As Integer)
        mDatosSQL.EJECUTAR(Nothing, "DELETE FROM TABLA_CHACRAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero)
    End Sub

End Class
