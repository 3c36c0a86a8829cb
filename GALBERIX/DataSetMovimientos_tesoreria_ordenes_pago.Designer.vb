Partial Public Class DataSetMovimientos_tesoreria_ordenes_pago
    Inherits Global.System.Data.DataSet

    Private tableCOMPRAS_FACTURAS As COMPRAS_FACTURASDataTable
    Private tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA As ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTADataTable
    Private tableORDENES_PAGO_OTROS_CONCEPTOS As ORDENES_PAGO_OTROS_CONCEPTOSDataTable
    Private tableVENDEDOR_VENTAS_FACTURAS As VENDEDOR_VENTAS_FACTURASDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_tesoreria_ordenes_pago"
        Me.tableCOMPRAS_FACTURAS = New COMPRAS_FACTURASDataTable()
        MyBase.Tables.Add(Me.tableCOMPRAS_FACTURAS)
        Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA = New ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTADataTable()
        MyBase.Tables.Add(Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA)
        Me.tableORDENES_PAGO_OTROS_CONCEPTOS = New ORDENES_PAGO_OTROS_CONCEPTOSDataTable()
        MyBase.Tables.Add(Me.tableORDENES_PAGO_OTROS_CONCEPTOS)
        Me.tableVENDEDOR_VENTAS_FACTURAS = New VENDEDOR_VENTAS_FACTURASDataTable()
        MyBase.Tables.Add(Me.tableVENDEDOR_VENTAS_FACTURAS)
    End Sub

    Public ReadOnly Property COMPRAS_FACTURAS() As COMPRAS_FACTURASDataTable
        Get
            Return Me.tableCOMPRAS_FACTURAS
        End Get
    End Property

    Public ReadOnly Property ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA() As ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTADataTable
        Get
            Return Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA
        End Get
    End Property

    Public ReadOnly Property ORDENES_PAGO_OTROS_CONCEPTOS() As ORDENES_PAGO_OTROS_CONCEPTOSDataTable
        Get
            Return Me.tableORDENES_PAGO_OTROS_CONCEPTOS
        End Get
    End Property

    Public ReadOnly Property VENDEDOR_VENTAS_FACTURAS() As VENDEDOR_VENTAS_FACTURASDataTable
        Get
            Return Me.tableVENDEDOR_VENTAS_FACTURAS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_tesoreria_ordenes_pago = CType(MyBase.Clone(), DataSetMovimientos_tesoreria_ordenes_pago)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCOMPRAS_FACTURAS = CType(MyBase.Tables("COMPRAS_FACTURAS"), COMPRAS_FACTURASDataTable)
        If Me.tableCOMPRAS_FACTURAS IsNot Nothing Then Me.tableCOMPRAS_FACTURAS.InitVars()
        Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA = CType(MyBase.Tables("ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA"), ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTADataTable)
        If Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA IsNot Nothing Then Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.InitVars()
        Me.tableORDENES_PAGO_OTROS_CONCEPTOS = CType(MyBase.Tables("ORDENES_PAGO_OTROS_CONCEPTOS"), ORDENES_PAGO_OTROS_CONCEPTOSDataTable)
        If Me.tableORDENES_PAGO_OTROS_CONCEPTOS IsNot Nothing Then Me.tableORDENES_PAGO_OTROS_CONCEPTOS.InitVars()
        Me.tableVENDEDOR_VENTAS_FACTURAS = CType(MyBase.Tables("VENDEDOR_VENTAS_FACTURAS"), VENDEDOR_VENTAS_FACTURASDataTable)
        If Me.tableVENDEDOR_VENTAS_FACTURAS IsNot Nothing Then Me.tableVENDEDOR_VENTAS_FACTURAS.InitVars()
    End Sub

    Partial Public Class COMPRAS_FACTURASDataTable
        Inherits Global.System.Data.TypedTableBase(Of COMPRAS_FACTURASRow)

        Private columnCHECKED As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnDESCRIPCION_CORTA_TIPO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnIMPORTE As Global.System.Data.DataColumn
        Private columnNUMERO1 As Global.System.Data.DataColumn
        Private columnNUMERO2 As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnSALDO_FACTURA As Global.System.Data.DataColumn
        Private columnTIPO_COMPROBANTE As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "COMPRAS_FACTURAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CHECKEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHECKED
            End Get
        End Property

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

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE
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

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property SALDO_FACTURAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSALDO_FACTURA
            End Get
        End Property

        Public ReadOnly Property TIPO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As COMPRAS_FACTURASRow
            Get
                Return CType(Me.Rows(index), COMPRAS_FACTURASRow)
            End Get
        End Property

        Public Sub AddCOMPRAS_FACTURASRow(ByVal row As COMPRAS_FACTURASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOMPRAS_FACTURASRow() As COMPRAS_FACTURASRow
            Return CType(Me.NewRow(), COMPRAS_FACTURASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMPRAS_FACTURASDataTable = CType(MyBase.Clone(), COMPRAS_FACTURASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMPRAS_FACTURASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCHECKED = MyBase.Columns("CHECKED")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE = MyBase.Columns("DESCRIPCION_CORTA_TIPO_COMPROBANTE")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
            Me.columnNUMERO1 = MyBase.Columns("NUMERO1")
            Me.columnNUMERO2 = MyBase.Columns("NUMERO2")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnSALDO_FACTURA = MyBase.Columns("SALDO_FACTURA")
            Me.columnTIPO_COMPROBANTE = MyBase.Columns("TIPO_COMPROBANTE")
        End Sub

        Public Function FindByREGISTRO(ByVal REGISTRO As Integer) As COMPRAS_FACTURASRow
            Return CType(Me.Rows.Find(New Object() {REGISTRO}), COMPRAS_FACTURASRow)
        End Function

        Private Sub InitClass()
            Me.columnCHECKED = New Global.System.Data.DataColumn("CHECKED", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECKED)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE = New Global.System.Data.DataColumn("DESCRIPCION_CORTA_TIPO_COMPROBANTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
            Me.columnNUMERO1 = New Global.System.Data.DataColumn("NUMERO1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO1)
            Me.columnNUMERO2 = New Global.System.Data.DataColumn("NUMERO2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO2)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnSALDO_FACTURA = New Global.System.Data.DataColumn("SALDO_FACTURA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSALDO_FACTURA)
            Me.columnTIPO_COMPROBANTE = New Global.System.Data.DataColumn("TIPO_COMPROBANTE", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_COMPROBANTE)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnREGISTRO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMPRAS_FACTURASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMPRAS_FACTURASRow)
        End Function
    End Class

    Partial Public Class COMPRAS_FACTURASRow
        Inherits Global.System.Data.DataRow

        Private tableCOMPRAS_FACTURAS As COMPRAS_FACTURASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMPRAS_FACTURAS = CType(Me.Table, COMPRAS_FACTURASDataTable)
        End Sub

        Public Property CHECKED() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.CHECKEDColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHECKED' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableCOMPRAS_FACTURAS.CHECKEDColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPRAS_FACTURAS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_CORTA_TIPO_COMPROBANTE() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.DESCRIPCION_CORTA_TIPO_COMPROBANTEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_CORTA_TIPO_COMPROBANTE' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPRAS_FACTURAS.DESCRIPCION_CORTA_TIPO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCOMPRAS_FACTURAS.FECHAColumn) = value
            End Set
        End Property

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTEColumn) = value
            End Set
        End Property

        Public Property NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPRAS_FACTURAS.NUMERO1Column) = value
            End Set
        End Property

        Public Property NUMERO2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.NUMERO2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO2' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPRAS_FACTURAS.NUMERO2Column) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPRAS_FACTURAS.REGISTROColumn) = value
            End Set
        End Property

        Public Property SALDO_FACTURA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.SALDO_FACTURAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SALDO_FACTURA' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS_FACTURAS.SALDO_FACTURAColumn) = value
            End Set
        End Property

        Public Property TIPO_COMPROBANTE() As Short
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.TIPO_COMPROBANTEColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_COMPROBANTE' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCOMPRAS_FACTURAS.TIPO_COMPROBANTEColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow)

        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnIMPORTE As Global.System.Data.DataColumn
        Private columnNUMERO1 As Global.System.Data.DataColumn
        Private columnNUMERO2 As Global.System.Data.DataColumn
        Private columnREGISTRO_ORDEN_PAGO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE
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

        Public ReadOnly Property REGISTRO_ORDEN_PAGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_ORDEN_PAGO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow
            Get
                Return CType(Me.Rows(index), ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow)
            End Get
        End Property

        Public Sub AddORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow(ByVal row As ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow() As ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow
            Return CType(Me.NewRow(), ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTADataTable = CType(MyBase.Clone(), ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
            Me.columnNUMERO1 = MyBase.Columns("NUMERO1")
            Me.columnNUMERO2 = MyBase.Columns("NUMERO2")
            Me.columnREGISTRO_ORDEN_PAGO = MyBase.Columns("REGISTRO_ORDEN_PAGO")
        End Sub

        Public Function FindByREGISTRO_ORDEN_PAGO(ByVal REGISTRO_ORDEN_PAGO As Integer) As ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow
            Return CType(Me.Rows.Find(New Object() {REGISTRO_ORDEN_PAGO}), ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow)
        End Function

        Private Sub InitClass()
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
            Me.columnNUMERO1 = New Global.System.Data.DataColumn("NUMERO1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO1)
            Me.columnNUMERO2 = New Global.System.Data.DataColumn("NUMERO2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO2)
            Me.columnREGISTRO_ORDEN_PAGO = New Global.System.Data.DataColumn("REGISTRO_ORDEN_PAGO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_ORDEN_PAGO)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnREGISTRO_ORDEN_PAGO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow)
        End Function
    End Class

    Partial Public Class ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow
        Inherits Global.System.Data.DataRow

        Private tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA As ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA = CType(Me.Table, ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTADataTable)
        End Sub

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.FECHAColumn) = value
            End Set
        End Property

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.IMPORTEColumn) = value
            End Set
        End Property

        Public Property NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1' de la tabla 'ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.NUMERO1Column) = value
            End Set
        End Property

        Public Property NUMERO2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.NUMERO2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO2' de la tabla 'ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.NUMERO2Column) = value
            End Set
        End Property

        Public Property REGISTRO_ORDEN_PAGO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.REGISTRO_ORDEN_PAGOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_ORDEN_PAGO' de la tabla 'ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.REGISTRO_ORDEN_PAGOColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class ORDENES_PAGO_OTROS_CONCEPTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of ORDENES_PAGO_OTROS_CONCEPTOSRow)

        Private columnDETALLE As Global.System.Data.DataColumn
        Private columnIMPORTE As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ORDENES_PAGO_OTROS_CONCEPTOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DETALLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDETALLE
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ORDENES_PAGO_OTROS_CONCEPTOSRow
            Get
                Return CType(Me.Rows(index), ORDENES_PAGO_OTROS_CONCEPTOSRow)
            End Get
        End Property

        Public Sub AddORDENES_PAGO_OTROS_CONCEPTOSRow(ByVal row As ORDENES_PAGO_OTROS_CONCEPTOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewORDENES_PAGO_OTROS_CONCEPTOSRow() As ORDENES_PAGO_OTROS_CONCEPTOSRow
            Return CType(Me.NewRow(), ORDENES_PAGO_OTROS_CONCEPTOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ORDENES_PAGO_OTROS_CONCEPTOSDataTable = CType(MyBase.Clone(), ORDENES_PAGO_OTROS_CONCEPTOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ORDENES_PAGO_OTROS_CONCEPTOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDETALLE = MyBase.Columns("DETALLE")
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
        End Sub

        Public Function FindByRENGLON(ByVal RENGLON As Short) As ORDENES_PAGO_OTROS_CONCEPTOSRow
            Return CType(Me.Rows.Find(New Object() {RENGLON}), ORDENES_PAGO_OTROS_CONCEPTOSRow)
        End Function

        Private Sub InitClass()
            Me.columnDETALLE = New Global.System.Data.DataColumn("DETALLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDETALLE)
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnRENGLON}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ORDENES_PAGO_OTROS_CONCEPTOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ORDENES_PAGO_OTROS_CONCEPTOSRow)
        End Function
    End Class

    Partial Public Class ORDENES_PAGO_OTROS_CONCEPTOSRow
        Inherits Global.System.Data.DataRow

        Private tableORDENES_PAGO_OTROS_CONCEPTOS As ORDENES_PAGO_OTROS_CONCEPTOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableORDENES_PAGO_OTROS_CONCEPTOS = CType(Me.Table, ORDENES_PAGO_OTROS_CONCEPTOSDataTable)
        End Sub

        Public Property DETALLE() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_OTROS_CONCEPTOS.DETALLEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DETALLE' de la tabla 'ORDENES_PAGO_OTROS_CONCEPTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO_OTROS_CONCEPTOS.DETALLEColumn) = value
            End Set
        End Property

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_OTROS_CONCEPTOS.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'ORDENES_PAGO_OTROS_CONCEPTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableORDENES_PAGO_OTROS_CONCEPTOS.IMPORTEColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_OTROS_CONCEPTOS.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'ORDENES_PAGO_OTROS_CONCEPTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableORDENES_PAGO_OTROS_CONCEPTOS.RENGLONColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class VENDEDOR_VENTAS_FACTURASDataTable
        Inherits Global.System.Data.TypedTableBase(Of VENDEDOR_VENTAS_FACTURASRow)

        Private columnIMPORTE As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "VENDEDOR_VENTAS_FACTURAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property IMPORTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As VENDEDOR_VENTAS_FACTURASRow
            Get
                Return CType(Me.Rows(index), VENDEDOR_VENTAS_FACTURASRow)
            End Get
        End Property

        Public Sub AddVENDEDOR_VENTAS_FACTURASRow(ByVal row As VENDEDOR_VENTAS_FACTURASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewVENDEDOR_VENTAS_FACTURASRow() As VENDEDOR_VENTAS_FACTURASRow
            Return CType(Me.NewRow(), VENDEDOR_VENTAS_FACTURASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VENDEDOR_VENTAS_FACTURASDataTable = CType(MyBase.Clone(), VENDEDOR_VENTAS_FACTURASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VENDEDOR_VENTAS_FACTURASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
        End Sub

        Private Sub InitClass()
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VENDEDOR_VENTAS_FACTURASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VENDEDOR_VENTAS_FACTURASRow)
        End Function
    End Class

    Partial Public Class VENDEDOR_VENTAS_FACTURASRow
        Inherits Global.System.Data.DataRow

        Private tableVENDEDOR_VENTAS_FACTURAS As VENDEDOR_VENTAS_FACTURASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVENDEDOR_VENTAS_FACTURAS = CType(Me.Table, VENDEDOR_VENTAS_FACTURASDataTable)
        End Sub

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableVENDEDOR_VENTAS_FACTURAS.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'VENDEDOR_VENTAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableVENDEDOR_VENTAS_FACTURAS.IMPORTEColumn) = value
            End Set
        End Property
    End Class
End Class
