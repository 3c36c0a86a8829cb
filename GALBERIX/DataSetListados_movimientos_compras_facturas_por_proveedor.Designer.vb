Partial Public Class DataSetListados_movimientos_compras_facturas_por_proveedor
    Inherits Global.System.Data.DataSet

    Private tableDTGRID1 As DTGRID1DataTable
    Private tablePROVEEDORES As PROVEEDORESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_compras_facturas_por_proveedor"
        Me.tableDTGRID1 = New DTGRID1DataTable()
        MyBase.Tables.Add(Me.tableDTGRID1)
        Me.tablePROVEEDORES = New PROVEEDORESDataTable()
        MyBase.Tables.Add(Me.tablePROVEEDORES)
    End Sub

    Public ReadOnly Property DTGRID1() As DTGRID1DataTable
        Get
            Return Me.tableDTGRID1
        End Get
    End Property

    Public ReadOnly Property PROVEEDORES() As PROVEEDORESDataTable
        Get
            Return Me.tablePROVEEDORES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_compras_facturas_por_proveedor = CType(MyBase.Clone(), DataSetListados_movimientos_compras_facturas_por_proveedor)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableDTGRID1 = CType(MyBase.Tables("DTGRID1"), DTGRID1DataTable)
        If Me.tableDTGRID1 IsNot Nothing Then Me.tableDTGRID1.InitVars()
        Me.tablePROVEEDORES = CType(MyBase.Tables("PROVEEDORES"), PROVEEDORESDataTable)
        If Me.tablePROVEEDORES IsNot Nothing Then Me.tablePROVEEDORES.InitVars()
    End Sub

    Partial Public Class DTGRID1DataTable
        Inherits Global.System.Data.TypedTableBase(Of DTGRID1Row)

        Private columnDESCRIPCION_TIPO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn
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
        Private columnTIPO_DOCUMENTO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "DTGRID1"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCION_TIPO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_DOCUMENTO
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

        Public ReadOnly Property TIPO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DOCUMENTO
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
            Me.columnDESCRIPCION_TIPO_DOCUMENTO = MyBase.Columns("DESCRIPCION_TIPO_DOCUMENTO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnNUMERO_DOCUMENTO = MyBase.Columns("NUMERO_DOCUMENTO")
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
            Me.columnTIPO_DOCUMENTO = MyBase.Columns("TIPO_DOCUMENTO")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION_TIPO_DOCUMENTO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_DOCUMENTO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnNUMERO_DOCUMENTO = New Global.System.Data.DataColumn("NUMERO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_DOCUMENTO)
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
            Me.columnTIPO_DOCUMENTO = New Global.System.Data.DataColumn("TIPO_DOCUMENTO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DOCUMENTO)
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

        Public Property DESCRIPCION_TIPO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableDTGRID1.DESCRIPCION_TIPO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_DOCUMENTO' de la tabla 'DTGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDTGRID1.DESCRIPCION_TIPO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableDTGRID1.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'DTGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDTGRID1.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableDTGRID1.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'DTGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDTGRID1.NUMEROColumn) = value
            End Set
        End Property

        Public Property NUMERO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableDTGRID1.NUMERO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DOCUMENTO' de la tabla 'DTGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDTGRID1.NUMERO_DOCUMENTOColumn) = value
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

        Public Property TIPO_DOCUMENTO() As Short
            Get
                Try
                    Return CType(Me(Me.tableDTGRID1.TIPO_DOCUMENTOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_DOCUMENTO' de la tabla 'DTGRID1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableDTGRID1.TIPO_DOCUMENTOColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class PROVEEDORESDataTable
        Inherits Global.System.Data.TypedTableBase(Of PROVEEDORESRow)

        Private columnDESCRIPCION_TIPO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnNUMERO_PROVEEDOR As Global.System.Data.DataColumn
        Private columnTIPO_DOCUMENTO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "PROVEEDORES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCION_TIPO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property

        Public ReadOnly Property NUMERO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property NUMERO_PROVEEDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_PROVEEDOR
            End Get
        End Property

        Public ReadOnly Property TIPO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DOCUMENTO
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
            Me.columnDESCRIPCION_TIPO_DOCUMENTO = MyBase.Columns("DESCRIPCION_TIPO_DOCUMENTO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO_DOCUMENTO = MyBase.Columns("NUMERO_DOCUMENTO")
            Me.columnNUMERO_PROVEEDOR = MyBase.Columns("NUMERO_PROVEEDOR")
            Me.columnTIPO_DOCUMENTO = MyBase.Columns("TIPO_DOCUMENTO")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION_TIPO_DOCUMENTO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_DOCUMENTO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO_DOCUMENTO = New Global.System.Data.DataColumn("NUMERO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_DOCUMENTO)
            Me.columnNUMERO_PROVEEDOR = New Global.System.Data.DataColumn("NUMERO_PROVEEDOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_PROVEEDOR)
            Me.columnTIPO_DOCUMENTO = New Global.System.Data.DataColumn("TIPO_DOCUMENTO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DOCUMENTO)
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

        Public Property DESCRIPCION_TIPO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.DESCRIPCION_TIPO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_DOCUMENTO' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePROVEEDORES.DESCRIPCION_TIPO_DOCUMENTOColumn) = value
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

        Public Property NUMERO_PROVEEDOR() As Integer
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.NUMERO_PROVEEDORColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_PROVEEDOR' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePROVEEDORES.NUMERO_PROVEEDORColumn) = value
            End Set
        End Property

        Public Property TIPO_DOCUMENTO() As Short
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.TIPO_DOCUMENTOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_DOCUMENTO' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePROVEEDORES.TIPO_DOCUMENTOColumn) = value
            End Set
        End Property
    End Class
End Class
