Partial Public Class DataSetListados_movimientos_ventas_resumen_deuda
    Inherits Global.System.Data.DataSet

    Private tableCLIENTES As CLIENTESDataTable
    Private tableCOMPROBANTES As COMPROBANTESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_ventas_resumen_deuda"
        Me.tableCLIENTES = New CLIENTESDataTable()
        MyBase.Tables.Add(Me.tableCLIENTES)
        Me.tableCOMPROBANTES = New COMPROBANTESDataTable()
        MyBase.Tables.Add(Me.tableCOMPROBANTES)
    End Sub

    Public ReadOnly Property CLIENTES() As CLIENTESDataTable
        Get
            Return Me.tableCLIENTES
        End Get
    End Property

    Public ReadOnly Property COMPROBANTES() As COMPROBANTESDataTable
        Get
            Return Me.tableCOMPROBANTES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_ventas_resumen_deuda = CType(MyBase.Clone(), DataSetListados_movimientos_ventas_resumen_deuda)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCLIENTES = CType(MyBase.Tables("CLIENTES"), CLIENTESDataTable)
        If Me.tableCLIENTES IsNot Nothing Then Me.tableCLIENTES.InitVars()
        Me.tableCOMPROBANTES = CType(MyBase.Tables("COMPROBANTES"), COMPROBANTESDataTable)
        If Me.tableCOMPROBANTES IsNot Nothing Then Me.tableCOMPROBANTES.InitVars()
    End Sub

    Partial Public Class CLIENTESDataTable
        Inherits Global.System.Data.TypedTableBase(Of CLIENTESRow)

        Private columnDESCRIPCION_TIPO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnSALDO_INICIAL As Global.System.Data.DataColumn
        Private columnSUM_OTROS_CREDITOS As Global.System.Data.DataColumn
        Private columnSUM_PAGADO As Global.System.Data.DataColumn
        Private columnSUM_PAGO_A_CUENTA_IMPUTADO As Global.System.Data.DataColumn
        Private columnSUM_SALDO As Global.System.Data.DataColumn
        Private columnSUM_TOTAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "CLIENTES"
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

        Public ReadOnly Property SALDO_INICIALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSALDO_INICIAL
            End Get
        End Property

        Public ReadOnly Property SUM_OTROS_CREDITOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_OTROS_CREDITOS
            End Get
        End Property

        Public ReadOnly Property SUM_PAGADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PAGADO
            End Get
        End Property

        Public ReadOnly Property SUM_PAGO_A_CUENTA_IMPUTADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PAGO_A_CUENTA_IMPUTADO
            End Get
        End Property

        Public ReadOnly Property SUM_SALDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_SALDO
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As CLIENTESRow
            Get
                Return CType(Me.Rows(index), CLIENTESRow)
            End Get
        End Property

        Public Sub AddCLIENTESRow(ByVal row As CLIENTESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCLIENTESRow() As CLIENTESRow
            Return CType(Me.NewRow(), CLIENTESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CLIENTESDataTable = CType(MyBase.Clone(), CLIENTESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CLIENTESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION_TIPO_DOCUMENTO = MyBase.Columns("DESCRIPCION_TIPO_DOCUMENTO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnNUMERO_DOCUMENTO = MyBase.Columns("NUMERO_DOCUMENTO")
            Me.columnSALDO_INICIAL = MyBase.Columns("SALDO_INICIAL")
            Me.columnSUM_OTROS_CREDITOS = MyBase.Columns("SUM_OTROS_CREDITOS")
            Me.columnSUM_PAGADO = MyBase.Columns("SUM_PAGADO")
            Me.columnSUM_PAGO_A_CUENTA_IMPUTADO = MyBase.Columns("SUM_PAGO_A_CUENTA_IMPUTADO")
            Me.columnSUM_SALDO = MyBase.Columns("SUM_SALDO")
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
            Me.columnSALDO_INICIAL = New Global.System.Data.DataColumn("SALDO_INICIAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSALDO_INICIAL)
            Me.columnSUM_OTROS_CREDITOS = New Global.System.Data.DataColumn("SUM_OTROS_CREDITOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_OTROS_CREDITOS)
            Me.columnSUM_PAGADO = New Global.System.Data.DataColumn("SUM_PAGADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PAGADO)
            Me.columnSUM_PAGO_A_CUENTA_IMPUTADO = New Global.System.Data.DataColumn("SUM_PAGO_A_CUENTA_IMPUTADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PAGO_A_CUENTA_IMPUTADO)
            Me.columnSUM_SALDO = New Global.System.Data.DataColumn("SUM_SALDO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_SALDO)
            Me.columnSUM_TOTAL = New Global.System.Data.DataColumn("SUM_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_TOTAL)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CLIENTESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CLIENTESRow)
        End Function
    End Class

    Partial Public Class CLIENTESRow
        Inherits Global.System.Data.DataRow

        Private tableCLIENTES As CLIENTESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCLIENTES = CType(Me.Table, CLIENTESDataTable)
        End Sub

        Public Property DESCRIPCION_TIPO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableCLIENTES.DESCRIPCION_TIPO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_DOCUMENTO' de la tabla 'CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCLIENTES.DESCRIPCION_TIPO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableCLIENTES.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCLIENTES.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCLIENTES.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCLIENTES.NUMEROColumn) = value
            End Set
        End Property

        Public Property NUMERO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableCLIENTES.NUMERO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DOCUMENTO' de la tabla 'CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCLIENTES.NUMERO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property SALDO_INICIAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCLIENTES.SALDO_INICIALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SALDO_INICIAL' de la tabla 'CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCLIENTES.SALDO_INICIALColumn) = value
            End Set
        End Property

        Public Property SUM_OTROS_CREDITOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCLIENTES.SUM_OTROS_CREDITOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_OTROS_CREDITOS' de la tabla 'CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCLIENTES.SUM_OTROS_CREDITOSColumn) = value
            End Set
        End Property

        Public Property SUM_PAGADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCLIENTES.SUM_PAGADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PAGADO' de la tabla 'CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCLIENTES.SUM_PAGADOColumn) = value
            End Set
        End Property

        Public Property SUM_PAGO_A_CUENTA_IMPUTADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCLIENTES.SUM_PAGO_A_CUENTA_IMPUTADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PAGO_A_CUENTA_IMPUTADO' de la tabla 'CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCLIENTES.SUM_PAGO_A_CUENTA_IMPUTADOColumn) = value
            End Set
        End Property

        Public Property SUM_SALDO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCLIENTES.SUM_SALDOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_SALDO' de la tabla 'CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCLIENTES.SUM_SALDOColumn) = value
            End Set
        End Property

        Public Property SUM_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCLIENTES.SUM_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_TOTAL' de la tabla 'CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCLIENTES.SUM_TOTALColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class COMPROBANTESDataTable
        Inherits Global.System.Data.TypedTableBase(Of COMPROBANTESRow)

        Private columnDESCRIPCION_CORTA_TIPO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnMONTO_OTROS_CREDITOS As Global.System.Data.DataColumn
        Private columnMONTO_PAGADO As Global.System.Data.DataColumn
        Private columnMONTO_PAGO_A_CUENTA_IMPUTADO As Global.System.Data.DataColumn
        Private columnMONTO_SALDO As Global.System.Data.DataColumn
        Private columnMONTO_TOTAL As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO_CLIENTE As Global.System.Data.DataColumn
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnNUMERO1 As Global.System.Data.DataColumn
        Private columnNUMERO2 As Global.System.Data.DataColumn
        Private columnNOMBRE_CLIENTE As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "COMPROBANTES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCION_CORTA_TIPO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property MONTO_OTROS_CREDITOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_OTROS_CREDITOS
            End Get
        End Property

        Public ReadOnly Property MONTO_PAGADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_PAGADO
            End Get
        End Property

        Public ReadOnly Property MONTO_PAGO_A_CUENTA_IMPUTADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_PAGO_A_CUENTA_IMPUTADO
            End Get
        End Property

        Public ReadOnly Property MONTO_SALDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_SALDO
            End Get
        End Property

        Public ReadOnly Property MONTO_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_TOTAL
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property

        Public ReadOnly Property NUMERO_CLIENTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CLIENTE
            End Get
        End Property

        Public ReadOnly Property REGISTRO_CUITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_CUIT
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As COMPROBANTESRow
            Get
                Return CType(Me.Rows(index), COMPROBANTESRow)
            End Get
        End Property

        Public Sub AddCOMPROBANTESRow(ByVal row As COMPROBANTESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOMPROBANTESRow() As COMPROBANTESRow
            Return CType(Me.NewRow(), COMPROBANTESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMPROBANTESDataTable = CType(MyBase.Clone(), COMPROBANTESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMPROBANTESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE = MyBase.Columns("DESCRIPCION_CORTA_TIPO_COMPROBANTE")
            Me.columnMONTO_OTROS_CREDITOS = MyBase.Columns("MONTO_OTROS_CREDITOS")
            Me.columnMONTO_PAGADO = MyBase.Columns("MONTO_PAGADO")
            Me.columnMONTO_PAGO_A_CUENTA_IMPUTADO = MyBase.Columns("MONTO_PAGO_A_CUENTA_IMPUTADO")
            Me.columnMONTO_SALDO = MyBase.Columns("MONTO_SALDO")
            Me.columnMONTO_TOTAL = MyBase.Columns("MONTO_TOTAL")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO_CLIENTE = MyBase.Columns("NUMERO_CLIENTE")
            Me.columnREGISTRO_CUIT = MyBase.Columns("REGISTRO_CUIT")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnNUMERO1 = MyBase.Columns("NUMERO1")
            Me.columnNUMERO2 = MyBase.Columns("NUMERO2")
            Me.columnNOMBRE_CLIENTE = MyBase.Columns("NOMBRE_CLIENTE")
            Me.columnDESCRIPCION_TIPO_DOCUMENTO = MyBase.Columns("DESCRIPCION_TIPO_DOCUMENTO")
            Me.columnNUMERO_DOCUMENTO = MyBase.Columns("NUMERO_DOCUMENTO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE = New Global.System.Data.DataColumn("DESCRIPCION_CORTA_TIPO_COMPROBANTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE)
            Me.columnMONTO_OTROS_CREDITOS = New Global.System.Data.DataColumn("MONTO_OTROS_CREDITOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_OTROS_CREDITOS)
            Me.columnMONTO_PAGADO = New Global.System.Data.DataColumn("MONTO_PAGADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_PAGADO)
            Me.columnMONTO_PAGO_A_CUENTA_IMPUTADO = New Global.System.Data.DataColumn("MONTO_PAGO_A_CUENTA_IMPUTADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_PAGO_A_CUENTA_IMPUTADO)
            Me.columnMONTO_SALDO = New Global.System.Data.DataColumn("MONTO_SALDO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_SALDO)
            Me.columnMONTO_TOTAL = New Global.System.Data.DataColumn("MONTO_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_TOTAL)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO_CLIENTE = New Global.System.Data.DataColumn("NUMERO_CLIENTE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CLIENTE)
            Me.columnREGISTRO_CUIT = New Global.System.Data.DataColumn("REGISTRO_CUIT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUIT)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnNUMERO1 = New Global.System.Data.DataColumn("NUMERO1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO1)
            Me.columnNUMERO2 = New Global.System.Data.DataColumn("NUMERO2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO2)
            Me.columnNOMBRE_CLIENTE = New Global.System.Data.DataColumn("NOMBRE_CLIENTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE_CLIENTE)
            Me.columnDESCRIPCION_TIPO_DOCUMENTO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_DOCUMENTO)
            Me.columnNUMERO_DOCUMENTO = New Global.System.Data.DataColumn("NUMERO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_DOCUMENTO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMPROBANTESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMPROBANTESRow)
        End Function
    End Class

    Partial Public Class COMPROBANTESRow
        Inherits Global.System.Data.DataRow

        Private tableCOMPROBANTES As COMPROBANTESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMPROBANTES = CType(Me.Table, COMPROBANTESDataTable)
        End Sub

        Public Property DESCRIPCION_CORTA_TIPO_COMPROBANTE() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.DESCRIPCION_CORTA_TIPO_COMPROBANTEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_CORTA_TIPO_COMPROBANTE' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPROBANTES.DESCRIPCION_CORTA_TIPO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property MONTO_OTROS_CREDITOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.MONTO_OTROS_CREDITOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_OTROS_CREDITOS' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPROBANTES.MONTO_OTROS_CREDITOSColumn) = value
            End Set
        End Property

        Public Property MONTO_PAGADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.MONTO_PAGADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_PAGADO' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPROBANTES.MONTO_PAGADOColumn) = value
            End Set
        End Property

        Public Property MONTO_PAGO_A_CUENTA_IMPUTADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.MONTO_PAGO_A_CUENTA_IMPUTADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_PAGO_A_CUENTA_IMPUTADO' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPROBANTES.MONTO_PAGO_A_CUENTA_IMPUTADOColumn) = value
            End Set
        End Property

        Public Property MONTO_SALDO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.MONTO_SALDOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_SALDO' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPROBANTES.MONTO_SALDOColumn) = value
            End Set
        End Property

        Public Property MONTO_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.MONTO_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_TOTAL' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPROBANTES.MONTO_TOTALColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPROBANTES.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO_CLIENTE() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.NUMERO_CLIENTEColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CLIENTE' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPROBANTES.NUMERO_CLIENTEColumn) = value
            End Set
        End Property

        Public Property REGISTRO_CUIT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.REGISTRO_CUITColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUIT' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPROBANTES.REGISTRO_CUITColumn) = value
            End Set
        End Property
    End Class
End Class
