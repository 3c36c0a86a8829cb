Partial Public Class DataSetListados_movimientos_ventas_facturas_registros_facturas
    Private tableTABLA_PROVINCIAS As TABLA_PROVINCIASDataTable
    Private tableREGISTROS_VENTAS_FACTURAS As REGISTROS_VENTAS_FACTURASDataTable
    Private tableTABLA_CLIENTES As TABLA_CLIENTESDataTable
    Private tableTIPOS_CONDICION_VENTA As TIPOS_CONDICION_VENTADataTable
    Private tableTABLA_LOCALES As TABLA_LOCALESDataTable
    Private tableTABLA_VENDEDORES As TABLA_VENDEDORESDataTable
    Private tableTABLA_UNIDADES_NEGOCIO As TABLA_UNIDADES_NEGOCIODataTable
    Private tableTABLA_CONDICION_IVA As TABLA_CONDICION_IVADataTable
    Private tableTABLA_PUNTOS_VENTA As TABLA_PUNTOS_VENTADataTable
    Private tableTABLA_ESTABLECIMIENTOS As TABLA_ESTABLECIMIENTOSDataTable
    Private tableMES As MESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_ventas_facturas_registros_facturas"
        Me.tableTABLA_PROVINCIAS = New TABLA_PROVINCIASDataTable()
        MyBase.Tables.Add(Me.tableTABLA_PROVINCIAS)
        Me.tableREGISTROS_VENTAS_FACTURAS = New REGISTROS_VENTAS_FACTURASDataTable()
        MyBase.Tables.Add(Me.tableREGISTROS_VENTAS_FACTURAS)
        Me.tableTABLA_CLIENTES = New TABLA_CLIENTESDataTable()
        MyBase.Tables.Add(Me.tableTABLA_CLIENTES)
        Me.tableTIPOS_CONDICION_VENTA = New TIPOS_CONDICION_VENTADataTable()
        MyBase.Tables.Add(Me.tableTIPOS_CONDICION_VENTA)
        Me.tableTABLA_LOCALES = New TABLA_LOCALESDataTable()
        MyBase.Tables.Add(Me.tableTABLA_LOCALES)
        Me.tableTABLA_VENDEDORES = New TABLA_VENDEDORESDataTable()
        MyBase.Tables.Add(Me.tableTABLA_VENDEDORES)
        Me.tableTABLA_UNIDADES_NEGOCIO = New TABLA_UNIDADES_NEGOCIODataTable()
        MyBase.Tables.Add(Me.tableTABLA_UNIDADES_NEGOCIO)
        Me.tableTABLA_CONDICION_IVA = New TABLA_CONDICION_IVADataTable()
        MyBase.Tables.Add(Me.tableTABLA_CONDICION_IVA)
        Me.tableTABLA_PUNTOS_VENTA = New TABLA_PUNTOS_VENTADataTable()
        MyBase.Tables.Add(Me.tableTABLA_PUNTOS_VENTA)
        Me.tableTABLA_ESTABLECIMIENTOS = New TABLA_ESTABLECIMIENTOSDataTable()
        MyBase.Tables.Add(Me.tableTABLA_ESTABLECIMIENTOS)
        Me.tableMES = New MESDataTable()
        MyBase.Tables.Add(Me.tableMES)
    End Sub

    Public ReadOnly Property TABLA_PROVINCIAS() As TABLA_PROVINCIASDataTable
        Get
            Return Me.tableTABLA_PROVINCIAS
        End Get
    End Property

    Public ReadOnly Property REGISTROS_VENTAS_FACTURAS() As REGISTROS_VENTAS_FACTURASDataTable
        Get
            Return Me.tableREGISTROS_VENTAS_FACTURAS
        End Get
    End Property

    Public ReadOnly Property TABLA_CLIENTES() As TABLA_CLIENTESDataTable
        Get
            Return Me.tableTABLA_CLIENTES
        End Get
    End Property

    Public ReadOnly Property TIPOS_CONDICION_VENTA() As TIPOS_CONDICION_VENTADataTable
        Get
            Return Me.tableTIPOS_CONDICION_VENTA
        End Get
    End Property

    Public ReadOnly Property TABLA_LOCALES() As TABLA_LOCALESDataTable
        Get
            Return Me.tableTABLA_LOCALES
        End Get
    End Property

    Public ReadOnly Property TABLA_VENDEDORES() As TABLA_VENDEDORESDataTable
        Get
            Return Me.tableTABLA_VENDEDORES
        End Get
    End Property

    Public ReadOnly Property TABLA_UNIDADES_NEGOCIO() As TABLA_UNIDADES_NEGOCIODataTable
        Get
            Return Me.tableTABLA_UNIDADES_NEGOCIO
        End Get
    End Property

    Public ReadOnly Property TABLA_CONDICION_IVA() As TABLA_CONDICION_IVADataTable
        Get
            Return Me.tableTABLA_CONDICION_IVA
        End Get
    End Property

    Public ReadOnly Property TABLA_PUNTOS_VENTA() As TABLA_PUNTOS_VENTADataTable
        Get
            Return Me.tableTABLA_PUNTOS_VENTA
        End Get
    End Property

    Public ReadOnly Property TABLA_ESTABLECIMIENTOS() As TABLA_ESTABLECIMIENTOSDataTable
        Get
            Return Me.tableTABLA_ESTABLECIMIENTOS
        End Get
    End Property

    Public ReadOnly Property MES() As MESDataTable
        Get
            Return Me.tableMES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_ventas_facturas_registros_facturas = CType(MyBase.Clone(), DataSetListados_movimientos_ventas_facturas_registros_facturas)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTABLA_PROVINCIAS = CType(MyBase.Tables("TABLA_PROVINCIAS"), TABLA_PROVINCIASDataTable)
        If Me.tableTABLA_PROVINCIAS IsNot Nothing Then Me.tableTABLA_PROVINCIAS.InitVars()
        Me.tableREGISTROS_VENTAS_FACTURAS = CType(MyBase.Tables("REGISTROS_VENTAS_FACTURAS"), REGISTROS_VENTAS_FACTURASDataTable)
        If Me.tableREGISTROS_VENTAS_FACTURAS IsNot Nothing Then Me.tableREGISTROS_VENTAS_FACTURAS.InitVars()
        Me.tableTABLA_CLIENTES = CType(MyBase.Tables("TABLA_CLIENTES"), TABLA_CLIENTESDataTable)
        If Me.tableTABLA_CLIENTES IsNot Nothing Then Me.tableTABLA_CLIENTES.InitVars()
        Me.tableTIPOS_CONDICION_VENTA = CType(MyBase.Tables("TIPOS_CONDICION_VENTA"), TIPOS_CONDICION_VENTADataTable)
        If Me.tableTIPOS_CONDICION_VENTA IsNot Nothing Then Me.tableTIPOS_CONDICION_VENTA.InitVars()
        Me.tableTABLA_LOCALES = CType(MyBase.Tables("TABLA_LOCALES"), TABLA_LOCALESDataTable)
        If Me.tableTABLA_LOCALES IsNot Nothing Then Me.tableTABLA_LOCALES.InitVars()
        Me.tableTABLA_VENDEDORES = CType(MyBase.Tables("TABLA_VENDEDORES"), TABLA_VENDEDORESDataTable)
        If Me.tableTABLA_VENDEDORES IsNot Nothing Then Me.tableTABLA_VENDEDORES.InitVars()
        Me.tableTABLA_UNIDADES_NEGOCIO = CType(MyBase.Tables("TABLA_UNIDADES_NEGOCIO"), TABLA_UNIDADES_NEGOCIODataTable)
        If Me.tableTABLA_UNIDADES_NEGOCIO IsNot Nothing Then Me.tableTABLA_UNIDADES_NEGOCIO.InitVars()
        Me.tableTABLA_CONDICION_IVA = CType(MyBase.Tables("TABLA_CONDICION_IVA"), TABLA_CONDICION_IVADataTable)
        If Me.tableTABLA_CONDICION_IVA IsNot Nothing Then Me.tableTABLA_CONDICION_IVA.InitVars()
        Me.tableTABLA_PUNTOS_VENTA = CType(MyBase.Tables("TABLA_PUNTOS_VENTA"), TABLA_PUNTOS_VENTADataTable)
        If Me.tableTABLA_PUNTOS_VENTA IsNot Nothing Then Me.tableTABLA_PUNTOS_VENTA.InitVars()
        Me.tableTABLA_ESTABLECIMIENTOS = CType(MyBase.Tables("TABLA_ESTABLECIMIENTOS"), TABLA_ESTABLECIMIENTOSDataTable)
        If Me.tableTABLA_ESTABLECIMIENTOS IsNot Nothing Then Me.tableTABLA_ESTABLECIMIENTOS.InitVars()
        Me.tableMES = CType(MyBase.Tables("MES"), MESDataTable)
        If Me.tableMES IsNot Nothing Then Me.tableMES.InitVars()
    End Sub

    Partial Public Class TABLA_PROVINCIASDataTable
        Private columnCODIGO_PROVINCIA As Global.System.Data.DataColumn
        Private columnNOMBRE_PROVINCIA As Global.System.Data.DataColumn
        Private columnSUM_GRAVADO As Global.System.Data.DataColumn
        Private columnSUM_EXENTO As Global.System.Data.DataColumn
        Private columnSUM_NO_GRAVADO As Global.System.Data.DataColumn
        Private columnSUM_IVA As Global.System.Data.DataColumn
        Private columnSUM_PERCEPCION_IVA As Global.System.Data.DataColumn
        Private columnSUM_PERCEPCION_IIBB As Global.System.Data.DataColumn
        Private columnSUM_PERCEPCION_MUNICIPAL As Global.System.Data.DataColumn
        Private columnSUM_IMPUESTO_INTERNO As Global.System.Data.DataColumn
        Private columnSUM_IMPUESTO_ICLYGN As Global.System.Data.DataColumn
        Private columnSUM_IMPUESTO_TH As Global.System.Data.DataColumn
        Private columnSUM_PERCEPCION_IVA_NO_CATEGORIZADO As Global.System.Data.DataColumn
        Private columnSUM_TASA_FORESTAL As Global.System.Data.DataColumn
        Private columnSUM_TOTAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_PROVINCIAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGO_PROVINCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_PROVINCIA
            End Get
        End Property

        Public ReadOnly Property NOMBRE_PROVINCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE_PROVINCIA
            End Get
        End Property

        Public ReadOnly Property SUM_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_GRAVADO
            End Get
        End Property

        Public ReadOnly Property SUM_EXENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_EXENTO
            End Get
        End Property

        Public ReadOnly Property SUM_NO_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_NO_GRAVADO
            End Get
        End Property

        Public ReadOnly Property SUM_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_PERCEPCION_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PERCEPCION_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_PERCEPCION_IIBBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PERCEPCION_IIBB
            End Get
        End Property

        Public ReadOnly Property SUM_PERCEPCION_MUNICIPALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PERCEPCION_MUNICIPAL
            End Get
        End Property

        Public ReadOnly Property SUM_IMPUESTO_INTERNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPUESTO_INTERNO
            End Get
        End Property

        Public ReadOnly Property SUM_IMPUESTO_ICLYGNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPUESTO_ICLYGN
            End Get
        End Property

        Public ReadOnly Property SUM_IMPUESTO_THColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPUESTO_TH
            End Get
        End Property

        Public ReadOnly Property SUM_PERCEPCION_IVA_NO_CATEGORIZADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PERCEPCION_IVA_NO_CATEGORIZADO
            End Get
        End Property

        Public ReadOnly Property SUM_TASA_FORESTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_TASA_FORESTAL
            End Get
        End Property

        Public ReadOnly Property SUM_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_TOTAL
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_PROVINCIASRow
            Get
                Return CType(Me.Rows(index), TABLA_PROVINCIASRow)
            End Get
        End Property

        Public Event TABLA_PROVINCIASRowChanging As TABLA_PROVINCIASRowChangeEventHandler

        Public Event TABLA_PROVINCIASRowChanged As TABLA_PROVINCIASRowChangeEventHandler

        Public Event TABLA_PROVINCIASRowDeleting As TABLA_PROVINCIASRowChangeEventHandler

        Public Event TABLA_PROVINCIASRowDeleted As TABLA_PROVINCIASRowChangeEventHandler

        Public Sub AddTABLA_PROVINCIASRow(ByVal row As TABLA_PROVINCIASRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_PROVINCIASDataTable = CType(MyBase.Clone(), TABLA_PROVINCIASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_PROVINCIASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO_PROVINCIA = MyBase.Columns("CODIGO_PROVINCIA")
            Me.columnNOMBRE_PROVINCIA = MyBase.Columns("NOMBRE_PROVINCIA")
            Me.columnSUM_GRAVADO = MyBase.Columns("SUM_GRAVADO")
            Me.columnSUM_EXENTO = MyBase.Columns("SUM_EXENTO")
            Me.columnSUM_NO_GRAVADO = MyBase.Columns("SUM_NO_GRAVADO")
            Me.columnSUM_IVA = MyBase.Columns("SUM_IVA")
            Me.columnSUM_PERCEPCION_IVA = MyBase.Columns("SUM_PERCEPCION_IVA")
            Me.columnSUM_PERCEPCION_IIBB = MyBase.Columns("SUM_PERCEPCION_IIBB")
            Me.columnSUM_PERCEPCION_MUNICIPAL = MyBase.Columns("SUM_PERCEPCION_MUNICIPAL")
            Me.columnSUM_IMPUESTO_INTERNO = MyBase.Columns("SUM_IMPUESTO_INTERNO")
            Me.columnSUM_IMPUESTO_ICLYGN = MyBase.Columns("SUM_IMPUESTO_ICLYGN")
            Me.columnSUM_IMPUESTO_TH = MyBase.Columns("SUM_IMPUESTO_TH")
            Me.columnSUM_PERCEPCION_IVA_NO_CATEGORIZADO = MyBase.Columns("SUM_PERCEPCION_IVA_NO_CATEGORIZADO")
            Me.columnSUM_TASA_FORESTAL = MyBase.Columns("SUM_TASA_FORESTAL")
            Me.columnSUM_TOTAL = MyBase.Columns("SUM_TOTAL")
        End Sub
    End Class

    Partial Public Class TABLA_PROVINCIASRow
        Inherits Global.System.Data.DataRow
        Private tableTABLA_PROVINCIAS As TABLA_PROVINCIASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_PROVINCIAS = CType(Me.Table, TABLA_PROVINCIASDataTable)
        End Sub

        Public Property CODIGO_PROVINCIA() As Short
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVINCIAS.CODIGO_PROVINCIAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_PROVINCIA' de la tabla 'TABLA_PROVINCIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableTABLA_PROVINCIAS.CODIGO_PROVINCIAColumn) = value
            End Set
        End Property

        Public Property NOMBRE_PROVINCIA() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVINCIAS.NOMBRE_PROVINCIAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE_PROVINCIA' de la tabla 'TABLA_PROVINCIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_PROVINCIAS.NOMBRE_PROVINCIAColumn) = value
            End Set
        End Property

        Public Property SUM_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVINCIAS.SUM_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_GRAVADO' de la tabla 'TABLA_PROVINCIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PROVINCIAS.SUM_GRAVADOColumn) = value
            End Set
        End Property

        Public Property SUM_EXENTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVINCIAS.SUM_EXENTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_EXENTO' de la tabla 'TABLA_PROVINCIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PROVINCIAS.SUM_EXENTOColumn) = value
            End Set
        End Property

        Public Property SUM_NO_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVINCIAS.SUM_NO_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_NO_GRAVADO' de la tabla 'TABLA_PROVINCIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PROVINCIAS.SUM_NO_GRAVADOColumn) = value
            End Set
        End Property

        Public Property SUM_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVINCIAS.SUM_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IVA' de la tabla 'TABLA_PROVINCIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PROVINCIAS.SUM_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVINCIAS.SUM_PERCEPCION_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_IVA' de la tabla 'TABLA_PROVINCIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PROVINCIAS.SUM_PERCEPCION_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_IIBB() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVINCIAS.SUM_PERCEPCION_IIBBColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_IIBB' de la tabla 'TABLA_PROVINCIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PROVINCIAS.SUM_PERCEPCION_IIBBColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_MUNICIPAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVINCIAS.SUM_PERCEPCION_MUNICIPALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_MUNICIPAL' de la tabla 'TABLA_PROVINCIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PROVINCIAS.SUM_PERCEPCION_MUNICIPALColumn) = value
            End Set
        End Property

        Public Property SUM_IMPUESTO_INTERNO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVINCIAS.SUM_IMPUESTO_INTERNOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPUESTO_INTERNO' de la tabla 'TABLA_PROVINCIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PROVINCIAS.SUM_IMPUESTO_INTERNOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPUESTO_ICLYGN() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVINCIAS.SUM_IMPUESTO_ICLYGNColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPUESTO_ICLYGN' de la tabla 'TABLA_PROVINCIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PROVINCIAS.SUM_IMPUESTO_ICLYGNColumn) = value
            End Set
        End Property

        Public Property SUM_IMPUESTO_TH() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVINCIAS.SUM_IMPUESTO_THColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPUESTO_TH' de la tabla 'TABLA_PROVINCIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PROVINCIAS.SUM_IMPUESTO_THColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_IVA_NO_CATEGORIZADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVINCIAS.SUM_PERCEPCION_IVA_NO_CATEGORIZADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_IVA_NO_CATEGORIZADO' de la tabla 'TABLA_PROVINCIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PROVINCIAS.SUM_PERCEPCION_IVA_NO_CATEGORIZADOColumn) = value
            End Set
        End Property

        Public Property SUM_TASA_FORESTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVINCIAS.SUM_TASA_FORESTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_TASA_FORESTAL' de la tabla 'TABLA_PROVINCIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PROVINCIAS.SUM_TASA_FORESTALColumn) = value
            End Set
        End Property

        Public Property SUM_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVINCIAS.SUM_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_TOTAL' de la tabla 'TABLA_PROVINCIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PROVINCIAS.SUM_TOTALColumn) = value
            End Set
        End Property
    End Class

    Public Class TABLA_PROVINCIASRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TABLA_PROVINCIASRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As TABLA_PROVINCIASRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As TABLA_PROVINCIASRow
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

    Public Delegate Sub TABLA_PROVINCIASRowChangeEventHandler(ByVal sender As Object, ByVal e As TABLA_PROVINCIASRowChangeEvent)

    Partial Public Class REGISTROS_VENTAS_FACTURASDataTable
        Inherits Global.System.Data.TypedTableBase(Of REGISTROS_VENTAS_FACTURASRow)
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn
        Private columnNUMERO_LOCAL As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "REGISTROS_VENTAS_FACTURAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_CUIT
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_LOCAL
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As REGISTROS_VENTAS_FACTURASRow
            Get
                Return CType(Me.Rows(index), REGISTROS_VENTAS_FACTURASRow)
            End Get
        End Property

        Public Sub AddREGISTROS_VENTAS_FACTURASRow(ByVal row As REGISTROS_VENTAS_FACTURASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewREGISTROS_VENTAS_FACTURASRow() As REGISTROS_VENTAS_FACTURASRow
            Return CType(Me.NewRow(), REGISTROS_VENTAS_FACTURASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REGISTROS_VENTAS_FACTURASDataTable = CType(MyBase.Clone(), REGISTROS_VENTAS_FACTURASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REGISTROS_VENTAS_FACTURASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnREGISTRO_CUIT = MyBase.Columns("REGISTRO_CUIT")
            Me.columnNUMERO_LOCAL = MyBase.Columns("NUMERO_LOCAL")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
        End Sub

        Private Sub InitClass()
            Me.columnREGISTRO_CUIT = New Global.System.Data.DataColumn("REGISTRO_CUIT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUIT)
            Me.columnNUMERO_LOCAL = New Global.System.Data.DataColumn("NUMERO_LOCAL", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REGISTROS_VENTAS_FACTURASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REGISTROS_VENTAS_FACTURASRow)
        End Function
    End Class

    Partial Public Class REGISTROS_VENTAS_FACTURASRow
    End Class

    Partial Public Class TABLA_CLIENTESDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_CLIENTESRow)
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnSUM_GRAVADO As Global.System.Data.DataColumn
        Private columnSUM_EXENTO As Global.System.Data.DataColumn
        Private columnSUM_NO_GRAVADO As Global.System.Data.DataColumn
        Private columnSUM_IVA As Global.System.Data.DataColumn
        Private columnSUM_PERCEPCION_IVA As Global.System.Data.DataColumn
        Private columnSUM_PERCEPCION_IIBB As Global.System.Data.DataColumn
        Private columnSUM_PERCEPCION_MUNICIPAL As Global.System.Data.DataColumn
        Private columnSUM_IMPUESTO_INTERNO As Global.System.Data.DataColumn
        Private columnSUM_IMPUESTO_ICLYGN As Global.System.Data.DataColumn
        Private columnSUM_IMPUESTO_TH As Global.System.Data.DataColumn
        Private columnSUM_PERCEPCION_IVA_NO_CATEGORIZADO As Global.System.Data.DataColumn
        Private columnSUM_TASA_FORESTAL As Global.System.Data.DataColumn
        Private columnSUM_TOTAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_CLIENTES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property NUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property

        Public ReadOnly Property SUM_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_GRAVADO
            End Get
        End Property

        Public ReadOnly Property SUM_EXENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_EXENTO
            End Get
        End Property

        Public ReadOnly Property SUM_NO_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_NO_GRAVADO
            End Get
        End Property

        Public ReadOnly Property SUM_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_PERCEPCION_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PERCEPCION_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_PERCEPCION_IIBBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PERCEPCION_IIBB
            End Get
        End Property

        Public ReadOnly Property SUM_PERCEPCION_MUNICIPALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PERCEPCION_MUNICIPAL
            End Get
        End Property

        Public ReadOnly Property SUM_IMPUESTO_INTERNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPUESTO_INTERNO
            End Get
        End Property

        Public ReadOnly Property SUM_IMPUESTO_ICLYGNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPUESTO_ICLYGN
            End Get
        End Property

        Public ReadOnly Property SUM_IMPUESTO_THColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPUESTO_TH
            End Get
        End Property

        Public ReadOnly Property SUM_PERCEPCION_IVA_NO_CATEGORIZADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PERCEPCION_IVA_NO_CATEGORIZADO
            End Get
        End Property

        Public ReadOnly Property SUM_TASA_FORESTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_TASA_FORESTAL
            End Get
        End Property

        Public ReadOnly Property SUM_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_TOTAL
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_CLIENTESRow
            Get
                Return CType(Me.Rows(index), TABLA_CLIENTESRow)
            End Get
        End Property

        Public Sub AddTABLA_CLIENTESRow(ByVal row As TABLA_CLIENTESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_CLIENTESRow() As TABLA_CLIENTESRow
            Return CType(Me.NewRow(), TABLA_CLIENTESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_CLIENTESDataTable = CType(MyBase.Clone(), TABLA_CLIENTESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_CLIENTESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnSUM_GRAVADO = MyBase.Columns("SUM_GRAVADO")
            Me.columnSUM_EXENTO = MyBase.Columns("SUM_EXENTO")
            Me.columnSUM_NO_GRAVADO = MyBase.Columns("SUM_NO_GRAVADO")
            Me.columnSUM_IVA = MyBase.Columns("SUM_IVA")
            Me.columnSUM_PERCEPCION_IVA = MyBase.Columns("SUM_PERCEPCION_IVA")
            Me.columnSUM_PERCEPCION_IIBB = MyBase.Columns("SUM_PERCEPCION_IIBB")
            Me.columnSUM_PERCEPCION_MUNICIPAL = MyBase.Columns("SUM_PERCEPCION_MUNICIPAL")
            Me.columnSUM_IMPUESTO_INTERNO = MyBase.Columns("SUM_IMPUESTO_INTERNO")
            Me.columnSUM_IMPUESTO_ICLYGN = MyBase.Columns("SUM_IMPUESTO_ICLYGN")
            Me.columnSUM_IMPUESTO_TH = MyBase.Columns("SUM_IMPUESTO_TH")
            Me.columnSUM_PERCEPCION_IVA_NO_CATEGORIZADO = MyBase.Columns("SUM_PERCEPCION_IVA_NO_CATEGORIZADO")
            Me.columnSUM_TASA_FORESTAL = MyBase.Columns("SUM_TASA_FORESTAL")
            Me.columnSUM_TOTAL = MyBase.Columns("SUM_TOTAL")
        End Sub

        Private Sub InitClass()
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnSUM_GRAVADO = New Global.System.Data.DataColumn("SUM_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_GRAVADO)
            Me.columnSUM_EXENTO = New Global.System.Data.DataColumn("SUM_EXENTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_EXENTO)
            Me.columnSUM_NO_GRAVADO = New Global.System.Data.DataColumn("SUM_NO_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_NO_GRAVADO)
            Me.columnSUM_IVA = New Global.System.Data.DataColumn("SUM_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IVA)
            Me.columnSUM_PERCEPCION_IVA = New Global.System.Data.DataColumn("SUM_PERCEPCION_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PERCEPCION_IVA)
            Me.columnSUM_PERCEPCION_IIBB = New Global.System.Data.DataColumn("SUM_PERCEPCION_IIBB", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PERCEPCION_IIBB)
            Me.columnSUM_PERCEPCION_MUNICIPAL = New Global.System.Data.DataColumn("SUM_PERCEPCION_MUNICIPAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PERCEPCION_MUNICIPAL)
            Me.columnSUM_IMPUESTO_INTERNO = New Global.System.Data.DataColumn("SUM_IMPUESTO_INTERNO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPUESTO_INTERNO)
            Me.columnSUM_IMPUESTO_ICLYGN = New Global.System.Data.DataColumn("SUM_IMPUESTO_ICLYGN", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPUESTO_ICLYGN)
            Me.columnSUM_IMPUESTO_TH = New Global.System.Data.DataColumn("SUM_IMPUESTO_TH", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPUESTO_TH)
            Me.columnSUM_PERCEPCION_IVA_NO_CATEGORIZADO = New Global.System.Data.DataColumn("SUM_PERCEPCION_IVA_NO_CATEGORIZADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PERCEPCION_IVA_NO_CATEGORIZADO)
            Me.columnSUM_TASA_FORESTAL = New Global.System.Data.DataColumn("SUM_TASA_FORESTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_TASA_FORESTAL)
            Me.columnSUM_TOTAL = New Global.System.Data.DataColumn("SUM_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_TOTAL)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_CLIENTESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_CLIENTESRow)
        End Function
    End Class

    Partial Public Class TABLA_CLIENTESRow
    End Class

    Partial Public Class TIPOS_CONDICION_VENTADataTable

        Public Sub New()
            MyBase.New()
            Me.TableName = "TIPOS_CONDICION_VENTA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property TIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property SUM_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_GRAVADO
            End Get
        End Property

        Public ReadOnly Property SUM_EXENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_EXENTO
            End Get
        End Property

        Public ReadOnly Property SUM_NO_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_NO_GRAVADO
            End Get
        End Property

        Public ReadOnly Property SUM_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_PERCEPCION_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PERCEPCION_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_PERCEPCION_IIBBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PERCEPCION_IIBB
            End Get
        End Property

        Public ReadOnly Property SUM_PERCEPCION_MUNICIPALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PERCEPCION_MUNICIPAL
            End Get
        End Property

        Public ReadOnly Property SUM_IMPUESTO_INTERNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPUESTO_INTERNO
            End Get
        End Property

        Public ReadOnly Property SUM_IMPUESTO_ICLYGNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPUESTO_ICLYGN
            End Get
        End Property

        Public ReadOnly Property SUM_IMPUESTO_THColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPUESTO_TH
            End Get
        End Property

        Public ReadOnly Property SUM_PERCEPCION_IVA_NO_CATEGORIZADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PERCEPCION_IVA_NO_CATEGORIZADO
            End Get
        End Property

        Public ReadOnly Property SUM_TASA_FORESTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_TASA_FORESTAL
            End Get
        End Property

        Public ReadOnly Property SUM_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_TOTAL
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TIPOS_CONDICION_VENTARow
            Get
                Return CType(Me.Rows(index), TIPOS_CONDICION_VENTARow)
            End Get
        End Property
    End Class

    Partial Public Class TIPOS_CONDICION_VENTARow
        Inherits Global.System.Data.DataRow
        Private tableTIPOS_CONDICION_VENTA As TIPOS_CONDICION_VENTADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTIPOS_CONDICION_VENTA = CType(Me.Table, TIPOS_CONDICION_VENTADataTable)
        End Sub

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_VENTA.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'TIPOS_CONDICION_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableTIPOS_CONDICION_VENTA.TIPOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_VENTA.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TIPOS_CONDICION_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTIPOS_CONDICION_VENTA.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property SUM_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_VENTA.SUM_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_GRAVADO' de la tabla 'TIPOS_CONDICION_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTIPOS_CONDICION_VENTA.SUM_GRAVADOColumn) = value
            End Set
        End Property

        Public Property SUM_EXENTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_VENTA.SUM_EXENTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_EXENTO' de la tabla 'TIPOS_CONDICION_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTIPOS_CONDICION_VENTA.SUM_EXENTOColumn) = value
            End Set
        End Property

        Public Property SUM_NO_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_VENTA.SUM_NO_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_NO_GRAVADO' de la tabla 'TIPOS_CONDICION_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTIPOS_CONDICION_VENTA.SUM_NO_GRAVADOColumn) = value
            End Set
        End Property

        Public Property SUM_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_VENTA.SUM_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IVA' de la tabla 'TIPOS_CONDICION_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTIPOS_CONDICION_VENTA.SUM_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_VENTA.SUM_PERCEPCION_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_IVA' de la tabla 'TIPOS_CONDICION_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTIPOS_CONDICION_VENTA.SUM_PERCEPCION_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_IIBB() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_VENTA.SUM_PERCEPCION_IIBBColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_IIBB' de la tabla 'TIPOS_CONDICION_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTIPOS_CONDICION_VENTA.SUM_PERCEPCION_IIBBColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_MUNICIPAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_VENTA.SUM_PERCEPCION_MUNICIPALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_MUNICIPAL' de la tabla 'TIPOS_CONDICION_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTIPOS_CONDICION_VENTA.SUM_PERCEPCION_MUNICIPALColumn) = value
            End Set
        End Property

        Public Property SUM_IMPUESTO_INTERNO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_VENTA.SUM_IMPUESTO_INTERNOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPUESTO_INTERNO' de la tabla 'TIPOS_CONDICION_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTIPOS_CONDICION_VENTA.SUM_IMPUESTO_INTERNOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPUESTO_ICLYGN() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_VENTA.SUM_IMPUESTO_ICLYGNColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPUESTO_ICLYGN' de la tabla 'TIPOS_CONDICION_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTIPOS_CONDICION_VENTA.SUM_IMPUESTO_ICLYGNColumn) = value
            End Set
        End Property

        Public Property SUM_IMPUESTO_TH() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_VENTA.SUM_IMPUESTO_THColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPUESTO_TH' de la tabla 'TIPOS_CONDICION_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTIPOS_CONDICION_VENTA.SUM_IMPUESTO_THColumn) = value
            End Set
        End Property

        Public Property SUM_PERCEPCION_IVA_NO_CATEGORIZADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_VENTA.SUM_PERCEPCION_IVA_NO_CATEGORIZADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_IVA_NO_CATEGORIZADO' de la tabla 'TIPOS_CONDICION_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTIPOS_CONDICION_VENTA.SUM_PERCEPCION_IVA_NO_CATEGORIZADOColumn) = value
            End Set
        End Property

        Public Property SUM_TASA_FORESTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_VENTA.SUM_TASA_FORESTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_TASA_FORESTAL' de la tabla 'TIPOS_CONDICION_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTIPOS_CONDICION_VENTA.SUM_TASA_FORESTALColumn) = value
            End Set
        End Property

        Public Property SUM_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_VENTA.SUM_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_TOTAL' de la tabla 'TIPOS_CONDICION_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTIPOS_CONDICION_VENTA.SUM_TOTALColumn) = value
            End Set
        End Property
    End Class

    Public Class TIPOS_CONDICION_VENTARowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TIPOS_CONDICION_VENTARow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As TIPOS_CONDICION_VENTARow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As TIPOS_CONDICION_VENTARow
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

    Public Delegate Sub TIPOS_CONDICION_VENTARowChangeEventHandler(ByVal sender As Object, ByVal e As TIPOS_CONDICION_VENTARowChangeEvent)

    Partial Public Class TABLA_LOCALESDataTable

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_LOCALESRow
            Get
                Return CType(Me.Rows(index), TABLA_LOCALESRow)
            End Get
        End Property

        Public Sub AddTABLA_LOCALESRow(ByVal row As TABLA_LOCALESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_LOCALESRow() As TABLA_LOCALESRow
            Return CType(Me.NewRow(), TABLA_LOCALESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_LOCALESDataTable = CType(MyBase.Clone(), TABLA_LOCALESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_LOCALESDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_LOCALESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_LOCALESRow)
        End Function
    End Class

    Partial Public Class TABLA_LOCALESRow
        Inherits Global.System.Data.DataRow
        Private tableTABLA_LOCALES As TABLA_LOCALESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_LOCALES = CType(Me.Table, TABLA_LOCALESDataTable)
        End Sub
    End Class

    Partial Public Class TABLA_VENDEDORESDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_VENDEDORESRow)
        Private columnNOMBRE As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_VENDEDORES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_VENDEDORESRow
            Get
                Return CType(Me.Rows(index), TABLA_VENDEDORESRow)
            End Get
        End Property

        Public Sub AddTABLA_VENDEDORESRow(ByVal row As TABLA_VENDEDORESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_VENDEDORESRow() As TABLA_VENDEDORESRow
            Return CType(Me.NewRow(), TABLA_VENDEDORESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_VENDEDORESDataTable = CType(MyBase.Clone(), TABLA_VENDEDORESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_VENDEDORESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
        End Sub

        Private Sub InitClass()
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_VENDEDORESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_VENDEDORESRow)
        End Function
    End Class

    Partial Public Class TABLA_VENDEDORESRow
        Inherits Global.System.Data.DataRow
        Private tableTABLA_VENDEDORES As TABLA_VENDEDORESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_VENDEDORES = CType(Me.Table, TABLA_VENDEDORESDataTable)
        End Sub

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_VENDEDORES.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'TABLA_VENDEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_VENDEDORES.NOMBREColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_UNIDADES_NEGOCIODataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_UNIDADES_NEGOCIORow)
        Private columnDESCRIPCION As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_UNIDADES_NEGOCIO"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_UNIDADES_NEGOCIORow
            Get
                Return CType(Me.Rows(index), TABLA_UNIDADES_NEGOCIORow)
            End Get
        End Property

        Public Sub AddTABLA_UNIDADES_NEGOCIORow(ByVal row As TABLA_UNIDADES_NEGOCIORow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_UNIDADES_NEGOCIORow() As TABLA_UNIDADES_NEGOCIORow
            Return CType(Me.NewRow(), TABLA_UNIDADES_NEGOCIORow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_UNIDADES_NEGOCIODataTable = CType(MyBase.Clone(), TABLA_UNIDADES_NEGOCIODataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_UNIDADES_NEGOCIODataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_UNIDADES_NEGOCIORow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_UNIDADES_NEGOCIORow)
        End Function
    End Class

    Partial Public Class TABLA_UNIDADES_NEGOCIORow
        Inherits Global.System.Data.DataRow
        Private tableTABLA_UNIDADES_NEGOCIO As TABLA_UNIDADES_NEGOCIODataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_UNIDADES_NEGOCIO = CType(Me.Table, TABLA_UNIDADES_NEGOCIODataTable)
        End Sub

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_UNIDADES_NEGOCIO.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_UNIDADES_NEGOCIO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_UNIDADES_NEGOCIO.DESCRIPCIONColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_CONDICION_IVADataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_CONDICION_IVARow)
        Private columnDESCRIPCION As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_CONDICION_IVA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_CONDICION_IVARow
            Get
                Return CType(Me.Rows(index), TABLA_CONDICION_IVARow)
            End Get
        End Property

        Public Sub AddTABLA_CONDICION_IVARow(ByVal row As TABLA_CONDICION_IVARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_CONDICION_IVARow() As TABLA_CONDICION_IVARow
            Return CType(Me.NewRow(), TABLA_CONDICION_IVARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_CONDICION_IVADataTable = CType(MyBase.Clone(), TABLA_CONDICION_IVADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_CONDICION_IVADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_CONDICION_IVARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_CONDICION_IVARow)
        End Function
    End Class

    Partial Public Class TABLA_CONDICION_IVARow
        Inherits Global.System.Data.DataRow
        Private tableTABLA_CONDICION_IVA As TABLA_CONDICION_IVADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_CONDICION_IVA = CType(Me.Table, TABLA_CONDICION_IVADataTable)
        End Sub

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CONDICION_IVA.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_CONDICION_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CONDICION_IVA.DESCRIPCIONColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_PUNTOS_VENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_PUNTOS_VENTARow)
        Private columnNUMERO1 As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_PUNTOS_VENTA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property NUMERO1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO1
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_PUNTOS_VENTARow
            Get
                Return CType(Me.Rows(index), TABLA_PUNTOS_VENTARow)
            End Get
        End Property

        Public Sub AddTABLA_PUNTOS_VENTARow(ByVal row As TABLA_PUNTOS_VENTARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_PUNTOS_VENTARow() As TABLA_PUNTOS_VENTARow
            Return CType(Me.NewRow(), TABLA_PUNTOS_VENTARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_PUNTOS_VENTADataTable = CType(MyBase.Clone(), TABLA_PUNTOS_VENTADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_PUNTOS_VENTADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnNUMERO1 = MyBase.Columns("NUMERO1")
        End Sub

        Private Sub InitClass()
            Me.columnNUMERO1 = New Global.System.Data.DataColumn("NUMERO1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO1)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_PUNTOS_VENTARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_PUNTOS_VENTARow)
        End Function
    End Class

    Partial Public Class TABLA_PUNTOS_VENTARow
        Inherits Global.System.Data.DataRow
        Private tableTABLA_PUNTOS_VENTA As TABLA_PUNTOS_VENTADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_PUNTOS_VENTA = CType(Me.Table, TABLA_PUNTOS_VENTADataTable)
        End Sub

        Public Property NUMERO1() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PUNTOS_VENTA.NUMERO1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1' de la tabla 'TABLA_PUNTOS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_PUNTOS_VENTA.NUMERO1Column) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_ESTABLECIMIENTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_ESTABLECIMIENTOSRow)
        Private columnDESCRIPCION As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_ESTABLECIMIENTOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_ESTABLECIMIENTOSRow
            Get
                Return CType(Me.Rows(index), TABLA_ESTABLECIMIENTOSRow)
            End Get
        End Property

        Public Sub AddTABLA_ESTABLECIMIENTOSRow(ByVal row As TABLA_ESTABLECIMIENTOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_ESTABLECIMIENTOSRow() As TABLA_ESTABLECIMIENTOSRow
            Return CType(Me.NewRow(), TABLA_ESTABLECIMIENTOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_ESTABLECIMIENTOSDataTable = CType(MyBase.Clone(), TABLA_ESTABLECIMIENTOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_ESTABLECIMIENTOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_ESTABLECIMIENTOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_ESTABLECIMIENTOSRow)
        End Function
    End Class

    Partial Public Class TABLA_ESTABLECIMIENTOSRow
        Inherits Global.System.Data.DataRow
        Private tableTABLA_ESTABLECIMIENTOS As TABLA_ESTABLECIMIENTOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_ESTABLECIMIENTOS = CType(Me.Table, TABLA_ESTABLECIMIENTOSDataTable)
        End Sub

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ESTABLECIMIENTOS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_ESTABLECIMIENTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ESTABLECIMIENTOS.DESCRIPCIONColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class MESDataTable
        Inherits Global.System.Data.TypedTableBase(Of MESRow)
        Private columnMES As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "MES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property MESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMES
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As MESRow
            Get
                Return CType(Me.Rows(index), MESRow)
            End Get
        End Property

        Public Sub AddMESRow(ByVal row As MESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewMESRow() As MESRow
            Return CType(Me.NewRow(), MESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MESDataTable = CType(MyBase.Clone(), MESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnMES = MyBase.Columns("MES")
        End Sub

        Private Sub InitClass()
            Me.columnMES = New Global.System.Data.DataColumn("MES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMES)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MESRow)
        End Function
    End Class

    Partial Public Class MESRow
        Inherits Global.System.Data.DataRow
        Private tableMES As MESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMES = CType(Me.Table, MESDataTable)
        End Sub

        Public Property MES() As String
            Get
                Try
                    Return CType(Me(Me.tableMES.MESColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MES' de la tabla 'MES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMES.MESColumn) = value
            End Set
        End Property
    End Class
End Class
