Partial Public Class DataSetListados_movimientos_compras_libroIVA
    Inherits Global.System.Data.DataSet

    Private tableLIBRO_IVA As LIBRO_IVADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_compras_libroIVA"
        Me.tableLIBRO_IVA = New LIBRO_IVADataTable()
        MyBase.Tables.Add(Me.tableLIBRO_IVA)
    End Sub

    Public ReadOnly Property LIBRO_IVA() As LIBRO_IVADataTable
        Get
            Return Me.tableLIBRO_IVA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_compras_libroIVA = CType(MyBase.Clone(), DataSetListados_movimientos_compras_libroIVA)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableLIBRO_IVA = CType(MyBase.Tables("LIBRO_IVA"), LIBRO_IVADataTable)
        If Me.tableLIBRO_IVA IsNot Nothing Then Me.tableLIBRO_IVA.InitVars()
    End Sub

    Partial Public Class LIBRO_IVADataTable
        Inherits Global.System.Data.TypedTableBase(Of LIBRO_IVARow)

        Private columnMONTO_EXENTO As Global.System.Data.DataColumn
        Private columnMONTO_GRAVADO As Global.System.Data.DataColumn
        Private columnMONTO_IMPUESTOS_INTERNOS As Global.System.Data.DataColumn
        Private columnMONTO_IMPUESTO_ICLYGN As Global.System.Data.DataColumn
        Private columnMONTO_IMPUESTO_TH As Global.System.Data.DataColumn
        Private columnMONTO_IVA_COMPUTABLE As Global.System.Data.DataColumn
        Private columnMONTO_IVA_NO_COMPUTABLE As Global.System.Data.DataColumn
        Private columnMONTO_MONOTRIBUTO As Global.System.Data.DataColumn
        Private columnMONTO_NO_GRAVADO As Global.System.Data.DataColumn
        Private columnMONTO_OTROS_TRIBUTOS As Global.System.Data.DataColumn
        Private columnMONTO_PAGO_A_CUENTA_IVA As Global.System.Data.DataColumn
        Private columnMONTO_PERCEPCION_IIBB As Global.System.Data.DataColumn
        Private columnMONTO_PERCEPCION_IVA As Global.System.Data.DataColumn
        Private columnMONTO_PERCEPCION_MUNICIPAL As Global.System.Data.DataColumn
        Private columnMONTO_PERCEPCION_NACIONAL As Global.System.Data.DataColumn
        Private columnMONTO_TOTAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "LIBRO_IVA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property MONTO_EXENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_EXENTO
            End Get
        End Property

        Public ReadOnly Property MONTO_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_GRAVADO
            End Get
        End Property

        Public ReadOnly Property MONTO_IMPUESTOS_INTERNOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_IMPUESTOS_INTERNOS
            End Get
        End Property

        Public ReadOnly Property MONTO_IMPUESTO_ICLYGNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_IMPUESTO_ICLYGN
            End Get
        End Property

        Public ReadOnly Property MONTO_IMPUESTO_THColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_IMPUESTO_TH
            End Get
        End Property

        Public ReadOnly Property MONTO_IVA_COMPUTABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_IVA_COMPUTABLE
            End Get
        End Property

        Public ReadOnly Property MONTO_IVA_NO_COMPUTABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_IVA_NO_COMPUTABLE
            End Get
        End Property

        Public ReadOnly Property MONTO_MONOTRIBUTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_MONOTRIBUTO
            End Get
        End Property

        Public ReadOnly Property MONTO_NO_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_NO_GRAVADO
            End Get
        End Property

        Public ReadOnly Property MONTO_OTROS_TRIBUTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_OTROS_TRIBUTOS
            End Get
        End Property

        Public ReadOnly Property MONTO_PAGO_A_CUENTA_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_PAGO_A_CUENTA_IVA
            End Get
        End Property

        Public ReadOnly Property MONTO_PERCEPCION_IIBBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_PERCEPCION_IIBB
            End Get
        End Property

        Public ReadOnly Property MONTO_PERCEPCION_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_PERCEPCION_IVA
            End Get
        End Property

        Public ReadOnly Property MONTO_PERCEPCION_MUNICIPALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_PERCEPCION_MUNICIPAL
            End Get
        End Property

        Public ReadOnly Property MONTO_PERCEPCION_NACIONALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_PERCEPCION_NACIONAL
            End Get
        End Property

        Public ReadOnly Property MONTO_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_TOTAL
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As LIBRO_IVARow
            Get
                Return CType(Me.Rows(index), LIBRO_IVARow)
            End Get
        End Property

        Public Sub AddLIBRO_IVARow(ByVal row As LIBRO_IVARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewLIBRO_IVARow() As LIBRO_IVARow
            Return CType(Me.NewRow(), LIBRO_IVARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As LIBRO_IVADataTable = CType(MyBase.Clone(), LIBRO_IVADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LIBRO_IVADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnMONTO_EXENTO = MyBase.Columns("MONTO_EXENTO")
            Me.columnMONTO_GRAVADO = MyBase.Columns("MONTO_GRAVADO")
            Me.columnMONTO_IMPUESTOS_INTERNOS = MyBase.Columns("MONTO_IMPUESTOS_INTERNOS")
            Me.columnMONTO_IMPUESTO_ICLYGN = MyBase.Columns("MONTO_IMPUESTO_ICLYGN")
            Me.columnMONTO_IMPUESTO_TH = MyBase.Columns("MONTO_IMPUESTO_TH")
            Me.columnMONTO_IVA_COMPUTABLE = MyBase.Columns("MONTO_IVA_COMPUTABLE")
            Me.columnMONTO_IVA_NO_COMPUTABLE = MyBase.Columns("MONTO_IVA_NO_COMPUTABLE")
            Me.columnMONTO_MONOTRIBUTO = MyBase.Columns("MONTO_MONOTRIBUTO")
            Me.columnMONTO_NO_GRAVADO = MyBase.Columns("MONTO_NO_GRAVADO")
            Me.columnMONTO_OTROS_TRIBUTOS = MyBase.Columns("MONTO_OTROS_TRIBUTOS")
            Me.columnMONTO_PAGO_A_CUENTA_IVA = MyBase.Columns("MONTO_PAGO_A_CUENTA_IVA")
            Me.columnMONTO_PERCEPCION_IIBB = MyBase.Columns("MONTO_PERCEPCION_IIBB")
            Me.columnMONTO_PERCEPCION_IVA = MyBase.Columns("MONTO_PERCEPCION_IVA")
            Me.columnMONTO_PERCEPCION_MUNICIPAL = MyBase.Columns("MONTO_PERCEPCION_MUNICIPAL")
            Me.columnMONTO_PERCEPCION_NACIONAL = MyBase.Columns("MONTO_PERCEPCION_NACIONAL")
            Me.columnMONTO_TOTAL = MyBase.Columns("MONTO_TOTAL")
        End Sub

        Private Sub InitClass()
            Me.columnMONTO_EXENTO = New Global.System.Data.DataColumn("MONTO_EXENTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_EXENTO)
            Me.columnMONTO_GRAVADO = New Global.System.Data.DataColumn("MONTO_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_GRAVADO)
            Me.columnMONTO_IMPUESTOS_INTERNOS = New Global.System.Data.DataColumn("MONTO_IMPUESTOS_INTERNOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_IMPUESTOS_INTERNOS)
            Me.columnMONTO_IMPUESTO_ICLYGN = New Global.System.Data.DataColumn("MONTO_IMPUESTO_ICLYGN", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_IMPUESTO_ICLYGN)
            Me.columnMONTO_IMPUESTO_TH = New Global.System.Data.DataColumn("MONTO_IMPUESTO_TH", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_IMPUESTO_TH)
            Me.columnMONTO_IVA_COMPUTABLE = New Global.System.Data.DataColumn("MONTO_IVA_COMPUTABLE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_IVA_COMPUTABLE)
            Me.columnMONTO_IVA_NO_COMPUTABLE = New Global.System.Data.DataColumn("MONTO_IVA_NO_COMPUTABLE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_IVA_NO_COMPUTABLE)
            Me.columnMONTO_MONOTRIBUTO = New Global.System.Data.DataColumn("MONTO_MONOTRIBUTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_MONOTRIBUTO)
            Me.columnMONTO_NO_GRAVADO = New Global.System.Data.DataColumn("MONTO_NO_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_NO_GRAVADO)
            Me.columnMONTO_OTROS_TRIBUTOS = New Global.System.Data.DataColumn("MONTO_OTROS_TRIBUTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_OTROS_TRIBUTOS)
            Me.columnMONTO_PAGO_A_CUENTA_IVA = New Global.System.Data.DataColumn("MONTO_PAGO_A_CUENTA_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_PAGO_A_CUENTA_IVA)
            Me.columnMONTO_PERCEPCION_IIBB = New Global.System.Data.DataColumn("MONTO_PERCEPCION_IIBB", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_PERCEPCION_IIBB)
            Me.columnMONTO_PERCEPCION_IVA = New Global.System.Data.DataColumn("MONTO_PERCEPCION_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_PERCEPCION_IVA)
            Me.columnMONTO_PERCEPCION_MUNICIPAL = New Global.System.Data.DataColumn("MONTO_PERCEPCION_MUNICIPAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_PERCEPCION_MUNICIPAL)
            Me.columnMONTO_PERCEPCION_NACIONAL = New Global.System.Data.DataColumn("MONTO_PERCEPCION_NACIONAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_PERCEPCION_NACIONAL)
            Me.columnMONTO_TOTAL = New Global.System.Data.DataColumn("MONTO_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_TOTAL)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LIBRO_IVARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LIBRO_IVARow)
        End Function
    End Class

    Partial Public Class LIBRO_IVARow
        Inherits Global.System.Data.DataRow

        Private tableLIBRO_IVA As LIBRO_IVADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLIBRO_IVA = CType(Me.Table, LIBRO_IVADataTable)
        End Sub

        Public Property MONTO_EXENTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableLIBRO_IVA.MONTO_EXENTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_EXENTO' de la tabla 'LIBRO_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableLIBRO_IVA.MONTO_EXENTOColumn) = value
            End Set
        End Property

        Public Property MONTO_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableLIBRO_IVA.MONTO_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_GRAVADO' de la tabla 'LIBRO_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableLIBRO_IVA.MONTO_GRAVADOColumn) = value
            End Set
        End Property

        Public Property MONTO_IMPUESTOS_INTERNOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableLIBRO_IVA.MONTO_IMPUESTOS_INTERNOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_IMPUESTOS_INTERNOS' de la tabla 'LIBRO_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableLIBRO_IVA.MONTO_IMPUESTOS_INTERNOSColumn) = value
            End Set
        End Property

        Public Property MONTO_IMPUESTO_ICLYGN() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableLIBRO_IVA.MONTO_IMPUESTO_ICLYGNColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_IMPUESTO_ICLYGN' de la tabla 'LIBRO_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableLIBRO_IVA.MONTO_IMPUESTO_ICLYGNColumn) = value
            End Set
        End Property

        Public Property MONTO_IMPUESTO_TH() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableLIBRO_IVA.MONTO_IMPUESTO_THColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_IMPUESTO_TH' de la tabla 'LIBRO_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableLIBRO_IVA.MONTO_IMPUESTO_THColumn) = value
            End Set
        End Property

        Public Property MONTO_IVA_COMPUTABLE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableLIBRO_IVA.MONTO_IVA_COMPUTABLEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_IVA_COMPUTABLE' de la tabla 'LIBRO_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableLIBRO_IVA.MONTO_IVA_COMPUTABLEColumn) = value
            End Set
        End Property

        Public Property MONTO_IVA_NO_COMPUTABLE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableLIBRO_IVA.MONTO_IVA_NO_COMPUTABLEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_IVA_NO_COMPUTABLE' de la tabla 'LIBRO_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableLIBRO_IVA.MONTO_IVA_NO_COMPUTABLEColumn) = value
            End Set
        End Property

        Public Property MONTO_MONOTRIBUTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableLIBRO_IVA.MONTO_MONOTRIBUTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_MONOTRIBUTO' de la tabla 'LIBRO_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableLIBRO_IVA.MONTO_MONOTRIBUTOColumn) = value
            End Set
        End Property

        Public Property MONTO_NO_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableLIBRO_IVA.MONTO_NO_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_NO_GRAVADO' de la tabla 'LIBRO_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableLIBRO_IVA.MONTO_NO_GRAVADOColumn) = value
            End Set
        End Property

        Public Property MONTO_OTROS_TRIBUTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableLIBRO_IVA.MONTO_OTROS_TRIBUTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_OTROS_TRIBUTOS' de la tabla 'LIBRO_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableLIBRO_IVA.MONTO_OTROS_TRIBUTOSColumn) = value
            End Set
        End Property

        Public Property MONTO_PAGO_A_CUENTA_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableLIBRO_IVA.MONTO_PAGO_A_CUENTA_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_PAGO_A_CUENTA_IVA' de la tabla 'LIBRO_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableLIBRO_IVA.MONTO_PAGO_A_CUENTA_IVAColumn) = value
            End Set
        End Property

        Public Property MONTO_PERCEPCION_IIBB() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableLIBRO_IVA.MONTO_PERCEPCION_IIBBColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_PERCEPCION_IIBB' de la tabla 'LIBRO_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableLIBRO_IVA.MONTO_PERCEPCION_IIBBColumn) = value
            End Set
        End Property

        Public Property MONTO_PERCEPCION_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableLIBRO_IVA.MONTO_PERCEPCION_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_PERCEPCION_IVA' de la tabla 'LIBRO_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableLIBRO_IVA.MONTO_PERCEPCION_IVAColumn) = value
            End Set
        End Property

        Public Property MONTO_PERCEPCION_MUNICIPAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableLIBRO_IVA.MONTO_PERCEPCION_MUNICIPALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_PERCEPCION_MUNICIPAL' de la tabla 'LIBRO_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableLIBRO_IVA.MONTO_PERCEPCION_MUNICIPALColumn) = value
            End Set
        End Property

        Public Property MONTO_PERCEPCION_NACIONAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableLIBRO_IVA.MONTO_PERCEPCION_NACIONALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_PERCEPCION_NACIONAL' de la tabla 'LIBRO_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableLIBRO_IVA.MONTO_PERCEPCION_NACIONALColumn) = value
            End Set
        End Property

        Public Property MONTO_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableLIBRO_IVA.MONTO_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_TOTAL' de la tabla 'LIBRO_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableLIBRO_IVA.MONTO_TOTALColumn) = value
            End Set
        End Property
    End Class
End Class
