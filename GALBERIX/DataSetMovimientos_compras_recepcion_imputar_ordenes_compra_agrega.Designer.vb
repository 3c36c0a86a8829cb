Partial Public Class DataSetMovimientos_compras_recepcion_imputar_ordenes_compra_agrega
    Inherits Global.System.Data.DataSet

    Private tableIMPUTACIONES_ORDENES_COMPRA As IMPUTACIONES_ORDENES_COMPRADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_compras_recepcion_imputar_ordenes_compra_agrega"
        Me.tableIMPUTACIONES_ORDENES_COMPRA = New IMPUTACIONES_ORDENES_COMPRADataTable()
        MyBase.Tables.Add(Me.tableIMPUTACIONES_ORDENES_COMPRA)
    End Sub

    Public ReadOnly Property IMPUTACIONES_ORDENES_COMPRA() As IMPUTACIONES_ORDENES_COMPRADataTable
        Get
            Return Me.tableIMPUTACIONES_ORDENES_COMPRA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_compras_recepcion_imputar_ordenes_compra_agrega = CType(MyBase.Clone(), DataSetMovimientos_compras_recepcion_imputar_ordenes_compra_agrega)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableIMPUTACIONES_ORDENES_COMPRA = CType(MyBase.Tables("IMPUTACIONES_ORDENES_COMPRA"), IMPUTACIONES_ORDENES_COMPRADataTable)
        If Me.tableIMPUTACIONES_ORDENES_COMPRA IsNot Nothing Then Me.tableIMPUTACIONES_ORDENES_COMPRA.InitVars()
    End Sub

    Partial Public Class IMPUTACIONES_ORDENES_COMPRADataTable
        Inherits Global.System.Data.TypedTableBase(Of IMPUTACIONES_ORDENES_COMPRARow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnREGISTRO_ORDEN_COMPRA As Global.System.Data.DataColumn
        Private columnRENGLON_ORDEN_COMPRA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "IMPUTACIONES_ORDENES_COMPRA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD
            End Get
        End Property

        Public ReadOnly Property REGISTRO_ORDEN_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_ORDEN_COMPRA
            End Get
        End Property

        Public ReadOnly Property RENGLON_ORDEN_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON_ORDEN_COMPRA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As IMPUTACIONES_ORDENES_COMPRARow
            Get
                Return CType(Me.Rows(index), IMPUTACIONES_ORDENES_COMPRARow)
            End Get
        End Property

        Public Sub AddIMPUTACIONES_ORDENES_COMPRARow(ByVal row As IMPUTACIONES_ORDENES_COMPRARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewIMPUTACIONES_ORDENES_COMPRARow() As IMPUTACIONES_ORDENES_COMPRARow
            Return CType(Me.NewRow(), IMPUTACIONES_ORDENES_COMPRARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IMPUTACIONES_ORDENES_COMPRADataTable = CType(MyBase.Clone(), IMPUTACIONES_ORDENES_COMPRADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IMPUTACIONES_ORDENES_COMPRADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnREGISTRO_ORDEN_COMPRA = MyBase.Columns("REGISTRO_ORDEN_COMPRA")
            Me.columnRENGLON_ORDEN_COMPRA = MyBase.Columns("RENGLON_ORDEN_COMPRA")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnREGISTRO_ORDEN_COMPRA = New Global.System.Data.DataColumn("REGISTRO_ORDEN_COMPRA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_ORDEN_COMPRA)
            Me.columnRENGLON_ORDEN_COMPRA = New Global.System.Data.DataColumn("RENGLON_ORDEN_COMPRA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON_ORDEN_COMPRA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IMPUTACIONES_ORDENES_COMPRARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IMPUTACIONES_ORDENES_COMPRARow)
        End Function
    End Class

    Partial Public Class IMPUTACIONES_ORDENES_COMPRARow
        Inherits Global.System.Data.DataRow

        Private tableIMPUTACIONES_ORDENES_COMPRA As IMPUTACIONES_ORDENES_COMPRADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIMPUTACIONES_ORDENES_COMPRA = CType(Me.Table, IMPUTACIONES_ORDENES_COMPRADataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'IMPUTACIONES_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.CANTIDADColumn) = value
            End Set
        End Property

        Public Property REGISTRO_ORDEN_COMPRA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.REGISTRO_ORDEN_COMPRAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_ORDEN_COMPRA' de la tabla 'IMPUTACIONES_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.REGISTRO_ORDEN_COMPRAColumn) = value
            End Set
        End Property

        Public Property RENGLON_ORDEN_COMPRA() As Short
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.RENGLON_ORDEN_COMPRAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON_ORDEN_COMPRA' de la tabla 'IMPUTACIONES_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableIMPUTACIONES_ORDENES_COMPRA.RENGLON_ORDEN_COMPRAColumn) = value
            End Set
        End Property
    End Class
End Class
