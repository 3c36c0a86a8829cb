''' <summary>Earlier advances a receipt uses (RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA): the advance's receipt (REGISTRO_RECIBO) and the amount taken from it.</summary>
Public Class oRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, RENGLON SMALLINT NOT NULL, REGISTRO_RECIBO INT NOT NULL, " &
                        "NUMERO_LOCAL_FACTURA TINYINT, REGISTRO_FACTURA INT, IMPORTE MONEY, CONSTRAINT PK_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA PRIMARY KEY (REGISTRO_CUIT, REGISTRO, RENGLON))")
    End Sub

    ''' <summary>What receipt registro takes from the advance of receipt registro_recibo.</summary>
    Public Shared Function SELECT_MONTO(ByVal registro As Integer, ByVal registro_recibo As Integer) As Decimal
        Dim o As Object = ESCALAR_VENTAS("SELECT SUM(IMPORTE) FROM RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND REGISTRO_RECIBO = @REGISTRO_RECIBO", Nothing,
                                         "@REGISTRO", registro, "@REGISTRO_RECIBO", registro_recibo)
        Return If(o Is Nothing, 0D, Convert.ToDecimal(o))
    End Function

    ''' <summary>Receipts that use the advance of receipt registro_recibo; without incluir_anulados, void ones are not counted.</summary>
    Public Shared Function SELECT_COUNT_REGISTRO_RECIBO(ByVal registro_recibo As Integer, ByVal incluir_anulados As Boolean) As Integer
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA I INNER JOIN RECIBOS ON RECIBOS.REGISTRO_CUIT = I.REGISTRO_CUIT AND RECIBOS.REGISTRO = I.REGISTRO " &
                                   "WHERE I.REGISTRO_CUIT = @REGISTRO_CUIT AND I.REGISTRO_RECIBO = @REGISTRO" & If(incluir_anulados, "", " AND ISNULL(RECIBOS.ANULADO, 0) = 0"), Nothing, "@REGISTRO", registro_recibo))
    End Function

    ''' <summary>Advances used by receipt registro whose own receipt has been voided.</summary>
    Public Shared Function SELECT_COUNT_ANULADOS(ByVal registro As Integer) As Integer
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA I INNER JOIN RECIBOS ON RECIBOS.REGISTRO_CUIT = I.REGISTRO_CUIT AND RECIBOS.REGISTRO = I.REGISTRO_RECIBO " &
                                   "WHERE I.REGISTRO_CUIT = @REGISTRO_CUIT AND I.REGISTRO = @REGISTRO AND ISNULL(RECIBOS.ANULADO, 0) = 1", Nothing, "@REGISTRO", registro))
    End Function
End Class
