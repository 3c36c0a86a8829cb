''' <summary>Typed DataSet of the setup items found missing at start (kind and description).</summary>
Public Class DataSetERRORES_PARAMETROS
    Inherits DataSet

    Public Sub New()
        MyBase.New("DataSetERRORES_PARAMETROS")
        Tables.Add(New ERRORESDataTable)
    End Sub

    ''' <summary>A new, empty set: its typed tables are the ones its properties return (DataSet.Clone would replace them), so Copy keeps the rows where the properties read them.</summary>
    Public Overrides Function Clone() As DataSet
        Return New DataSetERRORES_PARAMETROS()
    End Function

    Public Class ERRORESDataTable
        Inherits TablaVentasTipada(Of ERRORESRow)

        Public Sub New()
            MyBase.New("ERRORES", "TIPO", GetType(String), "DESCRIPCION", GetType(String))
        End Sub

        Public Function NewERRORESRow() As ERRORESRow
            Return DirectCast(NewRow(), ERRORESRow)
        End Function
    End Class

    Public Class ERRORESRow
        Inherits FilaVentasTipada

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property TIPO As String
            Get
                Return Valor(Of String)("TIPO")
            End Get
            Set(value As String)
                Asigna("TIPO", value)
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
    End Class
End Class
