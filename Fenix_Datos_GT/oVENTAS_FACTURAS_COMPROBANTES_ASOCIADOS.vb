''' <summary>Vouchers associated with an electronic voucher (VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS): type, numbers, date and issuer CUIT, as the tax authority asks for credit and debit notes.</summary>
Public Class oVENTAS_FACTURAS_COMPROBANTES_ASOCIADOS

    Public Const TABLE_NAME As String = "VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS"

    Public Enum Campos
        TIPO
        NUMERO1
        NUMERO2
        FECHA
        CUIT
    End Enum

    Friend Const COLUMNAS As String = "
         REGISTRO_CUIT INT NOT NULL,
         NUMERO_LOCAL TINYINT NOT NULL,
         REGISTRO INT NOT NULL,
         RENGLON SMALLINT NOT NULL,
         TIPO SMALLINT,
         NUMERO1 INT,
         NUMERO2 INT,
         FECHA DATETIME,
         CUIT NVARCHAR(11),"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS (" & COLUMNAS & " CONSTRAINT PK_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON))")
    End Sub
End Class
