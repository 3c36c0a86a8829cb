Partial Public Class DataSetMovimientos_compras_liquidacion_compra
    Inherits Global.System.Data.DataSet

    Private tableDATAGRID_A As DATAGRID_ADataTable
    Private tableDATAGRID_B As DATAGRID_BDataTable
    Private tableDATAGRID_TIQUES_BASCULA As DATAGRID_TIQUES_BASCULADataTable
    Private tableTIQUES_IMPUTADOS As TIQUES_IMPUTADOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_compras_liquidacion_compra"
        Me.tableDATAGRID_A = New DATAGRID_ADataTable()
        MyBase.Tables.Add(Me.tableDATAGRID_A)
        Me.tableDATAGRID_B = New DATAGRID_BDataTable()
        MyBase.Tables.Add(Me.tableDATAGRID_B)
        Me.tableDATAGRID_TIQUES_BASCULA = New DATAGRID_TIQUES_BASCULADataTable()
        MyBase.Tables.Add(Me.tableDATAGRID_TIQUES_BASCULA)
        Me.tableTIQUES_IMPUTADOS = New TIQUES_IMPUTADOSDataTable()
        MyBase.Tables.Add(Me.tableTIQUES_IMPUTADOS)
    End Sub

    Public ReadOnly Property DATAGRID_A() As DATAGRID_ADataTable
        Get
            Return Me.tableDATAGRID_A
        End Get
    End Property

    Public ReadOnly Property DATAGRID_B() As DATAGRID_BDataTable
        Get
            Return Me.tableDATAGRID_B
        End Get
    End Property

    Public ReadOnly Property DATAGRID_TIQUES_BASCULA() As DATAGRID_TIQUES_BASCULADataTable
        Get
            Return Me.tableDATAGRID_TIQUES_BASCULA
        End Get
    End Property

    Public ReadOnly Property TIQUES_IMPUTADOS() As TIQUES_IMPUTADOSDataTable
        Get
            Return Me.tableTIQUES_IMPUTADOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_compras_liquidacion_compra = CType(MyBase.Clone(), DataSetMovimientos_compras_liquidacion_compra)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableDATAGRID_A = CType(MyBase.Tables("DATAGRID_A"), DATAGRID_ADataTable)
        If Me.tableDATAGRID_A IsNot Nothing Then Me.tableDATAGRID_A.InitVars()
        Me.tableDATAGRID_B = CType(MyBase.Tables("DATAGRID_B"), DATAGRID_BDataTable)
        If Me.tableDATAGRID_B IsNot Nothing Then Me.tableDATAGRID_B.InitVars()
        Me.tableDATAGRID_TIQUES_BASCULA = CType(MyBase.Tables("DATAGRID_TIQUES_BASCULA"), DATAGRID_TIQUES_BASCULADataTable)
        If Me.tableDATAGRID_TIQUES_BASCULA IsNot Nothing Then Me.tableDATAGRID_TIQUES_BASCULA.InitVars()
        Me.tableTIQUES_IMPUTADOS = CType(MyBase.Tables("TIQUES_IMPUTADOS"), TIQUES_IMPUTADOSDataTable)
        If Me.tableTIQUES_IMPUTADOS IsNot Nothing Then Me.tableTIQUES_IMPUTADOS.InitVars()
    End Sub

    Partial Public Class DATAGRID_ADataTable
        Inherits Global.System.Data.TypedTableBase(Of DATAGRID_ARow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnIMPORTE_EXENTO As Global.System.Data.DataColumn
        Private columnIMPORTE_GRAVADO As Global.System.Data.DataColumn
        Private columnIMPORTE_IVA As Global.System.Data.DataColumn
        Private columnIMPORTE_NO_GRAVADO As Global.System.Data.DataColumn
        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnPORCENTAJE_IVA As Global.System.Data.DataColumn
        Private columnPRECIO As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnTIPO_CONCEPTO As Global.System.Data.DataColumn
        Private columnTIPO_PORCENTAJE_IVA As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "DATAGRID_A"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD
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

        Public ReadOnly Property IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_NO_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_NO_GRAVADO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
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

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
            End Get
        End Property

        Public ReadOnly Property TIPO_CONCEPTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_CONCEPTO
            End Get
        End Property

        Public ReadOnly Property TIPO_PORCENTAJE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_PORCENTAJE_IVA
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As DATAGRID_ARow
            Get
                Return CType(Me.Rows(index), DATAGRID_ARow)
            End Get
        End Property

        Public Sub AddDATAGRID_ARow(ByVal row As DATAGRID_ARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewDATAGRID_ARow() As DATAGRID_ARow
            Return CType(Me.NewRow(), DATAGRID_ARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DATAGRID_ADataTable = CType(MyBase.Clone(), DATAGRID_ADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DATAGRID_ADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnIMPORTE_EXENTO = MyBase.Columns("IMPORTE_EXENTO")
            Me.columnIMPORTE_GRAVADO = MyBase.Columns("IMPORTE_GRAVADO")
            Me.columnIMPORTE_IVA = MyBase.Columns("IMPORTE_IVA")
            Me.columnIMPORTE_NO_GRAVADO = MyBase.Columns("IMPORTE_NO_GRAVADO")
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
            Me.columnPORCENTAJE_IVA = MyBase.Columns("PORCENTAJE_IVA")
            Me.columnPRECIO = MyBase.Columns("PRECIO")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnTIPO_CONCEPTO = MyBase.Columns("TIPO_CONCEPTO")
            Me.columnTIPO_PORCENTAJE_IVA = MyBase.Columns("TIPO_PORCENTAJE_IVA")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Public Function FindByRENGLON(ByVal RENGLON As Short) As DATAGRID_ARow
            Return CType(Me.Rows.Find(New Object() {RENGLON}), DATAGRID_ARow)
        End Function

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnIMPORTE_EXENTO = New Global.System.Data.DataColumn("IMPORTE_EXENTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_EXENTO)
            Me.columnIMPORTE_GRAVADO = New Global.System.Data.DataColumn("IMPORTE_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_GRAVADO)
            Me.columnIMPORTE_IVA = New Global.System.Data.DataColumn("IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IVA)
            Me.columnIMPORTE_NO_GRAVADO = New Global.System.Data.DataColumn("IMPORTE_NO_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_NO_GRAVADO)
            Me.columnIMPORTE_TOTAL = New Global.System.Data.DataColumn("IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL)
            Me.columnPORCENTAJE_IVA = New Global.System.Data.DataColumn("PORCENTAJE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPORCENTAJE_IVA)
            Me.columnPRECIO = New Global.System.Data.DataColumn("PRECIO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnTIPO_CONCEPTO = New Global.System.Data.DataColumn("TIPO_CONCEPTO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_CONCEPTO)
            Me.columnTIPO_PORCENTAJE_IVA = New Global.System.Data.DataColumn("TIPO_PORCENTAJE_IVA", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_PORCENTAJE_IVA)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnRENGLON}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DATAGRID_ARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DATAGRID_ARow)
        End Function
    End Class

    Partial Public Class DATAGRID_ARow
        Inherits Global.System.Data.DataRow

        Private tableDATAGRID_A As DATAGRID_ADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDATAGRID_A = CType(Me.Table, DATAGRID_ADataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_A.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'DATAGRID_A' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID_A.CANTIDADColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_A.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'DATAGRID_A' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDATAGRID_A.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_A.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'DATAGRID_A' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDATAGRID_A.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE_EXENTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_A.IMPORTE_EXENTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_EXENTO' de la tabla 'DATAGRID_A' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID_A.IMPORTE_EXENTOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_A.IMPORTE_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_GRAVADO' de la tabla 'DATAGRID_A' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID_A.IMPORTE_GRAVADOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_A.IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IVA' de la tabla 'DATAGRID_A' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID_A.IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property IMPORTE_NO_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_A.IMPORTE_NO_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_NO_GRAVADO' de la tabla 'DATAGRID_A' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID_A.IMPORTE_NO_GRAVADOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_A.IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'DATAGRID_A' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID_A.IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property PORCENTAJE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_A.PORCENTAJE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PORCENTAJE_IVA' de la tabla 'DATAGRID_A' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID_A.PORCENTAJE_IVAColumn) = value
            End Set
        End Property

        Public Property PRECIO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_A.PRECIOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO' de la tabla 'DATAGRID_A' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID_A.PRECIOColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_A.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'DATAGRID_A' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableDATAGRID_A.RENGLONColumn) = value
            End Set
        End Property

        Public Property TIPO_CONCEPTO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_A.TIPO_CONCEPTOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CONCEPTO' de la tabla 'DATAGRID_A' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableDATAGRID_A.TIPO_CONCEPTOColumn) = value
            End Set
        End Property

        Public Property TIPO_PORCENTAJE_IVA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_A.TIPO_PORCENTAJE_IVAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_PORCENTAJE_IVA' de la tabla 'DATAGRID_A' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableDATAGRID_A.TIPO_PORCENTAJE_IVAColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_A.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'DATAGRID_A' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDATAGRID_A.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class DATAGRID_BDataTable
        Inherits Global.System.Data.TypedTableBase(Of DATAGRID_BRow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnPRECIO As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnTIPO_CONCEPTO As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "DATAGRID_B"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD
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

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property PRECIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
            End Get
        End Property

        Public ReadOnly Property TIPO_CONCEPTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_CONCEPTO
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As DATAGRID_BRow
            Get
                Return CType(Me.Rows(index), DATAGRID_BRow)
            End Get
        End Property

        Public Sub AddDATAGRID_BRow(ByVal row As DATAGRID_BRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewDATAGRID_BRow() As DATAGRID_BRow
            Return CType(Me.NewRow(), DATAGRID_BRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DATAGRID_BDataTable = CType(MyBase.Clone(), DATAGRID_BDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DATAGRID_BDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
            Me.columnPRECIO = MyBase.Columns("PRECIO")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnTIPO_CONCEPTO = MyBase.Columns("TIPO_CONCEPTO")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Public Function FindByRENGLON(ByVal RENGLON As Short) As DATAGRID_BRow
            Return CType(Me.Rows.Find(New Object() {RENGLON}), DATAGRID_BRow)
        End Function

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnIMPORTE_TOTAL = New Global.System.Data.DataColumn("IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL)
            Me.columnPRECIO = New Global.System.Data.DataColumn("PRECIO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnTIPO_CONCEPTO = New Global.System.Data.DataColumn("TIPO_CONCEPTO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_CONCEPTO)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnRENGLON}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DATAGRID_BRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DATAGRID_BRow)
        End Function
    End Class

    Partial Public Class DATAGRID_BRow
        Inherits Global.System.Data.DataRow

        Private tableDATAGRID_B As DATAGRID_BDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDATAGRID_B = CType(Me.Table, DATAGRID_BDataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_B.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'DATAGRID_B' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID_B.CANTIDADColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_B.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'DATAGRID_B' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDATAGRID_B.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_B.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'DATAGRID_B' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDATAGRID_B.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_B.IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'DATAGRID_B' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID_B.IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property PRECIO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_B.PRECIOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO' de la tabla 'DATAGRID_B' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID_B.PRECIOColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_B.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'DATAGRID_B' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableDATAGRID_B.RENGLONColumn) = value
            End Set
        End Property

        Public Property TIPO_CONCEPTO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_B.TIPO_CONCEPTOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CONCEPTO' de la tabla 'DATAGRID_B' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableDATAGRID_B.TIPO_CONCEPTOColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_B.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'DATAGRID_B' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDATAGRID_B.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class DATAGRID_TIQUES_BASCULADataTable
        Inherits Global.System.Data.TypedTableBase(Of DATAGRID_TIQUES_BASCULARow)

        Private columnCHECKED As Global.System.Data.DataColumn
        Private columnCODIGO_MATERIA_PRIMA As Global.System.Data.DataColumn
        Private columnDESCRIPCION_MATERIA_PRIMA As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnFECHA_PRECIO_MATERIA_PRIMA As Global.System.Data.DataColumn
        Private columnIMPORTE As Global.System.Data.DataColumn
        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnNUMERO_BASCULA As Global.System.Data.DataColumn
        Private columnNUMERO_TIQUE As Global.System.Data.DataColumn
        Private columnOBSERVACIONES As Global.System.Data.DataColumn
        Private columnPESO_NETO2 As Global.System.Data.DataColumn
        Private columnPRECIO_MATERIA_PRIMA As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "DATAGRID_TIQUES_BASCULA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CHECKEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHECKED
            End Get
        End Property

        Public ReadOnly Property CODIGO_MATERIA_PRIMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_MATERIA_PRIMA
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_MATERIA_PRIMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_MATERIA_PRIMA
            End Get
        End Property

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property FECHA_PRECIO_MATERIA_PRIMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_PRECIO_MATERIA_PRIMA
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property NUMERO_BASCULAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_BASCULA
            End Get
        End Property

        Public ReadOnly Property NUMERO_TIQUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_TIQUE
            End Get
        End Property

        Public ReadOnly Property OBSERVACIONESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBSERVACIONES
            End Get
        End Property

        Public ReadOnly Property PESO_NETO2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPESO_NETO2
            End Get
        End Property

        Public ReadOnly Property PRECIO_MATERIA_PRIMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO_MATERIA_PRIMA
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As DATAGRID_TIQUES_BASCULARow
            Get
                Return CType(Me.Rows(index), DATAGRID_TIQUES_BASCULARow)
            End Get
        End Property

        Public Sub AddDATAGRID_TIQUES_BASCULARow(ByVal row As DATAGRID_TIQUES_BASCULARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewDATAGRID_TIQUES_BASCULARow() As DATAGRID_TIQUES_BASCULARow
            Return CType(Me.NewRow(), DATAGRID_TIQUES_BASCULARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DATAGRID_TIQUES_BASCULADataTable = CType(MyBase.Clone(), DATAGRID_TIQUES_BASCULADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DATAGRID_TIQUES_BASCULADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCHECKED = MyBase.Columns("CHECKED")
            Me.columnCODIGO_MATERIA_PRIMA = MyBase.Columns("CODIGO_MATERIA_PRIMA")
            Me.columnDESCRIPCION_MATERIA_PRIMA = MyBase.Columns("DESCRIPCION_MATERIA_PRIMA")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnFECHA_PRECIO_MATERIA_PRIMA = MyBase.Columns("FECHA_PRECIO_MATERIA_PRIMA")
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
            Me.columnNUMERO_BASCULA = MyBase.Columns("NUMERO_BASCULA")
            Me.columnNUMERO_TIQUE = MyBase.Columns("NUMERO_TIQUE")
            Me.columnOBSERVACIONES = MyBase.Columns("OBSERVACIONES")
            Me.columnPESO_NETO2 = MyBase.Columns("PESO_NETO2")
            Me.columnPRECIO_MATERIA_PRIMA = MyBase.Columns("PRECIO_MATERIA_PRIMA")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Private Sub InitClass()
            Me.columnCHECKED = New Global.System.Data.DataColumn("CHECKED", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECKED)
            Me.columnCODIGO_MATERIA_PRIMA = New Global.System.Data.DataColumn("CODIGO_MATERIA_PRIMA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_MATERIA_PRIMA)
            Me.columnDESCRIPCION_MATERIA_PRIMA = New Global.System.Data.DataColumn("DESCRIPCION_MATERIA_PRIMA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_MATERIA_PRIMA)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnFECHA_PRECIO_MATERIA_PRIMA = New Global.System.Data.DataColumn("FECHA_PRECIO_MATERIA_PRIMA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_PRECIO_MATERIA_PRIMA)
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
            Me.columnIMPORTE_TOTAL = New Global.System.Data.DataColumn("IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL)
            Me.columnNUMERO_BASCULA = New Global.System.Data.DataColumn("NUMERO_BASCULA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_BASCULA)
            Me.columnNUMERO_TIQUE = New Global.System.Data.DataColumn("NUMERO_TIQUE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_TIQUE)
            Me.columnOBSERVACIONES = New Global.System.Data.DataColumn("OBSERVACIONES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBSERVACIONES)
            Me.columnPESO_NETO2 = New Global.System.Data.DataColumn("PESO_NETO2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPESO_NETO2)
            Me.columnPRECIO_MATERIA_PRIMA = New Global.System.Data.DataColumn("PRECIO_MATERIA_PRIMA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO_MATERIA_PRIMA)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnREGISTRO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DATAGRID_TIQUES_BASCULARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DATAGRID_TIQUES_BASCULARow)
        End Function
    End Class

    Partial Public Class DATAGRID_TIQUES_BASCULARow
        Inherits Global.System.Data.DataRow

        Private tableDATAGRID_TIQUES_BASCULA As DATAGRID_TIQUES_BASCULADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDATAGRID_TIQUES_BASCULA = CType(Me.Table, DATAGRID_TIQUES_BASCULADataTable)
        End Sub

        Public Property CHECKED() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.CHECKEDColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHECKED' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.CHECKEDColumn) = value
            End Set
        End Property

        Public Property CODIGO_MATERIA_PRIMA() As String
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.CODIGO_MATERIA_PRIMAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_MATERIA_PRIMA' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.CODIGO_MATERIA_PRIMAColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_MATERIA_PRIMA() As String
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.DESCRIPCION_MATERIA_PRIMAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_MATERIA_PRIMA' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.DESCRIPCION_MATERIA_PRIMAColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.FECHAColumn) = value
            End Set
        End Property

        Public Property FECHA_PRECIO_MATERIA_PRIMA() As Date
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.FECHA_PRECIO_MATERIA_PRIMAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_PRECIO_MATERIA_PRIMA' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.FECHA_PRECIO_MATERIA_PRIMAColumn) = value
            End Set
        End Property

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.IMPORTEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property NUMERO_BASCULA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.NUMERO_BASCULAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_BASCULA' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.NUMERO_BASCULAColumn) = value
            End Set
        End Property

        Public Property NUMERO_TIQUE() As Integer
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.NUMERO_TIQUEColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_TIQUE' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.NUMERO_TIQUEColumn) = value
            End Set
        End Property

        Public Property OBSERVACIONES() As String
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.OBSERVACIONESColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'OBSERVACIONES' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.OBSERVACIONESColumn) = value
            End Set
        End Property

        Public Property PESO_NETO2() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.PESO_NETO2Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PESO_NETO2' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.PESO_NETO2Column) = value
            End Set
        End Property

        Public Property PRECIO_MATERIA_PRIMA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.PRECIO_MATERIA_PRIMAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO_MATERIA_PRIMA' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.PRECIO_MATERIA_PRIMAColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.REGISTROColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableDATAGRID_TIQUES_BASCULA.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'DATAGRID_TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDATAGRID_TIQUES_BASCULA.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property

        Public Function IsPRECIO_MATERIA_PRIMANull() As Boolean
            Return Me.IsNull(Me.tableDATAGRID_TIQUES_BASCULA.PRECIO_MATERIA_PRIMAColumn)
        End Function
    End Class

    Partial Public Class TIQUES_IMPUTADOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of TIQUES_IMPUTADOSRow)

        Private columnIMPORTE As Global.System.Data.DataColumn
        Private columnPESO As Global.System.Data.DataColumn
        Private columnREGISTRO_TIQUE_BASCULA As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TIQUES_IMPUTADOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property IMPORTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE
            End Get
        End Property

        Public ReadOnly Property PESOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPESO
            End Get
        End Property

        Public ReadOnly Property REGISTRO_TIQUE_BASCULAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_TIQUE_BASCULA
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As TIQUES_IMPUTADOSRow
            Get
                Return CType(Me.Rows(index), TIQUES_IMPUTADOSRow)
            End Get
        End Property

        Public Sub AddTIQUES_IMPUTADOSRow(ByVal row As TIQUES_IMPUTADOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTIQUES_IMPUTADOSRow() As TIQUES_IMPUTADOSRow
            Return CType(Me.NewRow(), TIQUES_IMPUTADOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TIQUES_IMPUTADOSDataTable = CType(MyBase.Clone(), TIQUES_IMPUTADOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TIQUES_IMPUTADOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
            Me.columnPESO = MyBase.Columns("PESO")
            Me.columnREGISTRO_TIQUE_BASCULA = MyBase.Columns("REGISTRO_TIQUE_BASCULA")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
        End Sub

        Private Sub InitClass()
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
            Me.columnPESO = New Global.System.Data.DataColumn("PESO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPESO)
            Me.columnREGISTRO_TIQUE_BASCULA = New Global.System.Data.DataColumn("REGISTRO_TIQUE_BASCULA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_TIQUE_BASCULA)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TIQUES_IMPUTADOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TIQUES_IMPUTADOSRow)
        End Function
    End Class

    Partial Public Class TIQUES_IMPUTADOSRow
        Inherits Global.System.Data.DataRow

        Private tableTIQUES_IMPUTADOS As TIQUES_IMPUTADOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTIQUES_IMPUTADOS = CType(Me.Table, TIQUES_IMPUTADOSDataTable)
        End Sub

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTIQUES_IMPUTADOS.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'TIQUES_IMPUTADOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTIQUES_IMPUTADOS.IMPORTEColumn) = value
            End Set
        End Property

        Public Property PESO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTIQUES_IMPUTADOS.PESOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PESO' de la tabla 'TIQUES_IMPUTADOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTIQUES_IMPUTADOS.PESOColumn) = value
            End Set
        End Property

        Public Property REGISTRO_TIQUE_BASCULA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTIQUES_IMPUTADOS.REGISTRO_TIQUE_BASCULAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_TIQUE_BASCULA' de la tabla 'TIQUES_IMPUTADOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTIQUES_IMPUTADOS.REGISTRO_TIQUE_BASCULAColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableTIQUES_IMPUTADOS.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'TIQUES_IMPUTADOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableTIQUES_IMPUTADOS.RENGLONColumn) = value
            End Set
        End Property
    End Class
End Class
