''' <summary>Typed DataSet of a delivery note being written: its lines and the invoices it delivers.</summary>
Public Class DataSetVENTAS_REMITOS
    Inherits DataSet

    ''' <summary>
    ''' Created with the set and never reassigned, so the property hands out the same instance the
    ''' constructor places in Tables; being added first, it is Tables(0).
    ''' </summary>
    Private ReadOnly _VENTAS_REMITOS_ITEMS As New VENTAS_REMITOS_ITEMSDataTable
    Private ReadOnly _VENTAS_REMITOS_FACTURAS As New VENTAS_REMITOS_FACTURASDataTable

    ''' <summary>
    ''' Both typed tables are added here, so a new set, including one made by Clone, starts with the
    ''' two empty tables and no relations between them.
    ''' </summary>
    Public Sub New()
        MyBase.New("DataSetVENTAS_REMITOS")
        ' The items table goes in before the invoices table, which fixes their indexes in Tables
        ' as 0 and 1.
        Tables.Add(_VENTAS_REMITOS_ITEMS)
        Tables.Add(_VENTAS_REMITOS_FACTURAS)
    End Sub

    ''' <summary>A new, empty set: its typed tables are the ones its properties return (DataSet.Clone would replace them), so Copy keeps the rows where the properties read them.</summary>
    Public Overrides Function Clone() As DataSet
        ' The schema comes from the table constructors, not from this instance, so a column,
        ' constraint or relation added to a set at run time is not carried into its clone or into
        ' Copy.
        Return New DataSetVENTAS_REMITOS()
    End Function

    Public ReadOnly Property VENTAS_REMITOS_ITEMS As VENTAS_REMITOS_ITEMSDataTable
        Get
            Return _VENTAS_REMITOS_ITEMS
        End Get
    End Property

    Public ReadOnly Property VENTAS_REMITOS_FACTURAS As VENTAS_REMITOS_FACTURASDataTable
        Get
            Return _VENTAS_REMITOS_FACTURAS
        End Get
    End Property

    Public Class VENTAS_REMITOS_ITEMSDataTable
        Inherits TablaVentasTipada(Of VENTAS_REMITOS_ITEMSRow)

        Public Sub New()
            ' TablaVentasTipada adds these name/type pairs in order, so the order sets each
            ' column's index; no key or constraint is declared, so two rows with the same RENGLON
            ' are accepted and every column accepts DBNull.
            MyBase.New("VENTAS_REMITOS_ITEMS",
                       "RENGLON", GetType(Short), "CODIGO", GetType(String), "DESCRIPCION", GetType(String), "CANTIDAD", GetType(Decimal),
                       "CANTIDAD_FACTURADO", GetType(Decimal), "CANTIDAD_RECHAZADO", GetType(Decimal), "TIPO_UNIDAD_MEDIDA", GetType(Short), "UNIDAD_MEDIDA", GetType(String),
                       "TIPO_ITEM_STOCK", GetType(String), "NUMERO_LOTE", GetType(String), "BULTO", GetType(Boolean), "PRECIO_NETO_COMPRA", GetType(Decimal),
                       "FECHA_PRECIO_COMPRA", GetType(Date))
        End Sub

        Public Function NewVENTAS_REMITOS_ITEMSRow() As VENTAS_REMITOS_ITEMSRow
            ' NewRow goes through the base's NewRowFromBuilder, which builds a
            ' VENTAS_REMITOS_ITEMSRow, so the cast holds; the row stays detached until it is
            ' added, and its unset columns read as 0, "" or False.
            Return DirectCast(NewRow(), VENTAS_REMITOS_ITEMSRow)
        End Function

        Public Sub AddVENTAS_REMITOS_ITEMSRow(ByVal row As VENTAS_REMITOS_ITEMSRow)
            ' Attaches the row; Rows.Add throws if the row is already in this table or belongs to
            ' another one.
            Rows.Add(row)
        End Sub
    End Class

    Public Class VENTAS_REMITOS_ITEMSRow
        Inherits FilaVentasTipada

        ''' <summary>
        ''' Friend, so code outside the assembly obtains rows through NewVENTAS_REMITOS_ITEMSRow;
        ''' the table reaches this constructor by reflection with NonPublic binding.
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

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

        ''' <summary>
        ''' A NULL quantity reads as 0, so a sum over lines with unset quantities counts them as
        ''' zero rather than failing.
        ''' </summary>
        Public Property CANTIDAD As Decimal
            Get
                Return Valor(Of Decimal)("CANTIDAD")
            End Get
            Set(value As Decimal)
                Asigna("CANTIDAD", value)
            End Set
        End Property

        Public Property CANTIDAD_FACTURADO As Decimal
            Get
                Return Valor(Of Decimal)("CANTIDAD_FACTURADO")
            End Get
            Set(value As Decimal)
                Asigna("CANTIDAD_FACTURADO", value)
            End Set
        End Property

        Public Property CANTIDAD_RECHAZADO As Decimal
            Get
                Return Valor(Of Decimal)("CANTIDAD_RECHAZADO")
            End Get
            Set(value As Decimal)
                Asigna("CANTIDAD_RECHAZADO", value)
            End Set
        End Property

        Public Property TIPO_UNIDAD_MEDIDA As Short
            Get
                Return Valor(Of Short)("TIPO_UNIDAD_MEDIDA")
            End Get
            Set(value As Short)
                Asigna("TIPO_UNIDAD_MEDIDA", value)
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

        ''' <summary>
        ''' A NULL BULTO reads as False.
        ''' </summary>
        Public Property BULTO As Boolean
            Get
                Return Valor(Of Boolean)("BULTO")
            End Get
            Set(value As Boolean)
                Asigna("BULTO", value)
            End Set
        End Property

        Public Property PRECIO_NETO_COMPRA As Decimal
            Get
                Return Valor(Of Decimal)("PRECIO_NETO_COMPRA")
            End Get
            Set(value As Decimal)
                Asigna("PRECIO_NETO_COMPRA", value)
            End Set
        End Property

        ''' <summary>
        ''' Typed Object and read raw rather than through Valor, so an unset date comes back as
        ''' DBNull.Value rather than a Date and must be checked with IsDBNull before CDate;
        ''' assigning Nothing stores DBNull through Asigna.
        ''' </summary>
        Public Property FECHA_PRECIO_COMPRA As Object
            Get
                Return Me("FECHA_PRECIO_COMPRA")
            End Get
            Set(value As Object)
                Asigna("FECHA_PRECIO_COMPRA", value)
            End Set
        End Property
    End Class

    Public Class VENTAS_REMITOS_FACTURASDataTable
        Inherits TablaVentasTipada(Of VENTAS_REMITOS_FACTURASRow)

        Public Sub New()
            ' NUMERO_LOCAL_FACTURA is a Byte column, so a value above 255 cannot be stored in it.
            MyBase.New("VENTAS_REMITOS_FACTURAS",
                       "RENGLON", GetType(Short), "NUMERO_LOCAL_FACTURA", GetType(Byte), "REGISTRO_FACTURA", GetType(Integer), "RENGLON_FACTURA", GetType(Short),
                       "CANTIDAD", GetType(Decimal), "TIPO_ITEM_STOCK", GetType(String))
        End Sub

        Public Function NewVENTAS_REMITOS_FACTURASRow() As VENTAS_REMITOS_FACTURASRow
            ' The cast holds because the base's NewRowFromBuilder builds this row class; the new
            ' row is detached until AddVENTAS_REMITOS_FACTURASRow.
            Return DirectCast(NewRow(), VENTAS_REMITOS_FACTURASRow)
        End Function

        Public Sub AddVENTAS_REMITOS_FACTURASRow(ByVal row As VENTAS_REMITOS_FACTURASRow)
            Rows.Add(row)
        End Sub
    End Class

    Public Class VENTAS_REMITOS_FACTURASRow
        Inherits FilaVentasTipada

        ''' <summary>
        ''' Friend, so only the table's reflective NewRowFromBuilder creates these rows.
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property RENGLON As Short
            Get
                Return Valor(Of Short)("RENGLON")
            End Get
            Set(value As Short)
                Asigna("RENGLON", value)
            End Set
        End Property

        Public Property NUMERO_LOCAL_FACTURA As Byte
            Get
                ' A NULL local number reads as 0.
                Return Valor(Of Byte)("NUMERO_LOCAL_FACTURA")
            End Get
            Set(value As Byte)
                Asigna("NUMERO_LOCAL_FACTURA", value)
            End Set
        End Property

        Public Property REGISTRO_FACTURA As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_FACTURA")
            End Get
            Set(value As Integer)
                Asigna("REGISTRO_FACTURA", value)
            End Set
        End Property

        Public Property RENGLON_FACTURA As Short
            Get
                Return Valor(Of Short)("RENGLON_FACTURA")
            End Get
            Set(value As Short)
                Asigna("RENGLON_FACTURA", value)
            End Set
        End Property

        Public Property CANTIDAD As Decimal
            Get
                ' A NULL quantity reads as 0.
                Return Valor(Of Decimal)("CANTIDAD")
            End Get
            Set(value As Decimal)
                Asigna("CANTIDAD", value)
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
    End Class
End Class
