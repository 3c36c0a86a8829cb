Partial Public Class DataSetMovimientos_tesoreria_pagos
    Inherits Global.System.Data.DataSet

    Private tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA As ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_tesoreria_pagos"
        Me.tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA = New ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADADataTable()
        MyBase.Tables.Add(Me.tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA)
    End Sub

    Public ReadOnly Property ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA() As ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADADataTable
        Get
            Return Me.tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_tesoreria_pagos = CType(MyBase.Clone(), DataSetMovimientos_tesoreria_pagos)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA = CType(MyBase.Tables("ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA"), ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADADataTable)
        If Me.tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA IsNot Nothing Then Me.tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.InitVars()
    End Sub

    Partial Public Class ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADADataTable
        Inherits Global.System.Data.TypedTableBase(Of ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow)

        Private columnDESCRIPCION_TIPO_PORCENTAJE_IVA As Global.System.Data.DataColumn
        Private columnIMPORTE_IVA As Global.System.Data.DataColumn
        Private columnIMPORTE_RETENCION As Global.System.Data.DataColumn
        Private columnPORCENTAJE_RETENCION As Global.System.Data.DataColumn
        Private columnTIPO_PORCENTAJE_IVA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCION_TIPO_PORCENTAJE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_PORCENTAJE_IVA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_RETENCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_RETENCION
            End Get
        End Property

        Public ReadOnly Property PORCENTAJE_RETENCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPORCENTAJE_RETENCION
            End Get
        End Property

        Public ReadOnly Property TIPO_PORCENTAJE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_PORCENTAJE_IVA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow
            Get
                Return CType(Me.Rows(index), ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow)
            End Get
        End Property

        Public Sub AddASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow(ByVal row As ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow() As ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow
            Return CType(Me.NewRow(), ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADADataTable = CType(MyBase.Clone(), ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION_TIPO_PORCENTAJE_IVA = MyBase.Columns("DESCRIPCION_TIPO_PORCENTAJE_IVA")
            Me.columnIMPORTE_IVA = MyBase.Columns("IMPORTE_IVA")
            Me.columnIMPORTE_RETENCION = MyBase.Columns("IMPORTE_RETENCION")
            Me.columnPORCENTAJE_RETENCION = MyBase.Columns("PORCENTAJE_RETENCION")
            Me.columnTIPO_PORCENTAJE_IVA = MyBase.Columns("TIPO_PORCENTAJE_IVA")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION_TIPO_PORCENTAJE_IVA = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_PORCENTAJE_IVA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_PORCENTAJE_IVA)
            Me.columnIMPORTE_IVA = New Global.System.Data.DataColumn("IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IVA)
            Me.columnIMPORTE_RETENCION = New Global.System.Data.DataColumn("IMPORTE_RETENCION", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_RETENCION)
            Me.columnPORCENTAJE_RETENCION = New Global.System.Data.DataColumn("PORCENTAJE_RETENCION", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPORCENTAJE_RETENCION)
            Me.columnTIPO_PORCENTAJE_IVA = New Global.System.Data.DataColumn("TIPO_PORCENTAJE_IVA", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_PORCENTAJE_IVA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow)
        End Function
    End Class

    Partial Public Class ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow
        Inherits Global.System.Data.DataRow

        Private tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA As ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA = CType(Me.Table, ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADADataTable)
        End Sub

        Public Property DESCRIPCION_TIPO_PORCENTAJE_IVA() As String
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.DESCRIPCION_TIPO_PORCENTAJE_IVAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_PORCENTAJE_IVA' de la tabla 'ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.DESCRIPCION_TIPO_PORCENTAJE_IVAColumn) = value
            End Set
        End Property

        Public Property IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IVA' de la tabla 'ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property IMPORTE_RETENCION() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.IMPORTE_RETENCIONColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_RETENCION' de la tabla 'ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.IMPORTE_RETENCIONColumn) = value
            End Set
        End Property

        Public Property PORCENTAJE_RETENCION() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.PORCENTAJE_RETENCIONColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PORCENTAJE_RETENCION' de la tabla 'ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.PORCENTAJE_RETENCIONColumn) = value
            End Set
        End Property

        Public Property TIPO_PORCENTAJE_IVA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.TIPO_PORCENTAJE_IVAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_PORCENTAJE_IVA' de la tabla 'ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.TIPO_PORCENTAJE_IVAColumn) = value
            End Set
        End Property
    End Class
End Class
