Partial Public Class DataSetListados_movimientos_stock_faltantes_por_almacen
    Inherits Global.System.Data.DataSet

    Private tableTABLA_ALMACENES As TABLA_ALMACENESDataTable
    Private tableTABLA_ITEMS_VENTA As TABLA_ITEMS_VENTADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_stock_faltantes_por_almacen"
        Me.tableTABLA_ALMACENES = New TABLA_ALMACENESDataTable()
        MyBase.Tables.Add(Me.tableTABLA_ALMACENES)
        Me.tableTABLA_ITEMS_VENTA = New TABLA_ITEMS_VENTADataTable()
        MyBase.Tables.Add(Me.tableTABLA_ITEMS_VENTA)
    End Sub

    Public ReadOnly Property TABLA_ALMACENES() As TABLA_ALMACENESDataTable
        Get
            Return Me.tableTABLA_ALMACENES
        End Get
    End Property

    Public ReadOnly Property TABLA_ITEMS_VENTA() As TABLA_ITEMS_VENTADataTable
        Get
            Return Me.tableTABLA_ITEMS_VENTA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_stock_faltantes_por_almacen = CType(MyBase.Clone(), DataSetListados_movimientos_stock_faltantes_por_almacen)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTABLA_ALMACENES = CType(MyBase.Tables("TABLA_ALMACENES"), TABLA_ALMACENESDataTable)
        If Me.tableTABLA_ALMACENES IsNot Nothing Then Me.tableTABLA_ALMACENES.InitVars()
        Me.tableTABLA_ITEMS_VENTA = CType(MyBase.Tables("TABLA_ITEMS_VENTA"), TABLA_ITEMS_VENTADataTable)
        If Me.tableTABLA_ITEMS_VENTA IsNot Nothing Then Me.tableTABLA_ITEMS_VENTA.InitVars()
    End Sub

    Partial Public Class TABLA_ALMACENESDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_ALMACENESRow)

        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_ALMACENES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property NUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_ALMACENESRow
            Get
                Return CType(Me.Rows(index), TABLA_ALMACENESRow)
            End Get
        End Property

        Public Sub AddTABLA_ALMACENESRow(ByVal row As TABLA_ALMACENESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_ALMACENESRow() As TABLA_ALMACENESRow
            Return CType(Me.NewRow(), TABLA_ALMACENESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_ALMACENESDataTable = CType(MyBase.Clone(), TABLA_ALMACENESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_ALMACENESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_ALMACENESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_ALMACENESRow)
        End Function
    End Class

    Partial Public Class TABLA_ALMACENESRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_ALMACENES As TABLA_ALMACENESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_ALMACENES = CType(Me.Table, TABLA_ALMACENESDataTable)
        End Sub

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ALMACENES.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ALMACENES.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ALMACENES.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'TABLA_ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_ALMACENES.NUMEROColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_ITEMS_VENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_ITEMS_VENTARow)

        Private columnCANTIDAD_EGRESO As Global.System.Data.DataColumn
        Private columnCANTIDAD_INGRESO As Global.System.Data.DataColumn
        Private columnSTOCK_FINAL As Global.System.Data.DataColumn
        Private columnSTOCK_INICIAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_ITEMS_VENTA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDAD_EGRESOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_EGRESO
            End Get
        End Property

        Public ReadOnly Property CANTIDAD_INGRESOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_INGRESO
            End Get
        End Property

        Public ReadOnly Property STOCK_FINALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTOCK_FINAL
            End Get
        End Property

        Public ReadOnly Property STOCK_INICIALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTOCK_INICIAL
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_ITEMS_VENTARow
            Get
                Return CType(Me.Rows(index), TABLA_ITEMS_VENTARow)
            End Get
        End Property

        Public Sub AddTABLA_ITEMS_VENTARow(ByVal row As TABLA_ITEMS_VENTARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_ITEMS_VENTARow() As TABLA_ITEMS_VENTARow
            Return CType(Me.NewRow(), TABLA_ITEMS_VENTARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_ITEMS_VENTADataTable = CType(MyBase.Clone(), TABLA_ITEMS_VENTADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_ITEMS_VENTADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD_EGRESO = MyBase.Columns("CANTIDAD_EGRESO")
            Me.columnCANTIDAD_INGRESO = MyBase.Columns("CANTIDAD_INGRESO")
            Me.columnSTOCK_FINAL = MyBase.Columns("STOCK_FINAL")
            Me.columnSTOCK_INICIAL = MyBase.Columns("STOCK_INICIAL")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD_EGRESO = New Global.System.Data.DataColumn("CANTIDAD_EGRESO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_EGRESO)
            Me.columnCANTIDAD_INGRESO = New Global.System.Data.DataColumn("CANTIDAD_INGRESO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_INGRESO)
            Me.columnSTOCK_FINAL = New Global.System.Data.DataColumn("STOCK_FINAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTOCK_FINAL)
            Me.columnSTOCK_INICIAL = New Global.System.Data.DataColumn("STOCK_INICIAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTOCK_INICIAL)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_ITEMS_VENTARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_ITEMS_VENTARow)
        End Function
    End Class

    Partial Public Class TABLA_ITEMS_VENTARow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_ITEMS_VENTA As TABLA_ITEMS_VENTADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_ITEMS_VENTA = CType(Me.Table, TABLA_ITEMS_VENTADataTable)
        End Sub

        Public Property CANTIDAD_EGRESO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.CANTIDAD_EGRESOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_EGRESO' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA.CANTIDAD_EGRESOColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_INGRESO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.CANTIDAD_INGRESOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_INGRESO' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA.CANTIDAD_INGRESOColumn) = value
            End Set
        End Property

        Public Property STOCK_FINAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.STOCK_FINALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'STOCK_FINAL' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA.STOCK_FINALColumn) = value
            End Set
        End Property

        Public Property STOCK_INICIAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.STOCK_INICIALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'STOCK_INICIAL' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA.STOCK_INICIALColumn) = value
            End Set
        End Property
    End Class
End Class
