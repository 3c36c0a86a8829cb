Partial Public Class DataSetMovimientos_ventas_facturas_dialogo_imputar_pedidos_agregar
    Inherits Global.System.Data.DataSet

    Private tableIMPUTACIONES_PEDIDOS As IMPUTACIONES_PEDIDOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_ventas_facturas_dialogo_imputar_pedidos_agregar"
        Me.tableIMPUTACIONES_PEDIDOS = New IMPUTACIONES_PEDIDOSDataTable()
        MyBase.Tables.Add(Me.tableIMPUTACIONES_PEDIDOS)
    End Sub

    Public ReadOnly Property IMPUTACIONES_PEDIDOS() As IMPUTACIONES_PEDIDOSDataTable
        Get
            Return Me.tableIMPUTACIONES_PEDIDOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_ventas_facturas_dialogo_imputar_pedidos_agregar = CType(MyBase.Clone(), DataSetMovimientos_ventas_facturas_dialogo_imputar_pedidos_agregar)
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
        Private columnNUMERO_LOCAL As Global.System.Data.DataColumn
        Private columnNUMERO_LOCAL_PEDIDO As Global.System.Data.DataColumn
        Private columnREGISTRO_PEDIDO As Global.System.Data.DataColumn
        Private columnRENGLON_PEDIDO As Global.System.Data.DataColumn
        Private columnTIPO_ITEM_STOCK As Global.System.Data.DataColumn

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

        Public ReadOnly Property NUMERO_LOCALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_LOCAL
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
            Me.columnNUMERO_LOCAL = MyBase.Columns("NUMERO_LOCAL")
            Me.columnNUMERO_LOCAL_PEDIDO = MyBase.Columns("NUMERO_LOCAL_PEDIDO")
            Me.columnREGISTRO_PEDIDO = MyBase.Columns("REGISTRO_PEDIDO")
            Me.columnRENGLON_PEDIDO = MyBase.Columns("RENGLON_PEDIDO")
            Me.columnTIPO_ITEM_STOCK = MyBase.Columns("TIPO_ITEM_STOCK")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnNUMERO_LOCAL = New Global.System.Data.DataColumn("NUMERO_LOCAL", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL)
            Me.columnNUMERO_LOCAL_PEDIDO = New Global.System.Data.DataColumn("NUMERO_LOCAL_PEDIDO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL_PEDIDO)
            Me.columnREGISTRO_PEDIDO = New Global.System.Data.DataColumn("REGISTRO_PEDIDO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_PEDIDO)
            Me.columnRENGLON_PEDIDO = New Global.System.Data.DataColumn("RENGLON_PEDIDO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON_PEDIDO)
            Me.columnTIPO_ITEM_STOCK = New Global.System.Data.DataColumn("TIPO_ITEM_STOCK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_ITEM_STOCK)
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

        Public Property NUMERO_LOCAL() As Byte
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_PEDIDOS.NUMERO_LOCALColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL' de la tabla 'IMPUTACIONES_PEDIDOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableIMPUTACIONES_PEDIDOS.NUMERO_LOCALColumn) = value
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
    End Class
End Class
