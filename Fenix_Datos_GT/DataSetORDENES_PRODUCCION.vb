''' <summary>Typed DataSet with the materials a production order needs (ORDENES_PRODUCCION_ITEMS), filled by oORDENES_PRODUCCION.CALCULAR_ORDENES_PRODUCCION_ITEMS and written by its INSERT/UPDATE.</summary>
Public Class DataSetORDENES_PRODUCCION
    Inherits DataSet

    ''' <summary>
    ''' The single items table, made with the set and never replaced as the field is ReadOnly; the
    ''' property below and Tables both hand back this same object.
    ''' </summary>
    Private ReadOnly _items As New ORDENES_PRODUCCION_ITEMSDataTable

    Public Sub New()
        MyBase.New("DataSetORDENES_PRODUCCION")
        Tables.Add(_items)
    End Sub

    ''' <summary>A new, empty set: its typed tables are the ones its properties return (DataSet.Clone would replace them), so Copy keeps the rows where the properties read them.</summary>
    Public Overrides Function Clone() As DataSet
        Return New DataSetORDENES_PRODUCCION()
    End Function

    Public ReadOnly Property ORDENES_PRODUCCION_ITEMS As ORDENES_PRODUCCION_ITEMSDataTable
        Get
            Return _items
        End Get
    End Property

    Public Class ORDENES_PRODUCCION_ITEMSDataTable
        Inherits TablaVentasTipada(Of ORDENES_PRODUCCION_ITEMSRow)

        Public Sub New()
            ' TablaVentasTipada takes the columns as name and type pairs in order: CODIGO,
            ' DESCRIPCION and UNIDAD_MEDIDA as String, CANTIDAD as Decimal, FECHA_NECESIDAD as
            ' Date; no key is given here and the table has no Find method.
            MyBase.New("ORDENES_PRODUCCION_ITEMS", "CODIGO", GetType(String), "DESCRIPCION", GetType(String), "UNIDAD_MEDIDA", GetType(String), "CANTIDAD", GetType(Decimal), "FECHA_NECESIDAD", GetType(Date))
        End Sub

        Public Function NewORDENES_PRODUCCION_ITEMSRow() As ORDENES_PRODUCCION_ITEMSRow
            ' NewRow returns a detached row with these columns, and it belongs to the table only
            ' once passed to Rows.Add, since this table has no Add helper of its own.
            Return DirectCast(NewRow(), ORDENES_PRODUCCION_ITEMSRow)
        End Function
    End Class

    Public Class ORDENES_PRODUCCION_ITEMSRow
        Inherits FilaVentasTipada

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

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

        Public Property CANTIDAD As Decimal
            Get
                Return Valor(Of Decimal)("CANTIDAD")
            End Get
            Set(value As Decimal)
                ' These setters go through Asigna instead of the DataRow indexer the payment-order
                ' rows use, so whatever checking or conversion happens on write is the one Asigna
                ' applies.
                Asigna("CANTIDAD", value)
            End Set
        End Property

        Public Property FECHA_NECESIDAD As Date
            Get
                Return Valor(Of Date)("FECHA_NECESIDAD")
            End Get
            Set(value As Date)
                Asigna("FECHA_NECESIDAD", value)
            End Set
        End Property
    End Class
End Class
