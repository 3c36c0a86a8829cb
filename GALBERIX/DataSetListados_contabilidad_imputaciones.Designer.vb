Partial Public Class DataSetListados_contabilidad_imputaciones
    Inherits Global.System.Data.DataSet

    Private tableASIENTOS1 As ASIENTOS1DataTable
    Private tableASIENTOS2 As ASIENTOS2DataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_contabilidad_imputaciones"
        Me.tableASIENTOS1 = New ASIENTOS1DataTable()
        MyBase.Tables.Add(Me.tableASIENTOS1)
        Me.tableASIENTOS2 = New ASIENTOS2DataTable()
        MyBase.Tables.Add(Me.tableASIENTOS2)
    End Sub

    Public ReadOnly Property ASIENTOS1() As ASIENTOS1DataTable
        Get
            Return Me.tableASIENTOS1
        End Get
    End Property

    Public ReadOnly Property ASIENTOS2() As ASIENTOS2DataTable
        Get
            Return Me.tableASIENTOS2
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_contabilidad_imputaciones = CType(MyBase.Clone(), DataSetListados_contabilidad_imputaciones)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableASIENTOS1 = CType(MyBase.Tables("ASIENTOS1"), ASIENTOS1DataTable)
        If Me.tableASIENTOS1 IsNot Nothing Then Me.tableASIENTOS1.InitVars()
        Me.tableASIENTOS2 = CType(MyBase.Tables("ASIENTOS2"), ASIENTOS2DataTable)
        If Me.tableASIENTOS2 IsNot Nothing Then Me.tableASIENTOS2.InitVars()
    End Sub

    Partial Public Class ASIENTOS1DataTable
        Inherits Global.System.Data.TypedTableBase(Of ASIENTOS1Row)

        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ASIENTOS1"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property NUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As ASIENTOS1Row
            Get
                Return CType(Me.Rows(index), ASIENTOS1Row)
            End Get
        End Property

        Public Sub AddASIENTOS1Row(ByVal row As ASIENTOS1Row)
            Me.Rows.Add(row)
        End Sub

        Public Function NewASIENTOS1Row() As ASIENTOS1Row
            Return CType(Me.NewRow(), ASIENTOS1Row)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ASIENTOS1DataTable = CType(MyBase.Clone(), ASIENTOS1DataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ASIENTOS1DataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnTIPO = MyBase.Columns("TIPO")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ASIENTOS1Row(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ASIENTOS1Row)
        End Function
    End Class

    Partial Public Class ASIENTOS1Row
        Inherits Global.System.Data.DataRow

        Private tableASIENTOS1 As ASIENTOS1DataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASIENTOS1 = CType(Me.Table, ASIENTOS1DataTable)
        End Sub

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS1.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'ASIENTOS1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS1.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS1.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'ASIENTOS1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableASIENTOS1.FECHAColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS1.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'ASIENTOS1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS1.NUMEROColumn) = value
            End Set
        End Property

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS1.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'ASIENTOS1' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableASIENTOS1.TIPOColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class ASIENTOS2DataTable
        Inherits Global.System.Data.TypedTableBase(Of ASIENTOS2Row)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDEBE As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnHABER As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ASIENTOS2"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property DEBEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEBE
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property HABERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHABER
            End Get
        End Property

        Public ReadOnly Property NUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As ASIENTOS2Row
            Get
                Return CType(Me.Rows(index), ASIENTOS2Row)
            End Get
        End Property

        Public Sub AddASIENTOS2Row(ByVal row As ASIENTOS2Row)
            Me.Rows.Add(row)
        End Sub

        Public Function NewASIENTOS2Row() As ASIENTOS2Row
            Return CType(Me.NewRow(), ASIENTOS2Row)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ASIENTOS2DataTable = CType(MyBase.Clone(), ASIENTOS2DataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ASIENTOS2DataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDEBE = MyBase.Columns("DEBE")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnHABER = MyBase.Columns("HABER")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnTIPO = MyBase.Columns("TIPO")
        End Sub

        Public Function FindByNUMEROCODIGO(ByVal NUMERO As Integer, ByVal CODIGO As String) As ASIENTOS2Row
            Return CType(Me.Rows.Find(New Object() {NUMERO, CODIGO}), ASIENTOS2Row)
        End Function

        Private Sub InitClass()
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDEBE = New Global.System.Data.DataColumn("DEBE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEBE)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnHABER = New Global.System.Data.DataColumn("HABER", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHABER)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnNUMERO, Me.columnCODIGO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ASIENTOS2Row(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ASIENTOS2Row)
        End Function
    End Class

    Partial Public Class ASIENTOS2Row
        Inherits Global.System.Data.DataRow

        Private tableASIENTOS2 As ASIENTOS2DataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASIENTOS2 = CType(Me.Table, ASIENTOS2DataTable)
        End Sub

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS2.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'ASIENTOS2' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS2.CODIGOColumn) = value
            End Set
        End Property

        Public Property DEBE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS2.DEBEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DEBE' de la tabla 'ASIENTOS2' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableASIENTOS2.DEBEColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS2.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'ASIENTOS2' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS2.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property HABER() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS2.HABERColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'HABER' de la tabla 'ASIENTOS2' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableASIENTOS2.HABERColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS2.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'ASIENTOS2' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS2.NUMEROColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS2.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'ASIENTOS2' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableASIENTOS2.RENGLONColumn) = value
            End Set
        End Property

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS2.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'ASIENTOS2' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableASIENTOS2.TIPOColumn) = value
            End Set
        End Property
    End Class
End Class
