Partial Public Class DataSetMovimientos_compras_recepcion_compra
    Inherits Global.System.Data.DataSet

    Private tableCOMPRAS_RECEPCION_ORDENES_COMPRA As COMPRAS_RECEPCION_ORDENES_COMPRADataTable
    Private tableITEMS As ITEMSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_compras_recepcion_compra"
        Me.tableCOMPRAS_RECEPCION_ORDENES_COMPRA = New COMPRAS_RECEPCION_ORDENES_COMPRADataTable()
        MyBase.Tables.Add(Me.tableCOMPRAS_RECEPCION_ORDENES_COMPRA)
        Me.tableITEMS = New ITEMSDataTable()
        MyBase.Tables.Add(Me.tableITEMS)
    End Sub

    Public ReadOnly Property COMPRAS_RECEPCION_ORDENES_COMPRA() As COMPRAS_RECEPCION_ORDENES_COMPRADataTable
        Get
            Return Me.tableCOMPRAS_RECEPCION_ORDENES_COMPRA
        End Get
    End Property

    Public ReadOnly Property ITEMS() As ITEMSDataTable
        Get
            Return Me.tableITEMS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_compras_recepcion_compra = CType(MyBase.Clone(), DataSetMovimientos_compras_recepcion_compra)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCOMPRAS_RECEPCION_ORDENES_COMPRA = CType(MyBase.Tables("COMPRAS_RECEPCION_ORDENES_COMPRA"), COMPRAS_RECEPCION_ORDENES_COMPRADataTable)
        If Me.tableCOMPRAS_RECEPCION_ORDENES_COMPRA IsNot Nothing Then Me.tableCOMPRAS_RECEPCION_ORDENES_COMPRA.InitVars()
        Me.tableITEMS = CType(MyBase.Tables("ITEMS"), ITEMSDataTable)
        If Me.tableITEMS IsNot Nothing Then Me.tableITEMS.InitVars()
    End Sub

    Partial Public Class COMPRAS_RECEPCION_ORDENES_COMPRADataTable
        Inherits Global.System.Data.TypedTableBase(Of COMPRAS_RECEPCION_ORDENES_COMPRARow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnREGISTRO_ORDEN_COMPRA As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnRENGLON_ORDEN_COMPRA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "COMPRAS_RECEPCION_ORDENES_COMPRA"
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

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As COMPRAS_RECEPCION_ORDENES_COMPRARow
            Get
                Return CType(Me.Rows(index), COMPRAS_RECEPCION_ORDENES_COMPRARow)
            End Get
        End Property

        Public Sub AddCOMPRAS_RECEPCION_ORDENES_COMPRARow(ByVal row As COMPRAS_RECEPCION_ORDENES_COMPRARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOMPRAS_RECEPCION_ORDENES_COMPRARow() As COMPRAS_RECEPCION_ORDENES_COMPRARow
            Return CType(Me.NewRow(), COMPRAS_RECEPCION_ORDENES_COMPRARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMPRAS_RECEPCION_ORDENES_COMPRADataTable = CType(MyBase.Clone(), COMPRAS_RECEPCION_ORDENES_COMPRADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMPRAS_RECEPCION_ORDENES_COMPRADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnREGISTRO_ORDEN_COMPRA = MyBase.Columns("REGISTRO_ORDEN_COMPRA")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnRENGLON_ORDEN_COMPRA = MyBase.Columns("RENGLON_ORDEN_COMPRA")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnREGISTRO_ORDEN_COMPRA = New Global.System.Data.DataColumn("REGISTRO_ORDEN_COMPRA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_ORDEN_COMPRA)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnRENGLON_ORDEN_COMPRA = New Global.System.Data.DataColumn("RENGLON_ORDEN_COMPRA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON_ORDEN_COMPRA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMPRAS_RECEPCION_ORDENES_COMPRARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMPRAS_RECEPCION_ORDENES_COMPRARow)
        End Function
    End Class

    Partial Public Class COMPRAS_RECEPCION_ORDENES_COMPRARow
        Inherits Global.System.Data.DataRow

        Private tableCOMPRAS_RECEPCION_ORDENES_COMPRA As COMPRAS_RECEPCION_ORDENES_COMPRADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMPRAS_RECEPCION_ORDENES_COMPRA = CType(Me.Table, COMPRAS_RECEPCION_ORDENES_COMPRADataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_RECEPCION_ORDENES_COMPRA.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'COMPRAS_RECEPCION_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS_RECEPCION_ORDENES_COMPRA.CANTIDADColumn) = value
            End Set
        End Property

        Public Property REGISTRO_ORDEN_COMPRA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_RECEPCION_ORDENES_COMPRA.REGISTRO_ORDEN_COMPRAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_ORDEN_COMPRA' de la tabla 'COMPRAS_RECEPCION_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPRAS_RECEPCION_ORDENES_COMPRA.REGISTRO_ORDEN_COMPRAColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_RECEPCION_ORDENES_COMPRA.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'COMPRAS_RECEPCION_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCOMPRAS_RECEPCION_ORDENES_COMPRA.RENGLONColumn) = value
            End Set
        End Property

        Public Property RENGLON_ORDEN_COMPRA() As Short
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_RECEPCION_ORDENES_COMPRA.RENGLON_ORDEN_COMPRAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON_ORDEN_COMPRA' de la tabla 'COMPRAS_RECEPCION_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCOMPRAS_RECEPCION_ORDENES_COMPRA.RENGLON_ORDEN_COMPRAColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class ITEMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of ITEMSRow)

        Private columnCANTIDAD_ACEPTADO As Global.System.Data.DataColumn
        Private columnCANTIDAD_FACTURADO As Global.System.Data.DataColumn
        Private columnCANTIDAD_RECHAZADO As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnCODIGO_BARRAS As Global.System.Data.DataColumn
        Private columnCOEFICIENTE_UNIDAD_MEDIDA As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO_CONCEPTO As Global.System.Data.DataColumn
        Private columnLETRA_FACTURA As Global.System.Data.DataColumn
        Private columnNUMERO1_FACTURA As Global.System.Data.DataColumn
        Private columnNUMERO2_FACTURA As Global.System.Data.DataColumn
        Private columnOBSERVACIONES As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnTIPO_CONCEPTO As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA_COMPRA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ITEMS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDAD_ACEPTADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_ACEPTADO
            End Get
        End Property

        Public ReadOnly Property CANTIDAD_FACTURADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_FACTURADO
            End Get
        End Property

        Public ReadOnly Property CANTIDAD_RECHAZADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_RECHAZADO
            End Get
        End Property

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property CODIGO_BARRASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_BARRAS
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

        Public ReadOnly Property DESCRIPCION_TIPO_CONCEPTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_CONCEPTO
            End Get
        End Property

        Public ReadOnly Property LETRA_FACTURAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLETRA_FACTURA
            End Get
        End Property

        Public ReadOnly Property NUMERO1_FACTURAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO1_FACTURA
            End Get
        End Property

        Public ReadOnly Property NUMERO2_FACTURAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO2_FACTURA
            End Get
        End Property

        Public ReadOnly Property OBSERVACIONESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBSERVACIONES
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
            End Get
        End Property

        Public ReadOnly Property TIPO_CONCEPTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_CONCEPTO
            End Get
        End Property

        Public ReadOnly Property UNIDAD_MEDIDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNIDAD_MEDIDA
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As ITEMSRow
            Get
                Return CType(Me.Rows(index), ITEMSRow)
            End Get
        End Property

        Public Sub AddITEMSRow(ByVal row As ITEMSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewITEMSRow() As ITEMSRow
            Return CType(Me.NewRow(), ITEMSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ITEMSDataTable = CType(MyBase.Clone(), ITEMSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ITEMSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD_ACEPTADO = MyBase.Columns("CANTIDAD_ACEPTADO")
            Me.columnCANTIDAD_FACTURADO = MyBase.Columns("CANTIDAD_FACTURADO")
            Me.columnCANTIDAD_RECHAZADO = MyBase.Columns("CANTIDAD_RECHAZADO")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnCODIGO_BARRAS = MyBase.Columns("CODIGO_BARRAS")
            Me.columnCOEFICIENTE_UNIDAD_MEDIDA = MyBase.Columns("COEFICIENTE_UNIDAD_MEDIDA")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnDESCRIPCION_TIPO_CONCEPTO = MyBase.Columns("DESCRIPCION_TIPO_CONCEPTO")
            Me.columnLETRA_FACTURA = MyBase.Columns("LETRA_FACTURA")
            Me.columnNUMERO1_FACTURA = MyBase.Columns("NUMERO1_FACTURA")
            Me.columnNUMERO2_FACTURA = MyBase.Columns("NUMERO2_FACTURA")
            Me.columnOBSERVACIONES = MyBase.Columns("OBSERVACIONES")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnTIPO_CONCEPTO = MyBase.Columns("TIPO_CONCEPTO")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
            Me.columnUNIDAD_MEDIDA_COMPRA = MyBase.Columns("UNIDAD_MEDIDA_COMPRA")
        End Sub

        Public Function FindByRENGLON(ByVal RENGLON As Short) As ITEMSRow
            Return CType(Me.Rows.Find(New Object() {RENGLON}), ITEMSRow)
        End Function

        Private Sub InitClass()
            Me.columnCANTIDAD_ACEPTADO = New Global.System.Data.DataColumn("CANTIDAD_ACEPTADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_ACEPTADO)
            Me.columnCANTIDAD_FACTURADO = New Global.System.Data.DataColumn("CANTIDAD_FACTURADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_FACTURADO)
            Me.columnCANTIDAD_RECHAZADO = New Global.System.Data.DataColumn("CANTIDAD_RECHAZADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_RECHAZADO)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnCODIGO_BARRAS = New Global.System.Data.DataColumn("CODIGO_BARRAS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_BARRAS)
            Me.columnCOEFICIENTE_UNIDAD_MEDIDA = New Global.System.Data.DataColumn("COEFICIENTE_UNIDAD_MEDIDA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOEFICIENTE_UNIDAD_MEDIDA)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnDESCRIPCION_TIPO_CONCEPTO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_CONCEPTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_CONCEPTO)
            Me.columnLETRA_FACTURA = New Global.System.Data.DataColumn("LETRA_FACTURA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLETRA_FACTURA)
            Me.columnNUMERO1_FACTURA = New Global.System.Data.DataColumn("NUMERO1_FACTURA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO1_FACTURA)
            Me.columnNUMERO2_FACTURA = New Global.System.Data.DataColumn("NUMERO2_FACTURA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO2_FACTURA)
            Me.columnOBSERVACIONES = New Global.System.Data.DataColumn("OBSERVACIONES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBSERVACIONES)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnTIPO_CONCEPTO = New Global.System.Data.DataColumn("TIPO_CONCEPTO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_CONCEPTO)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
            Me.columnUNIDAD_MEDIDA_COMPRA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA_COMPRA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA_COMPRA)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnRENGLON}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ITEMSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ITEMSRow)
        End Function
    End Class

    Partial Public Class ITEMSRow
        Inherits Global.System.Data.DataRow

        Private tableITEMS As ITEMSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableITEMS = CType(Me.Table, ITEMSDataTable)
        End Sub

        Public Property CANTIDAD_ACEPTADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableITEMS.CANTIDAD_ACEPTADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_ACEPTADO' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableITEMS.CANTIDAD_ACEPTADOColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_FACTURADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableITEMS.CANTIDAD_FACTURADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_FACTURADO' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableITEMS.CANTIDAD_FACTURADOColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_RECHAZADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableITEMS.CANTIDAD_RECHAZADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_RECHAZADO' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableITEMS.CANTIDAD_RECHAZADOColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS.CODIGOColumn) = value
            End Set
        End Property

        Public Property CODIGO_BARRAS() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS.CODIGO_BARRASColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_BARRAS' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS.CODIGO_BARRASColumn) = value
            End Set
        End Property

        Public Property COEFICIENTE_UNIDAD_MEDIDA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableITEMS.COEFICIENTE_UNIDAD_MEDIDAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COEFICIENTE_UNIDAD_MEDIDA' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableITEMS.COEFICIENTE_UNIDAD_MEDIDAColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_TIPO_CONCEPTO() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS.DESCRIPCION_TIPO_CONCEPTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_CONCEPTO' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS.DESCRIPCION_TIPO_CONCEPTOColumn) = value
            End Set
        End Property

        Public Property LETRA_FACTURA() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS.LETRA_FACTURAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LETRA_FACTURA' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS.LETRA_FACTURAColumn) = value
            End Set
        End Property

        Public Property NUMERO1_FACTURA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableITEMS.NUMERO1_FACTURAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1_FACTURA' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableITEMS.NUMERO1_FACTURAColumn) = value
            End Set
        End Property

        Public Property NUMERO2_FACTURA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableITEMS.NUMERO2_FACTURAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO2_FACTURA' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableITEMS.NUMERO2_FACTURAColumn) = value
            End Set
        End Property

        Public Property OBSERVACIONES() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS.OBSERVACIONESColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'OBSERVACIONES' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS.OBSERVACIONESColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableITEMS.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableITEMS.RENGLONColumn) = value
            End Set
        End Property

        Public Property TIPO_CONCEPTO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableITEMS.TIPO_CONCEPTOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CONCEPTO' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableITEMS.TIPO_CONCEPTOColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA_COMPRA() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS.UNIDAD_MEDIDA_COMPRAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA_COMPRA' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS.UNIDAD_MEDIDA_COMPRAColumn) = value
            End Set
        End Property

        Public Function IsNUMERO1_FACTURANull() As Boolean
            Return Me.IsNull(Me.tableITEMS.NUMERO1_FACTURAColumn)
        End Function

        Public Function IsNUMERO2_FACTURANull() As Boolean
            Return Me.IsNull(Me.tableITEMS.NUMERO2_FACTURAColumn)
        End Function
    End Class
End Class
