Partial Public Class DataSetMovimientos_compras_facturas_dialogo_imputar_recepcion_agregar
    Inherits Global.System.Data.DataSet

    Private tableIMPUTACIONES_RECEPCION As IMPUTACIONES_RECEPCIONDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_compras_facturas_dialogo_imputar_recepcion_agregar"
        Me.tableIMPUTACIONES_RECEPCION = New IMPUTACIONES_RECEPCIONDataTable()
        MyBase.Tables.Add(Me.tableIMPUTACIONES_RECEPCION)
    End Sub

    Public ReadOnly Property IMPUTACIONES_RECEPCION() As IMPUTACIONES_RECEPCIONDataTable
        Get
            Return Me.tableIMPUTACIONES_RECEPCION
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_compras_facturas_dialogo_imputar_recepcion_agregar = CType(MyBase.Clone(), DataSetMovimientos_compras_facturas_dialogo_imputar_recepcion_agregar)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableIMPUTACIONES_RECEPCION = CType(MyBase.Tables("IMPUTACIONES_RECEPCION"), IMPUTACIONES_RECEPCIONDataTable)
        If Me.tableIMPUTACIONES_RECEPCION IsNot Nothing Then Me.tableIMPUTACIONES_RECEPCION.InitVars()
    End Sub

    Partial Public Class IMPUTACIONES_RECEPCIONDataTable
        Inherits Global.System.Data.TypedTableBase(Of IMPUTACIONES_RECEPCIONRow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnCHECKED As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnCOEFICIENTE_UNIDAD_MEDIDA As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnFECHA_RECEPCION As Global.System.Data.DataColumn
        Private columnLETRA As Global.System.Data.DataColumn
        Private columnNUMERO1 As Global.System.Data.DataColumn
        Private columnNUMERO2 As Global.System.Data.DataColumn
        Private columnREGISTRO_RECEPCION As Global.System.Data.DataColumn
        Private columnRENGLON_RECEPCION As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA_COMPRA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "IMPUTACIONES_RECEPCION"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD
            End Get
        End Property

        Public ReadOnly Property CHECKEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHECKED
            End Get
        End Property

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property COEFICIENTE_UNIDAD_MEDIDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOEFICIENTE_UNIDAD_MEDIDA
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property FECHA_RECEPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_RECEPCION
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

        Public ReadOnly Property REGISTRO_RECEPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_RECEPCION
            End Get
        End Property

        Public ReadOnly Property RENGLON_RECEPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON_RECEPCION
            End Get
        End Property

        Public ReadOnly Property UNIDAD_MEDIDA_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNIDAD_MEDIDA_COMPRA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As IMPUTACIONES_RECEPCIONRow
            Get
                Return CType(Me.Rows(index), IMPUTACIONES_RECEPCIONRow)
            End Get
        End Property

        Public Sub AddIMPUTACIONES_RECEPCIONRow(ByVal row As IMPUTACIONES_RECEPCIONRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewIMPUTACIONES_RECEPCIONRow() As IMPUTACIONES_RECEPCIONRow
            Return CType(Me.NewRow(), IMPUTACIONES_RECEPCIONRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IMPUTACIONES_RECEPCIONDataTable = CType(MyBase.Clone(), IMPUTACIONES_RECEPCIONDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IMPUTACIONES_RECEPCIONDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnCHECKED = MyBase.Columns("CHECKED")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnCOEFICIENTE_UNIDAD_MEDIDA = MyBase.Columns("COEFICIENTE_UNIDAD_MEDIDA")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnFECHA_RECEPCION = MyBase.Columns("FECHA_RECEPCION")
            Me.columnLETRA = MyBase.Columns("LETRA")
            Me.columnNUMERO1 = MyBase.Columns("NUMERO1")
            Me.columnNUMERO2 = MyBase.Columns("NUMERO2")
            Me.columnREGISTRO_RECEPCION = MyBase.Columns("REGISTRO_RECEPCION")
            Me.columnRENGLON_RECEPCION = MyBase.Columns("RENGLON_RECEPCION")
            Me.columnUNIDAD_MEDIDA_COMPRA = MyBase.Columns("UNIDAD_MEDIDA_COMPRA")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnCHECKED = New Global.System.Data.DataColumn("CHECKED", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECKED)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnCOEFICIENTE_UNIDAD_MEDIDA = New Global.System.Data.DataColumn("COEFICIENTE_UNIDAD_MEDIDA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOEFICIENTE_UNIDAD_MEDIDA)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnFECHA_RECEPCION = New Global.System.Data.DataColumn("FECHA_RECEPCION", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_RECEPCION)
            Me.columnLETRA = New Global.System.Data.DataColumn("LETRA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLETRA)
            Me.columnNUMERO1 = New Global.System.Data.DataColumn("NUMERO1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO1)
            Me.columnNUMERO2 = New Global.System.Data.DataColumn("NUMERO2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO2)
            Me.columnREGISTRO_RECEPCION = New Global.System.Data.DataColumn("REGISTRO_RECEPCION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_RECEPCION)
            Me.columnRENGLON_RECEPCION = New Global.System.Data.DataColumn("RENGLON_RECEPCION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON_RECEPCION)
            Me.columnUNIDAD_MEDIDA_COMPRA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA_COMPRA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA_COMPRA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IMPUTACIONES_RECEPCIONRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IMPUTACIONES_RECEPCIONRow)
        End Function
    End Class

    Partial Public Class IMPUTACIONES_RECEPCIONRow
        Inherits Global.System.Data.DataRow

        Private tableIMPUTACIONES_RECEPCION As IMPUTACIONES_RECEPCIONDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIMPUTACIONES_RECEPCION = CType(Me.Table, IMPUTACIONES_RECEPCIONDataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_RECEPCION.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'IMPUTACIONES_RECEPCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableIMPUTACIONES_RECEPCION.CANTIDADColumn) = value
            End Set
        End Property

        Public Property CHECKED() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_RECEPCION.CHECKEDColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHECKED' de la tabla 'IMPUTACIONES_RECEPCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableIMPUTACIONES_RECEPCION.CHECKEDColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_RECEPCION.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'IMPUTACIONES_RECEPCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_RECEPCION.CODIGOColumn) = value
            End Set
        End Property

        Public Property COEFICIENTE_UNIDAD_MEDIDA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_RECEPCION.COEFICIENTE_UNIDAD_MEDIDAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COEFICIENTE_UNIDAD_MEDIDA' de la tabla 'IMPUTACIONES_RECEPCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableIMPUTACIONES_RECEPCION.COEFICIENTE_UNIDAD_MEDIDAColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_RECEPCION.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'IMPUTACIONES_RECEPCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_RECEPCION.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property FECHA_RECEPCION() As Date
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_RECEPCION.FECHA_RECEPCIONColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_RECEPCION' de la tabla 'IMPUTACIONES_RECEPCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableIMPUTACIONES_RECEPCION.FECHA_RECEPCIONColumn) = value
            End Set
        End Property

        Public Property LETRA() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_RECEPCION.LETRAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LETRA' de la tabla 'IMPUTACIONES_RECEPCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_RECEPCION.LETRAColumn) = value
            End Set
        End Property

        Public Property NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_RECEPCION.NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1' de la tabla 'IMPUTACIONES_RECEPCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_RECEPCION.NUMERO1Column) = value
            End Set
        End Property

        Public Property NUMERO2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_RECEPCION.NUMERO2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO2' de la tabla 'IMPUTACIONES_RECEPCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_RECEPCION.NUMERO2Column) = value
            End Set
        End Property

        Public Property REGISTRO_RECEPCION() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_RECEPCION.REGISTRO_RECEPCIONColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_RECEPCION' de la tabla 'IMPUTACIONES_RECEPCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_RECEPCION.REGISTRO_RECEPCIONColumn) = value
            End Set
        End Property

        Public Property RENGLON_RECEPCION() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_RECEPCION.RENGLON_RECEPCIONColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON_RECEPCION' de la tabla 'IMPUTACIONES_RECEPCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_RECEPCION.RENGLON_RECEPCIONColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA_COMPRA() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_RECEPCION.UNIDAD_MEDIDA_COMPRAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA_COMPRA' de la tabla 'IMPUTACIONES_RECEPCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUTACIONES_RECEPCION.UNIDAD_MEDIDA_COMPRAColumn) = value
            End Set
        End Property
    End Class
End Class
