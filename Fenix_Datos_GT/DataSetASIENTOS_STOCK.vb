''' <summary>Typed DataSet with the lines of a stock entry, handed to oTRANSACCIONES_STOCK.INSERT/UPDATE.</summary>
Public Class DataSetASIENTOS_STOCK
    Inherits DataSet

    ''' <summary>
    ''' One table object is created with each set and is never replaced. The constructor registers
    ''' this same object in Tables, so the ASIENTOS_STOCK_ITEMS property and
    ''' Tables("ASIENTOS_STOCK_ITEMS") always reach the same rows.
    ''' </summary>
    Private ReadOnly _items As New ASIENTOS_STOCK_ITEMSDataTable

    ''' <summary>
    ''' The set is named "DataSetASIENTOS_STOCK". DataSet operations such as Copy, GetChanges and
    ''' Merge only see tables that are in Tables, so the Add below is what brings the items table
    ''' into them.
    ''' </summary>
    Public Sub New()
        MyBase.New("DataSetASIENTOS_STOCK")
        Tables.Add(_items)
    End Sub

    ''' <summary>A new, empty set: its typed tables are the ones its properties return (DataSet.Clone would replace them), so Copy keeps the rows where the properties read them.</summary>
    Public Overrides Function Clone() As DataSet
        ' Each call runs the constructor again, so the clone gets its own items table and never
        ' shares one with this set.
        Return New DataSetASIENTOS_STOCK()
    End Function

    Public ReadOnly Property ASIENTOS_STOCK_ITEMS As ASIENTOS_STOCK_ITEMSDataTable
        Get
            Return _items
        End Get
    End Property

    Public Class ASIENTOS_STOCK_ITEMSDataTable
        Inherits TablaVentasTipada(Of ASIENTOS_STOCK_ITEMSRow)

        Public Sub New()
            ' Column names and types alternate in the argument list, thirteen pairs from RENGLON
            ' (Short) to OBSERVACIONES (String). The names given here are the ones the row
            ' properties below read and write by text.
            MyBase.New("ASIENTOS_STOCK_ITEMS", "RENGLON", GetType(Short), "CODIGO", GetType(String), "DESCRIPCION", GetType(String), "UNIDAD_MEDIDA", GetType(String),
                       "NUMERO_ALMACEN", GetType(Short), "TIPO_ITEM_STOCK", GetType(String), "NUMERO_LOTE", GetType(String), "NUMERO_PROVEEDOR", GetType(Integer),
                       "CANTIDAD_INGRESO", GetType(Double), "CANTIDAD_EGRESO", GetType(Double), "PRECIO_COMPRA", GetType(Decimal), "FECHA_PRECIO_COMPRA", GetType(Date),
                       "OBSERVACIONES", GetType(String))
        End Sub

        Public Function NewASIENTOS_STOCK_ITEMSRow() As ASIENTOS_STOCK_ITEMSRow
            ' NewRow builds a detached row with this table's columns. DirectCast succeeds only
            ' when the base creates ASIENTOS_STOCK_ITEMSRow objects and throws
            ' InvalidCastException otherwise. The row is not in Rows until it is passed to
            ' AddASIENTOS_STOCK_ITEMSRow.
            Return DirectCast(NewRow(), ASIENTOS_STOCK_ITEMSRow)
        End Function

        Public Sub AddASIENTOS_STOCK_ITEMSRow(ByVal row As ASIENTOS_STOCK_ITEMSRow)
            ' Rows.Add sets the row's state to Added. A row that already belongs to a table raises
            ' ArgumentException.
            Rows.Add(row)
        End Sub
    End Class

    Public Class ASIENTOS_STOCK_ITEMSRow
        Inherits FilaVentasTipada

        ''' <summary>
        ''' The constructor is Friend, so code outside this assembly cannot build a row directly. It
        ''' must go through NewASIENTOS_STOCK_ITEMSRow, which supplies the builder.
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' Each property reads through Valor(Of T) and writes through Asigna, naming its column as
        ''' text. If a column is renamed, the string in both calls and the name in the table
        ''' constructor must change together.
        ''' </summary>
        Public Property RENGLON As Short
            Get
                Return Valor(Of Short)("RENGLON")
            End Get
            Set(value As Short)
                Asigna("RENGLON", value)
            End Set
        End Property

        Public Property CODIGO As String
            Get
                Return Valor(Of String)("CODIGO")
            End Get
            Set(value As String)
                Asigna("CODIGO", value)
            End Set
        End Property

        Public Property DESCRIPCION As String
            Get
                Return Valor(Of String)("DESCRIPCION")
            End Get
            Set(value As String)
                Asigna("DESCRIPCION", value)
            End Set
        End Property

        Public Property UNIDAD_MEDIDA As String
            Get
                Return Valor(Of String)("UNIDAD_MEDIDA")
            End Get
            Set(value As String)
                Asigna("UNIDAD_MEDIDA", value)
            End Set
        End Property

        Public Property NUMERO_ALMACEN As Short
            Get
                Return Valor(Of Short)("NUMERO_ALMACEN")
            End Get
            Set(value As Short)
                Asigna("NUMERO_ALMACEN", value)
            End Set
        End Property

        Public Property TIPO_ITEM_STOCK As String
            Get
                Return Valor(Of String)("TIPO_ITEM_STOCK")
            End Get
            Set(value As String)
                Asigna("TIPO_ITEM_STOCK", value)
            End Set
        End Property

        Public Property NUMERO_LOTE As String
            Get
                Return Valor(Of String)("NUMERO_LOTE")
            End Get
            Set(value As String)
                Asigna("NUMERO_LOTE", value)
            End Set
        End Property

        ''' <summary>Integer.MinValue when the line names no supplier.</summary>
        Public Property NUMERO_PROVEEDOR As Integer
            Get
                Return Valor(Of Integer)("NUMERO_PROVEEDOR")
            End Get
            Set(value As Integer)
                Asigna("NUMERO_PROVEEDOR", value)
            End Set
        End Property

        ''' <summary>
        ''' CANTIDAD_INGRESO and CANTIDAD_EGRESO are two separate Double columns. A line therefore
        ''' keeps its incoming and outgoing quantities apart instead of holding one signed quantity.
        ''' </summary>
        Public Property CANTIDAD_INGRESO As Double
            Get
                Return Valor(Of Double)("CANTIDAD_INGRESO")
            End Get
            Set(value As Double)
                Asigna("CANTIDAD_INGRESO", value)
            End Set
        End Property

        Public Property CANTIDAD_EGRESO As Double
            Get
                Return Valor(Of Double)("CANTIDAD_EGRESO")
            End Get
            Set(value As Double)
                Asigna("CANTIDAD_EGRESO", value)
            End Set
        End Property

        Public Property PRECIO_COMPRA As Decimal
            Get
                Return Valor(Of Decimal)("PRECIO_COMPRA")
            End Get
            Set(value As Decimal)
                Asigna("PRECIO_COMPRA", value)
            End Set
        End Property

        Public Property FECHA_PRECIO_COMPRA As Date
            Get
                Return Valor(Of Date)("FECHA_PRECIO_COMPRA")
            End Get
            Set(value As Date)
                Asigna("FECHA_PRECIO_COMPRA", value)
            End Set
        End Property

        Public Property OBSERVACIONES As String
            Get
                Return Valor(Of String)("OBSERVACIONES")
            End Get
            Set(value As String)
                Asigna("OBSERVACIONES", value)
            End Set
        End Property
    End Class
End Class
