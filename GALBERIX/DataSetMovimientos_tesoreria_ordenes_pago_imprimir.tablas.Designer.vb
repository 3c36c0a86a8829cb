Partial Public Class DataSetMovimientos_tesoreria_ordenes_pago_imprimir
    Private tableORDENES_PAGO As ORDENES_PAGODataTable
    Private tableCOMPRAS_FACTURAS As COMPRAS_FACTURASDataTable
    Private tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGODataTable
    Private tableTABLA_CUITS As TABLA_CUITSDataTable
    Private tableORDENES_PAGO_FACTURAS As ORDENES_PAGO_FACTURASDataTable
    Private tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSDataTable
    Private tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBDataTable
    Private tableTABLA_PROVEEDORES As TABLA_PROVEEDORESDataTable
    Private tableASIENTOS_TESORERIA As ASIENTOS_TESORERIADataTable
    Private tableASIENTOS_TESORERIA_CHEQUES_PROPIOS As ASIENTOS_TESORERIA_CHEQUES_PROPIOSDataTable
    Private tableORDENES_PAGO_OTROS_CONCEPTOS As ORDENES_PAGO_OTROS_CONCEPTOSDataTable
    Private tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTADataTable
    Private tableASIENTOS_TESORERIA_IMPUTACIONES As ASIENTOS_TESORERIA_IMPUTACIONESDataTable
    Private tableASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS As ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSDataTable
    Private tableCOPIAS As COPIASDataTable
    Private tableCOPIAS_ASIENTOS_TESORERIA_RETENCION As COPIAS_ASIENTOS_TESORERIA_RETENCIONDataTable
    Private tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVADataTable

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    Public ReadOnly Property ORDENES_PAGO() As ORDENES_PAGODataTable
        Get
            Return Me.tableORDENES_PAGO
        End Get
    End Property

    Public ReadOnly Property COMPRAS_FACTURAS() As COMPRAS_FACTURASDataTable
        Get
            Return Me.tableCOMPRAS_FACTURAS
        End Get
    End Property

    Public ReadOnly Property ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO() As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGODataTable
        Get
            Return Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO
        End Get
    End Property

    Public ReadOnly Property TABLA_CUITS() As TABLA_CUITSDataTable
        Get
            Return Me.tableTABLA_CUITS
        End Get
    End Property

    Public ReadOnly Property ORDENES_PAGO_FACTURAS() As ORDENES_PAGO_FACTURASDataTable
        Get
            Return Me.tableORDENES_PAGO_FACTURAS
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS() As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSDataTable
        Get
            Return Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB() As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBDataTable
        Get
            Return Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB
        End Get
    End Property

    Public ReadOnly Property TABLA_PROVEEDORES() As TABLA_PROVEEDORESDataTable
        Get
            Return Me.tableTABLA_PROVEEDORES
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA() As ASIENTOS_TESORERIADataTable
        Get
            Return Me.tableASIENTOS_TESORERIA
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_CHEQUES_PROPIOS() As ASIENTOS_TESORERIA_CHEQUES_PROPIOSDataTable
        Get
            Return Me.tableASIENTOS_TESORERIA_CHEQUES_PROPIOS
        End Get
    End Property

    Public ReadOnly Property ORDENES_PAGO_OTROS_CONCEPTOS() As ORDENES_PAGO_OTROS_CONCEPTOSDataTable
        Get
            Return Me.tableORDENES_PAGO_OTROS_CONCEPTOS
        End Get
    End Property

    Public ReadOnly Property ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA() As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTADataTable
        Get
            Return Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_IMPUTACIONES() As ASIENTOS_TESORERIA_IMPUTACIONESDataTable
        Get
            Return Me.tableASIENTOS_TESORERIA_IMPUTACIONES
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS() As ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSDataTable
        Get
            Return Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS
        End Get
    End Property

    Public ReadOnly Property COPIAS() As COPIASDataTable
        Get
            Return Me.tableCOPIAS
        End Get
    End Property

    Public ReadOnly Property COPIAS_ASIENTOS_TESORERIA_RETENCION() As COPIAS_ASIENTOS_TESORERIA_RETENCIONDataTable
        Get
            Return Me.tableCOPIAS_ASIENTOS_TESORERIA_RETENCION
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA() As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVADataTable
        Get
            Return Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_tesoreria_ordenes_pago_imprimir = CType(MyBase.Clone(), DataSetMovimientos_tesoreria_ordenes_pago_imprimir)
        cln.InitVars()
        Return cln
    End Function

    Partial Public Class ORDENES_PAGODataTable
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnTIPO_FORMA_EMISION As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnNUMERO1 As Global.System.Data.DataColumn
        Private columnNUMERO2 As Global.System.Data.DataColumn
        Private columnCODIGO_IMPUTACION As Global.System.Data.DataColumn
        Private columnNUMERO_PROVEEDOR As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnTIPO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnCALLE As Global.System.Data.DataColumn
        Private columnNUMERO_CASA As Global.System.Data.DataColumn
        Private columnPISO As Global.System.Data.DataColumn
        Private columnDPTO As Global.System.Data.DataColumn
        Private columnLOCALIDAD As Global.System.Data.DataColumn
        Private columnCP As Global.System.Data.DataColumn
        Private columnCODIGO_PROVINCIA As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnIMPORTE_FACTURAS As Global.System.Data.DataColumn
        Private columnIMPORTE_OTROS As Global.System.Data.DataColumn
        Private columnIMPORTE_PAGO_A_CUENTA As Global.System.Data.DataColumn
        Private columnIMPORTE_IMPUTACIONES_PAGOS_A_CUENTA As Global.System.Data.DataColumn
        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnIMPORTE_PAGO_A_CUENTA_IMPUTADO As Global.System.Data.DataColumn
        Private columnIMPORTE_RETENCIONES As Global.System.Data.DataColumn
        Private columnANULADO As Global.System.Data.DataColumn
        Private columnF_ALTA As Global.System.Data.DataColumn
        Private columnF_MODI As Global.System.Data.DataColumn
        Private columnUSUARIO As Global.System.Data.DataColumn
        Private columnNUMERO_CIERRE_CAJA As Global.System.Data.DataColumn
        Private columnNUMERO_CAJA As Global.System.Data.DataColumn
        Private columnFLAG_ARCHIVAR As Global.System.Data.DataColumn
        Private columnFECHA_ANULADO As Global.System.Data.DataColumn
        Private columnTIPO_MONEDA As Global.System.Data.DataColumn
        Private columnCOTIZACION_MONEDA As Global.System.Data.DataColumn
        Private columnNOMBRE_PROVINCIA As Global.System.Data.DataColumn
        Private columnTEXTO_BUSCAR As Global.System.Data.DataColumn
        Private columnNOMBRE_PROVEEDOR As Global.System.Data.DataColumn
        Private columnSALDO_ADELANTO As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO_FORMA_EMISION As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnCARACTER_ANULADO As Global.System.Data.DataColumn
        Private columnMONTO_FACTURAS As Global.System.Data.DataColumn
        Private columnMONTO_PAGO_A_CUENTA As Global.System.Data.DataColumn
        Private columnMONTO_IMPUTACIONES_PAGOS_A_CUENTA As Global.System.Data.DataColumn
        Private columnMONTO_OTROS As Global.System.Data.DataColumn
        Private columnMONTO_TOTAL As Global.System.Data.DataColumn
        Private columnMONTO_PAGO_A_CUENTA_IMPUTADO As Global.System.Data.DataColumn
        Private columnDESCRIPCION_CAJA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ORDENES_PAGO"
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If table.DataSet IsNot Nothing AndAlso table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            If table.DataSet IsNot Nothing AndAlso table.Locale.ToString() <> table.DataSet.Locale.ToString() Then Me.Locale = table.Locale
            If table.DataSet IsNot Nothing AndAlso table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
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

        Public ReadOnly Property NUMERO_PROVEEDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_PROVEEDOR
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

        Public ReadOnly Property NUMERO_CIERRE_CAJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CIERRE_CAJA
            End Get
        End Property

        Public ReadOnly Property NUMERO_CAJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CAJA
            End Get
        End Property

        Public ReadOnly Property FLAG_ARCHIVARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFLAG_ARCHIVAR
            End Get
        End Property

        Public ReadOnly Property FECHA_ANULADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_ANULADO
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

        Public ReadOnly Property NOMBRE_PROVINCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE_PROVINCIA
            End Get
        End Property

        Public ReadOnly Property TEXTO_BUSCARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTEXTO_BUSCAR
            End Get
        End Property

        Public ReadOnly Property NOMBRE_PROVEEDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE_PROVEEDOR
            End Get
        End Property

        Public ReadOnly Property SALDO_ADELANTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSALDO_ADELANTO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPO_FORMA_EMISIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_FORMA_EMISION
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property CARACTER_ANULADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCARACTER_ANULADO
            End Get
        End Property

        Public ReadOnly Property MONTO_FACTURASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_FACTURAS
            End Get
        End Property

        Public ReadOnly Property MONTO_PAGO_A_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_PAGO_A_CUENTA
            End Get
        End Property

        Public ReadOnly Property MONTO_IMPUTACIONES_PAGOS_A_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_IMPUTACIONES_PAGOS_A_CUENTA
            End Get
        End Property

        Public ReadOnly Property MONTO_OTROSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_OTROS
            End Get
        End Property

        Public ReadOnly Property MONTO_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_TOTAL
            End Get
        End Property

        Public ReadOnly Property MONTO_PAGO_A_CUENTA_IMPUTADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_PAGO_A_CUENTA_IMPUTADO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_CAJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_CAJA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ORDENES_PAGORow
            Get
                Return CType(Me.Rows(index), ORDENES_PAGORow)
            End Get
        End Property

        Public Event ORDENES_PAGORowChanging As ORDENES_PAGORowChangeEventHandler

        Public Event ORDENES_PAGORowChanged As ORDENES_PAGORowChangeEventHandler

        Public Event ORDENES_PAGORowDeleting As ORDENES_PAGORowChangeEventHandler
    End Class

    Partial Public Class ORDENES_PAGORow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableORDENES_PAGO = CType(Me.Table, ORDENES_PAGODataTable)
        End Sub

        Public Property REGISTRO_CUIT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.REGISTRO_CUITColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUIT' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableORDENES_PAGO.REGISTRO_CUITColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableORDENES_PAGO.REGISTROColumn) = value
            End Set
        End Property

        Public Property TIPO_FORMA_EMISION() As Byte
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.TIPO_FORMA_EMISIONColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_FORMA_EMISION' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableORDENES_PAGO.TIPO_FORMA_EMISIONColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableORDENES_PAGO.FECHAColumn) = value
            End Set
        End Property

        Public Property NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableORDENES_PAGO.NUMERO1Column) = value
            End Set
        End Property

        Public Property NUMERO2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.NUMERO2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO2' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableORDENES_PAGO.NUMERO2Column) = value
            End Set
        End Property

        Public Property CODIGO_IMPUTACION() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.CODIGO_IMPUTACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_IMPUTACION' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO.CODIGO_IMPUTACIONColumn) = value
            End Set
        End Property

        Public Property NUMERO_PROVEEDOR() As Integer
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.NUMERO_PROVEEDORColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_PROVEEDOR' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableORDENES_PAGO.NUMERO_PROVEEDORColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO.NOMBREColumn) = value
            End Set
        End Property

        Public Property TIPO_DOCUMENTO() As Short
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.TIPO_DOCUMENTOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_DOCUMENTO' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableORDENES_PAGO.TIPO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property NUMERO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.NUMERO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DOCUMENTO' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO.NUMERO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property CALLE() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.CALLEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CALLE' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO.CALLEColumn) = value
            End Set
        End Property

        Public Property NUMERO_CASA() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.NUMERO_CASAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CASA' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO.NUMERO_CASAColumn) = value
            End Set
        End Property

        Public Property MONTO_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.MONTO_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_TOTAL' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableORDENES_PAGO.MONTO_TOTALColumn) = value
            End Set
        End Property

        Public Property MONTO_PAGO_A_CUENTA_IMPUTADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.MONTO_PAGO_A_CUENTA_IMPUTADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_PAGO_A_CUENTA_IMPUTADO' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableORDENES_PAGO.MONTO_PAGO_A_CUENTA_IMPUTADOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_CAJA() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.DESCRIPCION_CAJAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_CAJA' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO.DESCRIPCION_CAJAColumn) = value
            End Set
        End Property
    End Class

    Public Class ORDENES_PAGORowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ORDENES_PAGORow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As ORDENES_PAGORow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ORDENES_PAGORow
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

    Public Delegate Sub ORDENES_PAGORowChangeEventHandler(ByVal sender As Object, ByVal e As ORDENES_PAGORowChangeEvent)

    Partial Public Class COMPRAS_FACTURASDataTable

        Public Sub New()
            MyBase.New()
            Me.TableName = "COMPRAS_FACTURAS"
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If table.DataSet IsNot Nothing AndAlso table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            If table.DataSet IsNot Nothing AndAlso table.Locale.ToString() <> table.DataSet.Locale.ToString() Then Me.Locale = table.Locale
            If table.DataSet IsNot Nothing AndAlso table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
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

        Public ReadOnly Property CONDICION_IVA_EMPRESAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONDICION_IVA_EMPRESA
            End Get
        End Property

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property FECHA_CONTABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_CONTABLE
            End Get
        End Property

        Public ReadOnly Property TIPO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_COMPROBANTE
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

        Public ReadOnly Property NUMERO_PROVEEDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_PROVEEDOR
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

        Public ReadOnly Property CONDICION_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONDICION_IVA
            End Get
        End Property

        Public ReadOnly Property CODIGO_JURISDICCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_JURISDICCION
            End Get
        End Property

        Public ReadOnly Property NUMERO_INSCIIBBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_INSCIIBB
            End Get
        End Property

        Public ReadOnly Property CONDICION_VENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONDICION_VENTA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_GRAVADO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_EXENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_EXENTO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_NO_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_NO_GRAVADO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PERCEPCION_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PERCEPCION_IVA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PERCEPCION_NACIONALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PERCEPCION_NACIONAL
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PERCEPCION_IIBBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PERCEPCION_IIBB
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PERCEPCION_MUNICIPALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PERCEPCION_MUNICIPAL
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PAGO_A_CUENTA_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PAGO_A_CUENTA_IVA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IMPUESTOS_INTERNOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IMPUESTOS_INTERNOS
            End Get
        End Property

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property CODIGO_REGIMEN_PERCEPCION_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_REGIMEN_PERCEPCION_IVA
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property TIPO_CONTROL_ENTREGAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_CONTROL_ENTREGA
            End Get
        End Property

        Public ReadOnly Property CODIGO_ADUANAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_ADUANA
            End Get
        End Property

        Public ReadOnly Property CODIGO_DESTINACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_DESTINACION
            End Get
        End Property

        Public ReadOnly Property NUMERO_DESPACHOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_DESPACHO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PAGADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PAGADO
            End Get
        End Property

        Public ReadOnly Property NUMERO_CAEIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CAEI
            End Get
        End Property

        Public ReadOnly Property FECHA_VENCE_CAEIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_VENCE_CAEI
            End Get
        End Property

        Public ReadOnly Property FE_CODIGO_CFNC08Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFE_CODIGO_CFNC08
            End Get
        End Property

        Public ReadOnly Property FE_CODIGO_CFNC09Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFE_CODIGO_CFNC09
            End Get
        End Property

        Public ReadOnly Property FE_CODIGO_CFNC10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFE_CODIGO_CFNC10
            End Get
        End Property

        Public ReadOnly Property ANULADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnANULADO
            End Get
        End Property

        Public ReadOnly Property FECHA_ANULADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_ANULADO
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

        Public ReadOnly Property CUIT_CORREDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCUIT_CORREDOR
            End Get
        End Property

        Public ReadOnly Property DENOMINACION_CORREDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDENOMINACION_CORREDOR
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IVA_COMISIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IVA_COMISION
            End Get
        End Property

        Public ReadOnly Property SOLICITAR_REINTEGRO_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSOLICITAR_REINTEGRO_IVA
            End Get
        End Property

        Public ReadOnly Property FECHA_VENCEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_VENCE
            End Get
        End Property

        Public ReadOnly Property FLAG_ARCHIVARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFLAG_ARCHIVAR
            End Get
        End Property

        Public ReadOnly Property IMPORTE_OTROS_TRIBUTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_OTROS_TRIBUTOS
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IMPUESTO_ICLYGNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IMPUESTO_ICLYGN
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IMPUESTO_THColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IMPUESTO_TH
            End Get
        End Property

        Public ReadOnly Property NUMERO_ALMACENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_ALMACEN
            End Get
        End Property

        Public ReadOnly Property TIPO_INTERNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_INTERNO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_OTROS_CREDITOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_OTROS_CREDITOS
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IVA_COMPUTABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IVA_COMPUTABLE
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

        Public ReadOnly Property DESCRIPCION_CORTA_TIPO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As COMPRAS_FACTURASRow
            Get
                Return CType(Me.Rows(index), COMPRAS_FACTURASRow)
            End Get
        End Property

        Public Event COMPRAS_FACTURASRowChanging As COMPRAS_FACTURASRowChangeEventHandler
    End Class

    Partial Public Class COMPRAS_FACTURASRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMPRAS_FACTURAS = CType(Me.Table, COMPRAS_FACTURASDataTable)
        End Sub

        Public Property REGISTRO_CUIT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.REGISTRO_CUITColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUIT' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPRAS_FACTURAS.REGISTRO_CUITColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPRAS_FACTURAS.REGISTROColumn) = value
            End Set
        End Property

        Public Property TIPO_FORMA_EMISION() As Byte
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.TIPO_FORMA_EMISIONColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_FORMA_EMISION' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableCOMPRAS_FACTURAS.TIPO_FORMA_EMISIONColumn) = value
            End Set
        End Property

        Public Property CONDICION_IVA_EMPRESA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.CONDICION_IVA_EMPRESAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CONDICION_IVA_EMPRESA' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableCOMPRAS_FACTURAS.CONDICION_IVA_EMPRESAColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCOMPRAS_FACTURAS.FECHAColumn) = value
            End Set
        End Property

        Public Property FECHA_CONTABLE() As Date
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.FECHA_CONTABLEColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_CONTABLE' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCOMPRAS_FACTURAS.FECHA_CONTABLEColumn) = value
            End Set
        End Property

        Public Property TIPO_COMPROBANTE() As Short
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.TIPO_COMPROBANTEColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_COMPROBANTE' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCOMPRAS_FACTURAS.TIPO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property LETRA() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.LETRAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LETRA' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPRAS_FACTURAS.LETRAColumn) = value
            End Set
        End Property

        Public Property NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPRAS_FACTURAS.NUMERO1Column) = value
            End Set
        End Property

        Public Property NUMERO2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.NUMERO2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO2' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPRAS_FACTURAS.NUMERO2Column) = value
            End Set
        End Property

        Public Property NUMERO_PROVEEDOR() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.NUMERO_PROVEEDORColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_PROVEEDOR' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPRAS_FACTURAS.NUMERO_PROVEEDORColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPRAS_FACTURAS.NOMBREColumn) = value
            End Set
        End Property

        Public Property TIPO_DOCUMENTO() As Short
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.TIPO_DOCUMENTOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_DOCUMENTO' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCOMPRAS_FACTURAS.TIPO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property NUMERO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.NUMERO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DOCUMENTO' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPRAS_FACTURAS.NUMERO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property CONDICION_IVA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.CONDICION_IVAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CONDICION_IVA' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableCOMPRAS_FACTURAS.CONDICION_IVAColumn) = value
            End Set
        End Property

        Public Property CODIGO_JURISDICCION() As Short
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.CODIGO_JURISDICCIONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_JURISDICCION' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCOMPRAS_FACTURAS.CODIGO_JURISDICCIONColumn) = value
            End Set
        End Property

        Public Property NUMERO_INSCIIBB() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.NUMERO_INSCIIBBColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_INSCIIBB' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPRAS_FACTURAS.NUMERO_INSCIIBBColumn) = value
            End Set
        End Property

        Public Property CONDICION_VENTA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.CONDICION_VENTAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CONDICION_VENTA' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableCOMPRAS_FACTURAS.CONDICION_VENTAColumn) = value
            End Set
        End Property

        Public Property IMPORTE_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_GRAVADO' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_GRAVADOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_EXENTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_EXENTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_EXENTO' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_EXENTOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_NO_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_NO_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_NO_GRAVADO' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_NO_GRAVADOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IVA' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property IMPORTE_PERCEPCION_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_PERCEPCION_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PERCEPCION_IVA' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_PERCEPCION_IVAColumn) = value
            End Set
        End Property

        Public Property IMPORTE_PERCEPCION_NACIONAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_PERCEPCION_NACIONALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PERCEPCION_NACIONAL' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_PERCEPCION_NACIONALColumn) = value
            End Set
        End Property

        Public Property IMPORTE_PERCEPCION_IIBB() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_PERCEPCION_IIBBColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PERCEPCION_IIBB' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_PERCEPCION_IIBBColumn) = value
            End Set
        End Property

        Public Property IMPORTE_PERCEPCION_MUNICIPAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_PERCEPCION_MUNICIPALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PERCEPCION_MUNICIPAL' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_PERCEPCION_MUNICIPALColumn) = value
            End Set
        End Property

        Public Property IMPORTE_IVA_COMPUTABLE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_IVA_COMPUTABLEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IVA_COMPUTABLE' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_IVA_COMPUTABLEColumn) = value
            End Set
        End Property

        Public Property TIPO_MONEDA() As Short
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.TIPO_MONEDAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_MONEDA' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCOMPRAS_FACTURAS.TIPO_MONEDAColumn) = value
            End Set
        End Property

        Public Property COTIZACION_MONEDA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.COTIZACION_MONEDAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COTIZACION_MONEDA' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS_FACTURAS.COTIZACION_MONEDAColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_CORTA_TIPO_COMPROBANTE() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.DESCRIPCION_CORTA_TIPO_COMPROBANTEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_CORTA_TIPO_COMPROBANTE' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPRAS_FACTURAS.DESCRIPCION_CORTA_TIPO_COMPROBANTEColumn) = value
            End Set
        End Property
    End Class

    Public Class COMPRAS_FACTURASRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As COMPRAS_FACTURASRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As COMPRAS_FACTURASRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As COMPRAS_FACTURASRow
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

    Public Delegate Sub COMPRAS_FACTURASRowChangeEventHandler(ByVal sender As Object, ByVal e As COMPRAS_FACTURASRowChangeEvent)

    Partial Public Class ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGODataTable

        Public Sub New()
            MyBase.New()
            Me.TableName = "ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO"
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If table.DataSet IsNot Nothing AndAlso table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            If table.DataSet IsNot Nothing AndAlso table.Locale.ToString() <> table.DataSet.Locale.ToString() Then Me.Locale = table.Locale
            If table.DataSet IsNot Nothing AndAlso table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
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

        Public ReadOnly Property NUMERO_PROVEEDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_PROVEEDOR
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

        Public ReadOnly Property NUMERO_CIERRE_CAJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CIERRE_CAJA
            End Get
        End Property

        Public ReadOnly Property NUMERO_CAJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CAJA
            End Get
        End Property

        Public ReadOnly Property FLAG_ARCHIVARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFLAG_ARCHIVAR
            End Get
        End Property

        Public ReadOnly Property FECHA_ANULADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_ANULADO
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

        Public ReadOnly Property NOMBRE_PROVINCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE_PROVINCIA
            End Get
        End Property

        Public ReadOnly Property TEXTO_BUSCARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTEXTO_BUSCAR
            End Get
        End Property

        Public ReadOnly Property NOMBRE_PROVEEDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE_PROVEEDOR
            End Get
        End Property

        Public ReadOnly Property SALDO_ADELANTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSALDO_ADELANTO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPO_FORMA_EMISIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_FORMA_EMISION
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property CARACTER_ANULADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCARACTER_ANULADO
            End Get
        End Property

        Public ReadOnly Property MONTO_FACTURASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_FACTURAS
            End Get
        End Property

        Public ReadOnly Property MONTO_PAGO_A_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_PAGO_A_CUENTA
            End Get
        End Property

        Public ReadOnly Property MONTO_IMPUTACIONES_PAGOS_A_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_IMPUTACIONES_PAGOS_A_CUENTA
            End Get
        End Property

        Public ReadOnly Property MONTO_OTROSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_OTROS
            End Get
        End Property

        Public ReadOnly Property MONTO_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_TOTAL
            End Get
        End Property

        Public ReadOnly Property MONTO_PAGO_A_CUENTA_IMPUTADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_PAGO_A_CUENTA_IMPUTADO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_CAJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_CAJA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow
            Get
                Return CType(Me.Rows(index), ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow)
            End Get
        End Property

        Public Event ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowChanging As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowChangeEventHandler
    End Class

    Partial Public Class ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO = CType(Me.Table, ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGODataTable)
        End Sub

        Public Property REGISTRO_CUIT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.REGISTRO_CUITColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUIT' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.REGISTRO_CUITColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.REGISTROColumn) = value
            End Set
        End Property

        Public Property TIPO_FORMA_EMISION() As Byte
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.TIPO_FORMA_EMISIONColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_FORMA_EMISION' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.TIPO_FORMA_EMISIONColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.FECHAColumn) = value
            End Set
        End Property

        Public Property NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NUMERO1Column) = value
            End Set
        End Property

        Public Property NUMERO2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NUMERO2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO2' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NUMERO2Column) = value
            End Set
        End Property

        Public Property CODIGO_IMPUTACION() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.CODIGO_IMPUTACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_IMPUTACION' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.CODIGO_IMPUTACIONColumn) = value
            End Set
        End Property

        Public Property NUMERO_PROVEEDOR() As Integer
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NUMERO_PROVEEDORColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_PROVEEDOR' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NUMERO_PROVEEDORColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NOMBREColumn) = value
            End Set
        End Property

        Public Property TIPO_DOCUMENTO() As Short
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.TIPO_DOCUMENTOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_DOCUMENTO' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.TIPO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property NUMERO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NUMERO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DOCUMENTO' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NUMERO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property CALLE() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.CALLEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CALLE' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.CALLEColumn) = value
            End Set
        End Property

        Public Property NUMERO_CASA() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NUMERO_CASAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CASA' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NUMERO_CASAColumn) = value
            End Set
        End Property

        Public Property PISO() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.PISOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PISO' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.PISOColumn) = value
            End Set
        End Property

        Public Property DPTO() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.DPTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DPTO' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.DPTOColumn) = value
            End Set
        End Property

        Public Property LOCALIDAD() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.LOCALIDADColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LOCALIDAD' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.LOCALIDADColumn) = value
            End Set
        End Property

        Public Property CP() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.CPColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CP' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.CPColumn) = value
            End Set
        End Property

        Public Property CODIGO_PROVINCIA() As Short
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.CODIGO_PROVINCIAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_PROVINCIA' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.CODIGO_PROVINCIAColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE_FACTURAS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.IMPORTE_FACTURASColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_FACTURAS' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.IMPORTE_FACTURASColumn) = value
            End Set
        End Property

        Public Property IMPORTE_OTROS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.IMPORTE_OTROSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_OTROS' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.IMPORTE_OTROSColumn) = value
            End Set
        End Property

        Public Property MONTO_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.MONTO_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_TOTAL' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.MONTO_TOTALColumn) = value
            End Set
        End Property

        Public Property MONTO_PAGO_A_CUENTA_IMPUTADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.MONTO_PAGO_A_CUENTA_IMPUTADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_PAGO_A_CUENTA_IMPUTADO' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.MONTO_PAGO_A_CUENTA_IMPUTADOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_CAJA() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.DESCRIPCION_CAJAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_CAJA' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.DESCRIPCION_CAJAColumn) = value
            End Set
        End Property
    End Class

    Public Class ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow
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

    Public Delegate Sub ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowChangeEventHandler(ByVal sender As Object, ByVal e As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowChangeEvent)

    Partial Public Class TABLA_CUITSDataTable

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_CUITS"
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If table.DataSet IsNot Nothing AndAlso table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            If table.DataSet IsNot Nothing AndAlso table.Locale.ToString() <> table.DataSet.Locale.ToString() Then Me.Locale = table.Locale
            If table.DataSet IsNot Nothing AndAlso table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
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

        Public ReadOnly Property TIPO_INGRESOS_BRUTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_INGRESOS_BRUTOS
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

        Public ReadOnly Property DOMICILIO2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOMICILIO2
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

        Public ReadOnly Property TIPO_CONTROL_FACTURACION_RECEPCION_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_CONTROL_FACTURACION_RECEPCION_COMPRA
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

        Public ReadOnly Property NUMERO_OPERADOR_INYMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_OPERADOR_INYM
            End Get
        End Property

        Public ReadOnly Property CODIGO_ITEM_HOJA_VERDEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_ITEM_HOJA_VERDE
            End Get
        End Property

        Public ReadOnly Property CODIGO_LISTA_PRECIOS_TIQUESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_LISTA_PRECIOS_TIQUES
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

        Public ReadOnly Property AJUSTAR_TOTAL_FACTURAS_AColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAJUSTAR_TOTAL_FACTURAS_A
            End Get
        End Property

        Public ReadOnly Property IMPRIMIR_CONSTANCIA_VENTA_CTACTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPRIMIR_CONSTANCIA_VENTA_CTACTE
            End Get
        End Property

        Public ReadOnly Property HABILITA_REGISTRO_COSTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHABILITA_REGISTRO_COSTOS
            End Get
        End Property

        Public ReadOnly Property REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA
            End Get
        End Property

        Public ReadOnly Property SOLICITAR_DESTINO_COSTO_FACTURA_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSOLICITAR_DESTINO_COSTO_FACTURA_COMPRA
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

        Public ReadOnly Property LOGOTIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLOGOTIPO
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

        Public ReadOnly Property SEGURIDAD_PASSWORD_OBLIGATORIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEGURIDAD_PASSWORD_OBLIGATORIO
            End Get
        End Property

        Public ReadOnly Property FECHA_CONTABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_CONTABLE
            End Get
        End Property

        Public ReadOnly Property COPIAS_TIQUES_BASCULAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOPIAS_TIQUES_BASCULA
            End Get
        End Property

        Public ReadOnly Property ACTIVOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnACTIVO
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

        Public Property TIPO_INGRESOS_BRUTOS() As Byte
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.TIPO_INGRESOS_BRUTOSColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_INGRESOS_BRUTOS' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableTABLA_CUITS.TIPO_INGRESOS_BRUTOSColumn) = value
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

        Public Property IVA_DECRETO_567_2019() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.IVA_DECRETO_567_2019Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IVA_DECRETO_567_2019' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTABLA_CUITS.IVA_DECRETO_567_2019Column) = value
            End Set
        End Property

        Public Property TIPO_FORMATO_LIBRO_IVA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.TIPO_FORMATO_LIBRO_IVAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_FORMATO_LIBRO_IVA' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableTABLA_CUITS.TIPO_FORMATO_LIBRO_IVAColumn) = value
            End Set
        End Property

        Public Property LOGOTIPO() As Byte()
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.LOGOTIPOColumn), Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LOGOTIPO' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte())
                Me(Me.tableTABLA_CUITS.LOGOTIPOColumn) = value
            End Set
        End Property

        Public Property NUMERO_CBU() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.NUMERO_CBUColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CBU' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.NUMERO_CBUColumn) = value
            End Set
        End Property

        Public Property ALIAS_CBU() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.ALIAS_CBUColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ALIAS_CBU' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.ALIAS_CBUColumn) = value
            End Set
        End Property

        Public Property NUMERO_RETENCION_AFIP() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.NUMERO_RETENCION_AFIPColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_RETENCION_AFIP' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_CUITS.NUMERO_RETENCION_AFIPColumn) = value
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

        Public Property SEGURIDAD_PASSWORD_OBLIGATORIO() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.SEGURIDAD_PASSWORD_OBLIGATORIOColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SEGURIDAD_PASSWORD_OBLIGATORIO' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTABLA_CUITS.SEGURIDAD_PASSWORD_OBLIGATORIOColumn) = value
            End Set
        End Property

        Public Property FECHA_CONTABLE() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.FECHA_CONTABLEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_CONTABLE' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.FECHA_CONTABLEColumn) = value
            End Set
        End Property

        Public Property COPIAS_TIQUES_BASCULA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.COPIAS_TIQUES_BASCULAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COPIAS_TIQUES_BASCULA' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableTABLA_CUITS.COPIAS_TIQUES_BASCULAColumn) = value
            End Set
        End Property

        Public Property ACTIVO() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.ACTIVOColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ACTIVO' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTABLA_CUITS.ACTIVOColumn) = value
            End Set
        End Property

        Public Property F_ALTA() As Date
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.F_ALTAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F_ALTA' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTABLA_CUITS.F_ALTAColumn) = value
            End Set
        End Property

        Public Property F_MODI() As Date
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.F_MODIColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F_MODI' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTABLA_CUITS.F_MODIColumn) = value
            End Set
        End Property

        Public Property USUARIO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUITS.USUARIOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'USUARIO' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUITS.USUARIOColumn) = value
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

    Partial Public Class ORDENES_PAGO_FACTURASDataTable

        Default Public ReadOnly Property Item(ByVal index As Integer) As ORDENES_PAGO_FACTURASRow
            Get
                Return CType(Me.Rows(index), ORDENES_PAGO_FACTURASRow)
            End Get
        End Property

        Public Sub AddORDENES_PAGO_FACTURASRow(ByVal row As ORDENES_PAGO_FACTURASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewORDENES_PAGO_FACTURASRow() As ORDENES_PAGO_FACTURASRow
            Return CType(Me.NewRow(), ORDENES_PAGO_FACTURASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ORDENES_PAGO_FACTURASDataTable = CType(MyBase.Clone(), ORDENES_PAGO_FACTURASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ORDENES_PAGO_FACTURASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnREGISTRO_FACTURA = MyBase.Columns("REGISTRO_FACTURA")
        End Sub

        Private Sub InitClass()
            Me.columnREGISTRO_FACTURA = New Global.System.Data.DataColumn("REGISTRO_FACTURA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_FACTURA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ORDENES_PAGO_FACTURASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ORDENES_PAGO_FACTURASRow)
        End Function

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ORDENES_PAGO_FACTURASRowChanging(Me, New ORDENES_PAGO_FACTURASRowChangeEvent(CType(e.Row, ORDENES_PAGO_FACTURASRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ORDENES_PAGO_FACTURASRowChanged(Me, New ORDENES_PAGO_FACTURASRowChangeEvent(CType(e.Row, ORDENES_PAGO_FACTURASRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ORDENES_PAGO_FACTURASRowDeleting(Me, New ORDENES_PAGO_FACTURASRowChangeEvent(CType(e.Row, ORDENES_PAGO_FACTURASRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ORDENES_PAGO_FACTURASRowDeleted(Me, New ORDENES_PAGO_FACTURASRowChangeEvent(CType(e.Row, ORDENES_PAGO_FACTURASRow), e.Action))
        End Sub
    End Class

    Partial Public Class ORDENES_PAGO_FACTURASRow
        Inherits Global.System.Data.DataRow
        Private tableORDENES_PAGO_FACTURAS As ORDENES_PAGO_FACTURASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableORDENES_PAGO_FACTURAS = CType(Me.Table, ORDENES_PAGO_FACTURASDataTable)
        End Sub

        Public Property REGISTRO_FACTURA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_FACTURAS.REGISTRO_FACTURAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_FACTURA' de la tabla 'ORDENES_PAGO_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableORDENES_PAGO_FACTURAS.REGISTRO_FACTURAColumn) = value
            End Set
        End Property
    End Class

    Public Class ORDENES_PAGO_FACTURASRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ORDENES_PAGO_FACTURASRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As ORDENES_PAGO_FACTURASRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ORDENES_PAGO_FACTURASRow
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

    Public Delegate Sub ORDENES_PAGO_FACTURASRowChangeEventHandler(ByVal sender As Object, ByVal e As ORDENES_PAGO_FACTURASRowChangeEvent)

    Partial Public Class ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSDataTable

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRow
            Get
                Return CType(Me.Rows(index), ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRow)
            End Get
        End Property

        Public Sub AddASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRow(ByVal row As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRow() As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRow
            Return CType(Me.NewRow(), ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSDataTable = CType(MyBase.Clone(), ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRow)
        End Function

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowChanging(Me, New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowChangeEvent(CType(e.Row, ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowChanged(Me, New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowChangeEvent(CType(e.Row, ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowDeleting(Me, New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowChangeEvent(CType(e.Row, ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowDeleted(Me, New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowChangeEvent(CType(e.Row, ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRow), e.Action))
        End Sub
    End Class

    Partial Public Class ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRow
        Inherits Global.System.Data.DataRow
        Private tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS = CType(Me.Table, ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSDataTable)
        End Sub
    End Class

    Public Class ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRow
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

    Public Delegate Sub ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowChangeEventHandler(ByVal sender As Object, ByVal e As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowChangeEvent)

    Partial Public Class ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBDataTable

        Public Sub New()
            MyBase.New()
            Me.TableName = "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB"
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If table.DataSet IsNot Nothing AndAlso table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            If table.DataSet IsNot Nothing AndAlso table.Locale.ToString() <> table.DataSet.Locale.ToString() Then Me.Locale = table.Locale
            If table.DataSet IsNot Nothing AndAlso table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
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

        Public ReadOnly Property PORCENTAJEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPORCENTAJE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_NETO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_RETENIDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_RETENIDO
            End Get
        End Property

        Public ReadOnly Property NUMERO_CERTIFICADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CERTIFICADO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_LOCAL
            End Get
        End Property

        Public ReadOnly Property CODIGO_JURISDICCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_JURISDICCION
            End Get
        End Property

        Public ReadOnly Property CODIGO_REGIMENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_REGIMEN
            End Get
        End Property

        Public ReadOnly Property RENGLON_IMPUTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON_IMPUTACION
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow
            Get
                Return CType(Me.Rows(index), ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow)
            End Get
        End Property

        Public Event ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowChanging As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowChangeEventHandler
    End Class

    Partial Public Class ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow
        Inherits Global.System.Data.DataRow
        Private tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB = CType(Me.Table, ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBDataTable)
        End Sub

        Public Property REGISTRO_CUIT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.REGISTRO_CUITColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUIT' de la tabla 'ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.REGISTRO_CUITColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.REGISTROColumn) = value
            End Set
        End Property

        Public Property PORCENTAJE() As Single
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.PORCENTAJEColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PORCENTAJE' de la tabla 'ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.PORCENTAJEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.IMPORTE_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_NETO' de la tabla 'ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.IMPORTE_NETOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_RETENIDO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.IMPORTE_RETENIDOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_RETENIDO' de la tabla 'ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.IMPORTE_RETENIDOColumn) = value
            End Set
        End Property

        Public Property NUMERO_CERTIFICADO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.NUMERO_CERTIFICADOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CERTIFICADO' de la tabla 'ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.NUMERO_CERTIFICADOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property NUMERO_LOCAL() As Byte
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.NUMERO_LOCALColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL' de la tabla 'ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.NUMERO_LOCALColumn) = value
            End Set
        End Property

        Public Property CODIGO_JURISDICCION() As Short
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.CODIGO_JURISDICCIONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_JURISDICCION' de la tabla 'ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.CODIGO_JURISDICCIONColumn) = value
            End Set
        End Property

        Public Property CODIGO_REGIMEN() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.CODIGO_REGIMENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_REGIMEN' de la tabla 'ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.CODIGO_REGIMENColumn) = value
            End Set
        End Property

        Public Property RENGLON_IMPUTACION() As Short
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.RENGLON_IMPUTACIONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON_IMPUTACION' de la tabla 'ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.RENGLON_IMPUTACIONColumn) = value
            End Set
        End Property
    End Class

    Public Class ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow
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

    Public Delegate Sub ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowChangeEventHandler(ByVal sender As Object, ByVal e As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowChangeEvent)

    Partial Public Class TABLA_PROVEEDORESDataTable

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_PROVEEDORES"
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If table.DataSet IsNot Nothing AndAlso table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            If table.DataSet IsNot Nothing AndAlso table.Locale.ToString() <> table.DataSet.Locale.ToString() Then Me.Locale = table.Locale
            If table.DataSet IsNot Nothing AndAlso table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_PROVEEDORESRow
            Get
                Return CType(Me.Rows(index), TABLA_PROVEEDORESRow)
            End Get
        End Property

        Public Sub AddTABLA_PROVEEDORESRow(ByVal row As TABLA_PROVEEDORESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_PROVEEDORESRow() As TABLA_PROVEEDORESRow
            Return CType(Me.NewRow(), TABLA_PROVEEDORESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_PROVEEDORESDataTable = CType(MyBase.Clone(), TABLA_PROVEEDORESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_PROVEEDORESDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_PROVEEDORESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_PROVEEDORESRow)
        End Function
    End Class

    Partial Public Class TABLA_PROVEEDORESRow
        Inherits Global.System.Data.DataRow
        Private tableTABLA_PROVEEDORES As TABLA_PROVEEDORESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_PROVEEDORES = CType(Me.Table, TABLA_PROVEEDORESDataTable)
        End Sub
    End Class

    Partial Public Class ASIENTOS_TESORERIADataTable
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnTIPO_MOVIMIENTO As Global.System.Data.DataColumn
        Private columnREGISTRO_MOVIMIENTO As Global.System.Data.DataColumn
        Private columnCOMPROBANTE_TIPO As Global.System.Data.DataColumn
        Private columnCOMPROBANTE_LETRA As Global.System.Data.DataColumn
        Private columnCOMPROBANTE_NUMERO1 As Global.System.Data.DataColumn
        Private columnCOMPROBANTE_NUMERO2 As Global.System.Data.DataColumn
        Private columnNUMERO_CLIENTE As Global.System.Data.DataColumn
        Private columnNUMERO_PROVEEDOR As Global.System.Data.DataColumn
        Private columnTIPO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnNUMERO_CAJA As Global.System.Data.DataColumn
        Private columnNUMERO_CIERRE_CAJA As Global.System.Data.DataColumn
        Private columnANULADO As Global.System.Data.DataColumn
        Private columnF_ALTA As Global.System.Data.DataColumn
        Private columnF_MODI As Global.System.Data.DataColumn
        Private columnUSUARIO As Global.System.Data.DataColumn
        Private columnNUMERO_LOCAL As Global.System.Data.DataColumn
        Private columnFLAG_ARCHIVAR As Global.System.Data.DataColumn
        Private columnNUMERO_TRANSMISION As Global.System.Data.DataColumn
        Private columnTIPO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnNUMERO_LOCAL_MOVIMIENTO As Global.System.Data.DataColumn
        Private columnTIPO_MONEDA As Global.System.Data.DataColumn
        Private columnCOTIZACION_MONEDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ASIENTOS_TESORERIA"
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If table.DataSet IsNot Nothing AndAlso table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            If table.DataSet IsNot Nothing AndAlso table.Locale.ToString() <> table.DataSet.Locale.ToString() Then Me.Locale = table.Locale
            If table.DataSet IsNot Nothing AndAlso table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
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

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property TIPO_MOVIMIENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_MOVIMIENTO
            End Get
        End Property

        Public ReadOnly Property REGISTRO_MOVIMIENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_MOVIMIENTO
            End Get
        End Property

        Public ReadOnly Property COMPROBANTE_TIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPROBANTE_TIPO
            End Get
        End Property

        Public ReadOnly Property COMPROBANTE_LETRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPROBANTE_LETRA
            End Get
        End Property

        Public ReadOnly Property COMPROBANTE_NUMERO1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPROBANTE_NUMERO1
            End Get
        End Property

        Public ReadOnly Property COMPROBANTE_NUMERO2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPROBANTE_NUMERO2
            End Get
        End Property

        Public ReadOnly Property NUMERO_CLIENTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CLIENTE
            End Get
        End Property

        Public ReadOnly Property NUMERO_PROVEEDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_PROVEEDOR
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

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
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

        Public ReadOnly Property NUMERO_LOCALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_LOCAL
            End Get
        End Property

        Public ReadOnly Property FLAG_ARCHIVARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFLAG_ARCHIVAR
            End Get
        End Property

        Public ReadOnly Property NUMERO_TRANSMISIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_TRANSMISION
            End Get
        End Property

        Public ReadOnly Property TIPO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCAL_MOVIMIENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_LOCAL_MOVIMIENTO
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

        Public Event ASIENTOS_TESORERIARowChanging As ASIENTOS_TESORERIARowChangeEventHandler
    End Class

    Partial Public Class ASIENTOS_TESORERIARow
        Inherits Global.System.Data.DataRow
        Private tableASIENTOS_TESORERIA As ASIENTOS_TESORERIADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASIENTOS_TESORERIA = CType(Me.Table, ASIENTOS_TESORERIADataTable)
        End Sub

        Public Property REGISTRO_CUIT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.REGISTRO_CUITColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUIT' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA.REGISTRO_CUITColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA.REGISTROColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableASIENTOS_TESORERIA.FECHAColumn) = value
            End Set
        End Property

        Public Property TIPO_MOVIMIENTO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.TIPO_MOVIMIENTOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_MOVIMIENTO' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableASIENTOS_TESORERIA.TIPO_MOVIMIENTOColumn) = value
            End Set
        End Property

        Public Property REGISTRO_MOVIMIENTO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.REGISTRO_MOVIMIENTOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_MOVIMIENTO' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA.REGISTRO_MOVIMIENTOColumn) = value
            End Set
        End Property

        Public Property COMPROBANTE_TIPO() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.COMPROBANTE_TIPOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COMPROBANTE_TIPO' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS_TESORERIA.COMPROBANTE_TIPOColumn) = value
            End Set
        End Property

        Public Property COMPROBANTE_LETRA() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.COMPROBANTE_LETRAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COMPROBANTE_LETRA' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS_TESORERIA.COMPROBANTE_LETRAColumn) = value
            End Set
        End Property

        Public Property COMPROBANTE_NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.COMPROBANTE_NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COMPROBANTE_NUMERO1' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA.COMPROBANTE_NUMERO1Column) = value
            End Set
        End Property

        Public Property COMPROBANTE_NUMERO2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.COMPROBANTE_NUMERO2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COMPROBANTE_NUMERO2' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA.COMPROBANTE_NUMERO2Column) = value
            End Set
        End Property

        Public Property NUMERO_CLIENTE() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.NUMERO_CLIENTEColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CLIENTE' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA.NUMERO_CLIENTEColumn) = value
            End Set
        End Property

        Public Property NUMERO_PROVEEDOR() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.NUMERO_PROVEEDORColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_PROVEEDOR' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA.NUMERO_PROVEEDORColumn) = value
            End Set
        End Property

        Public Property TIPO_DOCUMENTO() As Short
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.TIPO_DOCUMENTOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_DOCUMENTO' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableASIENTOS_TESORERIA.TIPO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property NUMERO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.NUMERO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DOCUMENTO' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS_TESORERIA.NUMERO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS_TESORERIA.NOMBREColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS_TESORERIA.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableASIENTOS_TESORERIA.IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property NUMERO_CAJA() As Short
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.NUMERO_CAJAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CAJA' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableASIENTOS_TESORERIA.NUMERO_CAJAColumn) = value
            End Set
        End Property

        Public Property NUMERO_CIERRE_CAJA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.NUMERO_CIERRE_CAJAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CIERRE_CAJA' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA.NUMERO_CIERRE_CAJAColumn) = value
            End Set
        End Property

        Public Property ANULADO() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.ANULADOColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ANULADO' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableASIENTOS_TESORERIA.ANULADOColumn) = value
            End Set
        End Property

        Public Property F_ALTA() As Date
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.F_ALTAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F_ALTA' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableASIENTOS_TESORERIA.F_ALTAColumn) = value
            End Set
        End Property

        Public Property F_MODI() As Date
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.F_MODIColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F_MODI' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableASIENTOS_TESORERIA.F_MODIColumn) = value
            End Set
        End Property

        Public Property USUARIO() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.USUARIOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'USUARIO' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS_TESORERIA.USUARIOColumn) = value
            End Set
        End Property

        Public Property NUMERO_LOCAL() As Byte
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.NUMERO_LOCALColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableASIENTOS_TESORERIA.NUMERO_LOCALColumn) = value
            End Set
        End Property

        Public Property FLAG_ARCHIVAR() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.FLAG_ARCHIVARColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FLAG_ARCHIVAR' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableASIENTOS_TESORERIA.FLAG_ARCHIVARColumn) = value
            End Set
        End Property

        Public Property NUMERO_TRANSMISION() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.NUMERO_TRANSMISIONColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_TRANSMISION' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA.NUMERO_TRANSMISIONColumn) = value
            End Set
        End Property

        Public Property TIPO_COMPROBANTE() As Short
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.TIPO_COMPROBANTEColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_COMPROBANTE' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableASIENTOS_TESORERIA.TIPO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property NUMERO_LOCAL_MOVIMIENTO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.NUMERO_LOCAL_MOVIMIENTOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL_MOVIMIENTO' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableASIENTOS_TESORERIA.NUMERO_LOCAL_MOVIMIENTOColumn) = value
            End Set
        End Property

        Public Property TIPO_MONEDA() As Short
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.TIPO_MONEDAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_MONEDA' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableASIENTOS_TESORERIA.TIPO_MONEDAColumn) = value
            End Set
        End Property

        Public Property COTIZACION_MONEDA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA.COTIZACION_MONEDAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COTIZACION_MONEDA' de la tabla 'ASIENTOS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableASIENTOS_TESORERIA.COTIZACION_MONEDAColumn) = value
            End Set
        End Property
    End Class

    Public Class ASIENTOS_TESORERIARowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ASIENTOS_TESORERIARow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As ASIENTOS_TESORERIARow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ASIENTOS_TESORERIARow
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

    Public Delegate Sub ASIENTOS_TESORERIARowChangeEventHandler(ByVal sender As Object, ByVal e As ASIENTOS_TESORERIARowChangeEvent)

    Partial Public Class ASIENTOS_TESORERIA_CHEQUES_PROPIOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "ASIENTOS_TESORERIA_CHEQUES_PROPIOS"
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If table.DataSet IsNot Nothing AndAlso table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            If table.DataSet IsNot Nothing AndAlso table.Locale.ToString() <> table.DataSet.Locale.ToString() Then Me.Locale = table.Locale
            If table.DataSet IsNot Nothing AndAlso table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow
            Get
                Return CType(Me.Rows(index), ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow)
            End Get
        End Property

        Public Sub AddASIENTOS_TESORERIA_CHEQUES_PROPIOSRow(ByVal row As ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewASIENTOS_TESORERIA_CHEQUES_PROPIOSRow() As ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow
            Return CType(Me.NewRow(), ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ASIENTOS_TESORERIA_CHEQUES_PROPIOSDataTable = CType(MyBase.Clone(), ASIENTOS_TESORERIA_CHEQUES_PROPIOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ASIENTOS_TESORERIA_CHEQUES_PROPIOSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow)
        End Function
    End Class

    Partial Public Class ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow
        Inherits Global.System.Data.DataRow
        Private tableASIENTOS_TESORERIA_CHEQUES_PROPIOS As ASIENTOS_TESORERIA_CHEQUES_PROPIOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASIENTOS_TESORERIA_CHEQUES_PROPIOS = CType(Me.Table, ASIENTOS_TESORERIA_CHEQUES_PROPIOSDataTable)
        End Sub
    End Class

    Partial Public Class ORDENES_PAGO_OTROS_CONCEPTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of ORDENES_PAGO_OTROS_CONCEPTOSRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "ORDENES_PAGO_OTROS_CONCEPTOS"
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If table.DataSet IsNot Nothing AndAlso table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            If table.DataSet IsNot Nothing AndAlso table.Locale.ToString() <> table.DataSet.Locale.ToString() Then Me.Locale = table.Locale
            If table.DataSet IsNot Nothing AndAlso table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ORDENES_PAGO_OTROS_CONCEPTOSRow
            Get
                Return CType(Me.Rows(index), ORDENES_PAGO_OTROS_CONCEPTOSRow)
            End Get
        End Property

        Public Sub AddORDENES_PAGO_OTROS_CONCEPTOSRow(ByVal row As ORDENES_PAGO_OTROS_CONCEPTOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewORDENES_PAGO_OTROS_CONCEPTOSRow() As ORDENES_PAGO_OTROS_CONCEPTOSRow
            Return CType(Me.NewRow(), ORDENES_PAGO_OTROS_CONCEPTOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ORDENES_PAGO_OTROS_CONCEPTOSDataTable = CType(MyBase.Clone(), ORDENES_PAGO_OTROS_CONCEPTOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ORDENES_PAGO_OTROS_CONCEPTOSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ORDENES_PAGO_OTROS_CONCEPTOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ORDENES_PAGO_OTROS_CONCEPTOSRow)
        End Function
    End Class

    Partial Public Class ORDENES_PAGO_OTROS_CONCEPTOSRow
        Inherits Global.System.Data.DataRow
        Private tableORDENES_PAGO_OTROS_CONCEPTOS As ORDENES_PAGO_OTROS_CONCEPTOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableORDENES_PAGO_OTROS_CONCEPTOS = CType(Me.Table, ORDENES_PAGO_OTROS_CONCEPTOSDataTable)
        End Sub
    End Class

    Partial Public Class ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTARow)
        Private columnREGISTRO_ORDEN_PAGO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA"
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If table.DataSet IsNot Nothing AndAlso table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            If table.DataSet IsNot Nothing AndAlso table.Locale.ToString() <> table.DataSet.Locale.ToString() Then Me.Locale = table.Locale
            If table.DataSet IsNot Nothing AndAlso table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        Public ReadOnly Property REGISTRO_ORDEN_PAGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_ORDEN_PAGO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTARow
            Get
                Return CType(Me.Rows(index), ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTARow)
            End Get
        End Property

        Public Sub AddORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTARow(ByVal row As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTARow() As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTARow
            Return CType(Me.NewRow(), ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTADataTable = CType(MyBase.Clone(), ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnREGISTRO_ORDEN_PAGO = MyBase.Columns("REGISTRO_ORDEN_PAGO")
        End Sub

        Private Sub InitClass()
            Me.columnREGISTRO_ORDEN_PAGO = New Global.System.Data.DataColumn("REGISTRO_ORDEN_PAGO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_ORDEN_PAGO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTARow)
        End Function
    End Class

    Partial Public Class ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTARow
        Inherits Global.System.Data.DataRow
        Private tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA = CType(Me.Table, ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTADataTable)
        End Sub

        Public Property REGISTRO_ORDEN_PAGO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_ORDEN_PAGOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_ORDEN_PAGO' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_ORDEN_PAGOColumn) = value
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

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If table.DataSet IsNot Nothing AndAlso table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            If table.DataSet IsNot Nothing AndAlso table.Locale.ToString() <> table.DataSet.Locale.ToString() Then Me.Locale = table.Locale
            If table.DataSet IsNot Nothing AndAlso table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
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

    Partial Public Class ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS"
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If table.DataSet IsNot Nothing AndAlso table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            If table.DataSet IsNot Nothing AndAlso table.Locale.ToString() <> table.DataSet.Locale.ToString() Then Me.Locale = table.Locale
            If table.DataSet IsNot Nothing AndAlso table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow
            Get
                Return CType(Me.Rows(index), ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow)
            End Get
        End Property

        Public Sub AddASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow(ByVal row As ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow() As ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow
            Return CType(Me.NewRow(), ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSDataTable = CType(MyBase.Clone(), ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow)
        End Function
    End Class

    Partial Public Class ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow
        Inherits Global.System.Data.DataRow
        Private tableASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS As ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS = CType(Me.Table, ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSDataTable)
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

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If table.DataSet IsNot Nothing AndAlso table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            If table.DataSet IsNot Nothing AndAlso table.Locale.ToString() <> table.DataSet.Locale.ToString() Then Me.Locale = table.Locale
            If table.DataSet IsNot Nothing AndAlso table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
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

    Partial Public Class COPIAS_ASIENTOS_TESORERIA_RETENCIONDataTable
        Inherits Global.System.Data.TypedTableBase(Of COPIAS_ASIENTOS_TESORERIA_RETENCIONRow)
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnCOPIA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "COPIAS_ASIENTOS_TESORERIA_RETENCION"
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If table.DataSet IsNot Nothing AndAlso table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            If table.DataSet IsNot Nothing AndAlso table.Locale.ToString() <> table.DataSet.Locale.ToString() Then Me.Locale = table.Locale
            If table.DataSet IsNot Nothing AndAlso table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As COPIAS_ASIENTOS_TESORERIA_RETENCIONRow
            Get
                Return CType(Me.Rows(index), COPIAS_ASIENTOS_TESORERIA_RETENCIONRow)
            End Get
        End Property

        Public Sub AddCOPIAS_ASIENTOS_TESORERIA_RETENCIONRow(ByVal row As COPIAS_ASIENTOS_TESORERIA_RETENCIONRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOPIAS_ASIENTOS_TESORERIA_RETENCIONRow() As COPIAS_ASIENTOS_TESORERIA_RETENCIONRow
            Return CType(Me.NewRow(), COPIAS_ASIENTOS_TESORERIA_RETENCIONRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COPIAS_ASIENTOS_TESORERIA_RETENCIONDataTable = CType(MyBase.Clone(), COPIAS_ASIENTOS_TESORERIA_RETENCIONDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COPIAS_ASIENTOS_TESORERIA_RETENCIONDataTable()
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
            Return New COPIAS_ASIENTOS_TESORERIA_RETENCIONRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COPIAS_ASIENTOS_TESORERIA_RETENCIONRow)
        End Function
    End Class

    Partial Public Class COPIAS_ASIENTOS_TESORERIA_RETENCIONRow
        Inherits Global.System.Data.DataRow
        Private tableCOPIAS_ASIENTOS_TESORERIA_RETENCION As COPIAS_ASIENTOS_TESORERIA_RETENCIONDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOPIAS_ASIENTOS_TESORERIA_RETENCION = CType(Me.Table, COPIAS_ASIENTOS_TESORERIA_RETENCIONDataTable)
        End Sub

        Public Property REGISTRO_CUIT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOPIAS_ASIENTOS_TESORERIA_RETENCION.REGISTRO_CUITColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUIT' de la tabla 'COPIAS_ASIENTOS_TESORERIA_RETENCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOPIAS_ASIENTOS_TESORERIA_RETENCION.REGISTRO_CUITColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOPIAS_ASIENTOS_TESORERIA_RETENCION.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'COPIAS_ASIENTOS_TESORERIA_RETENCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOPIAS_ASIENTOS_TESORERIA_RETENCION.REGISTROColumn) = value
            End Set
        End Property

        Public Property COPIA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOPIAS_ASIENTOS_TESORERIA_RETENCION.COPIAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COPIA' de la tabla 'COPIAS_ASIENTOS_TESORERIA_RETENCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOPIAS_ASIENTOS_TESORERIA_RETENCION.COPIAColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVADataTable
        Inherits Global.System.Data.TypedTableBase(Of ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVARow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA"
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If table.DataSet IsNot Nothing AndAlso table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            If table.DataSet IsNot Nothing AndAlso table.Locale.ToString() <> table.DataSet.Locale.ToString() Then Me.Locale = table.Locale
            If table.DataSet IsNot Nothing AndAlso table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVARow
            Get
                Return CType(Me.Rows(index), ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVARow)
            End Get
        End Property

        Public Sub AddASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVARow(ByVal row As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVARow() As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVARow
            Return CType(Me.NewRow(), ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVADataTable = CType(MyBase.Clone(), ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVADataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVARow)
        End Function
    End Class

    Partial Public Class ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVARow
        Inherits Global.System.Data.DataRow
        Private tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA = CType(Me.Table, ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVADataTable)
        End Sub
    End Class
End Class
