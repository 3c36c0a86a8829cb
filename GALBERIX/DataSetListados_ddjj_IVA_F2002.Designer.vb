Partial Public Class DataSetListados_ddjj_IVA_F2002
    Inherits Global.System.Data.DataSet

    Private tableFACTURAS_COMPRA As FACTURAS_COMPRADataTable
    Private tableFACTURAS_COMPRA_NO_GRAVADAS As FACTURAS_COMPRA_NO_GRAVADASDataTable
    Private tableFACTURAS_VENTA As FACTURAS_VENTADataTable
    Private tableRESUMEN As RESUMENDataTable
    Private tableTABLA_ACTIVIDADES As TABLA_ACTIVIDADESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_ddjj_IVA_F2002"
        Me.tableFACTURAS_COMPRA = New FACTURAS_COMPRADataTable()
        MyBase.Tables.Add(Me.tableFACTURAS_COMPRA)
        Me.tableFACTURAS_COMPRA_NO_GRAVADAS = New FACTURAS_COMPRA_NO_GRAVADASDataTable()
        MyBase.Tables.Add(Me.tableFACTURAS_COMPRA_NO_GRAVADAS)
        Me.tableFACTURAS_VENTA = New FACTURAS_VENTADataTable()
        MyBase.Tables.Add(Me.tableFACTURAS_VENTA)
        Me.tableRESUMEN = New RESUMENDataTable()
        MyBase.Tables.Add(Me.tableRESUMEN)
        Me.tableTABLA_ACTIVIDADES = New TABLA_ACTIVIDADESDataTable()
        MyBase.Tables.Add(Me.tableTABLA_ACTIVIDADES)
    End Sub

    Public ReadOnly Property FACTURAS_COMPRA() As FACTURAS_COMPRADataTable
        Get
            Return Me.tableFACTURAS_COMPRA
        End Get
    End Property

    Public ReadOnly Property FACTURAS_COMPRA_NO_GRAVADAS() As FACTURAS_COMPRA_NO_GRAVADASDataTable
        Get
            Return Me.tableFACTURAS_COMPRA_NO_GRAVADAS
        End Get
    End Property

    Public ReadOnly Property FACTURAS_VENTA() As FACTURAS_VENTADataTable
        Get
            Return Me.tableFACTURAS_VENTA
        End Get
    End Property

    Public ReadOnly Property RESUMEN() As RESUMENDataTable
        Get
            Return Me.tableRESUMEN
        End Get
    End Property

    Public ReadOnly Property TABLA_ACTIVIDADES() As TABLA_ACTIVIDADESDataTable
        Get
            Return Me.tableTABLA_ACTIVIDADES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_ddjj_IVA_F2002 = CType(MyBase.Clone(), DataSetListados_ddjj_IVA_F2002)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableFACTURAS_COMPRA = CType(MyBase.Tables("FACTURAS_COMPRA"), FACTURAS_COMPRADataTable)
        If Me.tableFACTURAS_COMPRA IsNot Nothing Then Me.tableFACTURAS_COMPRA.InitVars()
        Me.tableFACTURAS_COMPRA_NO_GRAVADAS = CType(MyBase.Tables("FACTURAS_COMPRA_NO_GRAVADAS"), FACTURAS_COMPRA_NO_GRAVADASDataTable)
        If Me.tableFACTURAS_COMPRA_NO_GRAVADAS IsNot Nothing Then Me.tableFACTURAS_COMPRA_NO_GRAVADAS.InitVars()
        Me.tableFACTURAS_VENTA = CType(MyBase.Tables("FACTURAS_VENTA"), FACTURAS_VENTADataTable)
        If Me.tableFACTURAS_VENTA IsNot Nothing Then Me.tableFACTURAS_VENTA.InitVars()
        Me.tableRESUMEN = CType(MyBase.Tables("RESUMEN"), RESUMENDataTable)
        If Me.tableRESUMEN IsNot Nothing Then Me.tableRESUMEN.InitVars()
        Me.tableTABLA_ACTIVIDADES = CType(MyBase.Tables("TABLA_ACTIVIDADES"), TABLA_ACTIVIDADESDataTable)
        If Me.tableTABLA_ACTIVIDADES IsNot Nothing Then Me.tableTABLA_ACTIVIDADES.InitVars()
    End Sub

    Partial Public Class FACTURAS_COMPRADataTable
        Inherits Global.System.Data.TypedTableBase(Of FACTURAS_COMPRARow)

        Private columnDESCRIPCION_TIPO_CREDITO As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO_PORCENTAJE_IVA As Global.System.Data.DataColumn
        Private columnTIPO_CREDITO As Global.System.Data.DataColumn
        Private columnTOTAL_GRAVADO As Global.System.Data.DataColumn
        Private columnTOTAL_IVA_COMPUTABLE As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "FACTURAS_COMPRA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCION_TIPO_CREDITOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_CREDITO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPO_PORCENTAJE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_PORCENTAJE_IVA
            End Get
        End Property

        Public ReadOnly Property TIPO_CREDITOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_CREDITO
            End Get
        End Property

        Public ReadOnly Property TOTAL_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_GRAVADO
            End Get
        End Property

        Public ReadOnly Property TOTAL_IVA_COMPUTABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_IVA_COMPUTABLE
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As FACTURAS_COMPRARow
            Get
                Return CType(Me.Rows(index), FACTURAS_COMPRARow)
            End Get
        End Property

        Public Sub AddFACTURAS_COMPRARow(ByVal row As FACTURAS_COMPRARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewFACTURAS_COMPRARow() As FACTURAS_COMPRARow
            Return CType(Me.NewRow(), FACTURAS_COMPRARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FACTURAS_COMPRADataTable = CType(MyBase.Clone(), FACTURAS_COMPRADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FACTURAS_COMPRADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION_TIPO_CREDITO = MyBase.Columns("DESCRIPCION_TIPO_CREDITO")
            Me.columnDESCRIPCION_TIPO_PORCENTAJE_IVA = MyBase.Columns("DESCRIPCION_TIPO_PORCENTAJE_IVA")
            Me.columnTIPO_CREDITO = MyBase.Columns("TIPO_CREDITO")
            Me.columnTOTAL_GRAVADO = MyBase.Columns("TOTAL_GRAVADO")
            Me.columnTOTAL_IVA_COMPUTABLE = MyBase.Columns("TOTAL_IVA_COMPUTABLE")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION_TIPO_CREDITO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_CREDITO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_CREDITO)
            Me.columnDESCRIPCION_TIPO_PORCENTAJE_IVA = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_PORCENTAJE_IVA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_PORCENTAJE_IVA)
            Me.columnTIPO_CREDITO = New Global.System.Data.DataColumn("TIPO_CREDITO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_CREDITO)
            Me.columnTOTAL_GRAVADO = New Global.System.Data.DataColumn("TOTAL_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_GRAVADO)
            Me.columnTOTAL_IVA_COMPUTABLE = New Global.System.Data.DataColumn("TOTAL_IVA_COMPUTABLE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_IVA_COMPUTABLE)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FACTURAS_COMPRARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FACTURAS_COMPRARow)
        End Function
    End Class

    Partial Public Class FACTURAS_COMPRARow
        Inherits Global.System.Data.DataRow

        Private tableFACTURAS_COMPRA As FACTURAS_COMPRADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFACTURAS_COMPRA = CType(Me.Table, FACTURAS_COMPRADataTable)
        End Sub

        Public Property DESCRIPCION_TIPO_CREDITO() As String
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS_COMPRA.DESCRIPCION_TIPO_CREDITOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_CREDITO' de la tabla 'FACTURAS_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableFACTURAS_COMPRA.DESCRIPCION_TIPO_CREDITOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_TIPO_PORCENTAJE_IVA() As String
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS_COMPRA.DESCRIPCION_TIPO_PORCENTAJE_IVAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_PORCENTAJE_IVA' de la tabla 'FACTURAS_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableFACTURAS_COMPRA.DESCRIPCION_TIPO_PORCENTAJE_IVAColumn) = value
            End Set
        End Property

        Public Property TIPO_CREDITO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS_COMPRA.TIPO_CREDITOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CREDITO' de la tabla 'FACTURAS_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableFACTURAS_COMPRA.TIPO_CREDITOColumn) = value
            End Set
        End Property

        Public Property TOTAL_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS_COMPRA.TOTAL_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_GRAVADO' de la tabla 'FACTURAS_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableFACTURAS_COMPRA.TOTAL_GRAVADOColumn) = value
            End Set
        End Property

        Public Property TOTAL_IVA_COMPUTABLE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS_COMPRA.TOTAL_IVA_COMPUTABLEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_IVA_COMPUTABLE' de la tabla 'FACTURAS_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableFACTURAS_COMPRA.TOTAL_IVA_COMPUTABLEColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class FACTURAS_COMPRA_NO_GRAVADASDataTable
        Inherits Global.System.Data.TypedTableBase(Of FACTURAS_COMPRA_NO_GRAVADASRow)

        Private columnDESCRIPCION_OPERACION As Global.System.Data.DataColumn
        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "FACTURAS_COMPRA_NO_GRAVADAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCION_OPERACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_OPERACION
            End Get
        End Property

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As FACTURAS_COMPRA_NO_GRAVADASRow
            Get
                Return CType(Me.Rows(index), FACTURAS_COMPRA_NO_GRAVADASRow)
            End Get
        End Property

        Public Sub AddFACTURAS_COMPRA_NO_GRAVADASRow(ByVal row As FACTURAS_COMPRA_NO_GRAVADASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewFACTURAS_COMPRA_NO_GRAVADASRow() As FACTURAS_COMPRA_NO_GRAVADASRow
            Return CType(Me.NewRow(), FACTURAS_COMPRA_NO_GRAVADASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FACTURAS_COMPRA_NO_GRAVADASDataTable = CType(MyBase.Clone(), FACTURAS_COMPRA_NO_GRAVADASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FACTURAS_COMPRA_NO_GRAVADASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION_OPERACION = MyBase.Columns("DESCRIPCION_OPERACION")
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION_OPERACION = New Global.System.Data.DataColumn("DESCRIPCION_OPERACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_OPERACION)
            Me.columnIMPORTE_TOTAL = New Global.System.Data.DataColumn("IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FACTURAS_COMPRA_NO_GRAVADASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FACTURAS_COMPRA_NO_GRAVADASRow)
        End Function
    End Class

    Partial Public Class FACTURAS_COMPRA_NO_GRAVADASRow
        Inherits Global.System.Data.DataRow

        Private tableFACTURAS_COMPRA_NO_GRAVADAS As FACTURAS_COMPRA_NO_GRAVADASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFACTURAS_COMPRA_NO_GRAVADAS = CType(Me.Table, FACTURAS_COMPRA_NO_GRAVADASDataTable)
        End Sub

        Public Property DESCRIPCION_OPERACION() As String
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS_COMPRA_NO_GRAVADAS.DESCRIPCION_OPERACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_OPERACION' de la tabla 'FACTURAS_COMPRA_NO_GRAVADAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableFACTURAS_COMPRA_NO_GRAVADAS.DESCRIPCION_OPERACIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS_COMPRA_NO_GRAVADAS.IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'FACTURAS_COMPRA_NO_GRAVADAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableFACTURAS_COMPRA_NO_GRAVADAS.IMPORTE_TOTALColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class FACTURAS_VENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of FACTURAS_VENTARow)

        Private columnCODIGO_ACTIVIDAD As Global.System.Data.DataColumn
        Private columnDESCRIPCION_ACTIVIDAD As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO_PORCENTAJE_IVA As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO_RESPONSABLE As Global.System.Data.DataColumn
        Private columnTIPO_PORCENTAJE_IVA As Global.System.Data.DataColumn
        Private columnTIPO_RESPONSABLE As Global.System.Data.DataColumn
        Private columnTOTAL As Global.System.Data.DataColumn
        Private columnTOTAL_GRAVADO As Global.System.Data.DataColumn
        Private columnTOTAL_IVA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "FACTURAS_VENTA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGO_ACTIVIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_ACTIVIDAD
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_ACTIVIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_ACTIVIDAD
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPO_PORCENTAJE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_PORCENTAJE_IVA
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPO_RESPONSABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_RESPONSABLE
            End Get
        End Property

        Public ReadOnly Property TIPO_PORCENTAJE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_PORCENTAJE_IVA
            End Get
        End Property

        Public ReadOnly Property TIPO_RESPONSABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_RESPONSABLE
            End Get
        End Property

        Public ReadOnly Property TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL
            End Get
        End Property

        Public ReadOnly Property TOTAL_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_GRAVADO
            End Get
        End Property

        Public ReadOnly Property TOTAL_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_IVA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As FACTURAS_VENTARow
            Get
                Return CType(Me.Rows(index), FACTURAS_VENTARow)
            End Get
        End Property

        Public Sub AddFACTURAS_VENTARow(ByVal row As FACTURAS_VENTARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewFACTURAS_VENTARow() As FACTURAS_VENTARow
            Return CType(Me.NewRow(), FACTURAS_VENTARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FACTURAS_VENTADataTable = CType(MyBase.Clone(), FACTURAS_VENTADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FACTURAS_VENTADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO_ACTIVIDAD = MyBase.Columns("CODIGO_ACTIVIDAD")
            Me.columnDESCRIPCION_ACTIVIDAD = MyBase.Columns("DESCRIPCION_ACTIVIDAD")
            Me.columnDESCRIPCION_TIPO_PORCENTAJE_IVA = MyBase.Columns("DESCRIPCION_TIPO_PORCENTAJE_IVA")
            Me.columnDESCRIPCION_TIPO_RESPONSABLE = MyBase.Columns("DESCRIPCION_TIPO_RESPONSABLE")
            Me.columnTIPO_PORCENTAJE_IVA = MyBase.Columns("TIPO_PORCENTAJE_IVA")
            Me.columnTIPO_RESPONSABLE = MyBase.Columns("TIPO_RESPONSABLE")
            Me.columnTOTAL = MyBase.Columns("TOTAL")
            Me.columnTOTAL_GRAVADO = MyBase.Columns("TOTAL_GRAVADO")
            Me.columnTOTAL_IVA = MyBase.Columns("TOTAL_IVA")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO_ACTIVIDAD = New Global.System.Data.DataColumn("CODIGO_ACTIVIDAD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_ACTIVIDAD)
            Me.columnDESCRIPCION_ACTIVIDAD = New Global.System.Data.DataColumn("DESCRIPCION_ACTIVIDAD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_ACTIVIDAD)
            Me.columnDESCRIPCION_TIPO_PORCENTAJE_IVA = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_PORCENTAJE_IVA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_PORCENTAJE_IVA)
            Me.columnDESCRIPCION_TIPO_RESPONSABLE = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_RESPONSABLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_RESPONSABLE)
            Me.columnTIPO_PORCENTAJE_IVA = New Global.System.Data.DataColumn("TIPO_PORCENTAJE_IVA", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_PORCENTAJE_IVA)
            Me.columnTIPO_RESPONSABLE = New Global.System.Data.DataColumn("TIPO_RESPONSABLE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_RESPONSABLE)
            Me.columnTOTAL = New Global.System.Data.DataColumn("TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL)
            Me.columnTOTAL_GRAVADO = New Global.System.Data.DataColumn("TOTAL_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_GRAVADO)
            Me.columnTOTAL_IVA = New Global.System.Data.DataColumn("TOTAL_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_IVA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FACTURAS_VENTARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FACTURAS_VENTARow)
        End Function
    End Class

    Partial Public Class FACTURAS_VENTARow
        Inherits Global.System.Data.DataRow

        Private tableFACTURAS_VENTA As FACTURAS_VENTADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFACTURAS_VENTA = CType(Me.Table, FACTURAS_VENTADataTable)
        End Sub

        Public Property CODIGO_ACTIVIDAD() As String
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS_VENTA.CODIGO_ACTIVIDADColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_ACTIVIDAD' de la tabla 'FACTURAS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableFACTURAS_VENTA.CODIGO_ACTIVIDADColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_ACTIVIDAD() As String
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS_VENTA.DESCRIPCION_ACTIVIDADColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_ACTIVIDAD' de la tabla 'FACTURAS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableFACTURAS_VENTA.DESCRIPCION_ACTIVIDADColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_TIPO_PORCENTAJE_IVA() As String
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS_VENTA.DESCRIPCION_TIPO_PORCENTAJE_IVAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_PORCENTAJE_IVA' de la tabla 'FACTURAS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableFACTURAS_VENTA.DESCRIPCION_TIPO_PORCENTAJE_IVAColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_TIPO_RESPONSABLE() As String
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS_VENTA.DESCRIPCION_TIPO_RESPONSABLEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_RESPONSABLE' de la tabla 'FACTURAS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableFACTURAS_VENTA.DESCRIPCION_TIPO_RESPONSABLEColumn) = value
            End Set
        End Property

        Public Property TIPO_PORCENTAJE_IVA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS_VENTA.TIPO_PORCENTAJE_IVAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_PORCENTAJE_IVA' de la tabla 'FACTURAS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableFACTURAS_VENTA.TIPO_PORCENTAJE_IVAColumn) = value
            End Set
        End Property

        Public Property TIPO_RESPONSABLE() As Integer
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS_VENTA.TIPO_RESPONSABLEColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_RESPONSABLE' de la tabla 'FACTURAS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableFACTURAS_VENTA.TIPO_RESPONSABLEColumn) = value
            End Set
        End Property

        Public Property TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS_VENTA.TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL' de la tabla 'FACTURAS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableFACTURAS_VENTA.TOTALColumn) = value
            End Set
        End Property

        Public Property TOTAL_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS_VENTA.TOTAL_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_GRAVADO' de la tabla 'FACTURAS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableFACTURAS_VENTA.TOTAL_GRAVADOColumn) = value
            End Set
        End Property

        Public Property TOTAL_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS_VENTA.TOTAL_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_IVA' de la tabla 'FACTURAS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableFACTURAS_VENTA.TOTAL_IVAColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class RESUMENDataTable
        Inherits Global.System.Data.TypedTableBase(Of RESUMENRow)

        Private columnAFIP As Global.System.Data.DataColumn
        Private columnCONCEPTO As Global.System.Data.DataColumn
        Private columnCONTRIBUYENTE As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "RESUMEN"
            Me.InitClass()
        End Sub

        Public ReadOnly Property AFIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAFIP
            End Get
        End Property

        Public ReadOnly Property CONCEPTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONCEPTO
            End Get
        End Property

        Public ReadOnly Property CONTRIBUYENTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONTRIBUYENTE
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RESUMENRow
            Get
                Return CType(Me.Rows(index), RESUMENRow)
            End Get
        End Property

        Public Sub AddRESUMENRow(ByVal row As RESUMENRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRESUMENRow() As RESUMENRow
            Return CType(Me.NewRow(), RESUMENRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RESUMENDataTable = CType(MyBase.Clone(), RESUMENDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RESUMENDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnAFIP = MyBase.Columns("AFIP")
            Me.columnCONCEPTO = MyBase.Columns("CONCEPTO")
            Me.columnCONTRIBUYENTE = MyBase.Columns("CONTRIBUYENTE")
        End Sub

        Private Sub InitClass()
            Me.columnAFIP = New Global.System.Data.DataColumn("AFIP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAFIP)
            Me.columnCONCEPTO = New Global.System.Data.DataColumn("CONCEPTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONCEPTO)
            Me.columnCONTRIBUYENTE = New Global.System.Data.DataColumn("CONTRIBUYENTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONTRIBUYENTE)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RESUMENRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RESUMENRow)
        End Function
    End Class

    Partial Public Class RESUMENRow
        Inherits Global.System.Data.DataRow

        Private tableRESUMEN As RESUMENDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRESUMEN = CType(Me.Table, RESUMENDataTable)
        End Sub

        Public Property AFIP() As String
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN.AFIPColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'AFIP' de la tabla 'RESUMEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRESUMEN.AFIPColumn) = value
            End Set
        End Property

        Public Property CONCEPTO() As String
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN.CONCEPTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CONCEPTO' de la tabla 'RESUMEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRESUMEN.CONCEPTOColumn) = value
            End Set
        End Property

        Public Property CONTRIBUYENTE() As String
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN.CONTRIBUYENTEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CONTRIBUYENTE' de la tabla 'RESUMEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRESUMEN.CONTRIBUYENTEColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_ACTIVIDADESDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_ACTIVIDADESRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_ACTIVIDADES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_ACTIVIDADESRow
            Get
                Return CType(Me.Rows(index), TABLA_ACTIVIDADESRow)
            End Get
        End Property

        Public Sub AddTABLA_ACTIVIDADESRow(ByVal row As TABLA_ACTIVIDADESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_ACTIVIDADESRow() As TABLA_ACTIVIDADESRow
            Return CType(Me.NewRow(), TABLA_ACTIVIDADESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_ACTIVIDADESDataTable = CType(MyBase.Clone(), TABLA_ACTIVIDADESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_ACTIVIDADESDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_ACTIVIDADESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_ACTIVIDADESRow)
        End Function
    End Class

    Partial Public Class TABLA_ACTIVIDADESRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_ACTIVIDADES As TABLA_ACTIVIDADESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_ACTIVIDADES = CType(Me.Table, TABLA_ACTIVIDADESDataTable)
        End Sub
    End Class
End Class
