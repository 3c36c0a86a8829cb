Partial Public Class DataSetREGINFO_COMPRAS_3685
    Inherits Global.System.Data.DataSet

    Private tableIVAS_OPERACION As IVAS_OPERACIONDataTable
    Private tableREGINFO_CV_COMPRAS_ALICUOTAS As REGINFO_CV_COMPRAS_ALICUOTASDataTable
    Private tableREGINFO_CV_COMPRAS_CBTE As REGINFO_CV_COMPRAS_CBTEDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetREGINFO_COMPRAS_3685"
        Me.tableIVAS_OPERACION = New IVAS_OPERACIONDataTable()
        MyBase.Tables.Add(Me.tableIVAS_OPERACION)
        Me.tableREGINFO_CV_COMPRAS_ALICUOTAS = New REGINFO_CV_COMPRAS_ALICUOTASDataTable()
        MyBase.Tables.Add(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS)
        Me.tableREGINFO_CV_COMPRAS_CBTE = New REGINFO_CV_COMPRAS_CBTEDataTable()
        MyBase.Tables.Add(Me.tableREGINFO_CV_COMPRAS_CBTE)
    End Sub

    Public ReadOnly Property IVAS_OPERACION() As IVAS_OPERACIONDataTable
        Get
            Return Me.tableIVAS_OPERACION
        End Get
    End Property

    Public ReadOnly Property REGINFO_CV_COMPRAS_ALICUOTAS() As REGINFO_CV_COMPRAS_ALICUOTASDataTable
        Get
            Return Me.tableREGINFO_CV_COMPRAS_ALICUOTAS
        End Get
    End Property

    Public ReadOnly Property REGINFO_CV_COMPRAS_CBTE() As REGINFO_CV_COMPRAS_CBTEDataTable
        Get
            Return Me.tableREGINFO_CV_COMPRAS_CBTE
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetREGINFO_COMPRAS_3685 = CType(MyBase.Clone(), DataSetREGINFO_COMPRAS_3685)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableIVAS_OPERACION = CType(MyBase.Tables("IVAS_OPERACION"), IVAS_OPERACIONDataTable)
        If Me.tableIVAS_OPERACION IsNot Nothing Then Me.tableIVAS_OPERACION.InitVars()
        Me.tableREGINFO_CV_COMPRAS_ALICUOTAS = CType(MyBase.Tables("REGINFO_CV_COMPRAS_ALICUOTAS"), REGINFO_CV_COMPRAS_ALICUOTASDataTable)
        If Me.tableREGINFO_CV_COMPRAS_ALICUOTAS IsNot Nothing Then Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.InitVars()
        Me.tableREGINFO_CV_COMPRAS_CBTE = CType(MyBase.Tables("REGINFO_CV_COMPRAS_CBTE"), REGINFO_CV_COMPRAS_CBTEDataTable)
        If Me.tableREGINFO_CV_COMPRAS_CBTE IsNot Nothing Then Me.tableREGINFO_CV_COMPRAS_CBTE.InitVars()
    End Sub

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

    Partial Public Class REGINFO_CV_COMPRAS_ALICUOTASDataTable
        Inherits Global.System.Data.TypedTableBase(Of REGINFO_CV_COMPRAS_ALICUOTASRow)

        Private columnCODIGO_ALICUOTA_IVA As Global.System.Data.DataColumn
        Private columnCODIGO_COMPROBANTE_AFIP As Global.System.Data.DataColumn
        Private columnCODIGO_DOCUMENTO_AFIP As Global.System.Data.DataColumn
        Private columnIMPORTE_NETO_GRAVADO As Global.System.Data.DataColumn
        Private columnIMPUESTO_LIQUIDADO As Global.System.Data.DataColumn
        Private columnNUMERO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnNUMERO_DOCUMENTO_VENDEDOR As Global.System.Data.DataColumn
        Private columnPUNTO_VENTA As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnTIPO_COMPROBANTE_GT As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "REGINFO_CV_COMPRAS_ALICUOTAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGO_ALICUOTA_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_ALICUOTA_IVA
            End Get
        End Property

        Public ReadOnly Property CODIGO_COMPROBANTE_AFIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_COMPROBANTE_AFIP
            End Get
        End Property

        Public ReadOnly Property CODIGO_DOCUMENTO_AFIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_DOCUMENTO_AFIP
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

        Public ReadOnly Property NUMERO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property NUMERO_DOCUMENTO_VENDEDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_DOCUMENTO_VENDEDOR
            End Get
        End Property

        Public ReadOnly Property PUNTO_VENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPUNTO_VENTA
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
            End Get
        End Property

        Public ReadOnly Property TIPO_COMPROBANTE_GTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_COMPROBANTE_GT
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As REGINFO_CV_COMPRAS_ALICUOTASRow
            Get
                Return CType(Me.Rows(index), REGINFO_CV_COMPRAS_ALICUOTASRow)
            End Get
        End Property

        Public Sub AddREGINFO_CV_COMPRAS_ALICUOTASRow(ByVal row As REGINFO_CV_COMPRAS_ALICUOTASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewREGINFO_CV_COMPRAS_ALICUOTASRow() As REGINFO_CV_COMPRAS_ALICUOTASRow
            Return CType(Me.NewRow(), REGINFO_CV_COMPRAS_ALICUOTASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REGINFO_CV_COMPRAS_ALICUOTASDataTable = CType(MyBase.Clone(), REGINFO_CV_COMPRAS_ALICUOTASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REGINFO_CV_COMPRAS_ALICUOTASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO_ALICUOTA_IVA = MyBase.Columns("CODIGO_ALICUOTA_IVA")
            Me.columnCODIGO_COMPROBANTE_AFIP = MyBase.Columns("CODIGO_COMPROBANTE_AFIP")
            Me.columnCODIGO_DOCUMENTO_AFIP = MyBase.Columns("CODIGO_DOCUMENTO_AFIP")
            Me.columnIMPORTE_NETO_GRAVADO = MyBase.Columns("IMPORTE_NETO_GRAVADO")
            Me.columnIMPUESTO_LIQUIDADO = MyBase.Columns("IMPUESTO_LIQUIDADO")
            Me.columnNUMERO_COMPROBANTE = MyBase.Columns("NUMERO_COMPROBANTE")
            Me.columnNUMERO_DOCUMENTO_VENDEDOR = MyBase.Columns("NUMERO_DOCUMENTO_VENDEDOR")
            Me.columnPUNTO_VENTA = MyBase.Columns("PUNTO_VENTA")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnTIPO_COMPROBANTE_GT = MyBase.Columns("TIPO_COMPROBANTE_GT")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO_ALICUOTA_IVA = New Global.System.Data.DataColumn("CODIGO_ALICUOTA_IVA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_ALICUOTA_IVA)
            Me.columnCODIGO_COMPROBANTE_AFIP = New Global.System.Data.DataColumn("CODIGO_COMPROBANTE_AFIP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_COMPROBANTE_AFIP)
            Me.columnCODIGO_DOCUMENTO_AFIP = New Global.System.Data.DataColumn("CODIGO_DOCUMENTO_AFIP", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_DOCUMENTO_AFIP)
            Me.columnIMPORTE_NETO_GRAVADO = New Global.System.Data.DataColumn("IMPORTE_NETO_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_NETO_GRAVADO)
            Me.columnIMPUESTO_LIQUIDADO = New Global.System.Data.DataColumn("IMPUESTO_LIQUIDADO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPUESTO_LIQUIDADO)
            Me.columnNUMERO_COMPROBANTE = New Global.System.Data.DataColumn("NUMERO_COMPROBANTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_COMPROBANTE)
            Me.columnNUMERO_DOCUMENTO_VENDEDOR = New Global.System.Data.DataColumn("NUMERO_DOCUMENTO_VENDEDOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_DOCUMENTO_VENDEDOR)
            Me.columnPUNTO_VENTA = New Global.System.Data.DataColumn("PUNTO_VENTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPUNTO_VENTA)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnTIPO_COMPROBANTE_GT = New Global.System.Data.DataColumn("TIPO_COMPROBANTE_GT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_COMPROBANTE_GT)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REGINFO_CV_COMPRAS_ALICUOTASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REGINFO_CV_COMPRAS_ALICUOTASRow)
        End Function
    End Class

    Partial Public Class REGINFO_CV_COMPRAS_ALICUOTASRow
        Inherits Global.System.Data.DataRow

        Private tableREGINFO_CV_COMPRAS_ALICUOTAS As REGINFO_CV_COMPRAS_ALICUOTASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREGINFO_CV_COMPRAS_ALICUOTAS = CType(Me.Table, REGINFO_CV_COMPRAS_ALICUOTASDataTable)
        End Sub

        Public Property CODIGO_ALICUOTA_IVA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.CODIGO_ALICUOTA_IVAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_ALICUOTA_IVA' de la tabla 'REGINFO_CV_COMPRAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.CODIGO_ALICUOTA_IVAColumn) = value
            End Set
        End Property

        Public Property CODIGO_COMPROBANTE_AFIP() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.CODIGO_COMPROBANTE_AFIPColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_COMPROBANTE_AFIP' de la tabla 'REGINFO_CV_COMPRAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.CODIGO_COMPROBANTE_AFIPColumn) = value
            End Set
        End Property

        Public Property CODIGO_DOCUMENTO_AFIP() As Short
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.CODIGO_DOCUMENTO_AFIPColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_DOCUMENTO_AFIP' de la tabla 'REGINFO_CV_COMPRAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.CODIGO_DOCUMENTO_AFIPColumn) = value
            End Set
        End Property

        Public Property IMPORTE_NETO_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.IMPORTE_NETO_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_NETO_GRAVADO' de la tabla 'REGINFO_CV_COMPRAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.IMPORTE_NETO_GRAVADOColumn) = value
            End Set
        End Property

        Public Property IMPUESTO_LIQUIDADO() As String
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.IMPUESTO_LIQUIDADOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPUESTO_LIQUIDADO' de la tabla 'REGINFO_CV_COMPRAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.IMPUESTO_LIQUIDADOColumn) = value
            End Set
        End Property

        Public Property NUMERO_COMPROBANTE() As String
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.NUMERO_COMPROBANTEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_COMPROBANTE' de la tabla 'REGINFO_CV_COMPRAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.NUMERO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property NUMERO_DOCUMENTO_VENDEDOR() As String
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.NUMERO_DOCUMENTO_VENDEDORColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DOCUMENTO_VENDEDOR' de la tabla 'REGINFO_CV_COMPRAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.NUMERO_DOCUMENTO_VENDEDORColumn) = value
            End Set
        End Property

        Public Property PUNTO_VENTA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.PUNTO_VENTAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PUNTO_VENTA' de la tabla 'REGINFO_CV_COMPRAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.PUNTO_VENTAColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'REGINFO_CV_COMPRAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.RENGLONColumn) = value
            End Set
        End Property

        Public Property TIPO_COMPROBANTE_GT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.TIPO_COMPROBANTE_GTColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_COMPROBANTE_GT' de la tabla 'REGINFO_CV_COMPRAS_ALICUOTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_COMPRAS_ALICUOTAS.TIPO_COMPROBANTE_GTColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class REGINFO_CV_COMPRAS_CBTEDataTable
        Inherits Global.System.Data.TypedTableBase(Of REGINFO_CV_COMPRAS_CBTERow)

        Private columnCANTIDAD_ALICUITAS_IVA As Global.System.Data.DataColumn
        Private columnCODIGO_COMPROBANTE_AFIP As Global.System.Data.DataColumn
        Private columnCODIGO_DOCUMENTO_AFIP As Global.System.Data.DataColumn
        Private columnCODIGO_MONEDA As Global.System.Data.DataColumn
        Private columnCODIGO_OPERACION As Global.System.Data.DataColumn
        Private columnCREDITO_FISCAL_COMPUTABLE As Global.System.Data.DataColumn
        Private columnCUIT_EMISIOR_CORREDOR As Global.System.Data.DataColumn
        Private columnDENOMINACION_EMISIOR_CORREDOR As Global.System.Data.DataColumn
        Private columnDESPACHO_IMPORTACION As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnIMPORTE_CONCEPTOS_NO_GRAVADOS As Global.System.Data.DataColumn
        Private columnIMPORTE_EXENTO As Global.System.Data.DataColumn
        Private columnIMPORTE_IVA_COMISION As Global.System.Data.DataColumn
        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnIMPUESTOS_INTERNOS As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnOTROS_TRIBUTOS As Global.System.Data.DataColumn
        Private columnPERCEPCION_IMPUESTO_MUNICIPAL As Global.System.Data.DataColumn
        Private columnPERCEPCION_IMPUESTO_NACIONAL As Global.System.Data.DataColumn
        Private columnPERCEPCION_INGRESOS_BRUTOS As Global.System.Data.DataColumn
        Private columnPERCEPCION_IVA As Global.System.Data.DataColumn
        Private columnPUNTO_VENTA As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnTIPO_CAMBIO As Global.System.Data.DataColumn
        Private columnTIPO_COMPROBANTE_GT As Global.System.Data.DataColumn
        Private columnTIPO_DOCUMENTO_GT As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "REGINFO_CV_COMPRAS_CBTE"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDAD_ALICUITAS_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_ALICUITAS_IVA
            End Get
        End Property

        Public ReadOnly Property CODIGO_COMPROBANTE_AFIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_COMPROBANTE_AFIP
            End Get
        End Property

        Public ReadOnly Property CODIGO_DOCUMENTO_AFIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_DOCUMENTO_AFIP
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

        Public ReadOnly Property CREDITO_FISCAL_COMPUTABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCREDITO_FISCAL_COMPUTABLE
            End Get
        End Property

        Public ReadOnly Property CUIT_EMISIOR_CORREDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCUIT_EMISIOR_CORREDOR
            End Get
        End Property

        Public ReadOnly Property DENOMINACION_EMISIOR_CORREDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDENOMINACION_EMISIOR_CORREDOR
            End Get
        End Property

        Public ReadOnly Property DESPACHO_IMPORTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESPACHO_IMPORTACION
            End Get
        End Property

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_CONCEPTOS_NO_GRAVADOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_CONCEPTOS_NO_GRAVADOS
            End Get
        End Property

        Public ReadOnly Property IMPORTE_EXENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_EXENTO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IVA_COMISIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IVA_COMISION
            End Get
        End Property

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property IMPUESTOS_INTERNOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPUESTOS_INTERNOS
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property

        Public ReadOnly Property NUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO
            End Get
        End Property

        Public ReadOnly Property NUMERO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property OTROS_TRIBUTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOTROS_TRIBUTOS
            End Get
        End Property

        Public ReadOnly Property PERCEPCION_IMPUESTO_MUNICIPALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERCEPCION_IMPUESTO_MUNICIPAL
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

        Public ReadOnly Property PERCEPCION_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERCEPCION_IVA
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

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
            End Get
        End Property

        Public ReadOnly Property TIPO_CAMBIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_CAMBIO
            End Get
        End Property

        Public ReadOnly Property TIPO_COMPROBANTE_GTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_COMPROBANTE_GT
            End Get
        End Property

        Public ReadOnly Property TIPO_DOCUMENTO_GTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DOCUMENTO_GT
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As REGINFO_CV_COMPRAS_CBTERow
            Get
                Return CType(Me.Rows(index), REGINFO_CV_COMPRAS_CBTERow)
            End Get
        End Property

        Public Sub AddREGINFO_CV_COMPRAS_CBTERow(ByVal row As REGINFO_CV_COMPRAS_CBTERow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewREGINFO_CV_COMPRAS_CBTERow() As REGINFO_CV_COMPRAS_CBTERow
            Return CType(Me.NewRow(), REGINFO_CV_COMPRAS_CBTERow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REGINFO_CV_COMPRAS_CBTEDataTable = CType(MyBase.Clone(), REGINFO_CV_COMPRAS_CBTEDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REGINFO_CV_COMPRAS_CBTEDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD_ALICUITAS_IVA = MyBase.Columns("CANTIDAD_ALICUITAS_IVA")
            Me.columnCODIGO_COMPROBANTE_AFIP = MyBase.Columns("CODIGO_COMPROBANTE_AFIP")
            Me.columnCODIGO_DOCUMENTO_AFIP = MyBase.Columns("CODIGO_DOCUMENTO_AFIP")
            Me.columnCODIGO_MONEDA = MyBase.Columns("CODIGO_MONEDA")
            Me.columnCODIGO_OPERACION = MyBase.Columns("CODIGO_OPERACION")
            Me.columnCREDITO_FISCAL_COMPUTABLE = MyBase.Columns("CREDITO_FISCAL_COMPUTABLE")
            Me.columnCUIT_EMISIOR_CORREDOR = MyBase.Columns("CUIT_EMISIOR_CORREDOR")
            Me.columnDENOMINACION_EMISIOR_CORREDOR = MyBase.Columns("DENOMINACION_EMISIOR_CORREDOR")
            Me.columnDESPACHO_IMPORTACION = MyBase.Columns("DESPACHO_IMPORTACION")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnIMPORTE_CONCEPTOS_NO_GRAVADOS = MyBase.Columns("IMPORTE_CONCEPTOS_NO_GRAVADOS")
            Me.columnIMPORTE_EXENTO = MyBase.Columns("IMPORTE_EXENTO")
            Me.columnIMPORTE_IVA_COMISION = MyBase.Columns("IMPORTE_IVA_COMISION")
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
            Me.columnIMPUESTOS_INTERNOS = MyBase.Columns("IMPUESTOS_INTERNOS")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnNUMERO_DOCUMENTO = MyBase.Columns("NUMERO_DOCUMENTO")
            Me.columnOTROS_TRIBUTOS = MyBase.Columns("OTROS_TRIBUTOS")
            Me.columnPERCEPCION_IMPUESTO_MUNICIPAL = MyBase.Columns("PERCEPCION_IMPUESTO_MUNICIPAL")
            Me.columnPERCEPCION_IMPUESTO_NACIONAL = MyBase.Columns("PERCEPCION_IMPUESTO_NACIONAL")
            Me.columnPERCEPCION_INGRESOS_BRUTOS = MyBase.Columns("PERCEPCION_INGRESOS_BRUTOS")
            Me.columnPERCEPCION_IVA = MyBase.Columns("PERCEPCION_IVA")
            Me.columnPUNTO_VENTA = MyBase.Columns("PUNTO_VENTA")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnTIPO_CAMBIO = MyBase.Columns("TIPO_CAMBIO")
            Me.columnTIPO_COMPROBANTE_GT = MyBase.Columns("TIPO_COMPROBANTE_GT")
            Me.columnTIPO_DOCUMENTO_GT = MyBase.Columns("TIPO_DOCUMENTO_GT")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD_ALICUITAS_IVA = New Global.System.Data.DataColumn("CANTIDAD_ALICUITAS_IVA", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_ALICUITAS_IVA)
            Me.columnCODIGO_COMPROBANTE_AFIP = New Global.System.Data.DataColumn("CODIGO_COMPROBANTE_AFIP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_COMPROBANTE_AFIP)
            Me.columnCODIGO_DOCUMENTO_AFIP = New Global.System.Data.DataColumn("CODIGO_DOCUMENTO_AFIP", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_DOCUMENTO_AFIP)
            Me.columnCODIGO_MONEDA = New Global.System.Data.DataColumn("CODIGO_MONEDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_MONEDA)
            Me.columnCODIGO_OPERACION = New Global.System.Data.DataColumn("CODIGO_OPERACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_OPERACION)
            Me.columnCREDITO_FISCAL_COMPUTABLE = New Global.System.Data.DataColumn("CREDITO_FISCAL_COMPUTABLE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREDITO_FISCAL_COMPUTABLE)
            Me.columnCUIT_EMISIOR_CORREDOR = New Global.System.Data.DataColumn("CUIT_EMISIOR_CORREDOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCUIT_EMISIOR_CORREDOR)
            Me.columnDENOMINACION_EMISIOR_CORREDOR = New Global.System.Data.DataColumn("DENOMINACION_EMISIOR_CORREDOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDENOMINACION_EMISIOR_CORREDOR)
            Me.columnDESPACHO_IMPORTACION = New Global.System.Data.DataColumn("DESPACHO_IMPORTACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESPACHO_IMPORTACION)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnIMPORTE_CONCEPTOS_NO_GRAVADOS = New Global.System.Data.DataColumn("IMPORTE_CONCEPTOS_NO_GRAVADOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_CONCEPTOS_NO_GRAVADOS)
            Me.columnIMPORTE_EXENTO = New Global.System.Data.DataColumn("IMPORTE_EXENTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_EXENTO)
            Me.columnIMPORTE_IVA_COMISION = New Global.System.Data.DataColumn("IMPORTE_IVA_COMISION", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IVA_COMISION)
            Me.columnIMPORTE_TOTAL = New Global.System.Data.DataColumn("IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL)
            Me.columnIMPUESTOS_INTERNOS = New Global.System.Data.DataColumn("IMPUESTOS_INTERNOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPUESTOS_INTERNOS)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnNUMERO_DOCUMENTO = New Global.System.Data.DataColumn("NUMERO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_DOCUMENTO)
            Me.columnOTROS_TRIBUTOS = New Global.System.Data.DataColumn("OTROS_TRIBUTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOTROS_TRIBUTOS)
            Me.columnPERCEPCION_IMPUESTO_MUNICIPAL = New Global.System.Data.DataColumn("PERCEPCION_IMPUESTO_MUNICIPAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPERCEPCION_IMPUESTO_MUNICIPAL)
            Me.columnPERCEPCION_IMPUESTO_NACIONAL = New Global.System.Data.DataColumn("PERCEPCION_IMPUESTO_NACIONAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPERCEPCION_IMPUESTO_NACIONAL)
            Me.columnPERCEPCION_INGRESOS_BRUTOS = New Global.System.Data.DataColumn("PERCEPCION_INGRESOS_BRUTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPERCEPCION_INGRESOS_BRUTOS)
            Me.columnPERCEPCION_IVA = New Global.System.Data.DataColumn("PERCEPCION_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPERCEPCION_IVA)
            Me.columnPUNTO_VENTA = New Global.System.Data.DataColumn("PUNTO_VENTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPUNTO_VENTA)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnTIPO_CAMBIO = New Global.System.Data.DataColumn("TIPO_CAMBIO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_CAMBIO)
            Me.columnTIPO_COMPROBANTE_GT = New Global.System.Data.DataColumn("TIPO_COMPROBANTE_GT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_COMPROBANTE_GT)
            Me.columnTIPO_DOCUMENTO_GT = New Global.System.Data.DataColumn("TIPO_DOCUMENTO_GT", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DOCUMENTO_GT)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REGINFO_CV_COMPRAS_CBTERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REGINFO_CV_COMPRAS_CBTERow)
        End Function
    End Class

    Partial Public Class REGINFO_CV_COMPRAS_CBTERow
        Inherits Global.System.Data.DataRow

        Private tableREGINFO_CV_COMPRAS_CBTE As REGINFO_CV_COMPRAS_CBTEDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREGINFO_CV_COMPRAS_CBTE = CType(Me.Table, REGINFO_CV_COMPRAS_CBTEDataTable)
        End Sub

        Public Property CANTIDAD_ALICUITAS_IVA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.CANTIDAD_ALICUITAS_IVAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_ALICUITAS_IVA' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.CANTIDAD_ALICUITAS_IVAColumn) = value
            End Set
        End Property

        Public Property CODIGO_COMPROBANTE_AFIP() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.CODIGO_COMPROBANTE_AFIPColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_COMPROBANTE_AFIP' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.CODIGO_COMPROBANTE_AFIPColumn) = value
            End Set
        End Property

        Public Property CODIGO_DOCUMENTO_AFIP() As Short
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.CODIGO_DOCUMENTO_AFIPColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_DOCUMENTO_AFIP' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.CODIGO_DOCUMENTO_AFIPColumn) = value
            End Set
        End Property

        Public Property CODIGO_MONEDA() As String
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.CODIGO_MONEDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_MONEDA' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.CODIGO_MONEDAColumn) = value
            End Set
        End Property

        Public Property CODIGO_OPERACION() As String
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.CODIGO_OPERACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_OPERACION' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.CODIGO_OPERACIONColumn) = value
            End Set
        End Property

        Public Property CREDITO_FISCAL_COMPUTABLE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.CREDITO_FISCAL_COMPUTABLEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CREDITO_FISCAL_COMPUTABLE' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.CREDITO_FISCAL_COMPUTABLEColumn) = value
            End Set
        End Property

        Public Property CUIT_EMISIOR_CORREDOR() As String
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.CUIT_EMISIOR_CORREDORColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CUIT_EMISIOR_CORREDOR' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.CUIT_EMISIOR_CORREDORColumn) = value
            End Set
        End Property

        Public Property DENOMINACION_EMISIOR_CORREDOR() As String
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.DENOMINACION_EMISIOR_CORREDORColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DENOMINACION_EMISIOR_CORREDOR' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.DENOMINACION_EMISIOR_CORREDORColumn) = value
            End Set
        End Property

        Public Property DESPACHO_IMPORTACION() As String
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.DESPACHO_IMPORTACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESPACHO_IMPORTACION' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.DESPACHO_IMPORTACIONColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.FECHAColumn) = value
            End Set
        End Property

        Public Property IMPORTE_CONCEPTOS_NO_GRAVADOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.IMPORTE_CONCEPTOS_NO_GRAVADOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_CONCEPTOS_NO_GRAVADOS' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.IMPORTE_CONCEPTOS_NO_GRAVADOSColumn) = value
            End Set
        End Property

        Public Property IMPORTE_EXENTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.IMPORTE_EXENTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_EXENTO' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.IMPORTE_EXENTOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_IVA_COMISION() As Single
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.IMPORTE_IVA_COMISIONColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IVA_COMISION' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.IMPORTE_IVA_COMISIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property IMPUESTOS_INTERNOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.IMPUESTOS_INTERNOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPUESTOS_INTERNOS' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.IMPUESTOS_INTERNOSColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.NUMEROColumn) = value
            End Set
        End Property

        Public Property NUMERO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.NUMERO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DOCUMENTO' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.NUMERO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property OTROS_TRIBUTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.OTROS_TRIBUTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'OTROS_TRIBUTOS' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.OTROS_TRIBUTOSColumn) = value
            End Set
        End Property

        Public Property PERCEPCION_IMPUESTO_MUNICIPAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.PERCEPCION_IMPUESTO_MUNICIPALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PERCEPCION_IMPUESTO_MUNICIPAL' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.PERCEPCION_IMPUESTO_MUNICIPALColumn) = value
            End Set
        End Property

        Public Property PERCEPCION_IMPUESTO_NACIONAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.PERCEPCION_IMPUESTO_NACIONALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PERCEPCION_IMPUESTO_NACIONAL' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.PERCEPCION_IMPUESTO_NACIONALColumn) = value
            End Set
        End Property

        Public Property PERCEPCION_INGRESOS_BRUTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.PERCEPCION_INGRESOS_BRUTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PERCEPCION_INGRESOS_BRUTOS' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.PERCEPCION_INGRESOS_BRUTOSColumn) = value
            End Set
        End Property

        Public Property PERCEPCION_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.PERCEPCION_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PERCEPCION_IVA' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.PERCEPCION_IVAColumn) = value
            End Set
        End Property

        Public Property PUNTO_VENTA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.PUNTO_VENTAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PUNTO_VENTA' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.PUNTO_VENTAColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.REGISTROColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.RENGLONColumn) = value
            End Set
        End Property

        Public Property TIPO_CAMBIO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.TIPO_CAMBIOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CAMBIO' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.TIPO_CAMBIOColumn) = value
            End Set
        End Property

        Public Property TIPO_COMPROBANTE_GT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.TIPO_COMPROBANTE_GTColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_COMPROBANTE_GT' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.TIPO_COMPROBANTE_GTColumn) = value
            End Set
        End Property

        Public Property TIPO_DOCUMENTO_GT() As Short
            Get
                Try
                    Return CType(Me(Me.tableREGINFO_CV_COMPRAS_CBTE.TIPO_DOCUMENTO_GTColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_DOCUMENTO_GT' de la tabla 'REGINFO_CV_COMPRAS_CBTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableREGINFO_CV_COMPRAS_CBTE.TIPO_DOCUMENTO_GTColumn) = value
            End Set
        End Property
    End Class
End Class
