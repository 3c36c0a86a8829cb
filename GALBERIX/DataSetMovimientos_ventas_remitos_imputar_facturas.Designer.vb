Partial Public Class DataSetMovimientos_ventas_remitos_imputar_facturas
    Inherits Global.System.Data.DataSet

    Private tableIMPUTACIONES_FACTURAS As IMPUTACIONES_FACTURASDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_ventas_remitos_imputar_facturas"
        Me.tableIMPUTACIONES_FACTURAS = New IMPUTACIONES_FACTURASDataTable()
        MyBase.Tables.Add(Me.tableIMPUTACIONES_FACTURAS)
    End Sub

    Public ReadOnly Property IMPUTACIONES_FACTURAS() As IMPUTACIONES_FACTURASDataTable
        Get
            Return Me.tableIMPUTACIONES_FACTURAS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_ventas_remitos_imputar_facturas = CType(MyBase.Clone(), DataSetMovimientos_ventas_remitos_imputar_facturas)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableIMPUTACIONES_FACTURAS = CType(MyBase.Tables("IMPUTACIONES_FACTURAS"), IMPUTACIONES_FACTURASDataTable)
        If Me.tableIMPUTACIONES_FACTURAS IsNot Nothing Then Me.tableIMPUTACIONES_FACTURAS.InitVars()
    End Sub

    Partial Public Class IMPUTACIONES_FACTURASDataTable
        Inherits Global.System.Data.TypedTableBase(Of IMPUTACIONES_FACTURASRow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnNUMERO1 As Global.System.Data.DataColumn
        Private columnNUMERO2 As Global.System.Data.DataColumn
        Private columnNUMERO_LOCAL_FACTURA As Global.System.Data.DataColumn
        Private columnREGISTRO_FACTURA As Global.System.Data.DataColumn
        Private columnRENGLON_FACTURA As Global.System.Data.DataColumn
        Private columnTIPO_ITEM_STOCK As Global.System.Data.DataColumn
        Private columnTIPO_UNIDAD_MEDIDA As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "IMPUTACIONES_FACTURAS"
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

        Public ReadOnly Property NUMERO_LOCAL_FACTURAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_LOCAL_FACTURA
            End Get
        End Property

        Public ReadOnly Property REGISTRO_FACTURAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_FACTURA
            End Get
        End Property

        Public ReadOnly Property RENGLON_FACTURAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON_FACTURA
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As IMPUTACIONES_FACTURASRow
            Get
                Return CType(Me.Rows(index), IMPUTACIONES_FACTURASRow)
            End Get
        End Property

        Public Sub AddIMPUTACIONES_FACTURASRow(ByVal row As IMPUTACIONES_FACTURASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewIMPUTACIONES_FACTURASRow() As IMPUTACIONES_FACTURASRow
            Return CType(Me.NewRow(), IMPUTACIONES_FACTURASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IMPUTACIONES_FACTURASDataTable = CType(MyBase.Clone(), IMPUTACIONES_FACTURASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IMPUTACIONES_FACTURASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnNUMERO1 = MyBase.Columns("NUMERO1")
            Me.columnNUMERO2 = MyBase.Columns("NUMERO2")
            Me.columnNUMERO_LOCAL_FACTURA = MyBase.Columns("NUMERO_LOCAL_FACTURA")
            Me.columnREGISTRO_FACTURA = MyBase.Columns("REGISTRO_FACTURA")
            Me.columnRENGLON_FACTURA = MyBase.Columns("RENGLON_FACTURA")
            Me.columnTIPO_ITEM_STOCK = MyBase.Columns("TIPO_ITEM_STOCK")
            Me.columnTIPO_UNIDAD_MEDIDA = MyBase.Columns("TIPO_UNIDAD_MEDIDA")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Public Function FindByNUMERO_LOCAL_FACTURAREGISTRO_FACTURARENGLON_FACTURA(ByVal NUMERO_LOCAL_FACTURA As Byte, ByVal REGISTRO_FACTURA As Integer, ByVal RENGLON_FACTURA As Integer) As IMPUTACIONES_FACTURASRow
            Return CType(Me.Rows.Find(New Object() {NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA, RENGLON_FACTURA}), IMPUTACIONES_FACTURASRow)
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
            Me.columnNUMERO_LOCAL_FACTURA = New Global.System.Data.DataColumn("NUMERO_LOCAL_FACTURA", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL_FACTURA)
            Me.columnREGISTRO_FACTURA = New Global.System.Data.DataColumn("REGISTRO_FACTURA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_FACTURA)
            Me.columnRENGLON_FACTURA = New Global.System.Data.DataColumn("RENGLON_FACTURA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON_FACTURA)
            Me.columnTIPO_ITEM_STOCK = New Global.System.Data.DataColumn("TIPO_ITEM_STOCK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_ITEM_STOCK)
            Me.columnTIPO_UNIDAD_MEDIDA = New Global.System.Data.DataColumn("TIPO_UNIDAD_MEDIDA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_UNIDAD_MEDIDA)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
            ' The grids read the invoice's local number as NUMERO_LOCAL and the stock item type as TIPO_ITEM_SOCK;
            ' Rectificar imputación also fills the invoice's letter, customer and name.
            MyBase.Columns.Add(New Global.System.Data.DataColumn("NUMERO_LOCAL", GetType(Byte), "NUMERO_LOCAL_FACTURA", Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("TIPO_ITEM_SOCK", GetType(String), "TIPO_ITEM_STOCK", Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("LETRA", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("NUMERO_CLIENTE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnNUMERO_LOCAL_FACTURA, Me.columnREGISTRO_FACTURA, Me.columnRENGLON_FACTURA}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IMPUTACIONES_FACTURASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IMPUTACIONES_FACTURASRow)
        End Function
    End Class

    Partial Public Class IMPUTACIONES_FACTURASRow
        Inherits Global.System.Data.DataRow

        Private tableIMPUTACIONES_FACTURAS As IMPUTACIONES_FACTURASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIMPUTACIONES_FACTURAS = CType(Me.Table, IMPUTACIONES_FACTURASDataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_FACTURAS.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'IMPUTACIONES_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableIMPUTACIONES_FACTURAS.CANTIDADColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_FACTURAS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'IMPUTACIONES_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_FACTURAS.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_FACTURAS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'IMPUTACIONES_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_FACTURAS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_FACTURAS.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'IMPUTACIONES_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableIMPUTACIONES_FACTURAS.FECHAColumn) = value
            End Set
        End Property

        Public Property NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_FACTURAS.NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1' de la tabla 'IMPUTACIONES_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_FACTURAS.NUMERO1Column) = value
            End Set
        End Property

        Public Property NUMERO2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_FACTURAS.NUMERO2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO2' de la tabla 'IMPUTACIONES_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_FACTURAS.NUMERO2Column) = value
            End Set
        End Property

        Public Property NUMERO_LOCAL_FACTURA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_FACTURAS.NUMERO_LOCAL_FACTURAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL_FACTURA' de la tabla 'IMPUTACIONES_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableIMPUTACIONES_FACTURAS.NUMERO_LOCAL_FACTURAColumn) = value
            End Set
        End Property

        Public Property REGISTRO_FACTURA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_FACTURAS.REGISTRO_FACTURAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_FACTURA' de la tabla 'IMPUTACIONES_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_FACTURAS.REGISTRO_FACTURAColumn) = value
            End Set
        End Property

        Public Property RENGLON_FACTURA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_FACTURAS.RENGLON_FACTURAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON_FACTURA' de la tabla 'IMPUTACIONES_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_FACTURAS.RENGLON_FACTURAColumn) = value
            End Set
        End Property

        Public Property TIPO_ITEM_STOCK() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_FACTURAS.TIPO_ITEM_STOCKColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_ITEM_STOCK' de la tabla 'IMPUTACIONES_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_FACTURAS.TIPO_ITEM_STOCKColumn) = value
            End Set
        End Property

        Public Property TIPO_UNIDAD_MEDIDA() As Short
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_FACTURAS.TIPO_UNIDAD_MEDIDAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_UNIDAD_MEDIDA' de la tabla 'IMPUTACIONES_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableIMPUTACIONES_FACTURAS.TIPO_UNIDAD_MEDIDAColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_FACTURAS.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'IMPUTACIONES_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_FACTURAS.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class
End Class
