''' <summary>
''' Ledger account (CODIGO_IMPUTACION) that each kind of compras entry (TIPO) is posted to, per
''' company (TABLA_IMPUTACIONES_CONTABLES_COMPRAS, key REGISTRO_CUIT + TIPO).
''' </summary>
Public Class oTABLA_IMPUTACIONES_CONTABLES_COMPRAS

    ''' <summary>
    ''' The key (REGISTRO_CUIT, TIPO) allows one row per kind and company, so INSERT of a kind
    ''' already present fails on the primary key; TIPO is TINYINT to match the Byte parameters, and
    ''' CODIGO_IMPUTACION may be NULL.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_TESORERIA(trs, "CREATE TABLE TABLA_IMPUTACIONES_CONTABLES_COMPRAS (REGISTRO_CUIT INT NOT NULL, TIPO TINYINT NOT NULL, CODIGO_IMPUTACION NVARCHAR(14), CONSTRAINT PK_TABLA_IMPUTACIONES_CONTABLES_COMPRAS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, TIPO))")
    End Sub

    Public Shared Function EXISTE(ByVal tipo As Byte) As Boolean
        ' The key keeps the count at 0 or 1, so the answer tells a caller whether the kind needs
        ' INSERT or UPDATE.
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_IMPUTACIONES_CONTABLES_COMPRAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO = @TIPO", "@TIPO", tipo)) > 0
    End Function

    ''' <summary>The account of that kind of entry; "" when none is set.</summary>
    Public Shared Function SELECT_CODIGO(ByVal tipo As Byte) As String
        Dim v = ESCALAR_TESORERIA(Nothing, "SELECT CODIGO_IMPUTACION FROM TABLA_IMPUTACIONES_CONTABLES_COMPRAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO = @TIPO", "@TIPO", tipo)
        ' A Nothing result means the kind has no row, and it is returned as "" so callers can
        ' compare with "" instead of testing for Nothing.
        Return If(v Is Nothing, "", CStr(v))
    End Function

    ''' <summary>codigo_imputacion Nothing stores no account.</summary>
    Public Shared Sub [INSERT](ByVal trs As SqlClient.SqlTransaction, ByVal tipo As Byte, ByVal codigo_imputacion As String)
        EJECUTAR_TESORERIA(trs, "INSERT INTO TABLA_IMPUTACIONES_CONTABLES_COMPRAS (REGISTRO_CUIT, TIPO, CODIGO_IMPUTACION) VALUES (@REGISTRO_CUIT, @TIPO, @CODIGO_IMPUTACION)", "@TIPO", tipo, "@CODIGO_IMPUTACION", codigo_imputacion)
    End Sub

    Public Shared Sub [UPDATE](ByVal trs As SqlClient.SqlTransaction, ByVal tipo As Byte, ByVal codigo_imputacion As String)
        ' A kind that was never inserted matches no row here and stays without an account, so it
        ' has to be added with INSERT first.
        EJECUTAR_TESORERIA(trs, "UPDATE TABLA_IMPUTACIONES_CONTABLES_COMPRAS SET CODIGO_IMPUTACION = @CODIGO_IMPUTACION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO = @TIPO", "@TIPO", tipo, "@CODIGO_IMPUTACION", codigo_imputacion)
    End Sub
End Class
