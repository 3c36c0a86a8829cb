''' <summary>
''' Advances of earlier orders that a payment order applies (ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA,
''' key REGISTRO_CUIT + REGISTRO of the applying order + REGISTRO_ORDEN_PAGO of the advance), with
''' the amount applied.
''' </summary>
Public Class oORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_TESORERIA(trs, "CREATE TABLE ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, REGISTRO_ORDEN_PAGO INT NOT NULL, IMPORTE MONEY NOT NULL DEFAULT 0, CONSTRAINT PK_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO, REGISTRO_ORDEN_PAGO))")
    End Sub

    ''' <summary>What order registro applies of the advance of order registro_orden_pago; 0 when nothing.</summary>
    Public Shared Function SELECT_IMPUTACIONES_PAGOS_A_CUENTA_MONTO(ByVal registro As Integer, ByVal registro_orden_pago As Integer) As Decimal
        Dim v = ESCALAR_TESORERIA(Nothing, "SELECT SUM(IMPORTE) FROM ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND REGISTRO_ORDEN_PAGO = @REGISTRO_ORDEN_PAGO", "@REGISTRO", registro, "@REGISTRO_ORDEN_PAGO", registro_orden_pago)
        Return If(v Is Nothing, 0D, CDec(v))
    End Function
End Class
