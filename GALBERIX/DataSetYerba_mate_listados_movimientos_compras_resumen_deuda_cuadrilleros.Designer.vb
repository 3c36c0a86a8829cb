Partial Public Class DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros
    Inherits Global.System.Data.DataSet

    Private tableCUADRILLEROS As CUADRILLEROSDataTable
    Private tableIMPRIMIR_REGISTROS As IMPRIMIR_REGISTROSDataTable
    Private tablePROVEEDORES As PROVEEDORESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros"
        Me.tableCUADRILLEROS = New CUADRILLEROSDataTable()
        MyBase.Tables.Add(Me.tableCUADRILLEROS)
        Me.tableIMPRIMIR_REGISTROS = New IMPRIMIR_REGISTROSDataTable()
        MyBase.Tables.Add(Me.tableIMPRIMIR_REGISTROS)
        Me.tablePROVEEDORES = New PROVEEDORESDataTable()
        MyBase.Tables.Add(Me.tablePROVEEDORES)
    End Sub

    Public ReadOnly Property CUADRILLEROS() As CUADRILLEROSDataTable
        Get
            Return Me.tableCUADRILLEROS
        End Get
    End Property

    Public ReadOnly Property IMPRIMIR_REGISTROS() As IMPRIMIR_REGISTROSDataTable
        Get
            Return Me.tableIMPRIMIR_REGISTROS
        End Get
    End Property

    Public ReadOnly Property PROVEEDORES() As PROVEEDORESDataTable
        Get
            Return Me.tablePROVEEDORES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros = CType(MyBase.Clone(), DataSetYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCUADRILLEROS = CType(MyBase.Tables("CUADRILLEROS"), CUADRILLEROSDataTable)
        If Me.tableCUADRILLEROS IsNot Nothing Then Me.tableCUADRILLEROS.InitVars()
        Me.tableIMPRIMIR_REGISTROS = CType(MyBase.Tables("IMPRIMIR_REGISTROS"), IMPRIMIR_REGISTROSDataTable)
        If Me.tableIMPRIMIR_REGISTROS IsNot Nothing Then Me.tableIMPRIMIR_REGISTROS.InitVars()
        Me.tablePROVEEDORES = CType(MyBase.Tables("PROVEEDORES"), PROVEEDORESDataTable)
        If Me.tablePROVEEDORES IsNot Nothing Then Me.tablePROVEEDORES.InitVars()
    End Sub

    Partial Public Class CUADRILLEROSDataTable
        Inherits Global.System.Data.TypedTableBase(Of CUADRILLEROSRow)

        Private columnIMPORTE_PAGADO_CUADRILLERO As Global.System.Data.DataColumn
        Private columnIMPORTE_SALDO_CUADRILLERO As Global.System.Data.DataColumn
        Private columnIMPORTE_TOTAL_CUADRILLERO As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnPESO_NETO2 As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "CUADRILLEROS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property IMPORTE_PAGADO_CUADRILLEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PAGADO_CUADRILLERO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_SALDO_CUADRILLEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_SALDO_CUADRILLERO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_TOTAL_CUADRILLEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL_CUADRILLERO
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As CUADRILLEROSRow
            Get
                Return CType(Me.Rows(index), CUADRILLEROSRow)
            End Get
        End Property

        Public Sub AddCUADRILLEROSRow(ByVal row As CUADRILLEROSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCUADRILLEROSRow() As CUADRILLEROSRow
            Return CType(Me.NewRow(), CUADRILLEROSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CUADRILLEROSDataTable = CType(MyBase.Clone(), CUADRILLEROSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CUADRILLEROSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnIMPORTE_PAGADO_CUADRILLERO = MyBase.Columns("IMPORTE_PAGADO_CUADRILLERO")
            Me.columnIMPORTE_SALDO_CUADRILLERO = MyBase.Columns("IMPORTE_SALDO_CUADRILLERO")
            Me.columnIMPORTE_TOTAL_CUADRILLERO = MyBase.Columns("IMPORTE_TOTAL_CUADRILLERO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnPESO_NETO2 = MyBase.Columns("PESO_NETO2")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Private Sub InitClass()
            Me.columnIMPORTE_PAGADO_CUADRILLERO = New Global.System.Data.DataColumn("IMPORTE_PAGADO_CUADRILLERO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_PAGADO_CUADRILLERO)
            Me.columnIMPORTE_SALDO_CUADRILLERO = New Global.System.Data.DataColumn("IMPORTE_SALDO_CUADRILLERO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_SALDO_CUADRILLERO)
            Me.columnIMPORTE_TOTAL_CUADRILLERO = New Global.System.Data.DataColumn("IMPORTE_TOTAL_CUADRILLERO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL_CUADRILLERO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnPESO_NETO2 = New Global.System.Data.DataColumn("PESO_NETO2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPESO_NETO2)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CUADRILLEROSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CUADRILLEROSRow)
        End Function
    End Class

    Partial Public Class CUADRILLEROSRow
        Inherits Global.System.Data.DataRow

        Private tableCUADRILLEROS As CUADRILLEROSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCUADRILLEROS = CType(Me.Table, CUADRILLEROSDataTable)
        End Sub

        Public Property IMPORTE_PAGADO_CUADRILLERO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUADRILLEROS.IMPORTE_PAGADO_CUADRILLEROColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PAGADO_CUADRILLERO' de la tabla 'CUADRILLEROS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUADRILLEROS.IMPORTE_PAGADO_CUADRILLEROColumn) = value
            End Set
        End Property

        Public Property IMPORTE_SALDO_CUADRILLERO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUADRILLEROS.IMPORTE_SALDO_CUADRILLEROColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_SALDO_CUADRILLERO' de la tabla 'CUADRILLEROS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUADRILLEROS.IMPORTE_SALDO_CUADRILLEROColumn) = value
            End Set
        End Property

        Public Property IMPORTE_TOTAL_CUADRILLERO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUADRILLEROS.IMPORTE_TOTAL_CUADRILLEROColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL_CUADRILLERO' de la tabla 'CUADRILLEROS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUADRILLEROS.IMPORTE_TOTAL_CUADRILLEROColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableCUADRILLEROS.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'CUADRILLEROS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCUADRILLEROS.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCUADRILLEROS.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'CUADRILLEROS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCUADRILLEROS.NUMEROColumn) = value
            End Set
        End Property

        Public Property PESO_NETO2() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUADRILLEROS.PESO_NETO2Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PESO_NETO2' de la tabla 'CUADRILLEROS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUADRILLEROS.PESO_NETO2Column) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableCUADRILLEROS.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'CUADRILLEROS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCUADRILLEROS.UNIDAD_MEDIDAColumn) = value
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

    Partial Public Class PROVEEDORESDataTable
        Inherits Global.System.Data.TypedTableBase(Of PROVEEDORESRow)

        Private columnIMPORTE_ADELANTO_TIPO_PROVEEDOR As Global.System.Data.DataColumn
        Private columnIMPORTE_PAGADO_CUADRILLERO As Global.System.Data.DataColumn
        Private columnIMPORTE_SALDO_CUADRILLERO As Global.System.Data.DataColumn
        Private columnIMPORTE_SALDO_FINAL_CUADRILLERO As Global.System.Data.DataColumn
        Private columnIMPORTE_TOTAL_CUADRILLERO As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnPESO_NETO2 As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "PROVEEDORES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property IMPORTE_ADELANTO_TIPO_PROVEEDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_ADELANTO_TIPO_PROVEEDOR
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PAGADO_CUADRILLEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PAGADO_CUADRILLERO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_SALDO_CUADRILLEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_SALDO_CUADRILLERO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_SALDO_FINAL_CUADRILLEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_SALDO_FINAL_CUADRILLERO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_TOTAL_CUADRILLEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL_CUADRILLERO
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
            Me.columnIMPORTE_ADELANTO_TIPO_PROVEEDOR = MyBase.Columns("IMPORTE_ADELANTO_TIPO_PROVEEDOR")
            Me.columnIMPORTE_PAGADO_CUADRILLERO = MyBase.Columns("IMPORTE_PAGADO_CUADRILLERO")
            Me.columnIMPORTE_SALDO_CUADRILLERO = MyBase.Columns("IMPORTE_SALDO_CUADRILLERO")
            Me.columnIMPORTE_SALDO_FINAL_CUADRILLERO = MyBase.Columns("IMPORTE_SALDO_FINAL_CUADRILLERO")
            Me.columnIMPORTE_TOTAL_CUADRILLERO = MyBase.Columns("IMPORTE_TOTAL_CUADRILLERO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnPESO_NETO2 = MyBase.Columns("PESO_NETO2")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Private Sub InitClass()
            Me.columnIMPORTE_ADELANTO_TIPO_PROVEEDOR = New Global.System.Data.DataColumn("IMPORTE_ADELANTO_TIPO_PROVEEDOR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_ADELANTO_TIPO_PROVEEDOR)
            Me.columnIMPORTE_PAGADO_CUADRILLERO = New Global.System.Data.DataColumn("IMPORTE_PAGADO_CUADRILLERO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_PAGADO_CUADRILLERO)
            Me.columnIMPORTE_SALDO_CUADRILLERO = New Global.System.Data.DataColumn("IMPORTE_SALDO_CUADRILLERO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_SALDO_CUADRILLERO)
            Me.columnIMPORTE_SALDO_FINAL_CUADRILLERO = New Global.System.Data.DataColumn("IMPORTE_SALDO_FINAL_CUADRILLERO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_SALDO_FINAL_CUADRILLERO)
            Me.columnIMPORTE_TOTAL_CUADRILLERO = New Global.System.Data.DataColumn("IMPORTE_TOTAL_CUADRILLERO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL_CUADRILLERO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnPESO_NETO2 = New Global.System.Data.DataColumn("PESO_NETO2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPESO_NETO2)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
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

        Public Property IMPORTE_ADELANTO_TIPO_PROVEEDOR() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.IMPORTE_ADELANTO_TIPO_PROVEEDORColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_ADELANTO_TIPO_PROVEEDOR' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePROVEEDORES.IMPORTE_ADELANTO_TIPO_PROVEEDORColumn) = value
            End Set
        End Property

        Public Property IMPORTE_PAGADO_CUADRILLERO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.IMPORTE_PAGADO_CUADRILLEROColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PAGADO_CUADRILLERO' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePROVEEDORES.IMPORTE_PAGADO_CUADRILLEROColumn) = value
            End Set
        End Property

        Public Property IMPORTE_SALDO_CUADRILLERO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.IMPORTE_SALDO_CUADRILLEROColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_SALDO_CUADRILLERO' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePROVEEDORES.IMPORTE_SALDO_CUADRILLEROColumn) = value
            End Set
        End Property

        Public Property IMPORTE_SALDO_FINAL_CUADRILLERO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.IMPORTE_SALDO_FINAL_CUADRILLEROColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_SALDO_FINAL_CUADRILLERO' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePROVEEDORES.IMPORTE_SALDO_FINAL_CUADRILLEROColumn) = value
            End Set
        End Property

        Public Property IMPORTE_TOTAL_CUADRILLERO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.IMPORTE_TOTAL_CUADRILLEROColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL_CUADRILLERO' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePROVEEDORES.IMPORTE_TOTAL_CUADRILLEROColumn) = value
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

        Public Property PESO_NETO2() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.PESO_NETO2Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PESO_NETO2' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePROVEEDORES.PESO_NETO2Column) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePROVEEDORES.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class
End Class
