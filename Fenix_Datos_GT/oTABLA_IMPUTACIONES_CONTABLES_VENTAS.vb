''' <summary>Ledger account (CODIGO_IMPUTACION) that each kind of sales entry (TIPO, one of TiposImputacionContableVentasENUM) is posted to, per company (TABLA_IMPUTACIONES_CONTABLES_VENTAS).</summary>
Public Class oTABLA_IMPUTACIONES_CONTABLES_VENTAS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE TABLA_IMPUTACIONES_CONTABLES_VENTAS (REGISTRO_CUIT INT NOT NULL, TIPO TINYINT NOT NULL, CODIGO_IMPUTACION NVARCHAR(14), " &
                        "CONSTRAINT PK_TABLA_IMPUTACIONES_CONTABLES_VENTAS PRIMARY KEY (REGISTRO_CUIT, TIPO))")
    End Sub

    Public Shared Function EXISTE(ByVal tipo As Integer) As Boolean
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM TABLA_IMPUTACIONES_CONTABLES_VENTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO = @TIPO", Nothing, "@TIPO", tipo)) > 0
    End Function

    ''' <summary>The account of that kind of entry; "" when none is set.</summary>
    Public Shared Function SELECT_CODIGO(ByVal tipo As mTiposGeneral.TiposImputacionContableVentasENUM) As String
        Dim o As Object = ESCALAR_VENTAS("SELECT CODIGO_IMPUTACION FROM TABLA_IMPUTACIONES_CONTABLES_VENTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO = @TIPO", Nothing, "@TIPO", CInt(tipo))
        Return If(o Is Nothing, "", o.ToString)
    End Function

    ''' <summary>codigo_imputacion Nothing stores no account.</summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal tipo As Integer, ByVal codigo_imputacion As String)
        EJECUTAR_VENTAS(trs, "INSERT INTO TABLA_IMPUTACIONES_CONTABLES_VENTAS (REGISTRO_CUIT, TIPO, CODIGO_IMPUTACION) VALUES (@REGISTRO_CUIT, @TIPO, @CODIGO)", "@TIPO", tipo, "@CODIGO", codigo_imputacion)
    End Sub

    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal tipo As Integer, ByVal codigo_imputacion As String)
        EJECUTAR_VENTAS(trs, "UPDATE TABLA_IMPUTACIONES_CONTABLES_VENTAS SET CODIGO_IMPUTACION = @CODIGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO = @TIPO", "@TIPO", tipo, "@CODIGO", codigo_imputacion)
    End Sub

    ''' <summary>Adds, with no account, every kind of sales entry the company does not have yet (one row per value of TiposImputacionContableVentasENUM).</summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        For Each tipo As Integer In [Enum].GetValues(GetType(mTiposGeneral.TiposImputacionContableVentasENUM)).Cast(Of Object).Select(Function(v) Convert.ToInt32(v)).Distinct
            If CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM TABLA_IMPUTACIONES_CONTABLES_VENTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO = @TIPO", trs, "@TIPO", tipo)) = 0 Then INSERT(trs, tipo, Nothing)
        Next
    End Sub
End Class
