Partial Public Class DataSetMovimientos_recibos_imprimir
    Private tableASIENTOS_TESORERIA_VALES_COMPRA As ASIENTOS_TESORERIA_VALES_COMPRADataTable
    Private tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSDataTable
    Private tableTABLA_CUITS As TABLA_CUITSDataTable
    Private tableRECIBOS As RECIBOSDataTable
    Private tableRECIBOS_OTROS_CONCEPTOS As RECIBOS_OTROS_CONCEPTOSDataTable
    Private tableTIPOS_PROVINCIA As TIPOS_PROVINCIADataTable
    Private tableTIPOS_MONEDA As TIPOS_MONEDADataTable
    Private tableTIPOS_DOCUMENTO As TIPOS_DOCUMENTODataTable
    Private tableVENTAS_FACTURAS As VENTAS_FACTURASDataTable
    Private tableVALES_COMPRA As VALES_COMPRADataTable
    Private tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable
    Private tableASIENTOS_TESORERIA_IMPUTACIONES As ASIENTOS_TESORERIA_IMPUTACIONESDataTable
    Private tableASIENTOS_TESORERIA As ASIENTOS_TESORERIADataTable
    Private tableASIENTOS_TESORERIA_CHEQUES_TERCEROS As ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable
    Private tableCOPIAS As COPIASDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_recibos_imprimir"
        Me.tableASIENTOS_TESORERIA_VALES_COMPRA = New ASIENTOS_TESORERIA_VALES_COMPRADataTable()
        MyBase.Tables.Add(Me.tableASIENTOS_TESORERIA_VALES_COMPRA)
        Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS = New RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSDataTable()
        MyBase.Tables.Add(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS)
        Me.tableTABLA_CUITS = New TABLA_CUITSDataTable()
        MyBase.Tables.Add(Me.tableTABLA_CUITS)
        Me.tableRECIBOS = New RECIBOSDataTable()
        MyBase.Tables.Add(Me.tableRECIBOS)
        Me.tableRECIBOS_OTROS_CONCEPTOS = New RECIBOS_OTROS_CONCEPTOSDataTable()
        MyBase.Tables.Add(Me.tableRECIBOS_OTROS_CONCEPTOS)
        Me.tableTIPOS_PROVINCIA = New TIPOS_PROVINCIADataTable()
        MyBase.Tables.Add(Me.tableTIPOS_PROVINCIA)
        Me.tableTIPOS_MONEDA = New TIPOS_MONEDADataTable()
        MyBase.Tables.Add(Me.tableTIPOS_MONEDA)
        Me.tableTIPOS_DOCUMENTO = New TIPOS_DOCUMENTODataTable()
        MyBase.Tables.Add(Me.tableTIPOS_DOCUMENTO)
        Me.tableVENTAS_FACTURAS = New VENTAS_FACTURASDataTable()
        MyBase.Tables.Add(Me.tableVENTAS_FACTURAS)
        Me.tableVALES_COMPRA = New VALES_COMPRADataTable()
        MyBase.Tables.Add(Me.tableVALES_COMPRA)
        Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA = New RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable()
        MyBase.Tables.Add(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA)
        Me.tableASIENTOS_TESORERIA_IMPUTACIONES = New ASIENTOS_TESORERIA_IMPUTACIONESDataTable()
        MyBase.Tables.Add(Me.tableASIENTOS_TESORERIA_IMPUTACIONES)
        Me.tableASIENTOS_TESORERIA = New ASIENTOS_TESORERIADataTable()
        MyBase.Tables.Add(Me.tableASIENTOS_TESORERIA)
        Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS = New ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable()
        MyBase.Tables.Add(Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS)
        Me.tableCOPIAS = New COPIASDataTable()
        MyBase.Tables.Add(Me.tableCOPIAS)
    End Sub

    Public ReadOnly Property ASIENTOS_TESORERIA_VALES_COMPRA() As ASIENTOS_TESORERIA_VALES_COMPRADataTable
        Get
            Return Me.tableASIENTOS_TESORERIA_VALES_COMPRA
        End Get
    End Property

    Public ReadOnly Property RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS() As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSDataTable
        Get
            Return Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS
        End Get
    End Property

    Public ReadOnly Property TABLA_CUITS() As TABLA_CUITSDataTable
        Get
            Return Me.tableTABLA_CUITS
        End Get
    End Property

    Public ReadOnly Property RECIBOS() As RECIBOSDataTable
        Get
            Return Me.tableRECIBOS
        End Get
    End Property

    Public ReadOnly Property RECIBOS_OTROS_CONCEPTOS() As RECIBOS_OTROS_CONCEPTOSDataTable
        Get
            Return Me.tableRECIBOS_OTROS_CONCEPTOS
        End Get
    End Property

    Public ReadOnly Property TIPOS_PROVINCIA() As TIPOS_PROVINCIADataTable
        Get
            Return Me.tableTIPOS_PROVINCIA
        End Get
    End Property

    Public ReadOnly Property TIPOS_MONEDA() As TIPOS_MONEDADataTable
        Get
            Return Me.tableTIPOS_MONEDA
        End Get
    End Property

    Public ReadOnly Property TIPOS_DOCUMENTO() As TIPOS_DOCUMENTODataTable
        Get
            Return Me.tableTIPOS_DOCUMENTO
        End Get
    End Property

    Public ReadOnly Property VENTAS_FACTURAS() As VENTAS_FACTURASDataTable
        Get
            Return Me.tableVENTAS_FACTURAS
        End Get
    End Property

    Public ReadOnly Property VALES_COMPRA() As VALES_COMPRADataTable
        Get
            Return Me.tableVALES_COMPRA
        End Get
    End Property

    Public ReadOnly Property RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA() As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable
        Get
            Return Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_IMPUTACIONES() As ASIENTOS_TESORERIA_IMPUTACIONESDataTable
        Get
            Return Me.tableASIENTOS_TESORERIA_IMPUTACIONES
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA() As ASIENTOS_TESORERIADataTable
        Get
            Return Me.tableASIENTOS_TESORERIA
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_CHEQUES_TERCEROS() As ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable
        Get
            Return Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS
        End Get
    End Property

    Public ReadOnly Property COPIAS() As COPIASDataTable
        Get
            Return Me.tableCOPIAS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_recibos_imprimir = CType(MyBase.Clone(), DataSetMovimientos_recibos_imprimir)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableASIENTOS_TESORERIA_VALES_COMPRA = CType(MyBase.Tables("ASIENTOS_TESORERIA_VALES_COMPRA"), ASIENTOS_TESORERIA_VALES_COMPRADataTable)
        If Me.tableASIENTOS_TESORERIA_VALES_COMPRA IsNot Nothing Then Me.tableASIENTOS_TESORERIA_VALES_COMPRA.InitVars()
        Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS = CType(MyBase.Tables("RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS"), RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSDataTable)
        If Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS IsNot Nothing Then Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.InitVars()
        Me.tableTABLA_CUITS = CType(MyBase.Tables("TABLA_CUITS"), TABLA_CUITSDataTable)
        If Me.tableTABLA_CUITS IsNot Nothing Then Me.tableTABLA_CUITS.InitVars()
        Me.tableRECIBOS = CType(MyBase.Tables("RECIBOS"), RECIBOSDataTable)
        If Me.tableRECIBOS IsNot Nothing Then Me.tableRECIBOS.InitVars()
        Me.tableRECIBOS_OTROS_CONCEPTOS = CType(MyBase.Tables("RECIBOS_OTROS_CONCEPTOS"), RECIBOS_OTROS_CONCEPTOSDataTable)
        If Me.tableRECIBOS_OTROS_CONCEPTOS IsNot Nothing Then Me.tableRECIBOS_OTROS_CONCEPTOS.InitVars()
        Me.tableTIPOS_PROVINCIA = CType(MyBase.Tables("TIPOS_PROVINCIA"), TIPOS_PROVINCIADataTable)
        If Me.tableTIPOS_PROVINCIA IsNot Nothing Then Me.tableTIPOS_PROVINCIA.InitVars()
        Me.tableTIPOS_MONEDA = CType(MyBase.Tables("TIPOS_MONEDA"), TIPOS_MONEDADataTable)
        If Me.tableTIPOS_MONEDA IsNot Nothing Then Me.tableTIPOS_MONEDA.InitVars()
        Me.tableTIPOS_DOCUMENTO = CType(MyBase.Tables("TIPOS_DOCUMENTO"), TIPOS_DOCUMENTODataTable)
        If Me.tableTIPOS_DOCUMENTO IsNot Nothing Then Me.tableTIPOS_DOCUMENTO.InitVars()
        Me.tableVENTAS_FACTURAS = CType(MyBase.Tables("VENTAS_FACTURAS"), VENTAS_FACTURASDataTable)
        If Me.tableVENTAS_FACTURAS IsNot Nothing Then Me.tableVENTAS_FACTURAS.InitVars()
        Me.tableVALES_COMPRA = CType(MyBase.Tables("VALES_COMPRA"), VALES_COMPRADataTable)
        If Me.tableVALES_COMPRA IsNot Nothing Then Me.tableVALES_COMPRA.InitVars()
        Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA = CType(MyBase.Tables("RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA"), RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable)
        If Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA IsNot Nothing Then Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.InitVars()
        Me.tableASIENTOS_TESORERIA_IMPUTACIONES = CType(MyBase.Tables("ASIENTOS_TESORERIA_IMPUTACIONES"), ASIENTOS_TESORERIA_IMPUTACIONESDataTable)
        If Me.tableASIENTOS_TESORERIA_IMPUTACIONES IsNot Nothing Then Me.tableASIENTOS_TESORERIA_IMPUTACIONES.InitVars()
        Me.tableASIENTOS_TESORERIA = CType(MyBase.Tables("ASIENTOS_TESORERIA"), ASIENTOS_TESORERIADataTable)
        If Me.tableASIENTOS_TESORERIA IsNot Nothing Then Me.tableASIENTOS_TESORERIA.InitVars()
        Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS = CType(MyBase.Tables("ASIENTOS_TESORERIA_CHEQUES_TERCEROS"), ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable)
        If Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS IsNot Nothing Then Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS.InitVars()
        Me.tableCOPIAS = CType(MyBase.Tables("COPIAS"), COPIASDataTable)
        If Me.tableCOPIAS IsNot Nothing Then Me.tableCOPIAS.InitVars()
    End Sub

    Partial Public Class ASIENTOS_TESORERIA_VALES_COMPRADataTable

        Public Sub New()
            MyBase.New()
            Me.TableName = "ASIENTOS_TESORERIA_VALES_COMPRA"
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

        Public ReadOnly Property REGISTRO_VALE_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_VALE_COMPRA
            End Get
        End Property

        Public ReadOnly Property SERIEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSERIE
            End Get
        End Property

        Public ReadOnly Property NUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO
            End Get
        End Property

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE
            End Get
        End Property

        Public ReadOnly Property RENGLON_IMPUTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON_IMPUTACION
            End Get
        End Property

        Public ReadOnly Property IMPORTE_VALEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_VALE
            End Get
        End Property

        Public ReadOnly Property USUARIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSUARIO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ASIENTOS_TESORERIA_VALES_COMPRARow
            Get
                Return CType(Me.Rows(index), ASIENTOS_TESORERIA_VALES_COMPRARow)
            End Get
        End Property
    End Class

    Partial Public Class ASIENTOS_TESORERIA_VALES_COMPRARow
        Inherits Global.System.Data.DataRow
        Private tableASIENTOS_TESORERIA_VALES_COMPRA As ASIENTOS_TESORERIA_VALES_COMPRADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASIENTOS_TESORERIA_VALES_COMPRA = CType(Me.Table, ASIENTOS_TESORERIA_VALES_COMPRADataTable)
        End Sub

        Public Property REGISTRO_CUIT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.REGISTRO_CUITColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUIT' de la tabla 'ASIENTOS_TESORERIA_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.REGISTRO_CUITColumn) = value
            End Set
        End Property

        Public Property NUMERO_LOCAL() As Byte
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.NUMERO_LOCALColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL' de la tabla 'ASIENTOS_TESORERIA_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.NUMERO_LOCALColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'ASIENTOS_TESORERIA_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.REGISTROColumn) = value
            End Set
        End Property

        Public Property REGISTRO_VALE_COMPRA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.REGISTRO_VALE_COMPRAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_VALE_COMPRA' de la tabla 'ASIENTOS_TESORERIA_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.REGISTRO_VALE_COMPRAColumn) = value
            End Set
        End Property

        Public Property SERIE() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.SERIEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SERIE' de la tabla 'ASIENTOS_TESORERIA_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.SERIEColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'ASIENTOS_TESORERIA_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.NUMEROColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'ASIENTOS_TESORERIA_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.FECHAColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'ASIENTOS_TESORERIA_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.NOMBREColumn) = value
            End Set
        End Property

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'ASIENTOS_TESORERIA_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.IMPORTEColumn) = value
            End Set
        End Property

        Public Property RENGLON_IMPUTACION() As Short
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.RENGLON_IMPUTACIONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON_IMPUTACION' de la tabla 'ASIENTOS_TESORERIA_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.RENGLON_IMPUTACIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE_VALE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.IMPORTE_VALEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_VALE' de la tabla 'ASIENTOS_TESORERIA_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.IMPORTE_VALEColumn) = value
            End Set
        End Property

        Public Property USUARIO() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.USUARIOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'USUARIO' de la tabla 'ASIENTOS_TESORERIA_VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS_TESORERIA_VALES_COMPRA.USUARIOColumn) = value
            End Set
        End Property
    End Class

    Public Class ASIENTOS_TESORERIA_VALES_COMPRARowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ASIENTOS_TESORERIA_VALES_COMPRARow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As ASIENTOS_TESORERIA_VALES_COMPRARow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ASIENTOS_TESORERIA_VALES_COMPRARow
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

    Public Delegate Sub ASIENTOS_TESORERIA_VALES_COMPRARowChangeEventHandler(ByVal sender As Object, ByVal e As ASIENTOS_TESORERIA_VALES_COMPRARowChangeEvent)

    Partial Public Class RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSDataTable

        Public Sub New()
            MyBase.New()
            Me.TableName = "RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_CUIT
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property TIPO_FORMA_EMISIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_FORMA_EMISION
            End Get
        End Property

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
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

        Public ReadOnly Property CODIGO_IMPUTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_IMPUTACION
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

        Public ReadOnly Property TIPO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property NUMERO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property CALLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALLE
            End Get
        End Property

        Public ReadOnly Property NUMERO_CASAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CASA
            End Get
        End Property

        Public ReadOnly Property PISOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPISO
            End Get
        End Property

        Public ReadOnly Property DPTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPTO
            End Get
        End Property

        Public ReadOnly Property LOCALIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLOCALIDAD
            End Get
        End Property

        Public ReadOnly Property CPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCP
            End Get
        End Property

        Public ReadOnly Property CODIGO_PROVINCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_PROVINCIA
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property IMPORTE_FACTURASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_FACTURAS
            End Get
        End Property

        Public ReadOnly Property IMPORTE_OTROSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_OTROS
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PAGO_A_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PAGO_A_CUENTA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IMPUTACIONES_PAGOS_A_CUENTA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PAGO_A_CUENTA_IMPUTADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PAGO_A_CUENTA_IMPUTADO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_RETENCIONESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_RETENCIONES
            End Get
        End Property

        Public ReadOnly Property NUMERO_CAJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CAJA
            End Get
        End Property

        Public ReadOnly Property NUMERO_CIERRE_CAJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CIERRE_CAJA
            End Get
        End Property

        Public ReadOnly Property ANULADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnANULADO
            End Get
        End Property

        Public ReadOnly Property F_ALTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF_ALTA
            End Get
        End Property

        Public ReadOnly Property F_MODIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF_MODI
            End Get
        End Property

        Public ReadOnly Property USUARIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSUARIO
            End Get
        End Property

        Public ReadOnly Property FLAG_ARCHIVARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFLAG_ARCHIVAR
            End Get
        End Property

        Public ReadOnly Property IMPORTE_VALES_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_VALES_COMPRA
            End Get
        End Property

        Public ReadOnly Property NUMERO_UNIDAD_NEGOCIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_UNIDAD_NEGOCIO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_ADELANTO_CTACTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_ADELANTO_CTACTE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_ADELANTO_DIFERENCIA_CAMBIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_ADELANTO_DIFERENCIA_CAMBIO
            End Get
        End Property

        Public ReadOnly Property TIPO_MONEDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_MONEDA
            End Get
        End Property

        Public ReadOnly Property COTIZACION_MONEDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOTIZACION_MONEDA
            End Get
        End Property

        Public ReadOnly Property VENDEDOR_NUMERO_PROVEEDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENDEDOR_NUMERO_PROVEEDOR
            End Get
        End Property

        Public ReadOnly Property VENDEDOR_COMISION_FACTURASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENDEDOR_COMISION_FACTURAS
            End Get
        End Property

        Public ReadOnly Property VENDEDOR_COMISION_ADELANTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENDEDOR_COMISION_ADELANTO
            End Get
        End Property

        Public ReadOnly Property VENDEDOR_COMISION_IMPUTACION_ADELANTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENDEDOR_COMISION_IMPUTACION_ADELANTOS
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow
            Get
                Return CType(Me.Rows(index), RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow)
            End Get
        End Property

        Public Event RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowChanging As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowChangeEventHandler

        Public Event RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowChanged As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowChangeEventHandler

        Public Event RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowDeleting As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowChangeEventHandler

        Public Event RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowDeleted As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowChangeEventHandler
    End Class

    Partial Public Class RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS = CType(Me.Table, RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSDataTable)
        End Sub

        Public Property REGISTRO_CUIT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.REGISTRO_CUITColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUIT' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.REGISTRO_CUITColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.REGISTROColumn) = value
            End Set
        End Property

        Public Property TIPO_FORMA_EMISION() As Byte
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.TIPO_FORMA_EMISIONColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_FORMA_EMISION' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.TIPO_FORMA_EMISIONColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.FECHAColumn) = value
            End Set
        End Property

        Public Property NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.NUMERO1Column) = value
            End Set
        End Property

        Public Property NUMERO2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.NUMERO2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO2' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.NUMERO2Column) = value
            End Set
        End Property

        Public Property CODIGO_IMPUTACION() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.CODIGO_IMPUTACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_IMPUTACION' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.CODIGO_IMPUTACIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE_ADELANTO_CTACTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_ADELANTO_CTACTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_ADELANTO_CTACTE' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_ADELANTO_CTACTEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_ADELANTO_DIFERENCIA_CAMBIO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_ADELANTO_DIFERENCIA_CAMBIOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_ADELANTO_DIFERENCIA_CAMBIO' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_ADELANTO_DIFERENCIA_CAMBIOColumn) = value
            End Set
        End Property

        Public Property TIPO_MONEDA() As Short
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.TIPO_MONEDAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_MONEDA' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.TIPO_MONEDAColumn) = value
            End Set
        End Property

        Public Property COTIZACION_MONEDA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.COTIZACION_MONEDAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COTIZACION_MONEDA' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.COTIZACION_MONEDAColumn) = value
            End Set
        End Property

        Public Property VENDEDOR_NUMERO_PROVEEDOR() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.VENDEDOR_NUMERO_PROVEEDORColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VENDEDOR_NUMERO_PROVEEDOR' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.VENDEDOR_NUMERO_PROVEEDORColumn) = value
            End Set
        End Property

        Public Property VENDEDOR_COMISION_FACTURAS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.VENDEDOR_COMISION_FACTURASColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VENDEDOR_COMISION_FACTURAS' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.VENDEDOR_COMISION_FACTURASColumn) = value
            End Set
        End Property

        Public Property VENDEDOR_COMISION_ADELANTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.VENDEDOR_COMISION_ADELANTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VENDEDOR_COMISION_ADELANTO' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.VENDEDOR_COMISION_ADELANTOColumn) = value
            End Set
        End Property

        Public Property VENDEDOR_COMISION_IMPUTACION_ADELANTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.VENDEDOR_COMISION_IMPUTACION_ADELANTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VENDEDOR_COMISION_IMPUTACION_ADELANTOS' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.VENDEDOR_COMISION_IMPUTACION_ADELANTOSColumn) = value
            End Set
        End Property
    End Class

    Public Class RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow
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

    Public Delegate Sub RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowChangeEventHandler(ByVal sender As Object, ByVal e As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRowChangeEvent)

    Partial Public Class TABLA_CUITSDataTable

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_CUITS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property

        Public ReadOnly Property CONDICION_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONDICION_IVA
            End Get
        End Property

        Public ReadOnly Property CUITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCUIT
            End Get
        End Property

        Public ReadOnly Property NUMERO_INSCRIPCION_RPCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_INSCRIPCION_RPC
            End Get
        End Property

        Public ReadOnly Property NUMERO_INGRESOS_BRUTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_INGRESOS_BRUTOS
            End Get
        End Property

        Public ReadOnly Property FECHA_INICIO_ACTIVIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_INICIO_ACTIVIDAD
            End Get
        End Property

        Public ReadOnly Property ACTIVIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnACTIVIDAD
            End Get
        End Property

        Public ReadOnly Property DOMICILIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOMICILIO
            End Get
        End Property

        Public ReadOnly Property CALLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALLE
            End Get
        End Property

        Public ReadOnly Property NUMERO_CASAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CASA
            End Get
        End Property

        Public ReadOnly Property PISOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPISO
            End Get
        End Property

        Public ReadOnly Property DPTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPTO
            End Get
        End Property

        Public ReadOnly Property SECTORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSECTOR
            End Get
        End Property

        Public ReadOnly Property TORREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTORRE
            End Get
        End Property

        Public ReadOnly Property MANZANAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMANZANA
            End Get
        End Property

        Public ReadOnly Property LOCALIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLOCALIDAD
            End Get
        End Property

        Public ReadOnly Property CPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCP
            End Get
        End Property

        Public ReadOnly Property CODIGO_PROVINCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_PROVINCIA
            End Get
        End Property

        Public ReadOnly Property TIPO_PERSONAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_PERSONA
            End Get
        End Property

        Public ReadOnly Property LEYENDA_FACTURA1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLEYENDA_FACTURA1
            End Get
        End Property

        Public ReadOnly Property LEYENDA_FACTURA2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLEYENDA_FACTURA2
            End Get
        End Property

        Public ReadOnly Property LEYENDA_CONTACTO1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLEYENDA_CONTACTO1
            End Get
        End Property

        Public ReadOnly Property LEYENDA_CONTACTO2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLEYENDA_CONTACTO2
            End Get
        End Property

        Public ReadOnly Property LEYENDA_OTROS1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLEYENDA_OTROS1
            End Get
        End Property

        Public ReadOnly Property DECIMALES_CANTIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDECIMALES_CANTIDAD
            End Get
        End Property

        Public ReadOnly Property DECIMALES_PRECIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDECIMALES_PRECIO
            End Get
        End Property

        Public ReadOnly Property FE_TIPO_WEBSERVICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFE_TIPO_WEBSERVICE
            End Get
        End Property

        Public ReadOnly Property FE_MAIL_SMTP_MAILColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFE_MAIL_SMTP_MAIL
            End Get
        End Property

        Public ReadOnly Property FE_MAIL_SMTP_USER_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFE_MAIL_SMTP_USER_NAME
            End Get
        End Property

        Public ReadOnly Property FE_MAIL_SMTP_PASSWORDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFE_MAIL_SMTP_PASSWORD
            End Get
        End Property

        Public ReadOnly Property FE_MAIL_SMTP_HOSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFE_MAIL_SMTP_HOST
            End Get
        End Property

        Public ReadOnly Property FE_MAIL_SMTP_PORTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFE_MAIL_SMTP_PORT
            End Get
        End Property

        Public ReadOnly Property FE_MAIL_SMTP_ENABLE_SSLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFE_MAIL_SMTP_ENABLE_SSL
            End Get
        End Property

        Public ReadOnly Property FE_MAIL_SMTP_MENSAJE_SUBJECTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFE_MAIL_SMTP_MENSAJE_SUBJECT
            End Get
        End Property

        Public ReadOnly Property FE_MAIL_SMTP_MENSAJE_BODYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFE_MAIL_SMTP_MENSAJE_BODY
            End Get
        End Property

        Public ReadOnly Property FE_PASSWORD_CERTIFICADO_X509Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFE_PASSWORD_CERTIFICADO_X509
            End Get
        End Property

        Public ReadOnly Property FE_CERTIFICADO_X509Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFE_CERTIFICADO_X509
            End Get
        End Property

        Public ReadOnly Property FE_TRIPLICADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFE_TRIPLICADO
            End Get
        End Property

        Public ReadOnly Property FE_FECHA_COMPROBANTESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFE_FECHA_COMPROBANTES
            End Get
        End Property

        Public ReadOnly Property FE_FECHA_FECHA_COMPROBANTESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFE_FECHA_FECHA_COMPROBANTES
            End Get
        End Property

        Public ReadOnly Property LONGITUD_DESCRIPCION_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLONGITUD_DESCRIPCION_ITEM
            End Get
        End Property

        Public ReadOnly Property FORMATO_COMPROBANTES_AColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFORMATO_COMPROBANTES_A
            End Get
        End Property

        Public ReadOnly Property FORMATO_COMPROBANTES_BColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFORMATO_COMPROBANTES_B
            End Get
        End Property

        Public ReadOnly Property FORMATO_COMPROBANTES_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFORMATO_COMPROBANTES_C
            End Get
        End Property

        Public ReadOnly Property FORMATO_REMITOS_RColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFORMATO_REMITOS_R
            End Get
        End Property

        Public ReadOnly Property FORMATO_REMITOS_XColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFORMATO_REMITOS_X
            End Get
        End Property

        Public ReadOnly Property TIPO_CONTROL_FACTURACION_REMITOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_CONTROL_FACTURACION_REMITOS
            End Get
        End Property

        Public ReadOnly Property MAIL_ESTUDIO_CONTABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAIL_ESTUDIO_CONTABLE
            End Get
        End Property

        Public ReadOnly Property PEDIR_DATOS_TRANSPORTE_REMITOS_VENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPEDIR_DATOS_TRANSPORTE_REMITOS_VENTA
            End Get
        End Property

        Public ReadOnly Property ACTIVOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnACTIVO
            End Get
        End Property

        Public ReadOnly Property LICENCIA_SERIALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLICENCIA_SERIAL
            End Get
        End Property

        Public ReadOnly Property PREFIJO_CODIGO_PESABLESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPREFIJO_CODIGO_PESABLES
            End Get
        End Property

        Public ReadOnly Property LONGITUD_CODIGO_PESABLESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLONGITUD_CODIGO_PESABLES
            End Get
        End Property

        Public ReadOnly Property DIAS_VIGENCIA_PRESUPUESTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIAS_VIGENCIA_PRESUPUESTO
            End Get
        End Property

        Public ReadOnly Property F_ALTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF_ALTA
            End Get
        End Property

        Public ReadOnly Property F_MODIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF_MODI
            End Get
        End Property

        Public ReadOnly Property USUARIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSUARIO
            End Get
        End Property

        Public ReadOnly Property DOMICILIO2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOMICILIO2
            End Get
        End Property

        Public ReadOnly Property HABILITA_REGISTRO_COSTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHABILITA_REGISTRO_COSTOS
            End Get
        End Property

        Public ReadOnly Property CODIGO_CUENTA_COSTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_CUENTA_COSTOS
            End Get
        End Property

        Public ReadOnly Property NUMERO_OPERADOR_INYMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_OPERADOR_INYM
            End Get
        End Property

        Public ReadOnly Property IMPRIMIR_CONSTANCIA_VENTA_CTACTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPRIMIR_CONSTANCIA_VENTA_CTACTE
            End Get
        End Property

        Public ReadOnly Property CODIGO_LISTA_PRECIOS_TIQUESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_LISTA_PRECIOS_TIQUES
            End Get
        End Property

        Public ReadOnly Property AJUSTAR_TOTAL_FACTURAS_AColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAJUSTAR_TOTAL_FACTURAS_A
            End Get
        End Property

        Public ReadOnly Property CODIGO_LISTA_PRECIOS_FACTURAS_AColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_LISTA_PRECIOS_FACTURAS_A
            End Get
        End Property

        Public ReadOnly Property CODIGO_LISTA_PRECIOS_FACTURAS_BColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_LISTA_PRECIOS_FACTURAS_B
            End Get
        End Property

        Public ReadOnly Property LEYENDA_VENTA_CUENTA_CORRIENTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLEYENDA_VENTA_CUENTA_CORRIENTE
            End Get
        End Property

        Public ReadOnly Property REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA
            End Get
        End Property

        Public ReadOnly Property VENTA_CUENTA_CORRIENTE_LIMITADAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENTA_CUENTA_CORRIENTE_LIMITADA
            End Get
        End Property

        Public ReadOnly Property DECIMALES_PRECIO_VENTA_DESATENDIDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDECIMALES_PRECIO_VENTA_DESATENDIDO
            End Get
        End Property

        Public ReadOnly Property CODIGO_ITEM_NUMERICOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_ITEM_NUMERICO
            End Get
        End Property

        Public ReadOnly Property LONGITUD_CODIGO_ITEM_NUMERICOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLONGITUD_CODIGO_ITEM_NUMERICO
            End Get
        End Property

        Public ReadOnly Property CODIGO_ITEM_AUTOMATICOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_ITEM_AUTOMATICO
            End Get
        End Property

        Public ReadOnly Property LOGOTIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLOGOTIPO
            End Get
        End Property

        Public ReadOnly Property TIPO_CONTROL_FACTURACION_RECEPCION_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_CONTROL_FACTURACION_RECEPCION_COMPRA
            End Get
        End Property

        Public ReadOnly Property SOLICITAR_DESTINO_COSTO_FACTURA_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSOLICITAR_DESTINO_COSTO_FACTURA_COMPRA
            End Get
        End Property

        Public ReadOnly Property IVA_DECRETO_567_2019Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIVA_DECRETO_567_2019
            End Get
        End Property

        Public ReadOnly Property TIPO_FORMATO_LIBRO_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_FORMATO_LIBRO_IVA
            End Get
        End Property

        Public ReadOnly Property NUMERO_CBUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CBU
            End Get
        End Property

        Public ReadOnly Property ALIAS_CBUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALIAS_CBU
            End Get
        End Property

        Public ReadOnly Property TIPO_INGRESOS_BRUTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_INGRESOS_BRUTOS
            End Get
        End Property

        Public ReadOnly Property NUMERO_RETENCION_AFIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_RETENCION_AFIP
            End Get
        End Property

        Public ReadOnly Property FIRMA_DIGITAL_RECIBOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIRMA_DIGITAL_RECIBOS
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_CUITSRow
            Get
                Return CType(Me.Rows(index), TABLA_CUITSRow)
            End Get
        End Property

        Public Event TABLA_CUITSRowChanging As TABLA_CUITSRowChangeEventHandler

        Public Event TABLA_CUITSRowChanged As TABLA_CUITSRowChangeEventHandler

        Public Event TABLA_CUITSRowDeleting As TABLA_CUITSRowChangeEventHandler

        Public Event TABLA_CUITSRowDeleted As TABLA_CUITSRowChangeEventHandler

        Public Sub AddTABLA_CUITSRow(ByVal row As TABLA_CUITSRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_CUITSDataTable = CType(MyBase.Clone(), TABLA_CUITSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_CUITSDataTable()
        End Function
    End Class

    Partial Public Class TABLA_CUITSRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_CUITS = CType(Me.Table, TABLA_CUITSDataTable)
        End Sub

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_CUITS.REGISTROColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.NOMBREColumn) = value
            End Set
        End Property

        Public Property CONDICION_IVA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.CONDICION_IVAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CONDICION_IVA' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableTABLA_CUITS.CONDICION_IVAColumn) = value
            End Set
        End Property

        Public Property CUIT() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.CUITColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CUIT' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.CUITColumn) = value
            End Set
        End Property

        Public Property NUMERO_INSCRIPCION_RPC() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.NUMERO_INSCRIPCION_RPCColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_INSCRIPCION_RPC' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.NUMERO_INSCRIPCION_RPCColumn) = value
            End Set
        End Property

        Public Property NUMERO_INGRESOS_BRUTOS() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.NUMERO_INGRESOS_BRUTOSColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_INGRESOS_BRUTOS' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.NUMERO_INGRESOS_BRUTOSColumn) = value
            End Set
        End Property

        Public Property FECHA_INICIO_ACTIVIDAD() As Date
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.FECHA_INICIO_ACTIVIDADColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_INICIO_ACTIVIDAD' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTABLA_CUITS.FECHA_INICIO_ACTIVIDADColumn) = value
            End Set
        End Property

        Public Property ACTIVIDAD() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.ACTIVIDADColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ACTIVIDAD' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.ACTIVIDADColumn) = value
            End Set
        End Property

        Public Property DOMICILIO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.DOMICILIOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DOMICILIO' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.DOMICILIOColumn) = value
            End Set
        End Property

        Public Property CALLE() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.CALLEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CALLE' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.CALLEColumn) = value
            End Set
        End Property

        Public Property NUMERO_CASA() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.NUMERO_CASAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CASA' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.NUMERO_CASAColumn) = value
            End Set
        End Property

        Public Property PISO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.PISOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PISO' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.PISOColumn) = value
            End Set
        End Property

        Public Property DPTO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.DPTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DPTO' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.DPTOColumn) = value
            End Set
        End Property

        Public Property SECTOR() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.SECTORColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SECTOR' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.SECTORColumn) = value
            End Set
        End Property

        Public Property TORRE() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.TORREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TORRE' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.TORREColumn) = value
            End Set
        End Property

        Public Property MANZANA() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.MANZANAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MANZANA' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.MANZANAColumn) = value
            End Set
        End Property

        Public Property LOCALIDAD() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.LOCALIDADColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LOCALIDAD' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.LOCALIDADColumn) = value
            End Set
        End Property

        Public Property CP() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.CPColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CP' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.CPColumn) = value
            End Set
        End Property

        Public Property FIRMA_DIGITAL_RECIBOS() As Byte()
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.FIRMA_DIGITAL_RECIBOSColumn), Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FIRMA_DIGITAL_RECIBOS' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte())
                Me(Me.tableTABLA_CUITS.FIRMA_DIGITAL_RECIBOSColumn) = value
            End Set
        End Property
    End Class

    Public Class TABLA_CUITSRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TABLA_CUITSRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As TABLA_CUITSRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As TABLA_CUITSRow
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

    Public Delegate Sub TABLA_CUITSRowChangeEventHandler(ByVal sender As Object, ByVal e As TABLA_CUITSRowChangeEvent)

    Partial Public Class RECIBOSDataTable

        Public Sub New()
            MyBase.New()
            Me.TableName = "RECIBOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_CUIT
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property TIPO_FORMA_EMISIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_FORMA_EMISION
            End Get
        End Property

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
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

        Public ReadOnly Property CODIGO_IMPUTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_IMPUTACION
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

        Public ReadOnly Property TIPO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property NUMERO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property CALLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALLE
            End Get
        End Property

        Public ReadOnly Property NUMERO_CASAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CASA
            End Get
        End Property

        Public ReadOnly Property PISOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPISO
            End Get
        End Property

        Public ReadOnly Property DPTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPTO
            End Get
        End Property

        Public ReadOnly Property LOCALIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLOCALIDAD
            End Get
        End Property

        Public ReadOnly Property CPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCP
            End Get
        End Property

        Public ReadOnly Property CODIGO_PROVINCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_PROVINCIA
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property IMPORTE_FACTURASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_FACTURAS
            End Get
        End Property

        Public ReadOnly Property IMPORTE_OTROSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_OTROS
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PAGO_A_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PAGO_A_CUENTA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IMPUTACIONES_PAGOS_A_CUENTA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PAGO_A_CUENTA_IMPUTADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PAGO_A_CUENTA_IMPUTADO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_RETENCIONESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_RETENCIONES
            End Get
        End Property

        Public ReadOnly Property NUMERO_CAJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CAJA
            End Get
        End Property

        Public ReadOnly Property NUMERO_CIERRE_CAJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CIERRE_CAJA
            End Get
        End Property

        Public ReadOnly Property ANULADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnANULADO
            End Get
        End Property

        Public ReadOnly Property F_ALTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF_ALTA
            End Get
        End Property

        Public ReadOnly Property F_MODIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF_MODI
            End Get
        End Property

        Public ReadOnly Property USUARIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSUARIO
            End Get
        End Property

        Public ReadOnly Property FLAG_ARCHIVARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFLAG_ARCHIVAR
            End Get
        End Property

        Public ReadOnly Property IMPORTE_VALES_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_VALES_COMPRA
            End Get
        End Property

        Public ReadOnly Property NUMERO_UNIDAD_NEGOCIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_UNIDAD_NEGOCIO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_ADELANTO_CTACTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_ADELANTO_CTACTE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_ADELANTO_DIFERENCIA_CAMBIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_ADELANTO_DIFERENCIA_CAMBIO
            End Get
        End Property

        Public ReadOnly Property TIPO_MONEDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_MONEDA
            End Get
        End Property

        Public ReadOnly Property COTIZACION_MONEDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOTIZACION_MONEDA
            End Get
        End Property

        Public ReadOnly Property VENDEDOR_NUMERO_PROVEEDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENDEDOR_NUMERO_PROVEEDOR
            End Get
        End Property

        Public ReadOnly Property VENDEDOR_COMISION_FACTURASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENDEDOR_COMISION_FACTURAS
            End Get
        End Property

        Public ReadOnly Property VENDEDOR_COMISION_ADELANTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENDEDOR_COMISION_ADELANTO
            End Get
        End Property

        Public ReadOnly Property VENDEDOR_COMISION_IMPUTACION_ADELANTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENDEDOR_COMISION_IMPUTACION_ADELANTOS
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RECIBOSRow
            Get
                Return CType(Me.Rows(index), RECIBOSRow)
            End Get
        End Property

        Public Event RECIBOSRowChanging As RECIBOSRowChangeEventHandler

        Public Event RECIBOSRowChanged As RECIBOSRowChangeEventHandler

        Public Event RECIBOSRowDeleting As RECIBOSRowChangeEventHandler

        Public Event RECIBOSRowDeleted As RECIBOSRowChangeEventHandler

        Public Sub AddRECIBOSRow(ByVal row As RECIBOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RECIBOSDataTable = CType(MyBase.Clone(), RECIBOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RECIBOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnREGISTRO_CUIT = MyBase.Columns("REGISTRO_CUIT")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnTIPO_FORMA_EMISION = MyBase.Columns("TIPO_FORMA_EMISION")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnNUMERO1 = MyBase.Columns("NUMERO1")
            Me.columnNUMERO2 = MyBase.Columns("NUMERO2")
            Me.columnCODIGO_IMPUTACION = MyBase.Columns("CODIGO_IMPUTACION")
            Me.columnNUMERO_CLIENTE = MyBase.Columns("NUMERO_CLIENTE")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnTIPO_DOCUMENTO = MyBase.Columns("TIPO_DOCUMENTO")
            Me.columnNUMERO_DOCUMENTO = MyBase.Columns("NUMERO_DOCUMENTO")
            Me.columnCALLE = MyBase.Columns("CALLE")
            Me.columnNUMERO_CASA = MyBase.Columns("NUMERO_CASA")
            Me.columnPISO = MyBase.Columns("PISO")
            Me.columnDPTO = MyBase.Columns("DPTO")
            Me.columnLOCALIDAD = MyBase.Columns("LOCALIDAD")
            Me.columnCP = MyBase.Columns("CP")
            Me.columnCODIGO_PROVINCIA = MyBase.Columns("CODIGO_PROVINCIA")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnIMPORTE_FACTURAS = MyBase.Columns("IMPORTE_FACTURAS")
            Me.columnIMPORTE_OTROS = MyBase.Columns("IMPORTE_OTROS")
            Me.columnIMPORTE_PAGO_A_CUENTA = MyBase.Columns("IMPORTE_PAGO_A_CUENTA")
            Me.columnIMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = MyBase.Columns("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA")
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
            Me.columnIMPORTE_PAGO_A_CUENTA_IMPUTADO = MyBase.Columns("IMPORTE_PAGO_A_CUENTA_IMPUTADO")
            Me.columnIMPORTE_RETENCIONES = MyBase.Columns("IMPORTE_RETENCIONES")
            Me.columnNUMERO_CAJA = MyBase.Columns("NUMERO_CAJA")
            Me.columnNUMERO_CIERRE_CAJA = MyBase.Columns("NUMERO_CIERRE_CAJA")
            Me.columnANULADO = MyBase.Columns("ANULADO")
            Me.columnF_ALTA = MyBase.Columns("F_ALTA")
            Me.columnF_MODI = MyBase.Columns("F_MODI")
            Me.columnUSUARIO = MyBase.Columns("USUARIO")
            Me.columnFLAG_ARCHIVAR = MyBase.Columns("FLAG_ARCHIVAR")
            Me.columnIMPORTE_VALES_COMPRA = MyBase.Columns("IMPORTE_VALES_COMPRA")
            Me.columnNUMERO_UNIDAD_NEGOCIO = MyBase.Columns("NUMERO_UNIDAD_NEGOCIO")
            Me.columnIMPORTE_ADELANTO_CTACTE = MyBase.Columns("IMPORTE_ADELANTO_CTACTE")
            Me.columnIMPORTE_ADELANTO_DIFERENCIA_CAMBIO = MyBase.Columns("IMPORTE_ADELANTO_DIFERENCIA_CAMBIO")
            Me.columnTIPO_MONEDA = MyBase.Columns("TIPO_MONEDA")
            Me.columnCOTIZACION_MONEDA = MyBase.Columns("COTIZACION_MONEDA")
            Me.columnVENDEDOR_NUMERO_PROVEEDOR = MyBase.Columns("VENDEDOR_NUMERO_PROVEEDOR")
            Me.columnVENDEDOR_COMISION_FACTURAS = MyBase.Columns("VENDEDOR_COMISION_FACTURAS")
            Me.columnVENDEDOR_COMISION_ADELANTO = MyBase.Columns("VENDEDOR_COMISION_ADELANTO")
            Me.columnVENDEDOR_COMISION_IMPUTACION_ADELANTOS = MyBase.Columns("VENDEDOR_COMISION_IMPUTACION_ADELANTOS")
        End Sub
    End Class

    Partial Public Class RECIBOSRow
        Inherits Global.System.Data.DataRow
        Private tableRECIBOS As RECIBOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRECIBOS = CType(Me.Table, RECIBOSDataTable)
        End Sub

        Public Property REGISTRO_CUIT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.REGISTRO_CUITColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUIT' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS.REGISTRO_CUITColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS.REGISTROColumn) = value
            End Set
        End Property

        Public Property TIPO_FORMA_EMISION() As Byte
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.TIPO_FORMA_EMISIONColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_FORMA_EMISION' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableRECIBOS.TIPO_FORMA_EMISIONColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableRECIBOS.FECHAColumn) = value
            End Set
        End Property

        Public Property NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS.NUMERO1Column) = value
            End Set
        End Property

        Public Property NUMERO2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.NUMERO2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO2' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS.NUMERO2Column) = value
            End Set
        End Property

        Public Property CODIGO_IMPUTACION() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.CODIGO_IMPUTACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_IMPUTACION' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS.CODIGO_IMPUTACIONColumn) = value
            End Set
        End Property

        Public Property NUMERO_CLIENTE() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.NUMERO_CLIENTEColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CLIENTE' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS.NUMERO_CLIENTEColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS.NOMBREColumn) = value
            End Set
        End Property

        Public Property TIPO_DOCUMENTO() As Short
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.TIPO_DOCUMENTOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_DOCUMENTO' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableRECIBOS.TIPO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property NUMERO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.NUMERO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DOCUMENTO' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS.NUMERO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property CALLE() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.CALLEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CALLE' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS.CALLEColumn) = value
            End Set
        End Property

        Public Property NUMERO_CASA() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.NUMERO_CASAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CASA' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS.NUMERO_CASAColumn) = value
            End Set
        End Property

        Public Property PISO() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.PISOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PISO' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS.PISOColumn) = value
            End Set
        End Property

        Public Property DPTO() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.DPTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DPTO' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS.DPTOColumn) = value
            End Set
        End Property

        Public Property LOCALIDAD() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.LOCALIDADColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LOCALIDAD' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS.LOCALIDADColumn) = value
            End Set
        End Property

        Public Property CP() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.CPColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CP' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS.CPColumn) = value
            End Set
        End Property

        Public Property CODIGO_PROVINCIA() As Short
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.CODIGO_PROVINCIAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_PROVINCIA' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableRECIBOS.CODIGO_PROVINCIAColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE_FACTURAS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.IMPORTE_FACTURASColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_FACTURAS' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS.IMPORTE_FACTURASColumn) = value
            End Set
        End Property

        Public Property IMPORTE_OTROS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.IMPORTE_OTROSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_OTROS' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS.IMPORTE_OTROSColumn) = value
            End Set
        End Property

        Public Property IMPORTE_PAGO_A_CUENTA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.IMPORTE_PAGO_A_CUENTAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PAGO_A_CUENTA' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS.IMPORTE_PAGO_A_CUENTAColumn) = value
            End Set
        End Property

        Public Property IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS.IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn) = value
            End Set
        End Property

        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS.IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property IMPORTE_PAGO_A_CUENTA_IMPUTADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.IMPORTE_PAGO_A_CUENTA_IMPUTADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PAGO_A_CUENTA_IMPUTADO' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS.IMPORTE_PAGO_A_CUENTA_IMPUTADOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_RETENCIONES() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.IMPORTE_RETENCIONESColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_RETENCIONES' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS.IMPORTE_RETENCIONESColumn) = value
            End Set
        End Property

        Public Property NUMERO_CAJA() As Short
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.NUMERO_CAJAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CAJA' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableRECIBOS.NUMERO_CAJAColumn) = value
            End Set
        End Property

        Public Property NUMERO_CIERRE_CAJA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.NUMERO_CIERRE_CAJAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CIERRE_CAJA' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS.NUMERO_CIERRE_CAJAColumn) = value
            End Set
        End Property

        Public Property ANULADO() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.ANULADOColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ANULADO' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableRECIBOS.ANULADOColumn) = value
            End Set
        End Property

        Public Property F_ALTA() As Date
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.F_ALTAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F_ALTA' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableRECIBOS.F_ALTAColumn) = value
            End Set
        End Property

        Public Property F_MODI() As Date
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.F_MODIColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F_MODI' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableRECIBOS.F_MODIColumn) = value
            End Set
        End Property

        Public Property USUARIO() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.USUARIOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'USUARIO' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS.USUARIOColumn) = value
            End Set
        End Property

        Public Property FLAG_ARCHIVAR() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.FLAG_ARCHIVARColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FLAG_ARCHIVAR' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableRECIBOS.FLAG_ARCHIVARColumn) = value
            End Set
        End Property

        Public Property IMPORTE_VALES_COMPRA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.IMPORTE_VALES_COMPRAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_VALES_COMPRA' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS.IMPORTE_VALES_COMPRAColumn) = value
            End Set
        End Property

        Public Property NUMERO_UNIDAD_NEGOCIO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.NUMERO_UNIDAD_NEGOCIOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_UNIDAD_NEGOCIO' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableRECIBOS.NUMERO_UNIDAD_NEGOCIOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_ADELANTO_CTACTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.IMPORTE_ADELANTO_CTACTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_ADELANTO_CTACTE' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS.IMPORTE_ADELANTO_CTACTEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_ADELANTO_DIFERENCIA_CAMBIO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.IMPORTE_ADELANTO_DIFERENCIA_CAMBIOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_ADELANTO_DIFERENCIA_CAMBIO' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS.IMPORTE_ADELANTO_DIFERENCIA_CAMBIOColumn) = value
            End Set
        End Property

        Public Property TIPO_MONEDA() As Short
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.TIPO_MONEDAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_MONEDA' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableRECIBOS.TIPO_MONEDAColumn) = value
            End Set
        End Property

        Public Property COTIZACION_MONEDA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.COTIZACION_MONEDAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COTIZACION_MONEDA' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS.COTIZACION_MONEDAColumn) = value
            End Set
        End Property

        Public Property VENDEDOR_NUMERO_PROVEEDOR() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.VENDEDOR_NUMERO_PROVEEDORColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VENDEDOR_NUMERO_PROVEEDOR' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS.VENDEDOR_NUMERO_PROVEEDORColumn) = value
            End Set
        End Property

        Public Property VENDEDOR_COMISION_FACTURAS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.VENDEDOR_COMISION_FACTURASColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VENDEDOR_COMISION_FACTURAS' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS.VENDEDOR_COMISION_FACTURASColumn) = value
            End Set
        End Property

        Public Property VENDEDOR_COMISION_ADELANTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.VENDEDOR_COMISION_ADELANTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VENDEDOR_COMISION_ADELANTO' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS.VENDEDOR_COMISION_ADELANTOColumn) = value
            End Set
        End Property

        Public Property VENDEDOR_COMISION_IMPUTACION_ADELANTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.VENDEDOR_COMISION_IMPUTACION_ADELANTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VENDEDOR_COMISION_IMPUTACION_ADELANTOS' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS.VENDEDOR_COMISION_IMPUTACION_ADELANTOSColumn) = value
            End Set
        End Property
    End Class

    Public Class RECIBOSRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As RECIBOSRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As RECIBOSRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As RECIBOSRow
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

    Public Delegate Sub RECIBOSRowChangeEventHandler(ByVal sender As Object, ByVal e As RECIBOSRowChangeEvent)

    Partial Public Class RECIBOS_OTROS_CONCEPTOSDataTable

        Public Event RECIBOS_OTROS_CONCEPTOSRowDeleting As RECIBOS_OTROS_CONCEPTOSRowChangeEventHandler

        Public Event RECIBOS_OTROS_CONCEPTOSRowDeleted As RECIBOS_OTROS_CONCEPTOSRowChangeEventHandler

        Public Sub AddRECIBOS_OTROS_CONCEPTOSRow(ByVal row As RECIBOS_OTROS_CONCEPTOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRECIBOS_OTROS_CONCEPTOSRow() As RECIBOS_OTROS_CONCEPTOSRow
            Return CType(Me.NewRow(), RECIBOS_OTROS_CONCEPTOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RECIBOS_OTROS_CONCEPTOSDataTable = CType(MyBase.Clone(), RECIBOS_OTROS_CONCEPTOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RECIBOS_OTROS_CONCEPTOSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RECIBOS_OTROS_CONCEPTOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RECIBOS_OTROS_CONCEPTOSRow)
        End Function

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent RECIBOS_OTROS_CONCEPTOSRowChanging(Me, New RECIBOS_OTROS_CONCEPTOSRowChangeEvent(CType(e.Row, RECIBOS_OTROS_CONCEPTOSRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent RECIBOS_OTROS_CONCEPTOSRowChanged(Me, New RECIBOS_OTROS_CONCEPTOSRowChangeEvent(CType(e.Row, RECIBOS_OTROS_CONCEPTOSRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent RECIBOS_OTROS_CONCEPTOSRowDeleting(Me, New RECIBOS_OTROS_CONCEPTOSRowChangeEvent(CType(e.Row, RECIBOS_OTROS_CONCEPTOSRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent RECIBOS_OTROS_CONCEPTOSRowDeleted(Me, New RECIBOS_OTROS_CONCEPTOSRowChangeEvent(CType(e.Row, RECIBOS_OTROS_CONCEPTOSRow), e.Action))
        End Sub
    End Class

    Partial Public Class RECIBOS_OTROS_CONCEPTOSRow
        Inherits Global.System.Data.DataRow
        Private tableRECIBOS_OTROS_CONCEPTOS As RECIBOS_OTROS_CONCEPTOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRECIBOS_OTROS_CONCEPTOS = CType(Me.Table, RECIBOS_OTROS_CONCEPTOSDataTable)
        End Sub
    End Class

    Public Class RECIBOS_OTROS_CONCEPTOSRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As RECIBOS_OTROS_CONCEPTOSRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As RECIBOS_OTROS_CONCEPTOSRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As RECIBOS_OTROS_CONCEPTOSRow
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

    Public Delegate Sub RECIBOS_OTROS_CONCEPTOSRowChangeEventHandler(ByVal sender As Object, ByVal e As RECIBOS_OTROS_CONCEPTOSRowChangeEvent)

    Partial Public Class TIPOS_PROVINCIADataTable
        Inherits Global.System.Data.TypedTableBase(Of TIPOS_PROVINCIARow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "TIPOS_PROVINCIA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TIPOS_PROVINCIARow
            Get
                Return CType(Me.Rows(index), TIPOS_PROVINCIARow)
            End Get
        End Property

        Public Sub AddTIPOS_PROVINCIARow(ByVal row As TIPOS_PROVINCIARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTIPOS_PROVINCIARow() As TIPOS_PROVINCIARow
            Return CType(Me.NewRow(), TIPOS_PROVINCIARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TIPOS_PROVINCIADataTable = CType(MyBase.Clone(), TIPOS_PROVINCIADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TIPOS_PROVINCIADataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TIPOS_PROVINCIARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TIPOS_PROVINCIARow)
        End Function
    End Class

    Partial Public Class TIPOS_PROVINCIARow
        Inherits Global.System.Data.DataRow
        Private tableTIPOS_PROVINCIA As TIPOS_PROVINCIADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTIPOS_PROVINCIA = CType(Me.Table, TIPOS_PROVINCIADataTable)
        End Sub
    End Class

    Partial Public Class TIPOS_MONEDADataTable
        Inherits Global.System.Data.TypedTableBase(Of TIPOS_MONEDARow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "TIPOS_MONEDA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TIPOS_MONEDARow
            Get
                Return CType(Me.Rows(index), TIPOS_MONEDARow)
            End Get
        End Property

        Public Sub AddTIPOS_MONEDARow(ByVal row As TIPOS_MONEDARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTIPOS_MONEDARow() As TIPOS_MONEDARow
            Return CType(Me.NewRow(), TIPOS_MONEDARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TIPOS_MONEDADataTable = CType(MyBase.Clone(), TIPOS_MONEDADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TIPOS_MONEDADataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TIPOS_MONEDARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TIPOS_MONEDARow)
        End Function
    End Class

    Partial Public Class TIPOS_MONEDARow
        Inherits Global.System.Data.DataRow
        Private tableTIPOS_MONEDA As TIPOS_MONEDADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTIPOS_MONEDA = CType(Me.Table, TIPOS_MONEDADataTable)
        End Sub
    End Class

    Partial Public Class TIPOS_DOCUMENTODataTable
        Inherits Global.System.Data.TypedTableBase(Of TIPOS_DOCUMENTORow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "TIPOS_DOCUMENTO"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TIPOS_DOCUMENTORow
            Get
                Return CType(Me.Rows(index), TIPOS_DOCUMENTORow)
            End Get
        End Property

        Public Sub AddTIPOS_DOCUMENTORow(ByVal row As TIPOS_DOCUMENTORow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTIPOS_DOCUMENTORow() As TIPOS_DOCUMENTORow
            Return CType(Me.NewRow(), TIPOS_DOCUMENTORow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TIPOS_DOCUMENTODataTable = CType(MyBase.Clone(), TIPOS_DOCUMENTODataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TIPOS_DOCUMENTODataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TIPOS_DOCUMENTORow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TIPOS_DOCUMENTORow)
        End Function
    End Class

    Partial Public Class TIPOS_DOCUMENTORow
        Inherits Global.System.Data.DataRow
        Private tableTIPOS_DOCUMENTO As TIPOS_DOCUMENTODataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTIPOS_DOCUMENTO = CType(Me.Table, TIPOS_DOCUMENTODataTable)
        End Sub
    End Class

    Partial Public Class VENTAS_FACTURASDataTable
        Inherits Global.System.Data.TypedTableBase(Of VENTAS_FACTURASRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "VENTAS_FACTURAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As VENTAS_FACTURASRow
            Get
                Return CType(Me.Rows(index), VENTAS_FACTURASRow)
            End Get
        End Property

        Public Sub AddVENTAS_FACTURASRow(ByVal row As VENTAS_FACTURASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewVENTAS_FACTURASRow() As VENTAS_FACTURASRow
            Return CType(Me.NewRow(), VENTAS_FACTURASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VENTAS_FACTURASDataTable = CType(MyBase.Clone(), VENTAS_FACTURASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VENTAS_FACTURASDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VENTAS_FACTURASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VENTAS_FACTURASRow)
        End Function
    End Class

    Partial Public Class VENTAS_FACTURASRow
        Inherits Global.System.Data.DataRow
        Private tableVENTAS_FACTURAS As VENTAS_FACTURASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVENTAS_FACTURAS = CType(Me.Table, VENTAS_FACTURASDataTable)
        End Sub
    End Class

    Partial Public Class VALES_COMPRADataTable
        Inherits Global.System.Data.TypedTableBase(Of VALES_COMPRARow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "VALES_COMPRA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As VALES_COMPRARow
            Get
                Return CType(Me.Rows(index), VALES_COMPRARow)
            End Get
        End Property

        Public Sub AddVALES_COMPRARow(ByVal row As VALES_COMPRARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewVALES_COMPRARow() As VALES_COMPRARow
            Return CType(Me.NewRow(), VALES_COMPRARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VALES_COMPRADataTable = CType(MyBase.Clone(), VALES_COMPRADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VALES_COMPRADataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VALES_COMPRARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VALES_COMPRARow)
        End Function
    End Class

    Partial Public Class VALES_COMPRARow
        Inherits Global.System.Data.DataRow
        Private tableVALES_COMPRA As VALES_COMPRADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVALES_COMPRA = CType(Me.Table, VALES_COMPRADataTable)
        End Sub
    End Class

    Partial Public Class RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow)
        Private columnREGISTRO_RECIBO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property REGISTRO_RECIBOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_RECIBO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow
            Get
                Return CType(Me.Rows(index), RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow)
            End Get
        End Property

        Public Sub AddRECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow(ByVal row As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow() As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow
            Return CType(Me.NewRow(), RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable = CType(MyBase.Clone(), RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnREGISTRO_RECIBO = MyBase.Columns("REGISTRO_RECIBO")
        End Sub

        Private Sub InitClass()
            Me.columnREGISTRO_RECIBO = New Global.System.Data.DataColumn("REGISTRO_RECIBO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_RECIBO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow)
        End Function
    End Class

    Partial Public Class RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow
        Inherits Global.System.Data.DataRow
        Private tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA = CType(Me.Table, RECIBOS_IMPUTACIONES_PAGOS_A_CUENTADataTable)
        End Sub

        Public Property REGISTRO_RECIBO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_RECIBOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_RECIBO' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_RECIBOColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class ASIENTOS_TESORERIA_IMPUTACIONESDataTable
        Inherits Global.System.Data.TypedTableBase(Of ASIENTOS_TESORERIA_IMPUTACIONESRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "ASIENTOS_TESORERIA_IMPUTACIONES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ASIENTOS_TESORERIA_IMPUTACIONESRow
            Get
                Return CType(Me.Rows(index), ASIENTOS_TESORERIA_IMPUTACIONESRow)
            End Get
        End Property

        Public Sub AddASIENTOS_TESORERIA_IMPUTACIONESRow(ByVal row As ASIENTOS_TESORERIA_IMPUTACIONESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewASIENTOS_TESORERIA_IMPUTACIONESRow() As ASIENTOS_TESORERIA_IMPUTACIONESRow
            Return CType(Me.NewRow(), ASIENTOS_TESORERIA_IMPUTACIONESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ASIENTOS_TESORERIA_IMPUTACIONESDataTable = CType(MyBase.Clone(), ASIENTOS_TESORERIA_IMPUTACIONESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ASIENTOS_TESORERIA_IMPUTACIONESDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ASIENTOS_TESORERIA_IMPUTACIONESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ASIENTOS_TESORERIA_IMPUTACIONESRow)
        End Function
    End Class

    Partial Public Class ASIENTOS_TESORERIA_IMPUTACIONESRow
        Inherits Global.System.Data.DataRow
        Private tableASIENTOS_TESORERIA_IMPUTACIONES As ASIENTOS_TESORERIA_IMPUTACIONESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASIENTOS_TESORERIA_IMPUTACIONES = CType(Me.Table, ASIENTOS_TESORERIA_IMPUTACIONESDataTable)
        End Sub
    End Class

    Partial Public Class ASIENTOS_TESORERIADataTable
        Inherits Global.System.Data.TypedTableBase(Of ASIENTOS_TESORERIARow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "ASIENTOS_TESORERIA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ASIENTOS_TESORERIARow
            Get
                Return CType(Me.Rows(index), ASIENTOS_TESORERIARow)
            End Get
        End Property

        Public Sub AddASIENTOS_TESORERIARow(ByVal row As ASIENTOS_TESORERIARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewASIENTOS_TESORERIARow() As ASIENTOS_TESORERIARow
            Return CType(Me.NewRow(), ASIENTOS_TESORERIARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ASIENTOS_TESORERIADataTable = CType(MyBase.Clone(), ASIENTOS_TESORERIADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ASIENTOS_TESORERIADataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ASIENTOS_TESORERIARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ASIENTOS_TESORERIARow)
        End Function
    End Class

    Partial Public Class ASIENTOS_TESORERIARow
        Inherits Global.System.Data.DataRow
        Private tableASIENTOS_TESORERIA As ASIENTOS_TESORERIADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASIENTOS_TESORERIA = CType(Me.Table, ASIENTOS_TESORERIADataTable)
        End Sub
    End Class

    Partial Public Class ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable
        Inherits Global.System.Data.TypedTableBase(Of ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "ASIENTOS_TESORERIA_CHEQUES_TERCEROS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow
            Get
                Return CType(Me.Rows(index), ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow)
            End Get
        End Property

        Public Sub AddASIENTOS_TESORERIA_CHEQUES_TERCEROSRow(ByVal row As ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewASIENTOS_TESORERIA_CHEQUES_TERCEROSRow() As ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow
            Return CType(Me.NewRow(), ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable = CType(MyBase.Clone(), ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow)
        End Function
    End Class

    Partial Public Class ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow
        Inherits Global.System.Data.DataRow
        Private tableASIENTOS_TESORERIA_CHEQUES_TERCEROS As ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS = CType(Me.Table, ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable)
        End Sub
    End Class

    Partial Public Class COPIASDataTable
        Inherits Global.System.Data.TypedTableBase(Of COPIASRow)
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnCOPIA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "COPIAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_CUIT
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property COPIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOPIA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As COPIASRow
            Get
                Return CType(Me.Rows(index), COPIASRow)
            End Get
        End Property

        Public Sub AddCOPIASRow(ByVal row As COPIASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOPIASRow() As COPIASRow
            Return CType(Me.NewRow(), COPIASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COPIASDataTable = CType(MyBase.Clone(), COPIASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COPIASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnREGISTRO_CUIT = MyBase.Columns("REGISTRO_CUIT")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnCOPIA = MyBase.Columns("COPIA")
        End Sub

        Private Sub InitClass()
            Me.columnREGISTRO_CUIT = New Global.System.Data.DataColumn("REGISTRO_CUIT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUIT)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnCOPIA = New Global.System.Data.DataColumn("COPIA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOPIA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COPIASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COPIASRow)
        End Function
    End Class

    Partial Public Class COPIASRow
        Inherits Global.System.Data.DataRow
        Private tableCOPIAS As COPIASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOPIAS = CType(Me.Table, COPIASDataTable)
        End Sub

        Public Property REGISTRO_CUIT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOPIAS.REGISTRO_CUITColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUIT' de la tabla 'COPIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOPIAS.REGISTRO_CUITColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOPIAS.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'COPIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOPIAS.REGISTROColumn) = value
            End Set
        End Property

        Public Property COPIA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOPIAS.COPIAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COPIA' de la tabla 'COPIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOPIAS.COPIAColumn) = value
            End Set
        End Property
    End Class
End Class
