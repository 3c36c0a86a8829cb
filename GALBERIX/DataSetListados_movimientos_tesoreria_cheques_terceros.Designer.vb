Partial Public Class DataSetListados_movimientos_tesoreria_cheques_terceros
    Inherits Global.System.Data.DataSet

    Private tableASIENTOS_TESORERIA_CHEQUES_TERCEROS As ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_tesoreria_cheques_terceros"
        Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS = New ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable()
        MyBase.Tables.Add(Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS)
    End Sub

    Public ReadOnly Property ASIENTOS_TESORERIA_CHEQUES_TERCEROS() As ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable
        Get
            Return Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_tesoreria_cheques_terceros = CType(MyBase.Clone(), DataSetListados_movimientos_tesoreria_cheques_terceros)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS = CType(MyBase.Tables("ASIENTOS_TESORERIA_CHEQUES_TERCEROS"), ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable)
        If Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS IsNot Nothing Then Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS.InitVars()
    End Sub

    Partial Public Class ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable
        Inherits Global.System.Data.TypedTableBase(Of ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow)

        Private columnIMPORTE As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ASIENTOS_TESORERIA_CHEQUES_TERCEROS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property IMPORTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow
            Get
                Return CType(Me.Rows(index), ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow)
            End Get
        End Property

        Public Sub AddASIENTOS_TESORERIA_CHEQUES_TERCEROSRow(ByVal row As ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewASIENTOS_TESORERIA_CHEQUES_TERCEROSRow() As ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow
            Return CType(Me.NewRow(), ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable = CType(MyBase.Clone(), ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
        End Sub

        Private Sub InitClass()
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow)
        End Function
    End Class

    Partial Public Class ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow
        Inherits Global.System.Data.DataRow

        Private tableASIENTOS_TESORERIA_CHEQUES_TERCEROS As ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS = CType(Me.Table, ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable)
        End Sub

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'ASIENTOS_TESORERIA_CHEQUES_TERCEROS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS.IMPORTEColumn) = value
            End Set
        End Property
    End Class
End Class
