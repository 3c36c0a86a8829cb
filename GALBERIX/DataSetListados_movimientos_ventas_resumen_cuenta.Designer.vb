Partial Public Class DataSetListados_movimientos_ventas_resumen_cuenta
    Inherits Global.System.Data.DataSet

    Private tableRESUMEN_CUENTA As RESUMEN_CUENTADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_ventas_resumen_cuenta"
        Me.tableRESUMEN_CUENTA = New RESUMEN_CUENTADataTable()
        MyBase.Tables.Add(Me.tableRESUMEN_CUENTA)
    End Sub

    Public ReadOnly Property RESUMEN_CUENTA() As RESUMEN_CUENTADataTable
        Get
            Return Me.tableRESUMEN_CUENTA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_ventas_resumen_cuenta = CType(MyBase.Clone(), DataSetListados_movimientos_ventas_resumen_cuenta)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableRESUMEN_CUENTA = CType(MyBase.Tables("RESUMEN_CUENTA"), RESUMEN_CUENTADataTable)
        If Me.tableRESUMEN_CUENTA IsNot Nothing Then Me.tableRESUMEN_CUENTA.InitVars()
    End Sub

    Partial Public Class RESUMEN_CUENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of RESUMEN_CUENTARow)

        Private columnCOTIZACION_MONEDA As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnF_ALTA As Global.System.Data.DataColumn
        Private columnIMPORTE_DEBE As Global.System.Data.DataColumn
        Private columnIMPORTE_HABER As Global.System.Data.DataColumn
        Private columnNUMERO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnRECIBOS_IMPORTE_FACTURAS As Global.System.Data.DataColumn
        Private columnRECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA As Global.System.Data.DataColumn
        Private columnRECIBOS_IMPORTE_PAGO_A_CUENTA As Global.System.Data.DataColumn
        Private columnRECIBOS_IMPORTE_VALES_COMPRA As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnSALDO_ACUMULADO As Global.System.Data.DataColumn
        Private columnSIGNO_MONEDA As Global.System.Data.DataColumn
        Private columnTIPO_MONEDA As Global.System.Data.DataColumn
        Private columnVALES_COMPRA_IMPORTE As Global.System.Data.DataColumn
        Private columnVENTAS_FACTURAS_IMPORTE_CONTADO As Global.System.Data.DataColumn
        Private columnVENTAS_FACTURAS_IMPORTE_OTROS_CREDITOS As Global.System.Data.DataColumn
        Private columnVENTAS_FACTURAS_IMPORTE_TOTAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "RESUMEN_CUENTA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property COTIZACION_MONEDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOTIZACION_MONEDA
            End Get
        End Property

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

        Public ReadOnly Property F_ALTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF_ALTA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_DEBEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_DEBE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_HABERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_HABER
            End Get
        End Property

        Public ReadOnly Property NUMERO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property RECIBOS_IMPORTE_FACTURASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRECIBOS_IMPORTE_FACTURAS
            End Get
        End Property

        Public ReadOnly Property RECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA
            End Get
        End Property

        Public ReadOnly Property RECIBOS_IMPORTE_PAGO_A_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRECIBOS_IMPORTE_PAGO_A_CUENTA
            End Get
        End Property

        Public ReadOnly Property RECIBOS_IMPORTE_VALES_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRECIBOS_IMPORTE_VALES_COMPRA
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
            End Get
        End Property

        Public ReadOnly Property SALDO_ACUMULADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSALDO_ACUMULADO
            End Get
        End Property

        Public ReadOnly Property SIGNO_MONEDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSIGNO_MONEDA
            End Get
        End Property

        Public ReadOnly Property TIPO_MONEDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_MONEDA
            End Get
        End Property

        Public ReadOnly Property VALES_COMPRA_IMPORTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALES_COMPRA_IMPORTE
            End Get
        End Property

        Public ReadOnly Property VENTAS_FACTURAS_IMPORTE_CONTADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENTAS_FACTURAS_IMPORTE_CONTADO
            End Get
        End Property

        Public ReadOnly Property VENTAS_FACTURAS_IMPORTE_OTROS_CREDITOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENTAS_FACTURAS_IMPORTE_OTROS_CREDITOS
            End Get
        End Property

        Public ReadOnly Property VENTAS_FACTURAS_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENTAS_FACTURAS_IMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RESUMEN_CUENTARow
            Get
                Return CType(Me.Rows(index), RESUMEN_CUENTARow)
            End Get
        End Property

        Public Sub AddRESUMEN_CUENTARow(ByVal row As RESUMEN_CUENTARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRESUMEN_CUENTARow() As RESUMEN_CUENTARow
            Return CType(Me.NewRow(), RESUMEN_CUENTARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RESUMEN_CUENTADataTable = CType(MyBase.Clone(), RESUMEN_CUENTADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RESUMEN_CUENTADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCOTIZACION_MONEDA = MyBase.Columns("COTIZACION_MONEDA")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnF_ALTA = MyBase.Columns("F_ALTA")
            Me.columnIMPORTE_DEBE = MyBase.Columns("IMPORTE_DEBE")
            Me.columnIMPORTE_HABER = MyBase.Columns("IMPORTE_HABER")
            Me.columnNUMERO_COMPROBANTE = MyBase.Columns("NUMERO COMPROBANTE")
            Me.columnRECIBOS_IMPORTE_FACTURAS = MyBase.Columns("RECIBOS_IMPORTE_FACTURAS")
            Me.columnRECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = MyBase.Columns("RECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA")
            Me.columnRECIBOS_IMPORTE_PAGO_A_CUENTA = MyBase.Columns("RECIBOS_IMPORTE_PAGO_A_CUENTA")
            Me.columnRECIBOS_IMPORTE_VALES_COMPRA = MyBase.Columns("RECIBOS_IMPORTE_VALES_COMPRA")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnSALDO_ACUMULADO = MyBase.Columns("SALDO_ACUMULADO")
            Me.columnSIGNO_MONEDA = MyBase.Columns("SIGNO_MONEDA")
            Me.columnTIPO_MONEDA = MyBase.Columns("TIPO_MONEDA")
            Me.columnVALES_COMPRA_IMPORTE = MyBase.Columns("VALES_COMPRA_IMPORTE")
            Me.columnVENTAS_FACTURAS_IMPORTE_CONTADO = MyBase.Columns("VENTAS_FACTURAS_IMPORTE_CONTADO")
            Me.columnVENTAS_FACTURAS_IMPORTE_OTROS_CREDITOS = MyBase.Columns("VENTAS_FACTURAS_IMPORTE_OTROS_CREDITOS")
            Me.columnVENTAS_FACTURAS_IMPORTE_TOTAL = MyBase.Columns("VENTAS_FACTURAS_IMPORTE_TOTAL")
        End Sub

        Private Sub InitClass()
            Me.columnCOTIZACION_MONEDA = New Global.System.Data.DataColumn("COTIZACION_MONEDA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOTIZACION_MONEDA)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnF_ALTA = New Global.System.Data.DataColumn("F_ALTA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF_ALTA)
            Me.columnIMPORTE_DEBE = New Global.System.Data.DataColumn("IMPORTE_DEBE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_DEBE)
            Me.columnIMPORTE_HABER = New Global.System.Data.DataColumn("IMPORTE_HABER", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_HABER)
            Me.columnNUMERO_COMPROBANTE = New Global.System.Data.DataColumn("NUMERO COMPROBANTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_COMPROBANTE)
            Me.columnRECIBOS_IMPORTE_FACTURAS = New Global.System.Data.DataColumn("RECIBOS_IMPORTE_FACTURAS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRECIBOS_IMPORTE_FACTURAS)
            Me.columnRECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = New Global.System.Data.DataColumn("RECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA)
            Me.columnRECIBOS_IMPORTE_PAGO_A_CUENTA = New Global.System.Data.DataColumn("RECIBOS_IMPORTE_PAGO_A_CUENTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRECIBOS_IMPORTE_PAGO_A_CUENTA)
            Me.columnRECIBOS_IMPORTE_VALES_COMPRA = New Global.System.Data.DataColumn("RECIBOS_IMPORTE_VALES_COMPRA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRECIBOS_IMPORTE_VALES_COMPRA)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnSALDO_ACUMULADO = New Global.System.Data.DataColumn("SALDO_ACUMULADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSALDO_ACUMULADO)
            Me.columnSIGNO_MONEDA = New Global.System.Data.DataColumn("SIGNO_MONEDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSIGNO_MONEDA)
            Me.columnTIPO_MONEDA = New Global.System.Data.DataColumn("TIPO_MONEDA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_MONEDA)
            Me.columnVALES_COMPRA_IMPORTE = New Global.System.Data.DataColumn("VALES_COMPRA_IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALES_COMPRA_IMPORTE)
            Me.columnVENTAS_FACTURAS_IMPORTE_CONTADO = New Global.System.Data.DataColumn("VENTAS_FACTURAS_IMPORTE_CONTADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVENTAS_FACTURAS_IMPORTE_CONTADO)
            Me.columnVENTAS_FACTURAS_IMPORTE_OTROS_CREDITOS = New Global.System.Data.DataColumn("VENTAS_FACTURAS_IMPORTE_OTROS_CREDITOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVENTAS_FACTURAS_IMPORTE_OTROS_CREDITOS)
            Me.columnVENTAS_FACTURAS_IMPORTE_TOTAL = New Global.System.Data.DataColumn("VENTAS_FACTURAS_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVENTAS_FACTURAS_IMPORTE_TOTAL)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RESUMEN_CUENTARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RESUMEN_CUENTARow)
        End Function
    End Class

    Partial Public Class RESUMEN_CUENTARow
        Inherits Global.System.Data.DataRow

        Private tableRESUMEN_CUENTA As RESUMEN_CUENTADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRESUMEN_CUENTA = CType(Me.Table, RESUMEN_CUENTADataTable)
        End Sub

        Public Property COTIZACION_MONEDA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.COTIZACION_MONEDAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COTIZACION_MONEDA' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_CUENTA.COTIZACION_MONEDAColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRESUMEN_CUENTA.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableRESUMEN_CUENTA.FECHAColumn) = value
            End Set
        End Property

        Public Property F_ALTA() As Date
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.F_ALTAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F_ALTA' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableRESUMEN_CUENTA.F_ALTAColumn) = value
            End Set
        End Property

        Public Property IMPORTE_DEBE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.IMPORTE_DEBEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_DEBE' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_CUENTA.IMPORTE_DEBEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_HABER() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.IMPORTE_HABERColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_HABER' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_CUENTA.IMPORTE_HABERColumn) = value
            End Set
        End Property

        Public Property NUMERO_COMPROBANTE() As String
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.NUMERO_COMPROBANTEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_COMPROBANTE' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRESUMEN_CUENTA.NUMERO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property RECIBOS_IMPORTE_FACTURAS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.RECIBOS_IMPORTE_FACTURASColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RECIBOS_IMPORTE_FACTURAS' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_CUENTA.RECIBOS_IMPORTE_FACTURASColumn) = value
            End Set
        End Property

        Public Property RECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.RECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_CUENTA.RECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn) = value
            End Set
        End Property

        Public Property RECIBOS_IMPORTE_PAGO_A_CUENTA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.RECIBOS_IMPORTE_PAGO_A_CUENTAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RECIBOS_IMPORTE_PAGO_A_CUENTA' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_CUENTA.RECIBOS_IMPORTE_PAGO_A_CUENTAColumn) = value
            End Set
        End Property

        Public Property RECIBOS_IMPORTE_VALES_COMPRA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.RECIBOS_IMPORTE_VALES_COMPRAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RECIBOS_IMPORTE_VALES_COMPRA' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_CUENTA.RECIBOS_IMPORTE_VALES_COMPRAColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableRESUMEN_CUENTA.RENGLONColumn) = value
            End Set
        End Property

        Public Property SALDO_ACUMULADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.SALDO_ACUMULADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SALDO_ACUMULADO' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_CUENTA.SALDO_ACUMULADOColumn) = value
            End Set
        End Property

        Public Property SIGNO_MONEDA() As String
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.SIGNO_MONEDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SIGNO_MONEDA' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRESUMEN_CUENTA.SIGNO_MONEDAColumn) = value
            End Set
        End Property

        Public Property TIPO_MONEDA() As Short
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.TIPO_MONEDAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_MONEDA' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableRESUMEN_CUENTA.TIPO_MONEDAColumn) = value
            End Set
        End Property

        Public Property VALES_COMPRA_IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.VALES_COMPRA_IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VALES_COMPRA_IMPORTE' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_CUENTA.VALES_COMPRA_IMPORTEColumn) = value
            End Set
        End Property

        Public Property VENTAS_FACTURAS_IMPORTE_CONTADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.VENTAS_FACTURAS_IMPORTE_CONTADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VENTAS_FACTURAS_IMPORTE_CONTADO' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_CUENTA.VENTAS_FACTURAS_IMPORTE_CONTADOColumn) = value
            End Set
        End Property

        Public Property VENTAS_FACTURAS_IMPORTE_OTROS_CREDITOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.VENTAS_FACTURAS_IMPORTE_OTROS_CREDITOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VENTAS_FACTURAS_IMPORTE_OTROS_CREDITOS' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_CUENTA.VENTAS_FACTURAS_IMPORTE_OTROS_CREDITOSColumn) = value
            End Set
        End Property

        Public Property VENTAS_FACTURAS_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.VENTAS_FACTURAS_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VENTAS_FACTURAS_IMPORTE_TOTAL' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_CUENTA.VENTAS_FACTURAS_IMPORTE_TOTALColumn) = value
            End Set
        End Property
    End Class
End Class
