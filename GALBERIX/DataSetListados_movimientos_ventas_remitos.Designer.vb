Partial Public Class DataSetListados_movimientos_ventas_remitos
    Inherits Global.System.Data.DataSet

    Private tableCLIENTES As CLIENTESDataTable
    Private tableREGISTROS_VENTAS_REMITOS As REGISTROS_VENTAS_REMITOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_ventas_remitos"
        Me.tableCLIENTES = New CLIENTESDataTable()
        MyBase.Tables.Add(Me.tableCLIENTES)
        Me.tableREGISTROS_VENTAS_REMITOS = New REGISTROS_VENTAS_REMITOSDataTable()
        MyBase.Tables.Add(Me.tableREGISTROS_VENTAS_REMITOS)
    End Sub

    Public ReadOnly Property CLIENTES() As CLIENTESDataTable
        Get
            Return Me.tableCLIENTES
        End Get
    End Property

    Public ReadOnly Property REGISTROS_VENTAS_REMITOS() As REGISTROS_VENTAS_REMITOSDataTable
        Get
            Return Me.tableREGISTROS_VENTAS_REMITOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_ventas_remitos = CType(MyBase.Clone(), DataSetListados_movimientos_ventas_remitos)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCLIENTES = CType(MyBase.Tables("CLIENTES"), CLIENTESDataTable)
        If Me.tableCLIENTES IsNot Nothing Then Me.tableCLIENTES.InitVars()
        Me.tableREGISTROS_VENTAS_REMITOS = CType(MyBase.Tables("REGISTROS_VENTAS_REMITOS"), REGISTROS_VENTAS_REMITOSDataTable)
        If Me.tableREGISTROS_VENTAS_REMITOS IsNot Nothing Then Me.tableREGISTROS_VENTAS_REMITOS.InitVars()
    End Sub

    Partial Public Class CLIENTESDataTable
        Inherits Global.System.Data.TypedTableBase(Of CLIENTESRow)

        Private columnDESCRIPCION_TIPO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnTIPO_DOCUMENTO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "CLIENTES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCION_TIPO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property

        Public ReadOnly Property NUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO
            End Get
        End Property

        Public ReadOnly Property NUMERO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property TIPO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CLIENTESRow
            Get
                Return CType(Me.Rows(index), CLIENTESRow)
            End Get
        End Property

        Public Sub AddCLIENTESRow(ByVal row As CLIENTESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCLIENTESRow() As CLIENTESRow
            Return CType(Me.NewRow(), CLIENTESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CLIENTESDataTable = CType(MyBase.Clone(), CLIENTESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CLIENTESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION_TIPO_DOCUMENTO = MyBase.Columns("DESCRIPCION_TIPO_DOCUMENTO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnNUMERO_DOCUMENTO = MyBase.Columns("NUMERO_DOCUMENTO")
            Me.columnTIPO_DOCUMENTO = MyBase.Columns("TIPO_DOCUMENTO")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION_TIPO_DOCUMENTO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_DOCUMENTO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnNUMERO_DOCUMENTO = New Global.System.Data.DataColumn("NUMERO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_DOCUMENTO)
            Me.columnTIPO_DOCUMENTO = New Global.System.Data.DataColumn("TIPO_DOCUMENTO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DOCUMENTO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CLIENTESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CLIENTESRow)
        End Function
    End Class

    Partial Public Class CLIENTESRow
        Inherits Global.System.Data.DataRow

        Private tableCLIENTES As CLIENTESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCLIENTES = CType(Me.Table, CLIENTESDataTable)
        End Sub

        Public Property DESCRIPCION_TIPO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableCLIENTES.DESCRIPCION_TIPO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_DOCUMENTO' de la tabla 'CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCLIENTES.DESCRIPCION_TIPO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableCLIENTES.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCLIENTES.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCLIENTES.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCLIENTES.NUMEROColumn) = value
            End Set
        End Property

        Public Property NUMERO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableCLIENTES.NUMERO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DOCUMENTO' de la tabla 'CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCLIENTES.NUMERO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property TIPO_DOCUMENTO() As Short
            Get
                Try
                    Return CType(Me(Me.tableCLIENTES.TIPO_DOCUMENTOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_DOCUMENTO' de la tabla 'CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCLIENTES.TIPO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Function IsNUMERONull() As Boolean
            Return Me.IsNull(Me.tableCLIENTES.NUMEROColumn)
        End Function
    End Class

    Partial Public Class REGISTROS_VENTAS_REMITOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of REGISTROS_VENTAS_REMITOSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "REGISTROS_VENTAS_REMITOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As REGISTROS_VENTAS_REMITOSRow
            Get
                Return CType(Me.Rows(index), REGISTROS_VENTAS_REMITOSRow)
            End Get
        End Property

        Public Sub AddREGISTROS_VENTAS_REMITOSRow(ByVal row As REGISTROS_VENTAS_REMITOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewREGISTROS_VENTAS_REMITOSRow() As REGISTROS_VENTAS_REMITOSRow
            Return CType(Me.NewRow(), REGISTROS_VENTAS_REMITOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REGISTROS_VENTAS_REMITOSDataTable = CType(MyBase.Clone(), REGISTROS_VENTAS_REMITOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REGISTROS_VENTAS_REMITOSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REGISTROS_VENTAS_REMITOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REGISTROS_VENTAS_REMITOSRow)
        End Function
    End Class

    Partial Public Class REGISTROS_VENTAS_REMITOSRow
        Inherits Global.System.Data.DataRow

        Private tableREGISTROS_VENTAS_REMITOS As REGISTROS_VENTAS_REMITOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREGISTROS_VENTAS_REMITOS = CType(Me.Table, REGISTROS_VENTAS_REMITOSDataTable)
        End Sub
    End Class
End Class
