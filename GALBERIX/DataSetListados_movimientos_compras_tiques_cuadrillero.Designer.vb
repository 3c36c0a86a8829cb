Partial Public Class DataSetListados_movimientos_compras_tiques_cuadrillero
    Inherits Global.System.Data.DataSet

    Private tableCHACRAS As CHACRASDataTable
    Private tableIMPRIMIR_REGISTROS As IMPRIMIR_REGISTROSDataTable
    Private tableMATERIA_PRIMA As MATERIA_PRIMADataTable
    Private tableMESES As MESESDataTable
    Private tablePROVEEDORES As PROVEEDORESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_compras_tiques_cuadrillero"
        Me.tableCHACRAS = New CHACRASDataTable()
        MyBase.Tables.Add(Me.tableCHACRAS)
        Me.tableIMPRIMIR_REGISTROS = New IMPRIMIR_REGISTROSDataTable()
        MyBase.Tables.Add(Me.tableIMPRIMIR_REGISTROS)
        Me.tableMATERIA_PRIMA = New MATERIA_PRIMADataTable()
        MyBase.Tables.Add(Me.tableMATERIA_PRIMA)
        Me.tableMESES = New MESESDataTable()
        MyBase.Tables.Add(Me.tableMESES)
        Me.tablePROVEEDORES = New PROVEEDORESDataTable()
        MyBase.Tables.Add(Me.tablePROVEEDORES)
    End Sub

    Public ReadOnly Property CHACRAS() As CHACRASDataTable
        Get
            Return Me.tableCHACRAS
        End Get
    End Property

    Public ReadOnly Property IMPRIMIR_REGISTROS() As IMPRIMIR_REGISTROSDataTable
        Get
            Return Me.tableIMPRIMIR_REGISTROS
        End Get
    End Property

    Public ReadOnly Property MATERIA_PRIMA() As MATERIA_PRIMADataTable
        Get
            Return Me.tableMATERIA_PRIMA
        End Get
    End Property

    Public ReadOnly Property MESES() As MESESDataTable
        Get
            Return Me.tableMESES
        End Get
    End Property

    Public ReadOnly Property PROVEEDORES() As PROVEEDORESDataTable
        Get
            Return Me.tablePROVEEDORES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_compras_tiques_cuadrillero = CType(MyBase.Clone(), DataSetListados_movimientos_compras_tiques_cuadrillero)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCHACRAS = CType(MyBase.Tables("CHACRAS"), CHACRASDataTable)
        If Me.tableCHACRAS IsNot Nothing Then Me.tableCHACRAS.InitVars()
        Me.tableIMPRIMIR_REGISTROS = CType(MyBase.Tables("IMPRIMIR_REGISTROS"), IMPRIMIR_REGISTROSDataTable)
        If Me.tableIMPRIMIR_REGISTROS IsNot Nothing Then Me.tableIMPRIMIR_REGISTROS.InitVars()
        Me.tableMATERIA_PRIMA = CType(MyBase.Tables("MATERIA_PRIMA"), MATERIA_PRIMADataTable)
        If Me.tableMATERIA_PRIMA IsNot Nothing Then Me.tableMATERIA_PRIMA.InitVars()
        Me.tableMESES = CType(MyBase.Tables("MESES"), MESESDataTable)
        If Me.tableMESES IsNot Nothing Then Me.tableMESES.InitVars()
        Me.tablePROVEEDORES = CType(MyBase.Tables("PROVEEDORES"), PROVEEDORESDataTable)
        If Me.tablePROVEEDORES IsNot Nothing Then Me.tablePROVEEDORES.InitVars()
    End Sub

    Partial Public Class CHACRASDataTable
        Inherits Global.System.Data.TypedTableBase(Of CHACRASRow)

        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "CHACRAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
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

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CHACRASRow
            Get
                Return CType(Me.Rows(index), CHACRASRow)
            End Get
        End Property

        Public Sub AddCHACRASRow(ByVal row As CHACRASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCHACRASRow() As CHACRASRow
            Return CType(Me.NewRow(), CHACRASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CHACRASDataTable = CType(MyBase.Clone(), CHACRASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CHACRASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
        End Sub

        Private Sub InitClass()
            Me.columnIMPORTE_TOTAL = New Global.System.Data.DataColumn("IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CHACRASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CHACRASRow)
        End Function
    End Class

    Partial Public Class CHACRASRow
        Inherits Global.System.Data.DataRow

        Private tableCHACRAS As CHACRASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCHACRAS = CType(Me.Table, CHACRASDataTable)
        End Sub

        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCHACRAS.IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'CHACRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCHACRAS.IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableCHACRAS.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'CHACRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCHACRAS.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCHACRAS.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'CHACRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCHACRAS.NUMEROColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class IMPRIMIR_REGISTROSDataTable
        Inherits Global.System.Data.TypedTableBase(Of IMPRIMIR_REGISTROSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "IMPRIMIR_REGISTROS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As IMPRIMIR_REGISTROSRow
            Get
                Return CType(Me.Rows(index), IMPRIMIR_REGISTROSRow)
            End Get
        End Property

        Public Sub AddIMPRIMIR_REGISTROSRow(ByVal row As IMPRIMIR_REGISTROSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewIMPRIMIR_REGISTROSRow() As IMPRIMIR_REGISTROSRow
            Return CType(Me.NewRow(), IMPRIMIR_REGISTROSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IMPRIMIR_REGISTROSDataTable = CType(MyBase.Clone(), IMPRIMIR_REGISTROSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IMPRIMIR_REGISTROSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IMPRIMIR_REGISTROSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IMPRIMIR_REGISTROSRow)
        End Function
    End Class

    Partial Public Class IMPRIMIR_REGISTROSRow
        Inherits Global.System.Data.DataRow

        Private tableIMPRIMIR_REGISTROS As IMPRIMIR_REGISTROSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIMPRIMIR_REGISTROS = CType(Me.Table, IMPRIMIR_REGISTROSDataTable)
        End Sub
    End Class

    Partial Public Class MATERIA_PRIMADataTable
        Inherits Global.System.Data.TypedTableBase(Of MATERIA_PRIMARow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnPESO_NETO2 As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "MATERIA_PRIMA"
            Me.InitClass()
        End Sub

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

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property PESO_NETO2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPESO_NETO2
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As MATERIA_PRIMARow
            Get
                Return CType(Me.Rows(index), MATERIA_PRIMARow)
            End Get
        End Property

        Public Sub AddMATERIA_PRIMARow(ByVal row As MATERIA_PRIMARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewMATERIA_PRIMARow() As MATERIA_PRIMARow
            Return CType(Me.NewRow(), MATERIA_PRIMARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MATERIA_PRIMADataTable = CType(MyBase.Clone(), MATERIA_PRIMADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MATERIA_PRIMADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
            Me.columnPESO_NETO2 = MyBase.Columns("PESO_NETO2")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnIMPORTE_TOTAL = New Global.System.Data.DataColumn("IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL)
            Me.columnPESO_NETO2 = New Global.System.Data.DataColumn("PESO_NETO2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPESO_NETO2)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MATERIA_PRIMARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MATERIA_PRIMARow)
        End Function
    End Class

    Partial Public Class MATERIA_PRIMARow
        Inherits Global.System.Data.DataRow

        Private tableMATERIA_PRIMA As MATERIA_PRIMADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMATERIA_PRIMA = CType(Me.Table, MATERIA_PRIMADataTable)
        End Sub

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableMATERIA_PRIMA.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'MATERIA_PRIMA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMATERIA_PRIMA.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableMATERIA_PRIMA.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'MATERIA_PRIMA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMATERIA_PRIMA.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableMATERIA_PRIMA.IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'MATERIA_PRIMA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableMATERIA_PRIMA.IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property PESO_NETO2() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableMATERIA_PRIMA.PESO_NETO2Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PESO_NETO2' de la tabla 'MATERIA_PRIMA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableMATERIA_PRIMA.PESO_NETO2Column) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableMATERIA_PRIMA.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'MATERIA_PRIMA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMATERIA_PRIMA.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class MESESDataTable
        Inherits Global.System.Data.TypedTableBase(Of MESESRow)

        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnMES As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "MESES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property MESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMES
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As MESESRow
            Get
                Return CType(Me.Rows(index), MESESRow)
            End Get
        End Property

        Public Sub AddMESESRow(ByVal row As MESESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewMESESRow() As MESESRow
            Return CType(Me.NewRow(), MESESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MESESDataTable = CType(MyBase.Clone(), MESESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MESESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
            Me.columnMES = MyBase.Columns("MES")
        End Sub

        Private Sub InitClass()
            Me.columnIMPORTE_TOTAL = New Global.System.Data.DataColumn("IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL)
            Me.columnMES = New Global.System.Data.DataColumn("MES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMES)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MESESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MESESRow)
        End Function
    End Class

    Partial Public Class MESESRow
        Inherits Global.System.Data.DataRow

        Private tableMESES As MESESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMESES = CType(Me.Table, MESESDataTable)
        End Sub

        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableMESES.IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'MESES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableMESES.IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property MES() As String
            Get
                Try
                    Return CType(Me(Me.tableMESES.MESColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MES' de la tabla 'MESES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMESES.MESColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class PROVEEDORESDataTable
        Inherits Global.System.Data.TypedTableBase(Of PROVEEDORESRow)

        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "PROVEEDORES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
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

        Public ReadOnly Property NUMERO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As PROVEEDORESRow
            Get
                Return CType(Me.Rows(index), PROVEEDORESRow)
            End Get
        End Property

        Public Sub AddPROVEEDORESRow(ByVal row As PROVEEDORESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewPROVEEDORESRow() As PROVEEDORESRow
            Return CType(Me.NewRow(), PROVEEDORESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PROVEEDORESDataTable = CType(MyBase.Clone(), PROVEEDORESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PROVEEDORESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnNUMERO_DOCUMENTO = MyBase.Columns("NUMERO_DOCUMENTO")
        End Sub

        Private Sub InitClass()
            Me.columnIMPORTE_TOTAL = New Global.System.Data.DataColumn("IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnNUMERO_DOCUMENTO = New Global.System.Data.DataColumn("NUMERO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_DOCUMENTO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PROVEEDORESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PROVEEDORESRow)
        End Function
    End Class

    Partial Public Class PROVEEDORESRow
        Inherits Global.System.Data.DataRow

        Private tablePROVEEDORES As PROVEEDORESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePROVEEDORES = CType(Me.Table, PROVEEDORESDataTable)
        End Sub

        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePROVEEDORES.IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePROVEEDORES.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePROVEEDORES.NUMEROColumn) = value
            End Set
        End Property

        Public Property NUMERO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.NUMERO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DOCUMENTO' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePROVEEDORES.NUMERO_DOCUMENTOColumn) = value
            End Set
        End Property
    End Class
End Class
