''' <summary>
''' First weighings (TIQUES_BASCULA_INICIAL): the truck's weight on arrival (PESO at FECHA_INICIAL); the
''' final ticket (TIQUES_BASCULA, by REGISTRO_TIQUE_BASCULA_INICIAL) takes the second weight.
''' TIPO_TIQUE_FINAL says which kind of final ticket closes it.
''' </summary>
Public Class oTIQUES_BASCULA_INICIAL

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.EJECUTAR(trs, "
        CREATE TABLE TIQUES_BASCULA_INICIAL (
            REGISTRO_CUIT INT NOT NULL,
            REGISTRO INT NOT NULL,
            FECHA DATETIME,
            NUMERO_BASCULA SMALLINT,
            CODIGO_MATERIA_PRIMA NVARCHAR(12),
            PESO FLOAT,
            FECHA_INICIAL DATETIME,
            CONDUCTOR NVARCHAR(50),
            DOMINIO NVARCHAR(10),
            DOMINIO_ACOPLADO NVARCHAR(10),
            NUMERO_REMITO NVARCHAR(20),
            OBSERVACIONES NVARCHAR(255),
            TIPO_TIQUE_FINAL TINYINT,
            ANULADO BIT NOT NULL DEFAULT 0,
            F_ALTA DATETIME,
            F_MODI DATETIME,
            USUARIO NVARCHAR(50),
            CONSTRAINT PK_TIQUES_BASCULA_INICIAL PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO))")
    End Sub

End Class
