''' <summary>
''' The ledger's chart of accounts (TABLA_CUENTAS_CONTABLES, key REGISTRO_CUIT + CODIGO, the
''' account code as text such as "1.1.01.001") with its DESCRIPCION.
''' </summary>
Public Class oTABLA_CUENTAS_CONTABLES

    ''' <summary>Callers append WHERE on REGISTRO_CUIT and CODIGO.</summary>
    Public Const SQL As String = "SELECT REGISTRO_CUIT, CODIGO, DESCRIPCION FROM TABLA_CUENTAS_CONTABLES"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_TESORERIA(trs, "CREATE TABLE TABLA_CUENTAS_CONTABLES (REGISTRO_CUIT INT NOT NULL, CODIGO NVARCHAR(14) NOT NULL, DESCRIPCION NVARCHAR(100), CONSTRAINT PK_TABLA_CUENTAS_CONTABLES PRIMARY KEY CLUSTERED (REGISTRO_CUIT, CODIGO))")
    End Sub

    Public Shared Sub [DELETE](ByVal codigo As String)
        EJECUTAR_TESORERIA(Nothing, "DELETE FROM TABLA_CUENTAS_CONTABLES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)
    End Sub

    Public Shared Function EXISTE(ByVal codigo As String) As Boolean
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_CUENTAS_CONTABLES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", If(codigo, ""))) > 0
    End Function

    ''' <summary>"" for an account that does not exist.</summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal codigo As String) As String
        Dim v = ESCALAR_TESORERIA(Nothing, "SELECT DESCRIPCION FROM TABLA_CUENTAS_CONTABLES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", If(codigo, ""))
        Return If(v Is Nothing, "", CStr(v))
    End Function
End Class
