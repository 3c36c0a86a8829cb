''' <summary>
''' Internal weighbridge tickets (TIQUES_BASCULA_INTERNOS): raw material moved inside the company, from
''' a place of origin (TIPO_PROCEDENCIA / NUMERO_PROCEDENCIA) to a destination (TIPO_DESTINO /
''' NUMERO_DESTINO), possibly turning into another material (CODIGO_MATERIA_PRIMA_DESTINO).
''' </summary>
Public Class oTIQUES_BASCULA_INTERNOS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.EJECUTAR(trs, "
        CREATE TABLE TIQUES_BASCULA_INTERNOS (
            REGISTRO_CUIT INT NOT NULL,
            REGISTRO INT NOT NULL,
            FECHA DATETIME,
            NUMERO_BASCULA SMALLINT,
            REGISTRO_TIQUE_BASCULA_INICIAL INT,
            TIPO_PROCEDENCIA TINYINT,
            NUMERO_PROCEDENCIA INT,
            TIPO_DESTINO TINYINT,
            NUMERO_DESTINO INT,
            CODIGO_MATERIA_PRIMA NVARCHAR(12),
            CODIGO_MATERIA_PRIMA_DESTINO NVARCHAR(12),
            PESO_BRUTO FLOAT,
            PESO_TARA FLOAT,
            PESO_NETO FLOAT,
            NUMERO_ALMACEN SMALLINT,
            CONDUCTOR NVARCHAR(50),
            DOMINIO NVARCHAR(10),
            DOMINIO_ACOPLADO NVARCHAR(10),
            OBSERVACIONES NVARCHAR(255),
            ANULADO BIT NOT NULL DEFAULT 0,
            F_ALTA DATETIME,
            F_MODI DATETIME,
            USUARIO NVARCHAR(50),
            CONSTRAINT PK_TIQUES_BASCULA_INTERNOS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO))")
    End Sub

End Class
