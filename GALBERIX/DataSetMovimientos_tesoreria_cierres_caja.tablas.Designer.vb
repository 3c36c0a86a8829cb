Partial Public Class DataSetMovimientos_tesoreria_cierres_caja
    Private tableASIENTOS_TESORERIA_IMPUTACIONES As ASIENTOS_TESORERIA_IMPUTACIONESDataTable
    Private tableCIERRES_CAJA As CIERRES_CAJADataTable
    Private tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES As RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESDataTable
    Private tableRESUMEN_POR_TIPO_COMPROBANTE As RESUMEN_POR_TIPO_COMPROBANTEDataTable
    Private tableASIENTOS_TESORERIA_IMPUTACIONES_VALES As ASIENTOS_TESORERIA_IMPUTACIONES_VALESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_tesoreria_cierres_caja"
        Me.tableASIENTOS_TESORERIA_IMPUTACIONES = New ASIENTOS_TESORERIA_IMPUTACIONESDataTable()
        MyBase.Tables.Add(Me.tableASIENTOS_TESORERIA_IMPUTACIONES)
        Me.tableCIERRES_CAJA = New CIERRES_CAJADataTable()
        MyBase.Tables.Add(Me.tableCIERRES_CAJA)
        Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES = New RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESDataTable()
        MyBase.Tables.Add(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES)
        Me.tableRESUMEN_POR_TIPO_COMPROBANTE = New RESUMEN_POR_TIPO_COMPROBANTEDataTable()
        MyBase.Tables.Add(Me.tableRESUMEN_POR_TIPO_COMPROBANTE)
        Me.tableASIENTOS_TESORERIA_IMPUTACIONES_VALES = New ASIENTOS_TESORERIA_IMPUTACIONES_VALESDataTable()
        MyBase.Tables.Add(Me.tableASIENTOS_TESORERIA_IMPUTACIONES_VALES)
    End Sub

    Public ReadOnly Property ASIENTOS_TESORERIA_IMPUTACIONES() As ASIENTOS_TESORERIA_IMPUTACIONESDataTable
        Get
            Return Me.tableASIENTOS_TESORERIA_IMPUTACIONES
        End Get
    End Property

    Public ReadOnly Property CIERRES_CAJA() As CIERRES_CAJADataTable
        Get
            Return Me.tableCIERRES_CAJA
        End Get
    End Property

    Public ReadOnly Property RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES() As RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESDataTable
        Get
            Return Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES
        End Get
    End Property

    Public ReadOnly Property RESUMEN_POR_TIPO_COMPROBANTE() As RESUMEN_POR_TIPO_COMPROBANTEDataTable
        Get
            Return Me.tableRESUMEN_POR_TIPO_COMPROBANTE
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_IMPUTACIONES_VALES() As ASIENTOS_TESORERIA_IMPUTACIONES_VALESDataTable
        Get
            Return Me.tableASIENTOS_TESORERIA_IMPUTACIONES_VALES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_tesoreria_cierres_caja = CType(MyBase.Clone(), DataSetMovimientos_tesoreria_cierres_caja)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableASIENTOS_TESORERIA_IMPUTACIONES = CType(MyBase.Tables("ASIENTOS_TESORERIA_IMPUTACIONES"), ASIENTOS_TESORERIA_IMPUTACIONESDataTable)
        If Me.tableASIENTOS_TESORERIA_IMPUTACIONES IsNot Nothing Then Me.tableASIENTOS_TESORERIA_IMPUTACIONES.InitVars()
        Me.tableCIERRES_CAJA = CType(MyBase.Tables("CIERRES_CAJA"), CIERRES_CAJADataTable)
        If Me.tableCIERRES_CAJA IsNot Nothing Then Me.tableCIERRES_CAJA.InitVars()
        Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES = CType(MyBase.Tables("RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES"), RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESDataTable)
        If Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES IsNot Nothing Then Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.InitVars()
        Me.tableRESUMEN_POR_TIPO_COMPROBANTE = CType(MyBase.Tables("RESUMEN_POR_TIPO_COMPROBANTE"), RESUMEN_POR_TIPO_COMPROBANTEDataTable)
        If Me.tableRESUMEN_POR_TIPO_COMPROBANTE IsNot Nothing Then Me.tableRESUMEN_POR_TIPO_COMPROBANTE.InitVars()
        Me.tableASIENTOS_TESORERIA_IMPUTACIONES_VALES = CType(MyBase.Tables("ASIENTOS_TESORERIA_IMPUTACIONES_VALES"), ASIENTOS_TESORERIA_IMPUTACIONES_VALESDataTable)
        If Me.tableASIENTOS_TESORERIA_IMPUTACIONES_VALES IsNot Nothing Then Me.tableASIENTOS_TESORERIA_IMPUTACIONES_VALES.InitVars()
    End Sub

    Partial Public Class ASIENTOS_TESORERIA_IMPUTACIONESDataTable

        Public Sub New()
            MyBase.New()
            Me.TableName = "ASIENTOS_TESORERIA_IMPUTACIONES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ANULADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnANULADO
            End Get
        End Property

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property TIPO_MOVIMIENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_MOVIMIENTO
            End Get
        End Property

        Public ReadOnly Property COMPROBANTE_TIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPROBANTE_TIPO
            End Get
        End Property

        Public ReadOnly Property COMPROBANTE_NUMERO1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPROBANTE_NUMERO1
            End Get
        End Property

        Public ReadOnly Property COMPROBANTE_NUMERO2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPROBANTE_NUMERO2
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property

        Public ReadOnly Property TIPO_MEDIO_PAGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_MEDIO_PAGO
            End Get
        End Property

        Public ReadOnly Property CODIGO_MEDIO_PAGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_MEDIO_PAGO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_MEDIO_PAGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_MEDIO_PAGO
            End Get
        End Property

        Public ReadOnly Property TIPO_MONEDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_MONEDA
            End Get
        End Property

        Public ReadOnly Property SIGNO_MONEDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSIGNO_MONEDA
            End Get
        End Property

        Public ReadOnly Property DETALLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDETALLE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_DEBEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_DEBE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_HABERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_HABER
            End Get
        End Property

        Public ReadOnly Property TIPO_CAMBIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_CAMBIO
            End Get
        End Property

        Public ReadOnly Property NUMERO_CAJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CAJA
            End Get
        End Property

        Public ReadOnly Property NUMERO_CIERRE_CAJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CIERRE_CAJA
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_LOCAL
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ASIENTOS_TESORERIA_IMPUTACIONESRow
            Get
                Return CType(Me.Rows(index), ASIENTOS_TESORERIA_IMPUTACIONESRow)
            End Get
        End Property

        Public Event ASIENTOS_TESORERIA_IMPUTACIONESRowChanging As ASIENTOS_TESORERIA_IMPUTACIONESRowChangeEventHandler

        Public Event ASIENTOS_TESORERIA_IMPUTACIONESRowChanged As ASIENTOS_TESORERIA_IMPUTACIONESRowChangeEventHandler

        Public Event ASIENTOS_TESORERIA_IMPUTACIONESRowDeleting As ASIENTOS_TESORERIA_IMPUTACIONESRowChangeEventHandler

        Public Event ASIENTOS_TESORERIA_IMPUTACIONESRowDeleted As ASIENTOS_TESORERIA_IMPUTACIONESRowChangeEventHandler

        Public Sub AddASIENTOS_TESORERIA_IMPUTACIONESRow(ByVal row As ASIENTOS_TESORERIA_IMPUTACIONESRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ASIENTOS_TESORERIA_IMPUTACIONESDataTable = CType(MyBase.Clone(), ASIENTOS_TESORERIA_IMPUTACIONESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ASIENTOS_TESORERIA_IMPUTACIONESDataTable()
        End Function
    End Class

    Partial Public Class ASIENTOS_TESORERIA_IMPUTACIONESRow
        Inherits Global.System.Data.DataRow
        Private tableASIENTOS_TESORERIA_IMPUTACIONES As ASIENTOS_TESORERIA_IMPUTACIONESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASIENTOS_TESORERIA_IMPUTACIONES = CType(Me.Table, ASIENTOS_TESORERIA_IMPUTACIONESDataTable)
        End Sub

        Public Property ANULADO() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.ANULADOColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ANULADO' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.ANULADOColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.FECHAColumn) = value
            End Set
        End Property

        Public Property TIPO_MOVIMIENTO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MOVIMIENTOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_MOVIMIENTO' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MOVIMIENTOColumn) = value
            End Set
        End Property

        Public Property COMPROBANTE_TIPO() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.COMPROBANTE_TIPOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COMPROBANTE_TIPO' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.COMPROBANTE_TIPOColumn) = value
            End Set
        End Property

        Public Property COMPROBANTE_NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.COMPROBANTE_NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COMPROBANTE_NUMERO1' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.COMPROBANTE_NUMERO1Column) = value
            End Set
        End Property

        Public Property COMPROBANTE_NUMERO2() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.COMPROBANTE_NUMERO2Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COMPROBANTE_NUMERO2' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.COMPROBANTE_NUMERO2Column) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.NOMBREColumn) = value
            End Set
        End Property

        Public Property TIPO_MEDIO_PAGO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_MEDIO_PAGO' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGOColumn) = value
            End Set
        End Property

        Public Property CODIGO_MEDIO_PAGO() As Short
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_MEDIO_PAGO' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_MEDIO_PAGO() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.DESCRIPCION_MEDIO_PAGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_MEDIO_PAGO' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.DESCRIPCION_MEDIO_PAGOColumn) = value
            End Set
        End Property

        Public Property TIPO_MONEDA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MONEDAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_MONEDA' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MONEDAColumn) = value
            End Set
        End Property

        Public Property SIGNO_MONEDA() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.SIGNO_MONEDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SIGNO_MONEDA' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.SIGNO_MONEDAColumn) = value
            End Set
        End Property

        Public Property DETALLE() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.DETALLEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DETALLE' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.DETALLEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_DEBE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_DEBE' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_HABER() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABERColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_HABER' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABERColumn) = value
            End Set
        End Property

        Public Property TIPO_CAMBIO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.TIPO_CAMBIOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CAMBIO' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.TIPO_CAMBIOColumn) = value
            End Set
        End Property

        Public Property NUMERO_CAJA() As Short
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_CAJAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CAJA' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_CAJAColumn) = value
            End Set
        End Property

        Public Property NUMERO_CIERRE_CAJA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_CIERRE_CAJAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CIERRE_CAJA' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_CIERRE_CAJAColumn) = value
            End Set
        End Property

        Public Property NUMERO_LOCAL() As Byte
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCALColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCALColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.REGISTROColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableASIENTOS_TESORERIA_IMPUTACIONES.RENGLONColumn) = value
            End Set
        End Property
    End Class

    Public Class ASIENTOS_TESORERIA_IMPUTACIONESRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ASIENTOS_TESORERIA_IMPUTACIONESRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As ASIENTOS_TESORERIA_IMPUTACIONESRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ASIENTOS_TESORERIA_IMPUTACIONESRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Delegate Sub ASIENTOS_TESORERIA_IMPUTACIONESRowChangeEventHandler(ByVal sender As Object, ByVal e As ASIENTOS_TESORERIA_IMPUTACIONESRowChangeEvent)

    Partial Public Class CIERRES_CAJADataTable

        Public Function NewCIERRES_CAJARow() As CIERRES_CAJARow
            Return CType(Me.NewRow(), CIERRES_CAJARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CIERRES_CAJADataTable = CType(MyBase.Clone(), CIERRES_CAJADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CIERRES_CAJADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnREGISTRO_CUIT = MyBase.Columns("REGISTRO_CUIT")
            Me.columnNUMERO_LOCAL = MyBase.Columns("NUMERO_LOCAL")
            Me.columnNUMERO_CAJA = MyBase.Columns("NUMERO_CAJA")
            Me.columnNUMERO_CIERRE = MyBase.Columns("NUMERO_CIERRE")
            Me.columnHORA_CIERRE = MyBase.Columns("HORA_CIERRE")
            Me.columnUSUARIO = MyBase.Columns("USUARIO")
        End Sub

        Private Sub InitClass()
            Me.columnREGISTRO_CUIT = New Global.System.Data.DataColumn("REGISTRO_CUIT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUIT)
            Me.columnNUMERO_LOCAL = New Global.System.Data.DataColumn("NUMERO_LOCAL", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL)
            Me.columnNUMERO_CAJA = New Global.System.Data.DataColumn("NUMERO_CAJA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CAJA)
            Me.columnNUMERO_CIERRE = New Global.System.Data.DataColumn("NUMERO_CIERRE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CIERRE)
            Me.columnHORA_CIERRE = New Global.System.Data.DataColumn("HORA_CIERRE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHORA_CIERRE)
            Me.columnUSUARIO = New Global.System.Data.DataColumn("USUARIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSUARIO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CIERRES_CAJARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CIERRES_CAJARow)
        End Function

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CIERRES_CAJARowChanging(Me, New CIERRES_CAJARowChangeEvent(CType(e.Row, CIERRES_CAJARow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CIERRES_CAJARowChanged(Me, New CIERRES_CAJARowChangeEvent(CType(e.Row, CIERRES_CAJARow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CIERRES_CAJARowDeleting(Me, New CIERRES_CAJARowChangeEvent(CType(e.Row, CIERRES_CAJARow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CIERRES_CAJARowDeleted(Me, New CIERRES_CAJARowChangeEvent(CType(e.Row, CIERRES_CAJARow), e.Action))
        End Sub
    End Class

    Partial Public Class CIERRES_CAJARow
        Inherits Global.System.Data.DataRow
        Private tableCIERRES_CAJA As CIERRES_CAJADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCIERRES_CAJA = CType(Me.Table, CIERRES_CAJADataTable)
        End Sub

        Public Property REGISTRO_CUIT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCIERRES_CAJA.REGISTRO_CUITColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUIT' de la tabla 'CIERRES_CAJA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCIERRES_CAJA.REGISTRO_CUITColumn) = value
            End Set
        End Property

        Public Property NUMERO_LOCAL() As Byte
            Get
                Try
                    Return CType(Me(Me.tableCIERRES_CAJA.NUMERO_LOCALColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_LOCAL' de la tabla 'CIERRES_CAJA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableCIERRES_CAJA.NUMERO_LOCALColumn) = value
            End Set
        End Property

        Public Property NUMERO_CAJA() As Short
            Get
                Try
                    Return CType(Me(Me.tableCIERRES_CAJA.NUMERO_CAJAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CAJA' de la tabla 'CIERRES_CAJA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCIERRES_CAJA.NUMERO_CAJAColumn) = value
            End Set
        End Property

        Public Property NUMERO_CIERRE() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCIERRES_CAJA.NUMERO_CIERREColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CIERRE' de la tabla 'CIERRES_CAJA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCIERRES_CAJA.NUMERO_CIERREColumn) = value
            End Set
        End Property

        Public Property HORA_CIERRE() As Date
            Get
                Try
                    Return CType(Me(Me.tableCIERRES_CAJA.HORA_CIERREColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'HORA_CIERRE' de la tabla 'CIERRES_CAJA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCIERRES_CAJA.HORA_CIERREColumn) = value
            End Set
        End Property

        Public Property USUARIO() As String
            Get
                Try
                    Return CType(Me(Me.tableCIERRES_CAJA.USUARIOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'USUARIO' de la tabla 'CIERRES_CAJA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCIERRES_CAJA.USUARIOColumn) = value
            End Set
        End Property
    End Class

    Public Class CIERRES_CAJARowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As CIERRES_CAJARow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As CIERRES_CAJARow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CIERRES_CAJARow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Delegate Sub CIERRES_CAJARowChangeEventHandler(ByVal sender As Object, ByVal e As CIERRES_CAJARowChangeEvent)

    Partial Public Class RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESDataTable
        Inherits Global.System.Data.TypedTableBase(Of RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow)
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn
        Private columnNUMERO_CAJA As Global.System.Data.DataColumn
        Private columnNUMERO_CIERRE_CAJA As Global.System.Data.DataColumn
        Private columnCODIGO_MEDIO_PAGO As Global.System.Data.DataColumn
        Private columnTIPO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnTIPO_MEDIO_PAGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION_MEDIO_PAGO As Global.System.Data.DataColumn
        Private columnSUMA_DEBE As Global.System.Data.DataColumn
        Private columnSUMA_HABER As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_CUIT
            End Get
        End Property

        Public ReadOnly Property NUMERO_CAJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CAJA
            End Get
        End Property

        Public ReadOnly Property NUMERO_CIERRE_CAJAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CIERRE_CAJA
            End Get
        End Property

        Public ReadOnly Property CODIGO_MEDIO_PAGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_MEDIO_PAGO
            End Get
        End Property

        Public ReadOnly Property TIPO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property TIPO_MEDIO_PAGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_MEDIO_PAGO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_MEDIO_PAGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_MEDIO_PAGO
            End Get
        End Property

        Public ReadOnly Property SUMA_DEBEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUMA_DEBE
            End Get
        End Property

        Public ReadOnly Property SUMA_HABERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUMA_HABER
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow
            Get
                Return CType(Me.Rows(index), RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow)
            End Get
        End Property

        Public Sub AddRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow(ByVal row As RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow() As RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow
            Return CType(Me.NewRow(), RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESDataTable = CType(MyBase.Clone(), RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnREGISTRO_CUIT = MyBase.Columns("REGISTRO_CUIT")
            Me.columnNUMERO_CAJA = MyBase.Columns("NUMERO_CAJA")
            Me.columnNUMERO_CIERRE_CAJA = MyBase.Columns("NUMERO_CIERRE_CAJA")
            Me.columnCODIGO_MEDIO_PAGO = MyBase.Columns("CODIGO_MEDIO_PAGO")
            Me.columnTIPO_COMPROBANTE = MyBase.Columns("TIPO_COMPROBANTE")
            Me.columnTIPO_MEDIO_PAGO = MyBase.Columns("TIPO_MEDIO_PAGO")
            Me.columnDESCRIPCION_MEDIO_PAGO = MyBase.Columns("DESCRIPCION_MEDIO_PAGO")
            Me.columnSUMA_DEBE = MyBase.Columns("SUMA_DEBE")
            Me.columnSUMA_HABER = MyBase.Columns("SUMA_HABER")
        End Sub

        Private Sub InitClass()
            Me.columnREGISTRO_CUIT = New Global.System.Data.DataColumn("REGISTRO_CUIT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUIT)
            Me.columnNUMERO_CAJA = New Global.System.Data.DataColumn("NUMERO_CAJA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CAJA)
            Me.columnNUMERO_CIERRE_CAJA = New Global.System.Data.DataColumn("NUMERO_CIERRE_CAJA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CIERRE_CAJA)
            Me.columnCODIGO_MEDIO_PAGO = New Global.System.Data.DataColumn("CODIGO_MEDIO_PAGO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_MEDIO_PAGO)
            Me.columnTIPO_COMPROBANTE = New Global.System.Data.DataColumn("TIPO_COMPROBANTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_COMPROBANTE)
            Me.columnTIPO_MEDIO_PAGO = New Global.System.Data.DataColumn("TIPO_MEDIO_PAGO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_MEDIO_PAGO)
            Me.columnDESCRIPCION_MEDIO_PAGO = New Global.System.Data.DataColumn("DESCRIPCION_MEDIO_PAGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_MEDIO_PAGO)
            Me.columnSUMA_DEBE = New Global.System.Data.DataColumn("SUMA_DEBE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMA_DEBE)
            Me.columnSUMA_HABER = New Global.System.Data.DataColumn("SUMA_HABER", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMA_HABER)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow)
        End Function
    End Class

    Partial Public Class RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESRow
        Inherits Global.System.Data.DataRow
        Private tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES As RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES = CType(Me.Table, RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONESDataTable)
        End Sub

        Public Property REGISTRO_CUIT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUITColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUIT' de la tabla 'RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUITColumn) = value
            End Set
        End Property

        Public Property NUMERO_CAJA() As Short
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_CAJAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CAJA' de la tabla 'RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_CAJAColumn) = value
            End Set
        End Property

        Public Property NUMERO_CIERRE_CAJA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_CIERRE_CAJAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CIERRE_CAJA' de la tabla 'RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_CIERRE_CAJAColumn) = value
            End Set
        End Property

        Public Property CODIGO_MEDIO_PAGO() As Short
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_MEDIO_PAGO' de la tabla 'RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGOColumn) = value
            End Set
        End Property

        Public Property TIPO_COMPROBANTE() As String
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_COMPROBANTEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_COMPROBANTE' de la tabla 'RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property TIPO_MEDIO_PAGO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_MEDIO_PAGO' de la tabla 'RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_MEDIO_PAGO() As String
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.DESCRIPCION_MEDIO_PAGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_MEDIO_PAGO' de la tabla 'RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.DESCRIPCION_MEDIO_PAGOColumn) = value
            End Set
        End Property

        Public Property SUMA_DEBE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.SUMA_DEBEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUMA_DEBE' de la tabla 'RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.SUMA_DEBEColumn) = value
            End Set
        End Property

        Public Property SUMA_HABER() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.SUMA_HABERColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUMA_HABER' de la tabla 'RESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_ASIENTOS_TESORERIA_IMPUTACIONES.SUMA_HABERColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class RESUMEN_POR_TIPO_COMPROBANTEDataTable
        Inherits Global.System.Data.TypedTableBase(Of RESUMEN_POR_TIPO_COMPROBANTERow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "RESUMEN_POR_TIPO_COMPROBANTE"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RESUMEN_POR_TIPO_COMPROBANTERow
            Get
                Return CType(Me.Rows(index), RESUMEN_POR_TIPO_COMPROBANTERow)
            End Get
        End Property

        Public Sub AddRESUMEN_POR_TIPO_COMPROBANTERow(ByVal row As RESUMEN_POR_TIPO_COMPROBANTERow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRESUMEN_POR_TIPO_COMPROBANTERow() As RESUMEN_POR_TIPO_COMPROBANTERow
            Return CType(Me.NewRow(), RESUMEN_POR_TIPO_COMPROBANTERow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RESUMEN_POR_TIPO_COMPROBANTEDataTable = CType(MyBase.Clone(), RESUMEN_POR_TIPO_COMPROBANTEDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RESUMEN_POR_TIPO_COMPROBANTEDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RESUMEN_POR_TIPO_COMPROBANTERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RESUMEN_POR_TIPO_COMPROBANTERow)
        End Function
    End Class

    Partial Public Class RESUMEN_POR_TIPO_COMPROBANTERow
        Inherits Global.System.Data.DataRow
        Private tableRESUMEN_POR_TIPO_COMPROBANTE As RESUMEN_POR_TIPO_COMPROBANTEDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRESUMEN_POR_TIPO_COMPROBANTE = CType(Me.Table, RESUMEN_POR_TIPO_COMPROBANTEDataTable)
        End Sub
    End Class

    Partial Public Class ASIENTOS_TESORERIA_IMPUTACIONES_VALESDataTable
        Inherits Global.System.Data.TypedTableBase(Of ASIENTOS_TESORERIA_IMPUTACIONES_VALESRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "ASIENTOS_TESORERIA_IMPUTACIONES_VALES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ASIENTOS_TESORERIA_IMPUTACIONES_VALESRow
            Get
                Return CType(Me.Rows(index), ASIENTOS_TESORERIA_IMPUTACIONES_VALESRow)
            End Get
        End Property

        Public Sub AddASIENTOS_TESORERIA_IMPUTACIONES_VALESRow(ByVal row As ASIENTOS_TESORERIA_IMPUTACIONES_VALESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewASIENTOS_TESORERIA_IMPUTACIONES_VALESRow() As ASIENTOS_TESORERIA_IMPUTACIONES_VALESRow
            Return CType(Me.NewRow(), ASIENTOS_TESORERIA_IMPUTACIONES_VALESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ASIENTOS_TESORERIA_IMPUTACIONES_VALESDataTable = CType(MyBase.Clone(), ASIENTOS_TESORERIA_IMPUTACIONES_VALESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ASIENTOS_TESORERIA_IMPUTACIONES_VALESDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ASIENTOS_TESORERIA_IMPUTACIONES_VALESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ASIENTOS_TESORERIA_IMPUTACIONES_VALESRow)
        End Function
    End Class

    Partial Public Class ASIENTOS_TESORERIA_IMPUTACIONES_VALESRow
        Inherits Global.System.Data.DataRow
        Private tableASIENTOS_TESORERIA_IMPUTACIONES_VALES As ASIENTOS_TESORERIA_IMPUTACIONES_VALESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASIENTOS_TESORERIA_IMPUTACIONES_VALES = CType(Me.Table, ASIENTOS_TESORERIA_IMPUTACIONES_VALESDataTable)
        End Sub
    End Class
End Class
