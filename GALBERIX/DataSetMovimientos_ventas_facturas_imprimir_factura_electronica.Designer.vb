Partial Public Class DataSetMovimientos_ventas_facturas_imprimir_factura_electronica
    Inherits Global.System.Data.DataSet

    Private tableCOPIAS_VENTAS_FACTURAS As COPIAS_VENTAS_FACTURASDataTable
    Private tableVENTAS_FACTURAS_IMPUESTOS As VENTAS_FACTURAS_IMPUESTOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_ventas_facturas_imprimir_factura_electronica"
        Me.tableCOPIAS_VENTAS_FACTURAS = New COPIAS_VENTAS_FACTURASDataTable()
        MyBase.Tables.Add(Me.tableCOPIAS_VENTAS_FACTURAS)
        Me.tableVENTAS_FACTURAS_IMPUESTOS = New VENTAS_FACTURAS_IMPUESTOSDataTable()
        MyBase.Tables.Add(Me.tableVENTAS_FACTURAS_IMPUESTOS)
    End Sub

    Public ReadOnly Property COPIAS_VENTAS_FACTURAS() As COPIAS_VENTAS_FACTURASDataTable
        Get
            Return Me.tableCOPIAS_VENTAS_FACTURAS
        End Get
    End Property

    Public ReadOnly Property VENTAS_FACTURAS_IMPUESTOS() As VENTAS_FACTURAS_IMPUESTOSDataTable
        Get
            Return Me.tableVENTAS_FACTURAS_IMPUESTOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_ventas_facturas_imprimir_factura_electronica = CType(MyBase.Clone(), DataSetMovimientos_ventas_facturas_imprimir_factura_electronica)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCOPIAS_VENTAS_FACTURAS = CType(MyBase.Tables("COPIAS_VENTAS_FACTURAS"), COPIAS_VENTAS_FACTURASDataTable)
        If Me.tableCOPIAS_VENTAS_FACTURAS IsNot Nothing Then Me.tableCOPIAS_VENTAS_FACTURAS.InitVars()
        Me.tableVENTAS_FACTURAS_IMPUESTOS = CType(MyBase.Tables("VENTAS_FACTURAS_IMPUESTOS"), VENTAS_FACTURAS_IMPUESTOSDataTable)
        If Me.tableVENTAS_FACTURAS_IMPUESTOS IsNot Nothing Then Me.tableVENTAS_FACTURAS_IMPUESTOS.InitVars()
    End Sub

    Partial Public Class COPIAS_VENTAS_FACTURASDataTable
        Inherits Global.System.Data.TypedTableBase(Of COPIAS_VENTAS_FACTURASRow)

        Private columncodigo_barra_mas_digito As Global.System.Data.DataColumn
        Private columncodigo_barra_codificado As Global.System.Data.DataColumn


        Public Sub New()
            MyBase.New()
            Me.TableName = "COPIAS_VENTAS_FACTURAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As COPIAS_VENTAS_FACTURASRow
            Get
                Return CType(Me.Rows(index), COPIAS_VENTAS_FACTURASRow)
            End Get
        End Property

        Public Sub AddCOPIAS_VENTAS_FACTURASRow(ByVal row As COPIAS_VENTAS_FACTURASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOPIAS_VENTAS_FACTURASRow() As COPIAS_VENTAS_FACTURASRow
            Return CType(Me.NewRow(), COPIAS_VENTAS_FACTURASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COPIAS_VENTAS_FACTURASDataTable = CType(MyBase.Clone(), COPIAS_VENTAS_FACTURASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COPIAS_VENTAS_FACTURASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columncodigo_barra_mas_digito = MyBase.Columns("codigo_barra_mas_digito")
            Me.columncodigo_barra_codificado = MyBase.Columns("codigo_barra_codificado")
        End Sub

        ' The invoice's columns come with the Fill; the barcode the print code computes goes in these two.
        Private Sub InitClass()
            Me.columncodigo_barra_mas_digito = New Global.System.Data.DataColumn("codigo_barra_mas_digito", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncodigo_barra_mas_digito)
            Me.columncodigo_barra_codificado = New Global.System.Data.DataColumn("codigo_barra_codificado", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncodigo_barra_codificado)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COPIAS_VENTAS_FACTURASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COPIAS_VENTAS_FACTURASRow)
        End Function
    End Class

    Partial Public Class COPIAS_VENTAS_FACTURASRow
        Inherits Global.System.Data.DataRow

        Private tableCOPIAS_VENTAS_FACTURAS As COPIAS_VENTAS_FACTURASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOPIAS_VENTAS_FACTURAS = CType(Me.Table, COPIAS_VENTAS_FACTURASDataTable)
        End Sub
    End Class

    Partial Public Class VENTAS_FACTURAS_IMPUESTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of VENTAS_FACTURAS_IMPUESTOSRow)

        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnIMPORTE As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "VENTAS_FACTURAS_IMPUESTOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As VENTAS_FACTURAS_IMPUESTOSRow
            Get
                Return CType(Me.Rows(index), VENTAS_FACTURAS_IMPUESTOSRow)
            End Get
        End Property

        Public Sub AddVENTAS_FACTURAS_IMPUESTOSRow(ByVal row As VENTAS_FACTURAS_IMPUESTOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewVENTAS_FACTURAS_IMPUESTOSRow() As VENTAS_FACTURAS_IMPUESTOSRow
            Return CType(Me.NewRow(), VENTAS_FACTURAS_IMPUESTOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VENTAS_FACTURAS_IMPUESTOSDataTable = CType(MyBase.Clone(), VENTAS_FACTURAS_IMPUESTOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VENTAS_FACTURAS_IMPUESTOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VENTAS_FACTURAS_IMPUESTOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VENTAS_FACTURAS_IMPUESTOSRow)
        End Function
    End Class

    Partial Public Class VENTAS_FACTURAS_IMPUESTOSRow
        Inherits Global.System.Data.DataRow

        Private tableVENTAS_FACTURAS_IMPUESTOS As VENTAS_FACTURAS_IMPUESTOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVENTAS_FACTURAS_IMPUESTOS = CType(Me.Table, VENTAS_FACTURAS_IMPUESTOSDataTable)
        End Sub

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'VENTAS_FACTURAS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'VENTAS_FACTURAS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.IMPORTEColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'VENTAS_FACTURAS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.RENGLONColumn) = value
            End Set
        End Property
    End Class
End Class
