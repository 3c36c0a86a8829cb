Partial Public Class DataSetMovimientos_stock_transacciones
    Inherits Global.System.Data.DataSet

    Private tableRENGLONES As RENGLONESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_stock_transacciones"
        Me.tableRENGLONES = New RENGLONESDataTable()
        MyBase.Tables.Add(Me.tableRENGLONES)
    End Sub

    Public ReadOnly Property RENGLONES() As RENGLONESDataTable
        Get
            Return Me.tableRENGLONES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_stock_transacciones = CType(MyBase.Clone(), DataSetMovimientos_stock_transacciones)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableRENGLONES = CType(MyBase.Tables("RENGLONES"), RENGLONESDataTable)
        If Me.tableRENGLONES IsNot Nothing Then Me.tableRENGLONES.InitVars()
    End Sub

    Partial Public Class RENGLONESDataTable
        Inherits Global.System.Data.TypedTableBase(Of RENGLONESRow)

        Private columnCANTIDAD_EGRESO As Global.System.Data.DataColumn
        Private columnCANTIDAD_INGRESO As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnFECHA_PRECIO_COMPRA As Global.System.Data.DataColumn
        Private columnNOMBRE_PROVEEDOR As Global.System.Data.DataColumn
        Private columnNUMERO_ALMACEN As Global.System.Data.DataColumn
        Private columnNUMERO_LOTE As Global.System.Data.DataColumn
        Private columnNUMERO_PROVEEDOR As Global.System.Data.DataColumn
        Private columnOBSERVACIONES As Global.System.Data.DataColumn
        Private columnPRECIO_COMPRA As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnTIPO_ITEM_STOCK As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "RENGLONES"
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

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property FECHA_PRECIO_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_PRECIO_COMPRA
            End Get
        End Property

        Public ReadOnly Property NOMBRE_PROVEEDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE_PROVEEDOR
            End Get
        End Property

        Public ReadOnly Property NUMERO_ALMACENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_ALMACEN
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_LOTE
            End Get
        End Property

        Public ReadOnly Property NUMERO_PROVEEDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_PROVEEDOR
            End Get
        End Property

        Public ReadOnly Property OBSERVACIONESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBSERVACIONES
            End Get
        End Property

        Public ReadOnly Property PRECIO_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO_COMPRA
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As RENGLONESRow
            Get
                Return CType(Me.Rows(index), RENGLONESRow)
            End Get
        End Property

        Public Sub AddRENGLONESRow(ByVal row As RENGLONESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRENGLONESRow() As RENGLONESRow
            Return CType(Me.NewRow(), RENGLONESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RENGLONESDataTable = CType(MyBase.Clone(), RENGLONESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RENGLONESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD_EGRESO = MyBase.Columns("CANTIDAD_EGRESO")
            Me.columnCANTIDAD_INGRESO = MyBase.Columns("CANTIDAD_INGRESO")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnFECHA_PRECIO_COMPRA = MyBase.Columns("FECHA_PRECIO_COMPRA")
            Me.columnNOMBRE_PROVEEDOR = MyBase.Columns("NOMBRE_PROVEEDOR")
            Me.columnNUMERO_ALMACEN = MyBase.Columns("NUMERO_ALMACEN")
            Me.columnNUMERO_LOTE = MyBase.Columns("NUMERO_LOTE")
            Me.columnNUMERO_PROVEEDOR = MyBase.Columns("NUMERO_PROVEEDOR")
            Me.columnOBSERVACIONES = MyBase.Columns("OBSERVACIONES")
            Me.columnPRECIO_COMPRA = MyBase.Columns("PRECIO_COMPRA")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnTIPO_ITEM_STOCK = MyBase.Columns("TIPO_ITEM_STOCK")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Public Function FindByRENGLON(ByVal RENGLON As Integer) As RENGLONESRow
            Return CType(Me.Rows.Find(New Object() {RENGLON}), RENGLONESRow)
        End Function

        Private Sub InitClass()
            Me.columnCANTIDAD_EGRESO = New Global.System.Data.DataColumn("CANTIDAD_EGRESO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_EGRESO)
            Me.columnCANTIDAD_INGRESO = New Global.System.Data.DataColumn("CANTIDAD_INGRESO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_INGRESO)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnFECHA_PRECIO_COMPRA = New Global.System.Data.DataColumn("FECHA_PRECIO_COMPRA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_PRECIO_COMPRA)
            Me.columnNOMBRE_PROVEEDOR = New Global.System.Data.DataColumn("NOMBRE_PROVEEDOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE_PROVEEDOR)
            Me.columnNUMERO_ALMACEN = New Global.System.Data.DataColumn("NUMERO_ALMACEN", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_ALMACEN)
            Me.columnNUMERO_LOTE = New Global.System.Data.DataColumn("NUMERO_LOTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOTE)
            Me.columnNUMERO_PROVEEDOR = New Global.System.Data.DataColumn("NUMERO_PROVEEDOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_PROVEEDOR)
            Me.columnOBSERVACIONES = New Global.System.Data.DataColumn("OBSERVACIONES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBSERVACIONES)
            Me.columnPRECIO_COMPRA = New Global.System.Data.DataColumn("PRECIO_COMPRA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO_COMPRA)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnTIPO_ITEM_STOCK = New Global.System.Data.DataColumn("TIPO_ITEM_STOCK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_ITEM_STOCK)
            MyBase.Columns.Add("TIPO_STOCK_ITEM", GetType(String), "TIPO_ITEM_STOCK")
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnRENGLON}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RENGLONESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RENGLONESRow)
        End Function
    End Class

    Partial Public Class RENGLONESRow
        Inherits Global.System.Data.DataRow

        Private tableRENGLONES As RENGLONESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRENGLONES = CType(Me.Table, RENGLONESDataTable)
        End Sub

        Public Property CANTIDAD_EGRESO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRENGLONES.CANTIDAD_EGRESOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_EGRESO' de la tabla 'RENGLONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRENGLONES.CANTIDAD_EGRESOColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_INGRESO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRENGLONES.CANTIDAD_INGRESOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_INGRESO' de la tabla 'RENGLONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRENGLONES.CANTIDAD_INGRESOColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableRENGLONES.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'RENGLONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRENGLONES.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableRENGLONES.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'RENGLONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRENGLONES.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property FECHA_PRECIO_COMPRA() As Date
            Get
                Try
                    Return CType(Me(Me.tableRENGLONES.FECHA_PRECIO_COMPRAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_PRECIO_COMPRA' de la tabla 'RENGLONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableRENGLONES.FECHA_PRECIO_COMPRAColumn) = value
            End Set
        End Property

        Public Property NOMBRE_PROVEEDOR() As String
            Get
                Try
                    Return CType(Me(Me.tableRENGLONES.NOMBRE_PROVEEDORColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE_PROVEEDOR' de la tabla 'RENGLONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRENGLONES.NOMBRE_PROVEEDORColumn) = value
            End Set
        End Property

        Public Property NUMERO_ALMACEN() As Short
            Get
                Try
                    Return CType(Me(Me.tableRENGLONES.NUMERO_ALMACENColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_ALMACEN' de la tabla 'RENGLONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableRENGLONES.NUMERO_ALMACENColumn) = value
            End Set
        End Property

        Public Property NUMERO_LOTE() As String
            Get
                Try
                    Return CType(Me(Me.tableRENGLONES.NUMERO_LOTEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOTE' de la tabla 'RENGLONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRENGLONES.NUMERO_LOTEColumn) = value
            End Set
        End Property

        Public Property NUMERO_PROVEEDOR() As String
            Get
                Try
                    Return CType(Me(Me.tableRENGLONES.NUMERO_PROVEEDORColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_PROVEEDOR' de la tabla 'RENGLONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRENGLONES.NUMERO_PROVEEDORColumn) = value
            End Set
        End Property

        Public Property OBSERVACIONES() As String
            Get
                Try
                    Return CType(Me(Me.tableRENGLONES.OBSERVACIONESColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'OBSERVACIONES' de la tabla 'RENGLONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRENGLONES.OBSERVACIONESColumn) = value
            End Set
        End Property

        Public Property PRECIO_COMPRA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRENGLONES.PRECIO_COMPRAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO_COMPRA' de la tabla 'RENGLONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRENGLONES.PRECIO_COMPRAColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRENGLONES.RENGLONColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'RENGLONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRENGLONES.RENGLONColumn) = value
            End Set
        End Property

        Public Property TIPO_ITEM_STOCK() As String
            Get
                Try
                    Return CType(Me(Me.tableRENGLONES.TIPO_ITEM_STOCKColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_ITEM_STOCK' de la tabla 'RENGLONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRENGLONES.TIPO_ITEM_STOCKColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableRENGLONES.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'RENGLONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRENGLONES.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class
End Class
