Partial Public Class DataSetREGINFO_VENTAS_3685
    Private tableREGINFO_CV_VENTAS_CBTE As REGINFO_CV_VENTAS_CBTEDataTable
    Private tableREGINFO_CV_CABECERA As REGINFO_CV_CABECERADataTable
    Private tableREGINFO_CV_VENTAS_ALICUOTAS As REGINFO_CV_VENTAS_ALICUOTASDataTable
    Private tableIVAS_OPERACION As IVAS_OPERACIONDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetREGINFO_VENTAS_3685"
        Me.tableREGINFO_CV_VENTAS_CBTE = New REGINFO_CV_VENTAS_CBTEDataTable()
        MyBase.Tables.Add(Me.tableREGINFO_CV_VENTAS_CBTE)
        Me.tableREGINFO_CV_CABECERA = New REGINFO_CV_CABECERADataTable()
        MyBase.Tables.Add(Me.tableREGINFO_CV_CABECERA)
        Me.tableREGINFO_CV_VENTAS_ALICUOTAS = New REGINFO_CV_VENTAS_ALICUOTASDataTable()
        MyBase.Tables.Add(Me.tableREGINFO_CV_VENTAS_ALICUOTAS)
        Me.tableIVAS_OPERACION = New IVAS_OPERACIONDataTable()
        MyBase.Tables.Add(Me.tableIVAS_OPERACION)
    End Sub

    Public ReadOnly Property REGINFO_CV_VENTAS_CBTE() As REGINFO_CV_VENTAS_CBTEDataTable
        Get
            Return Me.tableREGINFO_CV_VENTAS_CBTE
        End Get
    End Property

    Public ReadOnly Property REGINFO_CV_CABECERA() As REGINFO_CV_CABECERADataTable
        Get
            Return Me.tableREGINFO_CV_CABECERA
        End Get
    End Property

    Public ReadOnly Property REGINFO_CV_VENTAS_ALICUOTAS() As REGINFO_CV_VENTAS_ALICUOTASDataTable
        Get
            Return Me.tableREGINFO_CV_VENTAS_ALICUOTAS
        End Get
    End Property

    Public ReadOnly Property IVAS_OPERACION() As IVAS_OPERACIONDataTable
        Get
            Return Me.tableIVAS_OPERACION
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetREGINFO_VENTAS_3685 = CType(MyBase.Clone(), DataSetREGINFO_VENTAS_3685)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableREGINFO_CV_VENTAS_CBTE = CType(MyBase.Tables("REGINFO_CV_VENTAS_CBTE"), REGINFO_CV_VENTAS_CBTEDataTable)
        If Me.tableREGINFO_CV_VENTAS_CBTE IsNot Nothing Then Me.tableREGINFO_CV_VENTAS_CBTE.InitVars()
        Me.tableREGINFO_CV_CABECERA = CType(MyBase.Tables("REGINFO_CV_CABECERA"), REGINFO_CV_CABECERADataTable)
        If Me.tableREGINFO_CV_CABECERA IsNot Nothing Then Me.tableREGINFO_CV_CABECERA.InitVars()
        Me.tableREGINFO_CV_VENTAS_ALICUOTAS = CType(MyBase.Tables("REGINFO_CV_VENTAS_ALICUOTAS"), REGINFO_CV_VENTAS_ALICUOTASDataTable)
        If Me.tableREGINFO_CV_VENTAS_ALICUOTAS IsNot Nothing Then Me.tableREGINFO_CV_VENTAS_ALICUOTAS.InitVars()
        Me.tableIVAS_OPERACION = CType(MyBase.Tables("IVAS_OPERACION"), IVAS_OPERACIONDataTable)
        If Me.tableIVAS_OPERACION IsNot Nothing Then Me.tableIVAS_OPERACION.InitVars()
    End Sub

    Partial Public Class REGINFO_CV_VENTAS_CBTEDataTable
        Private columnNUMERO_LOCAL As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnTIPO_COMPROBANTE_GT As Global.System.Data.DataColumn
        Private columnCODIGO_COMPROBANTE_AFIP As Global.System.Data.DataColumn
        Private columnPUNTO_VENTA As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnNUMERO_HASTA As Global.System.Data.DataColumn
        Private columnTIPO_DOCUMENTO_GT As Global.System.Data.DataColumn
        Private columnCODIGO_DOCUMENTO_AFIP As Global.System.Data.DataColumn
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnIMPORTE_CONCEPTOS_NO_GRAVADOS As Global.System.Data.DataColumn
        Private columnPERCEPCION_NO_CATEGORIAZADOS As Global.System.Data.DataColumn
        Private columnIMPORTE_EXENTO As Global.System.Data.DataColumn
        Private columnPERCEPCION_IMPUESTO_NACIONAL As Global.System.Data.DataColumn
        Private columnPERCEPCION_INGRESOS_BRUTOS As Global.System.Data.DataColumn
        Private columnPERCEPCION_IMPUESTO_MUNICIPAL As Global.System.Data.DataColumn
        Private columnIMPUESTOS_INTERNOS As Global.System.Data.DataColumn
        Private columnCODIGO_MONEDA As Global.System.Data.DataColumn
        Private columnTIPO_CAMBIO As Global.System.Data.DataColumn
        Private columnCANTIDAD_ALICUITAS_IVA As Global.System.Data.DataColumn
        Private columnCODIGO_OPERACION As Global.System.Data.DataColumn
        Private columnOTROS_TRIBUTOS As Global.System.Data.DataColumn
        Private columnFECHA_VENCIMIENTO_PAGO As Global.System.Data.DataColumn
        Private columnREDONDEO_CONTABLE As Global.System.Data.DataColumn
        Private columnIMPORTE_GRAVADO As Global.System.Data.DataColumn
        Private columnIMPORTE_IVA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "REGINFO_CV_VENTAS_CBTE"
            Me.InitClass()
        End Sub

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

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
            End Get
        End Property

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property TIPO_COMPROBANTE_GTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_COMPROBANTE_GT
            End Get
        End Property

        Public ReadOnly Property CODIGO_COMPROBANTE_AFIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_COMPROBANTE_AFIP
            End Get
        End Property

        Public ReadOnly Property PUNTO_VENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPUNTO_VENTA
            End Get
        End Property

        Public ReadOnly Property NUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO
            End Get
        End Property

        Public ReadOnly Property NUMERO_HASTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_HASTA
            End Get
        End Property

        Public ReadOnly Property TIPO_DOCUMENTO_GTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DOCUMENTO_GT
            End Get
        End Property

        Public ReadOnly Property CODIGO_DOCUMENTO_AFIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_DOCUMENTO_AFIP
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

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property IMPORTE_CONCEPTOS_NO_GRAVADOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_CONCEPTOS_NO_GRAVADOS
            End Get
        End Property

        Public ReadOnly Property PERCEPCION_NO_CATEGORIAZADOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERCEPCION_NO_CATEGORIAZADOS
            End Get
        End Property

        Public ReadOnly Property IMPORTE_EXENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_EXENTO
            End Get
        End Property

        Public ReadOnly Property PERCEPCION_IMPUESTO_NACIONALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERCEPCION_IMPUESTO_NACIONAL
            End Get
        End Property

        Public ReadOnly Property PERCEPCION_INGRESOS_BRUTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERCEPCION_INGRESOS_BRUTOS
            End Get
        End Property

        Public ReadOnly Property PERCEPCION_IMPUESTO_MUNICIPALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERCEPCION_IMPUESTO_MUNICIPAL
            End Get
        End Property

        Public ReadOnly Property IMPUESTOS_INTERNOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPUESTOS_INTERNOS
            End Get
        End Property

        Public ReadOnly Property CODIGO_MONEDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_MONEDA
            End Get
        End Property

        Public ReadOnly Property TIPO_CAMBIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_CAMBIO
            End Get
        End Property

        Public ReadOnly Property CANTIDAD_ALICUITAS_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_ALICUITAS_IVA
            End Get
        End Property

        Public ReadOnly Property CODIGO_OPERACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_OPERACION
            End Get
        End Property

        Public ReadOnly Property OTROS_TRIBUTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOTROS_TRIBUTOS
            End Get
        End Property

        Public ReadOnly Property FECHA_VENCIMIENTO_PAGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_VENCIMIENTO_PAGO
            End Get
        End Property

        Public ReadOnly Property REDONDEO_CONTABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREDONDEO_CONTABLE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_GRAVADO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As REGINFO_CV_VENTAS_CBTERow
            Get
                Return CType(Me.Rows(index), REGINFO_CV_VENTAS_CBTERow)
            End Get
        End Property

        Public Event REGINFO_CV_VENTAS_CBTERowChanging As REGINFO_CV_VENTAS_CBTERowChangeEventHandler

        Public Event REGINFO_CV_VENTAS_CBTERowChanged As REGINFO_CV_VENTAS_CBTERowChangeEventHandler

        Public Event REGINFO_CV_VENTAS_CBTERowDeleting As REGINFO_CV_VENTAS_CBTERowChangeEventHandler

        Public Event REGINFO_CV_VENTAS_CBTERowDeleted As REGINFO_CV_VENTAS_CBTERowChangeEventHandler

        Public Sub AddREGINFO_CV_VENTAS_CBTERow(ByVal row As REGINFO_CV_VENTAS_CBTERow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REGINFO_CV_VENTAS_CBTEDataTable = CType(MyBase.Clone(), REGINFO_CV_VENTAS_CBTEDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REGINFO_CV_VENTAS_CBTEDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnNUMERO_LOCAL = MyBase.Columns("NUMERO_LOCAL")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnTIPO_COMPROBANTE_GT = MyBase.Columns("TIPO_COMPROBANTE_GT")
            Me.columnCODIGO_COMPROBANTE_AFIP = MyBase.Columns("CODIGO_COMPROBANTE_AFIP")
            Me.columnPUNTO_VENTA = MyBase.Columns("PUNTO_VENTA")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnNUMERO_HASTA = MyBase.Columns("NUMERO_HASTA")
            Me.columnTIPO_DOCUMENTO_GT = MyBase.Columns("TIPO_DOCUMENTO_GT")
            Me.columnCODIGO_DOCUMENTO_AFIP = MyBase.Columns("CODIGO_DOCUMENTO_AFIP")
            Me.columnNUMERO_DOCUMENTO = MyBase.Columns("NUMERO_DOCUMENTO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
            Me.columnIMPORTE_CONCEPTOS_NO_GRAVADOS = MyBase.Columns("IMPORTE_CONCEPTOS_NO_GRAVADOS")
            Me.columnPERCEPCION_NO_CATEGORIAZADOS = MyBase.Columns("PERCEPCION_NO_CATEGORIAZADOS")
            Me.columnIMPORTE_EXENTO = MyBase.Columns("IMPORTE_EXENTO")
            Me.columnPERCEPCION_IMPUESTO_NACIONAL = MyBase.Columns("PERCEPCION_IMPUESTO_NACIONAL")
            Me.columnPERCEPCION_INGRESOS_BRUTOS = MyBase.Columns("PERCEPCION_INGRESOS_BRUTOS")
            Me.columnPERCEPCION_IMPUESTO_MUNICIPAL = MyBase.Columns("PERCEPCION_IMPUESTO_MUNICIPAL")
            Me.columnIMPUESTOS_INTERNOS = MyBase.Columns("IMPUESTOS_INTERNOS")
            Me.columnCODIGO_MONEDA = MyBase.Columns("CODIGO_MONEDA")
            Me.columnTIPO_CAMBIO = MyBase.Columns("TIPO_CAMBIO")
            Me.columnCANTIDAD_ALICUITAS_IVA = MyBase.Columns("CANTIDAD_ALICUITAS_IVA")
            Me.columnCODIGO_OPERACION = MyBase.Columns("CODIGO_OPERACION")
            Me.columnOTROS_TRIBUTOS = MyBase.Columns("OTROS_TRIBUTOS")
            Me.columnFECHA_VENCIMIENTO_PAGO = MyBase.Columns("FECHA_VENCIMIENTO_PAGO")
            Me.columnREDONDEO_CONTABLE = MyBase.Columns("REDONDEO_CONTABLE")
            Me.columnIMPORTE_GRAVADO = MyBase.Columns("IMPORTE_GRAVADO")
            Me.columnIMPORTE_IVA = MyBase.Columns("IMPORTE_IVA")
        End Sub
    End Class

    Partial Public Class REGINFO_CV_VENTAS_CBTERow
        Inherits Global.System.Data.DataRow
        Private tableREGINFO_CV_VENTAS_CBTE As REGINFO_CV_VENTAS_CBTEDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREGINFO_CV_VENTAS_CBTE = CType(Me.Table, REGINFO_CV_VENTAS_CBTEDataTable)
        End Sub

        Public Property NUMERO_LOCAL() As Byte
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.NUMERO_LOCALColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.NUMERO_LOCALColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.REGISTROColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.RENGLONColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.RENGLONColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.FECHAColumn) = value
            End Set
        End Property

        Public Property TIPO_COMPROBANTE_GT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.TIPO_COMPROBANTE_GTColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_COMPROBANTE_GT' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.TIPO_COMPROBANTE_GTColumn) = value
            End Set
        End Property

        Public Property CODIGO_COMPROBANTE_AFIP() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.CODIGO_COMPROBANTE_AFIPColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_COMPROBANTE_AFIP' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.CODIGO_COMPROBANTE_AFIPColumn) = value
            End Set
        End Property

        Public Property PUNTO_VENTA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.PUNTO_VENTAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PUNTO_VENTA' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.PUNTO_VENTAColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.NUMEROColumn) = value
            End Set
        End Property

        Public Property NUMERO_HASTA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.NUMERO_HASTAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_HASTA' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.NUMERO_HASTAColumn) = value
            End Set
        End Property

        Public Property TIPO_DOCUMENTO_GT() As Short
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.TIPO_DOCUMENTO_GTColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_DOCUMENTO_GT' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.TIPO_DOCUMENTO_GTColumn) = value
            End Set
        End Property

        Public Property CODIGO_DOCUMENTO_AFIP() As Short
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.CODIGO_DOCUMENTO_AFIPColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_DOCUMENTO_AFIP' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.CODIGO_DOCUMENTO_AFIPColumn) = value
            End Set
        End Property

        Public Property NUMERO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.NUMERO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DOCUMENTO' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.NUMERO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.NOMBREColumn) = value
            End Set
        End Property

        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property IMPORTE_CONCEPTOS_NO_GRAVADOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.IMPORTE_CONCEPTOS_NO_GRAVADOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_CONCEPTOS_NO_GRAVADOS' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.IMPORTE_CONCEPTOS_NO_GRAVADOSColumn) = value
            End Set
        End Property

        Public Property PERCEPCION_NO_CATEGORIAZADOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.PERCEPCION_NO_CATEGORIAZADOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PERCEPCION_NO_CATEGORIAZADOS' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.PERCEPCION_NO_CATEGORIAZADOSColumn) = value
            End Set
        End Property

        Public Property IMPORTE_EXENTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.IMPORTE_EXENTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_EXENTO' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.IMPORTE_EXENTOColumn) = value
            End Set
        End Property

        Public Property PERCEPCION_IMPUESTO_NACIONAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.PERCEPCION_IMPUESTO_NACIONALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PERCEPCION_IMPUESTO_NACIONAL' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.PERCEPCION_IMPUESTO_NACIONALColumn) = value
            End Set
        End Property

        Public Property PERCEPCION_INGRESOS_BRUTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.PERCEPCION_INGRESOS_BRUTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PERCEPCION_INGRESOS_BRUTOS' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.PERCEPCION_INGRESOS_BRUTOSColumn) = value
            End Set
        End Property

        Public Property PERCEPCION_IMPUESTO_MUNICIPAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.PERCEPCION_IMPUESTO_MUNICIPALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PERCEPCION_IMPUESTO_MUNICIPAL' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.PERCEPCION_IMPUESTO_MUNICIPALColumn) = value
            End Set
        End Property

        Public Property IMPUESTOS_INTERNOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.IMPUESTOS_INTERNOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPUESTOS_INTERNOS' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.IMPUESTOS_INTERNOSColumn) = value
            End Set
        End Property

        Public Property CODIGO_MONEDA() As String
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.CODIGO_MONEDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_MONEDA' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.CODIGO_MONEDAColumn) = value
            End Set
        End Property

        Public Property TIPO_CAMBIO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.TIPO_CAMBIOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CAMBIO' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.TIPO_CAMBIOColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_ALICUITAS_IVA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.CANTIDAD_ALICUITAS_IVAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_ALICUITAS_IVA' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.CANTIDAD_ALICUITAS_IVAColumn) = value
            End Set
        End Property

        Public Property CODIGO_OPERACION() As String
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.CODIGO_OPERACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_OPERACION' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.CODIGO_OPERACIONColumn) = value
            End Set
        End Property

        Public Property OTROS_TRIBUTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.OTROS_TRIBUTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'OTROS_TRIBUTOS' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.OTROS_TRIBUTOSColumn) = value
            End Set
        End Property

        Public Property FECHA_VENCIMIENTO_PAGO() As Date
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.FECHA_VENCIMIENTO_PAGOColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_VENCIMIENTO_PAGO' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.FECHA_VENCIMIENTO_PAGOColumn) = value
            End Set
        End Property

        Public Property REDONDEO_CONTABLE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.REDONDEO_CONTABLEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REDONDEO_CONTABLE' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.REDONDEO_CONTABLEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.IMPORTE_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_GRAVADO' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.IMPORTE_GRAVADOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_CBTE.IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IVA' de la tabla 'REGINFO_CV_VENTAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_VENTAS_CBTE.IMPORTE_IVAColumn) = value
            End Set
        End Property
    End Class

    Public Class REGINFO_CV_VENTAS_CBTERowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As REGINFO_CV_VENTAS_CBTERow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As REGINFO_CV_VENTAS_CBTERow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As REGINFO_CV_VENTAS_CBTERow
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

    Public Delegate Sub REGINFO_CV_VENTAS_CBTERowChangeEventHandler(ByVal sender As Object, ByVal e As REGINFO_CV_VENTAS_CBTERowChangeEvent)

    Partial Public Class REGINFO_CV_CABECERADataTable
        Inherits Global.System.Data.TypedTableBase(Of REGINFO_CV_CABECERARow)
        Private columnCUIT_INFORMANTE As Global.System.Data.DataColumn
        Private columnPERIODO As Global.System.Data.DataColumn
        Private columnSECUENCIA As Global.System.Data.DataColumn
        Private columnSIN_MOVIMIENTO As Global.System.Data.DataColumn
        Private columnPRORRATEAR_CREDITO_FISCAL_COMPUTABLE As Global.System.Data.DataColumn
        Private columnTIPO_CREDITO_FISCAL_COMPUTABLE As Global.System.Data.DataColumn
        Private columnIMPORTE_CREDITO_FISCAL_GLOBAL As Global.System.Data.DataColumn
        Private columnIMPORTE_CREDITO_FISCAL_CON_ASIGNACION_DIRECTA As Global.System.Data.DataColumn
        Private columnIMPORTE_CREDITO_FISCAL_CON_PRORRATEO As Global.System.Data.DataColumn
        Private columnCREDITO_FISCAL_NO_COMPUTABLE_GLOBAL As Global.System.Data.DataColumn
        Private columnCREDITO_FISCAL_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROS As Global.System.Data.DataColumn
        Private columnCREDITO_FISCAL_COMPUTABLE_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROS As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "REGINFO_CV_CABECERA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CUIT_INFORMANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCUIT_INFORMANTE
            End Get
        End Property

        Public ReadOnly Property PERIODOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERIODO
            End Get
        End Property

        Public ReadOnly Property SECUENCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSECUENCIA
            End Get
        End Property

        Public ReadOnly Property SIN_MOVIMIENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSIN_MOVIMIENTO
            End Get
        End Property

        Public ReadOnly Property PRORRATEAR_CREDITO_FISCAL_COMPUTABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRORRATEAR_CREDITO_FISCAL_COMPUTABLE
            End Get
        End Property

        Public ReadOnly Property TIPO_CREDITO_FISCAL_COMPUTABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_CREDITO_FISCAL_COMPUTABLE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_CREDITO_FISCAL_GLOBALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_CREDITO_FISCAL_GLOBAL
            End Get
        End Property

        Public ReadOnly Property IMPORTE_CREDITO_FISCAL_CON_ASIGNACION_DIRECTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_CREDITO_FISCAL_CON_ASIGNACION_DIRECTA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_CREDITO_FISCAL_CON_PRORRATEOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_CREDITO_FISCAL_CON_PRORRATEO
            End Get
        End Property

        Public ReadOnly Property CREDITO_FISCAL_NO_COMPUTABLE_GLOBALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCREDITO_FISCAL_NO_COMPUTABLE_GLOBAL
            End Get
        End Property

        Public ReadOnly Property CREDITO_FISCAL_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCREDITO_FISCAL_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROS
            End Get
        End Property

        Public ReadOnly Property CREDITO_FISCAL_COMPUTABLE_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCREDITO_FISCAL_COMPUTABLE_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROS
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As REGINFO_CV_CABECERARow
            Get
                Return CType(Me.Rows(index), REGINFO_CV_CABECERARow)
            End Get
        End Property

        Public Sub AddREGINFO_CV_CABECERARow(ByVal row As REGINFO_CV_CABECERARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewREGINFO_CV_CABECERARow() As REGINFO_CV_CABECERARow
            Return CType(Me.NewRow(), REGINFO_CV_CABECERARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REGINFO_CV_CABECERADataTable = CType(MyBase.Clone(), REGINFO_CV_CABECERADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REGINFO_CV_CABECERADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCUIT_INFORMANTE = MyBase.Columns("CUIT_INFORMANTE")
            Me.columnPERIODO = MyBase.Columns("PERIODO")
            Me.columnSECUENCIA = MyBase.Columns("SECUENCIA")
            Me.columnSIN_MOVIMIENTO = MyBase.Columns("SIN_MOVIMIENTO")
            Me.columnPRORRATEAR_CREDITO_FISCAL_COMPUTABLE = MyBase.Columns("PRORRATEAR_CREDITO_FISCAL_COMPUTABLE")
            Me.columnTIPO_CREDITO_FISCAL_COMPUTABLE = MyBase.Columns("TIPO_CREDITO_FISCAL_COMPUTABLE")
            Me.columnIMPORTE_CREDITO_FISCAL_GLOBAL = MyBase.Columns("IMPORTE_CREDITO_FISCAL_GLOBAL")
            Me.columnIMPORTE_CREDITO_FISCAL_CON_ASIGNACION_DIRECTA = MyBase.Columns("IMPORTE_CREDITO_FISCAL_CON_ASIGNACION_DIRECTA")
            Me.columnIMPORTE_CREDITO_FISCAL_CON_PRORRATEO = MyBase.Columns("IMPORTE_CREDITO_FISCAL_CON_PRORRATEO")
            Me.columnCREDITO_FISCAL_NO_COMPUTABLE_GLOBAL = MyBase.Columns("CREDITO_FISCAL_NO_COMPUTABLE_GLOBAL")
            Me.columnCREDITO_FISCAL_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROS = MyBase.Columns("CREDITO_FISCAL_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROS")
            Me.columnCREDITO_FISCAL_COMPUTABLE_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROS = MyBase.Columns("CREDITO_FISCAL_COMPUTABLE_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROS")
        End Sub

        Private Sub InitClass()
            Me.columnCUIT_INFORMANTE = New Global.System.Data.DataColumn("CUIT_INFORMANTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCUIT_INFORMANTE)
            Me.columnPERIODO = New Global.System.Data.DataColumn("PERIODO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPERIODO)
            Me.columnSECUENCIA = New Global.System.Data.DataColumn("SECUENCIA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSECUENCIA)
            Me.columnSIN_MOVIMIENTO = New Global.System.Data.DataColumn("SIN_MOVIMIENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSIN_MOVIMIENTO)
            Me.columnPRORRATEAR_CREDITO_FISCAL_COMPUTABLE = New Global.System.Data.DataColumn("PRORRATEAR_CREDITO_FISCAL_COMPUTABLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRORRATEAR_CREDITO_FISCAL_COMPUTABLE)
            Me.columnTIPO_CREDITO_FISCAL_COMPUTABLE = New Global.System.Data.DataColumn("TIPO_CREDITO_FISCAL_COMPUTABLE", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_CREDITO_FISCAL_COMPUTABLE)
            Me.columnIMPORTE_CREDITO_FISCAL_GLOBAL = New Global.System.Data.DataColumn("IMPORTE_CREDITO_FISCAL_GLOBAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_CREDITO_FISCAL_GLOBAL)
            Me.columnIMPORTE_CREDITO_FISCAL_CON_ASIGNACION_DIRECTA = New Global.System.Data.DataColumn("IMPORTE_CREDITO_FISCAL_CON_ASIGNACION_DIRECTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_CREDITO_FISCAL_CON_ASIGNACION_DIRECTA)
            Me.columnIMPORTE_CREDITO_FISCAL_CON_PRORRATEO = New Global.System.Data.DataColumn("IMPORTE_CREDITO_FISCAL_CON_PRORRATEO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_CREDITO_FISCAL_CON_PRORRATEO)
            Me.columnCREDITO_FISCAL_NO_COMPUTABLE_GLOBAL = New Global.System.Data.DataColumn("CREDITO_FISCAL_NO_COMPUTABLE_GLOBAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREDITO_FISCAL_NO_COMPUTABLE_GLOBAL)
            Me.columnCREDITO_FISCAL_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROS = New Global.System.Data.DataColumn("CREDITO_FISCAL_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREDITO_FISCAL_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROS)
            Me.columnCREDITO_FISCAL_COMPUTABLE_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROS = New Global.System.Data.DataColumn("CREDITO_FISCAL_COMPUTABLE_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREDITO_FISCAL_COMPUTABLE_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROS)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REGINFO_CV_CABECERARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REGINFO_CV_CABECERARow)
        End Function
    End Class

    Partial Public Class REGINFO_CV_CABECERARow
    End Class

    Partial Public Class REGINFO_CV_VENTAS_ALICUOTASDataTable
        Inherits Global.System.Data.TypedTableBase(Of REGINFO_CV_VENTAS_ALICUOTASRow)
        Private columnTIPO_REGISTRO As Global.System.Data.DataColumn
        Private columnTIPO_COMPROBANTE_GT As Global.System.Data.DataColumn
        Private columnCODIGO_COMPROBANTE_AFIP As Global.System.Data.DataColumn
        Private columnPUNTO_VENTA As Global.System.Data.DataColumn
        Private columnNUMERO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnIMPORTE_NETO_GRAVADO As Global.System.Data.DataColumn
        Private columnIMPUESTO_LIQUIDADO As Global.System.Data.DataColumn
        Private columnCODIGO_ALICUOTA_IVA As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "REGINFO_CV_VENTAS_ALICUOTAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property TIPO_REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_REGISTRO
            End Get
        End Property

        Public ReadOnly Property TIPO_COMPROBANTE_GTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_COMPROBANTE_GT
            End Get
        End Property

        Public ReadOnly Property CODIGO_COMPROBANTE_AFIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_COMPROBANTE_AFIP
            End Get
        End Property

        Public ReadOnly Property PUNTO_VENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPUNTO_VENTA
            End Get
        End Property

        Public ReadOnly Property NUMERO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_NETO_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_NETO_GRAVADO
            End Get
        End Property

        Public ReadOnly Property IMPUESTO_LIQUIDADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPUESTO_LIQUIDADO
            End Get
        End Property

        Public ReadOnly Property CODIGO_ALICUOTA_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_ALICUOTA_IVA
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As REGINFO_CV_VENTAS_ALICUOTASRow
            Get
                Return CType(Me.Rows(index), REGINFO_CV_VENTAS_ALICUOTASRow)
            End Get
        End Property

        Public Sub AddREGINFO_CV_VENTAS_ALICUOTASRow(ByVal row As REGINFO_CV_VENTAS_ALICUOTASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewREGINFO_CV_VENTAS_ALICUOTASRow() As REGINFO_CV_VENTAS_ALICUOTASRow
            Return CType(Me.NewRow(), REGINFO_CV_VENTAS_ALICUOTASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REGINFO_CV_VENTAS_ALICUOTASDataTable = CType(MyBase.Clone(), REGINFO_CV_VENTAS_ALICUOTASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REGINFO_CV_VENTAS_ALICUOTASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnTIPO_REGISTRO = MyBase.Columns("TIPO_REGISTRO")
            Me.columnTIPO_COMPROBANTE_GT = MyBase.Columns("TIPO_COMPROBANTE_GT")
            Me.columnCODIGO_COMPROBANTE_AFIP = MyBase.Columns("CODIGO_COMPROBANTE_AFIP")
            Me.columnPUNTO_VENTA = MyBase.Columns("PUNTO_VENTA")
            Me.columnNUMERO_COMPROBANTE = MyBase.Columns("NUMERO_COMPROBANTE")
            Me.columnIMPORTE_NETO_GRAVADO = MyBase.Columns("IMPORTE_NETO_GRAVADO")
            Me.columnIMPUESTO_LIQUIDADO = MyBase.Columns("IMPUESTO_LIQUIDADO")
            Me.columnCODIGO_ALICUOTA_IVA = MyBase.Columns("CODIGO_ALICUOTA_IVA")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
        End Sub

        Private Sub InitClass()
            Me.columnTIPO_REGISTRO = New Global.System.Data.DataColumn("TIPO_REGISTRO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_REGISTRO)
            Me.columnTIPO_COMPROBANTE_GT = New Global.System.Data.DataColumn("TIPO_COMPROBANTE_GT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_COMPROBANTE_GT)
            Me.columnCODIGO_COMPROBANTE_AFIP = New Global.System.Data.DataColumn("CODIGO_COMPROBANTE_AFIP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_COMPROBANTE_AFIP)
            Me.columnPUNTO_VENTA = New Global.System.Data.DataColumn("PUNTO_VENTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPUNTO_VENTA)
            Me.columnNUMERO_COMPROBANTE = New Global.System.Data.DataColumn("NUMERO_COMPROBANTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_COMPROBANTE)
            Me.columnIMPORTE_NETO_GRAVADO = New Global.System.Data.DataColumn("IMPORTE_NETO_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_NETO_GRAVADO)
            Me.columnIMPUESTO_LIQUIDADO = New Global.System.Data.DataColumn("IMPUESTO_LIQUIDADO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPUESTO_LIQUIDADO)
            Me.columnCODIGO_ALICUOTA_IVA = New Global.System.Data.DataColumn("CODIGO_ALICUOTA_IVA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_ALICUOTA_IVA)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REGINFO_CV_VENTAS_ALICUOTASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REGINFO_CV_VENTAS_ALICUOTASRow)
        End Function
    End Class

    Partial Public Class REGINFO_CV_VENTAS_ALICUOTASRow
        Inherits Global.System.Data.DataRow
        Private tableREGINFO_CV_VENTAS_ALICUOTAS As REGINFO_CV_VENTAS_ALICUOTASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREGINFO_CV_VENTAS_ALICUOTAS = CType(Me.Table, REGINFO_CV_VENTAS_ALICUOTASDataTable)
        End Sub

        Public Property TIPO_REGISTRO() As String
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_ALICUOTAS.TIPO_REGISTROColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_REGISTRO' de la tabla 'REGINFO_CV_VENTAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGINFO_CV_VENTAS_ALICUOTAS.TIPO_REGISTROColumn) = value
            End Set
        End Property

        Public Property TIPO_COMPROBANTE_GT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_ALICUOTAS.TIPO_COMPROBANTE_GTColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_COMPROBANTE_GT' de la tabla 'REGINFO_CV_VENTAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_VENTAS_ALICUOTAS.TIPO_COMPROBANTE_GTColumn) = value
            End Set
        End Property

        Public Property CODIGO_COMPROBANTE_AFIP() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_ALICUOTAS.CODIGO_COMPROBANTE_AFIPColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_COMPROBANTE_AFIP' de la tabla 'REGINFO_CV_VENTAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_VENTAS_ALICUOTAS.CODIGO_COMPROBANTE_AFIPColumn) = value
            End Set
        End Property

        Public Property PUNTO_VENTA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_ALICUOTAS.PUNTO_VENTAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PUNTO_VENTA' de la tabla 'REGINFO_CV_VENTAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_VENTAS_ALICUOTAS.PUNTO_VENTAColumn) = value
            End Set
        End Property

        Public Property NUMERO_COMPROBANTE() As String
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_ALICUOTAS.NUMERO_COMPROBANTEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_COMPROBANTE' de la tabla 'REGINFO_CV_VENTAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGINFO_CV_VENTAS_ALICUOTAS.NUMERO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_NETO_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_ALICUOTAS.IMPORTE_NETO_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_NETO_GRAVADO' de la tabla 'REGINFO_CV_VENTAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_VENTAS_ALICUOTAS.IMPORTE_NETO_GRAVADOColumn) = value
            End Set
        End Property

        Public Property IMPUESTO_LIQUIDADO() As String
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_ALICUOTAS.IMPUESTO_LIQUIDADOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPUESTO_LIQUIDADO' de la tabla 'REGINFO_CV_VENTAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGINFO_CV_VENTAS_ALICUOTAS.IMPUESTO_LIQUIDADOColumn) = value
            End Set
        End Property

        Public Property CODIGO_ALICUOTA_IVA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_ALICUOTAS.CODIGO_ALICUOTA_IVAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_ALICUOTA_IVA' de la tabla 'REGINFO_CV_VENTAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_VENTAS_ALICUOTAS.CODIGO_ALICUOTA_IVAColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_VENTAS_ALICUOTAS.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'REGINFO_CV_VENTAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableREGINFO_CV_VENTAS_ALICUOTAS.RENGLONColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class IVAS_OPERACIONDataTable
        Inherits Global.System.Data.TypedTableBase(Of IVAS_OPERACIONRow)
        Private columnTIPO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "IVAS_OPERACION"
            Me.InitClass()
        End Sub

        Public ReadOnly Property TIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As IVAS_OPERACIONRow
            Get
                Return CType(Me.Rows(index), IVAS_OPERACIONRow)
            End Get
        End Property

        Public Sub AddIVAS_OPERACIONRow(ByVal row As IVAS_OPERACIONRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewIVAS_OPERACIONRow() As IVAS_OPERACIONRow
            Return CType(Me.NewRow(), IVAS_OPERACIONRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IVAS_OPERACIONDataTable = CType(MyBase.Clone(), IVAS_OPERACIONDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IVAS_OPERACIONDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnTIPO = MyBase.Columns("TIPO")
        End Sub

        Private Sub InitClass()
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IVAS_OPERACIONRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IVAS_OPERACIONRow)
        End Function
    End Class

    Partial Public Class IVAS_OPERACIONRow
        Inherits Global.System.Data.DataRow
        Private tableIVAS_OPERACION As IVAS_OPERACIONDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIVAS_OPERACION = CType(Me.Table, IVAS_OPERACIONDataTable)
        End Sub

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableIVAS_OPERACION.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'IVAS_OPERACION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableIVAS_OPERACION.TIPOColumn) = value
            End Set
        End Property
    End Class
End Class
