''' <summary>
''' Gross-income (IIBB) withholding made on a payment, one per entry.
''' </summary>
Public Class oASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB", "PORCENTAJE REAL, IMPORTE_NETO MONEY, IMPORTE_RETENIDO MONEY, NUMERO_CERTIFICADO INT, DESCRIPCION NVARCHAR(50), CODIGO_JURISDICCION SMALLINT, CODIGO_REGIMEN NVARCHAR(10), CODIGO_MOTIVO SMALLINT, RENGLON_IMPUTACION SMALLINT", "")
    End Sub

    ''' <summary>Whether the entry withheld gross-income tax.</summary>
    Public Shared Function EXISTE(ByVal numero_local As Byte, ByVal registro As Integer) As Boolean
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)) > 0
    End Function

    ''' <summary>How many withholdings were made under the regime (a regime in use keeps its code).</summary>
    Public Shared Function SELECT_COUNT(ByVal codigo_regimen As String) As Integer
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_REGIMEN = @CODIGO_REGIMEN", "@CODIGO_REGIMEN", codigo_regimen))
    End Function
End Class
