Partial Public Class DataSetArchivos_parametros_disenio_factura
    Inherits Global.System.Data.DataSet

    Private tableCAMPOS_DETALLE As CAMPOS_DETALLEDataTable
    Private tableCAMPOS_ENCABEZADO As CAMPOS_ENCABEZADODataTable
    Private tableCAMPOS_TOTAL As CAMPOS_TOTALDataTable
    Private tableLISTA As LISTADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetArchivos_parametros_disenio_factura"
        Me.tableCAMPOS_DETALLE = New CAMPOS_DETALLEDataTable()
        MyBase.Tables.Add(Me.tableCAMPOS_DETALLE)
        Me.tableCAMPOS_ENCABEZADO = New CAMPOS_ENCABEZADODataTable()
        MyBase.Tables.Add(Me.tableCAMPOS_ENCABEZADO)
        Me.tableCAMPOS_TOTAL = New CAMPOS_TOTALDataTable()
        MyBase.Tables.Add(Me.tableCAMPOS_TOTAL)
        Me.tableLISTA = New LISTADataTable()
        MyBase.Tables.Add(Me.tableLISTA)
    End Sub

    Public ReadOnly Property CAMPOS_DETALLE() As CAMPOS_DETALLEDataTable
        Get
            Return Me.tableCAMPOS_DETALLE
        End Get
    End Property

    Public ReadOnly Property CAMPOS_ENCABEZADO() As CAMPOS_ENCABEZADODataTable
        Get
            Return Me.tableCAMPOS_ENCABEZADO
        End Get
    End Property

    Public ReadOnly Property CAMPOS_TOTAL() As CAMPOS_TOTALDataTable
        Get
            Return Me.tableCAMPOS_TOTAL
        End Get
    End Property

    Public ReadOnly Property LISTA() As LISTADataTable
        Get
            Return Me.tableLISTA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetArchivos_parametros_disenio_factura = CType(MyBase.Clone(), DataSetArchivos_parametros_disenio_factura)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCAMPOS_DETALLE = CType(MyBase.Tables("CAMPOS_DETALLE"), CAMPOS_DETALLEDataTable)
        If Me.tableCAMPOS_DETALLE IsNot Nothing Then Me.tableCAMPOS_DETALLE.InitVars()
        Me.tableCAMPOS_ENCABEZADO = CType(MyBase.Tables("CAMPOS_ENCABEZADO"), CAMPOS_ENCABEZADODataTable)
        If Me.tableCAMPOS_ENCABEZADO IsNot Nothing Then Me.tableCAMPOS_ENCABEZADO.InitVars()
        Me.tableCAMPOS_TOTAL = CType(MyBase.Tables("CAMPOS_TOTAL"), CAMPOS_TOTALDataTable)
        If Me.tableCAMPOS_TOTAL IsNot Nothing Then Me.tableCAMPOS_TOTAL.InitVars()
        Me.tableLISTA = CType(MyBase.Tables("LISTA"), LISTADataTable)
        If Me.tableLISTA IsNot Nothing Then Me.tableLISTA.InitVars()
    End Sub

    Partial Public Class CAMPOS_DETALLEDataTable
        Inherits Global.System.Data.TypedTableBase(Of CAMPOS_DETALLERow)

        Private columnALINEADO As Global.System.Data.DataColumn
        Private columnFORMATO As Global.System.Data.DataColumn
        Private columnFORMULA As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn
        Private columnLONGITUD As Global.System.Data.DataColumn
        Private columnPOSICION_X As Global.System.Data.DataColumn
        Private columnTITULO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "CAMPOS_DETALLE"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ALINEADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALINEADO
            End Get
        End Property

        Public ReadOnly Property FORMATOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFORMATO
            End Get
        End Property

        Public ReadOnly Property FORMULAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFORMULA
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public ReadOnly Property LONGITUDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLONGITUD
            End Get
        End Property

        Public ReadOnly Property POSICION_XColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSICION_X
            End Get
        End Property

        Public ReadOnly Property TITULOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTITULO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CAMPOS_DETALLERow
            Get
                Return CType(Me.Rows(index), CAMPOS_DETALLERow)
            End Get
        End Property

        Public Sub AddCAMPOS_DETALLERow(ByVal row As CAMPOS_DETALLERow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCAMPOS_DETALLERow() As CAMPOS_DETALLERow
            Return CType(Me.NewRow(), CAMPOS_DETALLERow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CAMPOS_DETALLEDataTable = CType(MyBase.Clone(), CAMPOS_DETALLEDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CAMPOS_DETALLEDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALINEADO = MyBase.Columns("ALINEADO")
            Me.columnFORMATO = MyBase.Columns("FORMATO")
            Me.columnFORMULA = MyBase.Columns("FORMULA")
            Me.columnID = MyBase.Columns("ID")
            Me.columnLONGITUD = MyBase.Columns("LONGITUD")
            Me.columnPOSICION_X = MyBase.Columns("POSICION_X")
            Me.columnTITULO = MyBase.Columns("TITULO")
        End Sub

        Public Function FindByID(ByVal ID As Integer) As CAMPOS_DETALLERow
            Return CType(Me.Rows.Find(New Object() {ID}), CAMPOS_DETALLERow)
        End Function

        Private Sub InitClass()
            Me.columnALINEADO = New Global.System.Data.DataColumn("ALINEADO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALINEADO)
            Me.columnFORMATO = New Global.System.Data.DataColumn("FORMATO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFORMATO)
            Me.columnFORMULA = New Global.System.Data.DataColumn("FORMULA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFORMULA)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnLONGITUD = New Global.System.Data.DataColumn("LONGITUD", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLONGITUD)
            Me.columnPOSICION_X = New Global.System.Data.DataColumn("POSICION_X", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSICION_X)
            Me.columnTITULO = New Global.System.Data.DataColumn("TITULO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTITULO)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnID}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CAMPOS_DETALLERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CAMPOS_DETALLERow)
        End Function
    End Class

    Partial Public Class CAMPOS_DETALLERow
        Inherits Global.System.Data.DataRow

        Private tableCAMPOS_DETALLE As CAMPOS_DETALLEDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCAMPOS_DETALLE = CType(Me.Table, CAMPOS_DETALLEDataTable)
        End Sub

        Public Property ALINEADO() As String
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_DETALLE.ALINEADOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ALINEADO' de la tabla 'CAMPOS_DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCAMPOS_DETALLE.ALINEADOColumn) = value
            End Set
        End Property

        Public Property FORMATO() As String
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_DETALLE.FORMATOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FORMATO' de la tabla 'CAMPOS_DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCAMPOS_DETALLE.FORMATOColumn) = value
            End Set
        End Property

        Public Property FORMULA() As String
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_DETALLE.FORMULAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FORMULA' de la tabla 'CAMPOS_DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCAMPOS_DETALLE.FORMULAColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_DETALLE.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID' de la tabla 'CAMPOS_DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCAMPOS_DETALLE.IDColumn) = value
            End Set
        End Property

        Public Property LONGITUD() As Short
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_DETALLE.LONGITUDColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LONGITUD' de la tabla 'CAMPOS_DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCAMPOS_DETALLE.LONGITUDColumn) = value
            End Set
        End Property

        Public Property POSICION_X() As Single
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_DETALLE.POSICION_XColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'POSICION_X' de la tabla 'CAMPOS_DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableCAMPOS_DETALLE.POSICION_XColumn) = value
            End Set
        End Property

        Public Property TITULO() As String
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_DETALLE.TITULOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TITULO' de la tabla 'CAMPOS_DETALLE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCAMPOS_DETALLE.TITULOColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class CAMPOS_ENCABEZADODataTable
        Inherits Global.System.Data.TypedTableBase(Of CAMPOS_ENCABEZADORow)

        Private columnALINEADO As Global.System.Data.DataColumn
        Private columnFORMATO As Global.System.Data.DataColumn
        Private columnFORMULA As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn
        Private columnIMPRIMIR_TITULO_CAMPO As Global.System.Data.DataColumn
        Private columnLONGITUD As Global.System.Data.DataColumn
        Private columnPOSICION_X As Global.System.Data.DataColumn
        Private columnPOSICION_Y As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn
        Private columnTITULO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "CAMPOS_ENCABEZADO"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ALINEADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALINEADO
            End Get
        End Property

        Public ReadOnly Property FORMATOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFORMATO
            End Get
        End Property

        Public ReadOnly Property FORMULAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFORMULA
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public ReadOnly Property IMPRIMIR_TITULO_CAMPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPRIMIR_TITULO_CAMPO
            End Get
        End Property

        Public ReadOnly Property LONGITUDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLONGITUD
            End Get
        End Property

        Public ReadOnly Property POSICION_XColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSICION_X
            End Get
        End Property

        Public ReadOnly Property POSICION_YColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSICION_Y
            End Get
        End Property

        Public ReadOnly Property TIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO
            End Get
        End Property

        Public ReadOnly Property TITULOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTITULO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CAMPOS_ENCABEZADORow
            Get
                Return CType(Me.Rows(index), CAMPOS_ENCABEZADORow)
            End Get
        End Property

        Public Sub AddCAMPOS_ENCABEZADORow(ByVal row As CAMPOS_ENCABEZADORow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCAMPOS_ENCABEZADORow() As CAMPOS_ENCABEZADORow
            Return CType(Me.NewRow(), CAMPOS_ENCABEZADORow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CAMPOS_ENCABEZADODataTable = CType(MyBase.Clone(), CAMPOS_ENCABEZADODataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CAMPOS_ENCABEZADODataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALINEADO = MyBase.Columns("ALINEADO")
            Me.columnFORMATO = MyBase.Columns("FORMATO")
            Me.columnFORMULA = MyBase.Columns("FORMULA")
            Me.columnID = MyBase.Columns("ID")
            Me.columnIMPRIMIR_TITULO_CAMPO = MyBase.Columns("IMPRIMIR_TITULO_CAMPO")
            Me.columnLONGITUD = MyBase.Columns("LONGITUD")
            Me.columnPOSICION_X = MyBase.Columns("POSICION_X")
            Me.columnPOSICION_Y = MyBase.Columns("POSICION_Y")
            Me.columnTIPO = MyBase.Columns("TIPO")
            Me.columnTITULO = MyBase.Columns("TITULO")
        End Sub

        Public Function FindByID(ByVal ID As Integer) As CAMPOS_ENCABEZADORow
            Return CType(Me.Rows.Find(New Object() {ID}), CAMPOS_ENCABEZADORow)
        End Function

        Private Sub InitClass()
            Me.columnALINEADO = New Global.System.Data.DataColumn("ALINEADO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALINEADO)
            Me.columnFORMATO = New Global.System.Data.DataColumn("FORMATO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFORMATO)
            Me.columnFORMULA = New Global.System.Data.DataColumn("FORMULA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFORMULA)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnIMPRIMIR_TITULO_CAMPO = New Global.System.Data.DataColumn("IMPRIMIR_TITULO_CAMPO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPRIMIR_TITULO_CAMPO)
            Me.columnLONGITUD = New Global.System.Data.DataColumn("LONGITUD", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLONGITUD)
            Me.columnPOSICION_X = New Global.System.Data.DataColumn("POSICION_X", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSICION_X)
            Me.columnPOSICION_Y = New Global.System.Data.DataColumn("POSICION_Y", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSICION_Y)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
            Me.columnTITULO = New Global.System.Data.DataColumn("TITULO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTITULO)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnID}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CAMPOS_ENCABEZADORow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CAMPOS_ENCABEZADORow)
        End Function
    End Class

    Partial Public Class CAMPOS_ENCABEZADORow
        Inherits Global.System.Data.DataRow

        Private tableCAMPOS_ENCABEZADO As CAMPOS_ENCABEZADODataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCAMPOS_ENCABEZADO = CType(Me.Table, CAMPOS_ENCABEZADODataTable)
        End Sub

        Public Property ALINEADO() As String
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_ENCABEZADO.ALINEADOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ALINEADO' de la tabla 'CAMPOS_ENCABEZADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCAMPOS_ENCABEZADO.ALINEADOColumn) = value
            End Set
        End Property

        Public Property FORMATO() As String
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_ENCABEZADO.FORMATOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FORMATO' de la tabla 'CAMPOS_ENCABEZADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCAMPOS_ENCABEZADO.FORMATOColumn) = value
            End Set
        End Property

        Public Property FORMULA() As String
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_ENCABEZADO.FORMULAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FORMULA' de la tabla 'CAMPOS_ENCABEZADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCAMPOS_ENCABEZADO.FORMULAColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_ENCABEZADO.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID' de la tabla 'CAMPOS_ENCABEZADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCAMPOS_ENCABEZADO.IDColumn) = value
            End Set
        End Property

        Public Property IMPRIMIR_TITULO_CAMPO() As String
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_ENCABEZADO.IMPRIMIR_TITULO_CAMPOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPRIMIR_TITULO_CAMPO' de la tabla 'CAMPOS_ENCABEZADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCAMPOS_ENCABEZADO.IMPRIMIR_TITULO_CAMPOColumn) = value
            End Set
        End Property

        Public Property LONGITUD() As Short
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_ENCABEZADO.LONGITUDColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LONGITUD' de la tabla 'CAMPOS_ENCABEZADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCAMPOS_ENCABEZADO.LONGITUDColumn) = value
            End Set
        End Property

        Public Property POSICION_X() As Single
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_ENCABEZADO.POSICION_XColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'POSICION_X' de la tabla 'CAMPOS_ENCABEZADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableCAMPOS_ENCABEZADO.POSICION_XColumn) = value
            End Set
        End Property

        Public Property POSICION_Y() As Single
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_ENCABEZADO.POSICION_YColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'POSICION_Y' de la tabla 'CAMPOS_ENCABEZADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableCAMPOS_ENCABEZADO.POSICION_YColumn) = value
            End Set
        End Property

        Public Property TIPO() As String
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_ENCABEZADO.TIPOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'CAMPOS_ENCABEZADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCAMPOS_ENCABEZADO.TIPOColumn) = value
            End Set
        End Property

        Public Property TITULO() As String
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_ENCABEZADO.TITULOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TITULO' de la tabla 'CAMPOS_ENCABEZADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCAMPOS_ENCABEZADO.TITULOColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class CAMPOS_TOTALDataTable
        Inherits Global.System.Data.TypedTableBase(Of CAMPOS_TOTALRow)

        Private columnALINEADO As Global.System.Data.DataColumn
        Private columnFORMATO As Global.System.Data.DataColumn
        Private columnFORMULA As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn
        Private columnLONGITUD As Global.System.Data.DataColumn
        Private columnLUGAR_TITULO As Global.System.Data.DataColumn
        Private columnPOSICION_X As Global.System.Data.DataColumn
        Private columnPOSICION_Y As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn
        Private columnTITULO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "CAMPOS_TOTAL"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ALINEADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALINEADO
            End Get
        End Property

        Public ReadOnly Property FORMATOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFORMATO
            End Get
        End Property

        Public ReadOnly Property FORMULAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFORMULA
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public ReadOnly Property LONGITUDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLONGITUD
            End Get
        End Property

        Public ReadOnly Property LUGAR_TITULOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLUGAR_TITULO
            End Get
        End Property

        Public ReadOnly Property POSICION_XColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSICION_X
            End Get
        End Property

        Public ReadOnly Property POSICION_YColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSICION_Y
            End Get
        End Property

        Public ReadOnly Property TIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO
            End Get
        End Property

        Public ReadOnly Property TITULOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTITULO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CAMPOS_TOTALRow
            Get
                Return CType(Me.Rows(index), CAMPOS_TOTALRow)
            End Get
        End Property

        Public Sub AddCAMPOS_TOTALRow(ByVal row As CAMPOS_TOTALRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCAMPOS_TOTALRow() As CAMPOS_TOTALRow
            Return CType(Me.NewRow(), CAMPOS_TOTALRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CAMPOS_TOTALDataTable = CType(MyBase.Clone(), CAMPOS_TOTALDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CAMPOS_TOTALDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALINEADO = MyBase.Columns("ALINEADO")
            Me.columnFORMATO = MyBase.Columns("FORMATO")
            Me.columnFORMULA = MyBase.Columns("FORMULA")
            Me.columnID = MyBase.Columns("ID")
            Me.columnLONGITUD = MyBase.Columns("LONGITUD")
            Me.columnLUGAR_TITULO = MyBase.Columns("LUGAR TITULO")
            Me.columnPOSICION_X = MyBase.Columns("POSICION_X")
            Me.columnPOSICION_Y = MyBase.Columns("POSICION_Y")
            Me.columnTIPO = MyBase.Columns("TIPO")
            Me.columnTITULO = MyBase.Columns("TITULO")
        End Sub

        Public Function FindByID(ByVal ID As Integer) As CAMPOS_TOTALRow
            Return CType(Me.Rows.Find(New Object() {ID}), CAMPOS_TOTALRow)
        End Function

        Private Sub InitClass()
            Me.columnALINEADO = New Global.System.Data.DataColumn("ALINEADO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALINEADO)
            Me.columnFORMATO = New Global.System.Data.DataColumn("FORMATO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFORMATO)
            Me.columnFORMULA = New Global.System.Data.DataColumn("FORMULA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFORMULA)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnLONGITUD = New Global.System.Data.DataColumn("LONGITUD", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLONGITUD)
            Me.columnLUGAR_TITULO = New Global.System.Data.DataColumn("LUGAR TITULO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLUGAR_TITULO)
            Me.columnPOSICION_X = New Global.System.Data.DataColumn("POSICION_X", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSICION_X)
            Me.columnPOSICION_Y = New Global.System.Data.DataColumn("POSICION_Y", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSICION_Y)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
            Me.columnTITULO = New Global.System.Data.DataColumn("TITULO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTITULO)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnID}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CAMPOS_TOTALRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CAMPOS_TOTALRow)
        End Function
    End Class

    Partial Public Class CAMPOS_TOTALRow
        Inherits Global.System.Data.DataRow

        Private tableCAMPOS_TOTAL As CAMPOS_TOTALDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCAMPOS_TOTAL = CType(Me.Table, CAMPOS_TOTALDataTable)
        End Sub

        Public Property ALINEADO() As String
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_TOTAL.ALINEADOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ALINEADO' de la tabla 'CAMPOS_TOTAL' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCAMPOS_TOTAL.ALINEADOColumn) = value
            End Set
        End Property

        Public Property FORMATO() As String
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_TOTAL.FORMATOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FORMATO' de la tabla 'CAMPOS_TOTAL' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCAMPOS_TOTAL.FORMATOColumn) = value
            End Set
        End Property

        Public Property FORMULA() As String
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_TOTAL.FORMULAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FORMULA' de la tabla 'CAMPOS_TOTAL' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCAMPOS_TOTAL.FORMULAColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_TOTAL.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ID' de la tabla 'CAMPOS_TOTAL' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCAMPOS_TOTAL.IDColumn) = value
            End Set
        End Property

        Public Property LONGITUD() As Short
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_TOTAL.LONGITUDColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LONGITUD' de la tabla 'CAMPOS_TOTAL' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCAMPOS_TOTAL.LONGITUDColumn) = value
            End Set
        End Property

        Public Property LUGAR_TITULO() As String
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_TOTAL.LUGAR_TITULOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LUGAR TITULO' de la tabla 'CAMPOS_TOTAL' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCAMPOS_TOTAL.LUGAR_TITULOColumn) = value
            End Set
        End Property

        Public Property POSICION_X() As Single
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_TOTAL.POSICION_XColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'POSICION_X' de la tabla 'CAMPOS_TOTAL' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableCAMPOS_TOTAL.POSICION_XColumn) = value
            End Set
        End Property

        Public Property POSICION_Y() As Single
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_TOTAL.POSICION_YColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'POSICION_Y' de la tabla 'CAMPOS_TOTAL' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableCAMPOS_TOTAL.POSICION_YColumn) = value
            End Set
        End Property

        Public Property TIPO() As String
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_TOTAL.TIPOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'CAMPOS_TOTAL' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCAMPOS_TOTAL.TIPOColumn) = value
            End Set
        End Property

        Public Property TITULO() As String
            Get
                Try
                    Return CType(Me(Me.tableCAMPOS_TOTAL.TITULOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TITULO' de la tabla 'CAMPOS_TOTAL' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCAMPOS_TOTAL.TITULOColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class LISTADataTable
        Inherits Global.System.Data.TypedTableBase(Of LISTARow)

        Private columnALINEADO As Global.System.Data.DataColumn
        Private columnFORMATO As Global.System.Data.DataColumn
        Private columnFORMULA As Global.System.Data.DataColumn
        Private columnLONGITUD As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnTITULO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "LISTA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ALINEADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALINEADO
            End Get
        End Property

        Public ReadOnly Property FORMATOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFORMATO
            End Get
        End Property

        Public ReadOnly Property FORMULAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFORMULA
            End Get
        End Property

        Public ReadOnly Property LONGITUDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLONGITUD
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property

        Public ReadOnly Property TITULOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTITULO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As LISTARow
            Get
                Return CType(Me.Rows(index), LISTARow)
            End Get
        End Property

        Public Sub AddLISTARow(ByVal row As LISTARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewLISTARow() As LISTARow
            Return CType(Me.NewRow(), LISTARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As LISTADataTable = CType(MyBase.Clone(), LISTADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LISTADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALINEADO = MyBase.Columns("ALINEADO")
            Me.columnFORMATO = MyBase.Columns("FORMATO")
            Me.columnFORMULA = MyBase.Columns("FORMULA")
            Me.columnLONGITUD = MyBase.Columns("LONGITUD")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnTITULO = MyBase.Columns("TITULO")
        End Sub

        Public Function FindByNOMBRE(ByVal NOMBRE As String) As LISTARow
            Return CType(Me.Rows.Find(New Object() {NOMBRE}), LISTARow)
        End Function

        Private Sub InitClass()
            Me.columnALINEADO = New Global.System.Data.DataColumn("ALINEADO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALINEADO)
            Me.columnFORMATO = New Global.System.Data.DataColumn("FORMATO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFORMATO)
            Me.columnFORMULA = New Global.System.Data.DataColumn("FORMULA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFORMULA)
            Me.columnLONGITUD = New Global.System.Data.DataColumn("LONGITUD", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLONGITUD)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnTITULO = New Global.System.Data.DataColumn("TITULO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTITULO)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnNOMBRE}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LISTARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LISTARow)
        End Function
    End Class

    Partial Public Class LISTARow
        Inherits Global.System.Data.DataRow

        Private tableLISTA As LISTADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLISTA = CType(Me.Table, LISTADataTable)
        End Sub

        Public Property ALINEADO() As String
            Get
                Try
                    Return CType(Me(Me.tableLISTA.ALINEADOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ALINEADO' de la tabla 'LISTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableLISTA.ALINEADOColumn) = value
            End Set
        End Property

        Public Property FORMATO() As String
            Get
                Try
                    Return CType(Me(Me.tableLISTA.FORMATOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FORMATO' de la tabla 'LISTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableLISTA.FORMATOColumn) = value
            End Set
        End Property

        Public Property FORMULA() As String
            Get
                Try
                    Return CType(Me(Me.tableLISTA.FORMULAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FORMULA' de la tabla 'LISTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableLISTA.FORMULAColumn) = value
            End Set
        End Property

        Public Property LONGITUD() As Short
            Get
                Try
                    Return CType(Me(Me.tableLISTA.LONGITUDColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LONGITUD' de la tabla 'LISTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableLISTA.LONGITUDColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableLISTA.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'LISTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableLISTA.NOMBREColumn) = value
            End Set
        End Property

        Public Property TITULO() As String
            Get
                Try
                    Return CType(Me(Me.tableLISTA.TITULOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TITULO' de la tabla 'LISTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableLISTA.TITULOColumn) = value
            End Set
        End Property
    End Class
End Class
