''' <summary>
''' Own cheques the bank has debited, recorded by the treasury entry of the debit.
''' </summary>
Public Class oASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS", "BANCO NVARCHAR(50) NOT NULL, NUMERO_CHEQUE NVARCHAR(20) NOT NULL, FECHA_EMISION DATETIME, FECHA_COBRO DATETIME, IMPORTE MONEY, RENGLON_IMPUTACION SMALLINT, REGISTRO_INTERNO INT, NOMBRE NVARCHAR(50), CODIGO_BANCO NVARCHAR(10), CODIGO_SUCURSAL NVARCHAR(10), NUMERO_CUENTA NVARCHAR(22), TIPO_CLAUSULA TINYINT, TIPO_ENTREGA TINYINT, DEPOSITO_CODIGO_BANCO NVARCHAR(10), DEPOSITO_CODIGO_SUCURSAL NVARCHAR(10), DEPOSITO_NOMBRE_BANCO NVARCHAR(50), DEPOSITO_NUMERO_CUENTA NVARCHAR(22)", "BANCO, NUMERO_CHEQUE")
    End Sub

    ''' <summary>Whether the own cheque of that bank and number is in this table.</summary>
    Public Shared Function EXISTE(ByVal banco As String, ByVal numero_cheque As String) As Boolean
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND BANCO = @BANCO AND NUMERO_CHEQUE = @NUMERO_CHEQUE", "@BANCO", banco, "@NUMERO_CHEQUE", numero_cheque)) > 0
    End Function

    ''' <summary>Whether the own cheque with that internal number (REGISTRO_INTERNO, as the cheque issued carries it) has been debited.</summary>
    Public Shared Function EXISTE(ByVal registro_interno As Integer) As Boolean
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_INTERNO = @REGISTRO_INTERNO", "@REGISTRO_INTERNO", registro_interno)) > 0
    End Function
End Class
