Partial Public Class DataSetListados_movimientos_ventas_por_item_registros
    Private tableVENTAS_FACTURAS_ITEMS As VENTAS_FACTURAS_ITEMSDataTable
    Private tableTABLA_PUNTOS_VENTA As TABLA_PUNTOS_VENTADataTable
    Private tableTABLA_TIPOS_COMPROBANTE As TABLA_TIPOS_COMPROBANTEDataTable
    Private tableTABLA_ITEMS_VENTA As TABLA_ITEMS_VENTADataTable
    Private tableTABLA_FAMILIAS_ITEMS As TABLA_FAMILIAS_ITEMSDataTable
    Private tableTABLA_UNIDADES_NEGOCIO As TABLA_UNIDADES_NEGOCIODataTable
    Private tableTABLA_MES As TABLA_MESDataTable
    Private tableTABLA_ALMACEN As TABLA_ALMACENDataTable
    Private tableTABLA_CLIENTES As TABLA_CLIENTESDataTable
    Private tableTABLA_ESTABLECIMIENTOS As TABLA_ESTABLECIMIENTOSDataTable
    Private tableTABLA_TIPOS_PORCENTAJE_IVA As TABLA_TIPOS_PORCENTAJE_IVADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_ventas_por_item_registros"
        Me.tableVENTAS_FACTURAS_ITEMS = New VENTAS_FACTURAS_ITEMSDataTable()
        MyBase.Tables.Add(Me.tableVENTAS_FACTURAS_ITEMS)
        Me.tableTABLA_PUNTOS_VENTA = New TABLA_PUNTOS_VENTADataTable()
        MyBase.Tables.Add(Me.tableTABLA_PUNTOS_VENTA)
        Me.tableTABLA_TIPOS_COMPROBANTE = New TABLA_TIPOS_COMPROBANTEDataTable()
        MyBase.Tables.Add(Me.tableTABLA_TIPOS_COMPROBANTE)
        Me.tableTABLA_ITEMS_VENTA = New TABLA_ITEMS_VENTADataTable()
        MyBase.Tables.Add(Me.tableTABLA_ITEMS_VENTA)
        Me.tableTABLA_FAMILIAS_ITEMS = New TABLA_FAMILIAS_ITEMSDataTable()
        MyBase.Tables.Add(Me.tableTABLA_FAMILIAS_ITEMS)
        Me.tableTABLA_UNIDADES_NEGOCIO = New TABLA_UNIDADES_NEGOCIODataTable()
        MyBase.Tables.Add(Me.tableTABLA_UNIDADES_NEGOCIO)
        Me.tableTABLA_MES = New TABLA_MESDataTable()
        MyBase.Tables.Add(Me.tableTABLA_MES)
        Me.tableTABLA_ALMACEN = New TABLA_ALMACENDataTable()
        MyBase.Tables.Add(Me.tableTABLA_ALMACEN)
        Me.tableTABLA_CLIENTES = New TABLA_CLIENTESDataTable()
        MyBase.Tables.Add(Me.tableTABLA_CLIENTES)
        Me.tableTABLA_ESTABLECIMIENTOS = New TABLA_ESTABLECIMIENTOSDataTable()
        MyBase.Tables.Add(Me.tableTABLA_ESTABLECIMIENTOS)
        Me.tableTABLA_TIPOS_PORCENTAJE_IVA = New TABLA_TIPOS_PORCENTAJE_IVADataTable()
        MyBase.Tables.Add(Me.tableTABLA_TIPOS_PORCENTAJE_IVA)
    End Sub

    Public ReadOnly Property VENTAS_FACTURAS_ITEMS() As VENTAS_FACTURAS_ITEMSDataTable
        Get
            Return Me.tableVENTAS_FACTURAS_ITEMS
        End Get
    End Property

    Public ReadOnly Property TABLA_PUNTOS_VENTA() As TABLA_PUNTOS_VENTADataTable
        Get
            Return Me.tableTABLA_PUNTOS_VENTA
        End Get
    End Property

    Public ReadOnly Property TABLA_TIPOS_COMPROBANTE() As TABLA_TIPOS_COMPROBANTEDataTable
        Get
            Return Me.tableTABLA_TIPOS_COMPROBANTE
        End Get
    End Property

    Public ReadOnly Property TABLA_ITEMS_VENTA() As TABLA_ITEMS_VENTADataTable
        Get
            Return Me.tableTABLA_ITEMS_VENTA
        End Get
    End Property

    Public ReadOnly Property TABLA_FAMILIAS_ITEMS() As TABLA_FAMILIAS_ITEMSDataTable
        Get
            Return Me.tableTABLA_FAMILIAS_ITEMS
        End Get
    End Property

    Public ReadOnly Property TABLA_UNIDADES_NEGOCIO() As TABLA_UNIDADES_NEGOCIODataTable
        Get
            Return Me.tableTABLA_UNIDADES_NEGOCIO
        End Get
    End Property

    Public ReadOnly Property TABLA_MES() As TABLA_MESDataTable
        Get
            Return Me.tableTABLA_MES
        End Get
    End Property

    Public ReadOnly Property TABLA_ALMACEN() As TABLA_ALMACENDataTable
        Get
            Return Me.tableTABLA_ALMACEN
        End Get
    End Property

    Public ReadOnly Property TABLA_CLIENTES() As TABLA_CLIENTESDataTable
        Get
            Return Me.tableTABLA_CLIENTES
        End Get
    End Property

    Public ReadOnly Property TABLA_ESTABLECIMIENTOS() As TABLA_ESTABLECIMIENTOSDataTable
        Get
            Return Me.tableTABLA_ESTABLECIMIENTOS
        End Get
    End Property

    Public ReadOnly Property TABLA_TIPOS_PORCENTAJE_IVA() As TABLA_TIPOS_PORCENTAJE_IVADataTable
        Get
            Return Me.tableTABLA_TIPOS_PORCENTAJE_IVA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_ventas_por_item_registros = CType(MyBase.Clone(), DataSetListados_movimientos_ventas_por_item_registros)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableVENTAS_FACTURAS_ITEMS = CType(MyBase.Tables("VENTAS_FACTURAS_ITEMS"), VENTAS_FACTURAS_ITEMSDataTable)
        If Me.tableVENTAS_FACTURAS_ITEMS IsNot Nothing Then Me.tableVENTAS_FACTURAS_ITEMS.InitVars()
        Me.tableTABLA_PUNTOS_VENTA = CType(MyBase.Tables("TABLA_PUNTOS_VENTA"), TABLA_PUNTOS_VENTADataTable)
        If Me.tableTABLA_PUNTOS_VENTA IsNot Nothing Then Me.tableTABLA_PUNTOS_VENTA.InitVars()
        Me.tableTABLA_TIPOS_COMPROBANTE = CType(MyBase.Tables("TABLA_TIPOS_COMPROBANTE"), TABLA_TIPOS_COMPROBANTEDataTable)
        If Me.tableTABLA_TIPOS_COMPROBANTE IsNot Nothing Then Me.tableTABLA_TIPOS_COMPROBANTE.InitVars()
        Me.tableTABLA_ITEMS_VENTA = CType(MyBase.Tables("TABLA_ITEMS_VENTA"), TABLA_ITEMS_VENTADataTable)
        If Me.tableTABLA_ITEMS_VENTA IsNot Nothing Then Me.tableTABLA_ITEMS_VENTA.InitVars()
        Me.tableTABLA_FAMILIAS_ITEMS = CType(MyBase.Tables("TABLA_FAMILIAS_ITEMS"), TABLA_FAMILIAS_ITEMSDataTable)
        If Me.tableTABLA_FAMILIAS_ITEMS IsNot Nothing Then Me.tableTABLA_FAMILIAS_ITEMS.InitVars()
        Me.tableTABLA_UNIDADES_NEGOCIO = CType(MyBase.Tables("TABLA_UNIDADES_NEGOCIO"), TABLA_UNIDADES_NEGOCIODataTable)
        If Me.tableTABLA_UNIDADES_NEGOCIO IsNot Nothing Then Me.tableTABLA_UNIDADES_NEGOCIO.InitVars()
        Me.tableTABLA_MES = CType(MyBase.Tables("TABLA_MES"), TABLA_MESDataTable)
        If Me.tableTABLA_MES IsNot Nothing Then Me.tableTABLA_MES.InitVars()
        Me.tableTABLA_ALMACEN = CType(MyBase.Tables("TABLA_ALMACEN"), TABLA_ALMACENDataTable)
        If Me.tableTABLA_ALMACEN IsNot Nothing Then Me.tableTABLA_ALMACEN.InitVars()
        Me.tableTABLA_CLIENTES = CType(MyBase.Tables("TABLA_CLIENTES"), TABLA_CLIENTESDataTable)
        If Me.tableTABLA_CLIENTES IsNot Nothing Then Me.tableTABLA_CLIENTES.InitVars()
        Me.tableTABLA_ESTABLECIMIENTOS = CType(MyBase.Tables("TABLA_ESTABLECIMIENTOS"), TABLA_ESTABLECIMIENTOSDataTable)
        If Me.tableTABLA_ESTABLECIMIENTOS IsNot Nothing Then Me.tableTABLA_ESTABLECIMIENTOS.InitVars()
        Me.tableTABLA_TIPOS_PORCENTAJE_IVA = CType(MyBase.Tables("TABLA_TIPOS_PORCENTAJE_IVA"), TABLA_TIPOS_PORCENTAJE_IVADataTable)
        If Me.tableTABLA_TIPOS_PORCENTAJE_IVA IsNot Nothing Then Me.tableTABLA_TIPOS_PORCENTAJE_IVA.InitVars()
    End Sub

    Partial Public Class VENTAS_FACTURAS_ITEMSDataTable
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn
        Private columnNUMERO_LOCAL As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnTIPO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnDESCRIPCION_CORTA_TIPO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnNUMERO1 As Global.System.Data.DataColumn
        Private columnNUMERO2 As Global.System.Data.DataColumn
        Private columnNUMERO_CLIENTE As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnDESCRIPCION_ITEM_VENTA As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn
        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnPRECIO_NETO As Global.System.Data.DataColumn
        Private columnTIPO_PORCENTAJE_IVA As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO_PORCENTAJE_IVA As Global.System.Data.DataColumn
        Private columnPORCENTAJE_BONIFICACION As Global.System.Data.DataColumn
        Private columnIMPORTE_NETO As Global.System.Data.DataColumn
        Private columnIMPORTE_IVA As Global.System.Data.DataColumn
        Private columnIMPORTE_IMPUESTOS As Global.System.Data.DataColumn
        Private columnCODIGO_FAMILIA As Global.System.Data.DataColumn
        Private columnDESCRIPCION_FAMILIA As Global.System.Data.DataColumn
        Private columnNUMERO_UNIDAD_NEGOCIO As Global.System.Data.DataColumn
        Private columnDESCRIPCION_UNIDAD_NEGOCIO As Global.System.Data.DataColumn
        Private columnOBSERVACIONES_PUNTO_VENTA As Global.System.Data.DataColumn
        Private columnNUMERO_ESTABLECIMIENTO As Global.System.Data.DataColumn
        Private columnDESCRIPCION_ESTABLECIMIENTO As Global.System.Data.DataColumn
        Private columnNUMERO_ALMACEN As Global.System.Data.DataColumn
        Private columnDESCRIPCION_ALMACEN As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "VENTAS_FACTURAS_ITEMS"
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

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property TIPO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_CORTA_TIPO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE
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

        Public ReadOnly Property NUMERO_CLIENTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CLIENTE
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_ITEM_VENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_ITEM_VENTA
            End Get
        End Property

        Public ReadOnly Property UNIDAD_MEDIDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNIDAD_MEDIDA
            End Get
        End Property

        Public ReadOnly Property CANTIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD
            End Get
        End Property

        Public ReadOnly Property PRECIO_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO_NETO
            End Get
        End Property

        Public ReadOnly Property TIPO_PORCENTAJE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_PORCENTAJE_IVA
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPO_PORCENTAJE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_PORCENTAJE_IVA
            End Get
        End Property

        Public ReadOnly Property PORCENTAJE_BONIFICACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPORCENTAJE_BONIFICACION
            End Get
        End Property

        Public ReadOnly Property IMPORTE_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_NETO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IMPUESTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IMPUESTOS
            End Get
        End Property

        Public ReadOnly Property CODIGO_FAMILIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_FAMILIA
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_FAMILIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_FAMILIA
            End Get
        End Property

        Public ReadOnly Property NUMERO_UNIDAD_NEGOCIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_UNIDAD_NEGOCIO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_UNIDAD_NEGOCIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_UNIDAD_NEGOCIO
            End Get
        End Property

        Public ReadOnly Property OBSERVACIONES_PUNTO_VENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBSERVACIONES_PUNTO_VENTA
            End Get
        End Property

        Public ReadOnly Property NUMERO_ESTABLECIMIENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_ESTABLECIMIENTO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_ESTABLECIMIENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_ESTABLECIMIENTO
            End Get
        End Property

        Public ReadOnly Property NUMERO_ALMACENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_ALMACEN
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_ALMACENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_ALMACEN
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As VENTAS_FACTURAS_ITEMSRow
            Get
                Return CType(Me.Rows(index), VENTAS_FACTURAS_ITEMSRow)
            End Get
        End Property

        Public Event VENTAS_FACTURAS_ITEMSRowChanging As VENTAS_FACTURAS_ITEMSRowChangeEventHandler

        Public Event VENTAS_FACTURAS_ITEMSRowChanged As VENTAS_FACTURAS_ITEMSRowChangeEventHandler

        Public Event VENTAS_FACTURAS_ITEMSRowDeleting As VENTAS_FACTURAS_ITEMSRowChangeEventHandler

        Public Event VENTAS_FACTURAS_ITEMSRowDeleted As VENTAS_FACTURAS_ITEMSRowChangeEventHandler
    End Class

    Partial Public Class VENTAS_FACTURAS_ITEMSRow
        Inherits Global.System.Data.DataRow
        Private tableVENTAS_FACTURAS_ITEMS As VENTAS_FACTURAS_ITEMSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVENTAS_FACTURAS_ITEMS = CType(Me.Table, VENTAS_FACTURAS_ITEMSDataTable)
        End Sub

        Public Property REGISTRO_CUIT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.REGISTRO_CUITColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUIT' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.REGISTRO_CUITColumn) = value
            End Set
        End Property

        Public Property NUMERO_LOCAL() As Byte
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.NUMERO_LOCALColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.NUMERO_LOCALColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.REGISTROColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.CODIGOColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.FECHAColumn) = value
            End Set
        End Property

        Public Property TIPO_COMPROBANTE() As Short
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.TIPO_COMPROBANTEColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_COMPROBANTE' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.TIPO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_CORTA_TIPO_COMPROBANTE() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.DESCRIPCION_CORTA_TIPO_COMPROBANTEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_CORTA_TIPO_COMPROBANTE' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.DESCRIPCION_CORTA_TIPO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.NUMERO1Column) = value
            End Set
        End Property

        Public Property NUMERO2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.NUMERO2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO2' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.NUMERO2Column) = value
            End Set
        End Property

        Public Property NUMERO_CLIENTE() As Integer
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.NUMERO_CLIENTEColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CLIENTE' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.NUMERO_CLIENTEColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.NOMBREColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_ITEM_VENTA() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.DESCRIPCION_ITEM_VENTAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_ITEM_VENTA' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.DESCRIPCION_ITEM_VENTAColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.CANTIDADColumn) = value
            End Set
        End Property

        Public Property PRECIO_NETO() As Double
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.PRECIO_NETOColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO_NETO' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.PRECIO_NETOColumn) = value
            End Set
        End Property

        Public Property TIPO_PORCENTAJE_IVA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_PORCENTAJE_IVA' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVAColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_TIPO_PORCENTAJE_IVA() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.DESCRIPCION_TIPO_PORCENTAJE_IVAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_PORCENTAJE_IVA' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.DESCRIPCION_TIPO_PORCENTAJE_IVAColumn) = value
            End Set
        End Property

        Public Property PORCENTAJE_BONIFICACION() As Double
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.PORCENTAJE_BONIFICACIONColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PORCENTAJE_BONIFICACION' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.PORCENTAJE_BONIFICACIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE_NETO() As Double
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.IMPORTE_NETOColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_NETO' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.IMPORTE_NETOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_IVA() As Double
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.IMPORTE_IVAColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IVA' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property IMPORTE_IMPUESTOS() As Double
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.IMPORTE_IMPUESTOSColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IMPUESTOS' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.IMPORTE_IMPUESTOSColumn) = value
            End Set
        End Property

        Public Property CODIGO_FAMILIA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.CODIGO_FAMILIAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_FAMILIA' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.CODIGO_FAMILIAColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_FAMILIA() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.DESCRIPCION_FAMILIAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_FAMILIA' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.DESCRIPCION_FAMILIAColumn) = value
            End Set
        End Property

        Public Property NUMERO_UNIDAD_NEGOCIO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.NUMERO_UNIDAD_NEGOCIOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_UNIDAD_NEGOCIO' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.NUMERO_UNIDAD_NEGOCIOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_UNIDAD_NEGOCIO() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.DESCRIPCION_UNIDAD_NEGOCIOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_UNIDAD_NEGOCIO' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.DESCRIPCION_UNIDAD_NEGOCIOColumn) = value
            End Set
        End Property

        Public Property OBSERVACIONES_PUNTO_VENTA() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.OBSERVACIONES_PUNTO_VENTAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'OBSERVACIONES_PUNTO_VENTA' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.OBSERVACIONES_PUNTO_VENTAColumn) = value
            End Set
        End Property

        Public Property NUMERO_ESTABLECIMIENTO() As Short
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.NUMERO_ESTABLECIMIENTOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_ESTABLECIMIENTO' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.NUMERO_ESTABLECIMIENTOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_ESTABLECIMIENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.DESCRIPCION_ESTABLECIMIENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_ESTABLECIMIENTO' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.DESCRIPCION_ESTABLECIMIENTOColumn) = value
            End Set
        End Property

        Public Property NUMERO_ALMACEN() As Short
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.NUMERO_ALMACENColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_ALMACEN' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.NUMERO_ALMACENColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_ALMACEN() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_ITEMS.DESCRIPCION_ALMACENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_ALMACEN' de la tabla 'VENTAS_FACTURAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS_FACTURAS_ITEMS.DESCRIPCION_ALMACENColumn) = value
            End Set
        End Property
    End Class

    Public Class VENTAS_FACTURAS_ITEMSRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As VENTAS_FACTURAS_ITEMSRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As VENTAS_FACTURAS_ITEMSRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As VENTAS_FACTURAS_ITEMSRow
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

    Public Delegate Sub VENTAS_FACTURAS_ITEMSRowChangeEventHandler(ByVal sender As Object, ByVal e As VENTAS_FACTURAS_ITEMSRowChangeEvent)

    Partial Public Class TABLA_PUNTOS_VENTADataTable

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
            Me.columnSUM_IMPORTE_NETO = MyBase.Columns("SUM_IMPORTE_NETO")
            Me.columnSUM_IMPORTE_IVA = MyBase.Columns("SUM_IMPORTE_IVA")
            Me.columnSUM_IMPORTE_IMPUESTOS = MyBase.Columns("SUM_IMPORTE_IMPUESTOS")
            Me.columnSUM_IMPORTE_TOTAL = MyBase.Columns("SUM_IMPORTE_TOTAL")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnOBSERVACIONES = MyBase.Columns("OBSERVACIONES")
        End Sub

        Private Sub InitClass()
            Me.columnSUM_IMPORTE_NETO = New Global.System.Data.DataColumn("SUM_IMPORTE_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_NETO)
            Me.columnSUM_IMPORTE_IVA = New Global.System.Data.DataColumn("SUM_IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IVA)
            Me.columnSUM_IMPORTE_IMPUESTOS = New Global.System.Data.DataColumn("SUM_IMPORTE_IMPUESTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IMPUESTOS)
            Me.columnSUM_IMPORTE_TOTAL = New Global.System.Data.DataColumn("SUM_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_TOTAL)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnOBSERVACIONES = New Global.System.Data.DataColumn("OBSERVACIONES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBSERVACIONES)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_PUNTOS_VENTARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_PUNTOS_VENTARow)
        End Function

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TABLA_PUNTOS_VENTARowChanging(Me, New TABLA_PUNTOS_VENTARowChangeEvent(CType(e.Row, TABLA_PUNTOS_VENTARow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TABLA_PUNTOS_VENTARowChanged(Me, New TABLA_PUNTOS_VENTARowChangeEvent(CType(e.Row, TABLA_PUNTOS_VENTARow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TABLA_PUNTOS_VENTARowDeleting(Me, New TABLA_PUNTOS_VENTARowChangeEvent(CType(e.Row, TABLA_PUNTOS_VENTARow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TABLA_PUNTOS_VENTARowDeleted(Me, New TABLA_PUNTOS_VENTARowChangeEvent(CType(e.Row, TABLA_PUNTOS_VENTARow), e.Action))
        End Sub
    End Class

    Partial Public Class TABLA_PUNTOS_VENTARow
        Inherits Global.System.Data.DataRow
        Private tableTABLA_PUNTOS_VENTA As TABLA_PUNTOS_VENTADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_PUNTOS_VENTA = CType(Me.Table, TABLA_PUNTOS_VENTADataTable)
        End Sub

        Public Property SUM_IMPORTE_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PUNTOS_VENTA.SUM_IMPORTE_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_NETO' de la tabla 'TABLA_PUNTOS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PUNTOS_VENTA.SUM_IMPORTE_NETOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PUNTOS_VENTA.SUM_IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IVA' de la tabla 'TABLA_PUNTOS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PUNTOS_VENTA.SUM_IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IMPUESTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PUNTOS_VENTA.SUM_IMPORTE_IMPUESTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IMPUESTOS' de la tabla 'TABLA_PUNTOS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PUNTOS_VENTA.SUM_IMPORTE_IMPUESTOSColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PUNTOS_VENTA.SUM_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_TOTAL' de la tabla 'TABLA_PUNTOS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_PUNTOS_VENTA.SUM_IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PUNTOS_VENTA.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'TABLA_PUNTOS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_PUNTOS_VENTA.NUMEROColumn) = value
            End Set
        End Property

        Public Property OBSERVACIONES() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PUNTOS_VENTA.OBSERVACIONESColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'OBSERVACIONES' de la tabla 'TABLA_PUNTOS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_PUNTOS_VENTA.OBSERVACIONESColumn) = value
            End Set
        End Property
    End Class

    Public Class TABLA_PUNTOS_VENTARowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TABLA_PUNTOS_VENTARow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As TABLA_PUNTOS_VENTARow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As TABLA_PUNTOS_VENTARow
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

    Public Delegate Sub TABLA_PUNTOS_VENTARowChangeEventHandler(ByVal sender As Object, ByVal e As TABLA_PUNTOS_VENTARowChangeEvent)

    Partial Public Class TABLA_TIPOS_COMPROBANTEDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_TIPOS_COMPROBANTERow)
        Private columnSUM_IMPORTE_NETO As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IVA As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IMPUESTOS As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_TIPOS_COMPROBANTE"
            Me.InitClass()
        End Sub

        Public ReadOnly Property SUM_IMPORTE_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_NETO
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IMPUESTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IMPUESTOS
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_TOTAL
            End Get
        End Property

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

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_TIPOS_COMPROBANTERow
            Get
                Return CType(Me.Rows(index), TABLA_TIPOS_COMPROBANTERow)
            End Get
        End Property

        Public Sub AddTABLA_TIPOS_COMPROBANTERow(ByVal row As TABLA_TIPOS_COMPROBANTERow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_TIPOS_COMPROBANTERow() As TABLA_TIPOS_COMPROBANTERow
            Return CType(Me.NewRow(), TABLA_TIPOS_COMPROBANTERow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_TIPOS_COMPROBANTEDataTable = CType(MyBase.Clone(), TABLA_TIPOS_COMPROBANTEDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_TIPOS_COMPROBANTEDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnSUM_IMPORTE_NETO = MyBase.Columns("SUM_IMPORTE_NETO")
            Me.columnSUM_IMPORTE_IVA = MyBase.Columns("SUM_IMPORTE_IVA")
            Me.columnSUM_IMPORTE_IMPUESTOS = MyBase.Columns("SUM_IMPORTE_IMPUESTOS")
            Me.columnSUM_IMPORTE_TOTAL = MyBase.Columns("SUM_IMPORTE_TOTAL")
            Me.columnTIPO = MyBase.Columns("TIPO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
        End Sub

        Private Sub InitClass()
            Me.columnSUM_IMPORTE_NETO = New Global.System.Data.DataColumn("SUM_IMPORTE_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_NETO)
            Me.columnSUM_IMPORTE_IVA = New Global.System.Data.DataColumn("SUM_IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IVA)
            Me.columnSUM_IMPORTE_IMPUESTOS = New Global.System.Data.DataColumn("SUM_IMPORTE_IMPUESTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IMPUESTOS)
            Me.columnSUM_IMPORTE_TOTAL = New Global.System.Data.DataColumn("SUM_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_TOTAL)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_TIPOS_COMPROBANTERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_TIPOS_COMPROBANTERow)
        End Function
    End Class

    Partial Public Class TABLA_TIPOS_COMPROBANTERow
        Inherits Global.System.Data.DataRow
        Private tableTABLA_TIPOS_COMPROBANTE As TABLA_TIPOS_COMPROBANTEDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_TIPOS_COMPROBANTE = CType(Me.Table, TABLA_TIPOS_COMPROBANTEDataTable)
        End Sub

        Public Property SUM_IMPORTE_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_TIPOS_COMPROBANTE.SUM_IMPORTE_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_NETO' de la tabla 'TABLA_TIPOS_COMPROBANTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_TIPOS_COMPROBANTE.SUM_IMPORTE_NETOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_TIPOS_COMPROBANTE.SUM_IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IVA' de la tabla 'TABLA_TIPOS_COMPROBANTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_TIPOS_COMPROBANTE.SUM_IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IMPUESTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_TIPOS_COMPROBANTE.SUM_IMPORTE_IMPUESTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IMPUESTOS' de la tabla 'TABLA_TIPOS_COMPROBANTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_TIPOS_COMPROBANTE.SUM_IMPORTE_IMPUESTOSColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_TIPOS_COMPROBANTE.SUM_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_TOTAL' de la tabla 'TABLA_TIPOS_COMPROBANTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_TIPOS_COMPROBANTE.SUM_IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableTABLA_TIPOS_COMPROBANTE.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'TABLA_TIPOS_COMPROBANTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableTABLA_TIPOS_COMPROBANTE.TIPOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_TIPOS_COMPROBANTE.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_TIPOS_COMPROBANTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_TIPOS_COMPROBANTE.DESCRIPCIONColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_ITEMS_VENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_ITEMS_VENTARow)
        Private columnSUM_CANTIDAD As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_NETO As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IVA As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IMPUESTOS As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_ITEMS_VENTA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property SUM_CANTIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_CANTIDAD
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_NETO
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IMPUESTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IMPUESTOS
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property UNIDAD_MEDIDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNIDAD_MEDIDA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_ITEMS_VENTARow
            Get
                Return CType(Me.Rows(index), TABLA_ITEMS_VENTARow)
            End Get
        End Property

        Public Sub AddTABLA_ITEMS_VENTARow(ByVal row As TABLA_ITEMS_VENTARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_ITEMS_VENTARow() As TABLA_ITEMS_VENTARow
            Return CType(Me.NewRow(), TABLA_ITEMS_VENTARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_ITEMS_VENTADataTable = CType(MyBase.Clone(), TABLA_ITEMS_VENTADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_ITEMS_VENTADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnSUM_CANTIDAD = MyBase.Columns("SUM_CANTIDAD")
            Me.columnSUM_IMPORTE_NETO = MyBase.Columns("SUM_IMPORTE_NETO")
            Me.columnSUM_IMPORTE_IVA = MyBase.Columns("SUM_IMPORTE_IVA")
            Me.columnSUM_IMPORTE_IMPUESTOS = MyBase.Columns("SUM_IMPORTE_IMPUESTOS")
            Me.columnSUM_IMPORTE_TOTAL = MyBase.Columns("SUM_IMPORTE_TOTAL")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Private Sub InitClass()
            Me.columnSUM_CANTIDAD = New Global.System.Data.DataColumn("SUM_CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_CANTIDAD)
            Me.columnSUM_IMPORTE_NETO = New Global.System.Data.DataColumn("SUM_IMPORTE_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_NETO)
            Me.columnSUM_IMPORTE_IVA = New Global.System.Data.DataColumn("SUM_IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IVA)
            Me.columnSUM_IMPORTE_IMPUESTOS = New Global.System.Data.DataColumn("SUM_IMPORTE_IMPUESTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IMPUESTOS)
            Me.columnSUM_IMPORTE_TOTAL = New Global.System.Data.DataColumn("SUM_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_TOTAL)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_ITEMS_VENTARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_ITEMS_VENTARow)
        End Function
    End Class

    Partial Public Class TABLA_ITEMS_VENTARow
        Inherits Global.System.Data.DataRow
        Private tableTABLA_ITEMS_VENTA As TABLA_ITEMS_VENTADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_ITEMS_VENTA = CType(Me.Table, TABLA_ITEMS_VENTADataTable)
        End Sub

        Public Property SUM_CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.SUM_CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_CANTIDAD' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA.SUM_CANTIDADColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.SUM_IMPORTE_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_NETO' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA.SUM_IMPORTE_NETOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.SUM_IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IVA' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA.SUM_IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IMPUESTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.SUM_IMPORTE_IMPUESTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IMPUESTOS' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA.SUM_IMPORTE_IMPUESTOSColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.SUM_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_TOTAL' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA.SUM_IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_FAMILIAS_ITEMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_FAMILIAS_ITEMSRow)
        Private columnSUM_IMPORTE_NETO As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IVA As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IMPUESTOS As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_FAMILIAS_ITEMS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property SUM_IMPORTE_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_NETO
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IMPUESTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IMPUESTOS
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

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

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_FAMILIAS_ITEMSRow
            Get
                Return CType(Me.Rows(index), TABLA_FAMILIAS_ITEMSRow)
            End Get
        End Property

        Public Sub AddTABLA_FAMILIAS_ITEMSRow(ByVal row As TABLA_FAMILIAS_ITEMSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_FAMILIAS_ITEMSRow() As TABLA_FAMILIAS_ITEMSRow
            Return CType(Me.NewRow(), TABLA_FAMILIAS_ITEMSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_FAMILIAS_ITEMSDataTable = CType(MyBase.Clone(), TABLA_FAMILIAS_ITEMSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_FAMILIAS_ITEMSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnSUM_IMPORTE_NETO = MyBase.Columns("SUM_IMPORTE_NETO")
            Me.columnSUM_IMPORTE_IVA = MyBase.Columns("SUM_IMPORTE_IVA")
            Me.columnSUM_IMPORTE_IMPUESTOS = MyBase.Columns("SUM_IMPORTE_IMPUESTOS")
            Me.columnSUM_IMPORTE_TOTAL = MyBase.Columns("SUM_IMPORTE_TOTAL")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
        End Sub

        Private Sub InitClass()
            Me.columnSUM_IMPORTE_NETO = New Global.System.Data.DataColumn("SUM_IMPORTE_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_NETO)
            Me.columnSUM_IMPORTE_IVA = New Global.System.Data.DataColumn("SUM_IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IVA)
            Me.columnSUM_IMPORTE_IMPUESTOS = New Global.System.Data.DataColumn("SUM_IMPORTE_IMPUESTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IMPUESTOS)
            Me.columnSUM_IMPORTE_TOTAL = New Global.System.Data.DataColumn("SUM_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_TOTAL)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_FAMILIAS_ITEMSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_FAMILIAS_ITEMSRow)
        End Function
    End Class

    Partial Public Class TABLA_FAMILIAS_ITEMSRow
        Inherits Global.System.Data.DataRow
        Private tableTABLA_FAMILIAS_ITEMS As TABLA_FAMILIAS_ITEMSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_FAMILIAS_ITEMS = CType(Me.Table, TABLA_FAMILIAS_ITEMSDataTable)
        End Sub

        Public Property SUM_IMPORTE_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_FAMILIAS_ITEMS.SUM_IMPORTE_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_NETO' de la tabla 'TABLA_FAMILIAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_FAMILIAS_ITEMS.SUM_IMPORTE_NETOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_FAMILIAS_ITEMS.SUM_IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IVA' de la tabla 'TABLA_FAMILIAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_FAMILIAS_ITEMS.SUM_IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IMPUESTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_FAMILIAS_ITEMS.SUM_IMPORTE_IMPUESTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IMPUESTOS' de la tabla 'TABLA_FAMILIAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_FAMILIAS_ITEMS.SUM_IMPORTE_IMPUESTOSColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_FAMILIAS_ITEMS.SUM_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_TOTAL' de la tabla 'TABLA_FAMILIAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_FAMILIAS_ITEMS.SUM_IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_FAMILIAS_ITEMS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'TABLA_FAMILIAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_FAMILIAS_ITEMS.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_FAMILIAS_ITEMS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_FAMILIAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_FAMILIAS_ITEMS.DESCRIPCIONColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_UNIDADES_NEGOCIODataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_UNIDADES_NEGOCIORow)
        Private columnSUM_IMPORTE_NETO As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IVA As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IMPUESTOS As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_UNIDADES_NEGOCIO"
            Me.InitClass()
        End Sub

        Public ReadOnly Property SUM_IMPORTE_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_NETO
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IMPUESTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IMPUESTOS
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property NUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO
            End Get
        End Property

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
            Me.columnSUM_IMPORTE_NETO = MyBase.Columns("SUM_IMPORTE_NETO")
            Me.columnSUM_IMPORTE_IVA = MyBase.Columns("SUM_IMPORTE_IVA")
            Me.columnSUM_IMPORTE_IMPUESTOS = MyBase.Columns("SUM_IMPORTE_IMPUESTOS")
            Me.columnSUM_IMPORTE_TOTAL = MyBase.Columns("SUM_IMPORTE_TOTAL")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
        End Sub

        Private Sub InitClass()
            Me.columnSUM_IMPORTE_NETO = New Global.System.Data.DataColumn("SUM_IMPORTE_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_NETO)
            Me.columnSUM_IMPORTE_IVA = New Global.System.Data.DataColumn("SUM_IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IVA)
            Me.columnSUM_IMPORTE_IMPUESTOS = New Global.System.Data.DataColumn("SUM_IMPORTE_IMPUESTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IMPUESTOS)
            Me.columnSUM_IMPORTE_TOTAL = New Global.System.Data.DataColumn("SUM_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_TOTAL)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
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

        Public Property SUM_IMPORTE_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_UNIDADES_NEGOCIO.SUM_IMPORTE_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_NETO' de la tabla 'TABLA_UNIDADES_NEGOCIO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_UNIDADES_NEGOCIO.SUM_IMPORTE_NETOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_UNIDADES_NEGOCIO.SUM_IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IVA' de la tabla 'TABLA_UNIDADES_NEGOCIO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_UNIDADES_NEGOCIO.SUM_IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IMPUESTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_UNIDADES_NEGOCIO.SUM_IMPORTE_IMPUESTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IMPUESTOS' de la tabla 'TABLA_UNIDADES_NEGOCIO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_UNIDADES_NEGOCIO.SUM_IMPORTE_IMPUESTOSColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_UNIDADES_NEGOCIO.SUM_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_TOTAL' de la tabla 'TABLA_UNIDADES_NEGOCIO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_UNIDADES_NEGOCIO.SUM_IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_UNIDADES_NEGOCIO.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'TABLA_UNIDADES_NEGOCIO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_UNIDADES_NEGOCIO.NUMEROColumn) = value
            End Set
        End Property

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

    Partial Public Class TABLA_MESDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_MESRow)
        Private columnSUM_IMPORTE_NETO As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IVA As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IMPUESTOS As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnMES As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_MES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property SUM_IMPORTE_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_NETO
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IMPUESTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IMPUESTOS
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_TOTAL
            End Get
        End Property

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

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_MESRow
            Get
                Return CType(Me.Rows(index), TABLA_MESRow)
            End Get
        End Property

        Public Sub AddTABLA_MESRow(ByVal row As TABLA_MESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_MESRow() As TABLA_MESRow
            Return CType(Me.NewRow(), TABLA_MESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_MESDataTable = CType(MyBase.Clone(), TABLA_MESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_MESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnSUM_IMPORTE_NETO = MyBase.Columns("SUM_IMPORTE_NETO")
            Me.columnSUM_IMPORTE_IVA = MyBase.Columns("SUM_IMPORTE_IVA")
            Me.columnSUM_IMPORTE_IMPUESTOS = MyBase.Columns("SUM_IMPORTE_IMPUESTOS")
            Me.columnSUM_IMPORTE_TOTAL = MyBase.Columns("SUM_IMPORTE_TOTAL")
            Me.columnMES = MyBase.Columns("MES")
        End Sub

        Private Sub InitClass()
            Me.columnSUM_IMPORTE_NETO = New Global.System.Data.DataColumn("SUM_IMPORTE_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_NETO)
            Me.columnSUM_IMPORTE_IVA = New Global.System.Data.DataColumn("SUM_IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IVA)
            Me.columnSUM_IMPORTE_IMPUESTOS = New Global.System.Data.DataColumn("SUM_IMPORTE_IMPUESTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IMPUESTOS)
            Me.columnSUM_IMPORTE_TOTAL = New Global.System.Data.DataColumn("SUM_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_TOTAL)
            Me.columnMES = New Global.System.Data.DataColumn("MES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMES)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_MESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_MESRow)
        End Function
    End Class

    Partial Public Class TABLA_MESRow
        Inherits Global.System.Data.DataRow
        Private tableTABLA_MES As TABLA_MESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_MES = CType(Me.Table, TABLA_MESDataTable)
        End Sub

        Public Property SUM_IMPORTE_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_MES.SUM_IMPORTE_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_NETO' de la tabla 'TABLA_MES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_MES.SUM_IMPORTE_NETOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_MES.SUM_IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IVA' de la tabla 'TABLA_MES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_MES.SUM_IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IMPUESTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_MES.SUM_IMPORTE_IMPUESTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IMPUESTOS' de la tabla 'TABLA_MES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_MES.SUM_IMPORTE_IMPUESTOSColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_MES.SUM_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_TOTAL' de la tabla 'TABLA_MES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_MES.SUM_IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property MES() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_MES.MESColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MES' de la tabla 'TABLA_MES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_MES.MESColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_ALMACENDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_ALMACENRow)
        Private columnSUM_IMPORTE_NETO As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IVA As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IMPUESTOS As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_ALMACEN"
            Me.InitClass()
        End Sub

        Public ReadOnly Property SUM_IMPORTE_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_NETO
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IMPUESTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IMPUESTOS
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property NUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO
            End Get
        End Property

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

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_ALMACENRow
            Get
                Return CType(Me.Rows(index), TABLA_ALMACENRow)
            End Get
        End Property

        Public Sub AddTABLA_ALMACENRow(ByVal row As TABLA_ALMACENRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_ALMACENRow() As TABLA_ALMACENRow
            Return CType(Me.NewRow(), TABLA_ALMACENRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_ALMACENDataTable = CType(MyBase.Clone(), TABLA_ALMACENDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_ALMACENDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnSUM_IMPORTE_NETO = MyBase.Columns("SUM_IMPORTE_NETO")
            Me.columnSUM_IMPORTE_IVA = MyBase.Columns("SUM_IMPORTE_IVA")
            Me.columnSUM_IMPORTE_IMPUESTOS = MyBase.Columns("SUM_IMPORTE_IMPUESTOS")
            Me.columnSUM_IMPORTE_TOTAL = MyBase.Columns("SUM_IMPORTE_TOTAL")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
        End Sub

        Private Sub InitClass()
            Me.columnSUM_IMPORTE_NETO = New Global.System.Data.DataColumn("SUM_IMPORTE_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_NETO)
            Me.columnSUM_IMPORTE_IVA = New Global.System.Data.DataColumn("SUM_IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IVA)
            Me.columnSUM_IMPORTE_IMPUESTOS = New Global.System.Data.DataColumn("SUM_IMPORTE_IMPUESTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IMPUESTOS)
            Me.columnSUM_IMPORTE_TOTAL = New Global.System.Data.DataColumn("SUM_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_TOTAL)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_ALMACENRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_ALMACENRow)
        End Function
    End Class

    Partial Public Class TABLA_ALMACENRow
        Inherits Global.System.Data.DataRow
        Private tableTABLA_ALMACEN As TABLA_ALMACENDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_ALMACEN = CType(Me.Table, TABLA_ALMACENDataTable)
        End Sub

        Public Property SUM_IMPORTE_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ALMACEN.SUM_IMPORTE_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_NETO' de la tabla 'TABLA_ALMACEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ALMACEN.SUM_IMPORTE_NETOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ALMACEN.SUM_IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IVA' de la tabla 'TABLA_ALMACEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ALMACEN.SUM_IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IMPUESTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ALMACEN.SUM_IMPORTE_IMPUESTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IMPUESTOS' de la tabla 'TABLA_ALMACEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ALMACEN.SUM_IMPORTE_IMPUESTOSColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ALMACEN.SUM_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_TOTAL' de la tabla 'TABLA_ALMACEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ALMACEN.SUM_IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ALMACEN.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'TABLA_ALMACEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_ALMACEN.NUMEROColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ALMACEN.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_ALMACEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ALMACEN.DESCRIPCIONColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_CLIENTESDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_CLIENTESRow)
        Private columnSUM_IMPORTE_NETO As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IVA As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IMPUESTOS As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_CLIENTES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property SUM_IMPORTE_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_NETO
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IMPUESTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IMPUESTOS
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_TOTAL
            End Get
        End Property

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
            Me.columnSUM_IMPORTE_NETO = MyBase.Columns("SUM_IMPORTE_NETO")
            Me.columnSUM_IMPORTE_IVA = MyBase.Columns("SUM_IMPORTE_IVA")
            Me.columnSUM_IMPORTE_IMPUESTOS = MyBase.Columns("SUM_IMPORTE_IMPUESTOS")
            Me.columnSUM_IMPORTE_TOTAL = MyBase.Columns("SUM_IMPORTE_TOTAL")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
        End Sub

        Private Sub InitClass()
            Me.columnSUM_IMPORTE_NETO = New Global.System.Data.DataColumn("SUM_IMPORTE_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_NETO)
            Me.columnSUM_IMPORTE_IVA = New Global.System.Data.DataColumn("SUM_IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IVA)
            Me.columnSUM_IMPORTE_IMPUESTOS = New Global.System.Data.DataColumn("SUM_IMPORTE_IMPUESTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IMPUESTOS)
            Me.columnSUM_IMPORTE_TOTAL = New Global.System.Data.DataColumn("SUM_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_TOTAL)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_CLIENTESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_CLIENTESRow)
        End Function
    End Class

    Partial Public Class TABLA_CLIENTESRow
        Inherits Global.System.Data.DataRow
        Private tableTABLA_CLIENTES As TABLA_CLIENTESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_CLIENTES = CType(Me.Table, TABLA_CLIENTESDataTable)
        End Sub

        Public Property SUM_IMPORTE_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_NETO' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_NETOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IVA' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IMPUESTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_IMPUESTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IMPUESTOS' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_IMPUESTOSColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_TOTAL' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CLIENTES.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_CLIENTES.NUMEROColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CLIENTES.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CLIENTES.NOMBREColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_ESTABLECIMIENTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_ESTABLECIMIENTOSRow)
        Private columnSUM_IMPORTE_NETO As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IVA As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IMPUESTOS As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_ESTABLECIMIENTOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property SUM_IMPORTE_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_NETO
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IMPUESTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IMPUESTOS
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property NUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO
            End Get
        End Property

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
            Me.columnSUM_IMPORTE_NETO = MyBase.Columns("SUM_IMPORTE_NETO")
            Me.columnSUM_IMPORTE_IVA = MyBase.Columns("SUM_IMPORTE_IVA")
            Me.columnSUM_IMPORTE_IMPUESTOS = MyBase.Columns("SUM_IMPORTE_IMPUESTOS")
            Me.columnSUM_IMPORTE_TOTAL = MyBase.Columns("SUM_IMPORTE_TOTAL")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
        End Sub

        Private Sub InitClass()
            Me.columnSUM_IMPORTE_NETO = New Global.System.Data.DataColumn("SUM_IMPORTE_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_NETO)
            Me.columnSUM_IMPORTE_IVA = New Global.System.Data.DataColumn("SUM_IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IVA)
            Me.columnSUM_IMPORTE_IMPUESTOS = New Global.System.Data.DataColumn("SUM_IMPORTE_IMPUESTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IMPUESTOS)
            Me.columnSUM_IMPORTE_TOTAL = New Global.System.Data.DataColumn("SUM_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_TOTAL)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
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

        Public Property SUM_IMPORTE_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ESTABLECIMIENTOS.SUM_IMPORTE_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_NETO' de la tabla 'TABLA_ESTABLECIMIENTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ESTABLECIMIENTOS.SUM_IMPORTE_NETOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ESTABLECIMIENTOS.SUM_IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IVA' de la tabla 'TABLA_ESTABLECIMIENTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ESTABLECIMIENTOS.SUM_IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IMPUESTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ESTABLECIMIENTOS.SUM_IMPORTE_IMPUESTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IMPUESTOS' de la tabla 'TABLA_ESTABLECIMIENTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ESTABLECIMIENTOS.SUM_IMPORTE_IMPUESTOSColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ESTABLECIMIENTOS.SUM_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_TOTAL' de la tabla 'TABLA_ESTABLECIMIENTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ESTABLECIMIENTOS.SUM_IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ESTABLECIMIENTOS.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'TABLA_ESTABLECIMIENTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_ESTABLECIMIENTOS.NUMEROColumn) = value
            End Set
        End Property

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

    Partial Public Class TABLA_TIPOS_PORCENTAJE_IVADataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_TIPOS_PORCENTAJE_IVARow)
        Private columnSUM_IMPORTE_NETO As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IVA As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IMPUESTOS As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_TIPOS_PORCENTAJE_IVA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property SUM_IMPORTE_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_NETO
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IMPUESTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IMPUESTOS
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_TOTAL
            End Get
        End Property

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

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_TIPOS_PORCENTAJE_IVARow
            Get
                Return CType(Me.Rows(index), TABLA_TIPOS_PORCENTAJE_IVARow)
            End Get
        End Property

        Public Sub AddTABLA_TIPOS_PORCENTAJE_IVARow(ByVal row As TABLA_TIPOS_PORCENTAJE_IVARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_TIPOS_PORCENTAJE_IVARow() As TABLA_TIPOS_PORCENTAJE_IVARow
            Return CType(Me.NewRow(), TABLA_TIPOS_PORCENTAJE_IVARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_TIPOS_PORCENTAJE_IVADataTable = CType(MyBase.Clone(), TABLA_TIPOS_PORCENTAJE_IVADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_TIPOS_PORCENTAJE_IVADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnSUM_IMPORTE_NETO = MyBase.Columns("SUM_IMPORTE_NETO")
            Me.columnSUM_IMPORTE_IVA = MyBase.Columns("SUM_IMPORTE_IVA")
            Me.columnSUM_IMPORTE_IMPUESTOS = MyBase.Columns("SUM_IMPORTE_IMPUESTOS")
            Me.columnSUM_IMPORTE_TOTAL = MyBase.Columns("SUM_IMPORTE_TOTAL")
            Me.columnTIPO = MyBase.Columns("TIPO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
        End Sub

        Private Sub InitClass()
            Me.columnSUM_IMPORTE_NETO = New Global.System.Data.DataColumn("SUM_IMPORTE_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_NETO)
            Me.columnSUM_IMPORTE_IVA = New Global.System.Data.DataColumn("SUM_IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IVA)
            Me.columnSUM_IMPORTE_IMPUESTOS = New Global.System.Data.DataColumn("SUM_IMPORTE_IMPUESTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IMPUESTOS)
            Me.columnSUM_IMPORTE_TOTAL = New Global.System.Data.DataColumn("SUM_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_TOTAL)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_TIPOS_PORCENTAJE_IVARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_TIPOS_PORCENTAJE_IVARow)
        End Function
    End Class

    Partial Public Class TABLA_TIPOS_PORCENTAJE_IVARow
        Inherits Global.System.Data.DataRow
        Private tableTABLA_TIPOS_PORCENTAJE_IVA As TABLA_TIPOS_PORCENTAJE_IVADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_TIPOS_PORCENTAJE_IVA = CType(Me.Table, TABLA_TIPOS_PORCENTAJE_IVADataTable)
        End Sub

        Public Property SUM_IMPORTE_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_TIPOS_PORCENTAJE_IVA.SUM_IMPORTE_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_NETO' de la tabla 'TABLA_TIPOS_PORCENTAJE_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_TIPOS_PORCENTAJE_IVA.SUM_IMPORTE_NETOColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_TIPOS_PORCENTAJE_IVA.SUM_IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IVA' de la tabla 'TABLA_TIPOS_PORCENTAJE_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_TIPOS_PORCENTAJE_IVA.SUM_IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IMPUESTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_TIPOS_PORCENTAJE_IVA.SUM_IMPORTE_IMPUESTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IMPUESTOS' de la tabla 'TABLA_TIPOS_PORCENTAJE_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_TIPOS_PORCENTAJE_IVA.SUM_IMPORTE_IMPUESTOSColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_TIPOS_PORCENTAJE_IVA.SUM_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_TOTAL' de la tabla 'TABLA_TIPOS_PORCENTAJE_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_TIPOS_PORCENTAJE_IVA.SUM_IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableTABLA_TIPOS_PORCENTAJE_IVA.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'TABLA_TIPOS_PORCENTAJE_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableTABLA_TIPOS_PORCENTAJE_IVA.TIPOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_TIPOS_PORCENTAJE_IVA.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_TIPOS_PORCENTAJE_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_TIPOS_PORCENTAJE_IVA.DESCRIPCIONColumn) = value
            End Set
        End Property
    End Class
End Class
