Partial Public Class DataSetMovimientos_ventas_facturas_dialogo_imputar_remitos_agregar
    Inherits Global.System.Data.DataSet

    Private tableIMPUTACIONES_REMITOS As IMPUTACIONES_REMITOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_ventas_facturas_dialogo_imputar_remitos_agregar"
        Me.tableIMPUTACIONES_REMITOS = New IMPUTACIONES_REMITOSDataTable()
        MyBase.Tables.Add(Me.tableIMPUTACIONES_REMITOS)
    End Sub

    Public ReadOnly Property IMPUTACIONES_REMITOS() As IMPUTACIONES_REMITOSDataTable
        Get
            Return Me.tableIMPUTACIONES_REMITOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_ventas_facturas_dialogo_imputar_remitos_agregar = CType(MyBase.Clone(), DataSetMovimientos_ventas_facturas_dialogo_imputar_remitos_agregar)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableIMPUTACIONES_REMITOS = CType(MyBase.Tables("IMPUTACIONES_REMITOS"), IMPUTACIONES_REMITOSDataTable)
        If Me.tableIMPUTACIONES_REMITOS IsNot Nothing Then Me.tableIMPUTACIONES_REMITOS.InitVars()
    End Sub

    Partial Public Class IMPUTACIONES_REMITOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of IMPUTACIONES_REMITOSRow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnNUMERO_LOCAL_REMITO As Global.System.Data.DataColumn
        Private columnREGISTRO_REMITO As Global.System.Data.DataColumn
        Private columnRENGLON_REMITO As Global.System.Data.DataColumn
        Private columnTIPO_ITEM_STOCK As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "IMPUTACIONES_REMITOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCAL_REMITOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_LOCAL_REMITO
            End Get
        End Property

        Public ReadOnly Property REGISTRO_REMITOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_REMITO
            End Get
        End Property

        Public ReadOnly Property RENGLON_REMITOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON_REMITO
            End Get
        End Property

        Public ReadOnly Property TIPO_ITEM_STOCKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_ITEM_STOCK
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As IMPUTACIONES_REMITOSRow
            Get
                Return CType(Me.Rows(index), IMPUTACIONES_REMITOSRow)
            End Get
        End Property

        Public Sub AddIMPUTACIONES_REMITOSRow(ByVal row As IMPUTACIONES_REMITOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewIMPUTACIONES_REMITOSRow() As IMPUTACIONES_REMITOSRow
            Return CType(Me.NewRow(), IMPUTACIONES_REMITOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IMPUTACIONES_REMITOSDataTable = CType(MyBase.Clone(), IMPUTACIONES_REMITOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IMPUTACIONES_REMITOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnNUMERO_LOCAL_REMITO = MyBase.Columns("NUMERO_LOCAL_REMITO")
            Me.columnREGISTRO_REMITO = MyBase.Columns("REGISTRO_REMITO")
            Me.columnRENGLON_REMITO = MyBase.Columns("RENGLON_REMITO")
            Me.columnTIPO_ITEM_STOCK = MyBase.Columns("TIPO_ITEM_STOCK")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnNUMERO_LOCAL_REMITO = New Global.System.Data.DataColumn("NUMERO_LOCAL_REMITO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL_REMITO)
            Me.columnREGISTRO_REMITO = New Global.System.Data.DataColumn("REGISTRO_REMITO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_REMITO)
            Me.columnRENGLON_REMITO = New Global.System.Data.DataColumn("RENGLON_REMITO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON_REMITO)
            Me.columnTIPO_ITEM_STOCK = New Global.System.Data.DataColumn("TIPO_ITEM_STOCK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_ITEM_STOCK)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IMPUTACIONES_REMITOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IMPUTACIONES_REMITOSRow)
        End Function
    End Class

    Partial Public Class IMPUTACIONES_REMITOSRow
        Inherits Global.System.Data.DataRow

        Private tableIMPUTACIONES_REMITOS As IMPUTACIONES_REMITOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIMPUTACIONES_REMITOS = CType(Me.Table, IMPUTACIONES_REMITOSDataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_REMITOS.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'IMPUTACIONES_REMITOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableIMPUTACIONES_REMITOS.CANTIDADColumn) = value
            End Set
        End Property

        Public Property NUMERO_LOCAL_REMITO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_REMITOS.NUMERO_LOCAL_REMITOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL_REMITO' de la tabla 'IMPUTACIONES_REMITOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableIMPUTACIONES_REMITOS.NUMERO_LOCAL_REMITOColumn) = value
            End Set
        End Property

        Public Property REGISTRO_REMITO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_REMITOS.REGISTRO_REMITOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_REMITO' de la tabla 'IMPUTACIONES_REMITOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_REMITOS.REGISTRO_REMITOColumn) = value
            End Set
        End Property

        Public Property RENGLON_REMITO() As Short
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_REMITOS.RENGLON_REMITOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON_REMITO' de la tabla 'IMPUTACIONES_REMITOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableIMPUTACIONES_REMITOS.RENGLON_REMITOColumn) = value
            End Set
        End Property

        Public Property TIPO_ITEM_STOCK() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_REMITOS.TIPO_ITEM_STOCKColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_ITEM_STOCK' de la tabla 'IMPUTACIONES_REMITOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_REMITOS.TIPO_ITEM_STOCKColumn) = value
            End Set
        End Property
    End Class
End Class
