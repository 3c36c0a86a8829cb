''' <summary>
''' Electronic invoicing types of the data layer: the RMT table holds the delivery-note lines
''' imported into a sales invoice (frmMovimientos_ventas_facturas_B.PROCESA_IMPORTAR_RMT).
''' </summary>
Public Module mFactura_electronica

    ''' <summary>
    ''' Typed table of the delivery-note lines; the type argument makes RMTRow the row type whose
    ''' properties read and write its columns.
    ''' </summary>
    Public Class RMTDataTable
        Inherits TablaVentasTipada(Of RMTRow)

        Public Sub New()
            ' The base constructor takes the table name, then the columns as name/type pairs.
            ' Every name here must be the string that an RMTRow property passes to Valor and
            ' Asigna, and every type must match that property's type; for example, RENGLON is
            ' Short on both sides.
            MyBase.New("RMT",
                       "NUMERO_LOCAL_REMITO", GetType(Byte), "REGISTRO_REMITO", GetType(Integer), "FECHA_REMITO", GetType(Date),
                       "RENGLON", GetType(Short), "CODIGO", GetType(String), "DESCRIPCION", GetType(String),
                       "CANTIDAD", GetType(String), "UNIDAD_MEDIDA", GetType(String), "TIPO_ITEM_STOCK", GetType(String))
        End Sub
    End Class

    Public Class RMTRow
        Inherits FilaVentasTipada

        ''' <summary>
        ''' Friend and taking a DataRowBuilder, as DataRow requires, so rows come from the table and
        ''' not from callers outside the assembly.
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' Each property reaches its column only through the name string, so renaming a column in
        ''' the constructor means renaming it in the Valor and Asigna calls of its property too.
        ''' </summary>
        Public Property NUMERO_LOCAL_REMITO As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL_REMITO")
            End Get
            Set(value As Byte)
                Asigna("NUMERO_LOCAL_REMITO", value)
            End Set
        End Property

        Public Property REGISTRO_REMITO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_REMITO")
            End Get
            Set(value As Integer)
                Asigna("REGISTRO_REMITO", value)
            End Set
        End Property

        Public Property FECHA_REMITO As Date
            Get
                Return Valor(Of Date)("FECHA_REMITO")
            End Get
            Set(value As Date)
                Asigna("FECHA_REMITO", value)
            End Set
        End Property

        ''' <summary>Line within the delivery note.</summary>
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

        ''' <summary>The quantity as text; the invoice parses it with the current culture.</summary>
        Public Property CANTIDAD As String
            Get
                ' The constructor also declares this column as String, so the text is kept here as
                ' given and no number check happens when it is set.
                Return Valor(Of String)("CANTIDAD")
            End Get
            Set(value As String)
                Asigna("CANTIDAD", value)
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
    End Class
End Module
