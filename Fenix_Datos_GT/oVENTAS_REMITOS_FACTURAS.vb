''' <summary>Invoice lines a delivery-note line delivers (VENTAS_REMITOS_FACTURAS): note line, invoice line and quantity.</summary>
Public Class oVENTAS_REMITOS_FACTURAS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The seven-column primary key lets one note line point at several invoice lines, and one
        ' invoice line be reached from several note lines, but each pair only once. INSERT never
        ' fills TIPO_ITEM_STOCK, so rows it creates keep it NULL.
        EJECUTAR_VENTAS(trs, "CREATE TABLE VENTAS_REMITOS_FACTURAS (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INT NOT NULL, RENGLON SMALLINT NOT NULL, NUMERO_LOCAL_FACTURA TINYINT NOT NULL, " &
                        "REGISTRO_FACTURA INT NOT NULL, RENGLON_FACTURA SMALLINT NOT NULL, CANTIDAD FLOAT, TIPO_ITEM_STOCK NVARCHAR(50), " &
                        "CONSTRAINT PK_VENTAS_REMITOS_FACTURAS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA, RENGLON_FACTURA))")
    End Sub

    Private Const CLAVE As String = "REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON AND NUMERO_LOCAL_FACTURA = @NUMERO_LOCAL_FACTURA AND REGISTRO_FACTURA = @REGISTRO_FACTURA AND RENGLON_FACTURA = @RENGLON_FACTURA"

    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer, ByVal numero_local_factura As Integer, ByVal registro_factura As Integer,
                             ByVal renglon_factura As Integer, ByVal cantidad As Decimal)
        ' A second insert for the same note line and invoice line is rejected by the primary key,
        ' so call EXISTE first or use UPDATE_CANTIDAD. CANTIDAD arrives as Decimal and is stored
        ' in a FLOAT column. NUMERO_LOCAL values outside 0 to 255 do not fit its TINYINT.
        EJECUTAR_VENTAS(trs, "INSERT INTO VENTAS_REMITOS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA, RENGLON_FACTURA, CANTIDAD) " &
                        "VALUES (@REGISTRO_CUIT, @NUMERO_LOCAL, @REGISTRO, @RENGLON, @NUMERO_LOCAL_FACTURA, @REGISTRO_FACTURA, @RENGLON_FACTURA, @CANTIDAD)",
                        "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon, "@NUMERO_LOCAL_FACTURA", numero_local_factura, "@REGISTRO_FACTURA", registro_factura, "@RENGLON_FACTURA", renglon_factura, "@CANTIDAD", cantidad)
    End Sub

    Public Shared Sub UPDATE_CANTIDAD(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer, ByVal numero_local_factura As Integer, ByVal registro_factura As Integer,
                                      ByVal renglon_factura As Integer, ByVal cantidad As Decimal)
        ' Overwrites the quantity rather than adding to it. When the link is missing, no row
        ' changes and none is created, unlike oVERSION.UPDATE_VERSION.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_REMITOS_FACTURAS SET CANTIDAD = @CANTIDAD WHERE " & CLAVE,
                        "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon, "@NUMERO_LOCAL_FACTURA", numero_local_factura, "@REGISTRO_FACTURA", registro_factura, "@RENGLON_FACTURA", renglon_factura, "@CANTIDAD", cantidad)
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer, ByVal numero_local_factura As Integer, ByVal registro_factura As Integer,
                             ByVal renglon_factura As Integer)
        ' Removes a single link; deleting a link that is not stored changes nothing.
        EJECUTAR_VENTAS(trs, "DELETE FROM VENTAS_REMITOS_FACTURAS WHERE " & CLAVE,
                        "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon, "@NUMERO_LOCAL_FACTURA", numero_local_factura, "@REGISTRO_FACTURA", registro_factura, "@RENGLON_FACTURA", renglon_factura)
    End Sub

    Public Shared Function EXISTE(ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer, ByVal numero_local_factura As Integer, ByVal registro_factura As Integer, ByVal renglon_factura As Integer) As Boolean
        ' COUNT over the full key can only be 0 or 1, so the comparison turns it into whether the
        ' link is stored.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_REMITOS_FACTURAS WHERE " & CLAVE, Nothing, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon,
                                   "@NUMERO_LOCAL_FACTURA", numero_local_factura, "@REGISTRO_FACTURA", registro_factura, "@RENGLON_FACTURA", renglon_factura)) > 0
    End Function

    ''' <summary>Invoice lines the note line delivers.</summary>
    Public Shared Function SELECT_COUNT_REGISTRO_FACTURA_RENGLON_FACTURA(ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer) As Integer
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_REMITOS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON", Nothing,
                                   "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon))
    End Function

    ''' <summary>Links of the note to invoices; without incluir_anulados, links to void invoices are not counted.</summary>
    Public Shared Function SELECT_FACTURA_COUNT(ByVal numero_local As Integer, ByVal registro As Integer, Optional ByVal incluir_anulados As Boolean = True) As Integer
        ' Counts link rows, not distinct invoices: three lines of one note that deliver lines of
        ' the same invoice count as 3. The LEFT JOIN keeps links whose invoice row is missing, and
        ' ISNULL(ANULADO, 0) keeps those counted when voids are excluded. Example: three links,
        ' one of them to a void invoice, give 3 by default and 2 with incluir_anulados False. The
        ' appended condition starts with a space because the text before it ends in @REGISTRO with
        ' none.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_REMITOS_FACTURAS LEFT JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_REMITOS_FACTURAS.REGISTRO_CUIT AND " &
                                   "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_REMITOS_FACTURAS.NUMERO_LOCAL_FACTURA AND VENTAS_FACTURAS.REGISTRO = VENTAS_REMITOS_FACTURAS.REGISTRO_FACTURA " &
                                   "WHERE VENTAS_REMITOS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_REMITOS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_REMITOS_FACTURAS.REGISTRO = @REGISTRO" &
                                   If(incluir_anulados, "", " AND ISNULL(VENTAS_FACTURAS.ANULADO, 0) = 0"), Nothing, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro))
    End Function
End Class
