Partial Public Class DataSetMovimientos_ventas_facturas_imputar_pedidos
    Inherits Global.System.Data.DataSet

    Private tableIMPUTACIONES_PEDIDOS As IMPUTACIONES_PEDIDOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_ventas_facturas_imputar_pedidos"
        Me.tableIMPUTACIONES_PEDIDOS = New IMPUTACIONES_PEDIDOSDataTable()
        MyBase.Tables.Add(Me.tableIMPUTACIONES_PEDIDOS)
    End Sub

    Public ReadOnly Property IMPUTACIONES_PEDIDOS() As IMPUTACIONES_PEDIDOSDataTable
        Get
            Return Me.tableIMPUTACIONES_PEDIDOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_ventas_facturas_imputar_pedidos = CType(MyBase.Clone(), DataSetMovimientos_ventas_facturas_imputar_pedidos)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableIMPUTACIONES_PEDIDOS = CType(MyBase.Tables("IMPUTACIONES_PEDIDOS"), IMPUTACIONES_PEDIDOSDataTable)
        If Me.tableIMPUTACIONES_PEDIDOS IsNot Nothing Then Me.tableIMPUTACIONES_PEDIDOS.InitVars()
    End Sub

    Partial Public Class IMPUTACIONES_PEDIDOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of IMPUTACIONES_PEDIDOSRow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnNUMERO1 As Global.System.Data.DataColumn
        Private columnNUMERO2 As Global.System.Data.DataColumn
        Private columnNUMERO_LOCAL_PEDIDO As Global.System.Data.DataColumn
        Private columnREGISTRO_PEDIDO As Global.System.Data.DataColumn
        Private columnRENGLON_PEDIDO As Global.System.Data.DataColumn
        Private columnTIPO_ITEM_STOCK As Global.System.Data.DataColumn
        Private columnTIPO_UNIDAD_MEDIDA As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "IMPUTACIONES_PEDIDOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD
            End Get
        End Property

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

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property NUMERO1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO1
            End Get
        End Property

        Public ReadOnly Property NUMERO2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO2
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCAL_PEDIDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_LOCAL_PEDIDO
            End Get
        End Property

        Public ReadOnly Property REGISTRO_PEDIDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_PEDIDO
            End Get
        End Property

        Public ReadOnly Property RENGLON_PEDIDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON_PEDIDO
            End Get
        End Property

        Public ReadOnly Property TIPO_ITEM_STOCKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_ITEM_STOCK
            End Get
        End Property

        Public ReadOnly Property TIPO_UNIDAD_MEDIDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_UNIDAD_MEDIDA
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As IMPUTACIONES_PEDIDOSRow
            Get
                Return CType(Me.Rows(index), IMPUTACIONES_PEDIDOSRow)
            End Get
        End Property

        Public Sub AddIMPUTACIONES_PEDIDOSRow(ByVal row As IMPUTACIONES_PEDIDOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewIMPUTACIONES_PEDIDOSRow() As IMPUTACIONES_PEDIDOSRow
            Return CType(Me.NewRow(), IMPUTACIONES_PEDIDOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IMPUTACIONES_PEDIDOSDataTable = CType(MyBase.Clone(), IMPUTACIONES_PEDIDOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IMPUTACIONES_PEDIDOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnNUMERO1 = MyBase.Columns("NUMERO1")
            Me.columnNUMERO2 = MyBase.Columns("NUMERO2")
            Me.columnNUMERO_LOCAL_PEDIDO = MyBase.Columns("NUMERO_LOCAL_PEDIDO")
            Me.columnREGISTRO_PEDIDO = MyBase.Columns("REGISTRO_PEDIDO")
            Me.columnRENGLON_PEDIDO = MyBase.Columns("RENGLON_PEDIDO")
            Me.columnTIPO_ITEM_STOCK = MyBase.Columns("TIPO_ITEM_STOCK")
            Me.columnTIPO_UNIDAD_MEDIDA = MyBase.Columns("TIPO_UNIDAD_MEDIDA")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Public Function FindByNUMERO_LOCAL_PEDIDOREGISTRO_PEDIDORENGLON_PEDIDO(ByVal NUMERO_LOCAL_PEDIDO As Integer, ByVal REGISTRO_PEDIDO As Integer, ByVal RENGLON_PEDIDO As Short) As IMPUTACIONES_PEDIDOSRow
            Return CType(Me.Rows.Find(New Object() {NUMERO_LOCAL_PEDIDO, REGISTRO_PEDIDO, RENGLON_PEDIDO}), IMPUTACIONES_PEDIDOSRow)
        End Function

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnNUMERO1 = New Global.System.Data.DataColumn("NUMERO1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO1)
            Me.columnNUMERO2 = New Global.System.Data.DataColumn("NUMERO2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO2)
            Me.columnNUMERO_LOCAL_PEDIDO = New Global.System.Data.DataColumn("NUMERO_LOCAL_PEDIDO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL_PEDIDO)
            Me.columnREGISTRO_PEDIDO = New Global.System.Data.DataColumn("REGISTRO_PEDIDO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_PEDIDO)
            Me.columnRENGLON_PEDIDO = New Global.System.Data.DataColumn("RENGLON_PEDIDO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON_PEDIDO)
            Me.columnTIPO_ITEM_STOCK = New Global.System.Data.DataColumn("TIPO_ITEM_STOCK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_ITEM_STOCK)
            Me.columnTIPO_UNIDAD_MEDIDA = New Global.System.Data.DataColumn("TIPO_UNIDAD_MEDIDA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_UNIDAD_MEDIDA)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnNUMERO_LOCAL_PEDIDO, Me.columnREGISTRO_PEDIDO, Me.columnRENGLON_PEDIDO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IMPUTACIONES_PEDIDOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IMPUTACIONES_PEDIDOSRow)
        End Function
    End Class

    Partial Public Class IMPUTACIONES_PEDIDOSRow
        Inherits Global.System.Data.DataRow

        Private tableIMPUTACIONES_PEDIDOS As IMPUTACIONES_PEDIDOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIMPUTACIONES_PEDIDOS = CType(Me.Table, IMPUTACIONES_PEDIDOSDataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_PEDIDOS.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'IMPUTACIONES_PEDIDOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableIMPUTACIONES_PEDIDOS.CANTIDADColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_PEDIDOS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'IMPUTACIONES_PEDIDOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_PEDIDOS.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_PEDIDOS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'IMPUTACIONES_PEDIDOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_PEDIDOS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_PEDIDOS.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'IMPUTACIONES_PEDIDOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableIMPUTACIONES_PEDIDOS.FECHAColumn) = value
            End Set
        End Property

        Public Property NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_PEDIDOS.NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1' de la tabla 'IMPUTACIONES_PEDIDOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_PEDIDOS.NUMERO1Column) = value
            End Set
        End Property

        Public Property NUMERO2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_PEDIDOS.NUMERO2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO2' de la tabla 'IMPUTACIONES_PEDIDOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_PEDIDOS.NUMERO2Column) = value
            End Set
        End Property

        Public Property NUMERO_LOCAL_PEDIDO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_PEDIDOS.NUMERO_LOCAL_PEDIDOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL_PEDIDO' de la tabla 'IMPUTACIONES_PEDIDOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_PEDIDOS.NUMERO_LOCAL_PEDIDOColumn) = value
            End Set
        End Property

        Public Property REGISTRO_PEDIDO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_PEDIDOS.REGISTRO_PEDIDOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_PEDIDO' de la tabla 'IMPUTACIONES_PEDIDOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_PEDIDOS.REGISTRO_PEDIDOColumn) = value
            End Set
        End Property

        Public Property RENGLON_PEDIDO() As Short
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_PEDIDOS.RENGLON_PEDIDOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON_PEDIDO' de la tabla 'IMPUTACIONES_PEDIDOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableIMPUTACIONES_PEDIDOS.RENGLON_PEDIDOColumn) = value
            End Set
        End Property

        Public Property TIPO_ITEM_STOCK() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_PEDIDOS.TIPO_ITEM_STOCKColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_ITEM_STOCK' de la tabla 'IMPUTACIONES_PEDIDOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_PEDIDOS.TIPO_ITEM_STOCKColumn) = value
            End Set
        End Property

        Public Property TIPO_UNIDAD_MEDIDA() As Short
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_PEDIDOS.TIPO_UNIDAD_MEDIDAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_UNIDAD_MEDIDA' de la tabla 'IMPUTACIONES_PEDIDOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableIMPUTACIONES_PEDIDOS.TIPO_UNIDAD_MEDIDAColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_PEDIDOS.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'IMPUTACIONES_PEDIDOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_PEDIDOS.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class
End Class
