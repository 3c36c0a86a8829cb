Partial Public Class DataSetListados_movimientos_compras_resumen_cuenta
    Inherits Global.System.Data.DataSet

    Private tableRESUMEN_CUENTA As RESUMEN_CUENTADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_compras_resumen_cuenta"
        Me.tableRESUMEN_CUENTA = New RESUMEN_CUENTADataTable()
        MyBase.Tables.Add(Me.tableRESUMEN_CUENTA)
    End Sub

    Public ReadOnly Property RESUMEN_CUENTA() As RESUMEN_CUENTADataTable
        Get
            Return Me.tableRESUMEN_CUENTA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_compras_resumen_cuenta = CType(MyBase.Clone(), DataSetListados_movimientos_compras_resumen_cuenta)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableRESUMEN_CUENTA = CType(MyBase.Tables("RESUMEN_CUENTA"), RESUMEN_CUENTADataTable)
        If Me.tableRESUMEN_CUENTA IsNot Nothing Then Me.tableRESUMEN_CUENTA.InitVars()
    End Sub

    Partial Public Class RESUMEN_CUENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of RESUMEN_CUENTARow)

        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnFECHA_CONTABLE As Global.System.Data.DataColumn
        Private columnIMPORTE_DEBE As Global.System.Data.DataColumn
        Private columnIMPORTE_HABER As Global.System.Data.DataColumn
        Private columnIMPORTE_PAGO_A_CUENTA As Global.System.Data.DataColumn
        Private columnNUMERO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnSALDO_ACUMULADO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "RESUMEN_CUENTA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property FECHA_CONTABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_CONTABLE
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

        Public ReadOnly Property IMPORTE_PAGO_A_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PAGO_A_CUENTA
            End Get
        End Property

        Public ReadOnly Property NUMERO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_COMPROBANTE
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
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnFECHA_CONTABLE = MyBase.Columns("FECHA_CONTABLE")
            Me.columnIMPORTE_DEBE = MyBase.Columns("IMPORTE_DEBE")
            Me.columnIMPORTE_HABER = MyBase.Columns("IMPORTE_HABER")
            Me.columnIMPORTE_PAGO_A_CUENTA = MyBase.Columns("IMPORTE_PAGO_A_CUENTA")
            Me.columnNUMERO_COMPROBANTE = MyBase.Columns("NUMERO COMPROBANTE")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnSALDO_ACUMULADO = MyBase.Columns("SALDO ACUMULADO")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnFECHA_CONTABLE = New Global.System.Data.DataColumn("FECHA_CONTABLE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_CONTABLE)
            Me.columnIMPORTE_DEBE = New Global.System.Data.DataColumn("IMPORTE_DEBE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_DEBE)
            Me.columnIMPORTE_HABER = New Global.System.Data.DataColumn("IMPORTE_HABER", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_HABER)
            Me.columnIMPORTE_PAGO_A_CUENTA = New Global.System.Data.DataColumn("IMPORTE_PAGO_A_CUENTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_PAGO_A_CUENTA)
            Me.columnIMPORTE_PAGO_A_CUENTA.DefaultValue = CType(0D, Decimal)
            Me.columnNUMERO_COMPROBANTE = New Global.System.Data.DataColumn("NUMERO COMPROBANTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_COMPROBANTE)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnSALDO_ACUMULADO = New Global.System.Data.DataColumn("SALDO ACUMULADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSALDO_ACUMULADO)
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

        Public Property FECHA_CONTABLE() As Date
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.FECHA_CONTABLEColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_CONTABLE' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableRESUMEN_CUENTA.FECHA_CONTABLEColumn) = value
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

        Public Property IMPORTE_PAGO_A_CUENTA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_CUENTA.IMPORTE_PAGO_A_CUENTAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PAGO_A_CUENTA' de la tabla 'RESUMEN_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_CUENTA.IMPORTE_PAGO_A_CUENTAColumn) = value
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
    End Class
End Class
