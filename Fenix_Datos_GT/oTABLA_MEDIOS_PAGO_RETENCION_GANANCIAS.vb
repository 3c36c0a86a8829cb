''' <summary>
''' Income-tax (Ganancias) withholding settings of a means of payment of that kind (key REGISTRO_CUIT + CODIGO of the means of payment): the rate, the amount not subject to it, the regime and its concept, and whether to withhold under the minimum.
''' </summary>
Public Class oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_TESORERIA(trs, "CREATE TABLE TABLA_MEDIOS_PAGO_RETENCION_GANANCIAS (REGISTRO_CUIT INT NOT NULL, CODIGO SMALLINT NOT NULL, PORCENTAJE DECIMAL(9, 4) NOT NULL DEFAULT 0, IMPORTE_NO_IMPONIBLE MONEY NOT NULL DEFAULT 0, CODIGO_REGIMEN SMALLINT, CONCEPTO_RETENCION NVARCHAR(128), RETENER_SIEMPRE BIT NOT NULL DEFAULT 0, CONSTRAINT PK_TABLA_MEDIOS_PAGO_RETENCION_GANANCIAS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, CODIGO))")
    End Sub

    Public Shared Sub [DELETE](ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Short)
        EJECUTAR_TESORERIA(trs, "DELETE FROM TABLA_MEDIOS_PAGO_RETENCION_GANANCIAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)
    End Sub

    ''' <summary>Whether the means of payment has these settings.</summary>
    Public Shared Function EXISTE(ByVal codigo As Short) As Boolean
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_MEDIOS_PAGO_RETENCION_GANANCIAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)) > 0
    End Function

    ''' <summary>A column of the means of payment's settings; Nothing when it has none.</summary>
    Private Shared Function CAMPO(ByVal codigo As Short, ByVal columna As String) As Object
        Return ESCALAR_TESORERIA(Nothing, "SELECT " & columna & " FROM TABLA_MEDIOS_PAGO_RETENCION_GANANCIAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)
    End Function

    ''' <summary>Whether a means of payment withholds under the regime.</summary>
    Public Shared Function EXISTE_CODIGO_REGIMEN(ByVal codigo_regimen As Short) As Boolean
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_MEDIOS_PAGO_RETENCION_GANANCIAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_REGIMEN = @CODIGO_REGIMEN", "@CODIGO_REGIMEN", codigo_regimen)) > 0
    End Function

    ''' <summary>The (lowest) code of the means of payment that withholds under the regime; 0 when none.</summary>
    Public Shared Function SELECT_CODIGO(ByVal codigo_regimen As Short) As Short
        Dim v = ESCALAR_TESORERIA(Nothing, "SELECT MIN(CODIGO) FROM TABLA_MEDIOS_PAGO_RETENCION_GANANCIAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_REGIMEN = @CODIGO_REGIMEN", "@CODIGO_REGIMEN", codigo_regimen)
        Return If(v Is Nothing, CShort(0), CShort(v))
    End Function

    Public Shared Sub [INSERT](ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Short, ByVal porcentaje As Decimal, ByVal importe_no_imponible As Decimal, ByVal codigo_regimen As Short, ByVal concepto_retencion As String, ByVal retener_siempre As Boolean)
        EJECUTAR_TESORERIA(trs, "INSERT INTO TABLA_MEDIOS_PAGO_RETENCION_GANANCIAS (REGISTRO_CUIT, CODIGO, PORCENTAJE, IMPORTE_NO_IMPONIBLE, CODIGO_REGIMEN, CONCEPTO_RETENCION, RETENER_SIEMPRE) VALUES (@REGISTRO_CUIT, @CODIGO, @PORCENTAJE, @IMPORTE_NO_IMPONIBLE, @CODIGO_REGIMEN, @CONCEPTO_RETENCION, @RETENER_SIEMPRE)",
                           "@CODIGO", codigo, "@PORCENTAJE", porcentaje, "@IMPORTE_NO_IMPONIBLE", importe_no_imponible, "@CODIGO_REGIMEN", codigo_regimen, "@CONCEPTO_RETENCION", If(concepto_retencion, ""), "@RETENER_SIEMPRE", retener_siempre)
    End Sub

    ''' <summary>0 when the means of payment has no settings.</summary>
    Public Shared Function SELECT_CODIGO_REGIMEN(ByVal codigo As Short) As Short
        Dim v = CAMPO(codigo, "CODIGO_REGIMEN")
        Return If(v Is Nothing, CShort(0), CShort(v))
    End Function

    Public Shared Function SELECT_CONCEPTO_RETENCION(ByVal codigo As Short) As String
        Dim v = CAMPO(codigo, "CONCEPTO_RETENCION")
        Return If(v Is Nothing, "", CStr(v))
    End Function

    Public Shared Function SELECT_PORCENTAJE(ByVal codigo As Short) As Decimal
        Dim v = CAMPO(codigo, "PORCENTAJE")
        Return If(v Is Nothing, 0D, CDec(v))
    End Function

    Public Shared Function SELECT_IMPORTE_NO_IMPONIBLE(ByVal codigo As Short) As Decimal
        Dim v = CAMPO(codigo, "IMPORTE_NO_IMPONIBLE")
        Return If(v Is Nothing, 0D, CDec(v))
    End Function

    Public Shared Function SELECT_RETENER_SIEMPRE(ByVal codigo As Short) As Boolean
        Dim v = CAMPO(codigo, "RETENER_SIEMPRE")
        Return v IsNot Nothing AndAlso CBool(v)
    End Function
End Class
