Partial Public Class DataSetGlobalConsultaComprobantesVinculadosVENTAS
    Inherits Global.System.Data.DataSet

    Private tableRECIBOS_RECIBOS_FACTURAS As RECIBOS_RECIBOS_FACTURASDataTable
    Private tableRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS As RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable
    Private tableRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS As RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable
    Private tableVENTAS_FACTURAS_RECIBOS_FACTURAS As VENTAS_FACTURAS_RECIBOS_FACTURASDataTable
    Private tableVENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS As VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSDataTable
    Private tableVENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS As VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASDataTable
    Private tableVENTAS_NOTAS_CREDITOS As VENTAS_NOTAS_CREDITOSDataTable
    Private tableVENTAS_REMITOS_VENTAS_FACTURAS_REMITOS As VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSDataTable
    Private tableVENTAS_REMITOS_VENTAS_REMITOS_FACTURAS As VENTAS_REMITOS_VENTAS_REMITOS_FACTURASDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetGlobalConsultaComprobantesVinculadosVENTAS"
        Me.tableRECIBOS_RECIBOS_FACTURAS = New RECIBOS_RECIBOS_FACTURASDataTable()
        MyBase.Tables.Add(Me.tableRECIBOS_RECIBOS_FACTURAS)
        Me.tableRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS = New RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable()
        MyBase.Tables.Add(Me.tableRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS)
        Me.tableRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS = New RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable()
        MyBase.Tables.Add(Me.tableRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS)
        Me.tableVENTAS_FACTURAS_RECIBOS_FACTURAS = New VENTAS_FACTURAS_RECIBOS_FACTURASDataTable()
        MyBase.Tables.Add(Me.tableVENTAS_FACTURAS_RECIBOS_FACTURAS)
        Me.tableVENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS = New VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSDataTable()
        MyBase.Tables.Add(Me.tableVENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS)
        Me.tableVENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS = New VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASDataTable()
        MyBase.Tables.Add(Me.tableVENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS)
        Me.tableVENTAS_NOTAS_CREDITOS = New VENTAS_NOTAS_CREDITOSDataTable()
        MyBase.Tables.Add(Me.tableVENTAS_NOTAS_CREDITOS)
        Me.tableVENTAS_REMITOS_VENTAS_FACTURAS_REMITOS = New VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSDataTable()
        MyBase.Tables.Add(Me.tableVENTAS_REMITOS_VENTAS_FACTURAS_REMITOS)
        Me.tableVENTAS_REMITOS_VENTAS_REMITOS_FACTURAS = New VENTAS_REMITOS_VENTAS_REMITOS_FACTURASDataTable()
        MyBase.Tables.Add(Me.tableVENTAS_REMITOS_VENTAS_REMITOS_FACTURAS)
    End Sub

    Public ReadOnly Property RECIBOS_RECIBOS_FACTURAS() As RECIBOS_RECIBOS_FACTURASDataTable
        Get
            Return Me.tableRECIBOS_RECIBOS_FACTURAS
        End Get
    End Property

    Public ReadOnly Property RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS() As RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable
        Get
            Return Me.tableRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS
        End Get
    End Property

    Public ReadOnly Property RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS() As RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable
        Get
            Return Me.tableRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS
        End Get
    End Property

    Public ReadOnly Property VENTAS_FACTURAS_RECIBOS_FACTURAS() As VENTAS_FACTURAS_RECIBOS_FACTURASDataTable
        Get
            Return Me.tableVENTAS_FACTURAS_RECIBOS_FACTURAS
        End Get
    End Property

    Public ReadOnly Property VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS() As VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSDataTable
        Get
            Return Me.tableVENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS
        End Get
    End Property

    Public ReadOnly Property VENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS() As VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASDataTable
        Get
            Return Me.tableVENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS
        End Get
    End Property

    Public ReadOnly Property VENTAS_NOTAS_CREDITOS() As VENTAS_NOTAS_CREDITOSDataTable
        Get
            Return Me.tableVENTAS_NOTAS_CREDITOS
        End Get
    End Property

    Public ReadOnly Property VENTAS_REMITOS_VENTAS_FACTURAS_REMITOS() As VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSDataTable
        Get
            Return Me.tableVENTAS_REMITOS_VENTAS_FACTURAS_REMITOS
        End Get
    End Property

    Public ReadOnly Property VENTAS_REMITOS_VENTAS_REMITOS_FACTURAS() As VENTAS_REMITOS_VENTAS_REMITOS_FACTURASDataTable
        Get
            Return Me.tableVENTAS_REMITOS_VENTAS_REMITOS_FACTURAS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetGlobalConsultaComprobantesVinculadosVENTAS = CType(MyBase.Clone(), DataSetGlobalConsultaComprobantesVinculadosVENTAS)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableRECIBOS_RECIBOS_FACTURAS = CType(MyBase.Tables("RECIBOS_RECIBOS_FACTURAS"), RECIBOS_RECIBOS_FACTURASDataTable)
        If Me.tableRECIBOS_RECIBOS_FACTURAS IsNot Nothing Then Me.tableRECIBOS_RECIBOS_FACTURAS.InitVars()
        Me.tableRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS = CType(MyBase.Tables("RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS"), RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable)
        If Me.tableRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS IsNot Nothing Then Me.tableRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS.InitVars()
        Me.tableRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS = CType(MyBase.Tables("RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS"), RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable)
        If Me.tableRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS IsNot Nothing Then Me.tableRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS.InitVars()
        Me.tableVENTAS_FACTURAS_RECIBOS_FACTURAS = CType(MyBase.Tables("VENTAS_FACTURAS_RECIBOS_FACTURAS"), VENTAS_FACTURAS_RECIBOS_FACTURASDataTable)
        If Me.tableVENTAS_FACTURAS_RECIBOS_FACTURAS IsNot Nothing Then Me.tableVENTAS_FACTURAS_RECIBOS_FACTURAS.InitVars()
        Me.tableVENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS = CType(MyBase.Tables("VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS"), VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSDataTable)
        If Me.tableVENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS IsNot Nothing Then Me.tableVENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS.InitVars()
        Me.tableVENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS = CType(MyBase.Tables("VENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS"), VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASDataTable)
        If Me.tableVENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS IsNot Nothing Then Me.tableVENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS.InitVars()
        Me.tableVENTAS_NOTAS_CREDITOS = CType(MyBase.Tables("VENTAS_NOTAS_CREDITOS"), VENTAS_NOTAS_CREDITOSDataTable)
        If Me.tableVENTAS_NOTAS_CREDITOS IsNot Nothing Then Me.tableVENTAS_NOTAS_CREDITOS.InitVars()
        Me.tableVENTAS_REMITOS_VENTAS_FACTURAS_REMITOS = CType(MyBase.Tables("VENTAS_REMITOS_VENTAS_FACTURAS_REMITOS"), VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSDataTable)
        If Me.tableVENTAS_REMITOS_VENTAS_FACTURAS_REMITOS IsNot Nothing Then Me.tableVENTAS_REMITOS_VENTAS_FACTURAS_REMITOS.InitVars()
        Me.tableVENTAS_REMITOS_VENTAS_REMITOS_FACTURAS = CType(MyBase.Tables("VENTAS_REMITOS_VENTAS_REMITOS_FACTURAS"), VENTAS_REMITOS_VENTAS_REMITOS_FACTURASDataTable)
        If Me.tableVENTAS_REMITOS_VENTAS_REMITOS_FACTURAS IsNot Nothing Then Me.tableVENTAS_REMITOS_VENTAS_REMITOS_FACTURAS.InitVars()
    End Sub

    Partial Public Class RECIBOS_RECIBOS_FACTURASDataTable
        Inherits Global.System.Data.TypedTableBase(Of RECIBOS_RECIBOS_FACTURASRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "RECIBOS_RECIBOS_FACTURAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RECIBOS_RECIBOS_FACTURASRow
            Get
                Return CType(Me.Rows(index), RECIBOS_RECIBOS_FACTURASRow)
            End Get
        End Property

        Public Sub AddRECIBOS_RECIBOS_FACTURASRow(ByVal row As RECIBOS_RECIBOS_FACTURASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRECIBOS_RECIBOS_FACTURASRow() As RECIBOS_RECIBOS_FACTURASRow
            Return CType(Me.NewRow(), RECIBOS_RECIBOS_FACTURASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RECIBOS_RECIBOS_FACTURASDataTable = CType(MyBase.Clone(), RECIBOS_RECIBOS_FACTURASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RECIBOS_RECIBOS_FACTURASDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RECIBOS_RECIBOS_FACTURASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RECIBOS_RECIBOS_FACTURASRow)
        End Function
    End Class

    Partial Public Class RECIBOS_RECIBOS_FACTURASRow
        Inherits Global.System.Data.DataRow

        Private tableRECIBOS_RECIBOS_FACTURAS As RECIBOS_RECIBOS_FACTURASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRECIBOS_RECIBOS_FACTURAS = CType(Me.Table, RECIBOS_RECIBOS_FACTURASDataTable)
        End Sub
    End Class

    Partial Public Class RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow
            Get
                Return CType(Me.Rows(index), RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow)
            End Get
        End Property

        Public Sub AddRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow(ByVal row As RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow() As RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow
            Return CType(Me.NewRow(), RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable = CType(MyBase.Clone(), RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow)
        End Function
    End Class

    Partial Public Class RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSRow
        Inherits Global.System.Data.DataRow

        Private tableRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS As RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOS = CType(Me.Table, RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_DERIVADOSDataTable)
        End Sub
    End Class

    Partial Public Class RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow
            Get
                Return CType(Me.Rows(index), RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow)
            End Get
        End Property

        Public Sub AddRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow(ByVal row As RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow() As RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow
            Return CType(Me.NewRow(), RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable = CType(MyBase.Clone(), RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow)
        End Function
    End Class

    Partial Public Class RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSRow
        Inherits Global.System.Data.DataRow

        Private tableRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS As RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOS = CType(Me.Table, RECIBOS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_PRIMITIVOSDataTable)
        End Sub
    End Class

    Partial Public Class VENTAS_FACTURAS_RECIBOS_FACTURASDataTable
        Inherits Global.System.Data.TypedTableBase(Of VENTAS_FACTURAS_RECIBOS_FACTURASRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "VENTAS_FACTURAS_RECIBOS_FACTURAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As VENTAS_FACTURAS_RECIBOS_FACTURASRow
            Get
                Return CType(Me.Rows(index), VENTAS_FACTURAS_RECIBOS_FACTURASRow)
            End Get
        End Property

        Public Sub AddVENTAS_FACTURAS_RECIBOS_FACTURASRow(ByVal row As VENTAS_FACTURAS_RECIBOS_FACTURASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewVENTAS_FACTURAS_RECIBOS_FACTURASRow() As VENTAS_FACTURAS_RECIBOS_FACTURASRow
            Return CType(Me.NewRow(), VENTAS_FACTURAS_RECIBOS_FACTURASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VENTAS_FACTURAS_RECIBOS_FACTURASDataTable = CType(MyBase.Clone(), VENTAS_FACTURAS_RECIBOS_FACTURASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VENTAS_FACTURAS_RECIBOS_FACTURASDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VENTAS_FACTURAS_RECIBOS_FACTURASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VENTAS_FACTURAS_RECIBOS_FACTURASRow)
        End Function
    End Class

    Partial Public Class VENTAS_FACTURAS_RECIBOS_FACTURASRow
        Inherits Global.System.Data.DataRow

        Private tableVENTAS_FACTURAS_RECIBOS_FACTURAS As VENTAS_FACTURAS_RECIBOS_FACTURASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVENTAS_FACTURAS_RECIBOS_FACTURAS = CType(Me.Table, VENTAS_FACTURAS_RECIBOS_FACTURASDataTable)
        End Sub
    End Class

    Partial Public Class VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSRow
            Get
                Return CType(Me.Rows(index), VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSRow)
            End Get
        End Property

        Public Sub AddVENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSRow(ByVal row As VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewVENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSRow() As VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSRow
            Return CType(Me.NewRow(), VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSDataTable = CType(MyBase.Clone(), VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSRow)
        End Function
    End Class

    Partial Public Class VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSRow
        Inherits Global.System.Data.DataRow

        Private tableVENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS As VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVENTAS_FACTURAS_VENTAS_FACTURAS_REMITOS = CType(Me.Table, VENTAS_FACTURAS_VENTAS_FACTURAS_REMITOSDataTable)
        End Sub
    End Class

    Partial Public Class VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASDataTable
        Inherits Global.System.Data.TypedTableBase(Of VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "VENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASRow
            Get
                Return CType(Me.Rows(index), VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASRow)
            End Get
        End Property

        Public Sub AddVENTAS_FACTURAS_VENTAS_REMITOS_FACTURASRow(ByVal row As VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewVENTAS_FACTURAS_VENTAS_REMITOS_FACTURASRow() As VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASRow
            Return CType(Me.NewRow(), VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASDataTable = CType(MyBase.Clone(), VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASRow)
        End Function
    End Class

    Partial Public Class VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASRow
        Inherits Global.System.Data.DataRow

        Private tableVENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS As VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVENTAS_FACTURAS_VENTAS_REMITOS_FACTURAS = CType(Me.Table, VENTAS_FACTURAS_VENTAS_REMITOS_FACTURASDataTable)
        End Sub
    End Class

    Partial Public Class VENTAS_NOTAS_CREDITOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of VENTAS_NOTAS_CREDITOSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "VENTAS_NOTAS_CREDITOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As VENTAS_NOTAS_CREDITOSRow
            Get
                Return CType(Me.Rows(index), VENTAS_NOTAS_CREDITOSRow)
            End Get
        End Property

        Public Sub AddVENTAS_NOTAS_CREDITOSRow(ByVal row As VENTAS_NOTAS_CREDITOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewVENTAS_NOTAS_CREDITOSRow() As VENTAS_NOTAS_CREDITOSRow
            Return CType(Me.NewRow(), VENTAS_NOTAS_CREDITOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VENTAS_NOTAS_CREDITOSDataTable = CType(MyBase.Clone(), VENTAS_NOTAS_CREDITOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VENTAS_NOTAS_CREDITOSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VENTAS_NOTAS_CREDITOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VENTAS_NOTAS_CREDITOSRow)
        End Function
    End Class

    Partial Public Class VENTAS_NOTAS_CREDITOSRow
        Inherits Global.System.Data.DataRow

        Private tableVENTAS_NOTAS_CREDITOS As VENTAS_NOTAS_CREDITOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVENTAS_NOTAS_CREDITOS = CType(Me.Table, VENTAS_NOTAS_CREDITOSDataTable)
        End Sub
    End Class

    Partial Public Class VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "VENTAS_REMITOS_VENTAS_FACTURAS_REMITOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSRow
            Get
                Return CType(Me.Rows(index), VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSRow)
            End Get
        End Property

        Public Sub AddVENTAS_REMITOS_VENTAS_FACTURAS_REMITOSRow(ByVal row As VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewVENTAS_REMITOS_VENTAS_FACTURAS_REMITOSRow() As VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSRow
            Return CType(Me.NewRow(), VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSDataTable = CType(MyBase.Clone(), VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSRow)
        End Function
    End Class

    Partial Public Class VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSRow
        Inherits Global.System.Data.DataRow

        Private tableVENTAS_REMITOS_VENTAS_FACTURAS_REMITOS As VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVENTAS_REMITOS_VENTAS_FACTURAS_REMITOS = CType(Me.Table, VENTAS_REMITOS_VENTAS_FACTURAS_REMITOSDataTable)
        End Sub
    End Class

    Partial Public Class VENTAS_REMITOS_VENTAS_REMITOS_FACTURASDataTable
        Inherits Global.System.Data.TypedTableBase(Of VENTAS_REMITOS_VENTAS_REMITOS_FACTURASRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "VENTAS_REMITOS_VENTAS_REMITOS_FACTURAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As VENTAS_REMITOS_VENTAS_REMITOS_FACTURASRow
            Get
                Return CType(Me.Rows(index), VENTAS_REMITOS_VENTAS_REMITOS_FACTURASRow)
            End Get
        End Property

        Public Sub AddVENTAS_REMITOS_VENTAS_REMITOS_FACTURASRow(ByVal row As VENTAS_REMITOS_VENTAS_REMITOS_FACTURASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewVENTAS_REMITOS_VENTAS_REMITOS_FACTURASRow() As VENTAS_REMITOS_VENTAS_REMITOS_FACTURASRow
            Return CType(Me.NewRow(), VENTAS_REMITOS_VENTAS_REMITOS_FACTURASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VENTAS_REMITOS_VENTAS_REMITOS_FACTURASDataTable = CType(MyBase.Clone(), VENTAS_REMITOS_VENTAS_REMITOS_FACTURASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VENTAS_REMITOS_VENTAS_REMITOS_FACTURASDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VENTAS_REMITOS_VENTAS_REMITOS_FACTURASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VENTAS_REMITOS_VENTAS_REMITOS_FACTURASRow)
        End Function
    End Class

    Partial Public Class VENTAS_REMITOS_VENTAS_REMITOS_FACTURASRow
        Inherits Global.System.Data.DataRow

        Private tableVENTAS_REMITOS_VENTAS_REMITOS_FACTURAS As VENTAS_REMITOS_VENTAS_REMITOS_FACTURASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVENTAS_REMITOS_VENTAS_REMITOS_FACTURAS = CType(Me.Table, VENTAS_REMITOS_VENTAS_REMITOS_FACTURASDataTable)
        End Sub
    End Class
End Class
