''' <summary>Typed DataSet with the taxes a customer is excluded from, handed to oTABLA_CLIENTES.INSERT/UPDATE.</summary>
Public Class DataSetTABLA_CLIENTES
    Inherits DataSet

    Private ReadOnly _exclusion As New TABLA_CLIENTES_EXCLUSION_IMPUESTOSDataTable

    Public Sub New()
        MyBase.New("DataSetTABLA_CLIENTES")
        Tables.Add(_exclusion)
    End Sub

    ''' <summary>A new, empty set: its typed tables are the ones its properties return (DataSet.Clone would replace them), so Copy keeps the rows where the properties read them.</summary>
    Public Overrides Function Clone() As DataSet
        Return New DataSetTABLA_CLIENTES()
    End Function

    Public ReadOnly Property TABLA_CLIENTES_EXCLUSION_IMPUESTOS As TABLA_CLIENTES_EXCLUSION_IMPUESTOSDataTable
        Get
            Return _exclusion
        End Get
    End Property

    Public Class TABLA_CLIENTES_EXCLUSION_IMPUESTOSDataTable
        Inherits TablaVentasTipada(Of TABLA_CLIENTES_EXCLUSION_IMPUESTOSRow)

        Public Sub New()
            MyBase.New("TABLA_CLIENTES_EXCLUSION_IMPUESTOS", "CODIGO_IMPUESTO", GetType(Integer))
        End Sub

        Public Function NewTABLA_CLIENTES_EXCLUSION_IMPUESTOSRow() As TABLA_CLIENTES_EXCLUSION_IMPUESTOSRow
            Return DirectCast(NewRow(), TABLA_CLIENTES_EXCLUSION_IMPUESTOSRow)
        End Function
    End Class

    Public Class TABLA_CLIENTES_EXCLUSION_IMPUESTOSRow
        Inherits FilaVentasTipada

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property CODIGO_IMPUESTO As Integer
            Get
                Return Valor(Of Integer)("CODIGO_IMPUESTO")
            End Get
            Set(value As Integer)
                Asigna("CODIGO_IMPUESTO", value)
            End Set
        End Property
    End Class
End Class
