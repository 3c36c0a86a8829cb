Partial Public Class DataSetListados_movimientos_recibos_por_comisionista_xlsx
    Inherits Global.System.Data.DataSet

    Private tableCOMISIONES As COMISIONESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_recibos_por_comisionista_xlsx"
        Me.tableCOMISIONES = New COMISIONESDataTable()
        MyBase.Tables.Add(Me.tableCOMISIONES)
    End Sub

    Public ReadOnly Property COMISIONES() As COMISIONESDataTable
        Get
            Return Me.tableCOMISIONES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_recibos_por_comisionista_xlsx = CType(MyBase.Clone(), DataSetListados_movimientos_recibos_por_comisionista_xlsx)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCOMISIONES = CType(MyBase.Tables("COMISIONES"), COMISIONESDataTable)
        If Me.tableCOMISIONES IsNot Nothing Then Me.tableCOMISIONES.InitVars()
    End Sub

    Partial Public Class COMISIONESDataTable
        Inherits Global.System.Data.TypedTableBase(Of COMISIONESRow)

        Private columnFECHA_RECIBO As Global.System.Data.DataColumn
        Private columnIMPORTE_ADELANTO_CTACTE As Global.System.Data.DataColumn
        Private columnIMPORTE_FACTURAS As Global.System.Data.DataColumn
        Private columnIMPORTE_IMPUTACIONES_PAGOS_A_CUENTA As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO_CLIENTE As Global.System.Data.DataColumn
        Private columnNUMERO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnNUMERO_RECIBO As Global.System.Data.DataColumn
        Private columnTIPO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnVENDEDOR_COMISION_ADELANTO As Global.System.Data.DataColumn
        Private columnVENDEDOR_COMISION_FACTURAS As Global.System.Data.DataColumn
        Private columnVENDEDOR_COMISION_IMPUTACION_ADELANTOS As Global.System.Data.DataColumn
        Private columnVENDEDOR_COMISION_TOTAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "COMISIONES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property FECHA_RECIBOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_RECIBO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_ADELANTO_CTACTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_ADELANTO_CTACTE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_FACTURASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_FACTURAS
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IMPUTACIONES_PAGOS_A_CUENTA
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property

        Public ReadOnly Property NUMERO_CLIENTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CLIENTE
            End Get
        End Property

        Public ReadOnly Property NUMERO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property NUMERO_RECIBOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_RECIBO
            End Get
        End Property

        Public ReadOnly Property TIPO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property VENDEDOR_COMISION_ADELANTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENDEDOR_COMISION_ADELANTO
            End Get
        End Property

        Public ReadOnly Property VENDEDOR_COMISION_FACTURASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENDEDOR_COMISION_FACTURAS
            End Get
        End Property

        Public ReadOnly Property VENDEDOR_COMISION_IMPUTACION_ADELANTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENDEDOR_COMISION_IMPUTACION_ADELANTOS
            End Get
        End Property

        Public ReadOnly Property VENDEDOR_COMISION_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENDEDOR_COMISION_TOTAL
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As COMISIONESRow
            Get
                Return CType(Me.Rows(index), COMISIONESRow)
            End Get
        End Property

        Public Sub AddCOMISIONESRow(ByVal row As COMISIONESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOMISIONESRow() As COMISIONESRow
            Return CType(Me.NewRow(), COMISIONESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMISIONESDataTable = CType(MyBase.Clone(), COMISIONESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMISIONESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnFECHA_RECIBO = MyBase.Columns("FECHA_RECIBO")
            Me.columnIMPORTE_ADELANTO_CTACTE = MyBase.Columns("IMPORTE_ADELANTO_CTACTE")
            Me.columnIMPORTE_FACTURAS = MyBase.Columns("IMPORTE_FACTURAS")
            Me.columnIMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = MyBase.Columns("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO_CLIENTE = MyBase.Columns("NUMERO_CLIENTE")
            Me.columnNUMERO_COMPROBANTE = MyBase.Columns("NUMERO_COMPROBANTE")
            Me.columnNUMERO_RECIBO = MyBase.Columns("NUMERO_RECIBO")
            Me.columnTIPO_COMPROBANTE = MyBase.Columns("TIPO_COMPROBANTE")
            Me.columnVENDEDOR_COMISION_ADELANTO = MyBase.Columns("VENDEDOR_COMISION_ADELANTO")
            Me.columnVENDEDOR_COMISION_FACTURAS = MyBase.Columns("VENDEDOR_COMISION_FACTURAS")
            Me.columnVENDEDOR_COMISION_IMPUTACION_ADELANTOS = MyBase.Columns("VENDEDOR_COMISION_IMPUTACION_ADELANTOS")
            Me.columnVENDEDOR_COMISION_TOTAL = MyBase.Columns("VENDEDOR_COMISION_TOTAL")
        End Sub

        Private Sub InitClass()
            Me.columnFECHA_RECIBO = New Global.System.Data.DataColumn("FECHA_RECIBO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_RECIBO)
            Me.columnIMPORTE_ADELANTO_CTACTE = New Global.System.Data.DataColumn("IMPORTE_ADELANTO_CTACTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_ADELANTO_CTACTE)
            Me.columnIMPORTE_FACTURAS = New Global.System.Data.DataColumn("IMPORTE_FACTURAS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_FACTURAS)
            Me.columnIMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = New Global.System.Data.DataColumn("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IMPUTACIONES_PAGOS_A_CUENTA)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO_CLIENTE = New Global.System.Data.DataColumn("NUMERO_CLIENTE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CLIENTE)
            Me.columnNUMERO_COMPROBANTE = New Global.System.Data.DataColumn("NUMERO_COMPROBANTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_COMPROBANTE)
            Me.columnNUMERO_RECIBO = New Global.System.Data.DataColumn("NUMERO_RECIBO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_RECIBO)
            Me.columnTIPO_COMPROBANTE = New Global.System.Data.DataColumn("TIPO_COMPROBANTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_COMPROBANTE)
            Me.columnVENDEDOR_COMISION_ADELANTO = New Global.System.Data.DataColumn("VENDEDOR_COMISION_ADELANTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVENDEDOR_COMISION_ADELANTO)
            Me.columnVENDEDOR_COMISION_FACTURAS = New Global.System.Data.DataColumn("VENDEDOR_COMISION_FACTURAS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVENDEDOR_COMISION_FACTURAS)
            Me.columnVENDEDOR_COMISION_IMPUTACION_ADELANTOS = New Global.System.Data.DataColumn("VENDEDOR_COMISION_IMPUTACION_ADELANTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVENDEDOR_COMISION_IMPUTACION_ADELANTOS)
            Me.columnVENDEDOR_COMISION_TOTAL = New Global.System.Data.DataColumn("VENDEDOR_COMISION_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVENDEDOR_COMISION_TOTAL)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMISIONESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMISIONESRow)
        End Function
    End Class

    Partial Public Class COMISIONESRow
        Inherits Global.System.Data.DataRow

        Private tableCOMISIONES As COMISIONESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMISIONES = CType(Me.Table, COMISIONESDataTable)
        End Sub

        Public Property FECHA_RECIBO() As Date
            Get
                Try
                    Return CType(Me(Me.tableCOMISIONES.FECHA_RECIBOColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_RECIBO' de la tabla 'COMISIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCOMISIONES.FECHA_RECIBOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_ADELANTO_CTACTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMISIONES.IMPORTE_ADELANTO_CTACTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_ADELANTO_CTACTE' de la tabla 'COMISIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMISIONES.IMPORTE_ADELANTO_CTACTEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_FACTURAS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMISIONES.IMPORTE_FACTURASColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_FACTURAS' de la tabla 'COMISIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMISIONES.IMPORTE_FACTURASColumn) = value
            End Set
        End Property

        Public Property IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMISIONES.IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA' de la tabla 'COMISIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMISIONES.IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMISIONES.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'COMISIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMISIONES.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO_CLIENTE() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMISIONES.NUMERO_CLIENTEColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CLIENTE' de la tabla 'COMISIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMISIONES.NUMERO_CLIENTEColumn) = value
            End Set
        End Property

        Public Property NUMERO_COMPROBANTE() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMISIONES.NUMERO_COMPROBANTEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_COMPROBANTE' de la tabla 'COMISIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMISIONES.NUMERO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property NUMERO_RECIBO() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMISIONES.NUMERO_RECIBOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_RECIBO' de la tabla 'COMISIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMISIONES.NUMERO_RECIBOColumn) = value
            End Set
        End Property

        Public Property TIPO_COMPROBANTE() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMISIONES.TIPO_COMPROBANTEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_COMPROBANTE' de la tabla 'COMISIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMISIONES.TIPO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property VENDEDOR_COMISION_ADELANTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMISIONES.VENDEDOR_COMISION_ADELANTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VENDEDOR_COMISION_ADELANTO' de la tabla 'COMISIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMISIONES.VENDEDOR_COMISION_ADELANTOColumn) = value
            End Set
        End Property

        Public Property VENDEDOR_COMISION_FACTURAS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMISIONES.VENDEDOR_COMISION_FACTURASColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VENDEDOR_COMISION_FACTURAS' de la tabla 'COMISIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMISIONES.VENDEDOR_COMISION_FACTURASColumn) = value
            End Set
        End Property

        Public Property VENDEDOR_COMISION_IMPUTACION_ADELANTOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMISIONES.VENDEDOR_COMISION_IMPUTACION_ADELANTOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VENDEDOR_COMISION_IMPUTACION_ADELANTOS' de la tabla 'COMISIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMISIONES.VENDEDOR_COMISION_IMPUTACION_ADELANTOSColumn) = value
            End Set
        End Property

        Public Property VENDEDOR_COMISION_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMISIONES.VENDEDOR_COMISION_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VENDEDOR_COMISION_TOTAL' de la tabla 'COMISIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMISIONES.VENDEDOR_COMISION_TOTALColumn) = value
            End Set
        End Property
    End Class
End Class
