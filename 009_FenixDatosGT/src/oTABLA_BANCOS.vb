''' <summary>
''' The bank list (TABLA_BANCOS: CODIGO, NOMBRE), common to all companies and loaded from the
''' banks sheet. The cheque screens show the name and look the code up by it.
''' </summary>
Public Class oTABLA_BANCOS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_TESORERIA(trs, "CREATE TABLE TABLA_BANCOS (CODIGO INT NOT NULL, NOMBRE NVARCHAR(100), CONSTRAINT PK_TABLA_BANCOS PRIMARY KEY CLUSTERED (CODIGO))")
    End Sub

    Public Shared Sub [INSERT](ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Integer, ByVal nombre As String)
        EJECUTAR_TESORERIA(trs, "INSERT INTO TABLA_BANCOS (CODIGO, NOMBRE) VALUES (@CODIGO, @NOMBRE)", "@CODIGO", codigo, "@NOMBRE", nombre)
    End Sub

    ''' <summary>Whether a bank has that name.</summary>
    Public Shared Function EXISTE(ByVal nombre As String) As Boolean
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_BANCOS WHERE NOMBRE = @NOMBRE", "@NOMBRE", nombre)) > 0
    End Function

    ''' <summary>The code of the bank with that name; 0 when none.</summary>
    Public Shared Function SELECT_CODIGO(ByVal nombre As String) As Integer
        Dim v = ESCALAR_TESORERIA(Nothing, "SELECT MIN(CODIGO) FROM TABLA_BANCOS WHERE NOMBRE = @NOMBRE", "@NOMBRE", nombre)
        Return If(v Is Nothing, 0, CInt(v))
    End Function

    ''' <summary>"" for a code that is not in the list.</summary>
    Public Shared Function SELECT_NOMBRE(ByVal codigo As Integer) As String
        Dim v = ESCALAR_TESORERIA(Nothing, "SELECT NOMBRE FROM TABLA_BANCOS WHERE CODIGO = @CODIGO", "@CODIGO", codigo)
        Return If(v Is Nothing, "", CStr(v))
    End Function
End Class
