''' <summary>Typed DataSet with the lines of a voucher of a billing list, handed to oTABLA_LISTAS_FACTURACION_COMPROBANTES.INSERT/UPDATE.</summary>
Public Class DataSetTABLA_LISTAS_FACTURACION
    Inherits DataSet

    ''' <summary>
    ''' Created once with the set and never replaced, so ITEMS always returns the table that the
    ''' constructor adds to Tables, and code holding that reference keeps seeing the set's rows.
    ''' </summary>
    Private ReadOnly _ITEMS As New ITEMSDataTable

    Public Sub New()
        ' The name passed here becomes DataSetName, which DataSet XML methods such as GetXml and
        ' WriteXml use as the root element name.
        MyBase.New("DataSetTABLA_LISTAS_FACTURACION")
        Tables.Add(_ITEMS)
    End Sub

    ''' <summary>A new, empty set: its typed tables are the ones its properties return (DataSet.Clone would replace them), so Copy keeps the rows where the properties read them.</summary>
    Public Overrides Function Clone() As DataSet
        Return New DataSetTABLA_LISTAS_FACTURACION()
    End Function

    Public ReadOnly Property ITEMS As ITEMSDataTable
        Get
            Return _ITEMS
        End Get
    End Property

    Public Class ITEMSDataTable
        Inherits TablaVentasTipada(Of ITEMSRow)

        Public Sub New()
            ' After the table name the arguments come in name/type pairs, seven columns in all.
            ' Each property of ITEMSRow reads its cell by one of these exact strings, so a rename
            ' must be made in both places or the property no longer finds its column.
            MyBase.New("ITEMS",
                       "RENGLON", GetType(Short), "CODIGO", GetType(String), "DESCRIPCION", GetType(String), "CANTIDAD", GetType(Decimal),
                       "PRECIO", GetType(Decimal), "PORCENTAJE_BONIFICACION", GetType(Decimal), "TIPO_ITEM_STOCK", GetType(String))
        End Sub

        Public Function NewITEMSRow() As ITEMSRow
            ' NewRow returns a detached row; it is counted in Rows only after AddITEMSRow.
            ' DirectCast throws InvalidCastException if the row returned is not an ITEMSRow.
            Return DirectCast(NewRow(), ITEMSRow)
        End Function

        Public Sub AddITEMSRow(ByVal row As ITEMSRow)
            ' Rows.Add sets the row's RowState to Added and throws ArgumentException if the row
            ' already belongs to a table.
            Rows.Add(row)
        End Sub
    End Class

    Public Class ITEMSRow
        Inherits FilaVentasTipada

        ''' <summary>
        ''' Friend, so code outside this assembly cannot build rows directly and gets them from
        ''' NewITEMSRow.
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' A Short holds -32768 to 32767. A larger Integer such as 40000 fails with
        ''' OverflowException in the conversion to Short, before Asigna runs.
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

        ''' <summary>
        ''' CANTIDAD and PRECIO are Decimal, so sums and products of values such as 0.1 and 0.2 give
        ''' exactly 0.3, with no binary rounding.
        ''' </summary>
        Public Property CANTIDAD As Decimal
            Get
                Return Valor(Of Decimal)("CANTIDAD")
            End Get
            Set(value As Decimal)
                Asigna("CANTIDAD", value)
            End Set
        End Property

        Public Property PRECIO As Decimal
            Get
                Return Valor(Of Decimal)("PRECIO")
            End Get
            Set(value As Decimal)
                Asigna("PRECIO", value)
            End Set
        End Property

        Public Property PORCENTAJE_BONIFICACION As Decimal
            Get
                Return Valor(Of Decimal)("PORCENTAJE_BONIFICACION")
            End Get
            Set(value As Decimal)
                Asigna("PORCENTAJE_BONIFICACION", value)
            End Set
        End Property

        ''' <summary>
        ''' A string column that sits beside CODIGO; setting one does not change the other.
        ''' </summary>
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
