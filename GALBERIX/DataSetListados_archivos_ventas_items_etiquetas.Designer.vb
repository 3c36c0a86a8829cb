Partial Public Class DataSetListados_archivos_ventas_items_etiquetas
    Inherits Global.System.Data.DataSet

    Private tableETIQUETAS As ETIQUETASDataTable
    Private tableTABLA_ITEMS_VENTA As TABLA_ITEMS_VENTADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_archivos_ventas_items_etiquetas"
        Me.tableETIQUETAS = New ETIQUETASDataTable()
        MyBase.Tables.Add(Me.tableETIQUETAS)
        Me.tableTABLA_ITEMS_VENTA = New TABLA_ITEMS_VENTADataTable()
        MyBase.Tables.Add(Me.tableTABLA_ITEMS_VENTA)
    End Sub

    Public ReadOnly Property ETIQUETAS() As ETIQUETASDataTable
        Get
            Return Me.tableETIQUETAS
        End Get
    End Property

    Public ReadOnly Property TABLA_ITEMS_VENTA() As TABLA_ITEMS_VENTADataTable
        Get
            Return Me.tableTABLA_ITEMS_VENTA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_archivos_ventas_items_etiquetas = CType(MyBase.Clone(), DataSetListados_archivos_ventas_items_etiquetas)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableETIQUETAS = CType(MyBase.Tables("ETIQUETAS"), ETIQUETASDataTable)
        If Me.tableETIQUETAS IsNot Nothing Then Me.tableETIQUETAS.InitVars()
        Me.tableTABLA_ITEMS_VENTA = CType(MyBase.Tables("TABLA_ITEMS_VENTA"), TABLA_ITEMS_VENTADataTable)
        If Me.tableTABLA_ITEMS_VENTA IsNot Nothing Then Me.tableTABLA_ITEMS_VENTA.InitVars()
    End Sub

    Partial Public Class ETIQUETASDataTable
        Inherits Global.System.Data.TypedTableBase(Of ETIQUETASRow)

        Private columnCODIGO1 As Global.System.Data.DataColumn
        Private columnCODIGO2 As Global.System.Data.DataColumn
        Private columnCODIGO3 As Global.System.Data.DataColumn
        Private columnCODIGO4 As Global.System.Data.DataColumn
        Private columnCODIGO_BARRA1_BARRAS As Global.System.Data.DataColumn
        Private columnCODIGO_BARRA1_NUMEROS As Global.System.Data.DataColumn
        Private columnCODIGO_BARRA2_BARRAS As Global.System.Data.DataColumn
        Private columnCODIGO_BARRA2_NUMEROS As Global.System.Data.DataColumn
        Private columnCODIGO_BARRA3_BARRAS As Global.System.Data.DataColumn
        Private columnCODIGO_BARRA3_NUMEROS As Global.System.Data.DataColumn
        Private columnCODIGO_BARRA4_BARRAS As Global.System.Data.DataColumn
        Private columnCODIGO_BARRA4_NUMEROS As Global.System.Data.DataColumn
        Private columnDESCRIPCION1 As Global.System.Data.DataColumn
        Private columnDESCRIPCION2 As Global.System.Data.DataColumn
        Private columnDESCRIPCION3 As Global.System.Data.DataColumn
        Private columnDESCRIPCION4 As Global.System.Data.DataColumn
        Private columnFECHA1 As Global.System.Data.DataColumn
        Private columnFECHA2 As Global.System.Data.DataColumn
        Private columnFECHA3 As Global.System.Data.DataColumn
        Private columnFECHA4 As Global.System.Data.DataColumn
        Private columnIMPORTE_IVA1 As Global.System.Data.DataColumn
        Private columnIMPORTE_IVA2 As Global.System.Data.DataColumn
        Private columnIMPORTE_IVA3 As Global.System.Data.DataColumn
        Private columnIMPORTE_IVA4 As Global.System.Data.DataColumn
        Private columnPRECIO1 As Global.System.Data.DataColumn
        Private columnPRECIO2 As Global.System.Data.DataColumn
        Private columnPRECIO3 As Global.System.Data.DataColumn
        Private columnPRECIO4 As Global.System.Data.DataColumn
        Private columnPRECIO_CF1 As Global.System.Data.DataColumn
        Private columnPRECIO_CF2 As Global.System.Data.DataColumn
        Private columnPRECIO_CF3 As Global.System.Data.DataColumn
        Private columnPRECIO_CF4 As Global.System.Data.DataColumn
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ETIQUETAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGO1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO1
            End Get
        End Property

        Public ReadOnly Property CODIGO2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO2
            End Get
        End Property

        Public ReadOnly Property CODIGO3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO3
            End Get
        End Property

        Public ReadOnly Property CODIGO4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO4
            End Get
        End Property

        Public ReadOnly Property CODIGO_BARRA1_BARRASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_BARRA1_BARRAS
            End Get
        End Property

        Public ReadOnly Property CODIGO_BARRA1_NUMEROSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_BARRA1_NUMEROS
            End Get
        End Property

        Public ReadOnly Property CODIGO_BARRA2_BARRASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_BARRA2_BARRAS
            End Get
        End Property

        Public ReadOnly Property CODIGO_BARRA2_NUMEROSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_BARRA2_NUMEROS
            End Get
        End Property

        Public ReadOnly Property CODIGO_BARRA3_BARRASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_BARRA3_BARRAS
            End Get
        End Property

        Public ReadOnly Property CODIGO_BARRA3_NUMEROSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_BARRA3_NUMEROS
            End Get
        End Property

        Public ReadOnly Property CODIGO_BARRA4_BARRASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_BARRA4_BARRAS
            End Get
        End Property

        Public ReadOnly Property CODIGO_BARRA4_NUMEROSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_BARRA4_NUMEROS
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION1
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION2
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION3
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION4
            End Get
        End Property

        Public ReadOnly Property FECHA1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA1
            End Get
        End Property

        Public ReadOnly Property FECHA2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA2
            End Get
        End Property

        Public ReadOnly Property FECHA3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA3
            End Get
        End Property

        Public ReadOnly Property FECHA4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA4
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IVA1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IVA1
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IVA2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IVA2
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IVA3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IVA3
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IVA4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IVA4
            End Get
        End Property

        Public ReadOnly Property PRECIO1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO1
            End Get
        End Property

        Public ReadOnly Property PRECIO2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO2
            End Get
        End Property

        Public ReadOnly Property PRECIO3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO3
            End Get
        End Property

        Public ReadOnly Property PRECIO4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO4
            End Get
        End Property

        Public ReadOnly Property PRECIO_CF1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO_CF1
            End Get
        End Property

        Public ReadOnly Property PRECIO_CF2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO_CF2
            End Get
        End Property

        Public ReadOnly Property PRECIO_CF3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO_CF3
            End Get
        End Property

        Public ReadOnly Property PRECIO_CF4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO_CF4
            End Get
        End Property

        Public ReadOnly Property REGISTRO_CUITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_CUIT
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ETIQUETASRow
            Get
                Return CType(Me.Rows(index), ETIQUETASRow)
            End Get
        End Property

        Public Sub AddETIQUETASRow(ByVal row As ETIQUETASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewETIQUETASRow() As ETIQUETASRow
            Return CType(Me.NewRow(), ETIQUETASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ETIQUETASDataTable = CType(MyBase.Clone(), ETIQUETASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ETIQUETASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO1 = MyBase.Columns("CODIGO1")
            Me.columnCODIGO2 = MyBase.Columns("CODIGO2")
            Me.columnCODIGO3 = MyBase.Columns("CODIGO3")
            Me.columnCODIGO4 = MyBase.Columns("CODIGO4")
            Me.columnCODIGO_BARRA1_BARRAS = MyBase.Columns("CODIGO_BARRA1_BARRAS")
            Me.columnCODIGO_BARRA1_NUMEROS = MyBase.Columns("CODIGO_BARRA1_NUMEROS")
            Me.columnCODIGO_BARRA2_BARRAS = MyBase.Columns("CODIGO_BARRA2_BARRAS")
            Me.columnCODIGO_BARRA2_NUMEROS = MyBase.Columns("CODIGO_BARRA2_NUMEROS")
            Me.columnCODIGO_BARRA3_BARRAS = MyBase.Columns("CODIGO_BARRA3_BARRAS")
            Me.columnCODIGO_BARRA3_NUMEROS = MyBase.Columns("CODIGO_BARRA3_NUMEROS")
            Me.columnCODIGO_BARRA4_BARRAS = MyBase.Columns("CODIGO_BARRA4_BARRAS")
            Me.columnCODIGO_BARRA4_NUMEROS = MyBase.Columns("CODIGO_BARRA4_NUMEROS")
            Me.columnDESCRIPCION1 = MyBase.Columns("DESCRIPCION1")
            Me.columnDESCRIPCION2 = MyBase.Columns("DESCRIPCION2")
            Me.columnDESCRIPCION3 = MyBase.Columns("DESCRIPCION3")
            Me.columnDESCRIPCION4 = MyBase.Columns("DESCRIPCION4")
            Me.columnFECHA1 = MyBase.Columns("FECHA1")
            Me.columnFECHA2 = MyBase.Columns("FECHA2")
            Me.columnFECHA3 = MyBase.Columns("FECHA3")
            Me.columnFECHA4 = MyBase.Columns("FECHA4")
            Me.columnIMPORTE_IVA1 = MyBase.Columns("IMPORTE_IVA1")
            Me.columnIMPORTE_IVA2 = MyBase.Columns("IMPORTE_IVA2")
            Me.columnIMPORTE_IVA3 = MyBase.Columns("IMPORTE_IVA3")
            Me.columnIMPORTE_IVA4 = MyBase.Columns("IMPORTE_IVA4")
            Me.columnPRECIO1 = MyBase.Columns("PRECIO1")
            Me.columnPRECIO2 = MyBase.Columns("PRECIO2")
            Me.columnPRECIO3 = MyBase.Columns("PRECIO3")
            Me.columnPRECIO4 = MyBase.Columns("PRECIO4")
            Me.columnPRECIO_CF1 = MyBase.Columns("PRECIO_CF1")
            Me.columnPRECIO_CF2 = MyBase.Columns("PRECIO_CF2")
            Me.columnPRECIO_CF3 = MyBase.Columns("PRECIO_CF3")
            Me.columnPRECIO_CF4 = MyBase.Columns("PRECIO_CF4")
            Me.columnREGISTRO_CUIT = MyBase.Columns("REGISTRO_CUIT")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO1 = New Global.System.Data.DataColumn("CODIGO1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO1)
            Me.columnCODIGO2 = New Global.System.Data.DataColumn("CODIGO2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO2)
            Me.columnCODIGO3 = New Global.System.Data.DataColumn("CODIGO3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO3)
            Me.columnCODIGO4 = New Global.System.Data.DataColumn("CODIGO4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO4)
            Me.columnCODIGO_BARRA1_BARRAS = New Global.System.Data.DataColumn("CODIGO_BARRA1_BARRAS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_BARRA1_BARRAS)
            Me.columnCODIGO_BARRA1_NUMEROS = New Global.System.Data.DataColumn("CODIGO_BARRA1_NUMEROS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_BARRA1_NUMEROS)
            Me.columnCODIGO_BARRA2_BARRAS = New Global.System.Data.DataColumn("CODIGO_BARRA2_BARRAS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_BARRA2_BARRAS)
            Me.columnCODIGO_BARRA2_NUMEROS = New Global.System.Data.DataColumn("CODIGO_BARRA2_NUMEROS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_BARRA2_NUMEROS)
            Me.columnCODIGO_BARRA3_BARRAS = New Global.System.Data.DataColumn("CODIGO_BARRA3_BARRAS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_BARRA3_BARRAS)
            Me.columnCODIGO_BARRA3_NUMEROS = New Global.System.Data.DataColumn("CODIGO_BARRA3_NUMEROS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_BARRA3_NUMEROS)
            Me.columnCODIGO_BARRA4_BARRAS = New Global.System.Data.DataColumn("CODIGO_BARRA4_BARRAS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_BARRA4_BARRAS)
            Me.columnCODIGO_BARRA4_NUMEROS = New Global.System.Data.DataColumn("CODIGO_BARRA4_NUMEROS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_BARRA4_NUMEROS)
            Me.columnDESCRIPCION1 = New Global.System.Data.DataColumn("DESCRIPCION1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION1)
            Me.columnDESCRIPCION2 = New Global.System.Data.DataColumn("DESCRIPCION2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION2)
            Me.columnDESCRIPCION3 = New Global.System.Data.DataColumn("DESCRIPCION3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION3)
            Me.columnDESCRIPCION4 = New Global.System.Data.DataColumn("DESCRIPCION4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION4)
            Me.columnFECHA1 = New Global.System.Data.DataColumn("FECHA1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA1)
            Me.columnFECHA2 = New Global.System.Data.DataColumn("FECHA2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA2)
            Me.columnFECHA3 = New Global.System.Data.DataColumn("FECHA3", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA3)
            Me.columnFECHA4 = New Global.System.Data.DataColumn("FECHA4", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA4)
            Me.columnIMPORTE_IVA1 = New Global.System.Data.DataColumn("IMPORTE_IVA1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IVA1)
            Me.columnIMPORTE_IVA2 = New Global.System.Data.DataColumn("IMPORTE_IVA2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IVA2)
            Me.columnIMPORTE_IVA3 = New Global.System.Data.DataColumn("IMPORTE_IVA3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IVA3)
            Me.columnIMPORTE_IVA4 = New Global.System.Data.DataColumn("IMPORTE_IVA4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IVA4)
            Me.columnPRECIO1 = New Global.System.Data.DataColumn("PRECIO1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO1)
            Me.columnPRECIO2 = New Global.System.Data.DataColumn("PRECIO2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO2)
            Me.columnPRECIO3 = New Global.System.Data.DataColumn("PRECIO3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO3)
            Me.columnPRECIO4 = New Global.System.Data.DataColumn("PRECIO4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO4)
            Me.columnPRECIO_CF1 = New Global.System.Data.DataColumn("PRECIO_CF1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO_CF1)
            Me.columnPRECIO_CF2 = New Global.System.Data.DataColumn("PRECIO_CF2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO_CF2)
            Me.columnPRECIO_CF3 = New Global.System.Data.DataColumn("PRECIO_CF3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO_CF3)
            Me.columnPRECIO_CF4 = New Global.System.Data.DataColumn("PRECIO_CF4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO_CF4)
            Me.columnREGISTRO_CUIT = New Global.System.Data.DataColumn("REGISTRO_CUIT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUIT)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ETIQUETASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ETIQUETASRow)
        End Function
    End Class

    Partial Public Class ETIQUETASRow
        Inherits Global.System.Data.DataRow

        Private tableETIQUETAS As ETIQUETASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableETIQUETAS = CType(Me.Table, ETIQUETASDataTable)
        End Sub

        Public Property CODIGO1() As String
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.CODIGO1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO1' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableETIQUETAS.CODIGO1Column) = value
            End Set
        End Property

        Public Property CODIGO2() As String
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.CODIGO2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO2' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableETIQUETAS.CODIGO2Column) = value
            End Set
        End Property

        Public Property CODIGO3() As String
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.CODIGO3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO3' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableETIQUETAS.CODIGO3Column) = value
            End Set
        End Property

        Public Property CODIGO4() As String
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.CODIGO4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO4' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableETIQUETAS.CODIGO4Column) = value
            End Set
        End Property

        Public Property CODIGO_BARRA1_BARRAS() As String
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.CODIGO_BARRA1_BARRASColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_BARRA1_BARRAS' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableETIQUETAS.CODIGO_BARRA1_BARRASColumn) = value
            End Set
        End Property

        Public Property CODIGO_BARRA1_NUMEROS() As String
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.CODIGO_BARRA1_NUMEROSColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_BARRA1_NUMEROS' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableETIQUETAS.CODIGO_BARRA1_NUMEROSColumn) = value
            End Set
        End Property

        Public Property CODIGO_BARRA2_BARRAS() As String
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.CODIGO_BARRA2_BARRASColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_BARRA2_BARRAS' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableETIQUETAS.CODIGO_BARRA2_BARRASColumn) = value
            End Set
        End Property

        Public Property CODIGO_BARRA2_NUMEROS() As String
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.CODIGO_BARRA2_NUMEROSColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_BARRA2_NUMEROS' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableETIQUETAS.CODIGO_BARRA2_NUMEROSColumn) = value
            End Set
        End Property

        Public Property CODIGO_BARRA3_BARRAS() As String
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.CODIGO_BARRA3_BARRASColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_BARRA3_BARRAS' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableETIQUETAS.CODIGO_BARRA3_BARRASColumn) = value
            End Set
        End Property

        Public Property CODIGO_BARRA3_NUMEROS() As String
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.CODIGO_BARRA3_NUMEROSColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_BARRA3_NUMEROS' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableETIQUETAS.CODIGO_BARRA3_NUMEROSColumn) = value
            End Set
        End Property

        Public Property CODIGO_BARRA4_BARRAS() As String
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.CODIGO_BARRA4_BARRASColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_BARRA4_BARRAS' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableETIQUETAS.CODIGO_BARRA4_BARRASColumn) = value
            End Set
        End Property

        Public Property CODIGO_BARRA4_NUMEROS() As String
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.CODIGO_BARRA4_NUMEROSColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_BARRA4_NUMEROS' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableETIQUETAS.CODIGO_BARRA4_NUMEROSColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION1() As String
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.DESCRIPCION1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION1' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableETIQUETAS.DESCRIPCION1Column) = value
            End Set
        End Property

        Public Property DESCRIPCION2() As String
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.DESCRIPCION2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION2' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableETIQUETAS.DESCRIPCION2Column) = value
            End Set
        End Property

        Public Property DESCRIPCION3() As String
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.DESCRIPCION3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION3' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableETIQUETAS.DESCRIPCION3Column) = value
            End Set
        End Property

        Public Property DESCRIPCION4() As String
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.DESCRIPCION4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION4' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableETIQUETAS.DESCRIPCION4Column) = value
            End Set
        End Property

        Public Property FECHA1() As Date
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.FECHA1Column), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA1' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableETIQUETAS.FECHA1Column) = value
            End Set
        End Property

        Public Property FECHA2() As Date
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.FECHA2Column), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA2' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableETIQUETAS.FECHA2Column) = value
            End Set
        End Property

        Public Property FECHA3() As Date
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.FECHA3Column), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA3' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableETIQUETAS.FECHA3Column) = value
            End Set
        End Property

        Public Property FECHA4() As Date
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.FECHA4Column), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA4' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableETIQUETAS.FECHA4Column) = value
            End Set
        End Property

        Public Property IMPORTE_IVA1() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.IMPORTE_IVA1Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IVA1' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableETIQUETAS.IMPORTE_IVA1Column) = value
            End Set
        End Property

        Public Property IMPORTE_IVA2() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.IMPORTE_IVA2Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IVA2' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableETIQUETAS.IMPORTE_IVA2Column) = value
            End Set
        End Property

        Public Property IMPORTE_IVA3() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.IMPORTE_IVA3Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IVA3' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableETIQUETAS.IMPORTE_IVA3Column) = value
            End Set
        End Property

        Public Property IMPORTE_IVA4() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.IMPORTE_IVA4Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IVA4' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableETIQUETAS.IMPORTE_IVA4Column) = value
            End Set
        End Property

        Public Property PRECIO1() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.PRECIO1Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO1' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableETIQUETAS.PRECIO1Column) = value
            End Set
        End Property

        Public Property PRECIO2() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.PRECIO2Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO2' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableETIQUETAS.PRECIO2Column) = value
            End Set
        End Property

        Public Property PRECIO3() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.PRECIO3Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO3' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableETIQUETAS.PRECIO3Column) = value
            End Set
        End Property

        Public Property PRECIO4() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.PRECIO4Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO4' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableETIQUETAS.PRECIO4Column) = value
            End Set
        End Property

        Public Property PRECIO_CF1() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.PRECIO_CF1Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO_CF1' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableETIQUETAS.PRECIO_CF1Column) = value
            End Set
        End Property

        Public Property PRECIO_CF2() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.PRECIO_CF2Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO_CF2' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableETIQUETAS.PRECIO_CF2Column) = value
            End Set
        End Property

        Public Property PRECIO_CF3() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.PRECIO_CF3Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO_CF3' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableETIQUETAS.PRECIO_CF3Column) = value
            End Set
        End Property

        Public Property PRECIO_CF4() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.PRECIO_CF4Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO_CF4' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableETIQUETAS.PRECIO_CF4Column) = value
            End Set
        End Property

        Public Property REGISTRO_CUIT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableETIQUETAS.REGISTRO_CUITColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUIT' de la tabla 'ETIQUETAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableETIQUETAS.REGISTRO_CUITColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_ITEMS_VENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_ITEMS_VENTARow)

        Private columnCHECKED As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_ITEMS_VENTA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CHECKEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHECKED
            End Get
        End Property

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property REGISTRO_CUITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_CUIT
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_ITEMS_VENTARow
            Get
                Return CType(Me.Rows(index), TABLA_ITEMS_VENTARow)
            End Get
        End Property

        Public Sub AddTABLA_ITEMS_VENTARow(ByVal row As TABLA_ITEMS_VENTARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_ITEMS_VENTARow() As TABLA_ITEMS_VENTARow
            Return CType(Me.NewRow(), TABLA_ITEMS_VENTARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_ITEMS_VENTADataTable = CType(MyBase.Clone(), TABLA_ITEMS_VENTADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_ITEMS_VENTADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCHECKED = MyBase.Columns("CHECKED")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnREGISTRO_CUIT = MyBase.Columns("REGISTRO_CUIT")
        End Sub

        Public Function FindByREGISTRO_CUITCODIGO(ByVal REGISTRO_CUIT As Integer, ByVal CODIGO As String) As TABLA_ITEMS_VENTARow
            Return CType(Me.Rows.Find(New Object() {REGISTRO_CUIT, CODIGO}), TABLA_ITEMS_VENTARow)
        End Function

        Private Sub InitClass()
            Me.columnCHECKED = New Global.System.Data.DataColumn("CHECKED", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECKED)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnREGISTRO_CUIT = New Global.System.Data.DataColumn("REGISTRO_CUIT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUIT)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnREGISTRO_CUIT, Me.columnCODIGO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_ITEMS_VENTARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_ITEMS_VENTARow)
        End Function
    End Class

    Partial Public Class TABLA_ITEMS_VENTARow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_ITEMS_VENTA As TABLA_ITEMS_VENTADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_ITEMS_VENTA = CType(Me.Table, TABLA_ITEMS_VENTADataTable)
        End Sub

        Public Property CHECKED() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.CHECKEDColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHECKED' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTABLA_ITEMS_VENTA.CHECKEDColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA.CODIGOColumn) = value
            End Set
        End Property

        Public Property REGISTRO_CUIT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.REGISTRO_CUITColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUIT' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_ITEMS_VENTA.REGISTRO_CUITColumn) = value
            End Set
        End Property
    End Class
End Class
