' Typed DataSet of the invoice batch: CBTESASOC, the vouchers associated with the one being
' authorised (type, point of sale, number, issuer CUIT, date).
Public Class DataSetLotes
    Inherits DataSet

    ''' <summary>
    ''' The only table, created once in the constructor; ReadOnly keeps the property returning the
    ''' same instance that sits in Tables.
    ''' </summary>
    Private ReadOnly _CBTESASOC As CBTESASOCDataTable

    Public Sub New()
        ' The name passed to the base becomes DataSetName, which the DataSet also uses as the root
        ' element name when it is written as XML.
        MyBase.New("DataSetLotes")
        _CBTESASOC = New CBTESASOCDataTable()
        Tables.Add(_CBTESASOC)
    End Sub

    Public ReadOnly Property CBTESASOC As CBTESASOCDataTable
        Get
            Return _CBTESASOC
        End Get
    End Property

    ''' <summary>
    ''' Rows are typed through the overrides below: NewRow goes through NewRowFromBuilder, so every
    ''' row this table makes is a CBTESASOCRow.
    ''' </summary>
    Public Class CBTESASOCDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New()
            TableName = "CBTESASOC"
            Columns.Add("TIPO", GetType(Short))
            Columns.Add("PTOVTA", GetType(Integer))
            Columns.Add("NRO", GetType(Long))
            Columns.Add("CUIT", GetType(String))
            Columns.Add("FECHA", GetType(Date))
        End Sub

        ''' <summary>
        ''' Counts attached rows only; a row from NewCBTESASOCRow is not counted until it is passed
        ''' to Rows.Add.
        ''' </summary>
        Public ReadOnly Property Count As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CBTESASOCRow
            Get
                Return CType(Rows(index), CBTESASOCRow)
            End Get
        End Property

        ''' <summary>
        ''' The cast holds because NewRow builds the row with NewRowFromBuilder; the row starts
        ''' detached, with every column holding DBNull.
        ''' </summary>
        Public Function NewCBTESASOCRow() As CBTESASOCRow
            Return CType(NewRow(), CBTESASOCRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New CBTESASOCRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(CBTESASOCRow)
        End Function

        ''' <summary>
        ''' Clone and Copy create the new table through CreateInstance, so copies keep this type and
        ''' its typed rows.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New CBTESASOCDataTable()
        End Function
    End Class

    Public Class CBTESASOCRow
        Inherits DataRow

        ''' <summary>
        ''' Friend so that rows are made by the table, which supplies the builder.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property TIPO As Short
            Get
                ' A column never set holds DBNull, and CShort of DBNull throws
                ' InvalidCastException; the other getters of this row behave the same way.
                Return CShort(Me("TIPO"))
            End Get
            Set(value As Short)
                Me("TIPO") = value
            End Set
        End Property

        Public Property PTOVTA As Integer
            Get
                Return CInt(Me("PTOVTA"))
            End Get
            Set(value As Integer)
                Me("PTOVTA") = value
            End Set
        End Property

        Public Property NRO As Long
            Get
                Return CLng(Me("NRO"))
            End Get
            Set(value As Long)
                Me("NRO") = value
            End Set
        End Property

        Public Property CUIT As String
            Get
                Return CStr(Me("CUIT"))
            End Get
            Set(value As String)
                Me("CUIT") = value
            End Set
        End Property

        Public Property FECHA As Date
            Get
                Return CDate(Me("FECHA"))
            End Get
            Set(value As Date)
                Me("FECHA") = value
            End Set
        End Property
    End Class

End Class
