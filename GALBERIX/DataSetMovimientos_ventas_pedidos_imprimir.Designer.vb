Partial Public Class DataSetMovimientos_ventas_pedidos_imprimir
    Inherits Global.System.Data.DataSet

    Private tableVENTAS_PEDIDOS_IMPUESTOS As VENTAS_PEDIDOS_IMPUESTOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_ventas_pedidos_imprimir"
        Me.tableVENTAS_PEDIDOS_IMPUESTOS = New VENTAS_PEDIDOS_IMPUESTOSDataTable()
        MyBase.Tables.Add(Me.tableVENTAS_PEDIDOS_IMPUESTOS)
    End Sub

    Public ReadOnly Property VENTAS_PEDIDOS_IMPUESTOS() As VENTAS_PEDIDOS_IMPUESTOSDataTable
        Get
            Return Me.tableVENTAS_PEDIDOS_IMPUESTOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_ventas_pedidos_imprimir = CType(MyBase.Clone(), DataSetMovimientos_ventas_pedidos_imprimir)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableVENTAS_PEDIDOS_IMPUESTOS = CType(MyBase.Tables("VENTAS_PEDIDOS_IMPUESTOS"), VENTAS_PEDIDOS_IMPUESTOSDataTable)
        If Me.tableVENTAS_PEDIDOS_IMPUESTOS IsNot Nothing Then Me.tableVENTAS_PEDIDOS_IMPUESTOS.InitVars()
    End Sub

    Partial Public Class VENTAS_PEDIDOS_IMPUESTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of VENTAS_PEDIDOS_IMPUESTOSRow)

        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnIMPORTE As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "VENTAS_PEDIDOS_IMPUESTOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As VENTAS_PEDIDOS_IMPUESTOSRow
            Get
                Return CType(Me.Rows(index), VENTAS_PEDIDOS_IMPUESTOSRow)
            End Get
        End Property

        Public Sub AddVENTAS_PEDIDOS_IMPUESTOSRow(ByVal row As VENTAS_PEDIDOS_IMPUESTOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewVENTAS_PEDIDOS_IMPUESTOSRow() As VENTAS_PEDIDOS_IMPUESTOSRow
            Return CType(Me.NewRow(), VENTAS_PEDIDOS_IMPUESTOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VENTAS_PEDIDOS_IMPUESTOSDataTable = CType(MyBase.Clone(), VENTAS_PEDIDOS_IMPUESTOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VENTAS_PEDIDOS_IMPUESTOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VENTAS_PEDIDOS_IMPUESTOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VENTAS_PEDIDOS_IMPUESTOSRow)
        End Function
    End Class

    Partial Public Class VENTAS_PEDIDOS_IMPUESTOSRow
        Inherits Global.System.Data.DataRow

        Private tableVENTAS_PEDIDOS_IMPUESTOS As VENTAS_PEDIDOS_IMPUESTOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVENTAS_PEDIDOS_IMPUESTOS = CType(Me.Table, VENTAS_PEDIDOS_IMPUESTOSDataTable)
        End Sub

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_PEDIDOS_IMPUESTOS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'VENTAS_PEDIDOS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS_PEDIDOS_IMPUESTOS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_PEDIDOS_IMPUESTOS.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'VENTAS_PEDIDOS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableVENTAS_PEDIDOS_IMPUESTOS.IMPORTEColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_PEDIDOS_IMPUESTOS.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'VENTAS_PEDIDOS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableVENTAS_PEDIDOS_IMPUESTOS.RENGLONColumn) = value
            End Set
        End Property
    End Class
End Class
