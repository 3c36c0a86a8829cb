Partial Public Class DataSetMovimientos_produccion_prm
    Inherits Global.System.Data.DataSet

    Private tablePRM As PRMDataTable
    Private tableSTOCK As STOCKDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_produccion_prm"
        Me.tablePRM = New PRMDataTable()
        MyBase.Tables.Add(Me.tablePRM)
        Me.tableSTOCK = New STOCKDataTable()
        MyBase.Tables.Add(Me.tableSTOCK)
    End Sub

    Public ReadOnly Property PRM() As PRMDataTable
        Get
            Return Me.tablePRM
        End Get
    End Property

    Public ReadOnly Property STOCK() As STOCKDataTable
        Get
            Return Me.tableSTOCK
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_produccion_prm = CType(MyBase.Clone(), DataSetMovimientos_produccion_prm)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tablePRM = CType(MyBase.Tables("PRM"), PRMDataTable)
        If Me.tablePRM IsNot Nothing Then Me.tablePRM.InitVars()
        Me.tableSTOCK = CType(MyBase.Tables("STOCK"), STOCKDataTable)
        If Me.tableSTOCK IsNot Nothing Then Me.tableSTOCK.InitVars()
    End Sub

    Partial Public Class PRMDataTable
        Inherits Global.System.Data.TypedTableBase(Of PRMRow)

        Private columnCANTIDAD_FALTANTE As Global.System.Data.DataColumn
        Private columnCANTIDAD_ORDENES As Global.System.Data.DataColumn
        Private columnCANTIDAD_PEDIDOS As Global.System.Data.DataColumn
        Private columnCANTIDAD_PLANIFICADA As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnF1 As Global.System.Data.DataColumn
        Private columnFECHA_NECESIDAD As Global.System.Data.DataColumn
        Private columnFECHA_ORDEN As Global.System.Data.DataColumn
        Private columnSTOCK As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "PRM"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDAD_FALTANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_FALTANTE
            End Get
        End Property

        Public ReadOnly Property CANTIDAD_ORDENESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_ORDENES
            End Get
        End Property

        Public ReadOnly Property CANTIDAD_PEDIDOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_PEDIDOS
            End Get
        End Property

        Public ReadOnly Property CANTIDAD_PLANIFICADAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_PLANIFICADA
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

        Public ReadOnly Property F1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF1
            End Get
        End Property

        Public ReadOnly Property FECHA_NECESIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_NECESIDAD
            End Get
        End Property

        Public ReadOnly Property FECHA_ORDENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_ORDEN
            End Get
        End Property

        Public ReadOnly Property STOCKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTOCK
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As PRMRow
            Get
                Return CType(Me.Rows(index), PRMRow)
            End Get
        End Property

        Public Sub AddPRMRow(ByVal row As PRMRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewPRMRow() As PRMRow
            Return CType(Me.NewRow(), PRMRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PRMDataTable = CType(MyBase.Clone(), PRMDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PRMDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD_FALTANTE = MyBase.Columns("CANTIDAD_FALTANTE")
            Me.columnCANTIDAD_ORDENES = MyBase.Columns("CANTIDAD_ORDENES")
            Me.columnCANTIDAD_PEDIDOS = MyBase.Columns("CANTIDAD_PEDIDOS")
            Me.columnCANTIDAD_PLANIFICADA = MyBase.Columns("CANTIDAD_PLANIFICADA")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnF1 = MyBase.Columns("F1")
            Me.columnFECHA_NECESIDAD = MyBase.Columns("FECHA_NECESIDAD")
            Me.columnFECHA_ORDEN = MyBase.Columns("FECHA_ORDEN")
            Me.columnSTOCK = MyBase.Columns("STOCK")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Public Function FindByF1CODIGO(ByVal F1 As String, ByVal CODIGO As String) As PRMRow
            Return CType(Me.Rows.Find(New Object() {F1, CODIGO}), PRMRow)
        End Function

        Private Sub InitClass()
            Me.columnCANTIDAD_FALTANTE = New Global.System.Data.DataColumn("CANTIDAD_FALTANTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_FALTANTE)
            Me.columnCANTIDAD_ORDENES = New Global.System.Data.DataColumn("CANTIDAD_ORDENES", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_ORDENES)
            Me.columnCANTIDAD_PEDIDOS = New Global.System.Data.DataColumn("CANTIDAD_PEDIDOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_PEDIDOS)
            Me.columnCANTIDAD_PLANIFICADA = New Global.System.Data.DataColumn("CANTIDAD_PLANIFICADA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_PLANIFICADA)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnF1 = New Global.System.Data.DataColumn("F1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF1)
            Me.columnFECHA_NECESIDAD = New Global.System.Data.DataColumn("FECHA_NECESIDAD", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_NECESIDAD)
            Me.columnFECHA_ORDEN = New Global.System.Data.DataColumn("FECHA_ORDEN", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_ORDEN)
            Me.columnSTOCK = New Global.System.Data.DataColumn("STOCK", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTOCK)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnF1, Me.columnCODIGO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PRMRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PRMRow)
        End Function
    End Class

    Partial Public Class PRMRow
        Inherits Global.System.Data.DataRow

        Private tablePRM As PRMDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePRM = CType(Me.Table, PRMDataTable)
        End Sub

        Public Property CANTIDAD_FALTANTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePRM.CANTIDAD_FALTANTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_FALTANTE' de la tabla 'PRM' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePRM.CANTIDAD_FALTANTEColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_ORDENES() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePRM.CANTIDAD_ORDENESColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_ORDENES' de la tabla 'PRM' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePRM.CANTIDAD_ORDENESColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_PEDIDOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePRM.CANTIDAD_PEDIDOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_PEDIDOS' de la tabla 'PRM' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePRM.CANTIDAD_PEDIDOSColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_PLANIFICADA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePRM.CANTIDAD_PLANIFICADAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_PLANIFICADA' de la tabla 'PRM' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePRM.CANTIDAD_PLANIFICADAColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tablePRM.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'PRM' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePRM.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tablePRM.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'PRM' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePRM.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property F1() As String
            Get
                Try
                    Return CType(Me(Me.tablePRM.F1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F1' de la tabla 'PRM' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePRM.F1Column) = value
            End Set
        End Property

        Public Property FECHA_NECESIDAD() As Date
            Get
                Try
                    Return CType(Me(Me.tablePRM.FECHA_NECESIDADColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_NECESIDAD' de la tabla 'PRM' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePRM.FECHA_NECESIDADColumn) = value
            End Set
        End Property

        Public Property FECHA_ORDEN() As Date
            Get
                Try
                    Return CType(Me(Me.tablePRM.FECHA_ORDENColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_ORDEN' de la tabla 'PRM' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePRM.FECHA_ORDENColumn) = value
            End Set
        End Property

        Public Property STOCK() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePRM.STOCKColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'STOCK' de la tabla 'PRM' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePRM.STOCKColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tablePRM.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'PRM' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePRM.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class STOCKDataTable
        Inherits Global.System.Data.TypedTableBase(Of STOCKRow)

        Private columnCANTIDAD_EGRESO As Global.System.Data.DataColumn
        Private columnCANTIDAD_INGRESO As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnSTOCK_REAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "STOCK"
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

        Public ReadOnly Property STOCK_REALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTOCK_REAL
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As STOCKRow
            Get
                Return CType(Me.Rows(index), STOCKRow)
            End Get
        End Property

        Public Sub AddSTOCKRow(ByVal row As STOCKRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewSTOCKRow() As STOCKRow
            Return CType(Me.NewRow(), STOCKRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As STOCKDataTable = CType(MyBase.Clone(), STOCKDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New STOCKDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD_EGRESO = MyBase.Columns("CANTIDAD_EGRESO")
            Me.columnCANTIDAD_INGRESO = MyBase.Columns("CANTIDAD_INGRESO")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnSTOCK_REAL = MyBase.Columns("STOCK_REAL")
        End Sub

        Public Function FindByCODIGO(ByVal CODIGO As String) As STOCKRow
            Return CType(Me.Rows.Find(New Object() {CODIGO}), STOCKRow)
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
            Me.columnSTOCK_REAL = New Global.System.Data.DataColumn("STOCK_REAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTOCK_REAL)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnCODIGO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New STOCKRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(STOCKRow)
        End Function
    End Class

    Partial Public Class STOCKRow
        Inherits Global.System.Data.DataRow

        Private tableSTOCK As STOCKDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSTOCK = CType(Me.Table, STOCKDataTable)
        End Sub

        Public Property CANTIDAD_EGRESO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK.CANTIDAD_EGRESOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_EGRESO' de la tabla 'STOCK' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK.CANTIDAD_EGRESOColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_INGRESO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK.CANTIDAD_INGRESOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_INGRESO' de la tabla 'STOCK' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK.CANTIDAD_INGRESOColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableSTOCK.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'STOCK' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSTOCK.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableSTOCK.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'STOCK' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSTOCK.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property STOCK_REAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableSTOCK.STOCK_REALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'STOCK_REAL' de la tabla 'STOCK' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableSTOCK.STOCK_REALColumn) = value
            End Set
        End Property
    End Class
End Class
