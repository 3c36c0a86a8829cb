Partial Public Class DataSetMovimientos_compras_ordenes_pago_cuadrillero
    Inherits Global.System.Data.DataSet

    Private tableDATAGRID_TIQUES_BASCULA As DATAGRID_TIQUES_BASCULADataTable
    Private tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA As ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTADataTable
    Private tableORDENES_PAGO_OTROS_CONCEPTOS As ORDENES_PAGO_OTROS_CONCEPTOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_compras_ordenes_pago_cuadrillero"
        Me.tableDATAGRID_TIQUES_BASCULA = New DATAGRID_TIQUES_BASCULADataTable()
        MyBase.Tables.Add(Me.tableDATAGRID_TIQUES_BASCULA)
        Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA = New ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTADataTable()
        MyBase.Tables.Add(Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA)
        Me.tableORDENES_PAGO_OTROS_CONCEPTOS = New ORDENES_PAGO_OTROS_CONCEPTOSDataTable()
        MyBase.Tables.Add(Me.tableORDENES_PAGO_OTROS_CONCEPTOS)
    End Sub

    Public ReadOnly Property DATAGRID_TIQUES_BASCULA() As DATAGRID_TIQUES_BASCULADataTable
        Get
            Return Me.tableDATAGRID_TIQUES_BASCULA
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

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_compras_ordenes_pago_cuadrillero = CType(MyBase.Clone(), DataSetMovimientos_compras_ordenes_pago_cuadrillero)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableDATAGRID_TIQUES_BASCULA = CType(MyBase.Tables("DATAGRID_TIQUES_BASCULA"), DATAGRID_TIQUES_BASCULADataTable)
        If Me.tableDATAGRID_TIQUES_BASCULA IsNot Nothing Then Me.tableDATAGRID_TIQUES_BASCULA.InitVars()
        Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA = CType(MyBase.Tables("ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA"), ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTADataTable)
        If Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA IsNot Nothing Then Me.tableORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.InitVars()
        Me.tableORDENES_PAGO_OTROS_CONCEPTOS = CType(MyBase.Tables("ORDENES_PAGO_OTROS_CONCEPTOS"), ORDENES_PAGO_OTROS_CONCEPTOSDataTable)
        If Me.tableORDENES_PAGO_OTROS_CONCEPTOS IsNot Nothing Then Me.tableORDENES_PAGO_OTROS_CONCEPTOS.InitVars()
    End Sub

    Partial Public Class DATAGRID_TIQUES_BASCULADataTable
        Inherits Global.System.Data.TypedTableBase(Of DATAGRID_TIQUES_BASCULARow)

        Private columnCHECKED As Global.System.Data.DataColumn
        Private columnCODIGO_MATERIA_PRIMA As Global.System.Data.DataColumn
        Private columnDESCRIPCION_MATERIA_PRIMA As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnFECHA_VENCE_COSTO_CUADRILLERO As Global.System.Data.DataColumn
        Private columnIMPORTE As Global.System.Data.DataColumn
        Private columnNUMERO_BASCULA As Global.System.Data.DataColumn
        Private columnNUMERO_TIQUE As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnOBSERVACIONES As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "DATAGRID_TIQUES_BASCULA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CHECKEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHECKED
            End Get
        End Property

        Public ReadOnly Property CODIGO_MATERIA_PRIMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_MATERIA_PRIMA
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_MATERIA_PRIMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_MATERIA_PRIMA
            End Get
        End Property

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property FECHA_VENCE_COSTO_CUADRILLEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_VENCE_COSTO_CUADRILLERO
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE
            End Get
        End Property

        Public ReadOnly Property NUMERO_BASCULAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_BASCULA
            End Get
        End Property

        Public ReadOnly Property NUMERO_TIQUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_TIQUE
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As DATAGRID_TIQUES_BASCULARow
            Get
                Return CType(Me.Rows(index), DATAGRID_TIQUES_BASCULARow)
            End Get
        End Property

        Public Sub AddDATAGRID_TIQUES_BASCULARow(ByVal row As DATAGRID_TIQUES_BASCULARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewDATAGRID_TIQUES_BASCULARow() As DATAGRID_TIQUES_BASCULARow
            Return CType(Me.NewRow(), DATAGRID_TIQUES_BASCULARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DATAGRID_TIQUES_BASCULADataTable = CType(MyBase.Clone(), DATAGRID_TIQUES_BASCULADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DATAGRID_TIQUES_BASCULADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCHECKED = MyBase.Columns("CHECKED")
            Me.columnCODIGO_MATERIA_PRIMA = MyBase.Columns("CODIGO_MATERIA_PRIMA")
            Me.columnDESCRIPCION_MATERIA_PRIMA = MyBase.Columns("DESCRIPCION_MATERIA_PRIMA")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnFECHA_VENCE_COSTO_CUADRILLERO = MyBase.Columns("FECHA_VENCE_COSTO_CUADRILLERO")
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
            Me.columnNUMERO_BASCULA = MyBase.Columns("NUMERO_BASCULA")
            Me.columnNUMERO_TIQUE = MyBase.Columns("NUMERO_TIQUE")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnOBSERVACIONES = MyBase.Columns("OBSERVACIONES")
        End Sub

        Public Function FindByREGISTRO(ByVal REGISTRO As Integer) As DATAGRID_TIQUES_BASCULARow
            Return CType(Me.Rows.Find(New Object() {REGISTRO}), DATAGRID_TIQUES_BASCULARow)
        End Function

        Private Sub InitClass()
            Me.columnCHECKED = New Global.System.Data.DataColumn("CHECKED", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECKED)
            Me.columnCODIGO_MATERIA_PRIMA = New Global.System.Data.DataColumn("CODIGO_MATERIA_PRIMA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_MATERIA_PRIMA)
            Me.columnDESCRIPCION_MATERIA_PRIMA = New Global.System.Data.DataColumn("DESCRIPCION_MATERIA_PRIMA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_MATERIA_PRIMA)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnFECHA_VENCE_COSTO_CUADRILLERO = New Global.System.Data.DataColumn("FECHA_VENCE_COSTO_CUADRILLERO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_VENCE_COSTO_CUADRILLERO)
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
            Me.columnNUMERO_BASCULA = New Global.System.Data.DataColumn("NUMERO_BASCULA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_BASCULA)
            Me.columnNUMERO_TIQUE = New Global.System.Data.DataColumn("NUMERO_TIQUE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_TIQUE)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnREGISTRO}
            Me.columnOBSERVACIONES = New Global.System.Data.DataColumn("OBSERVACIONES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBSERVACIONES)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DATAGRID_TIQUES_BASCULARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DATAGRID_TIQUES_BASCULARow)
        End Function
    End Class

    Partial Public Class DATAGRID_TIQUES_BASCULARow
        Inherits Global.System.Data.DataRow

        Private tableDATAGRID_TIQUES_BASCULA As DATAGRID_TIQUES_BASCULADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDATAGRID_TIQUES_BASCULA = CType(Me.Table, DATAGRID_TIQUES_BASCULADataTable)
        End Sub

        Public Property CHECKED() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.CHECKEDColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHECKED' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.CHECKEDColumn) = value
            End Set
        End Property

        Public Property CODIGO_MATERIA_PRIMA() As String
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.CODIGO_MATERIA_PRIMAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_MATERIA_PRIMA' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.CODIGO_MATERIA_PRIMAColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_MATERIA_PRIMA() As String
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.DESCRIPCION_MATERIA_PRIMAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_MATERIA_PRIMA' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.DESCRIPCION_MATERIA_PRIMAColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.FECHAColumn) = value
            End Set
        End Property

        Public Property FECHA_VENCE_COSTO_CUADRILLERO() As Date
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.FECHA_VENCE_COSTO_CUADRILLEROColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_VENCE_COSTO_CUADRILLERO' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.FECHA_VENCE_COSTO_CUADRILLEROColumn) = value
            End Set
        End Property

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.IMPORTEColumn) = value
            End Set
        End Property

        Public Property NUMERO_BASCULA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.NUMERO_BASCULAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_BASCULA' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.NUMERO_BASCULAColumn) = value
            End Set
        End Property

        Public Property NUMERO_TIQUE() As Integer
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.NUMERO_TIQUEColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_TIQUE' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.NUMERO_TIQUEColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.REGISTROColumn) = value
            End Set
        End Property

        Public Function IsIMPORTENull() As Boolean
            Return Me.IsNull(Me.tableDATAGRID_TIQUES_BASCULA.IMPORTEColumn)
        End Function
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
End Class
