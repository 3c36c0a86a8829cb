Partial Public Class DataSetListados_movimientos_compras_resumen_deuda
    Inherits Global.System.Data.DataSet

    Private tableCOMPROBANTES As COMPROBANTESDataTable
    Private tablePROVEEDORES As PROVEEDORESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_compras_resumen_deuda"
        Me.tableCOMPROBANTES = New COMPROBANTESDataTable()
        MyBase.Tables.Add(Me.tableCOMPROBANTES)
        Me.tablePROVEEDORES = New PROVEEDORESDataTable()
        MyBase.Tables.Add(Me.tablePROVEEDORES)
    End Sub

    Public ReadOnly Property COMPROBANTES() As COMPROBANTESDataTable
        Get
            Return Me.tableCOMPROBANTES
        End Get
    End Property

    Public ReadOnly Property PROVEEDORES() As PROVEEDORESDataTable
        Get
            Return Me.tablePROVEEDORES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_compras_resumen_deuda = CType(MyBase.Clone(), DataSetListados_movimientos_compras_resumen_deuda)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCOMPROBANTES = CType(MyBase.Tables("COMPROBANTES"), COMPROBANTESDataTable)
        If Me.tableCOMPROBANTES IsNot Nothing Then Me.tableCOMPROBANTES.InitVars()
        Me.tablePROVEEDORES = CType(MyBase.Tables("PROVEEDORES"), PROVEEDORESDataTable)
        If Me.tablePROVEEDORES IsNot Nothing Then Me.tablePROVEEDORES.InitVars()
    End Sub

    Partial Public Class COMPROBANTESDataTable
        Inherits Global.System.Data.TypedTableBase(Of COMPROBANTESRow)

        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnDESCRIPCION_CORTA_TIPO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnFECHA_CONTABLE As Global.System.Data.DataColumn
        Private columnF_ALTA As Global.System.Data.DataColumn
        Private columnIMPORTE_OTROS_CREDITOS As Global.System.Data.DataColumn
        Private columnIMPORTE_PAGADO As Global.System.Data.DataColumn
        Private columnIMPORTE_PAGO_A_CUENTA_IMPUTADO As Global.System.Data.DataColumn
        Private columnIMPORTE_SALDO As Global.System.Data.DataColumn
        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnLETRA As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO1 As Global.System.Data.DataColumn
        Private columnNUMERO2 As Global.System.Data.DataColumn
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnNUMERO_PROVEEDOR As Global.System.Data.DataColumn
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "COMPROBANTES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_CORTA_TIPO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property FECHA_CONTABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_CONTABLE
            End Get
        End Property

        Public ReadOnly Property F_ALTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF_ALTA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_OTROS_CREDITOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_OTROS_CREDITOS
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PAGADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PAGADO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PAGO_A_CUENTA_IMPUTADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PAGO_A_CUENTA_IMPUTADO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_SALDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_SALDO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property LETRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLETRA
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property

        Public ReadOnly Property NUMERO1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO1
            End Get
        End Property

        Public ReadOnly Property NUMERO2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO2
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
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE = MyBase.Columns("DESCRIPCION_CORTA_TIPO_COMPROBANTE")
            Me.columnDESCRIPCION_TIPO_DOCUMENTO = MyBase.Columns("DESCRIPCION_TIPO_DOCUMENTO")
            Me.columnFECHA_CONTABLE = MyBase.Columns("FECHA_CONTABLE")
            Me.columnF_ALTA = MyBase.Columns("F_ALTA")
            Me.columnIMPORTE_OTROS_CREDITOS = MyBase.Columns("IMPORTE_OTROS_CREDITOS")
            Me.columnIMPORTE_PAGADO = MyBase.Columns("IMPORTE_PAGADO")
            Me.columnIMPORTE_PAGO_A_CUENTA_IMPUTADO = MyBase.Columns("IMPORTE_PAGO_A_CUENTA_IMPUTADO")
            Me.columnIMPORTE_SALDO = MyBase.Columns("IMPORTE_SALDO")
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
            Me.columnLETRA = MyBase.Columns("LETRA")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO1 = MyBase.Columns("NUMERO1")
            Me.columnNUMERO2 = MyBase.Columns("NUMERO2")
            Me.columnNUMERO_DOCUMENTO = MyBase.Columns("NUMERO_DOCUMENTO")
            Me.columnNUMERO_PROVEEDOR = MyBase.Columns("NUMERO_PROVEEDOR")
            Me.columnREGISTRO_CUIT = MyBase.Columns("REGISTRO_CUIT")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE = New Global.System.Data.DataColumn("DESCRIPCION_CORTA_TIPO_COMPROBANTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE)
            Me.columnDESCRIPCION_TIPO_DOCUMENTO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_DOCUMENTO)
            Me.columnFECHA_CONTABLE = New Global.System.Data.DataColumn("FECHA_CONTABLE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_CONTABLE)
            Me.columnF_ALTA = New Global.System.Data.DataColumn("F_ALTA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF_ALTA)
            Me.columnIMPORTE_OTROS_CREDITOS = New Global.System.Data.DataColumn("IMPORTE_OTROS_CREDITOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_OTROS_CREDITOS)
            Me.columnIMPORTE_PAGADO = New Global.System.Data.DataColumn("IMPORTE_PAGADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_PAGADO)
            Me.columnIMPORTE_PAGO_A_CUENTA_IMPUTADO = New Global.System.Data.DataColumn("IMPORTE_PAGO_A_CUENTA_IMPUTADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_PAGO_A_CUENTA_IMPUTADO)
            Me.columnIMPORTE_SALDO = New Global.System.Data.DataColumn("IMPORTE_SALDO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_SALDO)
            Me.columnIMPORTE_TOTAL = New Global.System.Data.DataColumn("IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL)
            Me.columnLETRA = New Global.System.Data.DataColumn("LETRA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLETRA)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO1 = New Global.System.Data.DataColumn("NUMERO1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO1)
            Me.columnNUMERO2 = New Global.System.Data.DataColumn("NUMERO2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO2)
            Me.columnNUMERO_DOCUMENTO = New Global.System.Data.DataColumn("NUMERO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_DOCUMENTO)
            Me.columnNUMERO_PROVEEDOR = New Global.System.Data.DataColumn("NUMERO_PROVEEDOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_PROVEEDOR)
            Me.columnREGISTRO_CUIT = New Global.System.Data.DataColumn("REGISTRO_CUIT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUIT)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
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

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPROBANTES.DESCRIPCIONColumn) = value
            End Set
        End Property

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

        Public Property DESCRIPCION_TIPO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.DESCRIPCION_TIPO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_DOCUMENTO' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPROBANTES.DESCRIPCION_TIPO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property FECHA_CONTABLE() As Date
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.FECHA_CONTABLEColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_CONTABLE' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCOMPROBANTES.FECHA_CONTABLEColumn) = value
            End Set
        End Property

        Public Property F_ALTA() As Date
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.F_ALTAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F_ALTA' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCOMPROBANTES.F_ALTAColumn) = value
            End Set
        End Property

        Public Property IMPORTE_OTROS_CREDITOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.IMPORTE_OTROS_CREDITOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_OTROS_CREDITOS' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPROBANTES.IMPORTE_OTROS_CREDITOSColumn) = value
            End Set
        End Property

        Public Property IMPORTE_PAGADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.IMPORTE_PAGADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PAGADO' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPROBANTES.IMPORTE_PAGADOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_PAGO_A_CUENTA_IMPUTADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.IMPORTE_PAGO_A_CUENTA_IMPUTADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PAGO_A_CUENTA_IMPUTADO' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPROBANTES.IMPORTE_PAGO_A_CUENTA_IMPUTADOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_SALDO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.IMPORTE_SALDOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_SALDO' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPROBANTES.IMPORTE_SALDOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPROBANTES.IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property LETRA() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.LETRAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LETRA' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPROBANTES.LETRAColumn) = value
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

        Public Property NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPROBANTES.NUMERO1Column) = value
            End Set
        End Property

        Public Property NUMERO2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.NUMERO2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO2' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPROBANTES.NUMERO2Column) = value
            End Set
        End Property

        Public Property NUMERO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.NUMERO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DOCUMENTO' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPROBANTES.NUMERO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property NUMERO_PROVEEDOR() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.NUMERO_PROVEEDORColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_PROVEEDOR' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPROBANTES.NUMERO_PROVEEDORColumn) = value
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

    Partial Public Class PROVEEDORESDataTable
        Inherits Global.System.Data.TypedTableBase(Of PROVEEDORESRow)

        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnSALDO_INICIAL As Global.System.Data.DataColumn
        Private columnSUM_OTROS_CREDITOS As Global.System.Data.DataColumn
        Private columnSUM_PAGADO As Global.System.Data.DataColumn
        Private columnSUM_PAGO_A_CUENTA_IMPUTADO As Global.System.Data.DataColumn
        Private columnSUM_SALDO As Global.System.Data.DataColumn
        Private columnSUM_TOTAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "PROVEEDORES"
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
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnSALDO_INICIAL = MyBase.Columns("SALDO_INICIAL")
            Me.columnSUM_OTROS_CREDITOS = MyBase.Columns("SUM_OTROS_CREDITOS")
            Me.columnSUM_PAGADO = MyBase.Columns("SUM_PAGADO")
            Me.columnSUM_PAGO_A_CUENTA_IMPUTADO = MyBase.Columns("SUM_PAGO_A_CUENTA_IMPUTADO")
            Me.columnSUM_SALDO = MyBase.Columns("SUM_SALDO")
            Me.columnSUM_TOTAL = MyBase.Columns("SUM_TOTAL")
        End Sub

        Public Function FindByNUMERO(ByVal NUMERO As String) As PROVEEDORESRow
            Return CType(Me.Rows.Find(New Object() {NUMERO}), PROVEEDORESRow)
        End Function

        Private Sub InitClass()
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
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
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnNUMERO}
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

        Public Property NUMERO() As String
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.NUMEROColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePROVEEDORES.NUMEROColumn) = value
            End Set
        End Property

        Public Property SALDO_INICIAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.SALDO_INICIALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SALDO_INICIAL' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePROVEEDORES.SALDO_INICIALColumn) = value
            End Set
        End Property

        Public Property SUM_OTROS_CREDITOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.SUM_OTROS_CREDITOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_OTROS_CREDITOS' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePROVEEDORES.SUM_OTROS_CREDITOSColumn) = value
            End Set
        End Property

        Public Property SUM_PAGADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.SUM_PAGADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PAGADO' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePROVEEDORES.SUM_PAGADOColumn) = value
            End Set
        End Property

        Public Property SUM_PAGO_A_CUENTA_IMPUTADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.SUM_PAGO_A_CUENTA_IMPUTADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PAGO_A_CUENTA_IMPUTADO' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePROVEEDORES.SUM_PAGO_A_CUENTA_IMPUTADOColumn) = value
            End Set
        End Property

        Public Property SUM_SALDO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.SUM_SALDOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_SALDO' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePROVEEDORES.SUM_SALDOColumn) = value
            End Set
        End Property

        Public Property SUM_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePROVEEDORES.SUM_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_TOTAL' de la tabla 'PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePROVEEDORES.SUM_TOTALColumn) = value
            End Set
        End Property
    End Class
End Class
