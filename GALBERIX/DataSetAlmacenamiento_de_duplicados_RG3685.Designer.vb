Partial Public Class DataSetAlmacenamiento_de_duplicados_RG3685
    Inherits Global.System.Data.DataSet

    Private tableCABECERAS As CABECERASDataTable
    Private tableDETALLE As DETALLEDataTable
    Private tableOTRAS_PERCEPCIONES As OTRAS_PERCEPCIONESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetAlmacenamiento_de_duplicados_RG3685"
        Me.tableCABECERAS = New CABECERASDataTable()
        MyBase.Tables.Add(Me.tableCABECERAS)
        Me.tableDETALLE = New DETALLEDataTable()
        MyBase.Tables.Add(Me.tableDETALLE)
        Me.tableOTRAS_PERCEPCIONES = New OTRAS_PERCEPCIONESDataTable()
        MyBase.Tables.Add(Me.tableOTRAS_PERCEPCIONES)
    End Sub

    Public ReadOnly Property CABECERAS() As CABECERASDataTable
        Get
            Return Me.tableCABECERAS
        End Get
    End Property

    Public ReadOnly Property DETALLE() As DETALLEDataTable
        Get
            Return Me.tableDETALLE
        End Get
    End Property

    Public ReadOnly Property OTRAS_PERCEPCIONES() As OTRAS_PERCEPCIONESDataTable
        Get
            Return Me.tableOTRAS_PERCEPCIONES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetAlmacenamiento_de_duplicados_RG3685 = CType(MyBase.Clone(), DataSetAlmacenamiento_de_duplicados_RG3685)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCABECERAS = CType(MyBase.Tables("CABECERAS"), CABECERASDataTable)
        If Me.tableCABECERAS IsNot Nothing Then Me.tableCABECERAS.InitVars()
        Me.tableDETALLE = CType(MyBase.Tables("DETALLE"), DETALLEDataTable)
        If Me.tableDETALLE IsNot Nothing Then Me.tableDETALLE.InitVars()
        Me.tableOTRAS_PERCEPCIONES = CType(MyBase.Tables("OTRAS_PERCEPCIONES"), OTRAS_PERCEPCIONESDataTable)
        If Me.tableOTRAS_PERCEPCIONES IsNot Nothing Then Me.tableOTRAS_PERCEPCIONES.InitVars()
    End Sub

    Partial Public Class CABECERASDataTable
        Inherits Global.System.Data.TypedTableBase(Of CABECERASRow)

        Private columnCANTIDAD_ALICUOTAS_IVA As Global.System.Data.DataColumn
        Private columnCANTIDAD_HOJAS As Global.System.Data.DataColumn
        Private columnCODIGO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnCODIGO_MONEDA As Global.System.Data.DataColumn
        Private columnCODIGO_OPERACION As Global.System.Data.DataColumn
        Private columnCONTROLADOR_FISCAL As Global.System.Data.DataColumn
        Private columnFECHA_ANULADO As Global.System.Data.DataColumn
        Private columnFECHA_COMPROBANTE As Global.System.Data.DataColumn
        Private columnFECHA_VENCIMIENTO_CAEI As Global.System.Data.DataColumn
        Private columnFILA As Global.System.Data.DataColumn
        Private columnIMPORTE_EXENTO As Global.System.Data.DataColumn
        Private columnIMPORTE_GRAVADO As Global.System.Data.DataColumn
        Private columnIMPORTE_IMPUESTOS_INTERNOS As Global.System.Data.DataColumn
        Private columnIMPORTE_IMPUESTO_LIQUIDADO As Global.System.Data.DataColumn
        Private columnIMPORTE_NO_GRAVADO As Global.System.Data.DataColumn
        Private columnIMPORTE_PERCEPCION_IMPUESTOS_MUNICIPALES As Global.System.Data.DataColumn
        Private columnIMPORTE_PERCEPCION_IMPUESTOS_NACIONALES As Global.System.Data.DataColumn
        Private columnIMPORTE_PERCEPCION_INGRESOS_BRUTOS As Global.System.Data.DataColumn
        Private columnIMPORTE_PERCEPCION_NO_CATEGORIZADOS As Global.System.Data.DataColumn
        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnIMPORTE_TRANSPORTE As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO_CAEI As Global.System.Data.DataColumn
        Private columnNUMERO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnNUMERO_COMPROBANTE_REGISTRADO As Global.System.Data.DataColumn
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnNUMERO_LOCAL As Global.System.Data.DataColumn
        Private columnOTROS_TRIBUTOS As Global.System.Data.DataColumn
        Private columnPUNTO_VENTA As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnTIPO_CAMBIO As Global.System.Data.DataColumn
        Private columnTIPO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnTIPO_RESPONSABLE As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "CABECERAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDAD_ALICUOTAS_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_ALICUOTAS_IVA
            End Get
        End Property

        Public ReadOnly Property CANTIDAD_HOJASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_HOJAS
            End Get
        End Property

        Public ReadOnly Property CODIGO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property CODIGO_MONEDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_MONEDA
            End Get
        End Property

        Public ReadOnly Property CODIGO_OPERACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_OPERACION
            End Get
        End Property

        Public ReadOnly Property CONTROLADOR_FISCALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONTROLADOR_FISCAL
            End Get
        End Property

        Public ReadOnly Property FECHA_ANULADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_ANULADO
            End Get
        End Property

        Public ReadOnly Property FECHA_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property FECHA_VENCIMIENTO_CAEIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_VENCIMIENTO_CAEI
            End Get
        End Property

        Public ReadOnly Property FILAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFILA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_EXENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_EXENTO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_GRAVADO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IMPUESTOS_INTERNOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IMPUESTOS_INTERNOS
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IMPUESTO_LIQUIDADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IMPUESTO_LIQUIDADO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_NO_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_NO_GRAVADO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PERCEPCION_IMPUESTOS_MUNICIPALESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PERCEPCION_IMPUESTOS_MUNICIPALES
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PERCEPCION_IMPUESTOS_NACIONALESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PERCEPCION_IMPUESTOS_NACIONALES
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PERCEPCION_INGRESOS_BRUTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PERCEPCION_INGRESOS_BRUTOS
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PERCEPCION_NO_CATEGORIZADOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PERCEPCION_NO_CATEGORIZADOS
            End Get
        End Property

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property IMPORTE_TRANSPORTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TRANSPORTE
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property

        Public ReadOnly Property NUMERO_CAEIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CAEI
            End Get
        End Property

        Public ReadOnly Property NUMERO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property NUMERO_COMPROBANTE_REGISTRADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_COMPROBANTE_REGISTRADO
            End Get
        End Property

        Public ReadOnly Property NUMERO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_LOCAL
            End Get
        End Property

        Public ReadOnly Property OTROS_TRIBUTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOTROS_TRIBUTOS
            End Get
        End Property

        Public ReadOnly Property PUNTO_VENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPUNTO_VENTA
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property TIPO_CAMBIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_CAMBIO
            End Get
        End Property

        Public ReadOnly Property TIPO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property TIPO_RESPONSABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_RESPONSABLE
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CABECERASRow
            Get
                Return CType(Me.Rows(index), CABECERASRow)
            End Get
        End Property

        Public Sub AddCABECERASRow(ByVal row As CABECERASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCABECERASRow() As CABECERASRow
            Return CType(Me.NewRow(), CABECERASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CABECERASDataTable = CType(MyBase.Clone(), CABECERASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CABECERASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD_ALICUOTAS_IVA = MyBase.Columns("CANTIDAD_ALICUOTAS_IVA")
            Me.columnCANTIDAD_HOJAS = MyBase.Columns("CANTIDAD_HOJAS")
            Me.columnCODIGO_DOCUMENTO = MyBase.Columns("CODIGO_DOCUMENTO")
            Me.columnCODIGO_MONEDA = MyBase.Columns("CODIGO_MONEDA")
            Me.columnCODIGO_OPERACION = MyBase.Columns("CODIGO_OPERACION")
            Me.columnCONTROLADOR_FISCAL = MyBase.Columns("CONTROLADOR_FISCAL")
            Me.columnFECHA_ANULADO = MyBase.Columns("FECHA_ANULADO")
            Me.columnFECHA_COMPROBANTE = MyBase.Columns("FECHA_COMPROBANTE")
            Me.columnFECHA_VENCIMIENTO_CAEI = MyBase.Columns("FECHA_VENCIMIENTO_CAEI")
            Me.columnFILA = MyBase.Columns("FILA")
            Me.columnIMPORTE_EXENTO = MyBase.Columns("IMPORTE_EXENTO")
            Me.columnIMPORTE_GRAVADO = MyBase.Columns("IMPORTE_GRAVADO")
            Me.columnIMPORTE_IMPUESTOS_INTERNOS = MyBase.Columns("IMPORTE_IMPUESTOS_INTERNOS")
            Me.columnIMPORTE_IMPUESTO_LIQUIDADO = MyBase.Columns("IMPORTE_IMPUESTO_LIQUIDADO")
            Me.columnIMPORTE_NO_GRAVADO = MyBase.Columns("IMPORTE_NO_GRAVADO")
            Me.columnIMPORTE_PERCEPCION_IMPUESTOS_MUNICIPALES = MyBase.Columns("IMPORTE_PERCEPCION_IMPUESTOS_MUNICIPALES")
            Me.columnIMPORTE_PERCEPCION_IMPUESTOS_NACIONALES = MyBase.Columns("IMPORTE_PERCEPCION_IMPUESTOS_NACIONALES")
            Me.columnIMPORTE_PERCEPCION_INGRESOS_BRUTOS = MyBase.Columns("IMPORTE_PERCEPCION_INGRESOS_BRUTOS")
            Me.columnIMPORTE_PERCEPCION_NO_CATEGORIZADOS = MyBase.Columns("IMPORTE_PERCEPCION_NO_CATEGORIZADOS")
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
            Me.columnIMPORTE_TRANSPORTE = MyBase.Columns("IMPORTE_TRANSPORTE")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO_CAEI = MyBase.Columns("NUMERO_CAEI")
            Me.columnNUMERO_COMPROBANTE = MyBase.Columns("NUMERO_COMPROBANTE")
            Me.columnNUMERO_COMPROBANTE_REGISTRADO = MyBase.Columns("NUMERO_COMPROBANTE_REGISTRADO")
            Me.columnNUMERO_DOCUMENTO = MyBase.Columns("NUMERO_DOCUMENTO")
            Me.columnNUMERO_LOCAL = MyBase.Columns("NUMERO_LOCAL")
            Me.columnOTROS_TRIBUTOS = MyBase.Columns("OTROS_TRIBUTOS")
            Me.columnPUNTO_VENTA = MyBase.Columns("PUNTO_VENTA")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnTIPO_CAMBIO = MyBase.Columns("TIPO_CAMBIO")
            Me.columnTIPO_COMPROBANTE = MyBase.Columns("TIPO_COMPROBANTE")
            Me.columnTIPO_RESPONSABLE = MyBase.Columns("TIPO_RESPONSABLE")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD_ALICUOTAS_IVA = New Global.System.Data.DataColumn("CANTIDAD_ALICUOTAS_IVA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_ALICUOTAS_IVA)
            Me.columnCANTIDAD_HOJAS = New Global.System.Data.DataColumn("CANTIDAD_HOJAS", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_HOJAS)
            Me.columnCODIGO_DOCUMENTO = New Global.System.Data.DataColumn("CODIGO_DOCUMENTO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_DOCUMENTO)
            Me.columnCODIGO_MONEDA = New Global.System.Data.DataColumn("CODIGO_MONEDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_MONEDA)
            Me.columnCODIGO_OPERACION = New Global.System.Data.DataColumn("CODIGO_OPERACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_OPERACION)
            Me.columnCONTROLADOR_FISCAL = New Global.System.Data.DataColumn("CONTROLADOR_FISCAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONTROLADOR_FISCAL)
            Me.columnFECHA_ANULADO = New Global.System.Data.DataColumn("FECHA_ANULADO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_ANULADO)
            Me.columnFECHA_COMPROBANTE = New Global.System.Data.DataColumn("FECHA_COMPROBANTE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_COMPROBANTE)
            Me.columnFECHA_VENCIMIENTO_CAEI = New Global.System.Data.DataColumn("FECHA_VENCIMIENTO_CAEI", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_VENCIMIENTO_CAEI)
            Me.columnFILA = New Global.System.Data.DataColumn("FILA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFILA)
            Me.columnIMPORTE_EXENTO = New Global.System.Data.DataColumn("IMPORTE_EXENTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_EXENTO)
            Me.columnIMPORTE_GRAVADO = New Global.System.Data.DataColumn("IMPORTE_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_GRAVADO)
            Me.columnIMPORTE_IMPUESTOS_INTERNOS = New Global.System.Data.DataColumn("IMPORTE_IMPUESTOS_INTERNOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IMPUESTOS_INTERNOS)
            Me.columnIMPORTE_IMPUESTO_LIQUIDADO = New Global.System.Data.DataColumn("IMPORTE_IMPUESTO_LIQUIDADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IMPUESTO_LIQUIDADO)
            Me.columnIMPORTE_NO_GRAVADO = New Global.System.Data.DataColumn("IMPORTE_NO_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_NO_GRAVADO)
            Me.columnIMPORTE_PERCEPCION_IMPUESTOS_MUNICIPALES = New Global.System.Data.DataColumn("IMPORTE_PERCEPCION_IMPUESTOS_MUNICIPALES", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_PERCEPCION_IMPUESTOS_MUNICIPALES)
            Me.columnIMPORTE_PERCEPCION_IMPUESTOS_NACIONALES = New Global.System.Data.DataColumn("IMPORTE_PERCEPCION_IMPUESTOS_NACIONALES", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_PERCEPCION_IMPUESTOS_NACIONALES)
            Me.columnIMPORTE_PERCEPCION_INGRESOS_BRUTOS = New Global.System.Data.DataColumn("IMPORTE_PERCEPCION_INGRESOS_BRUTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_PERCEPCION_INGRESOS_BRUTOS)
            Me.columnIMPORTE_PERCEPCION_NO_CATEGORIZADOS = New Global.System.Data.DataColumn("IMPORTE_PERCEPCION_NO_CATEGORIZADOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_PERCEPCION_NO_CATEGORIZADOS)
            Me.columnIMPORTE_TOTAL = New Global.System.Data.DataColumn("IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL)
            Me.columnIMPORTE_TRANSPORTE = New Global.System.Data.DataColumn("IMPORTE_TRANSPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TRANSPORTE)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO_CAEI = New Global.System.Data.DataColumn("NUMERO_CAEI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CAEI)
            Me.columnNUMERO_COMPROBANTE = New Global.System.Data.DataColumn("NUMERO_COMPROBANTE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_COMPROBANTE)
            Me.columnNUMERO_COMPROBANTE_REGISTRADO = New Global.System.Data.DataColumn("NUMERO_COMPROBANTE_REGISTRADO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_COMPROBANTE_REGISTRADO)
            Me.columnNUMERO_DOCUMENTO = New Global.System.Data.DataColumn("NUMERO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_DOCUMENTO)
            Me.columnNUMERO_LOCAL = New Global.System.Data.DataColumn("NUMERO_LOCAL", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL)
            Me.columnOTROS_TRIBUTOS = New Global.System.Data.DataColumn("OTROS_TRIBUTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOTROS_TRIBUTOS)
            Me.columnPUNTO_VENTA = New Global.System.Data.DataColumn("PUNTO_VENTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPUNTO_VENTA)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnTIPO_CAMBIO = New Global.System.Data.DataColumn("TIPO_CAMBIO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_CAMBIO)
            Me.columnTIPO_COMPROBANTE = New Global.System.Data.DataColumn("TIPO_COMPROBANTE", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_COMPROBANTE)
            Me.columnTIPO_RESPONSABLE = New Global.System.Data.DataColumn("TIPO_RESPONSABLE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_RESPONSABLE)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CABECERASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CABECERASRow)
        End Function
    End Class

    Partial Public Class CABECERASRow
        Inherits Global.System.Data.DataRow

        Private tableCABECERAS As CABECERASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCABECERAS = CType(Me.Table, CABECERASDataTable)
        End Sub

        Public Property CANTIDAD_ALICUOTAS_IVA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.CANTIDAD_ALICUOTAS_IVAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_ALICUOTAS_IVA' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCABECERAS.CANTIDAD_ALICUOTAS_IVAColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_HOJAS() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.CANTIDAD_HOJASColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_HOJAS' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCABECERAS.CANTIDAD_HOJASColumn) = value
            End Set
        End Property

        Public Property CODIGO_DOCUMENTO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.CODIGO_DOCUMENTOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_DOCUMENTO' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCABECERAS.CODIGO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property CODIGO_MONEDA() As String
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.CODIGO_MONEDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_MONEDA' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCABECERAS.CODIGO_MONEDAColumn) = value
            End Set
        End Property

        Public Property CODIGO_OPERACION() As String
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.CODIGO_OPERACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_OPERACION' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCABECERAS.CODIGO_OPERACIONColumn) = value
            End Set
        End Property

        Public Property CONTROLADOR_FISCAL() As String
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.CONTROLADOR_FISCALColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CONTROLADOR_FISCAL' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCABECERAS.CONTROLADOR_FISCALColumn) = value
            End Set
        End Property

        Public Property FECHA_ANULADO() As Date
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.FECHA_ANULADOColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_ANULADO' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCABECERAS.FECHA_ANULADOColumn) = value
            End Set
        End Property

        Public Property FECHA_COMPROBANTE() As Date
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.FECHA_COMPROBANTEColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_COMPROBANTE' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCABECERAS.FECHA_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property FECHA_VENCIMIENTO_CAEI() As Date
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.FECHA_VENCIMIENTO_CAEIColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_VENCIMIENTO_CAEI' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCABECERAS.FECHA_VENCIMIENTO_CAEIColumn) = value
            End Set
        End Property

        Public Property FILA() As String
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.FILAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FILA' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCABECERAS.FILAColumn) = value
            End Set
        End Property

        Public Property IMPORTE_EXENTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.IMPORTE_EXENTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_EXENTO' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCABECERAS.IMPORTE_EXENTOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.IMPORTE_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_GRAVADO' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCABECERAS.IMPORTE_GRAVADOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_IMPUESTOS_INTERNOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.IMPORTE_IMPUESTOS_INTERNOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IMPUESTOS_INTERNOS' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCABECERAS.IMPORTE_IMPUESTOS_INTERNOSColumn) = value
            End Set
        End Property

        Public Property IMPORTE_IMPUESTO_LIQUIDADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.IMPORTE_IMPUESTO_LIQUIDADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IMPUESTO_LIQUIDADO' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCABECERAS.IMPORTE_IMPUESTO_LIQUIDADOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_NO_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.IMPORTE_NO_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_NO_GRAVADO' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCABECERAS.IMPORTE_NO_GRAVADOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_PERCEPCION_IMPUESTOS_MUNICIPALES() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.IMPORTE_PERCEPCION_IMPUESTOS_MUNICIPALESColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PERCEPCION_IMPUESTOS_MUNICIPALES' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCABECERAS.IMPORTE_PERCEPCION_IMPUESTOS_MUNICIPALESColumn) = value
            End Set
        End Property

        Public Property IMPORTE_PERCEPCION_IMPUESTOS_NACIONALES() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.IMPORTE_PERCEPCION_IMPUESTOS_NACIONALESColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PERCEPCION_IMPUESTOS_NACIONALES' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCABECERAS.IMPORTE_PERCEPCION_IMPUESTOS_NACIONALESColumn) = value
            End Set
        End Property

        Public Property IMPORTE_PERCEPCION_INGRESOS_BRUTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.IMPORTE_PERCEPCION_INGRESOS_BRUTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PERCEPCION_INGRESOS_BRUTOS' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCABECERAS.IMPORTE_PERCEPCION_INGRESOS_BRUTOSColumn) = value
            End Set
        End Property

        Public Property IMPORTE_PERCEPCION_NO_CATEGORIZADOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.IMPORTE_PERCEPCION_NO_CATEGORIZADOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PERCEPCION_NO_CATEGORIZADOS' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCABECERAS.IMPORTE_PERCEPCION_NO_CATEGORIZADOSColumn) = value
            End Set
        End Property

        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCABECERAS.IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property IMPORTE_TRANSPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.IMPORTE_TRANSPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TRANSPORTE' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCABECERAS.IMPORTE_TRANSPORTEColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCABECERAS.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO_CAEI() As String
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.NUMERO_CAEIColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CAEI' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCABECERAS.NUMERO_CAEIColumn) = value
            End Set
        End Property

        Public Property NUMERO_COMPROBANTE() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.NUMERO_COMPROBANTEColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_COMPROBANTE' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCABECERAS.NUMERO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property NUMERO_COMPROBANTE_REGISTRADO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.NUMERO_COMPROBANTE_REGISTRADOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_COMPROBANTE_REGISTRADO' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCABECERAS.NUMERO_COMPROBANTE_REGISTRADOColumn) = value
            End Set
        End Property

        Public Property NUMERO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.NUMERO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DOCUMENTO' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCABECERAS.NUMERO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property NUMERO_LOCAL() As Byte
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.NUMERO_LOCALColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableCABECERAS.NUMERO_LOCALColumn) = value
            End Set
        End Property

        Public Property OTROS_TRIBUTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.OTROS_TRIBUTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'OTROS_TRIBUTOS' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCABECERAS.OTROS_TRIBUTOSColumn) = value
            End Set
        End Property

        Public Property PUNTO_VENTA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.PUNTO_VENTAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PUNTO_VENTA' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCABECERAS.PUNTO_VENTAColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCABECERAS.REGISTROColumn) = value
            End Set
        End Property

        Public Property TIPO_CAMBIO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.TIPO_CAMBIOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CAMBIO' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCABECERAS.TIPO_CAMBIOColumn) = value
            End Set
        End Property

        Public Property TIPO_COMPROBANTE() As Short
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.TIPO_COMPROBANTEColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_COMPROBANTE' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCABECERAS.TIPO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property TIPO_RESPONSABLE() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCABECERAS.TIPO_RESPONSABLEColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_RESPONSABLE' de la tabla 'CABECERAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCABECERAS.TIPO_RESPONSABLEColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class DETALLEDataTable
        Inherits Global.System.Data.TypedTableBase(Of DETALLERow)

        Private columnALICUOTA_IVA As Global.System.Data.DataColumn
        Private columnANULADO As Global.System.Data.DataColumn
        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnCONTROLADOR_FISCAL As Global.System.Data.DataColumn
        Private columnDISENIO_LIBRE As Global.System.Data.DataColumn
        Private columnFECHA_COMPROBANTE As Global.System.Data.DataColumn
        Private columnIMPORTE_AJUSTE As Global.System.Data.DataColumn
        Private columnIMPORTE_BONIFICACION As Global.System.Data.DataColumn
        Private columnNUMERO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnNUMERO_COMPROBANTE_REGISTRADO As Global.System.Data.DataColumn
        Private columnPRECIO_UNITARIO As Global.System.Data.DataColumn
        Private columnPUNTO_VENTA As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnSUBTOTAL As Global.System.Data.DataColumn
        Private columnTIPO_ALICUOTA_IVA As Global.System.Data.DataColumn
        Private columnTIPO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "DETALLE"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ALICUOTA_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALICUOTA_IVA
            End Get
        End Property

        Public ReadOnly Property ANULADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnANULADO
            End Get
        End Property

        Public ReadOnly Property CANTIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD
            End Get
        End Property

        Public ReadOnly Property CONTROLADOR_FISCALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCONTROLADOR_FISCAL
            End Get
        End Property

        Public ReadOnly Property DISENIO_LIBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDISENIO_LIBRE
            End Get
        End Property

        Public ReadOnly Property FECHA_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_AJUSTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_AJUSTE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_BONIFICACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_BONIFICACION
            End Get
        End Property

        Public ReadOnly Property NUMERO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property NUMERO_COMPROBANTE_REGISTRADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_COMPROBANTE_REGISTRADO
            End Get
        End Property

        Public ReadOnly Property PRECIO_UNITARIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO_UNITARIO
            End Get
        End Property

        Public ReadOnly Property PUNTO_VENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPUNTO_VENTA
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property SUBTOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUBTOTAL
            End Get
        End Property

        Public ReadOnly Property TIPO_ALICUOTA_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_ALICUOTA_IVA
            End Get
        End Property

        Public ReadOnly Property TIPO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_COMPROBANTE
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As DETALLERow
            Get
                Return CType(Me.Rows(index), DETALLERow)
            End Get
        End Property

        Public Sub AddDETALLERow(ByVal row As DETALLERow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewDETALLERow() As DETALLERow
            Return CType(Me.NewRow(), DETALLERow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DETALLEDataTable = CType(MyBase.Clone(), DETALLEDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DETALLEDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALICUOTA_IVA = MyBase.Columns("ALICUOTA_IVA")
            Me.columnANULADO = MyBase.Columns("ANULADO")
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnCONTROLADOR_FISCAL = MyBase.Columns("CONTROLADOR_FISCAL")
            Me.columnDISENIO_LIBRE = MyBase.Columns("DISENIO_LIBRE")
            Me.columnFECHA_COMPROBANTE = MyBase.Columns("FECHA_COMPROBANTE")
            Me.columnIMPORTE_AJUSTE = MyBase.Columns("IMPORTE_AJUSTE")
            Me.columnIMPORTE_BONIFICACION = MyBase.Columns("IMPORTE_BONIFICACION")
            Me.columnNUMERO_COMPROBANTE = MyBase.Columns("NUMERO_COMPROBANTE")
            Me.columnNUMERO_COMPROBANTE_REGISTRADO = MyBase.Columns("NUMERO_COMPROBANTE_REGISTRADO")
            Me.columnPRECIO_UNITARIO = MyBase.Columns("PRECIO_UNITARIO")
            Me.columnPUNTO_VENTA = MyBase.Columns("PUNTO_VENTA")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnSUBTOTAL = MyBase.Columns("SUBTOTAL")
            Me.columnTIPO_ALICUOTA_IVA = MyBase.Columns("TIPO_ALICUOTA_IVA")
            Me.columnTIPO_COMPROBANTE = MyBase.Columns("TIPO_COMPROBANTE")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Private Sub InitClass()
            Me.columnALICUOTA_IVA = New Global.System.Data.DataColumn("ALICUOTA_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALICUOTA_IVA)
            Me.columnANULADO = New Global.System.Data.DataColumn("ANULADO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnANULADO)
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnCONTROLADOR_FISCAL = New Global.System.Data.DataColumn("CONTROLADOR_FISCAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONTROLADOR_FISCAL)
            Me.columnDISENIO_LIBRE = New Global.System.Data.DataColumn("DISENIO_LIBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDISENIO_LIBRE)
            Me.columnFECHA_COMPROBANTE = New Global.System.Data.DataColumn("FECHA_COMPROBANTE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_COMPROBANTE)
            Me.columnIMPORTE_AJUSTE = New Global.System.Data.DataColumn("IMPORTE_AJUSTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_AJUSTE)
            Me.columnIMPORTE_BONIFICACION = New Global.System.Data.DataColumn("IMPORTE_BONIFICACION", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_BONIFICACION)
            Me.columnNUMERO_COMPROBANTE = New Global.System.Data.DataColumn("NUMERO_COMPROBANTE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_COMPROBANTE)
            Me.columnNUMERO_COMPROBANTE_REGISTRADO = New Global.System.Data.DataColumn("NUMERO_COMPROBANTE_REGISTRADO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_COMPROBANTE_REGISTRADO)
            Me.columnPRECIO_UNITARIO = New Global.System.Data.DataColumn("PRECIO_UNITARIO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO_UNITARIO)
            Me.columnPUNTO_VENTA = New Global.System.Data.DataColumn("PUNTO_VENTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPUNTO_VENTA)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnSUBTOTAL = New Global.System.Data.DataColumn("SUBTOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUBTOTAL)
            Me.columnTIPO_ALICUOTA_IVA = New Global.System.Data.DataColumn("TIPO_ALICUOTA_IVA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_ALICUOTA_IVA)
            Me.columnTIPO_COMPROBANTE = New Global.System.Data.DataColumn("TIPO_COMPROBANTE", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_COMPROBANTE)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DETALLERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DETALLERow)
        End Function
    End Class

    Partial Public Class DETALLERow
        Inherits Global.System.Data.DataRow

        Private tableDETALLE As DETALLEDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDETALLE = CType(Me.Table, DETALLEDataTable)
        End Sub

        Public Property ALICUOTA_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDETALLE.ALICUOTA_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ALICUOTA_IVA' de la tabla 'DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDETALLE.ALICUOTA_IVAColumn) = value
            End Set
        End Property

        Public Property ANULADO() As String
            Get
                Try
                    Return CType(Me(Me.tableDETALLE.ANULADOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ANULADO' de la tabla 'DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDETALLE.ANULADOColumn) = value
            End Set
        End Property

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDETALLE.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDETALLE.CANTIDADColumn) = value
            End Set
        End Property

        Public Property CONTROLADOR_FISCAL() As String
            Get
                Try
                    Return CType(Me(Me.tableDETALLE.CONTROLADOR_FISCALColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CONTROLADOR_FISCAL' de la tabla 'DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDETALLE.CONTROLADOR_FISCALColumn) = value
            End Set
        End Property

        Public Property DISENIO_LIBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableDETALLE.DISENIO_LIBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DISENIO_LIBRE' de la tabla 'DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDETALLE.DISENIO_LIBREColumn) = value
            End Set
        End Property

        Public Property FECHA_COMPROBANTE() As Date
            Get
                Try
                    Return CType(Me(Me.tableDETALLE.FECHA_COMPROBANTEColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_COMPROBANTE' de la tabla 'DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDETALLE.FECHA_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_AJUSTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDETALLE.IMPORTE_AJUSTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_AJUSTE' de la tabla 'DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDETALLE.IMPORTE_AJUSTEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_BONIFICACION() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDETALLE.IMPORTE_BONIFICACIONColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_BONIFICACION' de la tabla 'DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDETALLE.IMPORTE_BONIFICACIONColumn) = value
            End Set
        End Property

        Public Property NUMERO_COMPROBANTE() As Integer
            Get
                Try
                    Return CType(Me(Me.tableDETALLE.NUMERO_COMPROBANTEColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_COMPROBANTE' de la tabla 'DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDETALLE.NUMERO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property NUMERO_COMPROBANTE_REGISTRADO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableDETALLE.NUMERO_COMPROBANTE_REGISTRADOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_COMPROBANTE_REGISTRADO' de la tabla 'DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDETALLE.NUMERO_COMPROBANTE_REGISTRADOColumn) = value
            End Set
        End Property

        Public Property PRECIO_UNITARIO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDETALLE.PRECIO_UNITARIOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO_UNITARIO' de la tabla 'DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDETALLE.PRECIO_UNITARIOColumn) = value
            End Set
        End Property

        Public Property PUNTO_VENTA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableDETALLE.PUNTO_VENTAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PUNTO_VENTA' de la tabla 'DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDETALLE.PUNTO_VENTAColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableDETALLE.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDETALLE.REGISTROColumn) = value
            End Set
        End Property

        Public Property SUBTOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDETALLE.SUBTOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUBTOTAL' de la tabla 'DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDETALLE.SUBTOTALColumn) = value
            End Set
        End Property

        Public Property TIPO_ALICUOTA_IVA() As String
            Get
                Try
                    Return CType(Me(Me.tableDETALLE.TIPO_ALICUOTA_IVAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_ALICUOTA_IVA' de la tabla 'DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDETALLE.TIPO_ALICUOTA_IVAColumn) = value
            End Set
        End Property

        Public Property TIPO_COMPROBANTE() As Short
            Get
                Try
                    Return CType(Me(Me.tableDETALLE.TIPO_COMPROBANTEColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_COMPROBANTE' de la tabla 'DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableDETALLE.TIPO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableDETALLE.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDETALLE.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class OTRAS_PERCEPCIONESDataTable
        Inherits Global.System.Data.TypedTableBase(Of OTRAS_PERCEPCIONESRow)

        Private columnCODIGO_JURISDICCION_INGRESOS_BRUTOS As Global.System.Data.DataColumn
        Private columnFECHA_COMPROBANTE As Global.System.Data.DataColumn
        Private columnIMPORTE_PERCEPCION_INGRESOS_BRUTOS As Global.System.Data.DataColumn
        Private columnIMPORTE_PERCEPCION_MUNICIPAL As Global.System.Data.DataColumn
        Private columnJURISDICCION_PERCEPCION_MUNICIPAL As Global.System.Data.DataColumn
        Private columnNUMERO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnPUNTO_VENTA As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnTIPO_COMPROBANTE As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "OTRAS_PERCEPCIONES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGO_JURISDICCION_INGRESOS_BRUTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_JURISDICCION_INGRESOS_BRUTOS
            End Get
        End Property

        Public ReadOnly Property FECHA_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PERCEPCION_INGRESOS_BRUTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PERCEPCION_INGRESOS_BRUTOS
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PERCEPCION_MUNICIPALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PERCEPCION_MUNICIPAL
            End Get
        End Property

        Public ReadOnly Property JURISDICCION_PERCEPCION_MUNICIPALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJURISDICCION_PERCEPCION_MUNICIPAL
            End Get
        End Property

        Public ReadOnly Property NUMERO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property PUNTO_VENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPUNTO_VENTA
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property TIPO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As OTRAS_PERCEPCIONESRow
            Get
                Return CType(Me.Rows(index), OTRAS_PERCEPCIONESRow)
            End Get
        End Property

        Public Sub AddOTRAS_PERCEPCIONESRow(ByVal row As OTRAS_PERCEPCIONESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewOTRAS_PERCEPCIONESRow() As OTRAS_PERCEPCIONESRow
            Return CType(Me.NewRow(), OTRAS_PERCEPCIONESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As OTRAS_PERCEPCIONESDataTable = CType(MyBase.Clone(), OTRAS_PERCEPCIONESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New OTRAS_PERCEPCIONESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO_JURISDICCION_INGRESOS_BRUTOS = MyBase.Columns("CODIGO_JURISDICCION_INGRESOS_BRUTOS")
            Me.columnFECHA_COMPROBANTE = MyBase.Columns("FECHA_COMPROBANTE")
            Me.columnIMPORTE_PERCEPCION_INGRESOS_BRUTOS = MyBase.Columns("IMPORTE_PERCEPCION_INGRESOS_BRUTOS")
            Me.columnIMPORTE_PERCEPCION_MUNICIPAL = MyBase.Columns("IMPORTE_PERCEPCION_MUNICIPAL")
            Me.columnJURISDICCION_PERCEPCION_MUNICIPAL = MyBase.Columns("JURISDICCION_PERCEPCION_MUNICIPAL")
            Me.columnNUMERO_COMPROBANTE = MyBase.Columns("NUMERO_COMPROBANTE")
            Me.columnPUNTO_VENTA = MyBase.Columns("PUNTO_VENTA")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnTIPO_COMPROBANTE = MyBase.Columns("TIPO_COMPROBANTE")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO_JURISDICCION_INGRESOS_BRUTOS = New Global.System.Data.DataColumn("CODIGO_JURISDICCION_INGRESOS_BRUTOS", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_JURISDICCION_INGRESOS_BRUTOS)
            Me.columnFECHA_COMPROBANTE = New Global.System.Data.DataColumn("FECHA_COMPROBANTE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_COMPROBANTE)
            Me.columnIMPORTE_PERCEPCION_INGRESOS_BRUTOS = New Global.System.Data.DataColumn("IMPORTE_PERCEPCION_INGRESOS_BRUTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_PERCEPCION_INGRESOS_BRUTOS)
            Me.columnIMPORTE_PERCEPCION_MUNICIPAL = New Global.System.Data.DataColumn("IMPORTE_PERCEPCION_MUNICIPAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_PERCEPCION_MUNICIPAL)
            Me.columnJURISDICCION_PERCEPCION_MUNICIPAL = New Global.System.Data.DataColumn("JURISDICCION_PERCEPCION_MUNICIPAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJURISDICCION_PERCEPCION_MUNICIPAL)
            Me.columnNUMERO_COMPROBANTE = New Global.System.Data.DataColumn("NUMERO_COMPROBANTE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_COMPROBANTE)
            Me.columnPUNTO_VENTA = New Global.System.Data.DataColumn("PUNTO_VENTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPUNTO_VENTA)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnTIPO_COMPROBANTE = New Global.System.Data.DataColumn("TIPO_COMPROBANTE", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_COMPROBANTE)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New OTRAS_PERCEPCIONESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(OTRAS_PERCEPCIONESRow)
        End Function
    End Class

    Partial Public Class OTRAS_PERCEPCIONESRow
        Inherits Global.System.Data.DataRow

        Private tableOTRAS_PERCEPCIONES As OTRAS_PERCEPCIONESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOTRAS_PERCEPCIONES = CType(Me.Table, OTRAS_PERCEPCIONESDataTable)
        End Sub

        Public Property CODIGO_JURISDICCION_INGRESOS_BRUTOS() As Integer
            Get
                Try
                    Return CType(Me(Me.tableOTRAS_PERCEPCIONES.CODIGO_JURISDICCION_INGRESOS_BRUTOSColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_JURISDICCION_INGRESOS_BRUTOS' de la tabla 'OTRAS_PERCEPCIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableOTRAS_PERCEPCIONES.CODIGO_JURISDICCION_INGRESOS_BRUTOSColumn) = value
            End Set
        End Property

        Public Property FECHA_COMPROBANTE() As Date
            Get
                Try
                    Return CType(Me(Me.tableOTRAS_PERCEPCIONES.FECHA_COMPROBANTEColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_COMPROBANTE' de la tabla 'OTRAS_PERCEPCIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOTRAS_PERCEPCIONES.FECHA_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_PERCEPCION_INGRESOS_BRUTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableOTRAS_PERCEPCIONES.IMPORTE_PERCEPCION_INGRESOS_BRUTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PERCEPCION_INGRESOS_BRUTOS' de la tabla 'OTRAS_PERCEPCIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableOTRAS_PERCEPCIONES.IMPORTE_PERCEPCION_INGRESOS_BRUTOSColumn) = value
            End Set
        End Property

        Public Property IMPORTE_PERCEPCION_MUNICIPAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableOTRAS_PERCEPCIONES.IMPORTE_PERCEPCION_MUNICIPALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PERCEPCION_MUNICIPAL' de la tabla 'OTRAS_PERCEPCIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableOTRAS_PERCEPCIONES.IMPORTE_PERCEPCION_MUNICIPALColumn) = value
            End Set
        End Property

        Public Property JURISDICCION_PERCEPCION_MUNICIPAL() As String
            Get
                Try
                    Return CType(Me(Me.tableOTRAS_PERCEPCIONES.JURISDICCION_PERCEPCION_MUNICIPALColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'JURISDICCION_PERCEPCION_MUNICIPAL' de la tabla 'OTRAS_PERCEPCIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOTRAS_PERCEPCIONES.JURISDICCION_PERCEPCION_MUNICIPALColumn) = value
            End Set
        End Property

        Public Property NUMERO_COMPROBANTE() As Integer
            Get
                Try
                    Return CType(Me(Me.tableOTRAS_PERCEPCIONES.NUMERO_COMPROBANTEColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_COMPROBANTE' de la tabla 'OTRAS_PERCEPCIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableOTRAS_PERCEPCIONES.NUMERO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property PUNTO_VENTA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableOTRAS_PERCEPCIONES.PUNTO_VENTAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PUNTO_VENTA' de la tabla 'OTRAS_PERCEPCIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableOTRAS_PERCEPCIONES.PUNTO_VENTAColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableOTRAS_PERCEPCIONES.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'OTRAS_PERCEPCIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableOTRAS_PERCEPCIONES.REGISTROColumn) = value
            End Set
        End Property

        Public Property TIPO_COMPROBANTE() As Short
            Get
                Try
                    Return CType(Me(Me.tableOTRAS_PERCEPCIONES.TIPO_COMPROBANTEColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_COMPROBANTE' de la tabla 'OTRAS_PERCEPCIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableOTRAS_PERCEPCIONES.TIPO_COMPROBANTEColumn) = value
            End Set
        End Property
    End Class
End Class
