Partial Public Class DataSetListados_movimientos_compras_facturas_por_condicion_venta
    Inherits Global.System.Data.DataSet

    Private tableDATAGRID1 As DATAGRID1DataTable
    Private tableTIPOS_CONDICION_VENTA As TIPOS_CONDICION_VENTADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_compras_facturas_por_condicion_venta"
        Me.tableDATAGRID1 = New DATAGRID1DataTable()
        MyBase.Tables.Add(Me.tableDATAGRID1)
        Me.tableTIPOS_CONDICION_VENTA = New TIPOS_CONDICION_VENTADataTable()
        MyBase.Tables.Add(Me.tableTIPOS_CONDICION_VENTA)
    End Sub

    Public ReadOnly Property DATAGRID1() As DATAGRID1DataTable
        Get
            Return Me.tableDATAGRID1
        End Get
    End Property

    Public ReadOnly Property TIPOS_CONDICION_VENTA() As TIPOS_CONDICION_VENTADataTable
        Get
            Return Me.tableTIPOS_CONDICION_VENTA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_compras_facturas_por_condicion_venta = CType(MyBase.Clone(), DataSetListados_movimientos_compras_facturas_por_condicion_venta)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableDATAGRID1 = CType(MyBase.Tables("DATAGRID1"), DATAGRID1DataTable)
        If Me.tableDATAGRID1 IsNot Nothing Then Me.tableDATAGRID1.InitVars()
        Me.tableTIPOS_CONDICION_VENTA = CType(MyBase.Tables("TIPOS_CONDICION_VENTA"), TIPOS_CONDICION_VENTADataTable)
        If Me.tableTIPOS_CONDICION_VENTA IsNot Nothing Then Me.tableTIPOS_CONDICION_VENTA.InitVars()
    End Sub

    Partial Public Class DATAGRID1DataTable
        Inherits Global.System.Data.TypedTableBase(Of DATAGRID1Row)

        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnSUM_EXENTO As Global.System.Data.DataColumn
        Private columnSUM_GRAVADO As Global.System.Data.DataColumn
        Private columnSUM_IMPUESTO_INTERNO As Global.System.Data.DataColumn
        Private columnSUM_IVA As Global.System.Data.DataColumn
        Private columnSUM_NO_GRAVADO As Global.System.Data.DataColumn
        Private columnSUM_OTROS_TRIBUTOS As Global.System.Data.DataColumn
        Private columnSUM_PAGO_A_CUENTA_IVA As Global.System.Data.DataColumn
        Private columnSUM_PERCEPCION_IIBB As Global.System.Data.DataColumn
        Private columnSUM_PERCEPCION_IVA As Global.System.Data.DataColumn
        Private columnSUM_PERCEPCION_MUNICIPAL As Global.System.Data.DataColumn
        Private columnSUM_PERCEPCION_NACIONAL As Global.System.Data.DataColumn
        Private columnSUM_TOTAL As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "DATAGRID1"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property SUM_EXENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_EXENTO
            End Get
        End Property

        Public ReadOnly Property SUM_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_GRAVADO
            End Get
        End Property

        Public ReadOnly Property SUM_IMPUESTO_INTERNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPUESTO_INTERNO
            End Get
        End Property

        Public ReadOnly Property SUM_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_NO_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_NO_GRAVADO
            End Get
        End Property

        Public ReadOnly Property SUM_OTROS_TRIBUTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_OTROS_TRIBUTOS
            End Get
        End Property

        Public ReadOnly Property SUM_PAGO_A_CUENTA_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PAGO_A_CUENTA_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_PERCEPCION_IIBBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PERCEPCION_IIBB
            End Get
        End Property

        Public ReadOnly Property SUM_PERCEPCION_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PERCEPCION_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_PERCEPCION_MUNICIPALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PERCEPCION_MUNICIPAL
            End Get
        End Property

        Public ReadOnly Property SUM_PERCEPCION_NACIONALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PERCEPCION_NACIONAL
            End Get
        End Property

        Public ReadOnly Property SUM_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_TOTAL
            End Get
        End Property

        Public ReadOnly Property TIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As DATAGRID1Row
            Get
                Return CType(Me.Rows(index), DATAGRID1Row)
            End Get
        End Property

        Public Sub AddDATAGRID1Row(ByVal row As DATAGRID1Row)
            Me.Rows.Add(row)
        End Sub

        Public Function NewDATAGRID1Row() As DATAGRID1Row
            Return CType(Me.NewRow(), DATAGRID1Row)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DATAGRID1DataTable = CType(MyBase.Clone(), DATAGRID1DataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DATAGRID1DataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnSUM_EXENTO = MyBase.Columns("SUM_EXENTO")
            Me.columnSUM_GRAVADO = MyBase.Columns("SUM_GRAVADO")
            Me.columnSUM_IMPUESTO_INTERNO = MyBase.Columns("SUM_IMPUESTO_INTERNO")
            Me.columnSUM_IVA = MyBase.Columns("SUM_IVA")
            Me.columnSUM_NO_GRAVADO = MyBase.Columns("SUM_NO_GRAVADO")
            Me.columnSUM_OTROS_TRIBUTOS = MyBase.Columns("SUM_OTROS_TRIBUTOS")
            Me.columnSUM_PAGO_A_CUENTA_IVA = MyBase.Columns("SUM_PAGO_A_CUENTA_IVA")
            Me.columnSUM_PERCEPCION_IIBB = MyBase.Columns("SUM_PERCEPCION_IIBB")
            Me.columnSUM_PERCEPCION_IVA = MyBase.Columns("SUM_PERCEPCION_IVA")
            Me.columnSUM_PERCEPCION_MUNICIPAL = MyBase.Columns("SUM_PERCEPCION_MUNICIPAL")
            Me.columnSUM_PERCEPCION_NACIONAL = MyBase.Columns("SUM_PERCEPCION_NACIONAL")
            Me.columnSUM_TOTAL = MyBase.Columns("SUM_TOTAL")
            Me.columnTIPO = MyBase.Columns("TIPO")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnSUM_EXENTO = New Global.System.Data.DataColumn("SUM_EXENTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_EXENTO)
            Me.columnSUM_GRAVADO = New Global.System.Data.DataColumn("SUM_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_GRAVADO)
            Me.columnSUM_IMPUESTO_INTERNO = New Global.System.Data.DataColumn("SUM_IMPUESTO_INTERNO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPUESTO_INTERNO)
            Me.columnSUM_IVA = New Global.System.Data.DataColumn("SUM_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IVA)
            Me.columnSUM_NO_GRAVADO = New Global.System.Data.DataColumn("SUM_NO_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_NO_GRAVADO)
            Me.columnSUM_OTROS_TRIBUTOS = New Global.System.Data.DataColumn("SUM_OTROS_TRIBUTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_OTROS_TRIBUTOS)
            Me.columnSUM_PAGO_A_CUENTA_IVA = New Global.System.Data.DataColumn("SUM_PAGO_A_CUENTA_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PAGO_A_CUENTA_IVA)
            Me.columnSUM_PERCEPCION_IIBB = New Global.System.Data.DataColumn("SUM_PERCEPCION_IIBB", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PERCEPCION_IIBB)
            Me.columnSUM_PERCEPCION_IVA = New Global.System.Data.DataColumn("SUM_PERCEPCION_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PERCEPCION_IVA)
            Me.columnSUM_PERCEPCION_MUNICIPAL = New Global.System.Data.DataColumn("SUM_PERCEPCION_MUNICIPAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PERCEPCION_MUNICIPAL)
            Me.columnSUM_PERCEPCION_NACIONAL = New Global.System.Data.DataColumn("SUM_PERCEPCION_NACIONAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PERCEPCION_NACIONAL)
            Me.columnSUM_TOTAL = New Global.System.Data.DataColumn("SUM_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_TOTAL)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DATAGRID1Row(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DATAGRID1Row)
        End Function
    End Class

    Partial Public Class DATAGRID1Row
        Inherits Global.System.Data.DataRow

        Private tableDATAGRID1 As DATAGRID1DataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDATAGRID1 = CType(Me.Table, DATAGRID1DataTable)
        End Sub

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID1.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'DATAGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDATAGRID1.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property SUM_EXENTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID1.SUM_EXENTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_EXENTO' de la tabla 'DATAGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID1.SUM_EXENTOColumn) = value
            End Set
        End Property

        Public Property SUM_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID1.SUM_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_GRAVADO' de la tabla 'DATAGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID1.SUM_GRAVADOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPUESTO_INTERNO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID1.SUM_IMPUESTO_INTERNOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPUESTO_INTERNO' de la tabla 'DATAGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID1.SUM_IMPUESTO_INTERNOColumn) = value
            End Set
        End Property

        Public Property SUM_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID1.SUM_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IVA' de la tabla 'DATAGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID1.SUM_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_NO_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID1.SUM_NO_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_NO_GRAVADO' de la tabla 'DATAGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID1.SUM_NO_GRAVADOColumn) = value
            End Set
        End Property

        Public Property SUM_OTROS_TRIBUTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID1.SUM_OTROS_TRIBUTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_OTROS_TRIBUTOS' de la tabla 'DATAGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID1.SUM_OTROS_TRIBUTOSColumn) = value
            End Set
        End Property

        Public Property SUM_PAGO_A_CUENTA_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID1.SUM_PAGO_A_CUENTA_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PAGO_A_CUENTA_IVA' de la tabla 'DATAGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID1.SUM_PAGO_A_CUENTA_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_IIBB() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID1.SUM_PERCEPCION_IIBBColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_IIBB' de la tabla 'DATAGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID1.SUM_PERCEPCION_IIBBColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID1.SUM_PERCEPCION_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_IVA' de la tabla 'DATAGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID1.SUM_PERCEPCION_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_MUNICIPAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID1.SUM_PERCEPCION_MUNICIPALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_MUNICIPAL' de la tabla 'DATAGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID1.SUM_PERCEPCION_MUNICIPALColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_NACIONAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID1.SUM_PERCEPCION_NACIONALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_NACIONAL' de la tabla 'DATAGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID1.SUM_PERCEPCION_NACIONALColumn) = value
            End Set
        End Property

        Public Property SUM_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID1.SUM_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_TOTAL' de la tabla 'DATAGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID1.SUM_TOTALColumn) = value
            End Set
        End Property

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID1.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'DATAGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableDATAGRID1.TIPOColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TIPOS_CONDICION_VENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of TIPOS_CONDICION_VENTARow)

        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TIPOS_CONDICION_VENTA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property TIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TIPOS_CONDICION_VENTARow
            Get
                Return CType(Me.Rows(index), TIPOS_CONDICION_VENTARow)
            End Get
        End Property

        Public Sub AddTIPOS_CONDICION_VENTARow(ByVal row As TIPOS_CONDICION_VENTARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTIPOS_CONDICION_VENTARow() As TIPOS_CONDICION_VENTARow
            Return CType(Me.NewRow(), TIPOS_CONDICION_VENTARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TIPOS_CONDICION_VENTADataTable = CType(MyBase.Clone(), TIPOS_CONDICION_VENTADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TIPOS_CONDICION_VENTADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnTIPO = MyBase.Columns("TIPO")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TIPOS_CONDICION_VENTARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TIPOS_CONDICION_VENTARow)
        End Function
    End Class

    Partial Public Class TIPOS_CONDICION_VENTARow
        Inherits Global.System.Data.DataRow

        Private tableTIPOS_CONDICION_VENTA As TIPOS_CONDICION_VENTADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTIPOS_CONDICION_VENTA = CType(Me.Table, TIPOS_CONDICION_VENTADataTable)
        End Sub

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_VENTA.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TIPOS_CONDICION_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTIPOS_CONDICION_VENTA.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_VENTA.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'TIPOS_CONDICION_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableTIPOS_CONDICION_VENTA.TIPOColumn) = value
            End Set
        End Property
    End Class
End Class
