''' <summary>
''' Treasury accounts (TABLA_CUENTAS_TESORERIA, key REGISTRO_CUIT + CODIGO): cash, banks, cheque
''' portfolios, withholdings; each with its kind (TIPO, TiposCuentaTesoreriaENUM), the ledger
''' account it posts to (CODIGO_IMPUTACION), whether its balance is counted at closings
''' (ARQUEA_SALDO) and its currency (TIPO_MONEDA).
''' </summary>
Public Class oTABLA_CUENTAS_TESORERIA

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_TESORERIA(trs, "CREATE TABLE TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT INT NOT NULL, CODIGO SMALLINT NOT NULL, DESCRIPCION NVARCHAR(50), TIPO TINYINT, CODIGO_IMPUTACION NVARCHAR(14), ARQUEA_SALDO BIT NOT NULL DEFAULT 0, TIPO_MONEDA SMALLINT, CONSTRAINT PK_TABLA_CUENTAS_TESORERIA PRIMARY KEY CLUSTERED (REGISTRO_CUIT, CODIGO))")
    End Sub

    Public Shared Sub [INSERT](ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Short, ByVal descripcion As String, ByVal tipo As TiposCuentaTesoreriaENUM, ByVal codigo_imputacion As String, ByVal arquea_saldo As Boolean, ByVal tipo_moneda As TiposMonedaENUM)
        EJECUTAR_TESORERIA(trs, "INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO, CODIGO_IMPUTACION, ARQUEA_SALDO, TIPO_MONEDA) VALUES (@REGISTRO_CUIT, @CODIGO, @DESCRIPCION, @TIPO, @CODIGO_IMPUTACION, @ARQUEA_SALDO, @TIPO_MONEDA)",
                           "@CODIGO", codigo, "@DESCRIPCION", descripcion, "@TIPO", CByte(tipo), "@CODIGO_IMPUTACION", codigo_imputacion, "@ARQUEA_SALDO", arquea_saldo, "@TIPO_MONEDA", CShort(tipo_moneda))
    End Sub

    Public Shared Sub [DELETE](ByVal codigo As Short)
        EJECUTAR_TESORERIA(Nothing, "DELETE FROM TABLA_CUENTAS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)
    End Sub

    ''' <summary>Renumbers the account; the tables that reference the code are changed by their own classes.</summary>
    Public Shared Sub UPDATE_CODIGO(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_actual As Short, ByVal codigo_nuevo As Short)
        EJECUTAR_TESORERIA(trs, "UPDATE TABLA_CUENTAS_TESORERIA SET CODIGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @ACTUAL", "@NUEVO", codigo_nuevo, "@ACTUAL", codigo_actual)
    End Sub

    Public Shared Function EXISTE(ByVal codigo As Short) As Boolean
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_CUENTAS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)) > 0
    End Function

    Public Shared Function SELECT_COUNT() As Integer
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_CUENTAS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT"))
    End Function

    Private Shared Function CAMPO(ByVal codigo As Short, ByVal columna As String) As Object
        Return ESCALAR_TESORERIA(Nothing, "SELECT " & columna & " FROM TABLA_CUENTAS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)
    End Function

    ''' <summary>"" for an account that does not exist.</summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal codigo As Short) As String
        Dim v = CAMPO(codigo, "DESCRIPCION")
        Return If(v Is Nothing, "", CStr(v))
    End Function

    Public Shared Function SELECT_CODIGO_IMPUTACION(ByVal codigo As Short) As String
        Dim v = CAMPO(codigo, "CODIGO_IMPUTACION")
        Return If(v Is Nothing, "", CStr(v))
    End Function

    ''' <summary>0 (no kind) for an account that does not exist.</summary>
    Public Shared Function SELECT_TIPO(ByVal codigo As Short) As TiposCuentaTesoreriaENUM
        Dim v = CAMPO(codigo, "TIPO")
        Return If(v Is Nothing, CType(0, TiposCuentaTesoreriaENUM), CType(CInt(v), TiposCuentaTesoreriaENUM))
    End Function

    ''' <summary>The local currency when the account names none.</summary>
    Public Shared Function SELECT_TIPO_MONEDA(ByVal codigo As Short) As Short
        Dim v = CAMPO(codigo, "TIPO_MONEDA")
        Return If(v Is Nothing, CShort(TiposMonedaENUM.MonedaLocal), CShort(v))
    End Function
End Class
