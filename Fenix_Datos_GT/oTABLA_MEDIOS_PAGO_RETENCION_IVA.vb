''' <summary>
''' IVA withholding settings of a means of payment of that kind (key REGISTRO_CUIT + CODIGO of the means of payment): the regime and its description.
''' </summary>
Public Class oTABLA_MEDIOS_PAGO_RETENCION_IVA

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_TESORERIA(trs, "CREATE TABLE TABLA_MEDIOS_PAGO_RETENCION_IVA (REGISTRO_CUIT INT NOT NULL, CODIGO SMALLINT NOT NULL, PORCENTAJE DECIMAL(9, 4) NOT NULL DEFAULT 0, CODIGO_REGIMEN SMALLINT, DESCRIPCION_REGIMEN NVARCHAR(50), RETENER_SIEMPRE BIT NOT NULL DEFAULT 0, CONSTRAINT PK_TABLA_MEDIOS_PAGO_RETENCION_IVA PRIMARY KEY CLUSTERED (REGISTRO_CUIT, CODIGO))")
    End Sub

    Public Shared Sub [DELETE](ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Short)
        EJECUTAR_TESORERIA(trs, "DELETE FROM TABLA_MEDIOS_PAGO_RETENCION_IVA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)
    End Sub

    ''' <summary>Whether the means of payment has these settings.</summary>
    Public Shared Function EXISTE(ByVal codigo As Short) As Boolean
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM TABLA_MEDIOS_PAGO_RETENCION_IVA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)) > 0
    End Function

    ''' <summary>A column of the means of payment's settings; Nothing when it has none.</summary>
    Private Shared Function CAMPO(ByVal codigo As Short, ByVal columna As String) As Object
        Return ESCALAR_TESORERIA(Nothing, "SELECT " & columna & " FROM TABLA_MEDIOS_PAGO_RETENCION_IVA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@CODIGO", codigo)
    End Function

    Public Shared Sub [INSERT](ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Short, ByVal porcentaje As Decimal, ByVal codigo_regimen As Short, ByVal descripcion_regimen As String, ByVal retener_siempre As Boolean)
        EJECUTAR_TESORERIA(trs, "INSERT INTO TABLA_MEDIOS_PAGO_RETENCION_IVA (REGISTRO_CUIT, CODIGO, PORCENTAJE, CODIGO_REGIMEN, DESCRIPCION_REGIMEN, RETENER_SIEMPRE) VALUES (@REGISTRO_CUIT, @CODIGO, @PORCENTAJE, @CODIGO_REGIMEN, @DESCRIPCION_REGIMEN, @RETENER_SIEMPRE)",
                           "@CODIGO", codigo, "@PORCENTAJE", porcentaje, "@CODIGO_REGIMEN", codigo_regimen, "@DESCRIPCION_REGIMEN", If(descripcion_regimen, ""), "@RETENER_SIEMPRE", retener_siempre)
    End Sub

    ''' <summary>0 when the means of payment has no settings.</summary>
    Public Shared Function SELECT_CODIGO_REGIMEN(ByVal codigo As Short) As Short
        Dim v = CAMPO(codigo, "CODIGO_REGIMEN")
        Return If(v Is Nothing, CShort(0), CShort(v))
    End Function

    Public Shared Function SELECT_DESCRIPCION_REGIMEN(ByVal codigo As Short) As String
        Dim v = CAMPO(codigo, "DESCRIPCION_REGIMEN")
        Return If(v Is Nothing, "", CStr(v))
    End Function
End Class
