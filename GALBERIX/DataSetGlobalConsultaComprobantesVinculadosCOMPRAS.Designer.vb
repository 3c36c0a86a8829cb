Partial Public Class DataSetGlobalConsultaComprobantesVinculadosCOMPRAS
    Inherits Global.System.Data.DataSet

    Private tableCOMPRAS_FACTURAS_ORDENES_PAGO_FACTURAS As COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASDataTable
    Private tableCOMPRAS_NOTAS_CREDITOS As COMPRAS_NOTAS_CREDITOSDataTable
    Private tableORDENES_PAGO_ORDENES_PAGO_FACTURAS As ORDENES_PAGO_ORDENES_PAGO_FACTURASDataTable
    Private tableORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS As ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable
    Private tableORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS As ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetGlobalConsultaComprobantesVinculadosCOMPRAS"
        Me.tableCOMPRAS_FACTURAS_ORDENES_PAGO_FACTURAS = New COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASDataTable()
        MyBase.Tables.Add(Me.tableCOMPRAS_FACTURAS_ORDENES_PAGO_FACTURAS)
        Me.tableCOMPRAS_NOTAS_CREDITOS = New COMPRAS_NOTAS_CREDITOSDataTable()
        MyBase.Tables.Add(Me.tableCOMPRAS_NOTAS_CREDITOS)
        Me.tableORDENES_PAGO_ORDENES_PAGO_FACTURAS = New ORDENES_PAGO_ORDENES_PAGO_FACTURASDataTable()
        MyBase.Tables.Add(Me.tableORDENES_PAGO_ORDENES_PAGO_FACTURAS)
        Me.tableORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS = New ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable()
        MyBase.Tables.Add(Me.tableORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS)
        Me.tableORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS = New ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable()
        MyBase.Tables.Add(Me.tableORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS)
    End Sub

    Public ReadOnly Property COMPRAS_FACTURAS_ORDENES_PAGO_FACTURAS() As COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASDataTable
        Get
            Return Me.tableCOMPRAS_FACTURAS_ORDENES_PAGO_FACTURAS
        End Get
    End Property

    Public ReadOnly Property COMPRAS_NOTAS_CREDITOS() As COMPRAS_NOTAS_CREDITOSDataTable
        Get
            Return Me.tableCOMPRAS_NOTAS_CREDITOS
        End Get
    End Property

    Public ReadOnly Property ORDENES_PAGO_ORDENES_PAGO_FACTURAS() As ORDENES_PAGO_ORDENES_PAGO_FACTURASDataTable
        Get
            Return Me.tableORDENES_PAGO_ORDENES_PAGO_FACTURAS
        End Get
    End Property

    Public ReadOnly Property ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS() As ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable
        Get
            Return Me.tableORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS
        End Get
    End Property

    Public ReadOnly Property ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS() As ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable
        Get
            Return Me.tableORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetGlobalConsultaComprobantesVinculadosCOMPRAS = CType(MyBase.Clone(), DataSetGlobalConsultaComprobantesVinculadosCOMPRAS)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCOMPRAS_FACTURAS_ORDENES_PAGO_FACTURAS = CType(MyBase.Tables("COMPRAS_FACTURAS_ORDENES_PAGO_FACTURAS"), COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASDataTable)
        If Me.tableCOMPRAS_FACTURAS_ORDENES_PAGO_FACTURAS IsNot Nothing Then Me.tableCOMPRAS_FACTURAS_ORDENES_PAGO_FACTURAS.InitVars()
        Me.tableCOMPRAS_NOTAS_CREDITOS = CType(MyBase.Tables("COMPRAS_NOTAS_CREDITOS"), COMPRAS_NOTAS_CREDITOSDataTable)
        If Me.tableCOMPRAS_NOTAS_CREDITOS IsNot Nothing Then Me.tableCOMPRAS_NOTAS_CREDITOS.InitVars()
        Me.tableORDENES_PAGO_ORDENES_PAGO_FACTURAS = CType(MyBase.Tables("ORDENES_PAGO_ORDENES_PAGO_FACTURAS"), ORDENES_PAGO_ORDENES_PAGO_FACTURASDataTable)
        If Me.tableORDENES_PAGO_ORDENES_PAGO_FACTURAS IsNot Nothing Then Me.tableORDENES_PAGO_ORDENES_PAGO_FACTURAS.InitVars()
        Me.tableORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS = CType(MyBase.Tables("ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS"), ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable)
        If Me.tableORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS IsNot Nothing Then Me.tableORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS.InitVars()
        Me.tableORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS = CType(MyBase.Tables("ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS"), ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable)
        If Me.tableORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS IsNot Nothing Then Me.tableORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS.InitVars()
    End Sub

    Partial Public Class COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASDataTable
        Inherits Global.System.Data.TypedTableBase(Of COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "COMPRAS_FACTURAS_ORDENES_PAGO_FACTURAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASRow
            Get
                Return CType(Me.Rows(index), COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASRow)
            End Get
        End Property

        Public Sub AddCOMPRAS_FACTURAS_ORDENES_PAGO_FACTURASRow(ByVal row As COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOMPRAS_FACTURAS_ORDENES_PAGO_FACTURASRow() As COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASRow
            Return CType(Me.NewRow(), COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASDataTable = CType(MyBase.Clone(), COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASRow)
        End Function
    End Class

    Partial Public Class COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASRow
        Inherits Global.System.Data.DataRow

        Private tableCOMPRAS_FACTURAS_ORDENES_PAGO_FACTURAS As COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMPRAS_FACTURAS_ORDENES_PAGO_FACTURAS = CType(Me.Table, COMPRAS_FACTURAS_ORDENES_PAGO_FACTURASDataTable)
        End Sub
    End Class

    Partial Public Class COMPRAS_NOTAS_CREDITOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of COMPRAS_NOTAS_CREDITOSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "COMPRAS_NOTAS_CREDITOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As COMPRAS_NOTAS_CREDITOSRow
            Get
                Return CType(Me.Rows(index), COMPRAS_NOTAS_CREDITOSRow)
            End Get
        End Property

        Public Sub AddCOMPRAS_NOTAS_CREDITOSRow(ByVal row As COMPRAS_NOTAS_CREDITOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOMPRAS_NOTAS_CREDITOSRow() As COMPRAS_NOTAS_CREDITOSRow
            Return CType(Me.NewRow(), COMPRAS_NOTAS_CREDITOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMPRAS_NOTAS_CREDITOSDataTable = CType(MyBase.Clone(), COMPRAS_NOTAS_CREDITOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMPRAS_NOTAS_CREDITOSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMPRAS_NOTAS_CREDITOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMPRAS_NOTAS_CREDITOSRow)
        End Function
    End Class

    Partial Public Class COMPRAS_NOTAS_CREDITOSRow
        Inherits Global.System.Data.DataRow

        Private tableCOMPRAS_NOTAS_CREDITOS As COMPRAS_NOTAS_CREDITOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMPRAS_NOTAS_CREDITOS = CType(Me.Table, COMPRAS_NOTAS_CREDITOSDataTable)
        End Sub
    End Class

    Partial Public Class ORDENES_PAGO_ORDENES_PAGO_FACTURASDataTable
        Inherits Global.System.Data.TypedTableBase(Of ORDENES_PAGO_ORDENES_PAGO_FACTURASRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "ORDENES_PAGO_ORDENES_PAGO_FACTURAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ORDENES_PAGO_ORDENES_PAGO_FACTURASRow
            Get
                Return CType(Me.Rows(index), ORDENES_PAGO_ORDENES_PAGO_FACTURASRow)
            End Get
        End Property

        Public Sub AddORDENES_PAGO_ORDENES_PAGO_FACTURASRow(ByVal row As ORDENES_PAGO_ORDENES_PAGO_FACTURASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewORDENES_PAGO_ORDENES_PAGO_FACTURASRow() As ORDENES_PAGO_ORDENES_PAGO_FACTURASRow
            Return CType(Me.NewRow(), ORDENES_PAGO_ORDENES_PAGO_FACTURASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ORDENES_PAGO_ORDENES_PAGO_FACTURASDataTable = CType(MyBase.Clone(), ORDENES_PAGO_ORDENES_PAGO_FACTURASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ORDENES_PAGO_ORDENES_PAGO_FACTURASDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ORDENES_PAGO_ORDENES_PAGO_FACTURASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ORDENES_PAGO_ORDENES_PAGO_FACTURASRow)
        End Function
    End Class

    Partial Public Class ORDENES_PAGO_ORDENES_PAGO_FACTURASRow
        Inherits Global.System.Data.DataRow

        Private tableORDENES_PAGO_ORDENES_PAGO_FACTURAS As ORDENES_PAGO_ORDENES_PAGO_FACTURASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableORDENES_PAGO_ORDENES_PAGO_FACTURAS = CType(Me.Table, ORDENES_PAGO_ORDENES_PAGO_FACTURASDataTable)
        End Sub
    End Class

    Partial Public Class ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow
            Get
                Return CType(Me.Rows(index), ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow)
            End Get
        End Property

        Public Sub AddORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow(ByVal row As ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow() As ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow
            Return CType(Me.NewRow(), ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable = CType(MyBase.Clone(), ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow)
        End Function
    End Class

    Partial Public Class ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow
        Inherits Global.System.Data.DataRow

        Private tableORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS As ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS = CType(Me.Table, ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable)
        End Sub
    End Class

    Partial Public Class ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow
            Get
                Return CType(Me.Rows(index), ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow)
            End Get
        End Property

        Public Sub AddORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow(ByVal row As ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow() As ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow
            Return CType(Me.NewRow(), ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable = CType(MyBase.Clone(), ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow)
        End Function
    End Class

    Partial Public Class ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow
        Inherits Global.System.Data.DataRow

        Private tableORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS As ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS = CType(Me.Table, ORDENES_PAGO_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable)
        End Sub
    End Class
End Class
