Partial Public Class DataSetMovimientos_ventas_facturas_impuestos
    Inherits Global.System.Data.DataSet

    Private tableVENTAS_FACTURAS_IMPUESTOS As VENTAS_FACTURAS_IMPUESTOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_ventas_facturas_impuestos"
        Me.tableVENTAS_FACTURAS_IMPUESTOS = New VENTAS_FACTURAS_IMPUESTOSDataTable()
        MyBase.Tables.Add(Me.tableVENTAS_FACTURAS_IMPUESTOS)
    End Sub

    Public ReadOnly Property VENTAS_FACTURAS_IMPUESTOS() As VENTAS_FACTURAS_IMPUESTOSDataTable
        Get
            Return Me.tableVENTAS_FACTURAS_IMPUESTOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_ventas_facturas_impuestos = CType(MyBase.Clone(), DataSetMovimientos_ventas_facturas_impuestos)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableVENTAS_FACTURAS_IMPUESTOS = CType(MyBase.Tables("VENTAS_FACTURAS_IMPUESTOS"), VENTAS_FACTURAS_IMPUESTOSDataTable)
        If Me.tableVENTAS_FACTURAS_IMPUESTOS IsNot Nothing Then Me.tableVENTAS_FACTURAS_IMPUESTOS.InitVars()
    End Sub

    Partial Public Class VENTAS_FACTURAS_IMPUESTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of VENTAS_FACTURAS_IMPUESTOSRow)

        Private columnALICUOTA As Global.System.Data.DataColumn
        Private columnBASE_IMPONIBLE As Global.System.Data.DataColumn
        Private columnBORRADO As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnCODIGO_REGIMEN As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnIMPORTE As Global.System.Data.DataColumn
        Private columnJURISDICCION_MUNICIPAL As Global.System.Data.DataColumn
        Private columnMODIFICADO As Global.System.Data.DataColumn
        Private columnPORCENTAJE_IVA As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnTIPO_DETERMINACION As Global.System.Data.DataColumn
        Private columnTIPO_IMPUESTO As Global.System.Data.DataColumn
        Private columnTIPO_JURISDICCION_IIBB As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "VENTAS_FACTURAS_IMPUESTOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ALICUOTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALICUOTA
            End Get
        End Property

        Public ReadOnly Property BASE_IMPONIBLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBASE_IMPONIBLE
            End Get
        End Property

        Public ReadOnly Property BORRADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBORRADO
            End Get
        End Property

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property CODIGO_REGIMENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_REGIMEN
            End Get
        End Property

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

        Public ReadOnly Property JURISDICCION_MUNICIPALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJURISDICCION_MUNICIPAL
            End Get
        End Property

        Public ReadOnly Property MODIFICADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMODIFICADO
            End Get
        End Property

        Public ReadOnly Property PORCENTAJE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPORCENTAJE_IVA
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
            End Get
        End Property

        Public ReadOnly Property TIPO_DETERMINACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DETERMINACION
            End Get
        End Property

        Public ReadOnly Property TIPO_IMPUESTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_IMPUESTO
            End Get
        End Property

        Public ReadOnly Property TIPO_JURISDICCION_IIBBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_JURISDICCION_IIBB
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

        Public Sub RemoveVENTAS_FACTURAS_IMPUESTOSRow(ByVal row As VENTAS_FACTURAS_IMPUESTOSRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VENTAS_FACTURAS_IMPUESTOSDataTable = CType(MyBase.Clone(), VENTAS_FACTURAS_IMPUESTOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VENTAS_FACTURAS_IMPUESTOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALICUOTA = MyBase.Columns("ALICUOTA")
            Me.columnBASE_IMPONIBLE = MyBase.Columns("BASE_IMPONIBLE")
            Me.columnBORRADO = MyBase.Columns("BORRADO")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnCODIGO_REGIMEN = MyBase.Columns("CODIGO_REGIMEN")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
            Me.columnJURISDICCION_MUNICIPAL = MyBase.Columns("JURISDICCION_MUNICIPAL")
            Me.columnMODIFICADO = MyBase.Columns("MODIFICADO")
            Me.columnPORCENTAJE_IVA = MyBase.Columns("PORCENTAJE_IVA")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnTIPO_DETERMINACION = MyBase.Columns("TIPO_DETERMINACION")
            Me.columnTIPO_IMPUESTO = MyBase.Columns("TIPO_IMPUESTO")
            Me.columnTIPO_JURISDICCION_IIBB = MyBase.Columns("TIPO_JURISDICCION_IIBB")
        End Sub

        Public Function FindByRENGLON(ByVal RENGLON As Short) As VENTAS_FACTURAS_IMPUESTOSRow
            Return CType(Me.Rows.Find(New Object() {RENGLON}), VENTAS_FACTURAS_IMPUESTOSRow)
        End Function

        Private Sub InitClass()
            Me.columnALICUOTA = New Global.System.Data.DataColumn("ALICUOTA", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALICUOTA)
            Me.columnBASE_IMPONIBLE = New Global.System.Data.DataColumn("BASE_IMPONIBLE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBASE_IMPONIBLE)
            Me.columnBORRADO = New Global.System.Data.DataColumn("BORRADO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBORRADO)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnCODIGO_REGIMEN = New Global.System.Data.DataColumn("CODIGO_REGIMEN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_REGIMEN)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
            Me.columnJURISDICCION_MUNICIPAL = New Global.System.Data.DataColumn("JURISDICCION_MUNICIPAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJURISDICCION_MUNICIPAL)
            Me.columnMODIFICADO = New Global.System.Data.DataColumn("MODIFICADO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFICADO)
            Me.columnPORCENTAJE_IVA = New Global.System.Data.DataColumn("PORCENTAJE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPORCENTAJE_IVA)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnTIPO_DETERMINACION = New Global.System.Data.DataColumn("TIPO_DETERMINACION", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DETERMINACION)
            Me.columnTIPO_IMPUESTO = New Global.System.Data.DataColumn("TIPO_IMPUESTO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_IMPUESTO)
            Me.columnTIPO_JURISDICCION_IIBB = New Global.System.Data.DataColumn("TIPO_JURISDICCION_IIBB", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_JURISDICCION_IIBB)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnRENGLON}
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

        Public Property ALICUOTA() As Single
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.ALICUOTAColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ALICUOTA' de la tabla 'VENTAS_FACTURAS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.ALICUOTAColumn) = value
            End Set
        End Property

        Public Property BASE_IMPONIBLE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.BASE_IMPONIBLEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'BASE_IMPONIBLE' de la tabla 'VENTAS_FACTURAS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.BASE_IMPONIBLEColumn) = value
            End Set
        End Property

        Public Property BORRADO() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.BORRADOColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'BORRADO' de la tabla 'VENTAS_FACTURAS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.BORRADOColumn) = value
            End Set
        End Property

        Public Property CODIGO() As Object
            Get
                Try
                    Return Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.CODIGOColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'VENTAS_FACTURAS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.CODIGOColumn) = value
            End Set
        End Property

        Public Property CODIGO_REGIMEN() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.CODIGO_REGIMENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_REGIMEN' de la tabla 'VENTAS_FACTURAS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.CODIGO_REGIMENColumn) = value
            End Set
        End Property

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

        Public Property JURISDICCION_MUNICIPAL() As String
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.JURISDICCION_MUNICIPALColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'JURISDICCION_MUNICIPAL' de la tabla 'VENTAS_FACTURAS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.JURISDICCION_MUNICIPALColumn) = value
            End Set
        End Property

        Public Property MODIFICADO() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.MODIFICADOColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MODIFICADO' de la tabla 'VENTAS_FACTURAS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.MODIFICADOColumn) = value
            End Set
        End Property

        Public Property PORCENTAJE_IVA() As Object
            Get
                Try
                    Return Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.PORCENTAJE_IVAColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PORCENTAJE_IVA' de la tabla 'VENTAS_FACTURAS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.PORCENTAJE_IVAColumn) = value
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

        Public Property TIPO_DETERMINACION() As Byte
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.TIPO_DETERMINACIONColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_DETERMINACION' de la tabla 'VENTAS_FACTURAS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.TIPO_DETERMINACIONColumn) = value
            End Set
        End Property

        Public Property TIPO_IMPUESTO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.TIPO_IMPUESTOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_IMPUESTO' de la tabla 'VENTAS_FACTURAS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.TIPO_IMPUESTOColumn) = value
            End Set
        End Property

        Public Property TIPO_JURISDICCION_IIBB() As Object
            Get
                Try
                    Return Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.TIPO_JURISDICCION_IIBBColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_JURISDICCION_IIBB' de la tabla 'VENTAS_FACTURAS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Object)
                Me(Me.tableVENTAS_FACTURAS_IMPUESTOS.TIPO_JURISDICCION_IIBBColumn) = value
            End Set
        End Property
    End Class
End Class
