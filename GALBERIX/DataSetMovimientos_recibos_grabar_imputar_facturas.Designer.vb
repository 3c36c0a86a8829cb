Partial Public Class DataSetMovimientos_recibos_grabar_imputar_facturas
    Inherits Global.System.Data.DataSet

    Private tableRESUMEN_DEUDA As RESUMEN_DEUDADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_recibos_grabar_imputar_facturas"
        Me.tableRESUMEN_DEUDA = New RESUMEN_DEUDADataTable()
        MyBase.Tables.Add(Me.tableRESUMEN_DEUDA)
    End Sub

    Public ReadOnly Property RESUMEN_DEUDA() As RESUMEN_DEUDADataTable
        Get
            Return Me.tableRESUMEN_DEUDA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_recibos_grabar_imputar_facturas = CType(MyBase.Clone(), DataSetMovimientos_recibos_grabar_imputar_facturas)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableRESUMEN_DEUDA = CType(MyBase.Tables("RESUMEN_DEUDA"), RESUMEN_DEUDADataTable)
        If Me.tableRESUMEN_DEUDA IsNot Nothing Then Me.tableRESUMEN_DEUDA.InitVars()
    End Sub

    Partial Public Class RESUMEN_DEUDADataTable
        Inherits Global.System.Data.TypedTableBase(Of RESUMEN_DEUDARow)

        Private columnCHECKED As Global.System.Data.DataColumn
        Private columnIMPORTE_SALDO As Global.System.Data.DataColumn
        Private columnNUMERO_LOCAL As Global.System.Data.DataColumn
        Private columnNUMERO_UNIDAD_NEGOCIO As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnTIPO_MONEDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "RESUMEN_DEUDA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CHECKEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHECKED
            End Get
        End Property

        Public ReadOnly Property IMPORTE_SALDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_SALDO
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_LOCAL
            End Get
        End Property

        Public ReadOnly Property NUMERO_UNIDAD_NEGOCIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_UNIDAD_NEGOCIO
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property TIPO_MONEDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_MONEDA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RESUMEN_DEUDARow
            Get
                Return CType(Me.Rows(index), RESUMEN_DEUDARow)
            End Get
        End Property

        Public Sub AddRESUMEN_DEUDARow(ByVal row As RESUMEN_DEUDARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRESUMEN_DEUDARow() As RESUMEN_DEUDARow
            Return CType(Me.NewRow(), RESUMEN_DEUDARow)
        End Function

        Public Sub RemoveRESUMEN_DEUDARow(ByVal row As RESUMEN_DEUDARow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RESUMEN_DEUDADataTable = CType(MyBase.Clone(), RESUMEN_DEUDADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RESUMEN_DEUDADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCHECKED = MyBase.Columns("CHECKED")
            Me.columnIMPORTE_SALDO = MyBase.Columns("IMPORTE_SALDO")
            Me.columnNUMERO_LOCAL = MyBase.Columns("NUMERO_LOCAL")
            Me.columnNUMERO_UNIDAD_NEGOCIO = MyBase.Columns("NUMERO_UNIDAD_NEGOCIO")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnTIPO_MONEDA = MyBase.Columns("TIPO_MONEDA")
        End Sub

        Public Function FindByNUMERO_LOCALREGISTRO(ByVal NUMERO_LOCAL As Byte, ByVal REGISTRO As Integer) As RESUMEN_DEUDARow
            Return CType(Me.Rows.Find(New Object() {NUMERO_LOCAL, REGISTRO}), RESUMEN_DEUDARow)
        End Function

        Private Sub InitClass()
            Me.columnCHECKED = New Global.System.Data.DataColumn("CHECKED", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECKED)
            Me.columnIMPORTE_SALDO = New Global.System.Data.DataColumn("IMPORTE_SALDO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_SALDO)
            Me.columnNUMERO_LOCAL = New Global.System.Data.DataColumn("NUMERO_LOCAL", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL)
            Me.columnNUMERO_UNIDAD_NEGOCIO = New Global.System.Data.DataColumn("NUMERO_UNIDAD_NEGOCIO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_UNIDAD_NEGOCIO)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnTIPO_MONEDA = New Global.System.Data.DataColumn("TIPO_MONEDA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_MONEDA)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnNUMERO_LOCAL, Me.columnREGISTRO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RESUMEN_DEUDARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RESUMEN_DEUDARow)
        End Function
    End Class

    Partial Public Class RESUMEN_DEUDARow
        Inherits Global.System.Data.DataRow

        Private tableRESUMEN_DEUDA As RESUMEN_DEUDADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRESUMEN_DEUDA = CType(Me.Table, RESUMEN_DEUDADataTable)
        End Sub

        Public Property CHECKED() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_DEUDA.CHECKEDColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHECKED' de la tabla 'RESUMEN_DEUDA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableRESUMEN_DEUDA.CHECKEDColumn) = value
            End Set
        End Property

        Public Property IMPORTE_SALDO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_DEUDA.IMPORTE_SALDOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_SALDO' de la tabla 'RESUMEN_DEUDA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_DEUDA.IMPORTE_SALDOColumn) = value
            End Set
        End Property

        Public Property NUMERO_LOCAL() As Byte
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_DEUDA.NUMERO_LOCALColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL' de la tabla 'RESUMEN_DEUDA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableRESUMEN_DEUDA.NUMERO_LOCALColumn) = value
            End Set
        End Property

        Public Property NUMERO_UNIDAD_NEGOCIO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_DEUDA.NUMERO_UNIDAD_NEGOCIOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_UNIDAD_NEGOCIO' de la tabla 'RESUMEN_DEUDA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableRESUMEN_DEUDA.NUMERO_UNIDAD_NEGOCIOColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_DEUDA.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'RESUMEN_DEUDA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRESUMEN_DEUDA.REGISTROColumn) = value
            End Set
        End Property

        Public Property TIPO_MONEDA() As Short
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_DEUDA.TIPO_MONEDAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_MONEDA' de la tabla 'RESUMEN_DEUDA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableRESUMEN_DEUDA.TIPO_MONEDAColumn) = value
            End Set
        End Property
    End Class
End Class
