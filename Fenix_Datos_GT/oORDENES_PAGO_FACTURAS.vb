''' <summary>
''' The purchase invoices a payment order pays (ORDENES_PAGO_FACTURAS, key REGISTRO_CUIT + REGISTRO
''' of the order + REGISTRO_FACTURA), with the amount paid of each.
''' </summary>
Public Class oORDENES_PAGO_FACTURAS

    Public Shared Sub CREATE_ORDENES_PAGO_FACTURAS(ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_TESORERIA(trs, "CREATE TABLE ORDENES_PAGO_FACTURAS (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, REGISTRO_FACTURA INT NOT NULL, DESCRIPCION NVARCHAR(100), IMPORTE MONEY NOT NULL DEFAULT 0, CONSTRAINT PK_ORDENES_PAGO_FACTURAS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO, REGISTRO_FACTURA))")
    End Sub

    ''' <summary>How many orders pay the invoice; annulled orders count only with incluir_anulados.</summary>
    Public Shared Function SELECT_COUNT_REGISTRO_FACTURA(ByVal registro_factura As Integer, ByVal incluir_anulados As Boolean) As Integer
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM ORDENES_PAGO_FACTURAS INNER JOIN ORDENES_PAGO ON ORDENES_PAGO.REGISTRO_CUIT = ORDENES_PAGO_FACTURAS.REGISTRO_CUIT AND ORDENES_PAGO.REGISTRO = ORDENES_PAGO_FACTURAS.REGISTRO WHERE ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA = @REGISTRO_FACTURA AND (ORDENES_PAGO.ANULADO = 0 OR @INCLUIR = 1)",
                                        "@REGISTRO_FACTURA", registro_factura, "@INCLUIR", If(incluir_anulados, 1, 0)))
    End Function

    ''' <summary>Whether any order, annulled or not, names the invoice.</summary>
    Public Shared Function EXISTE_REGISTRO_FACTURA(ByVal registro_factura As Integer) As Boolean
        Return SELECT_COUNT_REGISTRO_FACTURA(registro_factura, True) > 0
    End Function
End Class
