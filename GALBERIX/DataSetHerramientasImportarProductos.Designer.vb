Partial Public Class DataSetHerramientasImportarProductos
    Inherits Global.System.Data.DataSet

    Private tablePRODUCTOS As PRODUCTOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetHerramientasImportarProductos"
        Me.tablePRODUCTOS = New PRODUCTOSDataTable()
        MyBase.Tables.Add(Me.tablePRODUCTOS)
    End Sub

    Public ReadOnly Property PRODUCTOS() As PRODUCTOSDataTable
        Get
            Return Me.tablePRODUCTOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetHerramientasImportarProductos = CType(MyBase.Clone(), DataSetHerramientasImportarProductos)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tablePRODUCTOS = CType(MyBase.Tables("PRODUCTOS"), PRODUCTOSDataTable)
        If Me.tablePRODUCTOS IsNot Nothing Then Me.tablePRODUCTOS.InitVars()
    End Sub

    Partial Public Class PRODUCTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of PRODUCTOSRow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnMOVIMIENTO As Global.System.Data.DataColumn
        Private columnPORCENTAJE_IVA As Global.System.Data.DataColumn
        Private columnPORCENTAJE_UTILIDAD As Global.System.Data.DataColumn
        Private columnPRECIO_COMPRA_NETO As Global.System.Data.DataColumn
        Private columnPRECIO_FINAL As Global.System.Data.DataColumn
        Private columnSCANNER As Global.System.Data.DataColumn
        Private columnUNIDAD As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "PRODUCTOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property MOVIMIENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMOVIMIENTO
            End Get
        End Property

        Public ReadOnly Property PORCENTAJE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPORCENTAJE_IVA
            End Get
        End Property

        Public ReadOnly Property PORCENTAJE_UTILIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPORCENTAJE_UTILIDAD
            End Get
        End Property

        Public ReadOnly Property PRECIO_COMPRA_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO_COMPRA_NETO
            End Get
        End Property

        Public ReadOnly Property PRECIO_FINALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO_FINAL
            End Get
        End Property

        Public ReadOnly Property SCANNERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCANNER
            End Get
        End Property

        Public ReadOnly Property UNIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNIDAD
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As PRODUCTOSRow
            Get
                Return CType(Me.Rows(index), PRODUCTOSRow)
            End Get
        End Property

        Public Sub AddPRODUCTOSRow(ByVal row As PRODUCTOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewPRODUCTOSRow() As PRODUCTOSRow
            Return CType(Me.NewRow(), PRODUCTOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PRODUCTOSDataTable = CType(MyBase.Clone(), PRODUCTOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PRODUCTOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnMOVIMIENTO = MyBase.Columns("MOVIMIENTO")
            Me.columnPORCENTAJE_IVA = MyBase.Columns("PORCENTAJE_IVA")
            Me.columnPORCENTAJE_UTILIDAD = MyBase.Columns("PORCENTAJE_UTILIDAD")
            Me.columnPRECIO_COMPRA_NETO = MyBase.Columns("PRECIO_COMPRA_NETO")
            Me.columnPRECIO_FINAL = MyBase.Columns("PRECIO_FINAL")
            Me.columnSCANNER = MyBase.Columns("SCANNER")
            Me.columnUNIDAD = MyBase.Columns("UNIDAD")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnMOVIMIENTO = New Global.System.Data.DataColumn("MOVIMIENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMOVIMIENTO)
            Me.columnPORCENTAJE_IVA = New Global.System.Data.DataColumn("PORCENTAJE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPORCENTAJE_IVA)
            Me.columnPORCENTAJE_UTILIDAD = New Global.System.Data.DataColumn("PORCENTAJE_UTILIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPORCENTAJE_UTILIDAD)
            Me.columnPRECIO_COMPRA_NETO = New Global.System.Data.DataColumn("PRECIO_COMPRA_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO_COMPRA_NETO)
            Me.columnPRECIO_FINAL = New Global.System.Data.DataColumn("PRECIO_FINAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO_FINAL)
            Me.columnSCANNER = New Global.System.Data.DataColumn("SCANNER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSCANNER)
            Me.columnUNIDAD = New Global.System.Data.DataColumn("UNIDAD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PRODUCTOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PRODUCTOSRow)
        End Function
    End Class

    Partial Public Class PRODUCTOSRow
        Inherits Global.System.Data.DataRow

        Private tablePRODUCTOS As PRODUCTOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePRODUCTOS = CType(Me.Table, PRODUCTOSDataTable)
        End Sub

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tablePRODUCTOS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'PRODUCTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePRODUCTOS.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tablePRODUCTOS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'PRODUCTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePRODUCTOS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property MOVIMIENTO() As String
            Get
                Try
                    Return CType(Me(Me.tablePRODUCTOS.MOVIMIENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MOVIMIENTO' de la tabla 'PRODUCTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePRODUCTOS.MOVIMIENTOColumn) = value
            End Set
        End Property

        Public Property PORCENTAJE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePRODUCTOS.PORCENTAJE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PORCENTAJE_IVA' de la tabla 'PRODUCTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePRODUCTOS.PORCENTAJE_IVAColumn) = value
            End Set
        End Property

        Public Property PORCENTAJE_UTILIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePRODUCTOS.PORCENTAJE_UTILIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PORCENTAJE_UTILIDAD' de la tabla 'PRODUCTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePRODUCTOS.PORCENTAJE_UTILIDADColumn) = value
            End Set
        End Property

        Public Property PRECIO_COMPRA_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePRODUCTOS.PRECIO_COMPRA_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO_COMPRA_NETO' de la tabla 'PRODUCTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePRODUCTOS.PRECIO_COMPRA_NETOColumn) = value
            End Set
        End Property

        Public Property PRECIO_FINAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePRODUCTOS.PRECIO_FINALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO_FINAL' de la tabla 'PRODUCTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePRODUCTOS.PRECIO_FINALColumn) = value
            End Set
        End Property

        Public Property SCANNER() As String
            Get
                Try
                    Return CType(Me(Me.tablePRODUCTOS.SCANNERColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SCANNER' de la tabla 'PRODUCTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePRODUCTOS.SCANNERColumn) = value
            End Set
        End Property

        Public Property UNIDAD() As String
            Get
                Try
                    Return CType(Me(Me.tablePRODUCTOS.UNIDADColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD' de la tabla 'PRODUCTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePRODUCTOS.UNIDADColumn) = value
            End Set
        End Property
    End Class
End Class
