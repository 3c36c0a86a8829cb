Partial Public Class DataSetListados_movimientos_tesoreria_mayores2
    Inherits Global.System.Data.DataSet

    Private tableCUENTAS_RESUMIDO As CUENTAS_RESUMIDODataTable
    Private tableREGISTROS_DIARIO_TESORERIA_IMPUTACIONES As REGISTROS_DIARIO_TESORERIA_IMPUTACIONESDataTable
    Private tableTABLA_CUENTAS As TABLA_CUENTASDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_tesoreria_mayores2"
        Me.tableCUENTAS_RESUMIDO = New CUENTAS_RESUMIDODataTable()
        MyBase.Tables.Add(Me.tableCUENTAS_RESUMIDO)
        Me.tableREGISTROS_DIARIO_TESORERIA_IMPUTACIONES = New REGISTROS_DIARIO_TESORERIA_IMPUTACIONESDataTable()
        MyBase.Tables.Add(Me.tableREGISTROS_DIARIO_TESORERIA_IMPUTACIONES)
        Me.tableTABLA_CUENTAS = New TABLA_CUENTASDataTable()
        MyBase.Tables.Add(Me.tableTABLA_CUENTAS)
    End Sub

    Public ReadOnly Property CUENTAS_RESUMIDO() As CUENTAS_RESUMIDODataTable
        Get
            Return Me.tableCUENTAS_RESUMIDO
        End Get
    End Property

    Public ReadOnly Property REGISTROS_DIARIO_TESORERIA_IMPUTACIONES() As REGISTROS_DIARIO_TESORERIA_IMPUTACIONESDataTable
        Get
            Return Me.tableREGISTROS_DIARIO_TESORERIA_IMPUTACIONES
        End Get
    End Property

    Public ReadOnly Property TABLA_CUENTAS() As TABLA_CUENTASDataTable
        Get
            Return Me.tableTABLA_CUENTAS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_tesoreria_mayores2 = CType(MyBase.Clone(), DataSetListados_movimientos_tesoreria_mayores2)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCUENTAS_RESUMIDO = CType(MyBase.Tables("CUENTAS_RESUMIDO"), CUENTAS_RESUMIDODataTable)
        If Me.tableCUENTAS_RESUMIDO IsNot Nothing Then Me.tableCUENTAS_RESUMIDO.InitVars()
        Me.tableREGISTROS_DIARIO_TESORERIA_IMPUTACIONES = CType(MyBase.Tables("REGISTROS_DIARIO_TESORERIA_IMPUTACIONES"), REGISTROS_DIARIO_TESORERIA_IMPUTACIONESDataTable)
        If Me.tableREGISTROS_DIARIO_TESORERIA_IMPUTACIONES IsNot Nothing Then Me.tableREGISTROS_DIARIO_TESORERIA_IMPUTACIONES.InitVars()
        Me.tableTABLA_CUENTAS = CType(MyBase.Tables("TABLA_CUENTAS"), TABLA_CUENTASDataTable)
        If Me.tableTABLA_CUENTAS IsNot Nothing Then Me.tableTABLA_CUENTAS.InitVars()
    End Sub

    Partial Public Class CUENTAS_RESUMIDODataTable
        Inherits Global.System.Data.TypedTableBase(Of CUENTAS_RESUMIDORow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnIMPORTE_DEBE As Global.System.Data.DataColumn
        Private columnIMPORTE_HABER As Global.System.Data.DataColumn
        Private columnIMPORTE_SALDO As Global.System.Data.DataColumn
        Private columnIMPORTE_SALDO_INICIAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "CUENTAS_RESUMIDO"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property IMPORTE_DEBEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_DEBE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_HABERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_HABER
            End Get
        End Property

        Public ReadOnly Property IMPORTE_SALDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_SALDO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_SALDO_INICIALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_SALDO_INICIAL
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CUENTAS_RESUMIDORow
            Get
                Return CType(Me.Rows(index), CUENTAS_RESUMIDORow)
            End Get
        End Property

        Public Sub AddCUENTAS_RESUMIDORow(ByVal row As CUENTAS_RESUMIDORow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCUENTAS_RESUMIDORow() As CUENTAS_RESUMIDORow
            Return CType(Me.NewRow(), CUENTAS_RESUMIDORow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CUENTAS_RESUMIDODataTable = CType(MyBase.Clone(), CUENTAS_RESUMIDODataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CUENTAS_RESUMIDODataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnIMPORTE_DEBE = MyBase.Columns("IMPORTE_DEBE")
            Me.columnIMPORTE_HABER = MyBase.Columns("IMPORTE_HABER")
            Me.columnIMPORTE_SALDO = MyBase.Columns("IMPORTE_SALDO")
            Me.columnIMPORTE_SALDO_INICIAL = MyBase.Columns("IMPORTE_SALDO_INICIAL")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnIMPORTE_DEBE = New Global.System.Data.DataColumn("IMPORTE_DEBE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_DEBE)
            Me.columnIMPORTE_HABER = New Global.System.Data.DataColumn("IMPORTE_HABER", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_HABER)
            Me.columnIMPORTE_SALDO = New Global.System.Data.DataColumn("IMPORTE_SALDO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_SALDO)
            Me.columnIMPORTE_SALDO_INICIAL = New Global.System.Data.DataColumn("IMPORTE_SALDO_INICIAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_SALDO_INICIAL)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CUENTAS_RESUMIDORow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CUENTAS_RESUMIDORow)
        End Function
    End Class

    Partial Public Class CUENTAS_RESUMIDORow
        Inherits Global.System.Data.DataRow

        Private tableCUENTAS_RESUMIDO As CUENTAS_RESUMIDODataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCUENTAS_RESUMIDO = CType(Me.Table, CUENTAS_RESUMIDODataTable)
        End Sub

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_RESUMIDO.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'CUENTAS_RESUMIDO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCUENTAS_RESUMIDO.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_RESUMIDO.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'CUENTAS_RESUMIDO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCUENTAS_RESUMIDO.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE_DEBE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_RESUMIDO.IMPORTE_DEBEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_DEBE' de la tabla 'CUENTAS_RESUMIDO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS_RESUMIDO.IMPORTE_DEBEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_HABER() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_RESUMIDO.IMPORTE_HABERColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_HABER' de la tabla 'CUENTAS_RESUMIDO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS_RESUMIDO.IMPORTE_HABERColumn) = value
            End Set
        End Property

        Public Property IMPORTE_SALDO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_RESUMIDO.IMPORTE_SALDOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_SALDO' de la tabla 'CUENTAS_RESUMIDO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS_RESUMIDO.IMPORTE_SALDOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_SALDO_INICIAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_RESUMIDO.IMPORTE_SALDO_INICIALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_SALDO_INICIAL' de la tabla 'CUENTAS_RESUMIDO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS_RESUMIDO.IMPORTE_SALDO_INICIALColumn) = value
            End Set
        End Property

        Public Function IsCODIGONull() As Boolean
            Return Me.IsNull(Me.tableCUENTAS_RESUMIDO.CODIGOColumn)
        End Function
    End Class

    Partial Public Class REGISTROS_DIARIO_TESORERIA_IMPUTACIONESDataTable
        Inherits Global.System.Data.TypedTableBase(Of REGISTROS_DIARIO_TESORERIA_IMPUTACIONESRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "REGISTROS_DIARIO_TESORERIA_IMPUTACIONES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As REGISTROS_DIARIO_TESORERIA_IMPUTACIONESRow
            Get
                Return CType(Me.Rows(index), REGISTROS_DIARIO_TESORERIA_IMPUTACIONESRow)
            End Get
        End Property

        Public Sub AddREGISTROS_DIARIO_TESORERIA_IMPUTACIONESRow(ByVal row As REGISTROS_DIARIO_TESORERIA_IMPUTACIONESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewREGISTROS_DIARIO_TESORERIA_IMPUTACIONESRow() As REGISTROS_DIARIO_TESORERIA_IMPUTACIONESRow
            Return CType(Me.NewRow(), REGISTROS_DIARIO_TESORERIA_IMPUTACIONESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REGISTROS_DIARIO_TESORERIA_IMPUTACIONESDataTable = CType(MyBase.Clone(), REGISTROS_DIARIO_TESORERIA_IMPUTACIONESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REGISTROS_DIARIO_TESORERIA_IMPUTACIONESDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REGISTROS_DIARIO_TESORERIA_IMPUTACIONESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REGISTROS_DIARIO_TESORERIA_IMPUTACIONESRow)
        End Function
    End Class

    Partial Public Class REGISTROS_DIARIO_TESORERIA_IMPUTACIONESRow
        Inherits Global.System.Data.DataRow

        Private tableREGISTROS_DIARIO_TESORERIA_IMPUTACIONES As REGISTROS_DIARIO_TESORERIA_IMPUTACIONESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREGISTROS_DIARIO_TESORERIA_IMPUTACIONES = CType(Me.Table, REGISTROS_DIARIO_TESORERIA_IMPUTACIONESDataTable)
        End Sub
    End Class

    Partial Public Class TABLA_CUENTASDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_CUENTASRow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_CUENTAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_CUENTASRow
            Get
                Return CType(Me.Rows(index), TABLA_CUENTASRow)
            End Get
        End Property

        Public Sub AddTABLA_CUENTASRow(ByVal row As TABLA_CUENTASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_CUENTASRow() As TABLA_CUENTASRow
            Return CType(Me.NewRow(), TABLA_CUENTASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_CUENTASDataTable = CType(MyBase.Clone(), TABLA_CUENTASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_CUENTASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_CUENTASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_CUENTASRow)
        End Function
    End Class

    Partial Public Class TABLA_CUENTASRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_CUENTAS As TABLA_CUENTASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_CUENTAS = CType(Me.Table, TABLA_CUENTASDataTable)
        End Sub

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUENTAS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'TABLA_CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUENTAS.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUENTAS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUENTAS.DESCRIPCIONColumn) = value
            End Set
        End Property
    End Class
End Class
