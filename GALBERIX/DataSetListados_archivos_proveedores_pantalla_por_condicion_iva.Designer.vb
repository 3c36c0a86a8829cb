Partial Public Class DataSetListados_archivos_proveedores_pantalla_por_condicion_iva
    Inherits Global.System.Data.DataSet

    Private tableTIPOS_CONDICION_IVA As TIPOS_CONDICION_IVADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_archivos_proveedores_pantalla_por_condicion_iva"
        Me.tableTIPOS_CONDICION_IVA = New TIPOS_CONDICION_IVADataTable()
        MyBase.Tables.Add(Me.tableTIPOS_CONDICION_IVA)
    End Sub

    Public ReadOnly Property TIPOS_CONDICION_IVA() As TIPOS_CONDICION_IVADataTable
        Get
            Return Me.tableTIPOS_CONDICION_IVA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_archivos_proveedores_pantalla_por_condicion_iva = CType(MyBase.Clone(), DataSetListados_archivos_proveedores_pantalla_por_condicion_iva)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTIPOS_CONDICION_IVA = CType(MyBase.Tables("TIPOS_CONDICION_IVA"), TIPOS_CONDICION_IVADataTable)
        If Me.tableTIPOS_CONDICION_IVA IsNot Nothing Then Me.tableTIPOS_CONDICION_IVA.InitVars()
    End Sub

    Partial Public Class TIPOS_CONDICION_IVADataTable
        Inherits Global.System.Data.TypedTableBase(Of TIPOS_CONDICION_IVARow)

        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TIPOS_CONDICION_IVA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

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

        Default Public ReadOnly Property Item(ByVal index As Integer) As TIPOS_CONDICION_IVARow
            Get
                Return CType(Me.Rows(index), TIPOS_CONDICION_IVARow)
            End Get
        End Property

        Public Sub AddTIPOS_CONDICION_IVARow(ByVal row As TIPOS_CONDICION_IVARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTIPOS_CONDICION_IVARow() As TIPOS_CONDICION_IVARow
            Return CType(Me.NewRow(), TIPOS_CONDICION_IVARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TIPOS_CONDICION_IVADataTable = CType(MyBase.Clone(), TIPOS_CONDICION_IVADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TIPOS_CONDICION_IVADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnTIPO = MyBase.Columns("TIPO")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TIPOS_CONDICION_IVARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TIPOS_CONDICION_IVARow)
        End Function
    End Class

    Partial Public Class TIPOS_CONDICION_IVARow
        Inherits Global.System.Data.DataRow

        Private tableTIPOS_CONDICION_IVA As TIPOS_CONDICION_IVADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTIPOS_CONDICION_IVA = CType(Me.Table, TIPOS_CONDICION_IVADataTable)
        End Sub

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_IVA.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TIPOS_CONDICION_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTIPOS_CONDICION_IVA.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_CONDICION_IVA.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'TIPOS_CONDICION_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableTIPOS_CONDICION_IVA.TIPOColumn) = value
            End Set
        End Property
    End Class
End Class
