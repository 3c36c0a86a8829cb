Partial Public Class DataSetCompras_recepcion_compras_imputar_ordenes_compra
    Inherits Global.System.Data.DataSet

    Private tableIMPUTACIONES_ORDENES_COMPRA As IMPUTACIONES_ORDENES_COMPRADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetCompras_recepcion_compras_imputar_ordenes_compra"
        Me.tableIMPUTACIONES_ORDENES_COMPRA = New IMPUTACIONES_ORDENES_COMPRADataTable()
        MyBase.Tables.Add(Me.tableIMPUTACIONES_ORDENES_COMPRA)
    End Sub

    Public ReadOnly Property IMPUTACIONES_ORDENES_COMPRA() As IMPUTACIONES_ORDENES_COMPRADataTable
        Get
            Return Me.tableIMPUTACIONES_ORDENES_COMPRA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetCompras_recepcion_compras_imputar_ordenes_compra = CType(MyBase.Clone(), DataSetCompras_recepcion_compras_imputar_ordenes_compra)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableIMPUTACIONES_ORDENES_COMPRA = CType(MyBase.Tables("IMPUTACIONES_ORDENES_COMPRA"), IMPUTACIONES_ORDENES_COMPRADataTable)
        If Me.tableIMPUTACIONES_ORDENES_COMPRA IsNot Nothing Then Me.tableIMPUTACIONES_ORDENES_COMPRA.InitVars()
    End Sub

    Partial Public Class IMPUTACIONES_ORDENES_COMPRADataTable
        Inherits Global.System.Data.TypedTableBase(Of IMPUTACIONES_ORDENES_COMPRARow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO_CONCEPTO As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnNUMERO1 As Global.System.Data.DataColumn
        Private columnNUMERO2 As Global.System.Data.DataColumn
        Private columnREGISTRO_ORDEN_COMPRA As Global.System.Data.DataColumn
        Private columnRENGLON_ORDEN_COMPRA As Global.System.Data.DataColumn
        Private columnTIPO_CONCEPTO As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "IMPUTACIONES_ORDENES_COMPRA"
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

        Public ReadOnly Property DESCRIPCION_TIPO_CONCEPTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_CONCEPTO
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

        Public ReadOnly Property REGISTRO_ORDEN_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_ORDEN_COMPRA
            End Get
        End Property

        Public ReadOnly Property RENGLON_ORDEN_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON_ORDEN_COMPRA
            End Get
        End Property

        Public ReadOnly Property TIPO_CONCEPTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_CONCEPTO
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As IMPUTACIONES_ORDENES_COMPRARow
            Get
                Return CType(Me.Rows(index), IMPUTACIONES_ORDENES_COMPRARow)
            End Get
        End Property

        Public Sub AddIMPUTACIONES_ORDENES_COMPRARow(ByVal row As IMPUTACIONES_ORDENES_COMPRARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewIMPUTACIONES_ORDENES_COMPRARow() As IMPUTACIONES_ORDENES_COMPRARow
            Return CType(Me.NewRow(), IMPUTACIONES_ORDENES_COMPRARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IMPUTACIONES_ORDENES_COMPRADataTable = CType(MyBase.Clone(), IMPUTACIONES_ORDENES_COMPRADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IMPUTACIONES_ORDENES_COMPRADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnDESCRIPCION_TIPO_CONCEPTO = MyBase.Columns("DESCRIPCION_TIPO_CONCEPTO")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnNUMERO1 = MyBase.Columns("NUMERO1")
            Me.columnNUMERO2 = MyBase.Columns("NUMERO2")
            Me.columnREGISTRO_ORDEN_COMPRA = MyBase.Columns("REGISTRO_ORDEN_COMPRA")
            Me.columnRENGLON_ORDEN_COMPRA = MyBase.Columns("RENGLON_ORDEN_COMPRA")
            Me.columnTIPO_CONCEPTO = MyBase.Columns("TIPO_CONCEPTO")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Public Function FindByREGISTRO_ORDEN_COMPRARENGLON_ORDEN_COMPRA(ByVal REGISTRO_ORDEN_COMPRA As Integer, ByVal RENGLON_ORDEN_COMPRA As Short) As IMPUTACIONES_ORDENES_COMPRARow
            Return CType(Me.Rows.Find(New Object() {REGISTRO_ORDEN_COMPRA, RENGLON_ORDEN_COMPRA}), IMPUTACIONES_ORDENES_COMPRARow)
        End Function

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnDESCRIPCION_TIPO_CONCEPTO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_CONCEPTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_CONCEPTO)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnNUMERO1 = New Global.System.Data.DataColumn("NUMERO1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO1)
            Me.columnNUMERO2 = New Global.System.Data.DataColumn("NUMERO2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO2)
            Me.columnREGISTRO_ORDEN_COMPRA = New Global.System.Data.DataColumn("REGISTRO_ORDEN_COMPRA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_ORDEN_COMPRA)
            Me.columnRENGLON_ORDEN_COMPRA = New Global.System.Data.DataColumn("RENGLON_ORDEN_COMPRA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON_ORDEN_COMPRA)
            Me.columnTIPO_CONCEPTO = New Global.System.Data.DataColumn("TIPO_CONCEPTO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_CONCEPTO)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnREGISTRO_ORDEN_COMPRA, Me.columnRENGLON_ORDEN_COMPRA}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IMPUTACIONES_ORDENES_COMPRARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IMPUTACIONES_ORDENES_COMPRARow)
        End Function
    End Class

    Partial Public Class IMPUTACIONES_ORDENES_COMPRARow
        Inherits Global.System.Data.DataRow

        Private tableIMPUTACIONES_ORDENES_COMPRA As IMPUTACIONES_ORDENES_COMPRADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIMPUTACIONES_ORDENES_COMPRA = CType(Me.Table, IMPUTACIONES_ORDENES_COMPRADataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'IMPUTACIONES_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.CANTIDADColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'IMPUTACIONES_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'IMPUTACIONES_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_TIPO_CONCEPTO() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.DESCRIPCION_TIPO_CONCEPTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_CONCEPTO' de la tabla 'IMPUTACIONES_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.DESCRIPCION_TIPO_CONCEPTOColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'IMPUTACIONES_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.FECHAColumn) = value
            End Set
        End Property

        Public Property NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1' de la tabla 'IMPUTACIONES_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.NUMERO1Column) = value
            End Set
        End Property

        Public Property NUMERO2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.NUMERO2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO2' de la tabla 'IMPUTACIONES_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.NUMERO2Column) = value
            End Set
        End Property

        Public Property REGISTRO_ORDEN_COMPRA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.REGISTRO_ORDEN_COMPRAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_ORDEN_COMPRA' de la tabla 'IMPUTACIONES_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.REGISTRO_ORDEN_COMPRAColumn) = value
            End Set
        End Property

        Public Property RENGLON_ORDEN_COMPRA() As Short
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.RENGLON_ORDEN_COMPRAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON_ORDEN_COMPRA' de la tabla 'IMPUTACIONES_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.RENGLON_ORDEN_COMPRAColumn) = value
            End Set
        End Property

        Public Property TIPO_CONCEPTO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.TIPO_CONCEPTOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CONCEPTO' de la tabla 'IMPUTACIONES_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.TIPO_CONCEPTOColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'IMPUTACIONES_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class
End Class
