''' <summary>
''' Gross-income (IIBB) withholding settings of a means of payment of that kind (key REGISTRO_CUIT + CODIGO of the means of payment): the jurisdiction, the rate, the least amount withheld, the regime and whether to withhold under the minimum.
''' </summary>
Public Class oTABLA_MEDIOS_PAGO_RETENCION_IIBB

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_TESORERIA(trs, "CREATE TABLE TABLA_MEDIOS_PAGO_RETENCION_IIBB (REGISTRO_CUIT INT NOT NULL, CODIGO SMALLINT NOT NULL, CODIGO_JURISDICCION SMALLINT, PORCENTAJE DECIMAL(9, 4) NOT NULL DEFAULT 0, RETENCION_MINIMA MONEY NOT NULL DEFAULT 0, CODIGO_REGIMEN NVARCHAR(10), RETENER_SIEMPRE BIT NOT NULL DEFAULT 0, CONSTRAINT PK_TABLA_MEDIOS_PAGO_RETENCION_IIBB PRIMARY KEY CLUSTERED (REGISTRO_CUIT, CODIGO))")
    End Sub

    Public Shared Sub [DELETE](ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Short)
        EJECUTAR_TESORERIA(trs, "DELETE FROM TABLA_MEDIOS_PAGO_RETENCION_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)
    End Sub

    ''' <summary>Whether the means of payment has these settings.</summary>
    Public Shared Function EXISTE(ByVal codigo As Short) As Boolean
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_MEDIOS_PAGO_RETENCION_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)) > 0
    End Function

    ''' <summary>A column of the means of payment's settings; Nothing when it has none.</summary>
    Private Shared Function CAMPO(ByVal codigo As Short, ByVal columna As String) As Object
        Return ESCALAR_TESORERIA(Nothing, "SELECT " & columna & " FROM TABLA_MEDIOS_PAGO_RETENCION_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)
    End Function

    ''' <summary>Whether a means of payment withholds under the regime.</summary>
    Public Shared Function EXISTE_CODIGO_REGIMEN(ByVal codigo_regimen As String) As Boolean
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_MEDIOS_PAGO_RETENCION_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_REGIMEN = @CODIGO_REGIMEN", "@CODIGO_REGIMEN", codigo_regimen)) > 0
    End Function

    ''' <summary>The (lowest) code of the means of payment that withholds under the regime; 0 when none.</summary>
    Public Shared Function SELECT_CODIGO(ByVal codigo_regimen As String) As Short
        Dim v = ESCALAR_TESORERIA(Nothing, "SELECT MIN(CODIGO) FROM TABLA_MEDIOS_PAGO_RETENCION_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_REGIMEN = @CODIGO_REGIMEN", "@CODIGO_REGIMEN", codigo_regimen)
        Return If(v Is Nothing, CShort(0), CShort(v))
    End Function

    Public Shared Sub [INSERT](ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Short, ByVal codigo_jurisdiccion As Short, ByVal porcentaje As Decimal, ByVal retencion_minima As Decimal, ByVal codigo_regimen As String, ByVal retener_siempre As Boolean)
        EJECUTAR_TESORERIA(trs, "INSERT INTO TABLA_MEDIOS_PAGO_RETENCION_IIBB (REGISTRO_CUIT, CODIGO, CODIGO_JURISDICCION, PORCENTAJE, RETENCION_MINIMA, CODIGO_REGIMEN, RETENER_SIEMPRE) VALUES (@REGISTRO_CUIT, @CODIGO, @CODIGO_JURISDICCION, @PORCENTAJE, @RETENCION_MINIMA, @CODIGO_REGIMEN, @RETENER_SIEMPRE)",
                           "@CODIGO", codigo, "@CODIGO_JURISDICCION", codigo_jurisdiccion, "@PORCENTAJE", porcentaje, "@RETENCION_MINIMA", retencion_minima, "@CODIGO_REGIMEN", If(codigo_regimen, ""), "@RETENER_SIEMPRE", retener_siempre)
    End Sub

    ''' <summary>0 when the means of payment has no settings.</summary>
    Public Shared Function SELECT_CODIGO_JURISDICCION(ByVal codigo As Short) As Short
        Dim v = CAMPO(codigo, "CODIGO_JURISDICCION")
        Return If(v Is Nothing, CShort(0), CShort(v))
    End Function

    Public Shared Function SELECT_CODIGO_REGIMEN(ByVal codigo As Short) As String
        Dim v = CAMPO(codigo, "CODIGO_REGIMEN")
        Return If(v Is Nothing, "", CStr(v))
    End Function

    Public Shared Function SELECT_PORCENTAJE(ByVal codigo As Short) As Decimal
        Dim v = CAMPO(codigo, "PORCENTAJE")
        Return If(v Is Nothing, 0D, CDec(v))
    End Function

    ''' <summary>The least amount withheld; 0 when the means of payment has no settings.</summary>
    Public Shared Function SELECT_RETENCION_MINIMA(ByVal codigo As Short) As Decimal
        Dim v = CAMPO(codigo, "RETENCION_MINIMA")
        Return If(v Is Nothing, 0D, CDec(v))
    End Function

    Public Shared Function SELECT_RETENER_SIEMPRE(ByVal codigo As Short) As Boolean
        Dim v = CAMPO(codigo, "RETENER_SIEMPRE")
        Return v IsNot Nothing AndAlso CBool(v)
    End Function
End Class
