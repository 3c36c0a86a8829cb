Partial Public Class DataSetListados_movimientos_DDJJ_SF160
    Inherits Global.System.Data.DataSet

    Private tableCOMPRAS As COMPRASDataTable
    Private tablePAGOS As PAGOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_DDJJ_SF160"
        Me.tableCOMPRAS = New COMPRASDataTable()
        MyBase.Tables.Add(Me.tableCOMPRAS)
        Me.tablePAGOS = New PAGOSDataTable()
        MyBase.Tables.Add(Me.tablePAGOS)
    End Sub

    Public ReadOnly Property COMPRAS() As COMPRASDataTable
        Get
            Return Me.tableCOMPRAS
        End Get
    End Property

    Public ReadOnly Property PAGOS() As PAGOSDataTable
        Get
            Return Me.tablePAGOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_DDJJ_SF160 = CType(MyBase.Clone(), DataSetListados_movimientos_DDJJ_SF160)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCOMPRAS = CType(MyBase.Tables("COMPRAS"), COMPRASDataTable)
        If Me.tableCOMPRAS IsNot Nothing Then Me.tableCOMPRAS.InitVars()
        Me.tablePAGOS = CType(MyBase.Tables("PAGOS"), PAGOSDataTable)
        If Me.tablePAGOS IsNot Nothing Then Me.tablePAGOS.InitVars()
    End Sub

    Partial Public Class COMPRASDataTable
        Inherits Global.System.Data.TypedTableBase(Of COMPRASRow)

        Private columnANIO As Global.System.Data.DataColumn
        Private columnCUIT As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnIMPORTE_IVA As Global.System.Data.DataColumn
        Private columnIMPORTE_NETO As Global.System.Data.DataColumn
        Private columnIMPORTE_PERCEPCIONES As Global.System.Data.DataColumn
        Private columnIMPORTE_SALDO As Global.System.Data.DataColumn
        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnINCLUIR_SF160 As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnPESO As Global.System.Data.DataColumn
        Private columnPORCENTAJE_IVA As Global.System.Data.DataColumn
        Private columnPRECIO As Global.System.Data.DataColumn
        Private columnPUNTO_VENTA As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnRUBRO As Global.System.Data.DataColumn
        Private columnTIPO_COMPRA As Global.System.Data.DataColumn
        Private columnTIPO_COMPROBANTE As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "COMPRAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ANIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnANIO
            End Get
        End Property

        Public ReadOnly Property CUITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCUIT
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_NETO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_PERCEPCIONESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_PERCEPCIONES
            End Get
        End Property

        Public ReadOnly Property IMPORTE_SALDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_SALDO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property INCLUIR_SF160Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnINCLUIR_SF160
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

        Public ReadOnly Property PESOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPESO
            End Get
        End Property

        Public ReadOnly Property PORCENTAJE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPORCENTAJE_IVA
            End Get
        End Property

        Public ReadOnly Property PRECIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO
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

        Public ReadOnly Property RUBROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRUBRO
            End Get
        End Property

        Public ReadOnly Property TIPO_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_COMPRA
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As COMPRASRow
            Get
                Return CType(Me.Rows(index), COMPRASRow)
            End Get
        End Property

        Public Sub AddCOMPRASRow(ByVal row As COMPRASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOMPRASRow() As COMPRASRow
            Return CType(Me.NewRow(), COMPRASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMPRASDataTable = CType(MyBase.Clone(), COMPRASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMPRASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnANIO = MyBase.Columns("ANIO")
            Me.columnCUIT = MyBase.Columns("CUIT")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnIMPORTE_IVA = MyBase.Columns("IMPORTE_IVA")
            Me.columnIMPORTE_NETO = MyBase.Columns("IMPORTE_NETO")
            Me.columnIMPORTE_PERCEPCIONES = MyBase.Columns("IMPORTE_PERCEPCIONES")
            Me.columnIMPORTE_SALDO = MyBase.Columns("IMPORTE_SALDO")
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
            Me.columnINCLUIR_SF160 = MyBase.Columns("INCLUIR_SF160")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnPESO = MyBase.Columns("PESO")
            Me.columnPORCENTAJE_IVA = MyBase.Columns("PORCENTAJE_IVA")
            Me.columnPRECIO = MyBase.Columns("PRECIO")
            Me.columnPUNTO_VENTA = MyBase.Columns("PUNTO_VENTA")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnRUBRO = MyBase.Columns("RUBRO")
            Me.columnTIPO_COMPRA = MyBase.Columns("TIPO_COMPRA")
            Me.columnTIPO_COMPROBANTE = MyBase.Columns("TIPO_COMPROBANTE")
        End Sub

        Private Sub InitClass()
            Me.columnANIO = New Global.System.Data.DataColumn("ANIO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnANIO)
            Me.columnCUIT = New Global.System.Data.DataColumn("CUIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCUIT)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnIMPORTE_IVA = New Global.System.Data.DataColumn("IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IVA)
            Me.columnIMPORTE_NETO = New Global.System.Data.DataColumn("IMPORTE_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_NETO)
            Me.columnIMPORTE_PERCEPCIONES = New Global.System.Data.DataColumn("IMPORTE_PERCEPCIONES", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_PERCEPCIONES)
            Me.columnIMPORTE_SALDO = New Global.System.Data.DataColumn("IMPORTE_SALDO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_SALDO)
            Me.columnIMPORTE_TOTAL = New Global.System.Data.DataColumn("IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL)
            Me.columnINCLUIR_SF160 = New Global.System.Data.DataColumn("INCLUIR_SF160", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINCLUIR_SF160)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnPESO = New Global.System.Data.DataColumn("PESO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPESO)
            Me.columnPORCENTAJE_IVA = New Global.System.Data.DataColumn("PORCENTAJE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPORCENTAJE_IVA)
            Me.columnPRECIO = New Global.System.Data.DataColumn("PRECIO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO)
            Me.columnPUNTO_VENTA = New Global.System.Data.DataColumn("PUNTO_VENTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPUNTO_VENTA)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnRUBRO = New Global.System.Data.DataColumn("RUBRO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRUBRO)
            Me.columnTIPO_COMPRA = New Global.System.Data.DataColumn("TIPO_COMPRA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_COMPRA)
            Me.columnTIPO_COMPROBANTE = New Global.System.Data.DataColumn("TIPO_COMPROBANTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_COMPROBANTE)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMPRASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMPRASRow)
        End Function
    End Class

    Partial Public Class COMPRASRow
        Inherits Global.System.Data.DataRow

        Private tableCOMPRAS As COMPRASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMPRAS = CType(Me.Table, COMPRASDataTable)
        End Sub

        Public Property ANIO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.ANIOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ANIO' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPRAS.ANIOColumn) = value
            End Set
        End Property

        Public Property CUIT() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.CUITColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CUIT' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPRAS.CUITColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPRAS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCOMPRAS.FECHAColumn) = value
            End Set
        End Property

        Public Property IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IVA' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS.IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property IMPORTE_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.IMPORTE_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_NETO' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS.IMPORTE_NETOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_PERCEPCIONES() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.IMPORTE_PERCEPCIONESColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PERCEPCIONES' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS.IMPORTE_PERCEPCIONESColumn) = value
            End Set
        End Property

        Public Property IMPORTE_SALDO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.IMPORTE_SALDOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_SALDO' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS.IMPORTE_SALDOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS.IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property INCLUIR_SF160() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.INCLUIR_SF160Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'INCLUIR_SF160' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableCOMPRAS.INCLUIR_SF160Column) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPRAS.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPRAS.NUMEROColumn) = value
            End Set
        End Property

        Public Property PESO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.PESOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PESO' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS.PESOColumn) = value
            End Set
        End Property

        Public Property PORCENTAJE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.PORCENTAJE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PORCENTAJE_IVA' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS.PORCENTAJE_IVAColumn) = value
            End Set
        End Property

        Public Property PRECIO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.PRECIOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS.PRECIOColumn) = value
            End Set
        End Property

        Public Property PUNTO_VENTA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.PUNTO_VENTAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PUNTO_VENTA' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPRAS.PUNTO_VENTAColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPRAS.REGISTROColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCOMPRAS.RENGLONColumn) = value
            End Set
        End Property

        Public Property RUBRO() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.RUBROColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RUBRO' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPRAS.RUBROColumn) = value
            End Set
        End Property

        Public Property TIPO_COMPRA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.TIPO_COMPRAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_COMPRA' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPRAS.TIPO_COMPRAColumn) = value
            End Set
        End Property

        Public Property TIPO_COMPROBANTE() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.TIPO_COMPROBANTEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_COMPROBANTE' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPRAS.TIPO_COMPROBANTEColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class PAGOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of PAGOSRow)

        Private columnCLAUSULA_CHEQUE As Global.System.Data.DataColumn
        Private columnCODIGO_BANCO As Global.System.Data.DataColumn
        Private columnCODIGO_SUCURSAL As Global.System.Data.DataColumn
        Private columnCUIT As Global.System.Data.DataColumn
        Private columnDESCRIPCION_CONSTANCIA As Global.System.Data.DataColumn
        Private columnDESCRIPCION_FACTURA As Global.System.Data.DataColumn
        Private columnDETALLE As Global.System.Data.DataColumn
        Private columnFECHA_FACTURA As Global.System.Data.DataColumn
        Private columnFECHA_ORDEN_PAGO As Global.System.Data.DataColumn
        Private columnIMPORTE_IMPUTADO As Global.System.Data.DataColumn
        Private columnMONTO_TOTAL As Global.System.Data.DataColumn
        Private columnMONTO_UTILIZADO As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnNUMERO_CHEQUE As Global.System.Data.DataColumn
        Private columnNUMERO_CONSTANCIA As Global.System.Data.DataColumn
        Private columnNUMERO_CUENTA As Global.System.Data.DataColumn
        Private columnNUMERO_ORDEN_PAGO As Global.System.Data.DataColumn
        Private columnPUNTO_VENTA As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnSALDO_FACTURA As Global.System.Data.DataColumn
        Private columnTIPO_CARTERA As Global.System.Data.DataColumn
        Private columnTIPO_CHEQUE As Global.System.Data.DataColumn
        Private columnTIPO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnTIPO_DEPOSITO As Global.System.Data.DataColumn
        Private columnTIPO_PAGO As Global.System.Data.DataColumn
        Private columnTIPO_RETENCION As Global.System.Data.DataColumn
        Private columnTOTAL_FACTURA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "PAGOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CLAUSULA_CHEQUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCLAUSULA_CHEQUE
            End Get
        End Property

        Public ReadOnly Property CODIGO_BANCOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_BANCO
            End Get
        End Property

        Public ReadOnly Property CODIGO_SUCURSALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_SUCURSAL
            End Get
        End Property

        Public ReadOnly Property CUITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCUIT
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_CONSTANCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_CONSTANCIA
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_FACTURAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_FACTURA
            End Get
        End Property

        Public ReadOnly Property DETALLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDETALLE
            End Get
        End Property

        Public ReadOnly Property FECHA_FACTURAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_FACTURA
            End Get
        End Property

        Public ReadOnly Property FECHA_ORDEN_PAGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_ORDEN_PAGO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IMPUTADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IMPUTADO
            End Get
        End Property

        Public ReadOnly Property MONTO_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_TOTAL
            End Get
        End Property

        Public ReadOnly Property MONTO_UTILIZADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTO_UTILIZADO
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

        Public ReadOnly Property NUMERO_CHEQUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CHEQUE
            End Get
        End Property

        Public ReadOnly Property NUMERO_CONSTANCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CONSTANCIA
            End Get
        End Property

        Public ReadOnly Property NUMERO_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CUENTA
            End Get
        End Property

        Public ReadOnly Property NUMERO_ORDEN_PAGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_ORDEN_PAGO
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

        Public ReadOnly Property SALDO_FACTURAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSALDO_FACTURA
            End Get
        End Property

        Public ReadOnly Property TIPO_CARTERAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_CARTERA
            End Get
        End Property

        Public ReadOnly Property TIPO_CHEQUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_CHEQUE
            End Get
        End Property

        Public ReadOnly Property TIPO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property TIPO_DEPOSITOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DEPOSITO
            End Get
        End Property

        Public ReadOnly Property TIPO_PAGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_PAGO
            End Get
        End Property

        Public ReadOnly Property TIPO_RETENCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_RETENCION
            End Get
        End Property

        Public ReadOnly Property TOTAL_FACTURAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_FACTURA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As PAGOSRow
            Get
                Return CType(Me.Rows(index), PAGOSRow)
            End Get
        End Property

        Public Sub AddPAGOSRow(ByVal row As PAGOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewPAGOSRow() As PAGOSRow
            Return CType(Me.NewRow(), PAGOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PAGOSDataTable = CType(MyBase.Clone(), PAGOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PAGOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCLAUSULA_CHEQUE = MyBase.Columns("CLAUSULA_CHEQUE")
            Me.columnCODIGO_BANCO = MyBase.Columns("CODIGO_BANCO")
            Me.columnCODIGO_SUCURSAL = MyBase.Columns("CODIGO_SUCURSAL")
            Me.columnCUIT = MyBase.Columns("CUIT")
            Me.columnDESCRIPCION_CONSTANCIA = MyBase.Columns("DESCRIPCION_CONSTANCIA")
            Me.columnDESCRIPCION_FACTURA = MyBase.Columns("DESCRIPCION_FACTURA")
            Me.columnDETALLE = MyBase.Columns("DETALLE")
            Me.columnFECHA_FACTURA = MyBase.Columns("FECHA_FACTURA")
            Me.columnFECHA_ORDEN_PAGO = MyBase.Columns("FECHA_ORDEN_PAGO")
            Me.columnIMPORTE_IMPUTADO = MyBase.Columns("IMPORTE_IMPUTADO")
            Me.columnMONTO_TOTAL = MyBase.Columns("MONTO_TOTAL")
            Me.columnMONTO_UTILIZADO = MyBase.Columns("MONTO_UTILIZADO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnNUMERO_CHEQUE = MyBase.Columns("NUMERO_CHEQUE")
            Me.columnNUMERO_CONSTANCIA = MyBase.Columns("NUMERO_CONSTANCIA")
            Me.columnNUMERO_CUENTA = MyBase.Columns("NUMERO_CUENTA")
            Me.columnNUMERO_ORDEN_PAGO = MyBase.Columns("NUMERO_ORDEN_PAGO")
            Me.columnPUNTO_VENTA = MyBase.Columns("PUNTO_VENTA")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnSALDO_FACTURA = MyBase.Columns("SALDO_FACTURA")
            Me.columnTIPO_CARTERA = MyBase.Columns("TIPO_CARTERA")
            Me.columnTIPO_CHEQUE = MyBase.Columns("TIPO_CHEQUE")
            Me.columnTIPO_COMPROBANTE = MyBase.Columns("TIPO_COMPROBANTE")
            Me.columnTIPO_DEPOSITO = MyBase.Columns("TIPO_DEPOSITO")
            Me.columnTIPO_PAGO = MyBase.Columns("TIPO_PAGO")
            Me.columnTIPO_RETENCION = MyBase.Columns("TIPO_RETENCION")
            Me.columnTOTAL_FACTURA = MyBase.Columns("TOTAL_FACTURA")
        End Sub

        Private Sub InitClass()
            Me.columnCLAUSULA_CHEQUE = New Global.System.Data.DataColumn("CLAUSULA_CHEQUE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCLAUSULA_CHEQUE)
            Me.columnCODIGO_BANCO = New Global.System.Data.DataColumn("CODIGO_BANCO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_BANCO)
            Me.columnCODIGO_SUCURSAL = New Global.System.Data.DataColumn("CODIGO_SUCURSAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_SUCURSAL)
            Me.columnCUIT = New Global.System.Data.DataColumn("CUIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCUIT)
            Me.columnDESCRIPCION_CONSTANCIA = New Global.System.Data.DataColumn("DESCRIPCION_CONSTANCIA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_CONSTANCIA)
            Me.columnDESCRIPCION_FACTURA = New Global.System.Data.DataColumn("DESCRIPCION_FACTURA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_FACTURA)
            Me.columnDETALLE = New Global.System.Data.DataColumn("DETALLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDETALLE)
            Me.columnFECHA_FACTURA = New Global.System.Data.DataColumn("FECHA_FACTURA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_FACTURA)
            Me.columnFECHA_ORDEN_PAGO = New Global.System.Data.DataColumn("FECHA_ORDEN_PAGO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_ORDEN_PAGO)
            Me.columnIMPORTE_IMPUTADO = New Global.System.Data.DataColumn("IMPORTE_IMPUTADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IMPUTADO)
            Me.columnMONTO_TOTAL = New Global.System.Data.DataColumn("MONTO_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_TOTAL)
            Me.columnMONTO_UTILIZADO = New Global.System.Data.DataColumn("MONTO_UTILIZADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_UTILIZADO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnNUMERO_CHEQUE = New Global.System.Data.DataColumn("NUMERO_CHEQUE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CHEQUE)
            Me.columnNUMERO_CONSTANCIA = New Global.System.Data.DataColumn("NUMERO_CONSTANCIA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CONSTANCIA)
            Me.columnNUMERO_CUENTA = New Global.System.Data.DataColumn("NUMERO_CUENTA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CUENTA)
            Me.columnNUMERO_ORDEN_PAGO = New Global.System.Data.DataColumn("NUMERO_ORDEN_PAGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_ORDEN_PAGO)
            Me.columnPUNTO_VENTA = New Global.System.Data.DataColumn("PUNTO_VENTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPUNTO_VENTA)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnSALDO_FACTURA = New Global.System.Data.DataColumn("SALDO_FACTURA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSALDO_FACTURA)
            Me.columnTIPO_CARTERA = New Global.System.Data.DataColumn("TIPO_CARTERA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_CARTERA)
            Me.columnTIPO_CHEQUE = New Global.System.Data.DataColumn("TIPO_CHEQUE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_CHEQUE)
            Me.columnTIPO_COMPROBANTE = New Global.System.Data.DataColumn("TIPO_COMPROBANTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_COMPROBANTE)
            Me.columnTIPO_DEPOSITO = New Global.System.Data.DataColumn("TIPO_DEPOSITO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DEPOSITO)
            Me.columnTIPO_PAGO = New Global.System.Data.DataColumn("TIPO_PAGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_PAGO)
            Me.columnTIPO_RETENCION = New Global.System.Data.DataColumn("TIPO_RETENCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_RETENCION)
            Me.columnTOTAL_FACTURA = New Global.System.Data.DataColumn("TOTAL_FACTURA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_FACTURA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PAGOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PAGOSRow)
        End Function
    End Class

    Partial Public Class PAGOSRow
        Inherits Global.System.Data.DataRow

        Private tablePAGOS As PAGOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePAGOS = CType(Me.Table, PAGOSDataTable)
        End Sub

        Public Property CLAUSULA_CHEQUE() As String
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.CLAUSULA_CHEQUEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CLAUSULA_CHEQUE' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAGOS.CLAUSULA_CHEQUEColumn) = value
            End Set
        End Property

        Public Property CODIGO_BANCO() As String
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.CODIGO_BANCOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_BANCO' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAGOS.CODIGO_BANCOColumn) = value
            End Set
        End Property

        Public Property CODIGO_SUCURSAL() As String
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.CODIGO_SUCURSALColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_SUCURSAL' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAGOS.CODIGO_SUCURSALColumn) = value
            End Set
        End Property

        Public Property CUIT() As String
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.CUITColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CUIT' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAGOS.CUITColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_CONSTANCIA() As String
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.DESCRIPCION_CONSTANCIAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_CONSTANCIA' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAGOS.DESCRIPCION_CONSTANCIAColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_FACTURA() As String
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.DESCRIPCION_FACTURAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_FACTURA' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAGOS.DESCRIPCION_FACTURAColumn) = value
            End Set
        End Property

        Public Property DETALLE() As String
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.DETALLEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DETALLE' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAGOS.DETALLEColumn) = value
            End Set
        End Property

        Public Property FECHA_FACTURA() As Date
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.FECHA_FACTURAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_FACTURA' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePAGOS.FECHA_FACTURAColumn) = value
            End Set
        End Property

        Public Property FECHA_ORDEN_PAGO() As Date
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.FECHA_ORDEN_PAGOColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_ORDEN_PAGO' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePAGOS.FECHA_ORDEN_PAGOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_IMPUTADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.IMPORTE_IMPUTADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IMPUTADO' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePAGOS.IMPORTE_IMPUTADOColumn) = value
            End Set
        End Property

        Public Property MONTO_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.MONTO_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_TOTAL' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePAGOS.MONTO_TOTALColumn) = value
            End Set
        End Property

        Public Property MONTO_UTILIZADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.MONTO_UTILIZADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_UTILIZADO' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePAGOS.MONTO_UTILIZADOColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAGOS.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePAGOS.NUMEROColumn) = value
            End Set
        End Property

        Public Property NUMERO_CHEQUE() As String
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.NUMERO_CHEQUEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CHEQUE' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAGOS.NUMERO_CHEQUEColumn) = value
            End Set
        End Property

        Public Property NUMERO_CONSTANCIA() As String
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.NUMERO_CONSTANCIAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CONSTANCIA' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAGOS.NUMERO_CONSTANCIAColumn) = value
            End Set
        End Property

        Public Property NUMERO_CUENTA() As String
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.NUMERO_CUENTAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CUENTA' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAGOS.NUMERO_CUENTAColumn) = value
            End Set
        End Property

        Public Property NUMERO_ORDEN_PAGO() As String
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.NUMERO_ORDEN_PAGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_ORDEN_PAGO' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAGOS.NUMERO_ORDEN_PAGOColumn) = value
            End Set
        End Property

        Public Property PUNTO_VENTA() As Integer
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.PUNTO_VENTAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PUNTO_VENTA' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePAGOS.PUNTO_VENTAColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tablePAGOS.RENGLONColumn) = value
            End Set
        End Property

        Public Property SALDO_FACTURA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.SALDO_FACTURAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SALDO_FACTURA' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePAGOS.SALDO_FACTURAColumn) = value
            End Set
        End Property

        Public Property TIPO_CARTERA() As String
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.TIPO_CARTERAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CARTERA' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAGOS.TIPO_CARTERAColumn) = value
            End Set
        End Property

        Public Property TIPO_CHEQUE() As String
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.TIPO_CHEQUEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CHEQUE' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAGOS.TIPO_CHEQUEColumn) = value
            End Set
        End Property

        Public Property TIPO_COMPROBANTE() As String
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.TIPO_COMPROBANTEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_COMPROBANTE' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAGOS.TIPO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property TIPO_DEPOSITO() As String
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.TIPO_DEPOSITOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_DEPOSITO' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAGOS.TIPO_DEPOSITOColumn) = value
            End Set
        End Property

        Public Property TIPO_PAGO() As String
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.TIPO_PAGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_PAGO' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAGOS.TIPO_PAGOColumn) = value
            End Set
        End Property

        Public Property TIPO_RETENCION() As String
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.TIPO_RETENCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_RETENCION' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePAGOS.TIPO_RETENCIONColumn) = value
            End Set
        End Property

        Public Property TOTAL_FACTURA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePAGOS.TOTAL_FACTURAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_FACTURA' de la tabla 'PAGOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePAGOS.TOTAL_FACTURAColumn) = value
            End Set
        End Property
    End Class
End Class
