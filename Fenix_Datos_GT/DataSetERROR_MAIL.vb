''' <summary>Typed DataSet of the vouchers whose mail could not be sent, one row per voucher with the error, as the sales screens list them after a mailing.</summary>
Public Class DataSetERROR_MAIL
    Inherits DataSet

    Public Sub New()
        MyBase.New("DataSetERROR_MAIL")
        Tables.Add(New ERRORES_MAILDataTable)
    End Sub

    ''' <summary>A new, empty set: its typed tables are the ones its properties return (DataSet.Clone would replace them), so Copy keeps the rows where the properties read them.</summary>
    Public Overrides Function Clone() As DataSet
        Return New DataSetERROR_MAIL()
    End Function

    Public Class ERRORES_MAILDataTable
        Inherits TablaVentasTipada(Of ERRORES_MAILRow)

        Public Sub New()
            MyBase.New("ERRORES_MAIL", "DESCRIPCION_TIPO_COMPROBANTE", GetType(String), "FECHA_COMPROBANTE", GetType(Date), "NUMERO_DE_PUNTO_DE_VENTA", GetType(Integer), "NUMERO_DE_COMPROBANTE", GetType(Integer), "DESCRIPCION_ERROR", GetType(String))
        End Sub

        Public Function NewERRORES_MAILRow() As ERRORES_MAILRow
            Return DirectCast(NewRow(), ERRORES_MAILRow)
        End Function
    End Class

    Public Class ERRORES_MAILRow
        Inherits FilaVentasTipada

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property DESCRIPCION_TIPO_COMPROBANTE As String
            Get
                Return Valor(Of String)("DESCRIPCION_TIPO_COMPROBANTE")
            End Get
            Set(value As String)
                Asigna("DESCRIPCION_TIPO_COMPROBANTE", value)
            End Set
        End Property

        Public Property FECHA_COMPROBANTE As Date
            Get
                Return Valor(Of Date)("FECHA_COMPROBANTE")
            End Get
            Set(value As Date)
                Asigna("FECHA_COMPROBANTE", value)
            End Set
        End Property

        Public Property NUMERO_DE_PUNTO_DE_VENTA As Integer
            Get
                Return Valor(Of Integer)("NUMERO_DE_PUNTO_DE_VENTA")
            End Get
            Set(value As Integer)
                Asigna("NUMERO_DE_PUNTO_DE_VENTA", value)
            End Set
        End Property

        Public Property NUMERO_DE_COMPROBANTE As Integer
            Get
                Return Valor(Of Integer)("NUMERO_DE_COMPROBANTE")
            End Get
            Set(value As Integer)
                Asigna("NUMERO_DE_COMPROBANTE", value)
            End Set
        End Property

        Public Property DESCRIPCION_ERROR As String
            Get
                Return Valor(Of String)("DESCRIPCION_ERROR")
            End Get
            Set(value As String)
                Asigna("DESCRIPCION_ERROR", value)
            End Set
        End Property
    End Class
End Class
