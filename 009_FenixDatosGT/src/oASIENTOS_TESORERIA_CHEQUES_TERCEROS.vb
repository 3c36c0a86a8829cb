''' <summary>
''' Third-party cheques received in a treasury entry. Each keeps the internal number (NUMERO_LOCAL + REGISTRO_INTERNO) by which it is passed on later.
''' </summary>
Public Class oASIENTOS_TESORERIA_CHEQUES_TERCEROS

    ''' <summary>The columns after the entry's key; the queue and sending copies of the table have the same.</summary>
    Friend Const COLUMNAS As String = "BANCO NVARCHAR(50) NOT NULL, NUMERO_CHEQUE NVARCHAR(20) NOT NULL, FECHA_EMISION DATETIME, FECHA_COBRO DATETIME, IMPORTE MONEY, RENGLON_IMPUTACION SMALLINT, REGISTRO_INTERNO INT, NOMBRE NVARCHAR(50), CODIGO_BANCO NVARCHAR(10), CODIGO_SUCURSAL NVARCHAR(10), NUMERO_CUENTA NVARCHAR(22), HABILITADO_PARA_PAGO BIT NOT NULL DEFAULT 1, TIPO_CLAUSULA TINYINT"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "ASIENTOS_TESORERIA_CHEQUES_TERCEROS", COLUMNAS)
    End Sub

    ''' <summary>
    ''' How many times a cheque of that bank and number came in, leaving out the entry being
    ''' edited (numero_local + registro); compared with CUENTA_SALIDAS it tells whether the cheque
    ''' is still held.
    ''' </summary>
    Public Shared Function CUENTA_ENTRADAS(ByVal numero_local As Byte, ByVal registro As Integer, ByVal banco As String, ByVal numero_cheque As String) As Integer
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND BANCO = @BANCO AND NUMERO_CHEQUE = @NUMERO_CHEQUE AND NOT (NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO)",
                                        "@BANCO", banco, "@NUMERO_CHEQUE", numero_cheque, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro))
    End Function
End Class
