''' <summary>
''' The bank account an own-cheque means of payment draws on (key REGISTRO_CUIT + CODIGO of the means of payment): bank code, branch and account number, "" when not set.
''' </summary>
Public Class oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS

    ''' <summary>
    ''' REGISTRO_CUIT plus CODIGO is the primary key, so each means of payment of a company has at
    ''' most one account row. The three account columns allow NULL.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_TESORERIA(trs, "CREATE TABLE TABLA_MEDIOS_PAGO_CHEQUES_PROPIOS (REGISTRO_CUIT INT NOT NULL, CODIGO SMALLINT NOT NULL, CODIGO_BANCO NVARCHAR(10), CODIGO_SUCURSAL NVARCHAR(10), NUMERO_CUENTA NVARCHAR(22), CONSTRAINT PK_TABLA_MEDIOS_PAGO_CHEQUES_PROPIOS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, CODIGO))")
    End Sub

    ''' <summary>
    ''' The row is removed inside trs, so it stays until the caller commits. A code with no row
    ''' changes nothing.
    ''' </summary>
    Public Shared Sub [DELETE](ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Short)
        EJECUTAR_TESORERIA(trs, "DELETE FROM TABLA_MEDIOS_PAGO_CHEQUES_PROPIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)
    End Sub

    ''' <summary>Whether the means of payment has these settings.</summary>
    Public Shared Function EXISTE(ByVal codigo As Short) As Boolean
        ' Because of the primary key the count is only ever 0 or 1. The read passes Nothing as the
        ' transaction, so it runs outside any open trs.
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_MEDIOS_PAGO_CHEQUES_PROPIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)) > 0
    End Function

    ''' <summary>A column of the means of payment's settings; Nothing when it has none.</summary>
    Private Shared Function CAMPO(ByVal codigo As Short, ByVal columna As String) As Object
        ' columna is joined into the SELECT text, so it must be one of the column names the
        ' SELECT_ functions below pass.
        Return ESCALAR_TESORERIA(Nothing, "SELECT " & columna & " FROM TABLA_MEDIOS_PAGO_CHEQUES_PROPIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)
    End Function

    Public Shared Sub [INSERT](ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Short, ByVal codigo_banco As String, ByVal codigo_sucursal As String, ByVal numero_cuenta As String)
        ' Nothing arguments are stored as "" rather than NULL, so a row written with blanks reads
        ' back the same as a code that has no row.
        EJECUTAR_TESORERIA(trs, "INSERT INTO TABLA_MEDIOS_PAGO_CHEQUES_PROPIOS (REGISTRO_CUIT, CODIGO, CODIGO_BANCO, CODIGO_SUCURSAL, NUMERO_CUENTA) VALUES (@REGISTRO_CUIT, @CODIGO, @CODIGO_BANCO, @CODIGO_SUCURSAL, @NUMERO_CUENTA)",
                           "@CODIGO", codigo, "@CODIGO_BANCO", If(codigo_banco, ""), "@CODIGO_SUCURSAL", If(codigo_sucursal, ""), "@NUMERO_CUENTA", If(numero_cuenta, ""))
    End Sub

    Public Shared Function SELECT_CODIGO_BANCO(ByVal codigo As Short) As String
        Dim v = CAMPO(codigo, "CODIGO_BANCO")
        ' Nothing from CAMPO becomes "", so a code with no row reads as an empty bank code, as do
        ' the branch and account readers below.
        Return If(v Is Nothing, "", CStr(v))
    End Function

    Public Shared Function SELECT_CODIGO_SUCURSAL(ByVal codigo As Short) As String
        Dim v = CAMPO(codigo, "CODIGO_SUCURSAL")
        Return If(v Is Nothing, "", CStr(v))
    End Function

    Public Shared Function SELECT_NUMERO_CUENTA(ByVal codigo As Short) As String
        Dim v = CAMPO(codigo, "NUMERO_CUENTA")
        Return If(v Is Nothing, "", CStr(v))
    End Function
End Class
