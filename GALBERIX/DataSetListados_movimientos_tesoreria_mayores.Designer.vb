Partial Public Class DataSetListados_movimientos_tesoreria_mayores
    Inherits Global.System.Data.DataSet

    Private tableCUENTAS As CUENTASDataTable
    Private tableCUENTAS_CHECKED As CUENTAS_CHECKEDDataTable
    Private tableREGISTROS_ASIENTOS_TESORERIA_IMPUTACIONES As REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_tesoreria_mayores"
        Me.tableCUENTAS = New CUENTASDataTable()
        MyBase.Tables.Add(Me.tableCUENTAS)
        Me.tableCUENTAS_CHECKED = New CUENTAS_CHECKEDDataTable()
        MyBase.Tables.Add(Me.tableCUENTAS_CHECKED)
        Me.tableREGISTROS_ASIENTOS_TESORERIA_IMPUTACIONES = New REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESDataTable()
        MyBase.Tables.Add(Me.tableREGISTROS_ASIENTOS_TESORERIA_IMPUTACIONES)
    End Sub

    Public ReadOnly Property CUENTAS() As CUENTASDataTable
        Get
            Return Me.tableCUENTAS
        End Get
    End Property

    Public ReadOnly Property CUENTAS_CHECKED() As CUENTAS_CHECKEDDataTable
        Get
            Return Me.tableCUENTAS_CHECKED
        End Get
    End Property

    Public ReadOnly Property REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONES() As REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESDataTable
        Get
            Return Me.tableREGISTROS_ASIENTOS_TESORERIA_IMPUTACIONES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_tesoreria_mayores = CType(MyBase.Clone(), DataSetListados_movimientos_tesoreria_mayores)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCUENTAS = CType(MyBase.Tables("CUENTAS"), CUENTASDataTable)
        If Me.tableCUENTAS IsNot Nothing Then Me.tableCUENTAS.InitVars()
        Me.tableCUENTAS_CHECKED = CType(MyBase.Tables("CUENTAS_CHECKED"), CUENTAS_CHECKEDDataTable)
        If Me.tableCUENTAS_CHECKED IsNot Nothing Then Me.tableCUENTAS_CHECKED.InitVars()
        Me.tableREGISTROS_ASIENTOS_TESORERIA_IMPUTACIONES = CType(MyBase.Tables("REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONES"), REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESDataTable)
        If Me.tableREGISTROS_ASIENTOS_TESORERIA_IMPUTACIONES IsNot Nothing Then Me.tableREGISTROS_ASIENTOS_TESORERIA_IMPUTACIONES.InitVars()
    End Sub

    Partial Public Class CUENTASDataTable
        Inherits Global.System.Data.TypedTableBase(Of CUENTASRow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnIMPORTE_DEBE As Global.System.Data.DataColumn
        Private columnIMPORTE_DEBE_INICIAL As Global.System.Data.DataColumn
        Private columnIMPORTE_HABER As Global.System.Data.DataColumn
        Private columnIMPORTE_HABER_INICIAL As Global.System.Data.DataColumn
        Private columnIMPORTE_SALDO As Global.System.Data.DataColumn
        Private columnIMPORTE_SALDO_INICIAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "CUENTAS"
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

        Public ReadOnly Property IMPORTE_DEBE_INICIALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_DEBE_INICIAL
            End Get
        End Property

        Public ReadOnly Property IMPORTE_HABERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_HABER
            End Get
        End Property

        Public ReadOnly Property IMPORTE_HABER_INICIALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_HABER_INICIAL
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As CUENTASRow
            Get
                Return CType(Me.Rows(index), CUENTASRow)
            End Get
        End Property

        Public Sub AddCUENTASRow(ByVal row As CUENTASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCUENTASRow() As CUENTASRow
            Return CType(Me.NewRow(), CUENTASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CUENTASDataTable = CType(MyBase.Clone(), CUENTASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CUENTASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnIMPORTE_DEBE = MyBase.Columns("IMPORTE_DEBE")
            Me.columnIMPORTE_DEBE_INICIAL = MyBase.Columns("IMPORTE_DEBE_INICIAL")
            Me.columnIMPORTE_HABER = MyBase.Columns("IMPORTE_HABER")
            Me.columnIMPORTE_HABER_INICIAL = MyBase.Columns("IMPORTE_HABER_INICIAL")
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
            Me.columnIMPORTE_DEBE_INICIAL = New Global.System.Data.DataColumn("IMPORTE_DEBE_INICIAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_DEBE_INICIAL)
            Me.columnIMPORTE_HABER = New Global.System.Data.DataColumn("IMPORTE_HABER", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_HABER)
            Me.columnIMPORTE_HABER_INICIAL = New Global.System.Data.DataColumn("IMPORTE_HABER_INICIAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_HABER_INICIAL)
            Me.columnIMPORTE_SALDO = New Global.System.Data.DataColumn("IMPORTE_SALDO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_SALDO)
            Me.columnIMPORTE_SALDO_INICIAL = New Global.System.Data.DataColumn("IMPORTE_SALDO_INICIAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_SALDO_INICIAL)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CUENTASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CUENTASRow)
        End Function
    End Class

    Partial Public Class CUENTASRow
        Inherits Global.System.Data.DataRow

        Private tableCUENTAS As CUENTASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCUENTAS = CType(Me.Table, CUENTASDataTable)
        End Sub

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCUENTAS.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCUENTAS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE_DEBE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS.IMPORTE_DEBEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_DEBE' de la tabla 'CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS.IMPORTE_DEBEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_DEBE_INICIAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS.IMPORTE_DEBE_INICIALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_DEBE_INICIAL' de la tabla 'CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS.IMPORTE_DEBE_INICIALColumn) = value
            End Set
        End Property

        Public Property IMPORTE_HABER() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS.IMPORTE_HABERColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_HABER' de la tabla 'CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS.IMPORTE_HABERColumn) = value
            End Set
        End Property

        Public Property IMPORTE_HABER_INICIAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS.IMPORTE_HABER_INICIALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_HABER_INICIAL' de la tabla 'CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS.IMPORTE_HABER_INICIALColumn) = value
            End Set
        End Property

        Public Property IMPORTE_SALDO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS.IMPORTE_SALDOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_SALDO' de la tabla 'CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS.IMPORTE_SALDOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_SALDO_INICIAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS.IMPORTE_SALDO_INICIALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_SALDO_INICIAL' de la tabla 'CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS.IMPORTE_SALDO_INICIALColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class CUENTAS_CHECKEDDataTable
        Inherits Global.System.Data.TypedTableBase(Of CUENTAS_CHECKEDRow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn


        Public Sub New()
            MyBase.New()
            Me.TableName = "CUENTAS_CHECKED"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CUENTAS_CHECKEDRow
            Get
                Return CType(Me.Rows(index), CUENTAS_CHECKEDRow)
            End Get
        End Property

        Public Sub AddCUENTAS_CHECKEDRow(ByVal row As CUENTAS_CHECKEDRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCUENTAS_CHECKEDRow() As CUENTAS_CHECKEDRow
            Return CType(Me.NewRow(), CUENTAS_CHECKEDRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CUENTAS_CHECKEDDataTable = CType(MyBase.Clone(), CUENTAS_CHECKEDDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CUENTAS_CHECKEDDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CUENTAS_CHECKEDRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CUENTAS_CHECKEDRow)
        End Function
    End Class

    Partial Public Class CUENTAS_CHECKEDRow
        Inherits Global.System.Data.DataRow

        Private tableCUENTAS_CHECKED As CUENTAS_CHECKEDDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCUENTAS_CHECKED = CType(Me.Table, CUENTAS_CHECKEDDataTable)
        End Sub
    End Class

    Partial Public Class REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESDataTable
        Inherits Global.System.Data.TypedTableBase(Of REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESRow
            Get
                Return CType(Me.Rows(index), REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESRow)
            End Get
        End Property

        Public Sub AddREGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESRow(ByVal row As REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewREGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESRow() As REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESRow
            Return CType(Me.NewRow(), REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESDataTable = CType(MyBase.Clone(), REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESRow)
        End Function
    End Class

    Partial Public Class REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESRow
        Inherits Global.System.Data.DataRow

        Private tableREGISTROS_ASIENTOS_TESORERIA_IMPUTACIONES As REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREGISTROS_ASIENTOS_TESORERIA_IMPUTACIONES = CType(Me.Table, REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONESDataTable)
        End Sub
    End Class
End Class
