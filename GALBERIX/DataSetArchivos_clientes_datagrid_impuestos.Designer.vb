Partial Public Class DataSetArchivos_clientes_datagrid_impuestos
    Inherits Global.System.Data.DataSet

    Private tableIMPUESTOS As IMPUESTOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetArchivos_clientes_datagrid_impuestos"
        Me.tableIMPUESTOS = New IMPUESTOSDataTable()
        MyBase.Tables.Add(Me.tableIMPUESTOS)
    End Sub

    Public ReadOnly Property IMPUESTOS() As IMPUESTOSDataTable
        Get
            Return Me.tableIMPUESTOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetArchivos_clientes_datagrid_impuestos = CType(MyBase.Clone(), DataSetArchivos_clientes_datagrid_impuestos)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableIMPUESTOS = CType(MyBase.Tables("IMPUESTOS"), IMPUESTOSDataTable)
        If Me.tableIMPUESTOS IsNot Nothing Then Me.tableIMPUESTOS.InitVars()
    End Sub

    Partial Public Class IMPUESTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of IMPUESTOSRow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnEXCLUIR As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "IMPUESTOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property EXCLUIRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEXCLUIR
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As IMPUESTOSRow
            Get
                Return CType(Me.Rows(index), IMPUESTOSRow)
            End Get
        End Property

        Public Sub AddIMPUESTOSRow(ByVal row As IMPUESTOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewIMPUESTOSRow() As IMPUESTOSRow
            Return CType(Me.NewRow(), IMPUESTOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IMPUESTOSDataTable = CType(MyBase.Clone(), IMPUESTOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IMPUESTOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnEXCLUIR = MyBase.Columns("EXCLUIR")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnEXCLUIR = New Global.System.Data.DataColumn("EXCLUIR", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEXCLUIR)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IMPUESTOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IMPUESTOSRow)
        End Function
    End Class

    Partial Public Class IMPUESTOSRow
        Inherits Global.System.Data.DataRow

        Private tableIMPUESTOS As IMPUESTOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIMPUESTOS = CType(Me.Table, IMPUESTOSDataTable)
        End Sub

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUESTOS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUESTOS.CODIGOColumn) = value
            End Set
        End Property

        Public Property EXCLUIR() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableIMPUESTOS.EXCLUIRColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'EXCLUIR' de la tabla 'IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableIMPUESTOS.EXCLUIRColumn) = value
            End Set
        End Property
    End Class
End Class
