Partial Public Class DataSetListados_movimientos_compras_facturas_por_almacen
    Inherits Global.System.Data.DataSet

    Private tableALMACENES As ALMACENESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_compras_facturas_por_almacen"
        Me.tableALMACENES = New ALMACENESDataTable()
        MyBase.Tables.Add(Me.tableALMACENES)
    End Sub

    Public ReadOnly Property ALMACENES() As ALMACENESDataTable
        Get
            Return Me.tableALMACENES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_compras_facturas_por_almacen = CType(MyBase.Clone(), DataSetListados_movimientos_compras_facturas_por_almacen)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableALMACENES = CType(MyBase.Tables("ALMACENES"), ALMACENESDataTable)
        If Me.tableALMACENES IsNot Nothing Then Me.tableALMACENES.InitVars()
    End Sub

    Partial Public Class ALMACENESDataTable
        Inherits Global.System.Data.TypedTableBase(Of ALMACENESRow)

        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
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
            Me.TableName = "ALMACENES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property NUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO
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
            Me.columnNUMERO = MyBase.Columns("NUMERO")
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
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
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

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableALMACENES.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableALMACENES.NUMEROColumn) = value
            End Set
        End Property

        Public Property SUM_EXENTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableALMACENES.SUM_EXENTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_EXENTO' de la tabla 'ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableALMACENES.SUM_EXENTOColumn) = value
            End Set
        End Property

        Public Property SUM_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableALMACENES.SUM_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_GRAVADO' de la tabla 'ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableALMACENES.SUM_GRAVADOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPUESTO_INTERNO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableALMACENES.SUM_IMPUESTO_INTERNOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPUESTO_INTERNO' de la tabla 'ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableALMACENES.SUM_IMPUESTO_INTERNOColumn) = value
            End Set
        End Property

        Public Property SUM_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableALMACENES.SUM_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IVA' de la tabla 'ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableALMACENES.SUM_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_NO_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableALMACENES.SUM_NO_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_NO_GRAVADO' de la tabla 'ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableALMACENES.SUM_NO_GRAVADOColumn) = value
            End Set
        End Property

        Public Property SUM_OTROS_TRIBUTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableALMACENES.SUM_OTROS_TRIBUTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_OTROS_TRIBUTOS' de la tabla 'ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableALMACENES.SUM_OTROS_TRIBUTOSColumn) = value
            End Set
        End Property

        Public Property SUM_PAGO_A_CUENTA_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableALMACENES.SUM_PAGO_A_CUENTA_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PAGO_A_CUENTA_IVA' de la tabla 'ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableALMACENES.SUM_PAGO_A_CUENTA_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_IIBB() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableALMACENES.SUM_PERCEPCION_IIBBColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_IIBB' de la tabla 'ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableALMACENES.SUM_PERCEPCION_IIBBColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableALMACENES.SUM_PERCEPCION_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_IVA' de la tabla 'ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableALMACENES.SUM_PERCEPCION_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_MUNICIPAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableALMACENES.SUM_PERCEPCION_MUNICIPALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_MUNICIPAL' de la tabla 'ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableALMACENES.SUM_PERCEPCION_MUNICIPALColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_NACIONAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableALMACENES.SUM_PERCEPCION_NACIONALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_NACIONAL' de la tabla 'ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableALMACENES.SUM_PERCEPCION_NACIONALColumn) = value
            End Set
        End Property

        Public Property SUM_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableALMACENES.SUM_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_TOTAL' de la tabla 'ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableALMACENES.SUM_TOTALColumn) = value
            End Set
        End Property
    End Class
End Class
