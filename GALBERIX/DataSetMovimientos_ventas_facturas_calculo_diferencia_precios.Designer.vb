Partial Public Class DataSetMovimientos_ventas_facturas_calculo_diferencia_precios
    Inherits Global.System.Data.DataSet

    Private tableFACTURAS As FACTURASDataTable
    Private tableIMPORTES_DIFERENCIA As IMPORTES_DIFERENCIADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_ventas_facturas_calculo_diferencia_precios"
        Me.tableFACTURAS = New FACTURASDataTable()
        MyBase.Tables.Add(Me.tableFACTURAS)
        Me.tableIMPORTES_DIFERENCIA = New IMPORTES_DIFERENCIADataTable()
        MyBase.Tables.Add(Me.tableIMPORTES_DIFERENCIA)
    End Sub

    Public ReadOnly Property FACTURAS() As FACTURASDataTable
        Get
            Return Me.tableFACTURAS
        End Get
    End Property

    Public ReadOnly Property IMPORTES_DIFERENCIA() As IMPORTES_DIFERENCIADataTable
        Get
            Return Me.tableIMPORTES_DIFERENCIA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_ventas_facturas_calculo_diferencia_precios = CType(MyBase.Clone(), DataSetMovimientos_ventas_facturas_calculo_diferencia_precios)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableFACTURAS = CType(MyBase.Tables("FACTURAS"), FACTURASDataTable)
        If Me.tableFACTURAS IsNot Nothing Then Me.tableFACTURAS.InitVars()
        Me.tableIMPORTES_DIFERENCIA = CType(MyBase.Tables("IMPORTES_DIFERENCIA"), IMPORTES_DIFERENCIADataTable)
        If Me.tableIMPORTES_DIFERENCIA IsNot Nothing Then Me.tableIMPORTES_DIFERENCIA.InitVars()
    End Sub

    Partial Public Class FACTURASDataTable
        Inherits Global.System.Data.TypedTableBase(Of FACTURASRow)

        Private columnCHECKED As Global.System.Data.DataColumn
        Private columnNUMERO_LOCAL As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "FACTURAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CHECKEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHECKED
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

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As FACTURASRow
            Get
                Return CType(Me.Rows(index), FACTURASRow)
            End Get
        End Property

        Public Sub AddFACTURASRow(ByVal row As FACTURASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewFACTURASRow() As FACTURASRow
            Return CType(Me.NewRow(), FACTURASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FACTURASDataTable = CType(MyBase.Clone(), FACTURASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FACTURASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCHECKED = MyBase.Columns("CHECKED")
            Me.columnNUMERO_LOCAL = MyBase.Columns("NUMERO_LOCAL")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
        End Sub

        Public Function FindByNUMERO_LOCALREGISTRO(ByVal NUMERO_LOCAL As Byte, ByVal REGISTRO As Integer) As FACTURASRow
            Return CType(Me.Rows.Find(New Object() {NUMERO_LOCAL, REGISTRO}), FACTURASRow)
        End Function

        Private Sub InitClass()
            Me.columnCHECKED = New Global.System.Data.DataColumn("CHECKED", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECKED)
            Me.columnNUMERO_LOCAL = New Global.System.Data.DataColumn("NUMERO_LOCAL", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnNUMERO_LOCAL, Me.columnREGISTRO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FACTURASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FACTURASRow)
        End Function
    End Class

    Partial Public Class FACTURASRow
        Inherits Global.System.Data.DataRow

        Private tableFACTURAS As FACTURASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFACTURAS = CType(Me.Table, FACTURASDataTable)
        End Sub

        Public Property CHECKED() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS.CHECKEDColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHECKED' de la tabla 'FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableFACTURAS.CHECKEDColumn) = value
            End Set
        End Property

        Public Property NUMERO_LOCAL() As Byte
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS.NUMERO_LOCALColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL' de la tabla 'FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableFACTURAS.NUMERO_LOCALColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableFACTURAS.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableFACTURAS.REGISTROColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class IMPORTES_DIFERENCIADataTable
        Inherits Global.System.Data.TypedTableBase(Of IMPORTES_DIFERENCIARow)

        Private columnIMPORTE_DIFERENCIA As Global.System.Data.DataColumn
        Private columnTIPO_PORCENTAJE_IVA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "IMPORTES_DIFERENCIA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property IMPORTE_DIFERENCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_DIFERENCIA
            End Get
        End Property

        Public ReadOnly Property TIPO_PORCENTAJE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_PORCENTAJE_IVA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As IMPORTES_DIFERENCIARow
            Get
                Return CType(Me.Rows(index), IMPORTES_DIFERENCIARow)
            End Get
        End Property

        Public Sub AddIMPORTES_DIFERENCIARow(ByVal row As IMPORTES_DIFERENCIARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewIMPORTES_DIFERENCIARow() As IMPORTES_DIFERENCIARow
            Return CType(Me.NewRow(), IMPORTES_DIFERENCIARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IMPORTES_DIFERENCIADataTable = CType(MyBase.Clone(), IMPORTES_DIFERENCIADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IMPORTES_DIFERENCIADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnIMPORTE_DIFERENCIA = MyBase.Columns("IMPORTE_DIFERENCIA")
            Me.columnTIPO_PORCENTAJE_IVA = MyBase.Columns("TIPO_PORCENTAJE_IVA")
        End Sub

        Public Function FindByTIPO_PORCENTAJE_IVA(ByVal TIPO_PORCENTAJE_IVA As Byte) As IMPORTES_DIFERENCIARow
            Return CType(Me.Rows.Find(New Object() {TIPO_PORCENTAJE_IVA}), IMPORTES_DIFERENCIARow)
        End Function

        Private Sub InitClass()
            Me.columnIMPORTE_DIFERENCIA = New Global.System.Data.DataColumn("IMPORTE_DIFERENCIA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_DIFERENCIA)
            Me.columnTIPO_PORCENTAJE_IVA = New Global.System.Data.DataColumn("TIPO_PORCENTAJE_IVA", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_PORCENTAJE_IVA)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnTIPO_PORCENTAJE_IVA}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IMPORTES_DIFERENCIARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IMPORTES_DIFERENCIARow)
        End Function
    End Class

    Partial Public Class IMPORTES_DIFERENCIARow
        Inherits Global.System.Data.DataRow

        Private tableIMPORTES_DIFERENCIA As IMPORTES_DIFERENCIADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIMPORTES_DIFERENCIA = CType(Me.Table, IMPORTES_DIFERENCIADataTable)
        End Sub

        Public Property IMPORTE_DIFERENCIA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableIMPORTES_DIFERENCIA.IMPORTE_DIFERENCIAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_DIFERENCIA' de la tabla 'IMPORTES_DIFERENCIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableIMPORTES_DIFERENCIA.IMPORTE_DIFERENCIAColumn) = value
            End Set
        End Property

        Public Property TIPO_PORCENTAJE_IVA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableIMPORTES_DIFERENCIA.TIPO_PORCENTAJE_IVAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_PORCENTAJE_IVA' de la tabla 'IMPORTES_DIFERENCIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableIMPORTES_DIFERENCIA.TIPO_PORCENTAJE_IVAColumn) = value
            End Set
        End Property
    End Class
End Class
