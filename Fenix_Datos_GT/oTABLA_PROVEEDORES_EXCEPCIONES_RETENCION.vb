''' <summary>
''' Periods in which a supplier is exempt from a withholding (TABLA_PROVEEDORES_EXCEPCIONES_RETENCION):
''' per supplier, withholding type and regime code, from DESDE to HASTA, both periods as "yyyy/MM" text
''' (so they compare in order as text). An empty regime code stands for every regime of the type.
''' </summary>
Public Class oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION

    ''' <summary>The exceptions with their withholding type's description and TEXTO_CLAVE (type + regime); a derived table so callers add their own WHERE.</summary>
    Public Const SQL As String = "SELECT * FROM (SELECT TABLA_PROVEEDORES_EXCEPCIONES_RETENCION.*, TIPOS_RETENCION_ORDENES_PAGO.DESCRIPCION AS DESCRIPCION_TIPO_RETENCION, LTRIM(STR(TABLA_PROVEEDORES_EXCEPCIONES_RETENCION.TIPO_RETENCION)) + TABLA_PROVEEDORES_EXCEPCIONES_RETENCION.CODIGO_REGIMEN AS TEXTO_CLAVE " &
        "FROM TABLA_PROVEEDORES_EXCEPCIONES_RETENCION LEFT JOIN TIPOS_RETENCION_ORDENES_PAGO ON TIPOS_RETENCION_ORDENES_PAGO.TIPO = TABLA_PROVEEDORES_EXCEPCIONES_RETENCION.TIPO_RETENCION) AS TABLA_PROVEEDORES_EXCEPCIONES_RETENCION"

    ''' <summary>
    ''' Runs inside the caller's transaction, so a rollback of trs also undoes the table. The key
    ''' (REGISTRO_CUIT, NUMERO, TIPO_RETENCION, CODIGO_REGIMEN) allows only one row per supplier,
    ''' type and regime, so a new period for the same combination has to go through UPDATE rather
    ''' than a second INSERT. CODIGO_REGIMEN is NOT NULL, so callers must always pass a string.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.EJECUTAR(trs, "
        CREATE TABLE TABLA_PROVEEDORES_EXCEPCIONES_RETENCION (
            REGISTRO_CUIT INT NOT NULL,
            NUMERO INT NOT NULL,
            TIPO_RETENCION TINYINT NOT NULL,
            CODIGO_REGIMEN NVARCHAR(10) NOT NULL,
            DESDE NVARCHAR(7),
            HASTA NVARCHAR(7),
            OBSERVACIONES NVARCHAR(255),
            F_ALTA DATETIME,
            F_MODI DATETIME,
            USUARIO NVARCHAR(50),
            CONSTRAINT PK_TABLA_PROVEEDORES_EXCEPCIONES_RETENCION PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO, TIPO_RETENCION, CODIGO_REGIMEN))")
    End Sub

    ''' <summary>
    ''' Reads one column of one exception of the current company (mDB.REGISTRO_CUIT) through
    ''' mDatosSQL.ESCALAR with no transaction, and A_TEXTO turns the result into text. The column
    ''' name is concatenated into the SQL, so only fixed names are passed here, as DESDE, HASTA and
    ''' OBSERVACIONES do.
    ''' </summary>
    Private Shared Function VALOR(ByVal columna As String, ByVal numero As Integer, ByVal tipo_retencion As Byte, ByVal codigo_regimen As String) As String
        Return mDatosSQL.A_TEXTO(mDatosSQL.ESCALAR(Nothing, "SELECT " & columna & " FROM TABLA_PROVEEDORES_EXCEPCIONES_RETENCION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO AND TIPO_RETENCION = @TIPO AND CODIGO_REGIMEN = @CODIGO",
                                                           "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero, "@TIPO", tipo_retencion, "@CODIGO", codigo_regimen))
    End Function

    ''' <summary>First period of the exception, "yyyy/MM".</summary>
    Public Shared Function DESDE(ByVal numero As Integer, ByVal tipo_retencion As Byte, ByVal codigo_regimen As String) As String
        ' Runs outside any transaction, so a period written in a still-open trs is not seen here.
        Return VALOR("DESDE", numero, tipo_retencion, codigo_regimen)
    End Function

    ''' <summary>Last period of the exception, "yyyy/MM".</summary>
    Public Shared Function HASTA(ByVal numero As Integer, ByVal tipo_retencion As Byte, ByVal codigo_regimen As String) As String
        ' Same read as DESDE but for the closing period; compared as text against other "yyyy/MM"
        ' periods by EXISTE.
        Return VALOR("HASTA", numero, tipo_retencion, codigo_regimen)
    End Function

    ''' <summary>
    ''' The free-text note of the exception, read through VALOR like the periods.
    ''' </summary>
    Public Shared Function OBSERVACIONES(ByVal numero As Integer, ByVal tipo_retencion As Byte, ByVal codigo_regimen As String) As String
        Return VALOR("OBSERVACIONES", numero, tipo_retencion, codigo_regimen)
    End Function

    ''' <summary>Whether the supplier is exempt from this withholding type and regime in the period ("yyyy/MM").</summary>
    Public Shared Function EXISTE(ByVal numero As Integer, ByVal tipo_retencion As Byte, ByVal codigo_regimen As String, ByVal periodo As String) As Boolean
        ' Periods are compared as text, which works because years come first and months are
        ' zero-padded: within one year, month 07 falls between 03 and 12 character by character.
        ' Only the exact regime code passed is matched, so a caller checking the every-regime row
        ' has to call again with that code. A row with NULL DESDE or HASTA never matches, since a
        ' comparison with NULL is not true.
        Return mDatosSQL.ESCALAR(Nothing, "SELECT TOP 1 NUMERO FROM TABLA_PROVEEDORES_EXCEPCIONES_RETENCION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO AND TIPO_RETENCION = @TIPO AND CODIGO_REGIMEN = @CODIGO AND DESDE <= @PERIODO AND HASTA >= @PERIODO",
                                     "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero, "@TIPO", tipo_retencion, "@CODIGO", codigo_regimen, "@PERIODO", periodo) IsNot DBNull.Value
    End Function

    ''' <summary>
    ''' Stamps F_ALTA with the local clock and the current user. F_MODI stays NULL until the first
    ''' UPDATE. A second insert with the same key violates the primary key and fails inside trs.
    ''' </summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal tipo_retencion As Byte, ByVal codigo_regimen As String, ByVal desde As String, ByVal hasta As String, ByVal observaciones As String)
        mDatosSQL.EJECUTAR(trs, "INSERT INTO TABLA_PROVEEDORES_EXCEPCIONES_RETENCION (REGISTRO_CUIT, NUMERO, TIPO_RETENCION, CODIGO_REGIMEN, DESDE, HASTA, OBSERVACIONES, F_ALTA, USUARIO) VALUES (@REGISTRO_CUIT, @NUMERO, @TIPO, @CODIGO, @DESDE, @HASTA, @OBSERVACIONES, @AHORA, @USUARIO)",
                               "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero, "@TIPO", tipo_retencion, "@CODIGO", codigo_regimen, "@DESDE", desde, "@HASTA", hasta, "@OBSERVACIONES", observaciones, "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO)
    End Sub

    ''' <summary>
    ''' The key columns cannot change here, so moving an exception to another type or regime takes
    ''' DELETE then INSERT. The update sets F_MODI and overwrites USUARIO, leaving F_ALTA as it was.
    ''' </summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal tipo_retencion As Byte, ByVal codigo_regimen As String, ByVal desde As String, ByVal hasta As String, ByVal observaciones As String)
        mDatosSQL.EJECUTAR(trs, "UPDATE TABLA_PROVEEDORES_EXCEPCIONES_RETENCION SET DESDE = @DESDE, HASTA = @HASTA, OBSERVACIONES = @OBSERVACIONES, F_MODI = @AHORA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO AND TIPO_RETENCION = @TIPO AND CODIGO_REGIMEN = @CODIGO",
                               "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero, "@TIPO", tipo_retencion, "@CODIGO", codigo_regimen, "@DESDE", desde, "@HASTA", hasta, "@OBSERVACIONES", observaciones, "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO)
    End Sub

    ''' <summary>
    ''' Removes the single row of that key. When no row matches, nothing changes and no error is
    ''' raised.
    ''' </summary>
    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal tipo_retencion As Byte, ByVal codigo_regimen As String)
        mDatosSQL.EJECUTAR(trs, "DELETE FROM TABLA_PROVEEDORES_EXCEPCIONES_RETENCION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO AND TIPO_RETENCION = @TIPO AND CODIGO_REGIMEN = @CODIGO",
                               "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero, "@TIPO", tipo_retencion, "@CODIGO", codigo_regimen)
    End Sub

End Class
