''' <summary>
''' Lo que se factura en un borrador: ITEMS, los renglones del comprobante de la lista de facturación
''' (se llena con SELECT * FROM TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS, así que puede traer más
''' columnas que las declaradas), y VENTAS_FACTURAS_PEDIDOS, los renglones de pedidos que el borrador
''' cancela, con las columnas de DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_PEDIDOS.
''' </summary>
<Serializable()>
Partial Public Class DataSetGenerarFacturasBorrador
    Inherits DataSet

    ''' <summary>
    ''' Created once in the constructor and the same instances that Tables holds, so the typed
    ''' properties and Tables("ITEMS") reach one and the same table.
    ''' </summary>
    Private ReadOnly _ITEMS As ITEMSDataTable
    Private ReadOnly _VENTAS_FACTURAS_PEDIDOS As VENTAS_FACTURAS_PEDIDOSDataTable

    Public Sub New()
        DataSetName = "DataSetGenerarFacturasBorrador"
        _ITEMS = New ITEMSDataTable
        _VENTAS_FACTURAS_PEDIDOS = New VENTAS_FACTURAS_PEDIDOSDataTable
        ' The tables are added in this order, so Tables(0) is ITEMS and Tables(1) is
        ' VENTAS_FACTURAS_PEDIDOS; no relation joins the two.
        Tables.Add(_ITEMS)
        Tables.Add(_VENTAS_FACTURAS_PEDIDOS)
    End Sub

    Public ReadOnly Property ITEMS() As ITEMSDataTable
        Get
            Return _ITEMS
        End Get
    End Property

    Public ReadOnly Property VENTAS_FACTURAS_PEDIDOS() As VENTAS_FACTURAS_PEDIDOSDataTable
        Get
            Return _VENTAS_FACTURAS_PEDIDOS
        End Get
    End Property

    ''' <summary>
    ''' NewRowFromBuilder makes every row this table creates an ITEMSRow, which is what lets Item
    ''' and NewITEMSRow cast without failing.
    ''' </summary>
    Public Class ITEMSDataTable
        Inherits DataTable

        Public Sub New()
            TableName = "ITEMS"
            ' No column gets a default value, so a new row starts with DBNull in all five columns,
            ' and the typed getters throw until each one is set.
            Columns.Add("CODIGO", GetType(String))
            Columns.Add("DESCRIPCION", GetType(String))
            Columns.Add("CANTIDAD", GetType(Decimal))
            Columns.Add("PRECIO", GetType(Decimal))
            Columns.Add("PORCENTAJE_BONIFICACION", GetType(Decimal))
        End Sub

        ''' <summary>
        ''' Rows.Count of this table, which still includes rows that were deleted but not yet
        ''' accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ITEMSRow
            Get
                ' The index is zero-based over Rows; an index out of range throws
                ' IndexOutOfRangeException.
                Return CType(Rows(index), ITEMSRow)
            End Get
        End Property

        Public Function NewITEMSRow() As ITEMSRow
            ' The row is detached and stays out of Rows and Count until AddITEMSRow adds it.
            Return CType(NewRow(), ITEMSRow)
        End Function

        Public Sub AddITEMSRow(ByVal row As ITEMSRow)
            ' Rows.Add throws if the row already belongs to a table, this one included, so each
            ' row can be added only once.
            Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ITEMSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ITEMSRow)
        End Function

        ''' <summary>
        ''' Clone and Copy build the new table through CreateInstance, so copies stay
        ''' ITEMSDataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New ITEMSDataTable
        End Function
    End Class

    Public Class ITEMSRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property CODIGO() As String
            Get
                ' CStr of DBNull throws InvalidCastException, so reading a code that was never
                ' set, or that was loaded as NULL, fails instead of returning an empty string.
                Return CStr(Me("CODIGO"))
            End Get
            Set(ByVal value As String)
                Me("CODIGO") = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Return CStr(Me("DESCRIPCION"))
            End Get
            Set(ByVal value As String)
                Me("DESCRIPCION") = value
            End Set
        End Property

        Public Property CANTIDAD() As Decimal
            Get
                ' CDec throws on DBNull just as CStr does above, so a NULL CANTIDAD, PRECIO or
                ' PORCENTAJE_BONIFICACION fails when read.
                Return CDec(Me("CANTIDAD"))
            End Get
            Set(ByVal value As Decimal)
                Me("CANTIDAD") = value
            End Set
        End Property

        Public Property PRECIO() As Decimal
            Get
                Return CDec(Me("PRECIO"))
            End Get
            Set(ByVal value As Decimal)
                Me("PRECIO") = value
            End Set
        End Property

        Public Property PORCENTAJE_BONIFICACION() As Decimal
            Get
                Return CDec(Me("PORCENTAJE_BONIFICACION"))
            End Get
            Set(ByVal value As Decimal)
                Me("PORCENTAJE_BONIFICACION") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Built the same way as ITEMSDataTable, so the same casting, detached-row and DBNull rules
    ''' hold for its rows.
    ''' </summary>
    Public Class VENTAS_FACTURAS_PEDIDOSDataTable
        Inherits DataTable

        Public Sub New()
            TableName = "VENTAS_FACTURAS_PEDIDOS"
            Columns.Add("RENGLON", GetType(Short))
            ' Byte and Short match the TINYINT and SMALLINT the sales tables use for local numbers
            ' and line numbers. A value outside Byte's range of 0 to 255 fails before it reaches
            ' the row.
            Columns.Add("NUMERO_LOCAL_PEDIDO", GetType(Byte))
            Columns.Add("REGISTRO_PEDIDO", GetType(Integer))
            Columns.Add("RENGLON_PEDIDO", GetType(Short))
            Columns.Add("CANTIDAD", GetType(Decimal))
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As VENTAS_FACTURAS_PEDIDOSRow
            Get
                Return CType(Rows(index), VENTAS_FACTURAS_PEDIDOSRow)
            End Get
        End Property

        Public Function NewVENTAS_FACTURAS_PEDIDOSRow() As VENTAS_FACTURAS_PEDIDOSRow
            ' The row is detached, as with NewITEMSRow, and joins the table only through
            ' AddVENTAS_FACTURAS_PEDIDOSRow.
            Return CType(NewRow(), VENTAS_FACTURAS_PEDIDOSRow)
        End Function

        Public Sub AddVENTAS_FACTURAS_PEDIDOSRow(ByVal row As VENTAS_FACTURAS_PEDIDOSRow)
            Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New VENTAS_FACTURAS_PEDIDOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(VENTAS_FACTURAS_PEDIDOSRow)
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New VENTAS_FACTURAS_PEDIDOSDataTable
        End Function
    End Class

    Public Class VENTAS_FACTURAS_PEDIDOSRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property RENGLON() As Short
            Get
                ' CShort, CByte and CInt throw on DBNull in the same way as the ITEMSRow getters,
                ' so every column must be set before it is read.
                Return CShort(Me("RENGLON"))
            End Get
            Set(ByVal value As Short)
                Me("RENGLON") = value
            End Set
        End Property

        Public Property NUMERO_LOCAL_PEDIDO() As Byte
            Get
                Return CByte(Me("NUMERO_LOCAL_PEDIDO"))
            End Get
            Set(ByVal value As Byte)
                Me("NUMERO_LOCAL_PEDIDO") = value
            End Set
        End Property

        Public Property REGISTRO_PEDIDO() As Integer
            Get
                Return CInt(Me("REGISTRO_PEDIDO"))
            End Get
            Set(ByVal value As Integer)
                Me("REGISTRO_PEDIDO") = value
            End Set
        End Property

        Public Property RENGLON_PEDIDO() As Short
            Get
                Return CShort(Me("RENGLON_PEDIDO"))
            End Get
            Set(ByVal value As Short)
                Me("RENGLON_PEDIDO") = value
            End Set
        End Property

        Public Property CANTIDAD() As Decimal
            Get
                Return CDec(Me("CANTIDAD"))
            End Get
            Set(ByVal value As Decimal)
                Me("CANTIDAD") = value
            End Set
        End Property
    End Class
End Class
