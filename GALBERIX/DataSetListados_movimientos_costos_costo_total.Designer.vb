Partial Public Class DataSetListados_movimientos_costos_costo_total
    Inherits Global.System.Data.DataSet

    Private tableASIENTOS_COSTOS_DESTINOS As ASIENTOS_COSTOS_DESTINOSDataTable
    Private tableCENTROS_COSTO As CENTROS_COSTODataTable
    Private tableCUENTAS As CUENTASDataTable
    Private tableINFORME_DETALLADO As INFORME_DETALLADODataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_costos_costo_total"
        Me.tableASIENTOS_COSTOS_DESTINOS = New ASIENTOS_COSTOS_DESTINOSDataTable()
        MyBase.Tables.Add(Me.tableASIENTOS_COSTOS_DESTINOS)
        Me.tableCENTROS_COSTO = New CENTROS_COSTODataTable()
        MyBase.Tables.Add(Me.tableCENTROS_COSTO)
        Me.tableCUENTAS = New CUENTASDataTable()
        MyBase.Tables.Add(Me.tableCUENTAS)
        Me.tableINFORME_DETALLADO = New INFORME_DETALLADODataTable()
        MyBase.Tables.Add(Me.tableINFORME_DETALLADO)
    End Sub

    Public ReadOnly Property ASIENTOS_COSTOS_DESTINOS() As ASIENTOS_COSTOS_DESTINOSDataTable
        Get
            Return Me.tableASIENTOS_COSTOS_DESTINOS
        End Get
    End Property

    Public ReadOnly Property CENTROS_COSTO() As CENTROS_COSTODataTable
        Get
            Return Me.tableCENTROS_COSTO
        End Get
    End Property

    Public ReadOnly Property CUENTAS() As CUENTASDataTable
        Get
            Return Me.tableCUENTAS
        End Get
    End Property

    Public ReadOnly Property INFORME_DETALLADO() As INFORME_DETALLADODataTable
        Get
            Return Me.tableINFORME_DETALLADO
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_costos_costo_total = CType(MyBase.Clone(), DataSetListados_movimientos_costos_costo_total)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableASIENTOS_COSTOS_DESTINOS = CType(MyBase.Tables("ASIENTOS_COSTOS_DESTINOS"), ASIENTOS_COSTOS_DESTINOSDataTable)
        If Me.tableASIENTOS_COSTOS_DESTINOS IsNot Nothing Then Me.tableASIENTOS_COSTOS_DESTINOS.InitVars()
        Me.tableCENTROS_COSTO = CType(MyBase.Tables("CENTROS_COSTO"), CENTROS_COSTODataTable)
        If Me.tableCENTROS_COSTO IsNot Nothing Then Me.tableCENTROS_COSTO.InitVars()
        Me.tableCUENTAS = CType(MyBase.Tables("CUENTAS"), CUENTASDataTable)
        If Me.tableCUENTAS IsNot Nothing Then Me.tableCUENTAS.InitVars()
        Me.tableINFORME_DETALLADO = CType(MyBase.Tables("INFORME_DETALLADO"), INFORME_DETALLADODataTable)
        If Me.tableINFORME_DETALLADO IsNot Nothing Then Me.tableINFORME_DETALLADO.InitVars()
    End Sub

    Partial Public Class ASIENTOS_COSTOS_DESTINOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of ASIENTOS_COSTOS_DESTINOSRow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnIMPORTE As Global.System.Data.DataColumn
        Private columnNUMERO_LOCAL As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnREGISTRO_ASIENTOS_COSTOS_CONCEPTOS As Global.System.Data.DataColumn
        Private columnREGISTRO_CENTRO_COSTO_INFORME As Global.System.Data.DataColumn
        Private columnREGISTRO_CUENTA_ANSESTRO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ASIENTOS_COSTOS_DESTINOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD
            End Get
        End Property

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE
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

        Public ReadOnly Property REGISTRO_ASIENTOS_COSTOS_CONCEPTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_ASIENTOS_COSTOS_CONCEPTOS
            End Get
        End Property

        Public ReadOnly Property REGISTRO_CENTRO_COSTO_INFORMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_CENTRO_COSTO_INFORME
            End Get
        End Property

        Public ReadOnly Property REGISTRO_CUENTA_ANSESTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_CUENTA_ANSESTRO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ASIENTOS_COSTOS_DESTINOSRow
            Get
                Return CType(Me.Rows(index), ASIENTOS_COSTOS_DESTINOSRow)
            End Get
        End Property

        Public Sub AddASIENTOS_COSTOS_DESTINOSRow(ByVal row As ASIENTOS_COSTOS_DESTINOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewASIENTOS_COSTOS_DESTINOSRow() As ASIENTOS_COSTOS_DESTINOSRow
            Return CType(Me.NewRow(), ASIENTOS_COSTOS_DESTINOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ASIENTOS_COSTOS_DESTINOSDataTable = CType(MyBase.Clone(), ASIENTOS_COSTOS_DESTINOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ASIENTOS_COSTOS_DESTINOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
            Me.columnNUMERO_LOCAL = MyBase.Columns("NUMERO_LOCAL")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnREGISTRO_ASIENTOS_COSTOS_CONCEPTOS = MyBase.Columns("REGISTRO_ASIENTOS_COSTOS_CONCEPTOS")
            Me.columnREGISTRO_CENTRO_COSTO_INFORME = MyBase.Columns("REGISTRO_CENTRO_COSTO_INFORME")
            Me.columnREGISTRO_CUENTA_ANSESTRO = MyBase.Columns("REGISTRO_CUENTA_ANSESTRO")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
            Me.columnNUMERO_LOCAL = New Global.System.Data.DataColumn("NUMERO_LOCAL", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnREGISTRO_ASIENTOS_COSTOS_CONCEPTOS = New Global.System.Data.DataColumn("REGISTRO_ASIENTOS_COSTOS_CONCEPTOS", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_ASIENTOS_COSTOS_CONCEPTOS)
            Me.columnREGISTRO_CENTRO_COSTO_INFORME = New Global.System.Data.DataColumn("REGISTRO_CENTRO_COSTO_INFORME", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CENTRO_COSTO_INFORME)
            Me.columnREGISTRO_CUENTA_ANSESTRO = New Global.System.Data.DataColumn("REGISTRO_CUENTA_ANSESTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUENTA_ANSESTRO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ASIENTOS_COSTOS_DESTINOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ASIENTOS_COSTOS_DESTINOSRow)
        End Function
    End Class

    Partial Public Class ASIENTOS_COSTOS_DESTINOSRow
        Inherits Global.System.Data.DataRow

        Private tableASIENTOS_COSTOS_DESTINOS As ASIENTOS_COSTOS_DESTINOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASIENTOS_COSTOS_DESTINOS = CType(Me.Table, ASIENTOS_COSTOS_DESTINOSDataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_COSTOS_DESTINOS.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'ASIENTOS_COSTOS_DESTINOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableASIENTOS_COSTOS_DESTINOS.CANTIDADColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_COSTOS_DESTINOS.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'ASIENTOS_COSTOS_DESTINOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableASIENTOS_COSTOS_DESTINOS.FECHAColumn) = value
            End Set
        End Property

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_COSTOS_DESTINOS.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'ASIENTOS_COSTOS_DESTINOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableASIENTOS_COSTOS_DESTINOS.IMPORTEColumn) = value
            End Set
        End Property

        Public Property NUMERO_LOCAL() As Byte
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_COSTOS_DESTINOS.NUMERO_LOCALColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL' de la tabla 'ASIENTOS_COSTOS_DESTINOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableASIENTOS_COSTOS_DESTINOS.NUMERO_LOCALColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_COSTOS_DESTINOS.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'ASIENTOS_COSTOS_DESTINOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_COSTOS_DESTINOS.REGISTROColumn) = value
            End Set
        End Property

        Public Property REGISTRO_ASIENTOS_COSTOS_CONCEPTOS() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_COSTOS_DESTINOS.REGISTRO_ASIENTOS_COSTOS_CONCEPTOSColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_ASIENTOS_COSTOS_CONCEPTOS' de la tabla 'ASIENTOS_COSTOS_DESTINOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_COSTOS_DESTINOS.REGISTRO_ASIENTOS_COSTOS_CONCEPTOSColumn) = value
            End Set
        End Property

        Public Property REGISTRO_CENTRO_COSTO_INFORME() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_COSTOS_DESTINOS.REGISTRO_CENTRO_COSTO_INFORMEColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CENTRO_COSTO_INFORME' de la tabla 'ASIENTOS_COSTOS_DESTINOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_COSTOS_DESTINOS.REGISTRO_CENTRO_COSTO_INFORMEColumn) = value
            End Set
        End Property

        Public Property REGISTRO_CUENTA_ANSESTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_COSTOS_DESTINOS.REGISTRO_CUENTA_ANSESTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUENTA_ANSESTRO' de la tabla 'ASIENTOS_COSTOS_DESTINOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_COSTOS_DESTINOS.REGISTRO_CUENTA_ANSESTROColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class CENTROS_COSTODataTable
        Inherits Global.System.Data.TypedTableBase(Of CENTROS_COSTORow)

        Private columnCANTIDAD_REGISTROS As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "CENTROS_COSTO"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDAD_REGISTROSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_REGISTROS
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As CENTROS_COSTORow
            Get
                Return CType(Me.Rows(index), CENTROS_COSTORow)
            End Get
        End Property

        Public Sub AddCENTROS_COSTORow(ByVal row As CENTROS_COSTORow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCENTROS_COSTORow() As CENTROS_COSTORow
            Return CType(Me.NewRow(), CENTROS_COSTORow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CENTROS_COSTODataTable = CType(MyBase.Clone(), CENTROS_COSTODataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CENTROS_COSTODataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD_REGISTROS = MyBase.Columns("CANTIDAD_REGISTROS")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD_REGISTROS = New Global.System.Data.DataColumn("CANTIDAD_REGISTROS", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_REGISTROS)
            Me.columnCANTIDAD_REGISTROS.DefaultValue = CType(0, Integer)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CENTROS_COSTORow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CENTROS_COSTORow)
        End Function
    End Class

    Partial Public Class CENTROS_COSTORow
        Inherits Global.System.Data.DataRow

        Private tableCENTROS_COSTO As CENTROS_COSTODataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCENTROS_COSTO = CType(Me.Table, CENTROS_COSTODataTable)
        End Sub

        Public Property CANTIDAD_REGISTROS() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCENTROS_COSTO.CANTIDAD_REGISTROSColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_REGISTROS' de la tabla 'CENTROS_COSTO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCENTROS_COSTO.CANTIDAD_REGISTROSColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCENTROS_COSTO.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'CENTROS_COSTO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCENTROS_COSTO.REGISTROColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class CUENTASDataTable
        Inherits Global.System.Data.TypedTableBase(Of CUENTASRow)

        Private columnCAMPO_SORT As Global.System.Data.DataColumn
        Private columnCANTIDAD_REGISTROS_ASIENTOS_COSTOS_CONCEPTOS As Global.System.Data.DataColumn
        Private columnCANTIDAD_REGISTROS_ASIENTOS_COSTOS_DESTINOS As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnIMPUTABLE As Global.System.Data.DataColumn
        Private columnNIVEL As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnTOTAL_COSTO As Global.System.Data.DataColumn
        Private columnTOTAL_GASTO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "CUENTAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CAMPO_SORTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAMPO_SORT
            End Get
        End Property

        Public ReadOnly Property CANTIDAD_REGISTROS_ASIENTOS_COSTOS_CONCEPTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_REGISTROS_ASIENTOS_COSTOS_CONCEPTOS
            End Get
        End Property

        Public ReadOnly Property CANTIDAD_REGISTROS_ASIENTOS_COSTOS_DESTINOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_REGISTROS_ASIENTOS_COSTOS_DESTINOS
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

        Public ReadOnly Property IMPUTABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPUTABLE
            End Get
        End Property

        Public ReadOnly Property NIVELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNIVEL
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property TOTAL_COSTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_COSTO
            End Get
        End Property

        Public ReadOnly Property TOTAL_GASTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_GASTO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CUENTASRow
            Get
                Return CType(Me.Rows(index), CUENTASRow)
            End Get
        End Property

        Public Sub AddCUENTASRow(ByVal row As CUENTASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCUENTASRow() As CUENTASRow
            Return CType(Me.NewRow(), CUENTASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CUENTASDataTable = CType(MyBase.Clone(), CUENTASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CUENTASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCAMPO_SORT = MyBase.Columns("CAMPO_SORT")
            Me.columnCANTIDAD_REGISTROS_ASIENTOS_COSTOS_CONCEPTOS = MyBase.Columns("CANTIDAD_REGISTROS_ASIENTOS_COSTOS_CONCEPTOS")
            Me.columnCANTIDAD_REGISTROS_ASIENTOS_COSTOS_DESTINOS = MyBase.Columns("CANTIDAD_REGISTROS_ASIENTOS_COSTOS_DESTINOS")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnIMPUTABLE = MyBase.Columns("IMPUTABLE")
            Me.columnNIVEL = MyBase.Columns("NIVEL")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnTOTAL_COSTO = MyBase.Columns("TOTAL_COSTO")
            Me.columnTOTAL_GASTO = MyBase.Columns("TOTAL_GASTO")
        End Sub

        Private Sub InitClass()
            Me.columnCAMPO_SORT = New Global.System.Data.DataColumn("CAMPO_SORT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAMPO_SORT)
            Me.columnCANTIDAD_REGISTROS_ASIENTOS_COSTOS_CONCEPTOS = New Global.System.Data.DataColumn("CANTIDAD_REGISTROS_ASIENTOS_COSTOS_CONCEPTOS", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_REGISTROS_ASIENTOS_COSTOS_CONCEPTOS)
            Me.columnCANTIDAD_REGISTROS_ASIENTOS_COSTOS_CONCEPTOS.DefaultValue = CType(0, Integer)
            Me.columnCANTIDAD_REGISTROS_ASIENTOS_COSTOS_DESTINOS = New Global.System.Data.DataColumn("CANTIDAD_REGISTROS_ASIENTOS_COSTOS_DESTINOS", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_REGISTROS_ASIENTOS_COSTOS_DESTINOS)
            Me.columnCANTIDAD_REGISTROS_ASIENTOS_COSTOS_DESTINOS.DefaultValue = CType(0, Integer)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnIMPUTABLE = New Global.System.Data.DataColumn("IMPUTABLE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPUTABLE)
            Me.columnNIVEL = New Global.System.Data.DataColumn("NIVEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNIVEL)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnTOTAL_COSTO = New Global.System.Data.DataColumn("TOTAL_COSTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_COSTO)
            Me.columnTOTAL_GASTO = New Global.System.Data.DataColumn("TOTAL_GASTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_GASTO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CUENTASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CUENTASRow)
        End Function
    End Class

    Partial Public Class CUENTASRow
        Inherits Global.System.Data.DataRow

        Private tableCUENTAS As CUENTASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCUENTAS = CType(Me.Table, CUENTASDataTable)
        End Sub

        Public Property CAMPO_SORT() As String
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS.CAMPO_SORTColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CAMPO_SORT' de la tabla 'CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCUENTAS.CAMPO_SORTColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_REGISTROS_ASIENTOS_COSTOS_CONCEPTOS() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS.CANTIDAD_REGISTROS_ASIENTOS_COSTOS_CONCEPTOSColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_REGISTROS_ASIENTOS_COSTOS_CONCEPTOS' de la tabla 'CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCUENTAS.CANTIDAD_REGISTROS_ASIENTOS_COSTOS_CONCEPTOSColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_REGISTROS_ASIENTOS_COSTOS_DESTINOS() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS.CANTIDAD_REGISTROS_ASIENTOS_COSTOS_DESTINOSColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_REGISTROS_ASIENTOS_COSTOS_DESTINOS' de la tabla 'CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCUENTAS.CANTIDAD_REGISTROS_ASIENTOS_COSTOS_DESTINOSColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCUENTAS.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCUENTAS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property IMPUTABLE() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS.IMPUTABLEColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPUTABLE' de la tabla 'CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableCUENTAS.IMPUTABLEColumn) = value
            End Set
        End Property

        Public Property NIVEL() As String
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS.NIVELColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NIVEL' de la tabla 'CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCUENTAS.NIVELColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCUENTAS.REGISTROColumn) = value
            End Set
        End Property

        Public Property TOTAL_COSTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS.TOTAL_COSTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_COSTO' de la tabla 'CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS.TOTAL_COSTOColumn) = value
            End Set
        End Property

        Public Property TOTAL_GASTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS.TOTAL_GASTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_GASTO' de la tabla 'CUENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS.TOTAL_GASTOColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class INFORME_DETALLADODataTable
        Inherits Global.System.Data.TypedTableBase(Of INFORME_DETALLADORow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnCODIGO_CONCEPTO As Global.System.Data.DataColumn
        Private columnDESCRIPCION_COMPROBANTE_DESTINO As Global.System.Data.DataColumn
        Private columnDESCRIPCION_CONCEPTO As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO_MOVIMIENTO_GASTO As Global.System.Data.DataColumn
        Private columnFECHA_DESTINO As Global.System.Data.DataColumn
        Private columnFECHA_GASTO As Global.System.Data.DataColumn
        Private columnIMPORTE As Global.System.Data.DataColumn
        Private columnNOMBRE_PROVEEDOR As Global.System.Data.DataColumn
        Private columnNUMERO_COMPROBANTE_DESTINO As Global.System.Data.DataColumn
        Private columnNUMERO_COMPROBANTE_GASTO As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnREGISTRO_ASIENTOS_COSTOS_CONCEPTOS As Global.System.Data.DataColumn
        Private columnREGISTRO_CUENTA_ANSESTRO As Global.System.Data.DataColumn
        Private columnREGISTRO_CUENTA_COSTO As Global.System.Data.DataColumn
        Private columnTIPO_MOVIMIENTO_GASTO As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "INFORME_DETALLADO"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD
            End Get
        End Property

        Public ReadOnly Property CODIGO_CONCEPTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_CONCEPTO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_COMPROBANTE_DESTINOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_COMPROBANTE_DESTINO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_CONCEPTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_CONCEPTO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPO_MOVIMIENTO_GASTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_MOVIMIENTO_GASTO
            End Get
        End Property

        Public ReadOnly Property FECHA_DESTINOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_DESTINO
            End Get
        End Property

        Public ReadOnly Property FECHA_GASTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_GASTO
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE
            End Get
        End Property

        Public ReadOnly Property NOMBRE_PROVEEDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE_PROVEEDOR
            End Get
        End Property

        Public ReadOnly Property NUMERO_COMPROBANTE_DESTINOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_COMPROBANTE_DESTINO
            End Get
        End Property

        Public ReadOnly Property NUMERO_COMPROBANTE_GASTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_COMPROBANTE_GASTO
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property REGISTRO_ASIENTOS_COSTOS_CONCEPTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_ASIENTOS_COSTOS_CONCEPTOS
            End Get
        End Property

        Public ReadOnly Property REGISTRO_CUENTA_ANSESTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_CUENTA_ANSESTRO
            End Get
        End Property

        Public ReadOnly Property REGISTRO_CUENTA_COSTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_CUENTA_COSTO
            End Get
        End Property

        Public ReadOnly Property TIPO_MOVIMIENTO_GASTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_MOVIMIENTO_GASTO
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As INFORME_DETALLADORow
            Get
                Return CType(Me.Rows(index), INFORME_DETALLADORow)
            End Get
        End Property

        Public Sub AddINFORME_DETALLADORow(ByVal row As INFORME_DETALLADORow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewINFORME_DETALLADORow() As INFORME_DETALLADORow
            Return CType(Me.NewRow(), INFORME_DETALLADORow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As INFORME_DETALLADODataTable = CType(MyBase.Clone(), INFORME_DETALLADODataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New INFORME_DETALLADODataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnCODIGO_CONCEPTO = MyBase.Columns("CODIGO_CONCEPTO")
            Me.columnDESCRIPCION_COMPROBANTE_DESTINO = MyBase.Columns("DESCRIPCION_COMPROBANTE_DESTINO")
            Me.columnDESCRIPCION_CONCEPTO = MyBase.Columns("DESCRIPCION_CONCEPTO")
            Me.columnDESCRIPCION_TIPO_MOVIMIENTO_GASTO = MyBase.Columns("DESCRIPCION_TIPO_MOVIMIENTO_GASTO")
            Me.columnFECHA_DESTINO = MyBase.Columns("FECHA_DESTINO")
            Me.columnFECHA_GASTO = MyBase.Columns("FECHA_GASTO")
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
            Me.columnNOMBRE_PROVEEDOR = MyBase.Columns("NOMBRE_PROVEEDOR")
            Me.columnNUMERO_COMPROBANTE_DESTINO = MyBase.Columns("NUMERO_COMPROBANTE_DESTINO")
            Me.columnNUMERO_COMPROBANTE_GASTO = MyBase.Columns("NUMERO_COMPROBANTE_GASTO")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnREGISTRO_ASIENTOS_COSTOS_CONCEPTOS = MyBase.Columns("REGISTRO_ASIENTOS_COSTOS_CONCEPTOS")
            Me.columnREGISTRO_CUENTA_ANSESTRO = MyBase.Columns("REGISTRO_CUENTA_ANSESTRO")
            Me.columnREGISTRO_CUENTA_COSTO = MyBase.Columns("REGISTRO_CUENTA_COSTO")
            Me.columnTIPO_MOVIMIENTO_GASTO = MyBase.Columns("TIPO_MOVIMIENTO_GASTO")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnCODIGO_CONCEPTO = New Global.System.Data.DataColumn("CODIGO_CONCEPTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_CONCEPTO)
            Me.columnDESCRIPCION_COMPROBANTE_DESTINO = New Global.System.Data.DataColumn("DESCRIPCION_COMPROBANTE_DESTINO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_COMPROBANTE_DESTINO)
            Me.columnDESCRIPCION_CONCEPTO = New Global.System.Data.DataColumn("DESCRIPCION_CONCEPTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_CONCEPTO)
            Me.columnDESCRIPCION_TIPO_MOVIMIENTO_GASTO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_MOVIMIENTO_GASTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_MOVIMIENTO_GASTO)
            Me.columnFECHA_DESTINO = New Global.System.Data.DataColumn("FECHA_DESTINO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_DESTINO)
            Me.columnFECHA_GASTO = New Global.System.Data.DataColumn("FECHA_GASTO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_GASTO)
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
            Me.columnNOMBRE_PROVEEDOR = New Global.System.Data.DataColumn("NOMBRE_PROVEEDOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE_PROVEEDOR)
            Me.columnNUMERO_COMPROBANTE_DESTINO = New Global.System.Data.DataColumn("NUMERO_COMPROBANTE_DESTINO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_COMPROBANTE_DESTINO)
            Me.columnNUMERO_COMPROBANTE_GASTO = New Global.System.Data.DataColumn("NUMERO_COMPROBANTE_GASTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_COMPROBANTE_GASTO)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnREGISTRO_ASIENTOS_COSTOS_CONCEPTOS = New Global.System.Data.DataColumn("REGISTRO_ASIENTOS_COSTOS_CONCEPTOS", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_ASIENTOS_COSTOS_CONCEPTOS)
            Me.columnREGISTRO_CUENTA_ANSESTRO = New Global.System.Data.DataColumn("REGISTRO_CUENTA_ANSESTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUENTA_ANSESTRO)
            Me.columnREGISTRO_CUENTA_COSTO = New Global.System.Data.DataColumn("REGISTRO_CUENTA_COSTO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUENTA_COSTO)
            Me.columnTIPO_MOVIMIENTO_GASTO = New Global.System.Data.DataColumn("TIPO_MOVIMIENTO_GASTO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_MOVIMIENTO_GASTO)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New INFORME_DETALLADORow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(INFORME_DETALLADORow)
        End Function
    End Class

    Partial Public Class INFORME_DETALLADORow
        Inherits Global.System.Data.DataRow

        Private tableINFORME_DETALLADO As INFORME_DETALLADODataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableINFORME_DETALLADO = CType(Me.Table, INFORME_DETALLADODataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableINFORME_DETALLADO.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'INFORME_DETALLADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableINFORME_DETALLADO.CANTIDADColumn) = value
            End Set
        End Property

        Public Property CODIGO_CONCEPTO() As String
            Get
                Try
                    Return CType(Me(Me.tableINFORME_DETALLADO.CODIGO_CONCEPTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_CONCEPTO' de la tabla 'INFORME_DETALLADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableINFORME_DETALLADO.CODIGO_CONCEPTOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_COMPROBANTE_DESTINO() As String
            Get
                Try
                    Return CType(Me(Me.tableINFORME_DETALLADO.DESCRIPCION_COMPROBANTE_DESTINOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_COMPROBANTE_DESTINO' de la tabla 'INFORME_DETALLADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableINFORME_DETALLADO.DESCRIPCION_COMPROBANTE_DESTINOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_CONCEPTO() As String
            Get
                Try
                    Return CType(Me(Me.tableINFORME_DETALLADO.DESCRIPCION_CONCEPTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_CONCEPTO' de la tabla 'INFORME_DETALLADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableINFORME_DETALLADO.DESCRIPCION_CONCEPTOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_TIPO_MOVIMIENTO_GASTO() As String
            Get
                Try
                    Return CType(Me(Me.tableINFORME_DETALLADO.DESCRIPCION_TIPO_MOVIMIENTO_GASTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_MOVIMIENTO_GASTO' de la tabla 'INFORME_DETALLADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableINFORME_DETALLADO.DESCRIPCION_TIPO_MOVIMIENTO_GASTOColumn) = value
            End Set
        End Property

        Public Property FECHA_DESTINO() As Date
            Get
                Try
                    Return CType(Me(Me.tableINFORME_DETALLADO.FECHA_DESTINOColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_DESTINO' de la tabla 'INFORME_DETALLADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableINFORME_DETALLADO.FECHA_DESTINOColumn) = value
            End Set
        End Property

        Public Property FECHA_GASTO() As Date
            Get
                Try
                    Return CType(Me(Me.tableINFORME_DETALLADO.FECHA_GASTOColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_GASTO' de la tabla 'INFORME_DETALLADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableINFORME_DETALLADO.FECHA_GASTOColumn) = value
            End Set
        End Property

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableINFORME_DETALLADO.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'INFORME_DETALLADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableINFORME_DETALLADO.IMPORTEColumn) = value
            End Set
        End Property

        Public Property NOMBRE_PROVEEDOR() As String
            Get
                Try
                    Return CType(Me(Me.tableINFORME_DETALLADO.NOMBRE_PROVEEDORColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE_PROVEEDOR' de la tabla 'INFORME_DETALLADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableINFORME_DETALLADO.NOMBRE_PROVEEDORColumn) = value
            End Set
        End Property

        Public Property NUMERO_COMPROBANTE_DESTINO() As String
            Get
                Try
                    Return CType(Me(Me.tableINFORME_DETALLADO.NUMERO_COMPROBANTE_DESTINOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_COMPROBANTE_DESTINO' de la tabla 'INFORME_DETALLADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableINFORME_DETALLADO.NUMERO_COMPROBANTE_DESTINOColumn) = value
            End Set
        End Property

        Public Property NUMERO_COMPROBANTE_GASTO() As String
            Get
                Try
                    Return CType(Me(Me.tableINFORME_DETALLADO.NUMERO_COMPROBANTE_GASTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_COMPROBANTE_GASTO' de la tabla 'INFORME_DETALLADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableINFORME_DETALLADO.NUMERO_COMPROBANTE_GASTOColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableINFORME_DETALLADO.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'INFORME_DETALLADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableINFORME_DETALLADO.REGISTROColumn) = value
            End Set
        End Property

        Public Property REGISTRO_ASIENTOS_COSTOS_CONCEPTOS() As Integer
            Get
                Try
                    Return CType(Me(Me.tableINFORME_DETALLADO.REGISTRO_ASIENTOS_COSTOS_CONCEPTOSColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_ASIENTOS_COSTOS_CONCEPTOS' de la tabla 'INFORME_DETALLADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableINFORME_DETALLADO.REGISTRO_ASIENTOS_COSTOS_CONCEPTOSColumn) = value
            End Set
        End Property

        Public Property REGISTRO_CUENTA_ANSESTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableINFORME_DETALLADO.REGISTRO_CUENTA_ANSESTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUENTA_ANSESTRO' de la tabla 'INFORME_DETALLADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableINFORME_DETALLADO.REGISTRO_CUENTA_ANSESTROColumn) = value
            End Set
        End Property

        Public Property REGISTRO_CUENTA_COSTO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableINFORME_DETALLADO.REGISTRO_CUENTA_COSTOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUENTA_COSTO' de la tabla 'INFORME_DETALLADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableINFORME_DETALLADO.REGISTRO_CUENTA_COSTOColumn) = value
            End Set
        End Property

        Public Property TIPO_MOVIMIENTO_GASTO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableINFORME_DETALLADO.TIPO_MOVIMIENTO_GASTOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_MOVIMIENTO_GASTO' de la tabla 'INFORME_DETALLADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableINFORME_DETALLADO.TIPO_MOVIMIENTO_GASTOColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableINFORME_DETALLADO.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'INFORME_DETALLADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableINFORME_DETALLADO.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class
End Class
