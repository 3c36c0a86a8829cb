''' <summary>
''' The means of payment each cash register takes (TABLA_CAJAS_MEDIOS_PAGO, key REGISTRO_CUIT +
''' NUMERO of the register + CODIGO of the means of payment).
''' </summary>
Public Class oTABLA_CAJAS_MEDIOS_PAGO

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_TESORERIA(trs, "CREATE TABLE TABLA_CAJAS_MEDIOS_PAGO (REGISTRO_CUIT INT NOT NULL, NUMERO SMALLINT NOT NULL, CODIGO SMALLINT NOT NULL, CONSTRAINT PK_TABLA_CAJAS_MEDIOS_PAGO PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO, CODIGO))")
    End Sub

    ''' <summary>Assigning the same means of payment twice to a register breaks the key and throws.</summary>
    Public Shared Sub [INSERT](ByVal trs As SqlClient.SqlTransaction, ByVal numero As Short, ByVal codigo As Short)
        EJECUTAR_TESORERIA(trs, "INSERT INTO TABLA_CAJAS_MEDIOS_PAGO (REGISTRO_CUIT, NUMERO, CODIGO) VALUES (@REGISTRO_CUIT, @NUMERO, @CODIGO)", "@NUMERO", numero, "@CODIGO", codigo)
    End Sub

    Public Shared Function EXISTE(ByVal numero As Short, ByVal codigo As Short) As Boolean
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_CAJAS_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO AND CODIGO = @CODIGO", "@NUMERO", numero, "@CODIGO", codigo)) > 0
    End Function

    ''' <summary>How many means of payment the register takes.</summary>
    Public Shared Function SELECT_COUNT(ByVal numero As Short) As Integer
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_CAJAS_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@NUMERO", numero))
    End Function
End Class
