Partial Public Class DataSetMovimientos_compras_tiques_bascula
    Inherits Global.System.Data.DataSet

    Private tableITEMS As ITEMSDataTable
    Private tableTIQUES_BASCULA As TIQUES_BASCULADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_compras_tiques_bascula"
        Me.tableITEMS = New ITEMSDataTable()
        MyBase.Tables.Add(Me.tableITEMS)
        Me.tableTIQUES_BASCULA = New TIQUES_BASCULADataTable()
        MyBase.Tables.Add(Me.tableTIQUES_BASCULA)
    End Sub

    Public ReadOnly Property ITEMS() As ITEMSDataTable
        Get
            Return Me.tableITEMS
        End Get
    End Property

    Public ReadOnly Property TIQUES_BASCULA() As TIQUES_BASCULADataTable
        Get
            Return Me.tableTIQUES_BASCULA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_compras_tiques_bascula = CType(MyBase.Clone(), DataSetMovimientos_compras_tiques_bascula)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableITEMS = CType(MyBase.Tables("ITEMS"), ITEMSDataTable)
        If Me.tableITEMS IsNot Nothing Then Me.tableITEMS.InitVars()
        Me.tableTIQUES_BASCULA = CType(MyBase.Tables("TIQUES_BASCULA"), TIQUES_BASCULADataTable)
        If Me.tableTIQUES_BASCULA IsNot Nothing Then Me.tableTIQUES_BASCULA.InitVars()
    End Sub

    Partial Public Class ITEMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of ITEMSRow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnCANTIDAD_ANULADO As Global.System.Data.DataColumn
        Private columnCANTIDAD_IMPUTABLE As Global.System.Data.DataColumn
        Private columnCANTIDAD_REMITIDO As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ITEMS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD
            End Get
        End Property

        Public ReadOnly Property CANTIDAD_ANULADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_ANULADO
            End Get
        End Property

        Public ReadOnly Property CANTIDAD_IMPUTABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_IMPUTABLE
            End Get
        End Property

        Public ReadOnly Property CANTIDAD_REMITIDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_REMITIDO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ITEMSRow
            Get
                Return CType(Me.Rows(index), ITEMSRow)
            End Get
        End Property

        Public Sub AddITEMSRow(ByVal row As ITEMSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewITEMSRow() As ITEMSRow
            Return CType(Me.NewRow(), ITEMSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ITEMSDataTable = CType(MyBase.Clone(), ITEMSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ITEMSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnCANTIDAD_ANULADO = MyBase.Columns("CANTIDAD_ANULADO")
            Me.columnCANTIDAD_IMPUTABLE = MyBase.Columns("CANTIDAD_IMPUTABLE")
            Me.columnCANTIDAD_REMITIDO = MyBase.Columns("CANTIDAD_REMITIDO")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnCANTIDAD_ANULADO = New Global.System.Data.DataColumn("CANTIDAD_ANULADO", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_ANULADO)
            Me.columnCANTIDAD_IMPUTABLE = New Global.System.Data.DataColumn("CANTIDAD_IMPUTABLE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_IMPUTABLE)
            Me.columnCANTIDAD_REMITIDO = New Global.System.Data.DataColumn("CANTIDAD_REMITIDO", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_REMITIDO)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ITEMSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ITEMSRow)
        End Function
    End Class

    Partial Public Class ITEMSRow
        Inherits Global.System.Data.DataRow

        Private tableITEMS As ITEMSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableITEMS = CType(Me.Table, ITEMSDataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableITEMS.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableITEMS.CANTIDADColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_ANULADO() As Double
            Get
                Try
                    Return CType(Me(Me.tableITEMS.CANTIDAD_ANULADOColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_ANULADO' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableITEMS.CANTIDAD_ANULADOColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_IMPUTABLE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableITEMS.CANTIDAD_IMPUTABLEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_IMPUTABLE' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableITEMS.CANTIDAD_IMPUTABLEColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_REMITIDO() As Double
            Get
                Try
                    Return CType(Me(Me.tableITEMS.CANTIDAD_REMITIDOColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_REMITIDO' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableITEMS.CANTIDAD_REMITIDOColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TIQUES_BASCULADataTable
        Inherits Global.System.Data.TypedTableBase(Of TIQUES_BASCULARow)

        Private columnCHECKED As Global.System.Data.DataColumn
        Private columnCODIGO_MATERIA_PRIMA As Global.System.Data.DataColumn
        Private columnDESCRIPCION_MATERIA_PRIMA As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnNUMERO_BASCULA As Global.System.Data.DataColumn
        Private columnNUMERO_TIQUE As Global.System.Data.DataColumn
        Private columnPESO_IMPUTABLE As Global.System.Data.DataColumn
        Private columnPESO_NETO2 As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA_MATERIA_PRIMA As Global.System.Data.DataColumn
        Private columnOBSERVACIONES As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TIQUES_BASCULA"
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

        Public ReadOnly Property PESO_IMPUTABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPESO_IMPUTABLE
            End Get
        End Property

        Public ReadOnly Property PESO_NETO2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPESO_NETO2
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property UNIDAD_MEDIDA_MATERIA_PRIMAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNIDAD_MEDIDA_MATERIA_PRIMA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TIQUES_BASCULARow
            Get
                Return CType(Me.Rows(index), TIQUES_BASCULARow)
            End Get
        End Property

        Public Sub AddTIQUES_BASCULARow(ByVal row As TIQUES_BASCULARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTIQUES_BASCULARow() As TIQUES_BASCULARow
            Return CType(Me.NewRow(), TIQUES_BASCULARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TIQUES_BASCULADataTable = CType(MyBase.Clone(), TIQUES_BASCULADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TIQUES_BASCULADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCHECKED = MyBase.Columns("CHECKED")
            Me.columnCODIGO_MATERIA_PRIMA = MyBase.Columns("CODIGO_MATERIA_PRIMA")
            Me.columnDESCRIPCION_MATERIA_PRIMA = MyBase.Columns("DESCRIPCION_MATERIA_PRIMA")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnNUMERO_BASCULA = MyBase.Columns("NUMERO_BASCULA")
            Me.columnNUMERO_TIQUE = MyBase.Columns("NUMERO_TIQUE")
            Me.columnPESO_IMPUTABLE = MyBase.Columns("PESO_IMPUTABLE")
            Me.columnPESO_NETO2 = MyBase.Columns("PESO_NETO2")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnUNIDAD_MEDIDA_MATERIA_PRIMA = MyBase.Columns("UNIDAD_MEDIDA_MATERIA_PRIMA")
            Me.columnOBSERVACIONES = MyBase.Columns("OBSERVACIONES")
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
            Me.columnNUMERO_BASCULA = New Global.System.Data.DataColumn("NUMERO_BASCULA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_BASCULA)
            Me.columnNUMERO_TIQUE = New Global.System.Data.DataColumn("NUMERO_TIQUE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_TIQUE)
            Me.columnPESO_IMPUTABLE = New Global.System.Data.DataColumn("PESO_IMPUTABLE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPESO_IMPUTABLE)
            Me.columnPESO_NETO2 = New Global.System.Data.DataColumn("PESO_NETO2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPESO_NETO2)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnUNIDAD_MEDIDA_MATERIA_PRIMA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA_MATERIA_PRIMA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA_MATERIA_PRIMA)
            Me.columnOBSERVACIONES = New Global.System.Data.DataColumn("OBSERVACIONES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBSERVACIONES)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TIQUES_BASCULARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TIQUES_BASCULARow)
        End Function
    End Class

    Partial Public Class TIQUES_BASCULARow
        Inherits Global.System.Data.DataRow

        Private tableTIQUES_BASCULA As TIQUES_BASCULADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTIQUES_BASCULA = CType(Me.Table, TIQUES_BASCULADataTable)
        End Sub

        Public Property CHECKED() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTIQUES_BASCULA.CHECKEDColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHECKED' de la tabla 'TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTIQUES_BASCULA.CHECKEDColumn) = value
            End Set
        End Property

        Public Property CODIGO_MATERIA_PRIMA() As String
            Get
                Try
                    Return CType(Me(Me.tableTIQUES_BASCULA.CODIGO_MATERIA_PRIMAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_MATERIA_PRIMA' de la tabla 'TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTIQUES_BASCULA.CODIGO_MATERIA_PRIMAColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_MATERIA_PRIMA() As String
            Get
                Try
                    Return CType(Me(Me.tableTIQUES_BASCULA.DESCRIPCION_MATERIA_PRIMAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_MATERIA_PRIMA' de la tabla 'TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTIQUES_BASCULA.DESCRIPCION_MATERIA_PRIMAColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableTIQUES_BASCULA.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTIQUES_BASCULA.FECHAColumn) = value
            End Set
        End Property

        Public Property NUMERO_BASCULA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTIQUES_BASCULA.NUMERO_BASCULAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_BASCULA' de la tabla 'TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTIQUES_BASCULA.NUMERO_BASCULAColumn) = value
            End Set
        End Property

        Public Property NUMERO_TIQUE() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTIQUES_BASCULA.NUMERO_TIQUEColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_TIQUE' de la tabla 'TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTIQUES_BASCULA.NUMERO_TIQUEColumn) = value
            End Set
        End Property

        Public Property PESO_IMPUTABLE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTIQUES_BASCULA.PESO_IMPUTABLEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PESO_IMPUTABLE' de la tabla 'TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTIQUES_BASCULA.PESO_IMPUTABLEColumn) = value
            End Set
        End Property

        Public Property PESO_NETO2() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTIQUES_BASCULA.PESO_NETO2Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PESO_NETO2' de la tabla 'TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTIQUES_BASCULA.PESO_NETO2Column) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTIQUES_BASCULA.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTIQUES_BASCULA.REGISTROColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA_MATERIA_PRIMA() As String
            Get
                Try
                    Return CType(Me(Me.tableTIQUES_BASCULA.UNIDAD_MEDIDA_MATERIA_PRIMAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA_MATERIA_PRIMA' de la tabla 'TIQUES_BASCULA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTIQUES_BASCULA.UNIDAD_MEDIDA_MATERIA_PRIMAColumn) = value
            End Set
        End Property
    End Class
End Class
