Partial Public Class DataSetMovimientos_compras_imprimir_liquidacion
    Inherits Global.System.Data.DataSet

    Private tableCOPIAS As COPIASDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_compras_imprimir_liquidacion"
        Me.tableCOPIAS = New COPIASDataTable()
        MyBase.Tables.Add(Me.tableCOPIAS)
    End Sub

    Public ReadOnly Property COPIAS() As COPIASDataTable
        Get
            Return Me.tableCOPIAS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_compras_imprimir_liquidacion = CType(MyBase.Clone(), DataSetMovimientos_compras_imprimir_liquidacion)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCOPIAS = CType(MyBase.Tables("COPIAS"), COPIASDataTable)
        If Me.tableCOPIAS IsNot Nothing Then Me.tableCOPIAS.InitVars()
    End Sub

    Partial Public Class COPIASDataTable
        Inherits Global.System.Data.TypedTableBase(Of COPIASRow)

        Private columnCOPIA As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "COPIAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property COPIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOPIA
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property REGISTRO_CUITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_CUIT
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
            Me.columnCOPIA = MyBase.Columns("COPIA")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnREGISTRO_CUIT = MyBase.Columns("REGISTRO_CUIT")
        End Sub

        Private Sub InitClass()
            Me.columnCOPIA = New Global.System.Data.DataColumn("COPIA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOPIA)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnREGISTRO_CUIT = New Global.System.Data.DataColumn("REGISTRO_CUIT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUIT)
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
    End Class
End Class
