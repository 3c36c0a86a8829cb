Partial Public Class DataSetListados_movimientos_stock_por_almacen
    Inherits Global.System.Data.DataSet

    Private tableASIENTOS_STOCK_ITEMS As ASIENTOS_STOCK_ITEMSDataTable
    Private tableSTOCK_ITEMS As STOCK_ITEMSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_stock_por_almacen"
        Me.tableASIENTOS_STOCK_ITEMS = New ASIENTOS_STOCK_ITEMSDataTable()
        MyBase.Tables.Add(Me.tableASIENTOS_STOCK_ITEMS)
        Me.tableSTOCK_ITEMS = New STOCK_ITEMSDataTable()
        MyBase.Tables.Add(Me.tableSTOCK_ITEMS)
    End Sub

    Public ReadOnly Property ASIENTOS_STOCK_ITEMS() As ASIENTOS_STOCK_ITEMSDataTable
        Get
            Return Me.tableASIENTOS_STOCK_ITEMS
        End Get
    End Property

    Public ReadOnly Property STOCK_ITEMS() As STOCK_ITEMSDataTable
        Get
            Return Me.tableSTOCK_ITEMS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_stock_por_almacen = CType(MyBase.Clone(), DataSetListados_movimientos_stock_por_almacen)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableASIENTOS_STOCK_ITEMS = CType(MyBase.Tables("ASIENTOS_STOCK_ITEMS"), ASIENTOS_STOCK_ITEMSDataTable)
        If Me.tableASIENTOS_STOCK_ITEMS IsNot Nothing Then Me.tableASIENTOS_STOCK_ITEMS.InitVars()
        Me.tableSTOCK_ITEMS = CType(MyBase.Tables("STOCK_ITEMS"), STOCK_ITEMSDataTable)
        If Me.tableSTOCK_ITEMS IsNot Nothing Then Me.tableSTOCK_ITEMS.InitVars()
    End Sub

    Partial Public Class ASIENTOS_STOCK_ITEMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of ASIENTOS_STOCK_ITEMSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "ASIENTOS_STOCK_ITEMS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ASIENTOS_STOCK_ITEMSRow
            Get
                Return CType(Me.Rows(index), ASIENTOS_STOCK_ITEMSRow)
            End Get
        End Property

        Public Sub AddASIENTOS_STOCK_ITEMSRow(ByVal row As ASIENTOS_STOCK_ITEMSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewASIENTOS_STOCK_ITEMSRow() As ASIENTOS_STOCK_ITEMSRow
            Return CType(Me.NewRow(), ASIENTOS_STOCK_ITEMSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ASIENTOS_STOCK_ITEMSDataTable = CType(MyBase.Clone(), ASIENTOS_STOCK_ITEMSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ASIENTOS_STOCK_ITEMSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ASIENTOS_STOCK_ITEMSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ASIENTOS_STOCK_ITEMSRow)
        End Function
    End Class

    Partial Public Class ASIENTOS_STOCK_ITEMSRow
        Inherits Global.System.Data.DataRow

        Private tableASIENTOS_STOCK_ITEMS As ASIENTOS_STOCK_ITEMSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASIENTOS_STOCK_ITEMS = CType(Me.Table, ASIENTOS_STOCK_ITEMSDataTable)
        End Sub
    End Class

    Partial Public Class STOCK_ITEMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of STOCK_ITEMSRow)

        Private columnCANTIDAD_EGRESO As Global.System.Data.DataColumn
        Private columnCANTIDAD_INGRESO As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION_ITEM As Global.System.Data.DataColumn
        Private columnNUMERO_ALMACEN As Global.System.Data.DataColumn
        Private columnSTOCK_FINAL As Global.System.Data.DataColumn
        Private columnSTOCK_INICIAL As Global.System.Data.DataColumn
        Private columnTIPO_ITEM_STOCK As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "STOCK_ITEMS"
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

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_ITEM
            End Get
        End Property

        Public ReadOnly Property NUMERO_ALMACENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_ALMACEN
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

        Public ReadOnly Property TIPO_ITEM_STOCKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_ITEM_STOCK
            End Get
        End Property

        Public ReadOnly Property UNIDAD_MEDIDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNIDAD_MEDIDA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As STOCK_ITEMSRow
            Get
                Return CType(Me.Rows(index), STOCK_ITEMSRow)
            End Get
        End Property

        Public Sub AddSTOCK_ITEMSRow(ByVal row As STOCK_ITEMSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewSTOCK_ITEMSRow() As STOCK_ITEMSRow
            Return CType(Me.NewRow(), STOCK_ITEMSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As STOCK_ITEMSDataTable = CType(MyBase.Clone(), STOCK_ITEMSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New STOCK_ITEMSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD_EGRESO = MyBase.Columns("CANTIDAD_EGRESO")
            Me.columnCANTIDAD_INGRESO = MyBase.Columns("CANTIDAD_INGRESO")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION_ITEM = MyBase.Columns("DESCRIPCION_ITEM")
            Me.columnNUMERO_ALMACEN = MyBase.Columns("NUMERO_ALMACEN")
            Me.columnSTOCK_FINAL = MyBase.Columns("STOCK_FINAL")
            Me.columnSTOCK_INICIAL = MyBase.Columns("STOCK_INICIAL")
            Me.columnTIPO_ITEM_STOCK = MyBase.Columns("TIPO_ITEM_STOCK")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD_EGRESO = New Global.System.Data.DataColumn("CANTIDAD_EGRESO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_EGRESO)
            Me.columnCANTIDAD_INGRESO = New Global.System.Data.DataColumn("CANTIDAD_INGRESO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_INGRESO)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION_ITEM = New Global.System.Data.DataColumn("DESCRIPCION_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_ITEM)
            Me.columnNUMERO_ALMACEN = New Global.System.Data.DataColumn("NUMERO_ALMACEN", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_ALMACEN)
            Me.columnSTOCK_FINAL = New Global.System.Data.DataColumn("STOCK_FINAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTOCK_FINAL)
            Me.columnSTOCK_INICIAL = New Global.System.Data.DataColumn("STOCK_INICIAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTOCK_INICIAL)
            Me.columnTIPO_ITEM_STOCK = New Global.System.Data.DataColumn("TIPO_ITEM_STOCK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_ITEM_STOCK)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New STOCK_ITEMSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(STOCK_ITEMSRow)
        End Function
    End Class

    Partial Public Class STOCK_ITEMSRow
        Inherits Global.System.Data.DataRow

        Private tableSTOCK_ITEMS As STOCK_ITEMSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSTOCK_ITEMS = CType(Me.Table, STOCK_ITEMSDataTable)
        End Sub

        Public Property CANTIDAD_EGRESO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_ITEMS.CANTIDAD_EGRESOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_EGRESO' de la tabla 'STOCK_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_ITEMS.CANTIDAD_EGRESOColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_INGRESO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_ITEMS.CANTIDAD_INGRESOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_INGRESO' de la tabla 'STOCK_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_ITEMS.CANTIDAD_INGRESOColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_ITEMS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'STOCK_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSTOCK_ITEMS.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_ITEM() As String
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_ITEMS.DESCRIPCION_ITEMColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_ITEM' de la tabla 'STOCK_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSTOCK_ITEMS.DESCRIPCION_ITEMColumn) = value
            End Set
        End Property

        Public Property NUMERO_ALMACEN() As Short
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_ITEMS.NUMERO_ALMACENColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_ALMACEN' de la tabla 'STOCK_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableSTOCK_ITEMS.NUMERO_ALMACENColumn) = value
            End Set
        End Property

        Public Property STOCK_FINAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_ITEMS.STOCK_FINALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'STOCK_FINAL' de la tabla 'STOCK_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_ITEMS.STOCK_FINALColumn) = value
            End Set
        End Property

        Public Property STOCK_INICIAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_ITEMS.STOCK_INICIALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'STOCK_INICIAL' de la tabla 'STOCK_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_ITEMS.STOCK_INICIALColumn) = value
            End Set
        End Property

        Public Property TIPO_ITEM_STOCK() As String
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_ITEMS.TIPO_ITEM_STOCKColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_ITEM_STOCK' de la tabla 'STOCK_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSTOCK_ITEMS.TIPO_ITEM_STOCKColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_ITEMS.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'STOCK_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSTOCK_ITEMS.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class
End Class
