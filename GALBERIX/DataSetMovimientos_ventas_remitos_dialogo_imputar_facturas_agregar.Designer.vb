Partial Public Class DataSetMovimientos_ventas_remitos_dialogo_imputar_facturas_agregar
    Inherits Global.System.Data.DataSet

    Private tableIMPUTACIONES_FACTURAS As IMPUTACIONES_FACTURASDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_ventas_remitos_dialogo_imputar_facturas_agregar"
        Me.tableIMPUTACIONES_FACTURAS = New IMPUTACIONES_FACTURASDataTable()
        MyBase.Tables.Add(Me.tableIMPUTACIONES_FACTURAS)
    End Sub

    Public ReadOnly Property IMPUTACIONES_FACTURAS() As IMPUTACIONES_FACTURASDataTable
        Get
            Return Me.tableIMPUTACIONES_FACTURAS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_ventas_remitos_dialogo_imputar_facturas_agregar = CType(MyBase.Clone(), DataSetMovimientos_ventas_remitos_dialogo_imputar_facturas_agregar)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableIMPUTACIONES_FACTURAS = CType(MyBase.Tables("IMPUTACIONES_FACTURAS"), IMPUTACIONES_FACTURASDataTable)
        If Me.tableIMPUTACIONES_FACTURAS IsNot Nothing Then Me.tableIMPUTACIONES_FACTURAS.InitVars()
    End Sub

    Partial Public Class IMPUTACIONES_FACTURASDataTable
        Inherits Global.System.Data.TypedTableBase(Of IMPUTACIONES_FACTURASRow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnNUMERO_LOCAL_FACTURA As Global.System.Data.DataColumn
        Private columnREGISTRO_FACTURA As Global.System.Data.DataColumn
        Private columnRENGLON_FACTURA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "IMPUTACIONES_FACTURAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD
            End Get
        End Property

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

        Public ReadOnly Property RENGLON_FACTURAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON_FACTURA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As IMPUTACIONES_FACTURASRow
            Get
                Return CType(Me.Rows(index), IMPUTACIONES_FACTURASRow)
            End Get
        End Property

        Public Sub AddIMPUTACIONES_FACTURASRow(ByVal row As IMPUTACIONES_FACTURASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewIMPUTACIONES_FACTURASRow() As IMPUTACIONES_FACTURASRow
            Return CType(Me.NewRow(), IMPUTACIONES_FACTURASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IMPUTACIONES_FACTURASDataTable = CType(MyBase.Clone(), IMPUTACIONES_FACTURASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IMPUTACIONES_FACTURASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnNUMERO_LOCAL_FACTURA = MyBase.Columns("NUMERO_LOCAL_FACTURA")
            Me.columnREGISTRO_FACTURA = MyBase.Columns("REGISTRO_FACTURA")
            Me.columnRENGLON_FACTURA = MyBase.Columns("RENGLON_FACTURA")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnNUMERO_LOCAL_FACTURA = New Global.System.Data.DataColumn("NUMERO_LOCAL_FACTURA", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL_FACTURA)
            Me.columnREGISTRO_FACTURA = New Global.System.Data.DataColumn("REGISTRO_FACTURA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_FACTURA)
            Me.columnRENGLON_FACTURA = New Global.System.Data.DataColumn("RENGLON_FACTURA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON_FACTURA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IMPUTACIONES_FACTURASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IMPUTACIONES_FACTURASRow)
        End Function
    End Class

    Partial Public Class IMPUTACIONES_FACTURASRow
        Inherits Global.System.Data.DataRow

        Private tableIMPUTACIONES_FACTURAS As IMPUTACIONES_FACTURASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIMPUTACIONES_FACTURAS = CType(Me.Table, IMPUTACIONES_FACTURASDataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_FACTURAS.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'IMPUTACIONES_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableIMPUTACIONES_FACTURAS.CANTIDADColumn) = value
            End Set
        End Property

        Public Property NUMERO_LOCAL_FACTURA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_FACTURAS.NUMERO_LOCAL_FACTURAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL_FACTURA' de la tabla 'IMPUTACIONES_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableIMPUTACIONES_FACTURAS.NUMERO_LOCAL_FACTURAColumn) = value
            End Set
        End Property

        Public Property REGISTRO_FACTURA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_FACTURAS.REGISTRO_FACTURAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_FACTURA' de la tabla 'IMPUTACIONES_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_FACTURAS.REGISTRO_FACTURAColumn) = value
            End Set
        End Property

        Public Property RENGLON_FACTURA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_FACTURAS.RENGLON_FACTURAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON_FACTURA' de la tabla 'IMPUTACIONES_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_FACTURAS.RENGLON_FACTURAColumn) = value
            End Set
        End Property
    End Class
End Class
