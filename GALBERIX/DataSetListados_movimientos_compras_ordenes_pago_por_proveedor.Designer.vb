Partial Public Class DataSetListados_movimientos_compras_ordenes_pago_por_proveedor
    Inherits Global.System.Data.DataSet

    Private tableDataGrid1 As DataGrid1DataTable
    Private tablePROVEEDORES As PROVEEDORESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_compras_ordenes_pago_por_proveedor"
        Me.tableDataGrid1 = New DataGrid1DataTable()
        MyBase.Tables.Add(Me.tableDataGrid1)
        Me.tablePROVEEDORES = New PROVEEDORESDataTable()
        MyBase.Tables.Add(Me.tablePROVEEDORES)
    End Sub

    Public ReadOnly Property DataGrid1() As DataGrid1DataTable
        Get
            Return Me.tableDataGrid1
        End Get
    End Property

    Public ReadOnly Property PROVEEDORES() As PROVEEDORESDataTable
        Get
            Return Me.tablePROVEEDORES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_compras_ordenes_pago_por_proveedor = CType(MyBase.Clone(), DataSetListados_movimientos_compras_ordenes_pago_por_proveedor)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableDataGrid1 = CType(MyBase.Tables("DataGrid1"), DataGrid1DataTable)
        If Me.tableDataGrid1 IsNot Nothing Then Me.tableDataGrid1.InitVars()
        Me.tablePROVEEDORES = CType(MyBase.Tables("PROVEEDORES"), PROVEEDORESDataTable)
        If Me.tablePROVEEDORES IsNot Nothing Then Me.tablePROVEEDORES.InitVars()
    End Sub

    Partial Public Class DataGrid1DataTable
        Inherits Global.System.Data.TypedTableBase(Of DataGrid1Row)

        Private columnDESCRIPCION_TIPO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnSUM_FACTURAS As Global.System.Data.DataColumn
        Private columnSUM_IMPUTACIONES_PAGOS_A_CUENTA As Global.System.Data.DataColumn
        Private columnSUM_OTROS As Global.System.Data.DataColumn
        Private columnSUM_PAGO_A_CUENTA As Global.System.Data.DataColumn
        Private columnSUM_PAGO_A_CUENTA_IMPUTADO As Global.System.Data.DataColumn
        Private columnSUM_TOTAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "DataGrid1"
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

        Public ReadOnly Property SUM_FACTURASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_FACTURAS
            End Get
        End Property

        Public ReadOnly Property SUM_IMPUTACIONES_PAGOS_A_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPUTACIONES_PAGOS_A_CUENTA
            End Get
        End Property

        Public ReadOnly Property SUM_OTROSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_OTROS
            End Get
        End Property

        Public ReadOnly Property SUM_PAGO_A_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PAGO_A_CUENTA
            End Get
        End Property

        Public ReadOnly Property SUM_PAGO_A_CUENTA_IMPUTADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PAGO_A_CUENTA_IMPUTADO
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As DataGrid1Row
            Get
                Return CType(Me.Rows(index), DataGrid1Row)
            End Get
        End Property

        Public Sub AddDataGrid1Row(ByVal row As DataGrid1Row)
            Me.Rows.Add(row)
        End Sub

        Public Function NewDataGrid1Row() As DataGrid1Row
            Return CType(Me.NewRow(), DataGrid1Row)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DataGrid1DataTable = CType(MyBase.Clone(), DataGrid1DataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DataGrid1DataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION_TIPO_DOCUMENTO = MyBase.Columns("DESCRIPCION_TIPO_DOCUMENTO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnNUMERO_DOCUMENTO = MyBase.Columns("NUMERO_DOCUMENTO")
            Me.columnSUM_FACTURAS = MyBase.Columns("SUM_FACTURAS")
            Me.columnSUM_IMPUTACIONES_PAGOS_A_CUENTA = MyBase.Columns("SUM_IMPUTACIONES_PAGOS_A_CUENTA")
            Me.columnSUM_OTROS = MyBase.Columns("SUM_OTROS")
            Me.columnSUM_PAGO_A_CUENTA = MyBase.Columns("SUM_PAGO_A_CUENTA")
            Me.columnSUM_PAGO_A_CUENTA_IMPUTADO = MyBase.Columns("SUM_PAGO_A_CUENTA_IMPUTADO")
            Me.columnSUM_TOTAL = MyBase.Columns("SUM_TOTAL")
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
            Me.columnSUM_FACTURAS = New Global.System.Data.DataColumn("SUM_FACTURAS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_FACTURAS)
            Me.columnSUM_IMPUTACIONES_PAGOS_A_CUENTA = New Global.System.Data.DataColumn("SUM_IMPUTACIONES_PAGOS_A_CUENTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPUTACIONES_PAGOS_A_CUENTA)
            Me.columnSUM_OTROS = New Global.System.Data.DataColumn("SUM_OTROS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_OTROS)
            Me.columnSUM_PAGO_A_CUENTA = New Global.System.Data.DataColumn("SUM_PAGO_A_CUENTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PAGO_A_CUENTA)
            Me.columnSUM_PAGO_A_CUENTA_IMPUTADO = New Global.System.Data.DataColumn("SUM_PAGO_A_CUENTA_IMPUTADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PAGO_A_CUENTA_IMPUTADO)
            Me.columnSUM_TOTAL = New Global.System.Data.DataColumn("SUM_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_TOTAL)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DataGrid1Row(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DataGrid1Row)
        End Function
    End Class

    Partial Public Class DataGrid1Row
        Inherits Global.System.Data.DataRow

        Private tableDataGrid1 As DataGrid1DataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDataGrid1 = CType(Me.Table, DataGrid1DataTable)
        End Sub

        Public Property DESCRIPCION_TIPO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableDataGrid1.DESCRIPCION_TIPO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_DOCUMENTO' de la tabla 'DataGrid1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataGrid1.DESCRIPCION_TIPO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableDataGrid1.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'DataGrid1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataGrid1.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableDataGrid1.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'DataGrid1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDataGrid1.NUMEROColumn) = value
            End Set
        End Property

        Public Property NUMERO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableDataGrid1.NUMERO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DOCUMENTO' de la tabla 'DataGrid1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataGrid1.NUMERO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property SUM_FACTURAS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDataGrid1.SUM_FACTURASColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_FACTURAS' de la tabla 'DataGrid1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDataGrid1.SUM_FACTURASColumn) = value
            End Set
        End Property

        Public Property SUM_IMPUTACIONES_PAGOS_A_CUENTA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDataGrid1.SUM_IMPUTACIONES_PAGOS_A_CUENTAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPUTACIONES_PAGOS_A_CUENTA' de la tabla 'DataGrid1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDataGrid1.SUM_IMPUTACIONES_PAGOS_A_CUENTAColumn) = value
            End Set
        End Property

        Public Property SUM_OTROS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDataGrid1.SUM_OTROSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_OTROS' de la tabla 'DataGrid1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDataGrid1.SUM_OTROSColumn) = value
            End Set
        End Property

        Public Property SUM_PAGO_A_CUENTA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDataGrid1.SUM_PAGO_A_CUENTAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PAGO_A_CUENTA' de la tabla 'DataGrid1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDataGrid1.SUM_PAGO_A_CUENTAColumn) = value
            End Set
        End Property

        Public Property SUM_PAGO_A_CUENTA_IMPUTADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDataGrid1.SUM_PAGO_A_CUENTA_IMPUTADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PAGO_A_CUENTA_IMPUTADO' de la tabla 'DataGrid1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDataGrid1.SUM_PAGO_A_CUENTA_IMPUTADOColumn) = value
            End Set
        End Property

        Public Property SUM_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDataGrid1.SUM_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_TOTAL' de la tabla 'DataGrid1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDataGrid1.SUM_TOTALColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class PROVEEDORESDataTable
        Inherits Global.System.Data.TypedTableBase(Of PROVEEDORESRow)

        Private columnDESCRIPCION_TIPO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn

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
            Me.columnDESCRIPCION_TIPO_DOCUMENTO = MyBase.Columns("DESCRIPCION_TIPO_DOCUMENTO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnNUMERO_DOCUMENTO = MyBase.Columns("NUMERO_DOCUMENTO")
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
