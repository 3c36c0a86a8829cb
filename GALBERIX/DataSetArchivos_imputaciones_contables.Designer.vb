Partial Public Class DataSetArchivos_imputaciones_contables
    Inherits Global.System.Data.DataSet

    Private tableCOMPRAS As COMPRASDataTable
    Private tableIMPUESTOS As IMPUESTOSDataTable
    Private tableORDENES_PAGO As ORDENES_PAGODataTable
    Private tableRECIBOS As RECIBOSDataTable
    Private tableVALES_COMPRAS As VALES_COMPRASDataTable
    Private tableVENTAS As VENTASDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetArchivos_imputaciones_contables"
        Me.tableCOMPRAS = New COMPRASDataTable()
        MyBase.Tables.Add(Me.tableCOMPRAS)
        Me.tableIMPUESTOS = New IMPUESTOSDataTable()
        MyBase.Tables.Add(Me.tableIMPUESTOS)
        Me.tableORDENES_PAGO = New ORDENES_PAGODataTable()
        MyBase.Tables.Add(Me.tableORDENES_PAGO)
        Me.tableRECIBOS = New RECIBOSDataTable()
        MyBase.Tables.Add(Me.tableRECIBOS)
        Me.tableVALES_COMPRAS = New VALES_COMPRASDataTable()
        MyBase.Tables.Add(Me.tableVALES_COMPRAS)
        Me.tableVENTAS = New VENTASDataTable()
        MyBase.Tables.Add(Me.tableVENTAS)
    End Sub

    Public ReadOnly Property COMPRAS() As COMPRASDataTable
        Get
            Return Me.tableCOMPRAS
        End Get
    End Property

    Public ReadOnly Property IMPUESTOS() As IMPUESTOSDataTable
        Get
            Return Me.tableIMPUESTOS
        End Get
    End Property

    Public ReadOnly Property ORDENES_PAGO() As ORDENES_PAGODataTable
        Get
            Return Me.tableORDENES_PAGO
        End Get
    End Property

    Public ReadOnly Property RECIBOS() As RECIBOSDataTable
        Get
            Return Me.tableRECIBOS
        End Get
    End Property

    Public ReadOnly Property VALES_COMPRAS() As VALES_COMPRASDataTable
        Get
            Return Me.tableVALES_COMPRAS
        End Get
    End Property

    Public ReadOnly Property VENTAS() As VENTASDataTable
        Get
            Return Me.tableVENTAS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetArchivos_imputaciones_contables = CType(MyBase.Clone(), DataSetArchivos_imputaciones_contables)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCOMPRAS = CType(MyBase.Tables("COMPRAS"), COMPRASDataTable)
        If Me.tableCOMPRAS IsNot Nothing Then Me.tableCOMPRAS.InitVars()
        Me.tableIMPUESTOS = CType(MyBase.Tables("IMPUESTOS"), IMPUESTOSDataTable)
        If Me.tableIMPUESTOS IsNot Nothing Then Me.tableIMPUESTOS.InitVars()
        Me.tableORDENES_PAGO = CType(MyBase.Tables("ORDENES_PAGO"), ORDENES_PAGODataTable)
        If Me.tableORDENES_PAGO IsNot Nothing Then Me.tableORDENES_PAGO.InitVars()
        Me.tableRECIBOS = CType(MyBase.Tables("RECIBOS"), RECIBOSDataTable)
        If Me.tableRECIBOS IsNot Nothing Then Me.tableRECIBOS.InitVars()
        Me.tableVALES_COMPRAS = CType(MyBase.Tables("VALES_COMPRAS"), VALES_COMPRASDataTable)
        If Me.tableVALES_COMPRAS IsNot Nothing Then Me.tableVALES_COMPRAS.InitVars()
        Me.tableVENTAS = CType(MyBase.Tables("VENTAS"), VENTASDataTable)
        If Me.tableVENTAS IsNot Nothing Then Me.tableVENTAS.InitVars()
    End Sub

    Partial Public Class COMPRASDataTable
        Inherits Global.System.Data.TypedTableBase(Of COMPRASRow)

        Private columnCODIGO_IMPUTACION As Global.System.Data.DataColumn
        Private columnCOMENTARIOS As Global.System.Data.DataColumn
        Private columnDESCRIPCION_IMPUTACION As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "COMPRAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGO_IMPUTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_IMPUTACION
            End Get
        End Property

        Public ReadOnly Property COMENTARIOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMENTARIOS
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_IMPUTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_IMPUTACION
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As COMPRASRow
            Get
                Return CType(Me.Rows(index), COMPRASRow)
            End Get
        End Property

        Public Sub AddCOMPRASRow(ByVal row As COMPRASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOMPRASRow() As COMPRASRow
            Return CType(Me.NewRow(), COMPRASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMPRASDataTable = CType(MyBase.Clone(), COMPRASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMPRASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO_IMPUTACION = MyBase.Columns("CODIGO_IMPUTACION")
            Me.columnCOMENTARIOS = MyBase.Columns("COMENTARIOS")
            Me.columnDESCRIPCION_IMPUTACION = MyBase.Columns("DESCRIPCION_IMPUTACION")
            Me.columnDESCRIPCION_TIPO = MyBase.Columns("DESCRIPCION_TIPO")
            Me.columnTIPO = MyBase.Columns("TIPO")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO_IMPUTACION = New Global.System.Data.DataColumn("CODIGO_IMPUTACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_IMPUTACION)
            Me.columnCOMENTARIOS = New Global.System.Data.DataColumn("COMENTARIOS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMENTARIOS)
            Me.columnDESCRIPCION_IMPUTACION = New Global.System.Data.DataColumn("DESCRIPCION_IMPUTACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_IMPUTACION)
            Me.columnDESCRIPCION_TIPO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMPRASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMPRASRow)
        End Function
    End Class

    Partial Public Class COMPRASRow
        Inherits Global.System.Data.DataRow

        Private tableCOMPRAS As COMPRASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMPRAS = CType(Me.Table, COMPRASDataTable)
        End Sub

        Public Property CODIGO_IMPUTACION() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.CODIGO_IMPUTACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_IMPUTACION' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPRAS.CODIGO_IMPUTACIONColumn) = value
            End Set
        End Property

        Public Property COMENTARIOS() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.COMENTARIOSColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COMENTARIOS' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPRAS.COMENTARIOSColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_IMPUTACION() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.DESCRIPCION_IMPUTACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_IMPUTACION' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPRAS.DESCRIPCION_IMPUTACIONColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_TIPO() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.DESCRIPCION_TIPOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPRAS.DESCRIPCION_TIPOColumn) = value
            End Set
        End Property

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCOMPRAS.TIPOColumn) = value
            End Set
        End Property

        Public Function IsCODIGO_IMPUTACIONNull() As Boolean
            Return Me.IsNull(Me.tableCOMPRAS.CODIGO_IMPUTACIONColumn)
        End Function
    End Class

    Partial Public Class IMPUESTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of IMPUESTOSRow)

        Private columnCODIGO_IMPUTACION As Global.System.Data.DataColumn
        Private columnCOMENTARIOS As Global.System.Data.DataColumn
        Private columnDESCRIPCION_IMPUTACION As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "IMPUESTOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGO_IMPUTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_IMPUTACION
            End Get
        End Property

        Public ReadOnly Property COMENTARIOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMENTARIOS
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_IMPUTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_IMPUTACION
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As IMPUESTOSRow
            Get
                Return CType(Me.Rows(index), IMPUESTOSRow)
            End Get
        End Property

        Public Sub AddIMPUESTOSRow(ByVal row As IMPUESTOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewIMPUESTOSRow() As IMPUESTOSRow
            Return CType(Me.NewRow(), IMPUESTOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IMPUESTOSDataTable = CType(MyBase.Clone(), IMPUESTOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IMPUESTOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO_IMPUTACION = MyBase.Columns("CODIGO_IMPUTACION")
            Me.columnCOMENTARIOS = MyBase.Columns("COMENTARIOS")
            Me.columnDESCRIPCION_IMPUTACION = MyBase.Columns("DESCRIPCION_IMPUTACION")
            Me.columnDESCRIPCION_TIPO = MyBase.Columns("DESCRIPCION_TIPO")
            Me.columnTIPO = MyBase.Columns("TIPO")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO_IMPUTACION = New Global.System.Data.DataColumn("CODIGO_IMPUTACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_IMPUTACION)
            Me.columnCOMENTARIOS = New Global.System.Data.DataColumn("COMENTARIOS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMENTARIOS)
            Me.columnDESCRIPCION_IMPUTACION = New Global.System.Data.DataColumn("DESCRIPCION_IMPUTACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_IMPUTACION)
            Me.columnDESCRIPCION_TIPO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IMPUESTOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IMPUESTOSRow)
        End Function
    End Class

    Partial Public Class IMPUESTOSRow
        Inherits Global.System.Data.DataRow

        Private tableIMPUESTOS As IMPUESTOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIMPUESTOS = CType(Me.Table, IMPUESTOSDataTable)
        End Sub

        Public Property CODIGO_IMPUTACION() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUESTOS.CODIGO_IMPUTACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_IMPUTACION' de la tabla 'IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUESTOS.CODIGO_IMPUTACIONColumn) = value
            End Set
        End Property

        Public Property COMENTARIOS() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUESTOS.COMENTARIOSColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COMENTARIOS' de la tabla 'IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUESTOS.COMENTARIOSColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_IMPUTACION() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUESTOS.DESCRIPCION_IMPUTACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_IMPUTACION' de la tabla 'IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUESTOS.DESCRIPCION_IMPUTACIONColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_TIPO() As String
            Get
                Try
                    Return CType(Me(Me.tableIMPUESTOS.DESCRIPCION_TIPOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO' de la tabla 'IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIMPUESTOS.DESCRIPCION_TIPOColumn) = value
            End Set
        End Property

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableIMPUESTOS.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableIMPUESTOS.TIPOColumn) = value
            End Set
        End Property

        Public Function IsCODIGO_IMPUTACIONNull() As Boolean
            Return Me.IsNull(Me.tableIMPUESTOS.CODIGO_IMPUTACIONColumn)
        End Function
    End Class

    Partial Public Class ORDENES_PAGODataTable
        Inherits Global.System.Data.TypedTableBase(Of ORDENES_PAGORow)

        Private columnCODIGO_IMPUTACION As Global.System.Data.DataColumn
        Private columnCOMENTARIOS As Global.System.Data.DataColumn
        Private columnDESCRIPCION_IMPUTACION As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ORDENES_PAGO"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGO_IMPUTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_IMPUTACION
            End Get
        End Property

        Public ReadOnly Property COMENTARIOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMENTARIOS
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_IMPUTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_IMPUTACION
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As ORDENES_PAGORow
            Get
                Return CType(Me.Rows(index), ORDENES_PAGORow)
            End Get
        End Property

        Public Sub AddORDENES_PAGORow(ByVal row As ORDENES_PAGORow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewORDENES_PAGORow() As ORDENES_PAGORow
            Return CType(Me.NewRow(), ORDENES_PAGORow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ORDENES_PAGODataTable = CType(MyBase.Clone(), ORDENES_PAGODataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ORDENES_PAGODataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO_IMPUTACION = MyBase.Columns("CODIGO_IMPUTACION")
            Me.columnCOMENTARIOS = MyBase.Columns("COMENTARIOS")
            Me.columnDESCRIPCION_IMPUTACION = MyBase.Columns("DESCRIPCION_IMPUTACION")
            Me.columnDESCRIPCION_TIPO = MyBase.Columns("DESCRIPCION_TIPO")
            Me.columnTIPO = MyBase.Columns("TIPO")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO_IMPUTACION = New Global.System.Data.DataColumn("CODIGO_IMPUTACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_IMPUTACION)
            Me.columnCOMENTARIOS = New Global.System.Data.DataColumn("COMENTARIOS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMENTARIOS)
            Me.columnDESCRIPCION_IMPUTACION = New Global.System.Data.DataColumn("DESCRIPCION_IMPUTACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_IMPUTACION)
            Me.columnDESCRIPCION_TIPO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ORDENES_PAGORow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ORDENES_PAGORow)
        End Function
    End Class

    Partial Public Class ORDENES_PAGORow
        Inherits Global.System.Data.DataRow

        Private tableORDENES_PAGO As ORDENES_PAGODataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableORDENES_PAGO = CType(Me.Table, ORDENES_PAGODataTable)
        End Sub

        Public Property CODIGO_IMPUTACION() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.CODIGO_IMPUTACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_IMPUTACION' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO.CODIGO_IMPUTACIONColumn) = value
            End Set
        End Property

        Public Property COMENTARIOS() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.COMENTARIOSColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COMENTARIOS' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO.COMENTARIOSColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_IMPUTACION() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.DESCRIPCION_IMPUTACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_IMPUTACION' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO.DESCRIPCION_IMPUTACIONColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_TIPO() As String
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.DESCRIPCION_TIPOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableORDENES_PAGO.DESCRIPCION_TIPOColumn) = value
            End Set
        End Property

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableORDENES_PAGO.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableORDENES_PAGO.TIPOColumn) = value
            End Set
        End Property

        Public Function IsCODIGO_IMPUTACIONNull() As Boolean
            Return Me.IsNull(Me.tableORDENES_PAGO.CODIGO_IMPUTACIONColumn)
        End Function
    End Class

    Partial Public Class RECIBOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of RECIBOSRow)

        Private columnCODIGO_IMPUTACION As Global.System.Data.DataColumn
        Private columnCOMENTARIOS As Global.System.Data.DataColumn
        Private columnDESCRIPCION_IMPUTACION As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "RECIBOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGO_IMPUTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_IMPUTACION
            End Get
        End Property

        Public ReadOnly Property COMENTARIOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMENTARIOS
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_IMPUTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_IMPUTACION
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As RECIBOSRow
            Get
                Return CType(Me.Rows(index), RECIBOSRow)
            End Get
        End Property

        Public Sub AddRECIBOSRow(ByVal row As RECIBOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRECIBOSRow() As RECIBOSRow
            Return CType(Me.NewRow(), RECIBOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RECIBOSDataTable = CType(MyBase.Clone(), RECIBOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RECIBOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO_IMPUTACION = MyBase.Columns("CODIGO_IMPUTACION")
            Me.columnCOMENTARIOS = MyBase.Columns("COMENTARIOS")
            Me.columnDESCRIPCION_IMPUTACION = MyBase.Columns("DESCRIPCION_IMPUTACION")
            Me.columnDESCRIPCION_TIPO = MyBase.Columns("DESCRIPCION_TIPO")
            Me.columnTIPO = MyBase.Columns("TIPO")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO_IMPUTACION = New Global.System.Data.DataColumn("CODIGO_IMPUTACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_IMPUTACION)
            Me.columnCOMENTARIOS = New Global.System.Data.DataColumn("COMENTARIOS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMENTARIOS)
            Me.columnDESCRIPCION_IMPUTACION = New Global.System.Data.DataColumn("DESCRIPCION_IMPUTACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_IMPUTACION)
            Me.columnDESCRIPCION_TIPO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RECIBOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RECIBOSRow)
        End Function
    End Class

    Partial Public Class RECIBOSRow
        Inherits Global.System.Data.DataRow

        Private tableRECIBOS As RECIBOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRECIBOS = CType(Me.Table, RECIBOSDataTable)
        End Sub

        Public Property CODIGO_IMPUTACION() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.CODIGO_IMPUTACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_IMPUTACION' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS.CODIGO_IMPUTACIONColumn) = value
            End Set
        End Property

        Public Property COMENTARIOS() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.COMENTARIOSColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COMENTARIOS' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS.COMENTARIOSColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_IMPUTACION() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.DESCRIPCION_IMPUTACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_IMPUTACION' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS.DESCRIPCION_IMPUTACIONColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_TIPO() As String
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.DESCRIPCION_TIPOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRECIBOS.DESCRIPCION_TIPOColumn) = value
            End Set
        End Property

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableRECIBOS.TIPOColumn) = value
            End Set
        End Property

        Public Function IsCODIGO_IMPUTACIONNull() As Boolean
            Return Me.IsNull(Me.tableRECIBOS.CODIGO_IMPUTACIONColumn)
        End Function
    End Class

    Partial Public Class VALES_COMPRASDataTable
        Inherits Global.System.Data.TypedTableBase(Of VALES_COMPRASRow)

        Private columnCODIGO_IMPUTACION As Global.System.Data.DataColumn
        Private columnCOMENTARIOS As Global.System.Data.DataColumn
        Private columnDESCRIPCION_IMPUTACION As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "VALES_COMPRAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGO_IMPUTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_IMPUTACION
            End Get
        End Property

        Public ReadOnly Property COMENTARIOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMENTARIOS
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_IMPUTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_IMPUTACION
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As VALES_COMPRASRow
            Get
                Return CType(Me.Rows(index), VALES_COMPRASRow)
            End Get
        End Property

        Public Sub AddVALES_COMPRASRow(ByVal row As VALES_COMPRASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewVALES_COMPRASRow() As VALES_COMPRASRow
            Return CType(Me.NewRow(), VALES_COMPRASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VALES_COMPRASDataTable = CType(MyBase.Clone(), VALES_COMPRASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VALES_COMPRASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO_IMPUTACION = MyBase.Columns("CODIGO_IMPUTACION")
            Me.columnCOMENTARIOS = MyBase.Columns("COMENTARIOS")
            Me.columnDESCRIPCION_IMPUTACION = MyBase.Columns("DESCRIPCION_IMPUTACION")
            Me.columnDESCRIPCION_TIPO = MyBase.Columns("DESCRIPCION_TIPO")
            Me.columnTIPO = MyBase.Columns("TIPO")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO_IMPUTACION = New Global.System.Data.DataColumn("CODIGO_IMPUTACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_IMPUTACION)
            Me.columnCOMENTARIOS = New Global.System.Data.DataColumn("COMENTARIOS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMENTARIOS)
            Me.columnDESCRIPCION_IMPUTACION = New Global.System.Data.DataColumn("DESCRIPCION_IMPUTACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_IMPUTACION)
            Me.columnDESCRIPCION_TIPO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VALES_COMPRASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VALES_COMPRASRow)
        End Function
    End Class

    Partial Public Class VALES_COMPRASRow
        Inherits Global.System.Data.DataRow

        Private tableVALES_COMPRAS As VALES_COMPRASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVALES_COMPRAS = CType(Me.Table, VALES_COMPRASDataTable)
        End Sub

        Public Property CODIGO_IMPUTACION() As String
            Get
                Try
                    Return CType(Me(Me.tableVALES_COMPRAS.CODIGO_IMPUTACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_IMPUTACION' de la tabla 'VALES_COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVALES_COMPRAS.CODIGO_IMPUTACIONColumn) = value
            End Set
        End Property

        Public Property COMENTARIOS() As String
            Get
                Try
                    Return CType(Me(Me.tableVALES_COMPRAS.COMENTARIOSColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COMENTARIOS' de la tabla 'VALES_COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVALES_COMPRAS.COMENTARIOSColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_IMPUTACION() As String
            Get
                Try
                    Return CType(Me(Me.tableVALES_COMPRAS.DESCRIPCION_IMPUTACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_IMPUTACION' de la tabla 'VALES_COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVALES_COMPRAS.DESCRIPCION_IMPUTACIONColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_TIPO() As String
            Get
                Try
                    Return CType(Me(Me.tableVALES_COMPRAS.DESCRIPCION_TIPOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO' de la tabla 'VALES_COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVALES_COMPRAS.DESCRIPCION_TIPOColumn) = value
            End Set
        End Property

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableVALES_COMPRAS.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'VALES_COMPRAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableVALES_COMPRAS.TIPOColumn) = value
            End Set
        End Property

        Public Function IsCODIGO_IMPUTACIONNull() As Boolean
            Return Me.IsNull(Me.tableVALES_COMPRAS.CODIGO_IMPUTACIONColumn)
        End Function
    End Class

    Partial Public Class VENTASDataTable
        Inherits Global.System.Data.TypedTableBase(Of VENTASRow)

        Private columnCODIGO_IMPUTACION As Global.System.Data.DataColumn
        Private columnCOMENTARIOS As Global.System.Data.DataColumn
        Private columnDESCRIPCION_IMPUTACION As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "VENTAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGO_IMPUTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_IMPUTACION
            End Get
        End Property

        Public ReadOnly Property COMENTARIOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMENTARIOS
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_IMPUTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_IMPUTACION
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As VENTASRow
            Get
                Return CType(Me.Rows(index), VENTASRow)
            End Get
        End Property

        Public Sub AddVENTASRow(ByVal row As VENTASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewVENTASRow() As VENTASRow
            Return CType(Me.NewRow(), VENTASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VENTASDataTable = CType(MyBase.Clone(), VENTASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VENTASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO_IMPUTACION = MyBase.Columns("CODIGO_IMPUTACION")
            Me.columnCOMENTARIOS = MyBase.Columns("COMENTARIOS")
            Me.columnDESCRIPCION_IMPUTACION = MyBase.Columns("DESCRIPCION_IMPUTACION")
            Me.columnDESCRIPCION_TIPO = MyBase.Columns("DESCRIPCION_TIPO")
            Me.columnTIPO = MyBase.Columns("TIPO")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO_IMPUTACION = New Global.System.Data.DataColumn("CODIGO_IMPUTACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_IMPUTACION)
            Me.columnCOMENTARIOS = New Global.System.Data.DataColumn("COMENTARIOS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMENTARIOS)
            Me.columnDESCRIPCION_IMPUTACION = New Global.System.Data.DataColumn("DESCRIPCION_IMPUTACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_IMPUTACION)
            Me.columnDESCRIPCION_TIPO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VENTASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VENTASRow)
        End Function
    End Class

    Partial Public Class VENTASRow
        Inherits Global.System.Data.DataRow

        Private tableVENTAS As VENTASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVENTAS = CType(Me.Table, VENTASDataTable)
        End Sub

        Public Property CODIGO_IMPUTACION() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS.CODIGO_IMPUTACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_IMPUTACION' de la tabla 'VENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS.CODIGO_IMPUTACIONColumn) = value
            End Set
        End Property

        Public Property COMENTARIOS() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS.COMENTARIOSColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COMENTARIOS' de la tabla 'VENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS.COMENTARIOSColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_IMPUTACION() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS.DESCRIPCION_IMPUTACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_IMPUTACION' de la tabla 'VENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS.DESCRIPCION_IMPUTACIONColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_TIPO() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS.DESCRIPCION_TIPOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO' de la tabla 'VENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS.DESCRIPCION_TIPOColumn) = value
            End Set
        End Property

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableVENTAS.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'VENTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableVENTAS.TIPOColumn) = value
            End Set
        End Property

        Public Function IsCODIGO_IMPUTACIONNull() As Boolean
            Return Me.IsNull(Me.tableVENTAS.CODIGO_IMPUTACIONColumn)
        End Function
    End Class
End Class
