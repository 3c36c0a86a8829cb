Partial Public Class DataSetArchivos_ventas_actualizacion_precios
    Inherits Global.System.Data.DataSet

    Private tableTABLA_ITEMS_VENTA_PRECIOS As TABLA_ITEMS_VENTA_PRECIOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetArchivos_ventas_actualizacion_precios"
        Me.tableTABLA_ITEMS_VENTA_PRECIOS = New TABLA_ITEMS_VENTA_PRECIOSDataTable()
        MyBase.Tables.Add(Me.tableTABLA_ITEMS_VENTA_PRECIOS)
    End Sub

    Public ReadOnly Property TABLA_ITEMS_VENTA_PRECIOS() As TABLA_ITEMS_VENTA_PRECIOSDataTable
        Get
            Return Me.tableTABLA_ITEMS_VENTA_PRECIOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetArchivos_ventas_actualizacion_precios = CType(MyBase.Clone(), DataSetArchivos_ventas_actualizacion_precios)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTABLA_ITEMS_VENTA_PRECIOS = CType(MyBase.Tables("TABLA_ITEMS_VENTA_PRECIOS"), TABLA_ITEMS_VENTA_PRECIOSDataTable)
        If Me.tableTABLA_ITEMS_VENTA_PRECIOS IsNot Nothing Then Me.tableTABLA_ITEMS_VENTA_PRECIOS.InitVars()
    End Sub

    Partial Public Class TABLA_ITEMS_VENTA_PRECIOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_ITEMS_VENTA_PRECIOSRow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnCODIGO_LISTA_PRECIOS As Global.System.Data.DataColumn
        Private columnFECHA_COSTO As Global.System.Data.DataColumn
        Private columnIMPRIMIR_ETIQUETA As Global.System.Data.DataColumn
        Private columnPORCENTAJE_COSTO As Global.System.Data.DataColumn
        Private columnPRECIO_COMPRA As Global.System.Data.DataColumn
        Private columnPRECIO_COSTO As Global.System.Data.DataColumn
        Private columnPORCENTAJE_MARGEN As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_ITEMS_VENTA_PRECIOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property CODIGO_LISTA_PRECIOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_LISTA_PRECIOS
            End Get
        End Property

        Public ReadOnly Property FECHA_COSTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_COSTO
            End Get
        End Property

        Public ReadOnly Property IMPRIMIR_ETIQUETAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPRIMIR_ETIQUETA
            End Get
        End Property

        Public ReadOnly Property PORCENTAJE_COSTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPORCENTAJE_COSTO
            End Get
        End Property

        Public ReadOnly Property PRECIO_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO_COMPRA
            End Get
        End Property

        Public ReadOnly Property PRECIO_COSTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO_COSTO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_ITEMS_VENTA_PRECIOSRow
            Get
                Return CType(Me.Rows(index), TABLA_ITEMS_VENTA_PRECIOSRow)
            End Get
        End Property

        Public Sub AddTABLA_ITEMS_VENTA_PRECIOSRow(ByVal row As TABLA_ITEMS_VENTA_PRECIOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_ITEMS_VENTA_PRECIOSRow() As TABLA_ITEMS_VENTA_PRECIOSRow
            Return CType(Me.NewRow(), TABLA_ITEMS_VENTA_PRECIOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_ITEMS_VENTA_PRECIOSDataTable = CType(MyBase.Clone(), TABLA_ITEMS_VENTA_PRECIOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_ITEMS_VENTA_PRECIOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnCODIGO_LISTA_PRECIOS = MyBase.Columns("CODIGO_LISTA_PRECIOS")
            Me.columnFECHA_COSTO = MyBase.Columns("FECHA_COSTO")
            Me.columnIMPRIMIR_ETIQUETA = MyBase.Columns("IMPRIMIR_ETIQUETA")
            Me.columnPORCENTAJE_COSTO = MyBase.Columns("PORCENTAJE_COSTO")
            Me.columnPRECIO_COMPRA = MyBase.Columns("PRECIO_COMPRA")
            Me.columnPRECIO_COSTO = MyBase.Columns("PRECIO_COSTO")
            Me.columnPORCENTAJE_MARGEN = MyBase.Columns("PORCENTAJE_MARGEN")
        End Sub

        Public Function FindByCODIGOCODIGO_LISTA_PRECIOS(ByVal CODIGO As String, ByVal CODIGO_LISTA_PRECIOS As Integer) As TABLA_ITEMS_VENTA_PRECIOSRow
            Return CType(Me.Rows.Find(New Object() {CODIGO, CODIGO_LISTA_PRECIOS}), TABLA_ITEMS_VENTA_PRECIOSRow)
        End Function

        Private Sub InitClass()
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnCODIGO_LISTA_PRECIOS = New Global.System.Data.DataColumn("CODIGO_LISTA_PRECIOS", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_LISTA_PRECIOS)
            Me.columnFECHA_COSTO = New Global.System.Data.DataColumn("FECHA_COSTO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_COSTO)
            Me.columnIMPRIMIR_ETIQUETA = New Global.System.Data.DataColumn("IMPRIMIR_ETIQUETA", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPRIMIR_ETIQUETA)
            Me.columnPORCENTAJE_COSTO = New Global.System.Data.DataColumn("PORCENTAJE_COSTO", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPORCENTAJE_COSTO)
            Me.columnPRECIO_COMPRA = New Global.System.Data.DataColumn("PRECIO_COMPRA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO_COMPRA)
            Me.columnPRECIO_COSTO = New Global.System.Data.DataColumn("PRECIO_COSTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO_COSTO)
            Me.columnPORCENTAJE_MARGEN = New Global.System.Data.DataColumn("PORCENTAJE_MARGEN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPORCENTAJE_MARGEN)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnCODIGO, Me.columnCODIGO_LISTA_PRECIOS}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_ITEMS_VENTA_PRECIOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_ITEMS_VENTA_PRECIOSRow)
        End Function
    End Class

    Partial Public Class TABLA_ITEMS_VENTA_PRECIOSRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_ITEMS_VENTA_PRECIOS As TABLA_ITEMS_VENTA_PRECIOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_ITEMS_VENTA_PRECIOS = CType(Me.Table, TABLA_ITEMS_VENTA_PRECIOSDataTable)
        End Sub

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'TABLA_ITEMS_VENTA_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.CODIGOColumn) = value
            End Set
        End Property

        Public Property CODIGO_LISTA_PRECIOS() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.CODIGO_LISTA_PRECIOSColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_LISTA_PRECIOS' de la tabla 'TABLA_ITEMS_VENTA_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.CODIGO_LISTA_PRECIOSColumn) = value
            End Set
        End Property

        Public Property FECHA_COSTO() As Date
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.FECHA_COSTOColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_COSTO' de la tabla 'TABLA_ITEMS_VENTA_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.FECHA_COSTOColumn) = value
            End Set
        End Property

        Public Property IMPRIMIR_ETIQUETA() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.IMPRIMIR_ETIQUETAColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPRIMIR_ETIQUETA' de la tabla 'TABLA_ITEMS_VENTA_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.IMPRIMIR_ETIQUETAColumn) = value
            End Set
        End Property

        Public Property PORCENTAJE_COSTO() As Single
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.PORCENTAJE_COSTOColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PORCENTAJE_COSTO' de la tabla 'TABLA_ITEMS_VENTA_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.PORCENTAJE_COSTOColumn) = value
            End Set
        End Property

        Public Property PRECIO_COMPRA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.PRECIO_COMPRAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO_COMPRA' de la tabla 'TABLA_ITEMS_VENTA_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.PRECIO_COMPRAColumn) = value
            End Set
        End Property

        Public Property PRECIO_COSTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.PRECIO_COSTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO_COSTO' de la tabla 'TABLA_ITEMS_VENTA_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.PRECIO_COSTOColumn) = value
            End Set
        End Property

        Public Sub SetFECHA_COSTONull()
            Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.FECHA_COSTOColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
