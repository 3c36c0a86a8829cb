''' <summary>
''' The harvest crews (TABLA_CUADRILLEROS) that weighbridge tickets name as harvester and payment orders pay per weight.
''' </summary>
Public Class oTABLA_CUADRILLEROS

    ''' <summary>Wrapped as a derived table named TABLA_CUADRILLEROS, so callers add their own WHERE on it.</summary>
    Public Const SQL As String = "SELECT * FROM (SELECT TABLA_CUADRILLEROS.REGISTRO_CUIT, TABLA_CUADRILLEROS.NUMERO, TABLA_CUADRILLEROS.NOMBRE, TABLA_CUADRILLEROS.NUMERO_DOCUMENTO, TABLA_CUADRILLEROS.NUMERO_OPERADOR, TABLA_CUADRILLEROS.DIRECCION, TABLA_CUADRILLEROS.LOCALIDAD, TABLA_CUADRILLEROS.CP, TABLA_CUADRILLEROS.CODIGO_PROVINCIA, TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA, TABLA_CUADRILLEROS.TE, TABLA_CUADRILLEROS.MAIL, TABLA_CUADRILLEROS.F_ALTA, TABLA_CUADRILLEROS.F_MODI, TABLA_CUADRILLEROS.USUARIO, LTRIM(STR(TABLA_CUADRILLEROS.NUMERO)) + ' ' + ISNULL(TABLA_CUADRILLEROS.NOMBRE, '') AS TEXTO_BUSCAR FROM TABLA_CUADRILLEROS LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_CUADRILLEROS.CODIGO_PROVINCIA) AS TABLA_CUADRILLEROS"

    ''' <summary>
    ''' Creates the table in the caller's transaction, keyed per company by NUMERO. The SQL constant
    ''' LEFT JOINs CODIGO_PROVINCIA to TIPOS_PROVINCIA, so a crew with no province or an unknown one
    ''' still appears, with NULL NOMBRE_PROVINCIA.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.EJECUTAR(trs, "
        CREATE TABLE TABLA_CUADRILLEROS (
            REGISTRO_CUIT INT NOT NULL,
            NUMERO INT NOT NULL,
            NOMBRE NVARCHAR(50),
            NUMERO_DOCUMENTO NVARCHAR(20),
            NUMERO_OPERADOR NVARCHAR(10),
            DIRECCION NVARCHAR(100),
            LOCALIDAD NVARCHAR(50),
            CP NVARCHAR(10),
            CODIGO_PROVINCIA SMALLINT,
            TE NVARCHAR(50),
            MAIL NVARCHAR(100),
            F_ALTA DATETIME,
            F_MODI DATETIME,
            USUARIO NVARCHAR(50),
            CONSTRAINT PK_TABLA_CUADRILLEROS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO))")
    End Sub

    ''' <summary>
    ''' Reads one column of the current company's crew. columna is part of the SQL text, and each
    ''' caller in this class passes a fixed column name.
    ''' </summary>
    Private Shared Function VALOR(ByVal columna As String, ByVal numero As Integer) As Object
        Return mDatosSQL.ESCALAR(Nothing, "SELECT " & columna & " FROM TABLA_CUADRILLEROS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero)
    End Function

    ''' <summary>
    ''' NUMERO is part of the key and is NOT NULL, so a found crew never yields DBNull.Value.
    ''' </summary>
    Public Shared Function EXISTE(ByVal numero As Integer) As Boolean
        Return VALOR("NUMERO", numero) IsNot DBNull.Value
    End Function

    Public Shared Function SELECT_NOMBRE(ByVal numero As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("NOMBRE", numero))
    End Function

    Public Shared Function SELECT_NUMERO_DOCUMENTO(ByVal numero As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("NUMERO_DOCUMENTO", numero))
    End Function

    ''' <summary>Deletes the crew with its per-item costs (TABLA_ITEMS_VENTA_CUADRILLEROS).</summary>
    Public Shared Sub DELETE(ByVal numero As Integer)
        ' Opens its own connection and transaction so both deletes succeed or fail together. The
        ' cost rows go first, then the crew. If either statement throws, Commit is never reached,
        ' and disposing the uncommitted transaction rolls both back.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs As SqlClient.SqlTransaction = cn.BeginTransaction
                mDatosSQL.EJECUTAR(trs, "DELETE FROM TABLA_ITEMS_VENTA_CUADRILLEROS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CUADRILLERO = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero)
                mDatosSQL.EJECUTAR(trs, "DELETE FROM TABLA_CUADRILLEROS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero)
                trs.Commit()
            End Using
        End Using
    End Sub

End Class
