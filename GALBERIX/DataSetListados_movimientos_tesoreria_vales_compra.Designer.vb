Partial Public Class DataSetListados_movimientos_tesoreria_vales_compra
    Inherits Global.System.Data.DataSet

    Private tableVALES_COMPRA As VALES_COMPRADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_tesoreria_vales_compra"
        Me.tableVALES_COMPRA = New VALES_COMPRADataTable()
        MyBase.Tables.Add(Me.tableVALES_COMPRA)
    End Sub

    Public ReadOnly Property VALES_COMPRA() As VALES_COMPRADataTable
        Get
            Return Me.tableVALES_COMPRA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_tesoreria_vales_compra = CType(MyBase.Clone(), DataSetListados_movimientos_tesoreria_vales_compra)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableVALES_COMPRA = CType(MyBase.Tables("VALES_COMPRA"), VALES_COMPRADataTable)
        If Me.tableVALES_COMPRA IsNot Nothing Then Me.tableVALES_COMPRA.InitVars()
    End Sub

    Partial Public Class VALES_COMPRADataTable
        Inherits Global.System.Data.TypedTableBase(Of VALES_COMPRARow)

        Private columnIMPORTE_CIRCULANTE As Global.System.Data.DataColumn
        Private columnIMPORTE_USADO As Global.System.Data.DataColumn
        Private columnIMPORTE_VALE As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "VALES_COMPRA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property IMPORTE_CIRCULANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_CIRCULANTE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_USADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_USADO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_VALEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_VALE
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As VALES_COMPRARow
            Get
                Return CType(Me.Rows(index), VALES_COMPRARow)
            End Get
        End Property

        Public Sub AddVALES_COMPRARow(ByVal row As VALES_COMPRARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewVALES_COMPRARow() As VALES_COMPRARow
            Return CType(Me.NewRow(), VALES_COMPRARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VALES_COMPRADataTable = CType(MyBase.Clone(), VALES_COMPRADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VALES_COMPRADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnIMPORTE_CIRCULANTE = MyBase.Columns("IMPORTE_CIRCULANTE")
            Me.columnIMPORTE_USADO = MyBase.Columns("IMPORTE_USADO")
            Me.columnIMPORTE_VALE = MyBase.Columns("IMPORTE_VALE")
        End Sub

        Private Sub InitClass()
            Me.columnIMPORTE_CIRCULANTE = New Global.System.Data.DataColumn("IMPORTE_CIRCULANTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_CIRCULANTE)
            Me.columnIMPORTE_USADO = New Global.System.Data.DataColumn("IMPORTE_USADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_USADO)
            Me.columnIMPORTE_VALE = New Global.System.Data.DataColumn("IMPORTE_VALE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_VALE)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VALES_COMPRARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VALES_COMPRARow)
        End Function
    End Class

    Partial Public Class VALES_COMPRARow
        Inherits Global.System.Data.DataRow

        Private tableVALES_COMPRA As VALES_COMPRADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVALES_COMPRA = CType(Me.Table, VALES_COMPRADataTable)
        End Sub

        Public Property IMPORTE_CIRCULANTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableVALES_COMPRA.IMPORTE_CIRCULANTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_CIRCULANTE' de la tabla 'VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableVALES_COMPRA.IMPORTE_CIRCULANTEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_USADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableVALES_COMPRA.IMPORTE_USADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_USADO' de la tabla 'VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableVALES_COMPRA.IMPORTE_USADOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_VALE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableVALES_COMPRA.IMPORTE_VALEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_VALE' de la tabla 'VALES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableVALES_COMPRA.IMPORTE_VALEColumn) = value
            End Set
        End Property
    End Class
End Class
