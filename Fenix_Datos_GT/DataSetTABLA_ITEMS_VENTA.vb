''' <summary>Typed DataSet handed to oTABLA_ITEMS_VENTA.INSERT/UPDATE with the parts of a bundle item.</summary>
Public Class DataSetTABLA_ITEMS_VENTA
    Inherits DataSet

    ''' <summary>
    ''' The set's only table, created once and never replaced, so the property below and the Tables
    ''' collection hold the same object for the life of the set.
    ''' </summary>
    Private ReadOnly _bultos As New TABLA_ITEMS_VENTA_BULTOSDataTable

    Public Sub New()
        ' The name passed here becomes DataSetName, which DataSet XML methods such as GetXml and
        ' WriteXml use as the root element name.
        MyBase.New("DataSetTABLA_ITEMS_VENTA")
        Tables.Add(_bultos)
    End Sub

    ''' <summary>A new, empty set: its typed tables are the ones its properties return (DataSet.Clone would replace them), so Copy keeps the rows where the properties read them.</summary>
    Public Overrides Function Clone() As DataSet
        Return New DataSetTABLA_ITEMS_VENTA()
    End Function

    Public ReadOnly Property TABLA_ITEMS_VENTA_BULTOS As TABLA_ITEMS_VENTA_BULTOSDataTable
        Get
            Return _bultos
        End Get
    End Property

    Public Class TABLA_ITEMS_VENTA_BULTOSDataTable
        Inherits TablaVentasTipada(Of TABLA_ITEMS_VENTA_BULTOSRow)

        Public Sub New()
            ' After the table name the arguments come in name/type pairs. Each row property below
            ' reads its cell by one of these exact strings, so renaming a column here without
            ' renaming it in the row class breaks that property.
            MyBase.New("TABLA_ITEMS_VENTA_BULTOS", "CODIGO_ELEMENTO", GetType(String), "CANTIDAD", GetType(Decimal), "PORCENTAJE_PRECIO", GetType(Decimal))
        End Sub

        Public Function NewTABLA_ITEMS_VENTA_BULTOSRow() As TABLA_ITEMS_VENTA_BULTOSRow
            ' NewRow returns a detached row that is not yet in Rows; it joins the table only
            ' through AddTABLA_ITEMS_VENTA_BULTOSRow. DirectCast throws InvalidCastException if
            ' the row returned is not of the typed row class.
            Return DirectCast(NewRow(), TABLA_ITEMS_VENTA_BULTOSRow)
        End Function

        Public Sub AddTABLA_ITEMS_VENTA_BULTOSRow(ByVal row As TABLA_ITEMS_VENTA_BULTOSRow)
            ' Rows.Add throws ArgumentException for a row that already belongs to a table, so each
            ' row from NewTABLA_ITEMS_VENTA_BULTOSRow can be added once.
            Rows.Add(row)
        End Sub
    End Class

    Public Class TABLA_ITEMS_VENTA_BULTOSRow
        Inherits FilaVentasTipada

        ''' <summary>
        ''' Friend, so code outside this assembly cannot build rows directly and gets them from
        ''' NewTABLA_ITEMS_VENTA_BULTOSRow.
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property CODIGO_ELEMENTO As String
            Get
                Return Valor(Of String)("CODIGO_ELEMENTO")
            End Get
            Set(value As String)
                Asigna("CODIGO_ELEMENTO", value)
            End Set
        End Property

        Public Property CANTIDAD As Decimal
            Get
                Return Valor(Of Decimal)("CANTIDAD")
            End Get
            Set(value As Decimal)
                Asigna("CANTIDAD", value)
            End Set
        End Property

        Public Property PORCENTAJE_PRECIO As Decimal
            Get
                Return Valor(Of Decimal)("PORCENTAJE_PRECIO")
            End Get
            Set(value As Decimal)
                Asigna("PORCENTAJE_PRECIO", value)
            End Set
        End Property
    End Class
End Class
