Partial Public Class DataSetMovimientos_ventas_recibos
    Private tableRECIBOS_FACTURAS As RECIBOS_FACTURASDataTable
    Private tableRECIBOS_VALES_COMPRA As RECIBOS_VALES_COMPRADataTable
    Private tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable
    Private tableRECIBOS_OTROS_CONCEPTOS As RECIBOS_OTROS_CONCEPTOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_ventas_recibos"
        Me.tableRECIBOS_FACTURAS = New RECIBOS_FACTURASDataTable()
        MyBase.Tables.Add(Me.tableRECIBOS_FACTURAS)
        Me.tableRECIBOS_VALES_COMPRA = New RECIBOS_VALES_COMPRADataTable()
        MyBase.Tables.Add(Me.tableRECIBOS_VALES_COMPRA)
        Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA = New RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable()
        MyBase.Tables.Add(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA)
        Me.tableRECIBOS_OTROS_CONCEPTOS = New RECIBOS_OTROS_CONCEPTOSDataTable()
        MyBase.Tables.Add(Me.tableRECIBOS_OTROS_CONCEPTOS)
    End Sub

    Public ReadOnly Property RECIBOS_FACTURAS() As RECIBOS_FACTURASDataTable
        Get
            Return Me.tableRECIBOS_FACTURAS
        End Get
    End Property

    Public ReadOnly Property RECIBOS_VALES_COMPRA() As RECIBOS_VALES_COMPRADataTable
        Get
            Return Me.tableRECIBOS_VALES_COMPRA
        End Get
    End Property

    Public ReadOnly Property RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA() As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable
        Get
            Return Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA
        End Get
    End Property

    Public ReadOnly Property RECIBOS_OTROS_CONCEPTOS() As RECIBOS_OTROS_CONCEPTOSDataTable
        Get
            Return Me.tableRECIBOS_OTROS_CONCEPTOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_ventas_recibos = CType(MyBase.Clone(), DataSetMovimientos_ventas_recibos)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableRECIBOS_FACTURAS = CType(MyBase.Tables("RECIBOS_FACTURAS"), RECIBOS_FACTURASDataTable)
        If Me.tableRECIBOS_FACTURAS IsNot Nothing Then Me.tableRECIBOS_FACTURAS.InitVars()
        Me.tableRECIBOS_VALES_COMPRA = CType(MyBase.Tables("RECIBOS_VALES_COMPRA"), RECIBOS_VALES_COMPRADataTable)
        If Me.tableRECIBOS_VALES_COMPRA IsNot Nothing Then Me.tableRECIBOS_VALES_COMPRA.InitVars()
        Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA = CType(MyBase.Tables("RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA"), RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable)
        If Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA IsNot Nothing Then Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.InitVars()
        Me.tableRECIBOS_OTROS_CONCEPTOS = CType(MyBase.Tables("RECIBOS_OTROS_CONCEPTOS"), RECIBOS_OTROS_CONCEPTOSDataTable)
        If Me.tableRECIBOS_OTROS_CONCEPTOS IsNot Nothing Then Me.tableRECIBOS_OTROS_CONCEPTOS.InitVars()
    End Sub

    Partial Public Class RECIBOS_FACTURASDataTable

        Public Sub New()
            MyBase.New()
            Me.TableName = "RECIBOS_FACTURAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property NUMERO_LOCAL_FACTURAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_LOCAL_FACTURA
            End Get
        End Property

        Public ReadOnly Property REGISTRO_FACTURAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_FACTURA
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
            End Get
        End Property

        Public ReadOnly Property TIPO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_CORTA_TIPO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE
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

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property TIPO_MONEDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_MONEDA
            End Get
        End Property

        Public ReadOnly Property SIGNO_MONEDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSIGNO_MONEDA
            End Get
        End Property

        Public ReadOnly Property COTIZACION_MONEDA_FACTURAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOTIZACION_MONEDA_FACTURA
            End Get
        End Property

        Public ReadOnly Property COTIZACION_MONEDA_RECIBOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOTIZACION_MONEDA_RECIBO
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PESOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PESOS
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property SALDO_FACTURAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSALDO_FACTURA
            End Get
        End Property

        Public ReadOnly Property CLAVE_UNICAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCLAVE_UNICA
            End Get
        End Property

        Public ReadOnly Property NUMERO_UNIDAD_NEGOCIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_UNIDAD_NEGOCIO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_DIFERENCIA_CAMBIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_DIFERENCIA_CAMBIO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RECIBOS_FACTURASRow
            Get
                Return CType(Me.Rows(index), RECIBOS_FACTURASRow)
            End Get
        End Property
    End Class

    Partial Public Class RECIBOS_FACTURASRow
        Inherits Global.System.Data.DataRow
        Private tableRECIBOS_FACTURAS As RECIBOS_FACTURASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRECIBOS_FACTURAS = CType(Me.Table, RECIBOS_FACTURASDataTable)
        End Sub

        Public Property NUMERO_LOCAL_FACTURA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.NUMERO_LOCAL_FACTURAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL_FACTURA' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableRECIBOS_FACTURAS.NUMERO_LOCAL_FACTURAColumn) = value
            End Set
        End Property

        Public Property REGISTRO_FACTURA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.REGISTRO_FACTURAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_FACTURA' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS_FACTURAS.REGISTRO_FACTURAColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableRECIBOS_FACTURAS.RENGLONColumn) = value
            End Set
        End Property

        Public Property TIPO_COMPROBANTE() As Short
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.TIPO_COMPROBANTEColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_COMPROBANTE' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableRECIBOS_FACTURAS.TIPO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_CORTA_TIPO_COMPROBANTE() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.DESCRIPCION_CORTA_TIPO_COMPROBANTEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_CORTA_TIPO_COMPROBANTE' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS_FACTURAS.DESCRIPCION_CORTA_TIPO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS_FACTURAS.NUMERO1Column) = value
            End Set
        End Property

        Public Property NUMERO2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.NUMERO2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO2' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS_FACTURAS.NUMERO2Column) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableRECIBOS_FACTURAS.FECHAColumn) = value
            End Set
        End Property

        Public Property TIPO_MONEDA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.TIPO_MONEDAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_MONEDA' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableRECIBOS_FACTURAS.TIPO_MONEDAColumn) = value
            End Set
        End Property

        Public Property SIGNO_MONEDA() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.SIGNO_MONEDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SIGNO_MONEDA' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS_FACTURAS.SIGNO_MONEDAColumn) = value
            End Set
        End Property

        Public Property COTIZACION_MONEDA_FACTURA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.COTIZACION_MONEDA_FACTURAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COTIZACION_MONEDA_FACTURA' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS_FACTURAS.COTIZACION_MONEDA_FACTURAColumn) = value
            End Set
        End Property

        Public Property COTIZACION_MONEDA_RECIBO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.COTIZACION_MONEDA_RECIBOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COTIZACION_MONEDA_RECIBO' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS_FACTURAS.COTIZACION_MONEDA_RECIBOColumn) = value
            End Set
        End Property

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS_FACTURAS.IMPORTEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_PESOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.IMPORTE_PESOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PESOS' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS_FACTURAS.IMPORTE_PESOSColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS_FACTURAS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property SALDO_FACTURA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.SALDO_FACTURAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SALDO_FACTURA' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS_FACTURAS.SALDO_FACTURAColumn) = value
            End Set
        End Property

        Public Property CLAVE_UNICA() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.CLAVE_UNICAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CLAVE_UNICA' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS_FACTURAS.CLAVE_UNICAColumn) = value
            End Set
        End Property

        Public Property NUMERO_UNIDAD_NEGOCIO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.NUMERO_UNIDAD_NEGOCIOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_UNIDAD_NEGOCIO' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableRECIBOS_FACTURAS.NUMERO_UNIDAD_NEGOCIOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_DIFERENCIA_CAMBIO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_FACTURAS.IMPORTE_DIFERENCIA_CAMBIOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_DIFERENCIA_CAMBIO' de la tabla 'RECIBOS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS_FACTURAS.IMPORTE_DIFERENCIA_CAMBIOColumn) = value
            End Set
        End Property
    End Class

    Public Class VENTAS_RECIBOS_FACTURASRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As RECIBOS_FACTURASRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As RECIBOS_FACTURASRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As RECIBOS_FACTURASRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Delegate Sub VENTAS_RECIBOS_FACTURASRowChangeEventHandler(ByVal sender As Object, ByVal e As VENTAS_RECIBOS_FACTURASRowChangeEvent)

    Partial Public Class RECIBOS_VALES_COMPRADataTable
        Inherits Global.System.Data.TypedTableBase(Of RECIBOS_VALES_COMPRARow)
        Private columnCHECKED As Global.System.Data.DataColumn
        Private columnIMPORTE As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnSERIE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnOBSERVACIONES As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnIMPORTE_SALDO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "RECIBOS_VALES_COMPRA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CHECKEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHECKED
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property SERIEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSERIE
            End Get
        End Property

        Public ReadOnly Property NUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO
            End Get
        End Property

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property OBSERVACIONESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBSERVACIONES
            End Get
        End Property

        Public ReadOnly Property IMPORTE_SALDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_SALDO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RECIBOS_VALES_COMPRARow
            Get
                Return CType(Me.Rows(index), RECIBOS_VALES_COMPRARow)
            End Get
        End Property

        Public Sub AddRECIBOS_VALES_COMPRARow(ByVal row As RECIBOS_VALES_COMPRARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRECIBOS_VALES_COMPRARow() As RECIBOS_VALES_COMPRARow
            Return CType(Me.NewRow(), RECIBOS_VALES_COMPRARow)
        End Function

        Public Sub RemoveRECIBOS_VALES_COMPRARow(ByVal row As RECIBOS_VALES_COMPRARow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RECIBOS_VALES_COMPRADataTable = CType(MyBase.Clone(), RECIBOS_VALES_COMPRADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RECIBOS_VALES_COMPRADataTable()
        End Function

        Public Function FindByREGISTRO(ByVal REGISTRO As Integer) As RECIBOS_VALES_COMPRARow
            Return CType(Me.Rows.Find(New Object() {REGISTRO}), RECIBOS_VALES_COMPRARow)
        End Function

        Friend Sub InitVars()
            Me.columnCHECKED = MyBase.Columns("CHECKED")
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnSERIE = MyBase.Columns("SERIE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnOBSERVACIONES = MyBase.Columns("OBSERVACIONES")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnIMPORTE_SALDO = MyBase.Columns("IMPORTE_SALDO")
        End Sub

        Private Sub InitClass()
            Me.columnCHECKED = New Global.System.Data.DataColumn("CHECKED", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECKED)
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnSERIE = New Global.System.Data.DataColumn("SERIE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSERIE)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnOBSERVACIONES = New Global.System.Data.DataColumn("OBSERVACIONES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBSERVACIONES)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), "OBSERVACIONES", Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnIMPORTE_SALDO = New Global.System.Data.DataColumn("IMPORTE_SALDO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_SALDO)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnREGISTRO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RECIBOS_VALES_COMPRARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RECIBOS_VALES_COMPRARow)
        End Function
    End Class

    Partial Public Class RECIBOS_VALES_COMPRARow
        Inherits Global.System.Data.DataRow
        Private tableRECIBOS_VALES_COMPRA As RECIBOS_VALES_COMPRADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRECIBOS_VALES_COMPRA = CType(Me.Table, RECIBOS_VALES_COMPRADataTable)
        End Sub

        Public Property CHECKED() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_VALES_COMPRA.CHECKEDColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHECKED' de la tabla 'RECIBOS_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableRECIBOS_VALES_COMPRA.CHECKEDColumn) = value
            End Set
        End Property

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_VALES_COMPRA.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'RECIBOS_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS_VALES_COMPRA.IMPORTEColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_VALES_COMPRA.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'RECIBOS_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS_VALES_COMPRA.REGISTROColumn) = value
            End Set
        End Property

        Public Property SERIE() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_VALES_COMPRA.SERIEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SERIE' de la tabla 'RECIBOS_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS_VALES_COMPRA.SERIEColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_VALES_COMPRA.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'RECIBOS_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS_VALES_COMPRA.NUMEROColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_VALES_COMPRA.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'RECIBOS_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableRECIBOS_VALES_COMPRA.FECHAColumn) = value
            End Set
        End Property

        Public Property OBSERVACIONES() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_VALES_COMPRA.OBSERVACIONESColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'OBSERVACIONES' de la tabla 'RECIBOS_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS_VALES_COMPRA.OBSERVACIONESColumn) = value
            End Set
        End Property

        Public Property IMPORTE_SALDO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_VALES_COMPRA.IMPORTE_SALDOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_SALDO' de la tabla 'RECIBOS_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS_VALES_COMPRA.IMPORTE_SALDOColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow)
        Private columnREGISTRO_RECIBO As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnLETRA As Global.System.Data.DataColumn
        Private columnNUMERO1 As Global.System.Data.DataColumn
        Private columnNUMERO2 As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnIMPORTE As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnNUMERO_UNIDAD_NEGOCIO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property REGISTRO_RECIBOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_RECIBO
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
            End Get
        End Property

        Public ReadOnly Property LETRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLETRA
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

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property NUMERO_UNIDAD_NEGOCIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_UNIDAD_NEGOCIO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow
            Get
                Return CType(Me.Rows(index), RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow)
            End Get
        End Property

        Public Sub AddRECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow(ByVal row As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow() As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow
            Return CType(Me.NewRow(), RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable = CType(MyBase.Clone(), RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable()
        End Function

        Public Function FindByREGISTRO_RECIBO(ByVal REGISTRO_RECIBO As Integer) As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow
            Return CType(Me.Rows.Find(New Object() {REGISTRO_RECIBO}), RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow)
        End Function

        Friend Sub InitVars()
            Me.columnREGISTRO_RECIBO = MyBase.Columns("REGISTRO_RECIBO")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnLETRA = MyBase.Columns("LETRA")
            Me.columnNUMERO1 = MyBase.Columns("NUMERO1")
            Me.columnNUMERO2 = MyBase.Columns("NUMERO2")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnNUMERO_UNIDAD_NEGOCIO = MyBase.Columns("NUMERO_UNIDAD_NEGOCIO")
        End Sub

        Private Sub InitClass()
            Me.columnREGISTRO_RECIBO = New Global.System.Data.DataColumn("REGISTRO_RECIBO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_RECIBO)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnLETRA = New Global.System.Data.DataColumn("LETRA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLETRA)
            Me.columnNUMERO1 = New Global.System.Data.DataColumn("NUMERO1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO1)
            Me.columnNUMERO2 = New Global.System.Data.DataColumn("NUMERO2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO2)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnNUMERO_UNIDAD_NEGOCIO = New Global.System.Data.DataColumn("NUMERO_UNIDAD_NEGOCIO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_UNIDAD_NEGOCIO)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnREGISTRO_RECIBO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow)
        End Function
    End Class

    Partial Public Class RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow
        Inherits Global.System.Data.DataRow
        Private tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA = CType(Me.Table, RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable)
        End Sub

        Public Property REGISTRO_RECIBO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_RECIBOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_RECIBO' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_RECIBOColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.RENGLONColumn) = value
            End Set
        End Property

        Public Property LETRA() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.LETRAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LETRA' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.LETRAColumn) = value
            End Set
        End Property

        Public Property NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.NUMERO1Column) = value
            End Set
        End Property

        Public Property NUMERO2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.NUMERO2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO2' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.NUMERO2Column) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.FECHAColumn) = value
            End Set
        End Property

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.IMPORTEColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property NUMERO_UNIDAD_NEGOCIO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.NUMERO_UNIDAD_NEGOCIOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_UNIDAD_NEGOCIO' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.NUMERO_UNIDAD_NEGOCIOColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class RECIBOS_OTROS_CONCEPTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of RECIBOS_OTROS_CONCEPTOSRow)
        Private columnIMPORTE As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnDETALLE As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "RECIBOS_OTROS_CONCEPTOS"
            Me.InitClass()
        End Sub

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

        Public ReadOnly Property DETALLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDETALLE
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RECIBOS_OTROS_CONCEPTOSRow
            Get
                Return CType(Me.Rows(index), RECIBOS_OTROS_CONCEPTOSRow)
            End Get
        End Property

        Public Sub AddRECIBOS_OTROS_CONCEPTOSRow(ByVal row As RECIBOS_OTROS_CONCEPTOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRECIBOS_OTROS_CONCEPTOSRow() As RECIBOS_OTROS_CONCEPTOSRow
            Return CType(Me.NewRow(), RECIBOS_OTROS_CONCEPTOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RECIBOS_OTROS_CONCEPTOSDataTable = CType(MyBase.Clone(), RECIBOS_OTROS_CONCEPTOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RECIBOS_OTROS_CONCEPTOSDataTable()
        End Function

        Public Function FindByRENGLON(ByVal RENGLON As Short) As RECIBOS_OTROS_CONCEPTOSRow
            Return CType(Me.Rows.Find(New Object() {RENGLON}), RECIBOS_OTROS_CONCEPTOSRow)
        End Function

        Friend Sub InitVars()
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnDETALLE = MyBase.Columns("DETALLE")
        End Sub

        Private Sub InitClass()
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnDETALLE = New Global.System.Data.DataColumn("DETALLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDETALLE)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnRENGLON}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RECIBOS_OTROS_CONCEPTOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RECIBOS_OTROS_CONCEPTOSRow)
        End Function
    End Class

    Partial Public Class RECIBOS_OTROS_CONCEPTOSRow
        Inherits Global.System.Data.DataRow
        Private tableRECIBOS_OTROS_CONCEPTOS As RECIBOS_OTROS_CONCEPTOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRECIBOS_OTROS_CONCEPTOS = CType(Me.Table, RECIBOS_OTROS_CONCEPTOSDataTable)
        End Sub

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_OTROS_CONCEPTOS.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'RECIBOS_OTROS_CONCEPTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS_OTROS_CONCEPTOS.IMPORTEColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_OTROS_CONCEPTOS.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'RECIBOS_OTROS_CONCEPTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableRECIBOS_OTROS_CONCEPTOS.RENGLONColumn) = value
            End Set
        End Property

        Public Property DETALLE() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_OTROS_CONCEPTOS.DETALLEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DETALLE' de la tabla 'RECIBOS_OTROS_CONCEPTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS_OTROS_CONCEPTOS.DETALLEColumn) = value
            End Set
        End Property
    End Class
End Class
