''' <summary>Lines of other vouchers that a voucher refers to (VENTAS_FACTURAS_FACTURAS), as a credit note refers to the invoice it credits.</summary>
Public Class oVENTAS_FACTURAS_FACTURAS

    Friend Const COLUMNAS As String = "
         REGISTRO_CUIT INT NOT NULL,
         NUMERO_LOCAL TINYINT NOT NULL,
         REGISTRO INT NOT NULL,
         RENGLON SMALLINT NOT NULL,
         NUMERO_LOCAL_FACTURA TINYINT NOT NULL,
         REGISTRO_FACTURA INT NOT NULL,
         RENGLON_FACTURA SMALLINT NOT NULL,
         CANTIDAD FLOAT,"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE VENTAS_FACTURAS_FACTURAS (" & COLUMNAS & " CONSTRAINT PK_VENTAS_FACTURAS_FACTURAS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA, RENGLON_FACTURA))")
    End Sub

    ''' <summary>Number of vouchers whose lines refer to this one; without incluir_anulados, void vouchers are not counted.</summary>
    Public Shared Function SELECT_COUNT_REGISTRO_FACTURA(ByVal numero_local As Integer, ByVal registro As Integer, ByVal incluir_anulados As Boolean) As Integer
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(DISTINCT VENTAS_FACTURAS_FACTURAS.REGISTRO) FROM VENTAS_FACTURAS_FACTURAS INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_FACTURAS.REGISTRO_CUIT " &
                                   "AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_FACTURAS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_FACTURAS.REGISTRO " &
                                   "WHERE VENTAS_FACTURAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS_FACTURAS.NUMERO_LOCAL_FACTURA = @NUMERO_LOCAL AND VENTAS_FACTURAS_FACTURAS.REGISTRO_FACTURA = @REGISTRO" &
                                   If(incluir_anulados, "", " AND ISNULL(VENTAS_FACTURAS.ANULADO, 0) = 0"), Nothing, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro))
    End Function
End Class
