''' <summary>The code each supplier gives an item (TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR), to find the item from a supplier's documents.</summary>
Public Class oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR

    ''' <summary>
    ''' Key REGISTRO_CUIT + CODIGO + NUMERO_PROVEEDOR allows one supplier code per item and supplier
    ''' within a company. CODIGO_ITEM_PROVEEDOR is the only nullable column, up to 30 characters.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR (REGISTRO_CUIT INT NOT NULL, CODIGO NVARCHAR(12) NOT NULL, NUMERO_PROVEEDOR INT NOT NULL, CODIGO_ITEM_PROVEEDOR NVARCHAR(30), " &
                        "CONSTRAINT PK_TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR PRIMARY KEY (REGISTRO_CUIT, CODIGO, NUMERO_PROVEEDOR))")
    End Sub

    ''' <summary>
    ''' Bare select with no WHERE, so it spans every company; callers append their own filter.
    ''' </summary>
    Public Shared ReadOnly Property SQL As String
        Get
            Return "SELECT TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.* FROM TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR"
        End Get
    End Property

    Public Shared Function EXISTE(ByVal codigo As String, ByVal numero_proveedor As Integer) As Boolean
        ' The WHERE is the whole key, so the count is 0 or 1. A Nothing codigo is bound as ""
        ' rather than NULL.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND NUMERO_PROVEEDOR = @PROVEEDOR", Nothing,
                                   "@CODIGO", If(codigo, ""), "@PROVEEDOR", numero_proveedor)) > 0
    End Function

    ''' <summary>The supplier's code for the item; "" when it has none.</summary>
    Public Shared Function SELECT_CODIGO_ITEM_PROVEEDOR(ByVal codigo As String, ByVal numero_proveedor As Integer) As String
        Dim o As Object = ESCALAR_VENTAS("SELECT CODIGO_ITEM_PROVEEDOR FROM TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND NUMERO_PROVEEDOR = @PROVEEDOR", Nothing,
                                         "@CODIGO", If(codigo, ""), "@PROVEEDOR", numero_proveedor)
        ' No row gives Nothing, and a row whose CODIGO_ITEM_PROVEEDOR is NULL gives DBNull, whose
        ' ToString is "". Both cases end as "".
        Return If(o Is Nothing, "", o.ToString)
    End Function

    ''' <summary>The item the supplier calls codigo_item_proveedor; "" when none.</summary>
    Public Shared Function SELECT_CODIGO_POR_PROVEEDOR_Y_CODIGO_ITEM_PROVEEDOR(ByVal numero_proveedor As Integer, ByVal codigo_item_proveedor As String) As String
        ' The supplier code is not part of the key, so several items can carry the same one.
        ' MIN(CODIGO) then picks the lowest in string order: items 'A10' and 'A2' with the same
        ' code return 'A10'. With no match, MIN yields NULL, which ends as "".
        Dim o As Object = ESCALAR_VENTAS("SELECT MIN(CODIGO) FROM TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_PROVEEDOR = @PROVEEDOR AND CODIGO_ITEM_PROVEEDOR = @CODIGO", Nothing,
                                         "@PROVEEDOR", numero_proveedor, "@CODIGO", If(codigo_item_proveedor, "").Trim)
        Return If(o Is Nothing, "", o.ToString)
    End Function

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal numero_proveedor As Integer)
        ' At most one row goes, since the WHERE is the full key. codigo is bound as given, without
        ' the "" substitution the reads use.
        EJECUTAR_VENTAS(trs, "DELETE FROM TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND NUMERO_PROVEEDOR = @PROVEEDOR", "@CODIGO", codigo, "@PROVEEDOR", numero_proveedor)
    End Sub
End Class
