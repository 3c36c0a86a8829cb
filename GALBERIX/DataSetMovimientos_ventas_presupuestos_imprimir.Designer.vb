Partial Public Class DataSetMovimientos_ventas_presupuestos_imprimir
    Inherits Global.System.Data.DataSet

    Private tableVENTAS_PRESUPUESTOS_IMPUESTOS As VENTAS_PRESUPUESTOS_IMPUESTOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_ventas_presupuestos_imprimir"
        Me.tableVENTAS_PRESUPUESTOS_IMPUESTOS = New VENTAS_PRESUPUESTOS_IMPUESTOSDataTable()
        MyBase.Tables.Add(Me.tableVENTAS_PRESUPUESTOS_IMPUESTOS)
    End Sub

    Public ReadOnly Property VENTAS_PRESUPUESTOS_IMPUESTOS() As VENTAS_PRESUPUESTOS_IMPUESTOSDataTable
        Get
            Return Me.tableVENTAS_PRESUPUESTOS_IMPUESTOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_ventas_presupuestos_imprimir = CType(MyBase.Clone(), DataSetMovimientos_ventas_presupuestos_imprimir)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableVENTAS_PRESUPUESTOS_IMPUESTOS = CType(MyBase.Tables("VENTAS_PRESUPUESTOS_IMPUESTOS"), VENTAS_PRESUPUESTOS_IMPUESTOSDataTable)
        If Me.tableVENTAS_PRESUPUESTOS_IMPUESTOS IsNot Nothing Then Me.tableVENTAS_PRESUPUESTOS_IMPUESTOS.InitVars()
    End Sub

    Partial Public Class VENTAS_PRESUPUESTOS_IMPUESTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of VENTAS_PRESUPUESTOS_IMPUESTOSRow)

        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnIMPORTE As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "VENTAS_PRESUPUESTOS_IMPUESTOS"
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As VENTAS_PRESUPUESTOS_IMPUESTOSRow
            Get
                Return CType(Me.Rows(index), VENTAS_PRESUPUESTOS_IMPUESTOSRow)
            End Get
        End Property

        Public Sub AddVENTAS_PRESUPUESTOS_IMPUESTOSRow(ByVal row As VENTAS_PRESUPUESTOS_IMPUESTOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewVENTAS_PRESUPUESTOS_IMPUESTOSRow() As VENTAS_PRESUPUESTOS_IMPUESTOSRow
            Return CType(Me.NewRow(), VENTAS_PRESUPUESTOS_IMPUESTOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VENTAS_PRESUPUESTOS_IMPUESTOSDataTable = CType(MyBase.Clone(), VENTAS_PRESUPUESTOS_IMPUESTOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VENTAS_PRESUPUESTOS_IMPUESTOSDataTable()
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
            Return New VENTAS_PRESUPUESTOS_IMPUESTOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VENTAS_PRESUPUESTOS_IMPUESTOSRow)
        End Function
    End Class

    Partial Public Class VENTAS_PRESUPUESTOS_IMPUESTOSRow
        Inherits Global.System.Data.DataRow

        Private tableVENTAS_PRESUPUESTOS_IMPUESTOS As VENTAS_PRESUPUESTOS_IMPUESTOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVENTAS_PRESUPUESTOS_IMPUESTOS = CType(Me.Table, VENTAS_PRESUPUESTOS_IMPUESTOSDataTable)
        End Sub

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_PRESUPUESTOS_IMPUESTOS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'VENTAS_PRESUPUESTOS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS_PRESUPUESTOS_IMPUESTOS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_PRESUPUESTOS_IMPUESTOS.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'VENTAS_PRESUPUESTOS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableVENTAS_PRESUPUESTOS_IMPUESTOS.IMPORTEColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_PRESUPUESTOS_IMPUESTOS.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'VENTAS_PRESUPUESTOS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableVENTAS_PRESUPUESTOS_IMPUESTOS.RENGLONColumn) = value
            End Set
        End Property
    End Class
End Class
