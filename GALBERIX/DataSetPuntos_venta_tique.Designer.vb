Partial Public Class DataSetPuntos_venta_tique
    Inherits Global.System.Data.DataSet

    Private tableMEDIOS_PAGO As MEDIOS_PAGODataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetPuntos_venta_tique"
        Me.tableMEDIOS_PAGO = New MEDIOS_PAGODataTable()
        MyBase.Tables.Add(Me.tableMEDIOS_PAGO)
    End Sub

    Public ReadOnly Property MEDIOS_PAGO() As MEDIOS_PAGODataTable
        Get
            Return Me.tableMEDIOS_PAGO
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetPuntos_venta_tique = CType(MyBase.Clone(), DataSetPuntos_venta_tique)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableMEDIOS_PAGO = CType(MyBase.Tables("MEDIOS_PAGO"), MEDIOS_PAGODataTable)
        If Me.tableMEDIOS_PAGO IsNot Nothing Then Me.tableMEDIOS_PAGO.InitVars()
    End Sub

    Partial Public Class MEDIOS_PAGODataTable
        Inherits Global.System.Data.TypedTableBase(Of MEDIOS_PAGORow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnTIPO_MEDIO_PAGO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "MEDIOS_PAGO"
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

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property TIPO_MEDIO_PAGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_MEDIO_PAGO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As MEDIOS_PAGORow
            Get
                Return CType(Me.Rows(index), MEDIOS_PAGORow)
            End Get
        End Property

        Public Sub AddMEDIOS_PAGORow(ByVal row As MEDIOS_PAGORow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewMEDIOS_PAGORow() As MEDIOS_PAGORow
            Return CType(Me.NewRow(), MEDIOS_PAGORow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MEDIOS_PAGODataTable = CType(MyBase.Clone(), MEDIOS_PAGODataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MEDIOS_PAGODataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
            Me.columnTIPO_MEDIO_PAGO = MyBase.Columns("TIPO_MEDIO_PAGO")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnIMPORTE_TOTAL = New Global.System.Data.DataColumn("IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL)
            Me.columnTIPO_MEDIO_PAGO = New Global.System.Data.DataColumn("TIPO_MEDIO_PAGO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_MEDIO_PAGO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MEDIOS_PAGORow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MEDIOS_PAGORow)
        End Function
    End Class

    Partial Public Class MEDIOS_PAGORow
        Inherits Global.System.Data.DataRow

        Private tableMEDIOS_PAGO As MEDIOS_PAGODataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMEDIOS_PAGO = CType(Me.Table, MEDIOS_PAGODataTable)
        End Sub

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableMEDIOS_PAGO.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'MEDIOS_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMEDIOS_PAGO.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableMEDIOS_PAGO.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'MEDIOS_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMEDIOS_PAGO.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableMEDIOS_PAGO.IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'MEDIOS_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableMEDIOS_PAGO.IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property TIPO_MEDIO_PAGO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableMEDIOS_PAGO.TIPO_MEDIO_PAGOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_MEDIO_PAGO' de la tabla 'MEDIOS_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableMEDIOS_PAGO.TIPO_MEDIO_PAGOColumn) = value
            End Set
        End Property
    End Class
End Class
