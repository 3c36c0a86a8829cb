Partial Public Class DataSetListados_movimientos_compras_saldos_cuenta
    Inherits Global.System.Data.DataSet

    Private tableCUENTAS_CORRIENTE As CUENTAS_CORRIENTEDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_compras_saldos_cuenta"
        Me.tableCUENTAS_CORRIENTE = New CUENTAS_CORRIENTEDataTable()
        MyBase.Tables.Add(Me.tableCUENTAS_CORRIENTE)
    End Sub

    Public ReadOnly Property CUENTAS_CORRIENTE() As CUENTAS_CORRIENTEDataTable
        Get
            Return Me.tableCUENTAS_CORRIENTE
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_compras_saldos_cuenta = CType(MyBase.Clone(), DataSetListados_movimientos_compras_saldos_cuenta)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCUENTAS_CORRIENTE = CType(MyBase.Tables("CUENTAS_CORRIENTE"), CUENTAS_CORRIENTEDataTable)
        If Me.tableCUENTAS_CORRIENTE IsNot Nothing Then Me.tableCUENTAS_CORRIENTE.InitVars()
    End Sub

    Partial Public Class CUENTAS_CORRIENTEDataTable
        Inherits Global.System.Data.TypedTableBase(Of CUENTAS_CORRIENTERow)

        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnOPCIONAL_RESUMEN_DEUDA As Global.System.Data.DataColumn
        Private columnSALDO_INICIAL As Global.System.Data.DataColumn
        Private columnTOTAL_DEBE As Global.System.Data.DataColumn
        Private columnTOTAL_DEBE_FACTURAS_IMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnTOTAL_DEBE_ORDENES_PAGO_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA As Global.System.Data.DataColumn
        Private columnTOTAL_HABER As Global.System.Data.DataColumn
        Private columnTOTAL_HABER_FACTURAS_IMPORTE_OTROS_CREDITOS As Global.System.Data.DataColumn
        Private columnTOTAL_HABER_ORDENES_PAGO_IMPORTE_FACTURAS As Global.System.Data.DataColumn
        Private columnTOTAL_HABER_ORDENES_PAGO_IMPORTE_PAGOS_A_CUENTA As Global.System.Data.DataColumn
        Private columnTOTAL_SALDO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "CUENTAS_CORRIENTE"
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

        Public ReadOnly Property NUMERO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property OPCIONAL_RESUMEN_DEUDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPCIONAL_RESUMEN_DEUDA
            End Get
        End Property

        Public ReadOnly Property SALDO_INICIALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSALDO_INICIAL
            End Get
        End Property

        Public ReadOnly Property TOTAL_DEBEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_DEBE
            End Get
        End Property

        Public ReadOnly Property TOTAL_DEBE_FACTURAS_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_DEBE_FACTURAS_IMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property TOTAL_DEBE_ORDENES_PAGO_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_DEBE_ORDENES_PAGO_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA
            End Get
        End Property

        Public ReadOnly Property TOTAL_HABERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_HABER
            End Get
        End Property

        Public ReadOnly Property TOTAL_HABER_FACTURAS_IMPORTE_OTROS_CREDITOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_HABER_FACTURAS_IMPORTE_OTROS_CREDITOS
            End Get
        End Property

        Public ReadOnly Property TOTAL_HABER_ORDENES_PAGO_IMPORTE_FACTURASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_HABER_ORDENES_PAGO_IMPORTE_FACTURAS
            End Get
        End Property

        Public ReadOnly Property TOTAL_HABER_ORDENES_PAGO_IMPORTE_PAGOS_A_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_HABER_ORDENES_PAGO_IMPORTE_PAGOS_A_CUENTA
            End Get
        End Property

        Public ReadOnly Property TOTAL_SALDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_SALDO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CUENTAS_CORRIENTERow
            Get
                Return CType(Me.Rows(index), CUENTAS_CORRIENTERow)
            End Get
        End Property

        Public Sub AddCUENTAS_CORRIENTERow(ByVal row As CUENTAS_CORRIENTERow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCUENTAS_CORRIENTERow() As CUENTAS_CORRIENTERow
            Return CType(Me.NewRow(), CUENTAS_CORRIENTERow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CUENTAS_CORRIENTEDataTable = CType(MyBase.Clone(), CUENTAS_CORRIENTEDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CUENTAS_CORRIENTEDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnNUMERO_DOCUMENTO = MyBase.Columns("NUMERO_DOCUMENTO")
            Me.columnOPCIONAL_RESUMEN_DEUDA = MyBase.Columns("OPCIONAL_RESUMEN_DEUDA")
            Me.columnSALDO_INICIAL = MyBase.Columns("SALDO_INICIAL")
            Me.columnTOTAL_DEBE = MyBase.Columns("TOTAL_DEBE")
            Me.columnTOTAL_DEBE_FACTURAS_IMPORTE_TOTAL = MyBase.Columns("TOTAL_DEBE_FACTURAS_IMPORTE_TOTAL")
            Me.columnTOTAL_DEBE_ORDENES_PAGO_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = MyBase.Columns("TOTAL_DEBE_ORDENES_PAGO_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA")
            Me.columnTOTAL_HABER = MyBase.Columns("TOTAL_HABER")
            Me.columnTOTAL_HABER_FACTURAS_IMPORTE_OTROS_CREDITOS = MyBase.Columns("TOTAL_HABER_FACTURAS_IMPORTE_OTROS_CREDITOS")
            Me.columnTOTAL_HABER_ORDENES_PAGO_IMPORTE_FACTURAS = MyBase.Columns("TOTAL_HABER_ORDENES_PAGO_IMPORTE_FACTURAS")
            Me.columnTOTAL_HABER_ORDENES_PAGO_IMPORTE_PAGOS_A_CUENTA = MyBase.Columns("TOTAL_HABER_ORDENES_PAGO_IMPORTE_PAGOS_A_CUENTA")
            Me.columnTOTAL_SALDO = MyBase.Columns("TOTAL_SALDO")
        End Sub

        Private Sub InitClass()
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnNUMERO_DOCUMENTO = New Global.System.Data.DataColumn("NUMERO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_DOCUMENTO)
            Me.columnOPCIONAL_RESUMEN_DEUDA = New Global.System.Data.DataColumn("OPCIONAL_RESUMEN_DEUDA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPCIONAL_RESUMEN_DEUDA)
            Me.columnSALDO_INICIAL = New Global.System.Data.DataColumn("SALDO_INICIAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSALDO_INICIAL)
            Me.columnTOTAL_DEBE = New Global.System.Data.DataColumn("TOTAL_DEBE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_DEBE)
            Me.columnTOTAL_DEBE_FACTURAS_IMPORTE_TOTAL = New Global.System.Data.DataColumn("TOTAL_DEBE_FACTURAS_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_DEBE_FACTURAS_IMPORTE_TOTAL)
            Me.columnTOTAL_DEBE_ORDENES_PAGO_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = New Global.System.Data.DataColumn("TOTAL_DEBE_ORDENES_PAGO_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_DEBE_ORDENES_PAGO_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA)
            Me.columnTOTAL_HABER = New Global.System.Data.DataColumn("TOTAL_HABER", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_HABER)
            Me.columnTOTAL_HABER_FACTURAS_IMPORTE_OTROS_CREDITOS = New Global.System.Data.DataColumn("TOTAL_HABER_FACTURAS_IMPORTE_OTROS_CREDITOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_HABER_FACTURAS_IMPORTE_OTROS_CREDITOS)
            Me.columnTOTAL_HABER_ORDENES_PAGO_IMPORTE_FACTURAS = New Global.System.Data.DataColumn("TOTAL_HABER_ORDENES_PAGO_IMPORTE_FACTURAS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_HABER_ORDENES_PAGO_IMPORTE_FACTURAS)
            Me.columnTOTAL_HABER_ORDENES_PAGO_IMPORTE_PAGOS_A_CUENTA = New Global.System.Data.DataColumn("TOTAL_HABER_ORDENES_PAGO_IMPORTE_PAGOS_A_CUENTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_HABER_ORDENES_PAGO_IMPORTE_PAGOS_A_CUENTA)
            Me.columnTOTAL_SALDO = New Global.System.Data.DataColumn("TOTAL_SALDO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_SALDO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CUENTAS_CORRIENTERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CUENTAS_CORRIENTERow)
        End Function
    End Class

    Partial Public Class CUENTAS_CORRIENTERow
        Inherits Global.System.Data.DataRow

        Private tableCUENTAS_CORRIENTE As CUENTAS_CORRIENTEDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCUENTAS_CORRIENTE = CType(Me.Table, CUENTAS_CORRIENTEDataTable)
        End Sub

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_CORRIENTE.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'CUENTAS_CORRIENTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCUENTAS_CORRIENTE.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_CORRIENTE.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'CUENTAS_CORRIENTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCUENTAS_CORRIENTE.NUMEROColumn) = value
            End Set
        End Property

        Public Property NUMERO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_CORRIENTE.NUMERO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DOCUMENTO' de la tabla 'CUENTAS_CORRIENTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCUENTAS_CORRIENTE.NUMERO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property OPCIONAL_RESUMEN_DEUDA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_CORRIENTE.OPCIONAL_RESUMEN_DEUDAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'OPCIONAL_RESUMEN_DEUDA' de la tabla 'CUENTAS_CORRIENTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS_CORRIENTE.OPCIONAL_RESUMEN_DEUDAColumn) = value
            End Set
        End Property

        Public Property SALDO_INICIAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_CORRIENTE.SALDO_INICIALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SALDO_INICIAL' de la tabla 'CUENTAS_CORRIENTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS_CORRIENTE.SALDO_INICIALColumn) = value
            End Set
        End Property

        Public Property TOTAL_DEBE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_CORRIENTE.TOTAL_DEBEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_DEBE' de la tabla 'CUENTAS_CORRIENTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS_CORRIENTE.TOTAL_DEBEColumn) = value
            End Set
        End Property

        Public Property TOTAL_DEBE_FACTURAS_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_CORRIENTE.TOTAL_DEBE_FACTURAS_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_DEBE_FACTURAS_IMPORTE_TOTAL' de la tabla 'CUENTAS_CORRIENTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS_CORRIENTE.TOTAL_DEBE_FACTURAS_IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property TOTAL_DEBE_ORDENES_PAGO_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_CORRIENTE.TOTAL_DEBE_ORDENES_PAGO_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_DEBE_ORDENES_PAGO_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA' de la tabla 'CUENTAS_CORRIENTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS_CORRIENTE.TOTAL_DEBE_ORDENES_PAGO_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn) = value
            End Set
        End Property

        Public Property TOTAL_HABER() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_CORRIENTE.TOTAL_HABERColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_HABER' de la tabla 'CUENTAS_CORRIENTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS_CORRIENTE.TOTAL_HABERColumn) = value
            End Set
        End Property

        Public Property TOTAL_HABER_FACTURAS_IMPORTE_OTROS_CREDITOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_CORRIENTE.TOTAL_HABER_FACTURAS_IMPORTE_OTROS_CREDITOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_HABER_FACTURAS_IMPORTE_OTROS_CREDITOS' de la tabla 'CUENTAS_CORRIENTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS_CORRIENTE.TOTAL_HABER_FACTURAS_IMPORTE_OTROS_CREDITOSColumn) = value
            End Set
        End Property

        Public Property TOTAL_HABER_ORDENES_PAGO_IMPORTE_FACTURAS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_CORRIENTE.TOTAL_HABER_ORDENES_PAGO_IMPORTE_FACTURASColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_HABER_ORDENES_PAGO_IMPORTE_FACTURAS' de la tabla 'CUENTAS_CORRIENTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS_CORRIENTE.TOTAL_HABER_ORDENES_PAGO_IMPORTE_FACTURASColumn) = value
            End Set
        End Property

        Public Property TOTAL_HABER_ORDENES_PAGO_IMPORTE_PAGOS_A_CUENTA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_CORRIENTE.TOTAL_HABER_ORDENES_PAGO_IMPORTE_PAGOS_A_CUENTAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_HABER_ORDENES_PAGO_IMPORTE_PAGOS_A_CUENTA' de la tabla 'CUENTAS_CORRIENTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS_CORRIENTE.TOTAL_HABER_ORDENES_PAGO_IMPORTE_PAGOS_A_CUENTAColumn) = value
            End Set
        End Property

        Public Property TOTAL_SALDO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_CORRIENTE.TOTAL_SALDOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_SALDO' de la tabla 'CUENTAS_CORRIENTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS_CORRIENTE.TOTAL_SALDOColumn) = value
            End Set
        End Property
    End Class
End Class
