''' <summary>
''' Vouchers of a billing list (TABLA_LISTAS_FACTURACION_COMPROBANTES, key REGISTRO_CUIT + REGISTRO_LISTA
''' + REGISTRO_COMPROBANTE): customer, voucher type, the periods ("MM/yyyy") it is issued in, and its
''' lines in TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS.
''' </summary>
Public Class oTABLA_LISTAS_FACTURACION_COMPROBANTES

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' VIGENCIA_DESDE and VIGENCIA_HASTA are 7-character texts, room for one "MM/yyyy" period.
        ' REGISTRO_COMPROBANTE numbers the vouchers within each list, not across lists.
        EJECUTAR_VENTAS(trs, "CREATE TABLE TABLA_LISTAS_FACTURACION_COMPROBANTES (REGISTRO_CUIT INT NOT NULL, REGISTRO_LISTA INT NOT NULL, REGISTRO_COMPROBANTE INT NOT NULL, NUMERO_CLIENTE INT, " &
                        "TIPO_COMPROBANTE SMALLINT, VIGENCIA_DESDE NVARCHAR(7), VIGENCIA_HASTA NVARCHAR(7), OBSERVACIONES NVARCHAR(255), CONSTRAINT PK_TABLA_LISTAS_FACTURACION_COMPROBANTES PRIMARY KEY (REGISTRO_CUIT, REGISTRO_LISTA, REGISTRO_COMPROBANTE))")
    End Sub

    ''' <summary>
    ''' Reads one column of one voucher. columna is pasted into the SQL text, and every caller here
    ''' passes a fixed column name. The SELECT_ methods below treat a Nothing result as missing and
    ''' return their defaults.
    ''' </summary>
    Private Shared Function V(ByVal columna As String, ByVal registro_lista As Integer, ByVal registro_comprobante As Integer) As Object
        Return ESCALAR_VENTAS("SELECT " & columna & " FROM TABLA_LISTAS_FACTURACION_COMPROBANTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_LISTA = @LISTA AND REGISTRO_COMPROBANTE = @COMPROBANTE", Nothing,
                              "@LISTA", registro_lista, "@COMPROBANTE", registro_comprobante)
    End Function

    Public Shared Function EXISTE_CLIENTE(ByVal numero_cliente As Integer) As Boolean
        ' Counts the customer's vouchers across every list of the company, so True means some list
        ' bills the customer.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM TABLA_LISTAS_FACTURACION_COMPROBANTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CLIENTE = @NUMERO", Nothing, "@NUMERO", numero_cliente)) > 0
    End Function

    Public Shared Function SELECT_NUMERO_CLIENTE(ByVal registro_lista As Integer, ByVal registro_comprobante As Integer) As Integer
        ' 0 when the read returns Nothing.
        Dim o As Object = V("NUMERO_CLIENTE", registro_lista, registro_comprobante)
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    Public Shared Function SELECT_TIPO_COMPROBANTE(ByVal registro_lista As Integer, ByVal registro_comprobante As Integer) As Short
        Dim o As Object = V("TIPO_COMPROBANTE", registro_lista, registro_comprobante)
        ' 0 when the read returns Nothing; otherwise the value is narrowed with CShort to match
        ' the SMALLINT column.
        Return If(o Is Nothing, 0S, CShort(o))
    End Function

    Public Shared Function SELECT_VIGENCIA_DESDE(ByVal registro_lista As Integer, ByVal registro_comprobante As Integer) As String
        Dim o As Object = V("VIGENCIA_DESDE", registro_lista, registro_comprobante)
        ' Empty when the read returns Nothing. INSERT and UPDATE store "" rather than NULL for a
        ' missing period.
        Return If(o Is Nothing, "", o.ToString)
    End Function

    Public Shared Function SELECT_VIGENCIA_HASTA(ByVal registro_lista As Integer, ByVal registro_comprobante As Integer) As String
        Dim o As Object = V("VIGENCIA_HASTA", registro_lista, registro_comprobante)
        Return If(o Is Nothing, "", o.ToString)
    End Function

    ''' <summary>Adds a voucher to the list with the next number of the list, writes its lines and returns that number.</summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal registro_lista As Integer, ByVal numero_cliente As Integer, ByVal tipo_comprobante As Integer, ByVal vigencia_desde As String,
                                  ByVal vigencia_hasta As String, ByVal observaciones As String, ByVal items As DataSetTABLA_LISTAS_FACTURACION.ITEMSDataTable, Optional ByVal otro As Object = Nothing) As Integer
        ' The next number is the highest in the list plus one, or 1 for an empty list through
        ' ISNULL. A list holding vouchers 1, 2 and 5 gives 6. Reading with trs counts vouchers
        ' added earlier in the same transaction, so three inserts in one transaction get 6, 7 and
        ' 8.
        Dim registro As Integer = CInt(ESCALAR_VENTAS("SELECT ISNULL(MAX(REGISTRO_COMPROBANTE), 0) + 1 FROM TABLA_LISTAS_FACTURACION_COMPROBANTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_LISTA = @LISTA", trs, "@LISTA", registro_lista))
        ' Null period and observation texts are stored as "" rather than NULL.
        EJECUTAR_VENTAS(trs, "INSERT INTO TABLA_LISTAS_FACTURACION_COMPROBANTES (REGISTRO_CUIT, REGISTRO_LISTA, REGISTRO_COMPROBANTE, NUMERO_CLIENTE, TIPO_COMPROBANTE, VIGENCIA_DESDE, VIGENCIA_HASTA, OBSERVACIONES) " &
                        "VALUES (@REGISTRO_CUIT, @LISTA, @COMPROBANTE, @CLIENTE, @TIPO, @DESDE, @HASTA, @OBSERVACIONES)",
                        "@LISTA", registro_lista, "@COMPROBANTE", registro, "@CLIENTE", numero_cliente, "@TIPO", tipo_comprobante, "@DESDE", If(vigencia_desde, ""), "@HASTA", If(vigencia_hasta, ""), "@OBSERVACIONES", If(observaciones, ""))
        ' The lines are written under the new number inside the same transaction. With items
        ' Nothing, GRABAR writes no lines.
        oTABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS.GRABAR(trs, registro_lista, registro, items)
        Return registro
    End Function

    ''' <summary>Rewrites the voucher and replaces its lines.</summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal registro_lista As Integer, ByVal registro_comprobante As Integer, ByVal numero_cliente As Integer, ByVal tipo_comprobante As Integer,
                             ByVal vigencia_desde As String, ByVal vigencia_hasta As String, ByVal observaciones As String, ByVal items As DataSetTABLA_LISTAS_FACTURACION.ITEMSDataTable)
        ' Rewrites every column but the key. A voucher that does not exist updates nothing and
        ' raises no error.
        EJECUTAR_VENTAS(trs, "UPDATE TABLA_LISTAS_FACTURACION_COMPROBANTES SET NUMERO_CLIENTE = @CLIENTE, TIPO_COMPROBANTE = @TIPO, VIGENCIA_DESDE = @DESDE, VIGENCIA_HASTA = @HASTA, OBSERVACIONES = @OBSERVACIONES " &
                        "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_LISTA = @LISTA AND REGISTRO_COMPROBANTE = @COMPROBANTE",
                        "@LISTA", registro_lista, "@COMPROBANTE", registro_comprobante, "@CLIENTE", numero_cliente, "@TIPO", tipo_comprobante, "@DESDE", If(vigencia_desde, ""), "@HASTA", If(vigencia_hasta, ""), "@OBSERVACIONES", If(observaciones, ""))
        ' With items Nothing, GRABAR returns at once and the saved lines are kept. Any table, even
        ' an empty one, replaces them all.
        oTABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS.GRABAR(trs, registro_lista, registro_comprobante, items)
    End Sub

    ''' <summary>Removes the voucher and its lines from the list, in a transaction of its own.</summary>
    Public Shared Sub DELETE(ByVal registro_lista As Integer, ByVal registro_comprobante As Integer)
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using trs As SqlClient.SqlTransaction = cn.BeginTransaction
                ' Lines are deleted before the voucher, both inside one transaction. If either
                ' command throws, leaving the Using disposes the uncommitted transaction and both
                ' deletes are rolled back.
                For Each tabla As String In {"TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS", "TABLA_LISTAS_FACTURACION_COMPROBANTES"}
                    EJECUTAR_VENTAS(trs, "DELETE FROM " & tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_LISTA = @LISTA AND REGISTRO_COMPROBANTE = @COMPROBANTE",
                                    "@LISTA", registro_lista, "@COMPROBANTE", registro_comprobante)
                Next
                trs.Commit()
            End Using
        End Using
    End Sub
End Class
