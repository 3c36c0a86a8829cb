''' <summary>Invoices a receipt pays (RECIBOS_FACTURAS, key REGISTRO_CUIT + REGISTRO of the receipt + RENGLON): the invoice and the amount in the receipt's currency, with both rates.</summary>
Public Class oRECIBOS_FACTURAS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE RECIBOS_FACTURAS (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, RENGLON SMALLINT NOT NULL, NUMERO_LOCAL_FACTURA TINYINT, REGISTRO_FACTURA INT, " &
                        "DESCRIPCION NVARCHAR(200), IMPORTE MONEY, TIPO_MONEDA TINYINT, COTIZACION_MONEDA_FACTURA MONEY, COTIZACION_MONEDA_RECIBO MONEY, CONSTRAINT PK_RECIBOS_FACTURAS PRIMARY KEY (REGISTRO_CUIT, REGISTRO, RENGLON))")
    End Sub

    ''' <summary>Rows with the amount in local currency (times the receipt's rate) for the conversions that name it; otherwise as stored.</summary>
    Public Shared Function get_SQL(Optional ByVal tipo_conversion As mTiposGeneral.TiposConversionMonetariaENUM = mTiposGeneral.TiposConversionMonetariaENUM.IMPORTE_ORIGINAL) As String
        Return "SELECT RECIBOS_FACTURAS.REGISTRO_CUIT, RECIBOS_FACTURAS.REGISTRO, RECIBOS_FACTURAS.RENGLON, RECIBOS_FACTURAS.NUMERO_LOCAL_FACTURA, RECIBOS_FACTURAS.REGISTRO_FACTURA, RECIBOS_FACTURAS.DESCRIPCION, " &
               "RECIBOS_FACTURAS.TIPO_MONEDA, RECIBOS_FACTURAS.COTIZACION_MONEDA_FACTURA, RECIBOS_FACTURAS.COTIZACION_MONEDA_RECIBO, " &
               If(oRECIBOS.A_MONEDA_LOCAL(tipo_conversion), "ISNULL(RECIBOS_FACTURAS.COTIZACION_MONEDA_RECIBO, 1) * ", "") & "ISNULL(RECIBOS_FACTURAS.IMPORTE, 0) AS IMPORTE FROM RECIBOS_FACTURAS"
    End Function

    ''' <summary>What a receipt pays of an invoice.</summary>
    Public Shared Function SELECT_IMPORTE(ByVal registro_recibo As Integer, ByVal numero_local_factura As Integer, ByVal registro_factura As Integer) As Decimal
        Dim o As Object = ESCALAR_VENTAS("SELECT SUM(IMPORTE) FROM RECIBOS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND NUMERO_LOCAL_FACTURA = @NUMERO_LOCAL AND REGISTRO_FACTURA = @REGISTRO_FACTURA", Nothing,
                                         "@REGISTRO", registro_recibo, "@NUMERO_LOCAL", numero_local_factura, "@REGISTRO_FACTURA", registro_factura)
        Return If(o Is Nothing, 0D, Convert.ToDecimal(o))
    End Function

    ''' <summary>Receipts that pay the invoice; without incluir_anulados, void receipts are not counted.</summary>
    Public Shared Function SELECT_COUNT_REGISTRO_FACTURA(ByVal numero_local_factura As Integer, ByVal registro_factura As Integer, Optional ByVal incluir_anulados As Boolean = True) As Integer
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM RECIBOS_FACTURAS INNER JOIN RECIBOS ON RECIBOS.REGISTRO_CUIT = RECIBOS_FACTURAS.REGISTRO_CUIT AND RECIBOS.REGISTRO = RECIBOS_FACTURAS.REGISTRO " &
                                   "WHERE RECIBOS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND RECIBOS_FACTURAS.NUMERO_LOCAL_FACTURA = @NUMERO_LOCAL AND RECIBOS_FACTURAS.REGISTRO_FACTURA = @REGISTRO" &
                                   If(incluir_anulados, "", " AND ISNULL(RECIBOS.ANULADO, 0) = 0"), Nothing, "@NUMERO_LOCAL", numero_local_factura, "@REGISTRO", registro_factura))
    End Function
End Class
