Partial Public Class DataSetMovimientos_ventas_facturas_imputar_remitos
    Inherits Global.System.Data.DataSet

    Private tableIMPUTACIONES_REMITOS As IMPUTACIONES_REMITOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_ventas_facturas_imputar_remitos"
        Me.tableIMPUTACIONES_REMITOS = New IMPUTACIONES_REMITOSDataTable()
        MyBase.Tables.Add(Me.tableIMPUTACIONES_REMITOS)
    End Sub

    Public ReadOnly Property IMPUTACIONES_REMITOS() As IMPUTACIONES_REMITOSDataTable
        Get
            Return Me.tableIMPUTACIONES_REMITOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_ventas_facturas_imputar_remitos = CType(MyBase.Clone(), DataSetMovimientos_ventas_facturas_imputar_remitos)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableIMPUTACIONES_REMITOS = CType(MyBase.Tables("IMPUTACIONES_REMITOS"), IMPUTACIONES_REMITOSDataTable)
        If Me.tableIMPUTACIONES_REMITOS IsNot Nothing Then Me.tableIMPUTACIONES_REMITOS.InitVars()
    End Sub

    Partial Public Class IMPUTACIONES_REMITOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of IMPUTACIONES_REMITOSRow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnFECHA_REMITO As Global.System.Data.DataColumn
        Private columnNUMERO1 As Global.System.Data.DataColumn
        Private columnNUMERO2 As Global.System.Data.DataColumn
        Private columnNUMERO_LOCAL_REMITO As Global.System.Data.DataColumn
        Private columnREGISTRO_REMITO As Global.System.Data.DataColumn
        Private columnRENGLON_REMITO As Global.System.Data.DataColumn
        Private columnTIPO_ITEM_STOCK As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn
        Private columnANULADO As Global.System.Data.DataColumn
        Private columnLETRA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "IMPUTACIONES_REMITOS"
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

        Public ReadOnly Property FECHA_REMITOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_REMITO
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

        Public ReadOnly Property NUMERO_LOCAL_REMITOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_LOCAL_REMITO
            End Get
        End Property

        Public ReadOnly Property REGISTRO_REMITOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_REMITO
            End Get
        End Property

        Public ReadOnly Property RENGLON_REMITOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON_REMITO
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As IMPUTACIONES_REMITOSRow
            Get
                Return CType(Me.Rows(index), IMPUTACIONES_REMITOSRow)
            End Get
        End Property

        Public Sub AddIMPUTACIONES_REMITOSRow(ByVal row As IMPUTACIONES_REMITOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewIMPUTACIONES_REMITOSRow() As IMPUTACIONES_REMITOSRow
            Return CType(Me.NewRow(), IMPUTACIONES_REMITOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IMPUTACIONES_REMITOSDataTable = CType(MyBase.Clone(), IMPUTACIONES_REMITOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IMPUTACIONES_REMITOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnFECHA_REMITO = MyBase.Columns("FECHA_REMITO")
            Me.columnNUMERO1 = MyBase.Columns("NUMERO1")
            Me.columnNUMERO2 = MyBase.Columns("NUMERO2")
            Me.columnNUMERO_LOCAL_REMITO = MyBase.Columns("NUMERO_LOCAL_REMITO")
            Me.columnREGISTRO_REMITO = MyBase.Columns("REGISTRO_REMITO")
            Me.columnRENGLON_REMITO = MyBase.Columns("RENGLON_REMITO")
            Me.columnTIPO_ITEM_STOCK = MyBase.Columns("TIPO_ITEM_STOCK")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
            Me.columnANULADO = MyBase.Columns("ANULADO")
            Me.columnLETRA = MyBase.Columns("LETRA")
        End Sub

        Public Function FindByNUMERO_LOCAL_REMITOREGISTRO_REMITORENGLON_REMITO(ByVal NUMERO_LOCAL_REMITO As Byte, ByVal REGISTRO_REMITO As Integer, ByVal RENGLON_REMITO As Short) As IMPUTACIONES_REMITOSRow
            Return CType(Me.Rows.Find(New Object() {NUMERO_LOCAL_REMITO, REGISTRO_REMITO, RENGLON_REMITO}), IMPUTACIONES_REMITOSRow)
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
            Me.columnFECHA_REMITO = New Global.System.Data.DataColumn("FECHA_REMITO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_REMITO)
            Me.columnNUMERO1 = New Global.System.Data.DataColumn("NUMERO1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO1)
            Me.columnNUMERO2 = New Global.System.Data.DataColumn("NUMERO2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO2)
            Me.columnNUMERO_LOCAL_REMITO = New Global.System.Data.DataColumn("NUMERO_LOCAL_REMITO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL_REMITO)
            Me.columnREGISTRO_REMITO = New Global.System.Data.DataColumn("REGISTRO_REMITO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_REMITO)
            Me.columnRENGLON_REMITO = New Global.System.Data.DataColumn("RENGLON_REMITO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON_REMITO)
            Me.columnTIPO_ITEM_STOCK = New Global.System.Data.DataColumn("TIPO_ITEM_STOCK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_ITEM_STOCK)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
            Me.columnANULADO = New Global.System.Data.DataColumn("ANULADO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnANULADO)
            Me.columnLETRA = New Global.System.Data.DataColumn("LETRA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLETRA)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnNUMERO_LOCAL_REMITO, Me.columnREGISTRO_REMITO, Me.columnRENGLON_REMITO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IMPUTACIONES_REMITOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IMPUTACIONES_REMITOSRow)
        End Function
    End Class

    Partial Public Class IMPUTACIONES_REMITOSRow
        Inherits Global.System.Data.DataRow

        Private tableIMPUTACIONES_REMITOS As IMPUTACIONES_REMITOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIMPUTACIONES_REMITOS = CType(Me.Table, IMPUTACIONES_REMITOSDataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_REMITOS.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'IMPUTACIONES_REMITOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableIMPUTACIONES_REMITOS.CANTIDADColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_REMITOS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'IMPUTACIONES_REMITOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_REMITOS.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_REMITOS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'IMPUTACIONES_REMITOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_REMITOS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_REMITOS.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'IMPUTACIONES_REMITOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableIMPUTACIONES_REMITOS.FECHAColumn) = value
            End Set
        End Property

        Public Property FECHA_REMITO() As Date
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_REMITOS.FECHA_REMITOColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_REMITO' de la tabla 'IMPUTACIONES_REMITOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableIMPUTACIONES_REMITOS.FECHA_REMITOColumn) = value
            End Set
        End Property

        Public Property NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_REMITOS.NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1' de la tabla 'IMPUTACIONES_REMITOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_REMITOS.NUMERO1Column) = value
            End Set
        End Property

        Public Property NUMERO2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_REMITOS.NUMERO2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO2' de la tabla 'IMPUTACIONES_REMITOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_REMITOS.NUMERO2Column) = value
            End Set
        End Property

        Public Property NUMERO_LOCAL_REMITO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_REMITOS.NUMERO_LOCAL_REMITOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL_REMITO' de la tabla 'IMPUTACIONES_REMITOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableIMPUTACIONES_REMITOS.NUMERO_LOCAL_REMITOColumn) = value
            End Set
        End Property

        Public Property REGISTRO_REMITO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_REMITOS.REGISTRO_REMITOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_REMITO' de la tabla 'IMPUTACIONES_REMITOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_REMITOS.REGISTRO_REMITOColumn) = value
            End Set
        End Property

        Public Property RENGLON_REMITO() As Short
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_REMITOS.RENGLON_REMITOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON_REMITO' de la tabla 'IMPUTACIONES_REMITOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableIMPUTACIONES_REMITOS.RENGLON_REMITOColumn) = value
            End Set
        End Property

        Public Property TIPO_ITEM_STOCK() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_REMITOS.TIPO_ITEM_STOCKColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_ITEM_STOCK' de la tabla 'IMPUTACIONES_REMITOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_REMITOS.TIPO_ITEM_STOCKColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_REMITOS.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'IMPUTACIONES_REMITOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_REMITOS.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class
End Class
