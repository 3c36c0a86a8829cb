''' <summary>
''' Income-tax (Ganancias) withholding made on a payment, one per entry, with the month's accumulations.
''' </summary>
Public Class oASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS", "FECHA DATETIME, CODIGO_REGIMEN SMALLINT, NUMERO_CERTIFICADO INT, IMPORTE_PAGOS_MES MONEY, IMPORTE_RETENCIONES_MES MONEY, IMPORTE_NETO MONEY, PORCENTAJE DECIMAL(9, 4), IMPORTE_RETENCION MONEY, IMPORTE_RETENIDO MONEY, IMPORTE_NO_IMPONIBLE MONEY, CONCEPTO_RETENCION NVARCHAR(128)", "")
    End Sub

    ''' <summary>Whether the entry withheld income tax.</summary>
    Public Shared Function EXISTE(ByVal numero_local As Byte, ByVal registro As Integer) As Boolean
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)) > 0
    End Function

    ''' <summary>The income tax the entry withheld; 0 when none.</summary>
    Public Shared Function SELECT_IMPORTE_RETENIDO(ByVal numero_local As Byte, ByVal registro As Integer) As Decimal
        Dim v = ESCALAR_TESORERIA(Nothing, "SELECT SUM(IMPORTE_RETENIDO) FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
        Return If(v Is Nothing, 0D, CDec(v))
    End Function
End Class
