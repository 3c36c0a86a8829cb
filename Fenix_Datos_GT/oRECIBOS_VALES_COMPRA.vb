''' <summary>Purchase vouchers a receipt pays (RECIBOS_VALES_COMPRA): the voucher (REGISTRO_VALES_COMPRA) and the amount.</summary>
Public Class oRECIBOS_VALES_COMPRA

    ''' <summary>
    ''' The key is the receipt plus RENGLON, so one receipt can hold several lines, even several
    ''' that pay the same voucher.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE RECIBOS_VALES_COMPRA (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, RENGLON SMALLINT NOT NULL, REGISTRO_VALES_COMPRA INT NOT NULL, IMPORTE MONEY, " &
                        "CONSTRAINT PK_RECIBOS_VALES_COMPRA PRIMARY KEY (REGISTRO_CUIT, REGISTRO, RENGLON))")
    End Sub

    ''' <summary>
    ''' Adds up every line of receipt registro that pays voucher registro_vales_compra, so lines of
    ''' 100 and 50 for the same voucher return 150.
    ''' </summary>
    Public Shared Function SELECT_IMPORTE(ByVal registro As Integer, ByVal registro_vales_compra As Integer) As Decimal
        ' Only @REGISTRO and @VALE are passed as name and value pairs; @REGISTRO_CUIT is not
        ' passed here.
        Dim o As Object = ESCALAR_VENTAS("SELECT SUM(IMPORTE) FROM RECIBOS_VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND REGISTRO_VALES_COMPRA = @VALE", Nothing,
                                         "@REGISTRO", registro, "@VALE", registro_vales_compra)
        Return If(o Is Nothing, 0D, Convert.ToDecimal(o))
    End Function

    ''' <summary>Receipts that pay the voucher; without incluir_anulados, void ones are not counted.</summary>
    Public Shared Function SELECT_COUNT_REGISTRO_VALES_COMPRA(ByVal registro_vales_compra As Integer, ByVal incluir_anulados As Boolean) As Integer
        ' COUNT(*) counts joined lines, not receipts, so a receipt with two lines for the voucher
        ' counts twice; with incluir_anulados False, ISNULL treats a receipt whose ANULADO is NULL
        ' as not void.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM RECIBOS_VALES_COMPRA V INNER JOIN RECIBOS ON RECIBOS.REGISTRO_CUIT = V.REGISTRO_CUIT AND RECIBOS.REGISTRO = V.REGISTRO " &
                                   "WHERE V.REGISTRO_CUIT = @REGISTRO_CUIT AND V.REGISTRO_VALES_COMPRA = @VALE" & If(incluir_anulados, "", " AND ISNULL(RECIBOS.ANULADO, 0) = 0"), Nothing, "@VALE", registro_vales_compra))
    End Function
End Class
