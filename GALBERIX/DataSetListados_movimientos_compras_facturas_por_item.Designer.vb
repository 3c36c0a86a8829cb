Partial Public Class DataSetListados_movimientos_compras_facturas_por_item
    Inherits Global.System.Data.DataSet

    Private tableALMACENES As ALMACENESDataTable
    Private tableCOMPRAS_FACTURAS_CONCEPTOS As COMPRAS_FACTURAS_CONCEPTOSDataTable
    Private tableCOMPRAS_FACTURAS_ITEMS As COMPRAS_FACTURAS_ITEMSDataTable
    Private tableTABLA_FAMILIAS_ITEMS As TABLA_FAMILIAS_ITEMSDataTable
    Private tableTABLA_ITEMS_VENTA As TABLA_ITEMS_VENTADataTable
    Private tableTABLA_MES As TABLA_MESDataTable
    Private tableTABLA_PROVEEDORES As TABLA_PROVEEDORESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_compras_facturas_por_item"
        Me.tableALMACENES = New ALMACENESDataTable()
        MyBase.Tables.Add(Me.tableALMACENES)
        Me.tableCOMPRAS_FACTURAS_CONCEPTOS = New COMPRAS_FACTURAS_CONCEPTOSDataTable()
        MyBase.Tables.Add(Me.tableCOMPRAS_FACTURAS_CONCEPTOS)
        Me.tableCOMPRAS_FACTURAS_ITEMS = New COMPRAS_FACTURAS_ITEMSDataTable()
        MyBase.Tables.Add(Me.tableCOMPRAS_FACTURAS_ITEMS)
        Me.tableTABLA_FAMILIAS_ITEMS = New TABLA_FAMILIAS_ITEMSDataTable()
        MyBase.Tables.Add(Me.tableTABLA_FAMILIAS_ITEMS)
        Me.tableTABLA_ITEMS_VENTA = New TABLA_ITEMS_VENTADataTable()
        MyBase.Tables.Add(Me.tableTABLA_ITEMS_VENTA)
        Me.tableTABLA_MES = New TABLA_MESDataTable()
        MyBase.Tables.Add(Me.tableTABLA_MES)
        Me.tableTABLA_PROVEEDORES = New TABLA_PROVEEDORESDataTable()
        MyBase.Tables.Add(Me.tableTABLA_PROVEEDORES)
    End Sub

    Public ReadOnly Property ALMACENES() As ALMACENESDataTable
        Get
            Return Me.tableALMACENES
        End Get
    End Property

    Public ReadOnly Property COMPRAS_FACTURAS_CONCEPTOS() As COMPRAS_FACTURAS_CONCEPTOSDataTable
        Get
            Return Me.tableCOMPRAS_FACTURAS_CONCEPTOS
        End Get
    End Property

    Public ReadOnly Property COMPRAS_FACTURAS_ITEMS() As COMPRAS_FACTURAS_ITEMSDataTable
        Get
            Return Me.tableCOMPRAS_FACTURAS_ITEMS
        End Get
    End Property

    Public ReadOnly Property TABLA_FAMILIAS_ITEMS() As TABLA_FAMILIAS_ITEMSDataTable
        Get
            Return Me.tableTABLA_FAMILIAS_ITEMS
        End Get
    End Property

    Public ReadOnly Property TABLA_ITEMS_VENTA() As TABLA_ITEMS_VENTADataTable
        Get
            Return Me.tableTABLA_ITEMS_VENTA
        End Get
    End Property

    Public ReadOnly Property TABLA_MES() As TABLA_MESDataTable
        Get
            Return Me.tableTABLA_MES
        End Get
    End Property

    Public ReadOnly Property TABLA_PROVEEDORES() As TABLA_PROVEEDORESDataTable
        Get
            Return Me.tableTABLA_PROVEEDORES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_compras_facturas_por_item = CType(MyBase.Clone(), DataSetListados_movimientos_compras_facturas_por_item)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableALMACENES = CType(MyBase.Tables("ALMACENES"), ALMACENESDataTable)
        If Me.tableALMACENES IsNot Nothing Then Me.tableALMACENES.InitVars()
        Me.tableCOMPRAS_FACTURAS_CONCEPTOS = CType(MyBase.Tables("COMPRAS_FACTURAS_CONCEPTOS"), COMPRAS_FACTURAS_CONCEPTOSDataTable)
        If Me.tableCOMPRAS_FACTURAS_CONCEPTOS IsNot Nothing Then Me.tableCOMPRAS_FACTURAS_CONCEPTOS.InitVars()
        Me.tableCOMPRAS_FACTURAS_ITEMS = CType(MyBase.Tables("COMPRAS_FACTURAS_ITEMS"), COMPRAS_FACTURAS_ITEMSDataTable)
        If Me.tableCOMPRAS_FACTURAS_ITEMS IsNot Nothing Then Me.tableCOMPRAS_FACTURAS_ITEMS.InitVars()
        Me.tableTABLA_FAMILIAS_ITEMS = CType(MyBase.Tables("TABLA_FAMILIAS_ITEMS"), TABLA_FAMILIAS_ITEMSDataTable)
        If Me.tableTABLA_FAMILIAS_ITEMS IsNot Nothing Then Me.tableTABLA_FAMILIAS_ITEMS.InitVars()
        Me.tableTABLA_ITEMS_VENTA = CType(MyBase.Tables("TABLA_ITEMS_VENTA"), TABLA_ITEMS_VENTADataTable)
        If Me.tableTABLA_ITEMS_VENTA IsNot Nothing Then Me.tableTABLA_ITEMS_VENTA.InitVars()
        Me.tableTABLA_MES = CType(MyBase.Tables("TABLA_MES"), TABLA_MESDataTable)
        If Me.tableTABLA_MES IsNot Nothing Then Me.tableTABLA_MES.InitVars()
        Me.tableTABLA_PROVEEDORES = CType(MyBase.Tables("TABLA_PROVEEDORES"), TABLA_PROVEEDORESDataTable)
        If Me.tableTABLA_PROVEEDORES IsNot Nothing Then Me.tableTABLA_PROVEEDORES.InitVars()
    End Sub

    Partial Public Class ALMACENESDataTable
        Inherits Global.System.Data.TypedTableBase(Of ALMACENESRow)

        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IVA As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_NETO As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_TOTAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ALMACENES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_NETO
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ALMACENESRow
            Get
                Return CType(Me.Rows(index), ALMACENESRow)
            End Get
        End Property

        Public Sub AddALMACENESRow(ByVal row As ALMACENESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewALMACENESRow() As ALMACENESRow
            Return CType(Me.NewRow(), ALMACENESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ALMACENESDataTable = CType(MyBase.Clone(), ALMACENESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ALMACENESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnSUM_IMPORTE_IVA = MyBase.Columns("SUM_IMPORTE_IVA")
            Me.columnSUM_IMPORTE_NETO = MyBase.Columns("SUM_IMPORTE_NETO")
            Me.columnSUM_IMPORTE_TOTAL = MyBase.Columns("SUM_IMPORTE_TOTAL")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnSUM_IMPORTE_IVA = New Global.System.Data.DataColumn("SUM_IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IVA)
            Me.columnSUM_IMPORTE_NETO = New Global.System.Data.DataColumn("SUM_IMPORTE_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_NETO)
            Me.columnSUM_IMPORTE_TOTAL = New Global.System.Data.DataColumn("SUM_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_TOTAL)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ALMACENESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ALMACENESRow)
        End Function
    End Class

    Partial Public Class ALMACENESRow
        Inherits Global.System.Data.DataRow

        Private tableALMACENES As ALMACENESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableALMACENES = CType(Me.Table, ALMACENESDataTable)
        End Sub

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableALMACENES.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableALMACENES.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableALMACENES.SUM_IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IVA' de la tabla 'ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableALMACENES.SUM_IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableALMACENES.SUM_IMPORTE_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_NETO' de la tabla 'ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableALMACENES.SUM_IMPORTE_NETOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableALMACENES.SUM_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_TOTAL' de la tabla 'ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableALMACENES.SUM_IMPORTE_TOTALColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class COMPRAS_FACTURAS_CONCEPTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of COMPRAS_FACTURAS_CONCEPTOSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "COMPRAS_FACTURAS_CONCEPTOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As COMPRAS_FACTURAS_CONCEPTOSRow
            Get
                Return CType(Me.Rows(index), COMPRAS_FACTURAS_CONCEPTOSRow)
            End Get
        End Property

        Public Sub AddCOMPRAS_FACTURAS_CONCEPTOSRow(ByVal row As COMPRAS_FACTURAS_CONCEPTOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOMPRAS_FACTURAS_CONCEPTOSRow() As COMPRAS_FACTURAS_CONCEPTOSRow
            Return CType(Me.NewRow(), COMPRAS_FACTURAS_CONCEPTOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMPRAS_FACTURAS_CONCEPTOSDataTable = CType(MyBase.Clone(), COMPRAS_FACTURAS_CONCEPTOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMPRAS_FACTURAS_CONCEPTOSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMPRAS_FACTURAS_CONCEPTOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMPRAS_FACTURAS_CONCEPTOSRow)
        End Function
    End Class

    Partial Public Class COMPRAS_FACTURAS_CONCEPTOSRow
        Inherits Global.System.Data.DataRow

        Private tableCOMPRAS_FACTURAS_CONCEPTOS As COMPRAS_FACTURAS_CONCEPTOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMPRAS_FACTURAS_CONCEPTOS = CType(Me.Table, COMPRAS_FACTURAS_CONCEPTOSDataTable)
        End Sub
    End Class

    Partial Public Class COMPRAS_FACTURAS_ITEMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of COMPRAS_FACTURAS_ITEMSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "COMPRAS_FACTURAS_ITEMS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As COMPRAS_FACTURAS_ITEMSRow
            Get
                Return CType(Me.Rows(index), COMPRAS_FACTURAS_ITEMSRow)
            End Get
        End Property

        Public Sub AddCOMPRAS_FACTURAS_ITEMSRow(ByVal row As COMPRAS_FACTURAS_ITEMSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOMPRAS_FACTURAS_ITEMSRow() As COMPRAS_FACTURAS_ITEMSRow
            Return CType(Me.NewRow(), COMPRAS_FACTURAS_ITEMSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMPRAS_FACTURAS_ITEMSDataTable = CType(MyBase.Clone(), COMPRAS_FACTURAS_ITEMSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMPRAS_FACTURAS_ITEMSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMPRAS_FACTURAS_ITEMSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMPRAS_FACTURAS_ITEMSRow)
        End Function
    End Class

    Partial Public Class COMPRAS_FACTURAS_ITEMSRow
        Inherits Global.System.Data.DataRow

        Private tableCOMPRAS_FACTURAS_ITEMS As COMPRAS_FACTURAS_ITEMSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMPRAS_FACTURAS_ITEMS = CType(Me.Table, COMPRAS_FACTURAS_ITEMSDataTable)
        End Sub
    End Class

    Partial Public Class TABLA_FAMILIAS_ITEMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_FAMILIAS_ITEMSRow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IVA As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_NETO As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_TOTAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_FAMILIAS_ITEMS"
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

        Public ReadOnly Property SUM_IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_NETO
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_FAMILIAS_ITEMSRow
            Get
                Return CType(Me.Rows(index), TABLA_FAMILIAS_ITEMSRow)
            End Get
        End Property

        Public Sub AddTABLA_FAMILIAS_ITEMSRow(ByVal row As TABLA_FAMILIAS_ITEMSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_FAMILIAS_ITEMSRow() As TABLA_FAMILIAS_ITEMSRow
            Return CType(Me.NewRow(), TABLA_FAMILIAS_ITEMSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_FAMILIAS_ITEMSDataTable = CType(MyBase.Clone(), TABLA_FAMILIAS_ITEMSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_FAMILIAS_ITEMSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnSUM_IMPORTE_IVA = MyBase.Columns("SUM_IMPORTE_IVA")
            Me.columnSUM_IMPORTE_NETO = MyBase.Columns("SUM_IMPORTE_NETO")
            Me.columnSUM_IMPORTE_TOTAL = MyBase.Columns("SUM_IMPORTE_TOTAL")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnSUM_IMPORTE_IVA = New Global.System.Data.DataColumn("SUM_IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IVA)
            Me.columnSUM_IMPORTE_NETO = New Global.System.Data.DataColumn("SUM_IMPORTE_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_NETO)
            Me.columnSUM_IMPORTE_TOTAL = New Global.System.Data.DataColumn("SUM_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_TOTAL)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_FAMILIAS_ITEMSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_FAMILIAS_ITEMSRow)
        End Function
    End Class

    Partial Public Class TABLA_FAMILIAS_ITEMSRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_FAMILIAS_ITEMS As TABLA_FAMILIAS_ITEMSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_FAMILIAS_ITEMS = CType(Me.Table, TABLA_FAMILIAS_ITEMSDataTable)
        End Sub

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_FAMILIAS_ITEMS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'TABLA_FAMILIAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_FAMILIAS_ITEMS.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_FAMILIAS_ITEMS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_FAMILIAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_FAMILIAS_ITEMS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_FAMILIAS_ITEMS.SUM_IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IVA' de la tabla 'TABLA_FAMILIAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_FAMILIAS_ITEMS.SUM_IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_FAMILIAS_ITEMS.SUM_IMPORTE_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_NETO' de la tabla 'TABLA_FAMILIAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_FAMILIAS_ITEMS.SUM_IMPORTE_NETOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_FAMILIAS_ITEMS.SUM_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_TOTAL' de la tabla 'TABLA_FAMILIAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_FAMILIAS_ITEMS.SUM_IMPORTE_TOTALColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_ITEMS_VENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_ITEMS_VENTARow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IVA As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_NETO As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_ITEMS_VENTA"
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

        Public ReadOnly Property SUM_IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_NETO
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_TOTAL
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_ITEMS_VENTARow
            Get
                Return CType(Me.Rows(index), TABLA_ITEMS_VENTARow)
            End Get
        End Property

        Public Sub AddTABLA_ITEMS_VENTARow(ByVal row As TABLA_ITEMS_VENTARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_ITEMS_VENTARow() As TABLA_ITEMS_VENTARow
            Return CType(Me.NewRow(), TABLA_ITEMS_VENTARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_ITEMS_VENTADataTable = CType(MyBase.Clone(), TABLA_ITEMS_VENTADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_ITEMS_VENTADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnSUM_IMPORTE_IVA = MyBase.Columns("SUM_IMPORTE_IVA")
            Me.columnSUM_IMPORTE_NETO = MyBase.Columns("SUM_IMPORTE_NETO")
            Me.columnSUM_IMPORTE_TOTAL = MyBase.Columns("SUM_IMPORTE_TOTAL")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnSUM_IMPORTE_IVA = New Global.System.Data.DataColumn("SUM_IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IVA)
            Me.columnSUM_IMPORTE_NETO = New Global.System.Data.DataColumn("SUM_IMPORTE_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_NETO)
            Me.columnSUM_IMPORTE_TOTAL = New Global.System.Data.DataColumn("SUM_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_TOTAL)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_ITEMS_VENTARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_ITEMS_VENTARow)
        End Function
    End Class

    Partial Public Class TABLA_ITEMS_VENTARow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_ITEMS_VENTA As TABLA_ITEMS_VENTADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_ITEMS_VENTA = CType(Me.Table, TABLA_ITEMS_VENTADataTable)
        End Sub

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.SUM_IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IVA' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA.SUM_IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.SUM_IMPORTE_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_NETO' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA.SUM_IMPORTE_NETOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.SUM_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_TOTAL' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA.SUM_IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_MESDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_MESRow)

        Private columnMES As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IVA As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_NETO As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_TOTAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_MES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property MESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMES
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_NETO
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_MESRow
            Get
                Return CType(Me.Rows(index), TABLA_MESRow)
            End Get
        End Property

        Public Sub AddTABLA_MESRow(ByVal row As TABLA_MESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_MESRow() As TABLA_MESRow
            Return CType(Me.NewRow(), TABLA_MESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_MESDataTable = CType(MyBase.Clone(), TABLA_MESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_MESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnMES = MyBase.Columns("MES")
            Me.columnSUM_IMPORTE_IVA = MyBase.Columns("SUM_IMPORTE_IVA")
            Me.columnSUM_IMPORTE_NETO = MyBase.Columns("SUM_IMPORTE_NETO")
            Me.columnSUM_IMPORTE_TOTAL = MyBase.Columns("SUM_IMPORTE_TOTAL")
        End Sub

        Private Sub InitClass()
            Me.columnMES = New Global.System.Data.DataColumn("MES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMES)
            Me.columnSUM_IMPORTE_IVA = New Global.System.Data.DataColumn("SUM_IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IVA)
            Me.columnSUM_IMPORTE_NETO = New Global.System.Data.DataColumn("SUM_IMPORTE_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_NETO)
            Me.columnSUM_IMPORTE_TOTAL = New Global.System.Data.DataColumn("SUM_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_TOTAL)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_MESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_MESRow)
        End Function
    End Class

    Partial Public Class TABLA_MESRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_MES As TABLA_MESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_MES = CType(Me.Table, TABLA_MESDataTable)
        End Sub

        Public Property MES() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_MES.MESColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MES' de la tabla 'TABLA_MES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_MES.MESColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_MES.SUM_IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IVA' de la tabla 'TABLA_MES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_MES.SUM_IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_MES.SUM_IMPORTE_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_NETO' de la tabla 'TABLA_MES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_MES.SUM_IMPORTE_NETOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_MES.SUM_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_TOTAL' de la tabla 'TABLA_MES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_MES.SUM_IMPORTE_TOTALColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_PROVEEDORESDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_PROVEEDORESRow)

        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IVA As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_NETO As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_TOTAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_PROVEEDORES"
            Me.InitClass()
        End Sub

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

        Public ReadOnly Property SUM_IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_NETO
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_PROVEEDORESRow
            Get
                Return CType(Me.Rows(index), TABLA_PROVEEDORESRow)
            End Get
        End Property

        Public Sub AddTABLA_PROVEEDORESRow(ByVal row As TABLA_PROVEEDORESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_PROVEEDORESRow() As TABLA_PROVEEDORESRow
            Return CType(Me.NewRow(), TABLA_PROVEEDORESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_PROVEEDORESDataTable = CType(MyBase.Clone(), TABLA_PROVEEDORESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_PROVEEDORESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnSUM_IMPORTE_IVA = MyBase.Columns("SUM_IMPORTE_IVA")
            Me.columnSUM_IMPORTE_NETO = MyBase.Columns("SUM_IMPORTE_NETO")
            Me.columnSUM_IMPORTE_TOTAL = MyBase.Columns("SUM_IMPORTE_TOTAL")
        End Sub

        Private Sub InitClass()
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnSUM_IMPORTE_IVA = New Global.System.Data.DataColumn("SUM_IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IVA)
            Me.columnSUM_IMPORTE_NETO = New Global.System.Data.DataColumn("SUM_IMPORTE_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_NETO)
            Me.columnSUM_IMPORTE_TOTAL = New Global.System.Data.DataColumn("SUM_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_TOTAL)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_PROVEEDORESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_PROVEEDORESRow)
        End Function
    End Class

    Partial Public Class TABLA_PROVEEDORESRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_PROVEEDORES As TABLA_PROVEEDORESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_PROVEEDORES = CType(Me.Table, TABLA_PROVEEDORESDataTable)
        End Sub

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVEEDORES.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'TABLA_PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_PROVEEDORES.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVEEDORES.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'TABLA_PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_PROVEEDORES.NUMEROColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVEEDORES.SUM_IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IVA' de la tabla 'TABLA_PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PROVEEDORES.SUM_IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVEEDORES.SUM_IMPORTE_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_NETO' de la tabla 'TABLA_PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PROVEEDORES.SUM_IMPORTE_NETOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVEEDORES.SUM_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_TOTAL' de la tabla 'TABLA_PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PROVEEDORES.SUM_IMPORTE_TOTALColumn) = value
            End Set
        End Property
    End Class
End Class
