Partial Public Class DataSetMovimientos_tesoreria_planilla_caja
    Inherits Global.System.Data.DataSet

    Private tableSALDOS_CUENTAS As SALDOS_CUENTASDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_tesoreria_planilla_caja"
        Me.tableSALDOS_CUENTAS = New SALDOS_CUENTASDataTable()
        MyBase.Tables.Add(Me.tableSALDOS_CUENTAS)
    End Sub

    Public ReadOnly Property SALDOS_CUENTAS() As SALDOS_CUENTASDataTable
        Get
            Return Me.tableSALDOS_CUENTAS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_tesoreria_planilla_caja = CType(MyBase.Clone(), DataSetMovimientos_tesoreria_planilla_caja)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableSALDOS_CUENTAS = CType(MyBase.Tables("SALDOS_CUENTAS"), SALDOS_CUENTASDataTable)
        If Me.tableSALDOS_CUENTAS IsNot Nothing Then Me.tableSALDOS_CUENTAS.InitVars()
    End Sub

    Partial Public Class SALDOS_CUENTASDataTable
        Inherits Global.System.Data.TypedTableBase(Of SALDOS_CUENTASRow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnIMPORTE_DEBE As Global.System.Data.DataColumn
        Private columnIMPORTE_HABER As Global.System.Data.DataColumn
        Private columnIMPORTE_SALDO_FINAL As Global.System.Data.DataColumn
        Private columnIMPORTE_SALDO_INICIAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "SALDOS_CUENTAS"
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

        Public ReadOnly Property IMPORTE_SALDO_FINALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_SALDO_FINAL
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As SALDOS_CUENTASRow
            Get
                Return CType(Me.Rows(index), SALDOS_CUENTASRow)
            End Get
        End Property

        Public Sub AddSALDOS_CUENTASRow(ByVal row As SALDOS_CUENTASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewSALDOS_CUENTASRow() As SALDOS_CUENTASRow
            Return CType(Me.NewRow(), SALDOS_CUENTASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SALDOS_CUENTASDataTable = CType(MyBase.Clone(), SALDOS_CUENTASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SALDOS_CUENTASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnIMPORTE_DEBE = MyBase.Columns("IMPORTE_DEBE")
            Me.columnIMPORTE_HABER = MyBase.Columns("IMPORTE_HABER")
            Me.columnIMPORTE_SALDO_FINAL = MyBase.Columns("IMPORTE_SALDO_FINAL")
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
            Me.columnIMPORTE_SALDO_FINAL = New Global.System.Data.DataColumn("IMPORTE_SALDO_FINAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_SALDO_FINAL)
            Me.columnIMPORTE_SALDO_INICIAL = New Global.System.Data.DataColumn("IMPORTE_SALDO_INICIAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_SALDO_INICIAL)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SALDOS_CUENTASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SALDOS_CUENTASRow)
        End Function
    End Class

    Partial Public Class SALDOS_CUENTASRow
        Inherits Global.System.Data.DataRow

        Private tableSALDOS_CUENTAS As SALDOS_CUENTASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSALDOS_CUENTAS = CType(Me.Table, SALDOS_CUENTASDataTable)
        End Sub

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableSALDOS_CUENTAS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'SALDOS_CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSALDOS_CUENTAS.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableSALDOS_CUENTAS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'SALDOS_CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSALDOS_CUENTAS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE_DEBE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSALDOS_CUENTAS.IMPORTE_DEBEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_DEBE' de la tabla 'SALDOS_CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSALDOS_CUENTAS.IMPORTE_DEBEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_HABER() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSALDOS_CUENTAS.IMPORTE_HABERColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_HABER' de la tabla 'SALDOS_CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSALDOS_CUENTAS.IMPORTE_HABERColumn) = value
            End Set
        End Property

        Public Property IMPORTE_SALDO_FINAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSALDOS_CUENTAS.IMPORTE_SALDO_FINALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_SALDO_FINAL' de la tabla 'SALDOS_CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSALDOS_CUENTAS.IMPORTE_SALDO_FINALColumn) = value
            End Set
        End Property

        Public Property IMPORTE_SALDO_INICIAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSALDOS_CUENTAS.IMPORTE_SALDO_INICIALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_SALDO_INICIAL' de la tabla 'SALDOS_CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSALDOS_CUENTAS.IMPORTE_SALDO_INICIALColumn) = value
            End Set
        End Property
    End Class
End Class
