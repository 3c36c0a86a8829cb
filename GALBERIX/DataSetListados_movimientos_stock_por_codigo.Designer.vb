Partial Public Class DataSetListados_movimientos_stock_por_codigo
    Inherits Global.System.Data.DataSet

    Private tableASIENTOS_STOCK_ITEMS As ASIENTOS_STOCK_ITEMSDataTable
    Private tableSTOCK_ALMACENES As STOCK_ALMACENESDataTable
    Private tableSTOCK_LOTES As STOCK_LOTESDataTable
    Private tableSTOCK_PROVEEDORES As STOCK_PROVEEDORESDataTable
    Private tableSTOCK_TIPOS_ITEM_STOCK As STOCK_TIPOS_ITEM_STOCKDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_stock_por_codigo"
        Me.tableASIENTOS_STOCK_ITEMS = New ASIENTOS_STOCK_ITEMSDataTable()
        MyBase.Tables.Add(Me.tableASIENTOS_STOCK_ITEMS)
        Me.tableSTOCK_ALMACENES = New STOCK_ALMACENESDataTable()
        MyBase.Tables.Add(Me.tableSTOCK_ALMACENES)
        Me.tableSTOCK_LOTES = New STOCK_LOTESDataTable()
        MyBase.Tables.Add(Me.tableSTOCK_LOTES)
        Me.tableSTOCK_PROVEEDORES = New STOCK_PROVEEDORESDataTable()
        MyBase.Tables.Add(Me.tableSTOCK_PROVEEDORES)
        Me.tableSTOCK_TIPOS_ITEM_STOCK = New STOCK_TIPOS_ITEM_STOCKDataTable()
        MyBase.Tables.Add(Me.tableSTOCK_TIPOS_ITEM_STOCK)
    End Sub

    Public ReadOnly Property ASIENTOS_STOCK_ITEMS() As ASIENTOS_STOCK_ITEMSDataTable
        Get
            Return Me.tableASIENTOS_STOCK_ITEMS
        End Get
    End Property

    Public ReadOnly Property STOCK_ALMACENES() As STOCK_ALMACENESDataTable
        Get
            Return Me.tableSTOCK_ALMACENES
        End Get
    End Property

    Public ReadOnly Property STOCK_LOTES() As STOCK_LOTESDataTable
        Get
            Return Me.tableSTOCK_LOTES
        End Get
    End Property

    Public ReadOnly Property STOCK_PROVEEDORES() As STOCK_PROVEEDORESDataTable
        Get
            Return Me.tableSTOCK_PROVEEDORES
        End Get
    End Property

    Public ReadOnly Property STOCK_TIPOS_ITEM_STOCK() As STOCK_TIPOS_ITEM_STOCKDataTable
        Get
            Return Me.tableSTOCK_TIPOS_ITEM_STOCK
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_stock_por_codigo = CType(MyBase.Clone(), DataSetListados_movimientos_stock_por_codigo)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableASIENTOS_STOCK_ITEMS = CType(MyBase.Tables("ASIENTOS_STOCK_ITEMS"), ASIENTOS_STOCK_ITEMSDataTable)
        If Me.tableASIENTOS_STOCK_ITEMS IsNot Nothing Then Me.tableASIENTOS_STOCK_ITEMS.InitVars()
        Me.tableSTOCK_ALMACENES = CType(MyBase.Tables("STOCK_ALMACENES"), STOCK_ALMACENESDataTable)
        If Me.tableSTOCK_ALMACENES IsNot Nothing Then Me.tableSTOCK_ALMACENES.InitVars()
        Me.tableSTOCK_LOTES = CType(MyBase.Tables("STOCK_LOTES"), STOCK_LOTESDataTable)
        If Me.tableSTOCK_LOTES IsNot Nothing Then Me.tableSTOCK_LOTES.InitVars()
        Me.tableSTOCK_PROVEEDORES = CType(MyBase.Tables("STOCK_PROVEEDORES"), STOCK_PROVEEDORESDataTable)
        If Me.tableSTOCK_PROVEEDORES IsNot Nothing Then Me.tableSTOCK_PROVEEDORES.InitVars()
        Me.tableSTOCK_TIPOS_ITEM_STOCK = CType(MyBase.Tables("STOCK_TIPOS_ITEM_STOCK"), STOCK_TIPOS_ITEM_STOCKDataTable)
        If Me.tableSTOCK_TIPOS_ITEM_STOCK IsNot Nothing Then Me.tableSTOCK_TIPOS_ITEM_STOCK.InitVars()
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

    Partial Public Class STOCK_ALMACENESDataTable
        Inherits Global.System.Data.TypedTableBase(Of STOCK_ALMACENESRow)

        Private columnCANTIDAD_EGRESO As Global.System.Data.DataColumn
        Private columnCANTIDAD_INGRESO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnSTOCK_FINAL As Global.System.Data.DataColumn
        Private columnSTOCK_INICIAL As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "STOCK_ALMACENES"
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As STOCK_ALMACENESRow
            Get
                Return CType(Me.Rows(index), STOCK_ALMACENESRow)
            End Get
        End Property

        Public Sub AddSTOCK_ALMACENESRow(ByVal row As STOCK_ALMACENESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewSTOCK_ALMACENESRow() As STOCK_ALMACENESRow
            Return CType(Me.NewRow(), STOCK_ALMACENESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As STOCK_ALMACENESDataTable = CType(MyBase.Clone(), STOCK_ALMACENESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New STOCK_ALMACENESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD_EGRESO = MyBase.Columns("CANTIDAD_EGRESO")
            Me.columnCANTIDAD_INGRESO = MyBase.Columns("CANTIDAD_INGRESO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnSTOCK_FINAL = MyBase.Columns("STOCK_FINAL")
            Me.columnSTOCK_INICIAL = MyBase.Columns("STOCK_INICIAL")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD_EGRESO = New Global.System.Data.DataColumn("CANTIDAD_EGRESO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_EGRESO)
            Me.columnCANTIDAD_INGRESO = New Global.System.Data.DataColumn("CANTIDAD_INGRESO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_INGRESO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnSTOCK_FINAL = New Global.System.Data.DataColumn("STOCK_FINAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTOCK_FINAL)
            Me.columnSTOCK_INICIAL = New Global.System.Data.DataColumn("STOCK_INICIAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTOCK_INICIAL)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New STOCK_ALMACENESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(STOCK_ALMACENESRow)
        End Function
    End Class

    Partial Public Class STOCK_ALMACENESRow
        Inherits Global.System.Data.DataRow

        Private tableSTOCK_ALMACENES As STOCK_ALMACENESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSTOCK_ALMACENES = CType(Me.Table, STOCK_ALMACENESDataTable)
        End Sub

        Public Property CANTIDAD_EGRESO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_ALMACENES.CANTIDAD_EGRESOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_EGRESO' de la tabla 'STOCK_ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_ALMACENES.CANTIDAD_EGRESOColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_INGRESO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_ALMACENES.CANTIDAD_INGRESOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_INGRESO' de la tabla 'STOCK_ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_ALMACENES.CANTIDAD_INGRESOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_ALMACENES.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'STOCK_ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSTOCK_ALMACENES.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_ALMACENES.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'STOCK_ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSTOCK_ALMACENES.NUMEROColumn) = value
            End Set
        End Property

        Public Property STOCK_FINAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_ALMACENES.STOCK_FINALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'STOCK_FINAL' de la tabla 'STOCK_ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_ALMACENES.STOCK_FINALColumn) = value
            End Set
        End Property

        Public Property STOCK_INICIAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_ALMACENES.STOCK_INICIALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'STOCK_INICIAL' de la tabla 'STOCK_ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_ALMACENES.STOCK_INICIALColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_ALMACENES.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'STOCK_ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSTOCK_ALMACENES.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class STOCK_LOTESDataTable
        Inherits Global.System.Data.TypedTableBase(Of STOCK_LOTESRow)

        Private columnCANTIDAD_EGRESO As Global.System.Data.DataColumn
        Private columnCANTIDAD_INGRESO As Global.System.Data.DataColumn
        Private columnNUMERO_LOTE As Global.System.Data.DataColumn
        Private columnSTOCK_FINAL As Global.System.Data.DataColumn
        Private columnSTOCK_INICIAL As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "STOCK_LOTES"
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

        Public ReadOnly Property NUMERO_LOTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_LOTE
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As STOCK_LOTESRow
            Get
                Return CType(Me.Rows(index), STOCK_LOTESRow)
            End Get
        End Property

        Public Sub AddSTOCK_LOTESRow(ByVal row As STOCK_LOTESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewSTOCK_LOTESRow() As STOCK_LOTESRow
            Return CType(Me.NewRow(), STOCK_LOTESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As STOCK_LOTESDataTable = CType(MyBase.Clone(), STOCK_LOTESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New STOCK_LOTESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD_EGRESO = MyBase.Columns("CANTIDAD_EGRESO")
            Me.columnCANTIDAD_INGRESO = MyBase.Columns("CANTIDAD_INGRESO")
            Me.columnNUMERO_LOTE = MyBase.Columns("NUMERO_LOTE")
            Me.columnSTOCK_FINAL = MyBase.Columns("STOCK_FINAL")
            Me.columnSTOCK_INICIAL = MyBase.Columns("STOCK_INICIAL")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD_EGRESO = New Global.System.Data.DataColumn("CANTIDAD_EGRESO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_EGRESO)
            Me.columnCANTIDAD_INGRESO = New Global.System.Data.DataColumn("CANTIDAD_INGRESO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_INGRESO)
            Me.columnNUMERO_LOTE = New Global.System.Data.DataColumn("NUMERO_LOTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOTE)
            Me.columnSTOCK_FINAL = New Global.System.Data.DataColumn("STOCK_FINAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTOCK_FINAL)
            Me.columnSTOCK_INICIAL = New Global.System.Data.DataColumn("STOCK_INICIAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTOCK_INICIAL)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New STOCK_LOTESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(STOCK_LOTESRow)
        End Function
    End Class

    Partial Public Class STOCK_LOTESRow
        Inherits Global.System.Data.DataRow

        Private tableSTOCK_LOTES As STOCK_LOTESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSTOCK_LOTES = CType(Me.Table, STOCK_LOTESDataTable)
        End Sub

        Public Property CANTIDAD_EGRESO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_LOTES.CANTIDAD_EGRESOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_EGRESO' de la tabla 'STOCK_LOTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_LOTES.CANTIDAD_EGRESOColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_INGRESO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_LOTES.CANTIDAD_INGRESOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_INGRESO' de la tabla 'STOCK_LOTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_LOTES.CANTIDAD_INGRESOColumn) = value
            End Set
        End Property

        Public Property NUMERO_LOTE() As String
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_LOTES.NUMERO_LOTEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOTE' de la tabla 'STOCK_LOTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSTOCK_LOTES.NUMERO_LOTEColumn) = value
            End Set
        End Property

        Public Property STOCK_FINAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_LOTES.STOCK_FINALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'STOCK_FINAL' de la tabla 'STOCK_LOTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_LOTES.STOCK_FINALColumn) = value
            End Set
        End Property

        Public Property STOCK_INICIAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_LOTES.STOCK_INICIALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'STOCK_INICIAL' de la tabla 'STOCK_LOTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_LOTES.STOCK_INICIALColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_LOTES.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'STOCK_LOTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSTOCK_LOTES.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class STOCK_PROVEEDORESDataTable
        Inherits Global.System.Data.TypedTableBase(Of STOCK_PROVEEDORESRow)

        Private columnCANTIDAD_EGRESO As Global.System.Data.DataColumn
        Private columnCANTIDAD_INGRESO As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnSTOCK_FINAL As Global.System.Data.DataColumn
        Private columnSTOCK_INICIAL As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "STOCK_PROVEEDORES"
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As STOCK_PROVEEDORESRow
            Get
                Return CType(Me.Rows(index), STOCK_PROVEEDORESRow)
            End Get
        End Property

        Public Sub AddSTOCK_PROVEEDORESRow(ByVal row As STOCK_PROVEEDORESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewSTOCK_PROVEEDORESRow() As STOCK_PROVEEDORESRow
            Return CType(Me.NewRow(), STOCK_PROVEEDORESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As STOCK_PROVEEDORESDataTable = CType(MyBase.Clone(), STOCK_PROVEEDORESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New STOCK_PROVEEDORESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD_EGRESO = MyBase.Columns("CANTIDAD_EGRESO")
            Me.columnCANTIDAD_INGRESO = MyBase.Columns("CANTIDAD_INGRESO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnSTOCK_FINAL = MyBase.Columns("STOCK_FINAL")
            Me.columnSTOCK_INICIAL = MyBase.Columns("STOCK_INICIAL")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD_EGRESO = New Global.System.Data.DataColumn("CANTIDAD_EGRESO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_EGRESO)
            Me.columnCANTIDAD_INGRESO = New Global.System.Data.DataColumn("CANTIDAD_INGRESO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_INGRESO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnSTOCK_FINAL = New Global.System.Data.DataColumn("STOCK_FINAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTOCK_FINAL)
            Me.columnSTOCK_INICIAL = New Global.System.Data.DataColumn("STOCK_INICIAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTOCK_INICIAL)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New STOCK_PROVEEDORESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(STOCK_PROVEEDORESRow)
        End Function
    End Class

    Partial Public Class STOCK_PROVEEDORESRow
        Inherits Global.System.Data.DataRow

        Private tableSTOCK_PROVEEDORES As STOCK_PROVEEDORESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSTOCK_PROVEEDORES = CType(Me.Table, STOCK_PROVEEDORESDataTable)
        End Sub

        Public Property CANTIDAD_EGRESO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_PROVEEDORES.CANTIDAD_EGRESOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_EGRESO' de la tabla 'STOCK_PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_PROVEEDORES.CANTIDAD_EGRESOColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_INGRESO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_PROVEEDORES.CANTIDAD_INGRESOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_INGRESO' de la tabla 'STOCK_PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_PROVEEDORES.CANTIDAD_INGRESOColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_PROVEEDORES.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'STOCK_PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSTOCK_PROVEEDORES.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_PROVEEDORES.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'STOCK_PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSTOCK_PROVEEDORES.NUMEROColumn) = value
            End Set
        End Property

        Public Property STOCK_FINAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_PROVEEDORES.STOCK_FINALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'STOCK_FINAL' de la tabla 'STOCK_PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_PROVEEDORES.STOCK_FINALColumn) = value
            End Set
        End Property

        Public Property STOCK_INICIAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_PROVEEDORES.STOCK_INICIALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'STOCK_INICIAL' de la tabla 'STOCK_PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_PROVEEDORES.STOCK_INICIALColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_PROVEEDORES.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'STOCK_PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSTOCK_PROVEEDORES.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class STOCK_TIPOS_ITEM_STOCKDataTable
        Inherits Global.System.Data.TypedTableBase(Of STOCK_TIPOS_ITEM_STOCKRow)

        Private columnCANTIDAD_EGRESO As Global.System.Data.DataColumn
        Private columnCANTIDAD_INGRESO As Global.System.Data.DataColumn
        Private columnSTOCK_FINAL As Global.System.Data.DataColumn
        Private columnSTOCK_INICIAL As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "STOCK_TIPOS_ITEM_STOCK"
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

        Public ReadOnly Property TIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As STOCK_TIPOS_ITEM_STOCKRow
            Get
                Return CType(Me.Rows(index), STOCK_TIPOS_ITEM_STOCKRow)
            End Get
        End Property

        Public Sub AddSTOCK_TIPOS_ITEM_STOCKRow(ByVal row As STOCK_TIPOS_ITEM_STOCKRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewSTOCK_TIPOS_ITEM_STOCKRow() As STOCK_TIPOS_ITEM_STOCKRow
            Return CType(Me.NewRow(), STOCK_TIPOS_ITEM_STOCKRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As STOCK_TIPOS_ITEM_STOCKDataTable = CType(MyBase.Clone(), STOCK_TIPOS_ITEM_STOCKDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New STOCK_TIPOS_ITEM_STOCKDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD_EGRESO = MyBase.Columns("CANTIDAD_EGRESO")
            Me.columnCANTIDAD_INGRESO = MyBase.Columns("CANTIDAD_INGRESO")
            Me.columnSTOCK_FINAL = MyBase.Columns("STOCK_FINAL")
            Me.columnSTOCK_INICIAL = MyBase.Columns("STOCK_INICIAL")
            Me.columnTIPO = MyBase.Columns("TIPO")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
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
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New STOCK_TIPOS_ITEM_STOCKRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(STOCK_TIPOS_ITEM_STOCKRow)
        End Function
    End Class

    Partial Public Class STOCK_TIPOS_ITEM_STOCKRow
        Inherits Global.System.Data.DataRow

        Private tableSTOCK_TIPOS_ITEM_STOCK As STOCK_TIPOS_ITEM_STOCKDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSTOCK_TIPOS_ITEM_STOCK = CType(Me.Table, STOCK_TIPOS_ITEM_STOCKDataTable)
        End Sub

        Public Property CANTIDAD_EGRESO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_TIPOS_ITEM_STOCK.CANTIDAD_EGRESOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_EGRESO' de la tabla 'STOCK_TIPOS_ITEM_STOCK' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_TIPOS_ITEM_STOCK.CANTIDAD_EGRESOColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_INGRESO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_TIPOS_ITEM_STOCK.CANTIDAD_INGRESOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_INGRESO' de la tabla 'STOCK_TIPOS_ITEM_STOCK' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_TIPOS_ITEM_STOCK.CANTIDAD_INGRESOColumn) = value
            End Set
        End Property

        Public Property STOCK_FINAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_TIPOS_ITEM_STOCK.STOCK_FINALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'STOCK_FINAL' de la tabla 'STOCK_TIPOS_ITEM_STOCK' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_TIPOS_ITEM_STOCK.STOCK_FINALColumn) = value
            End Set
        End Property

        Public Property STOCK_INICIAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_TIPOS_ITEM_STOCK.STOCK_INICIALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'STOCK_INICIAL' de la tabla 'STOCK_TIPOS_ITEM_STOCK' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK_TIPOS_ITEM_STOCK.STOCK_INICIALColumn) = value
            End Set
        End Property

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_TIPOS_ITEM_STOCK.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'STOCK_TIPOS_ITEM_STOCK' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableSTOCK_TIPOS_ITEM_STOCK.TIPOColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableSTOCK_TIPOS_ITEM_STOCK.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'STOCK_TIPOS_ITEM_STOCK' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSTOCK_TIPOS_ITEM_STOCK.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class
End Class
