Partial Public Class DataSetListados_movimientos_agentes_afip
    Inherits Global.System.Data.DataSet

    Private tableF744 As F744DataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_agentes_afip"
        Me.tableF744 = New F744DataTable()
        MyBase.Tables.Add(Me.tableF744)
    End Sub

    Public ReadOnly Property F744() As F744DataTable
        Get
            Return Me.tableF744
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_agentes_afip = CType(MyBase.Clone(), DataSetListados_movimientos_agentes_afip)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableF744 = CType(MyBase.Tables("F744"), F744DataTable)
        If Me.tableF744 IsNot Nothing Then Me.tableF744.InitVars()
    End Sub

    Partial Public Class F744DataTable
        Inherits Global.System.Data.TypedTableBase(Of F744Row)

        Private columnBASE_CALCULO As Global.System.Data.DataColumn
        Private columnCODIGO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnCODIGO_CONDICION As Global.System.Data.DataColumn
        Private columnCODIGO_IMPUESTO As Global.System.Data.DataColumn
        Private columnCODIGO_OPERACION As Global.System.Data.DataColumn
        Private columnCODIGO_REGIMEN As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnFECHA_BOLETIN As Global.System.Data.DataColumn
        Private columnIMPORTE_COMPROBANTE As Global.System.Data.DataColumn
        Private columnIMPORTE_RETENCION As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO_CERTIFICADO_ORIGINAL As Global.System.Data.DataColumn
        Private columnNUMERO_COMPROBANTE As Global.System.Data.DataColumn
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn
        Private columnPORCENTAJE_EXCLUSION As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnRETENCION_SUSPENDIDOS As Global.System.Data.DataColumn
        Private columnTIPO_DOCUMENTO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "F744"
            Me.InitClass()
        End Sub

        Public ReadOnly Property BASE_CALCULOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBASE_CALCULO
            End Get
        End Property

        Public ReadOnly Property CODIGO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property CODIGO_CONDICIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_CONDICION
            End Get
        End Property

        Public ReadOnly Property CODIGO_IMPUESTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_IMPUESTO
            End Get
        End Property

        Public ReadOnly Property CODIGO_OPERACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_OPERACION
            End Get
        End Property

        Public ReadOnly Property CODIGO_REGIMENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_REGIMEN
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property FECHA_BOLETINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_BOLETIN
            End Get
        End Property

        Public ReadOnly Property IMPORTE_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_RETENCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_RETENCION
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property

        Public ReadOnly Property NUMERO_CERTIFICADO_ORIGINALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CERTIFICADO_ORIGINAL
            End Get
        End Property

        Public ReadOnly Property NUMERO_COMPROBANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_COMPROBANTE
            End Get
        End Property

        Public ReadOnly Property NUMERO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property PORCENTAJE_EXCLUSIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPORCENTAJE_EXCLUSION
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
            End Get
        End Property

        Public ReadOnly Property RETENCION_SUSPENDIDOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRETENCION_SUSPENDIDOS
            End Get
        End Property

        Public ReadOnly Property TIPO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DOCUMENTO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As F744Row
            Get
                Return CType(Me.Rows(index), F744Row)
            End Get
        End Property

        Public Sub AddF744Row(ByVal row As F744Row)
            Me.Rows.Add(row)
        End Sub

        Public Function NewF744Row() As F744Row
            Return CType(Me.NewRow(), F744Row)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As F744DataTable = CType(MyBase.Clone(), F744DataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New F744DataTable()
        End Function

        Friend Sub InitVars()
            Me.columnBASE_CALCULO = MyBase.Columns("BASE_CALCULO")
            Me.columnCODIGO_COMPROBANTE = MyBase.Columns("CODIGO_COMPROBANTE")
            Me.columnCODIGO_CONDICION = MyBase.Columns("CODIGO_CONDICION")
            Me.columnCODIGO_IMPUESTO = MyBase.Columns("CODIGO_IMPUESTO")
            Me.columnCODIGO_OPERACION = MyBase.Columns("CODIGO_OPERACION")
            Me.columnCODIGO_REGIMEN = MyBase.Columns("CODIGO_REGIMEN")
            Me.columnDESCRIPCION_TIPO_COMPROBANTE = MyBase.Columns("DESCRIPCION_TIPO_COMPROBANTE")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnFECHA_BOLETIN = MyBase.Columns("FECHA_BOLETIN")
            Me.columnIMPORTE_COMPROBANTE = MyBase.Columns("IMPORTE_COMPROBANTE")
            Me.columnIMPORTE_RETENCION = MyBase.Columns("IMPORTE_RETENCION")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO_CERTIFICADO_ORIGINAL = MyBase.Columns("NUMERO_CERTIFICADO_ORIGINAL")
            Me.columnNUMERO_COMPROBANTE = MyBase.Columns("NUMERO_COMPROBANTE")
            Me.columnNUMERO_DOCUMENTO = MyBase.Columns("NUMERO_DOCUMENTO")
            Me.columnPORCENTAJE_EXCLUSION = MyBase.Columns("PORCENTAJE_EXCLUSION")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnRETENCION_SUSPENDIDOS = MyBase.Columns("RETENCION_SUSPENDIDOS")
            Me.columnTIPO_DOCUMENTO = MyBase.Columns("TIPO_DOCUMENTO")
        End Sub

        Private Sub InitClass()
            Me.columnBASE_CALCULO = New Global.System.Data.DataColumn("BASE_CALCULO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBASE_CALCULO)
            Me.columnCODIGO_COMPROBANTE = New Global.System.Data.DataColumn("CODIGO_COMPROBANTE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_COMPROBANTE)
            Me.columnCODIGO_CONDICION = New Global.System.Data.DataColumn("CODIGO_CONDICION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_CONDICION)
            Me.columnCODIGO_IMPUESTO = New Global.System.Data.DataColumn("CODIGO_IMPUESTO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_IMPUESTO)
            Me.columnCODIGO_OPERACION = New Global.System.Data.DataColumn("CODIGO_OPERACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_OPERACION)
            Me.columnCODIGO_REGIMEN = New Global.System.Data.DataColumn("CODIGO_REGIMEN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_REGIMEN)
            Me.columnDESCRIPCION_TIPO_COMPROBANTE = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_COMPROBANTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_COMPROBANTE)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnFECHA_BOLETIN = New Global.System.Data.DataColumn("FECHA_BOLETIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_BOLETIN)
            Me.columnIMPORTE_COMPROBANTE = New Global.System.Data.DataColumn("IMPORTE_COMPROBANTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_COMPROBANTE)
            Me.columnIMPORTE_RETENCION = New Global.System.Data.DataColumn("IMPORTE_RETENCION", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_RETENCION)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO_CERTIFICADO_ORIGINAL = New Global.System.Data.DataColumn("NUMERO_CERTIFICADO_ORIGINAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CERTIFICADO_ORIGINAL)
            Me.columnNUMERO_COMPROBANTE = New Global.System.Data.DataColumn("NUMERO_COMPROBANTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_COMPROBANTE)
            Me.columnNUMERO_DOCUMENTO = New Global.System.Data.DataColumn("NUMERO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_DOCUMENTO)
            Me.columnPORCENTAJE_EXCLUSION = New Global.System.Data.DataColumn("PORCENTAJE_EXCLUSION", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPORCENTAJE_EXCLUSION)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnRETENCION_SUSPENDIDOS = New Global.System.Data.DataColumn("RETENCION_SUSPENDIDOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRETENCION_SUSPENDIDOS)
            Me.columnTIPO_DOCUMENTO = New Global.System.Data.DataColumn("TIPO_DOCUMENTO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DOCUMENTO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New F744Row(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(F744Row)
        End Function
    End Class

    Partial Public Class F744Row
        Inherits Global.System.Data.DataRow

        Private tableF744 As F744DataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableF744 = CType(Me.Table, F744DataTable)
        End Sub

        Public Property BASE_CALCULO() As String
            Get
                Try
                    Return CType(Me(Me.tableF744.BASE_CALCULOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'BASE_CALCULO' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableF744.BASE_CALCULOColumn) = value
            End Set
        End Property

        Public Property CODIGO_COMPROBANTE() As Integer
            Get
                Try
                    Return CType(Me(Me.tableF744.CODIGO_COMPROBANTEColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_COMPROBANTE' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableF744.CODIGO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property CODIGO_CONDICION() As Integer
            Get
                Try
                    Return CType(Me(Me.tableF744.CODIGO_CONDICIONColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_CONDICION' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableF744.CODIGO_CONDICIONColumn) = value
            End Set
        End Property

        Public Property CODIGO_IMPUESTO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableF744.CODIGO_IMPUESTOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_IMPUESTO' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableF744.CODIGO_IMPUESTOColumn) = value
            End Set
        End Property

        Public Property CODIGO_OPERACION() As String
            Get
                Try
                    Return CType(Me(Me.tableF744.CODIGO_OPERACIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_OPERACION' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableF744.CODIGO_OPERACIONColumn) = value
            End Set
        End Property

        Public Property CODIGO_REGIMEN() As String
            Get
                Try
                    Return CType(Me(Me.tableF744.CODIGO_REGIMENColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_REGIMEN' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableF744.CODIGO_REGIMENColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_TIPO_COMPROBANTE() As String
            Get
                Try
                    Return CType(Me(Me.tableF744.DESCRIPCION_TIPO_COMPROBANTEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_COMPROBANTE' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableF744.DESCRIPCION_TIPO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property FECHA() As Date
            Get
                Try
                    Return CType(Me(Me.tableF744.FECHAColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableF744.FECHAColumn) = value
            End Set
        End Property

        Public Property FECHA_BOLETIN() As String
            Get
                Try
                    Return CType(Me(Me.tableF744.FECHA_BOLETINColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_BOLETIN' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableF744.FECHA_BOLETINColumn) = value
            End Set
        End Property

        Public Property IMPORTE_COMPROBANTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableF744.IMPORTE_COMPROBANTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_COMPROBANTE' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableF744.IMPORTE_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_RETENCION() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableF744.IMPORTE_RETENCIONColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_RETENCION' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableF744.IMPORTE_RETENCIONColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableF744.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableF744.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO_CERTIFICADO_ORIGINAL() As String
            Get
                Try
                    Return CType(Me(Me.tableF744.NUMERO_CERTIFICADO_ORIGINALColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CERTIFICADO_ORIGINAL' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableF744.NUMERO_CERTIFICADO_ORIGINALColumn) = value
            End Set
        End Property

        Public Property NUMERO_COMPROBANTE() As String
            Get
                Try
                    Return CType(Me(Me.tableF744.NUMERO_COMPROBANTEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_COMPROBANTE' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableF744.NUMERO_COMPROBANTEColumn) = value
            End Set
        End Property

        Public Property NUMERO_DOCUMENTO() As String
            Get
                Try
                    Return CType(Me(Me.tableF744.NUMERO_DOCUMENTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DOCUMENTO' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableF744.NUMERO_DOCUMENTOColumn) = value
            End Set
        End Property

        Public Property PORCENTAJE_EXCLUSION() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableF744.PORCENTAJE_EXCLUSIONColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PORCENTAJE_EXCLUSION' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableF744.PORCENTAJE_EXCLUSIONColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableF744.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableF744.RENGLONColumn) = value
            End Set
        End Property

        Public Property RETENCION_SUSPENDIDOS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableF744.RETENCION_SUSPENDIDOSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RETENCION_SUSPENDIDOS' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableF744.RETENCION_SUSPENDIDOSColumn) = value
            End Set
        End Property

        Public Property TIPO_DOCUMENTO() As Short
            Get
                Try
                    Return CType(Me(Me.tableF744.TIPO_DOCUMENTOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_DOCUMENTO' de la tabla 'F744' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableF744.TIPO_DOCUMENTOColumn) = value
            End Set
        End Property
    End Class
End Class
