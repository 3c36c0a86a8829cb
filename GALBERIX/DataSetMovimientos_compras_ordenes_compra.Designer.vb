Partial Public Class DataSetMovimientos_compras_ordenes_compra
    Inherits Global.System.Data.DataSet

    Private tableCOPIAS As COPIASDataTable
    Private tableITEMS_DESTINOS As ITEMS_DESTINOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_compras_ordenes_compra"
        Me.tableCOPIAS = New COPIASDataTable()
        MyBase.Tables.Add(Me.tableCOPIAS)
        Me.tableITEMS_DESTINOS = New ITEMS_DESTINOSDataTable()
        MyBase.Tables.Add(Me.tableITEMS_DESTINOS)
    End Sub

    Public ReadOnly Property COPIAS() As COPIASDataTable
        Get
            Return Me.tableCOPIAS
        End Get
    End Property

    Public ReadOnly Property ITEMS_DESTINOS() As ITEMS_DESTINOSDataTable
        Get
            Return Me.tableITEMS_DESTINOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_compras_ordenes_compra = CType(MyBase.Clone(), DataSetMovimientos_compras_ordenes_compra)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCOPIAS = CType(MyBase.Tables("COPIAS"), COPIASDataTable)
        If Me.tableCOPIAS IsNot Nothing Then Me.tableCOPIAS.InitVars()
        Me.tableITEMS_DESTINOS = CType(MyBase.Tables("ITEMS_DESTINOS"), ITEMS_DESTINOSDataTable)
        If Me.tableITEMS_DESTINOS IsNot Nothing Then Me.tableITEMS_DESTINOS.InitVars()
    End Sub

    Partial Public Class COPIASDataTable
        Inherits Global.System.Data.TypedTableBase(Of COPIASRow)

        Private columnCOPIA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "COPIAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property COPIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOPIA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As COPIASRow
            Get
                Return CType(Me.Rows(index), COPIASRow)
            End Get
        End Property

        Public Sub AddCOPIASRow(ByVal row As COPIASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOPIASRow() As COPIASRow
            Return CType(Me.NewRow(), COPIASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COPIASDataTable = CType(MyBase.Clone(), COPIASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COPIASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCOPIA = MyBase.Columns("COPIA")
        End Sub

        Private Sub InitClass()
            Me.columnCOPIA = New Global.System.Data.DataColumn("COPIA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOPIA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COPIASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COPIASRow)
        End Function
    End Class

    Partial Public Class COPIASRow
        Inherits Global.System.Data.DataRow

        Private tableCOPIAS As COPIASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOPIAS = CType(Me.Table, COPIASDataTable)
        End Sub

        Public Property COPIA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOPIAS.COPIAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COPIA' de la tabla 'COPIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOPIAS.COPIAColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class ITEMS_DESTINOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of ITEMS_DESTINOSRow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnCODIGO_CENTRO_COSTO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnDESCRIPCION_CENTRO_COSTO As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ITEMS_DESTINOS"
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

        Public ReadOnly Property CODIGO_CENTRO_COSTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_CENTRO_COSTO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_CENTRO_COSTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_CENTRO_COSTO
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As ITEMS_DESTINOSRow
            Get
                Return CType(Me.Rows(index), ITEMS_DESTINOSRow)
            End Get
        End Property

        Public Sub AddITEMS_DESTINOSRow(ByVal row As ITEMS_DESTINOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewITEMS_DESTINOSRow() As ITEMS_DESTINOSRow
            Return CType(Me.NewRow(), ITEMS_DESTINOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ITEMS_DESTINOSDataTable = CType(MyBase.Clone(), ITEMS_DESTINOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ITEMS_DESTINOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnCODIGO_CENTRO_COSTO = MyBase.Columns("CODIGO_CENTRO_COSTO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnDESCRIPCION_CENTRO_COSTO = MyBase.Columns("DESCRIPCION_CENTRO_COSTO")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Public Function FindByRENGLON(ByVal RENGLON As Short) As ITEMS_DESTINOSRow
            Return CType(Me.Rows.Find(New Object() {RENGLON}), ITEMS_DESTINOSRow)
        End Function

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnCODIGO_CENTRO_COSTO = New Global.System.Data.DataColumn("CODIGO_CENTRO_COSTO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_CENTRO_COSTO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnDESCRIPCION_CENTRO_COSTO = New Global.System.Data.DataColumn("DESCRIPCION_CENTRO_COSTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_CENTRO_COSTO)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnRENGLON}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ITEMS_DESTINOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ITEMS_DESTINOSRow)
        End Function
    End Class

    Partial Public Class ITEMS_DESTINOSRow
        Inherits Global.System.Data.DataRow

        Private tableITEMS_DESTINOS As ITEMS_DESTINOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableITEMS_DESTINOS = CType(Me.Table, ITEMS_DESTINOSDataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableITEMS_DESTINOS.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'ITEMS_DESTINOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableITEMS_DESTINOS.CANTIDADColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS_DESTINOS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'ITEMS_DESTINOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS_DESTINOS.CODIGOColumn) = value
            End Set
        End Property

        Public Property CODIGO_CENTRO_COSTO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableITEMS_DESTINOS.CODIGO_CENTRO_COSTOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_CENTRO_COSTO' de la tabla 'ITEMS_DESTINOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableITEMS_DESTINOS.CODIGO_CENTRO_COSTOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS_DESTINOS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'ITEMS_DESTINOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS_DESTINOS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_CENTRO_COSTO() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS_DESTINOS.DESCRIPCION_CENTRO_COSTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_CENTRO_COSTO' de la tabla 'ITEMS_DESTINOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS_DESTINOS.DESCRIPCION_CENTRO_COSTOColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableITEMS_DESTINOS.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'ITEMS_DESTINOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableITEMS_DESTINOS.RENGLONColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS_DESTINOS.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'ITEMS_DESTINOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS_DESTINOS.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class
End Class
