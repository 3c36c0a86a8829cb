Partial Public Class DataSetArchivos_tesoreria_cotizaciones
    Inherits Global.System.Data.DataSet

    Private tableCOTIZACIONES As COTIZACIONESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetArchivos_tesoreria_cotizaciones"
        Me.tableCOTIZACIONES = New COTIZACIONESDataTable()
        MyBase.Tables.Add(Me.tableCOTIZACIONES)
    End Sub

    Public ReadOnly Property COTIZACIONES() As COTIZACIONESDataTable
        Get
            Return Me.tableCOTIZACIONES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetArchivos_tesoreria_cotizaciones = CType(MyBase.Clone(), DataSetArchivos_tesoreria_cotizaciones)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCOTIZACIONES = CType(MyBase.Tables("COTIZACIONES"), COTIZACIONESDataTable)
        If Me.tableCOTIZACIONES IsNot Nothing Then Me.tableCOTIZACIONES.InitVars()
    End Sub

    Partial Public Class COTIZACIONESDataTable
        Inherits Global.System.Data.TypedTableBase(Of COTIZACIONESRow)

        Private columnCOTIZACION_STR As Global.System.Data.DataColumn
        Private columnFECHA_COTIZACION As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "COTIZACIONES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property COTIZACION_STRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOTIZACION_STR
            End Get
        End Property

        Public ReadOnly Property FECHA_COTIZACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_COTIZACION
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As COTIZACIONESRow
            Get
                Return CType(Me.Rows(index), COTIZACIONESRow)
            End Get
        End Property

        Public Sub AddCOTIZACIONESRow(ByVal row As COTIZACIONESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOTIZACIONESRow() As COTIZACIONESRow
            Return CType(Me.NewRow(), COTIZACIONESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COTIZACIONESDataTable = CType(MyBase.Clone(), COTIZACIONESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COTIZACIONESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCOTIZACION_STR = MyBase.Columns("COTIZACION_STR")
            Me.columnFECHA_COTIZACION = MyBase.Columns("FECHA_COTIZACION")
            Me.columnTIPO = MyBase.Columns("TIPO")
        End Sub

        Private Sub InitClass()
            Me.columnCOTIZACION_STR = New Global.System.Data.DataColumn("COTIZACION_STR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOTIZACION_STR)
            Me.columnFECHA_COTIZACION = New Global.System.Data.DataColumn("FECHA_COTIZACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_COTIZACION)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COTIZACIONESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COTIZACIONESRow)
        End Function
    End Class

    Partial Public Class COTIZACIONESRow
        Inherits Global.System.Data.DataRow

        Private tableCOTIZACIONES As COTIZACIONESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOTIZACIONES = CType(Me.Table, COTIZACIONESDataTable)
        End Sub

        Public Property COTIZACION_STR() As String
            Get
                Try
                    Return CType(Me(Me.tableCOTIZACIONES.COTIZACION_STRColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COTIZACION_STR' de la tabla 'COTIZACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOTIZACIONES.COTIZACION_STRColumn) = value
            End Set
        End Property

        Public Property FECHA_COTIZACION() As String
            Get
                If Me.IsNull(Me.tableCOTIZACIONES.FECHA_COTIZACIONColumn) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCOTIZACIONES.FECHA_COTIZACIONColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOTIZACIONES.FECHA_COTIZACIONColumn) = value
            End Set
        End Property

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableCOTIZACIONES.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'COTIZACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCOTIZACIONES.TIPOColumn) = value
            End Set
        End Property
    End Class
End Class
