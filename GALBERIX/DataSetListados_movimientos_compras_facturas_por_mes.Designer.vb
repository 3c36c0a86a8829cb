Partial Public Class DataSetListados_movimientos_compras_facturas_por_mes
    Inherits Global.System.Data.DataSet

    Private tableDTGRID1 As DTGRID1DataTable
    Private tableMES As MESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_compras_facturas_por_mes"
        Me.tableDTGRID1 = New DTGRID1DataTable()
        MyBase.Tables.Add(Me.tableDTGRID1)
        Me.tableMES = New MESDataTable()
        MyBase.Tables.Add(Me.tableMES)
    End Sub

    Public ReadOnly Property DTGRID1() As DTGRID1DataTable
        Get
            Return Me.tableDTGRID1
        End Get
    End Property

    Public ReadOnly Property MES() As MESDataTable
        Get
            Return Me.tableMES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_compras_facturas_por_mes = CType(MyBase.Clone(), DataSetListados_movimientos_compras_facturas_por_mes)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableDTGRID1 = CType(MyBase.Tables("DTGRID1"), DTGRID1DataTable)
        If Me.tableDTGRID1 IsNot Nothing Then Me.tableDTGRID1.InitVars()
        Me.tableMES = CType(MyBase.Tables("MES"), MESDataTable)
        If Me.tableMES IsNot Nothing Then Me.tableMES.InitVars()
    End Sub

    Partial Public Class DTGRID1DataTable
        Inherits Global.System.Data.TypedTableBase(Of DTGRID1Row)

        Private columnMES As Global.System.Data.DataColumn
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

        Public Sub New()
            MyBase.New()
            Me.TableName = "DTGRID1"
            Me.InitClass()
        End Sub

        Public ReadOnly Property MESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMES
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

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As DTGRID1Row
            Get
                Return CType(Me.Rows(index), DTGRID1Row)
            End Get
        End Property

        Public Sub AddDTGRID1Row(ByVal row As DTGRID1Row)
            Me.Rows.Add(row)
        End Sub

        Public Function NewDTGRID1Row() As DTGRID1Row
            Return CType(Me.NewRow(), DTGRID1Row)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DTGRID1DataTable = CType(MyBase.Clone(), DTGRID1DataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DTGRID1DataTable()
        End Function

        Friend Sub InitVars()
            Me.columnMES = MyBase.Columns("MES")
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
        End Sub

        Private Sub InitClass()
            Me.columnMES = New Global.System.Data.DataColumn("MES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMES)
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
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DTGRID1Row(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DTGRID1Row)
        End Function
    End Class

    Partial Public Class DTGRID1Row
        Inherits Global.System.Data.DataRow

        Private tableDTGRID1 As DTGRID1DataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDTGRID1 = CType(Me.Table, DTGRID1DataTable)
        End Sub

        Public Property MES() As String
            Get
                Try
                    Return CType(Me(Me.tableDTGRID1.MESColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MES' de la tabla 'DTGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDTGRID1.MESColumn) = value
            End Set
        End Property

        Public Property SUM_EXENTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDTGRID1.SUM_EXENTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_EXENTO' de la tabla 'DTGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDTGRID1.SUM_EXENTOColumn) = value
            End Set
        End Property

        Public Property SUM_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDTGRID1.SUM_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_GRAVADO' de la tabla 'DTGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDTGRID1.SUM_GRAVADOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPUESTO_INTERNO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDTGRID1.SUM_IMPUESTO_INTERNOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPUESTO_INTERNO' de la tabla 'DTGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDTGRID1.SUM_IMPUESTO_INTERNOColumn) = value
            End Set
        End Property

        Public Property SUM_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDTGRID1.SUM_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IVA' de la tabla 'DTGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDTGRID1.SUM_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_NO_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDTGRID1.SUM_NO_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_NO_GRAVADO' de la tabla 'DTGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDTGRID1.SUM_NO_GRAVADOColumn) = value
            End Set
        End Property

        Public Property SUM_OTROS_TRIBUTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDTGRID1.SUM_OTROS_TRIBUTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_OTROS_TRIBUTOS' de la tabla 'DTGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDTGRID1.SUM_OTROS_TRIBUTOSColumn) = value
            End Set
        End Property

        Public Property SUM_PAGO_A_CUENTA_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDTGRID1.SUM_PAGO_A_CUENTA_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PAGO_A_CUENTA_IVA' de la tabla 'DTGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDTGRID1.SUM_PAGO_A_CUENTA_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_IIBB() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDTGRID1.SUM_PERCEPCION_IIBBColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_IIBB' de la tabla 'DTGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDTGRID1.SUM_PERCEPCION_IIBBColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDTGRID1.SUM_PERCEPCION_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_IVA' de la tabla 'DTGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDTGRID1.SUM_PERCEPCION_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_MUNICIPAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDTGRID1.SUM_PERCEPCION_MUNICIPALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_MUNICIPAL' de la tabla 'DTGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDTGRID1.SUM_PERCEPCION_MUNICIPALColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_NACIONAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDTGRID1.SUM_PERCEPCION_NACIONALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_NACIONAL' de la tabla 'DTGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDTGRID1.SUM_PERCEPCION_NACIONALColumn) = value
            End Set
        End Property

        Public Property SUM_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDTGRID1.SUM_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_TOTAL' de la tabla 'DTGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDTGRID1.SUM_TOTALColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class MESDataTable
        Inherits Global.System.Data.TypedTableBase(Of MESRow)

        Private columnMES As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "MES"
            Me.InitClass()
        End Sub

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

        Default Public ReadOnly Property Item(ByVal index As Integer) As MESRow
            Get
                Return CType(Me.Rows(index), MESRow)
            End Get
        End Property

        Public Sub AddMESRow(ByVal row As MESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewMESRow() As MESRow
            Return CType(Me.NewRow(), MESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MESDataTable = CType(MyBase.Clone(), MESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnMES = MyBase.Columns("MES")
        End Sub

        Private Sub InitClass()
            Me.columnMES = New Global.System.Data.DataColumn("MES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMES)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MESRow)
        End Function
    End Class

    Partial Public Class MESRow
        Inherits Global.System.Data.DataRow

        Private tableMES As MESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMES = CType(Me.Table, MESDataTable)
        End Sub

        Public Property MES() As String
            Get
                Try
                    Return CType(Me(Me.tableMES.MESColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MES' de la tabla 'MES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMES.MESColumn) = value
            End Set
        End Property
    End Class
End Class
