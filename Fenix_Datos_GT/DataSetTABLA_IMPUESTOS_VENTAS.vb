''' <summary>Typed DataSet of the sales taxes: the list of taxes and the customer conditions each applies to, handed to oTABLA_IMPUESTOS_VENTAS_OTROS.INSERT.</summary>
Public Class DataSetTABLA_IMPUESTOS_VENTAS
    Inherits DataSet

    ''' <summary>
    ''' The three tables are made inline and kept in no field, and the class has no table
    ''' properties, so callers reach them through Tables by name, as in
    ''' DirectCast(Tables("TABLA_IMPUESTOS_VENTAS"), TABLA_IMPUESTOS_VENTASDataTable); this order
    ''' also sets their indexes 0 to 2.
    ''' </summary>
    Public Sub New()
        MyBase.New("DataSetTABLA_IMPUESTOS_VENTAS")
        Tables.Add(New TABLA_IMPUESTOS_VENTASDataTable)
        Tables.Add(New TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVADataTable)
        Tables.Add(New TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBBDataTable)
    End Sub

    ''' <summary>A new, empty set: its typed tables are the ones its properties return (DataSet.Clone would replace them), so Copy keeps the rows where the properties read them.</summary>
    Public Overrides Function Clone() As DataSet
        Return New DataSetTABLA_IMPUESTOS_VENTAS()
    End Function

    Public Class TABLA_IMPUESTOS_VENTASDataTable
        Inherits TablaVentasTipada(Of TABLA_IMPUESTOS_VENTASRow)

        Public Sub New()
            ' REGISTRO_CUIT is a column of the table, but the row class has no property for it, so
            ' it is read and written through the row's indexer by name, as row("REGISTRO_CUIT").
            MyBase.New("TABLA_IMPUESTOS_VENTAS", "REGISTRO_CUIT", GetType(Integer), "CODIGO", GetType(Short), "DESCRIPCION", GetType(String))
        End Sub

        Public Function NewTABLA_IMPUESTOS_VENTASRow() As TABLA_IMPUESTOS_VENTASRow
            Return DirectCast(NewRow(), TABLA_IMPUESTOS_VENTASRow)
        End Function
    End Class

    Public Class TABLA_IMPUESTOS_VENTASRow
        Inherits FilaVentasTipada

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property CODIGO As Short
            Get
                Return Valor(Of Short)("CODIGO")
            End Get
            Set(value As Short)
                Asigna("CODIGO", value)
            End Set
        End Property

        Public Property DESCRIPCION As String
            Get
                Return Valor(Of String)("DESCRIPCION")
            End Get
            Set(value As String)
                Asigna("DESCRIPCION", value)
            End Set
        End Property
    End Class

    Public Class TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVADataTable
        Inherits TablaVentasTipada(Of TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow)

        Public Sub New()
            MyBase.New("TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA", "REGISTRO_CUIT", GetType(Integer), "CODIGO", GetType(Short), "TIPO_CONDICION_IVA", GetType(Byte))
            ' With TIPO_CONDICION_IVA alone as the key, that column becomes unique and non-null,
            ' so each condition appears at most once whatever its CODIGO: adding (CODIGO 5,
            ' TIPO_CONDICION_IVA 1) and then (CODIGO 7, TIPO_CONDICION_IVA 1) throws
            ' ConstraintException on the second Rows.Add.
            PrimaryKey = New DataColumn() {Columns("TIPO_CONDICION_IVA")}
        End Sub

        Public Function NewTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow() As TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow
            Return DirectCast(NewRow(), TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow)
        End Function

        Public Function FindByTIPO_CONDICION_IVA(ByVal tipo_condicion_iva As Byte) As TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow
            ' Rows.Find uses the one-column key set in the constructor and returns Nothing when no
            ' row has that condition, so FindByTIPO_CONDICION_IVA(3) gives the row whose
            ' TIPO_CONDICION_IVA is 3, or Nothing, which callers must test for.
            Return DirectCast(Rows.Find(tipo_condicion_iva), TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow)
        End Function
    End Class

    Public Class TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow
        Inherits FilaVentasTipada

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property CODIGO As Short
            Get
                Return Valor(Of Short)("CODIGO")
            End Get
            Set(value As Short)
                Asigna("CODIGO", value)
            End Set
        End Property

        ''' <summary>
        ''' A Byte holds only 0 to 255; and because this column is the key, changing it on a row
        ''' already in the table is checked against the other rows' keys.
        ''' </summary>
        Public Property TIPO_CONDICION_IVA As Byte
            Get
                Return Valor(Of Byte)("TIPO_CONDICION_IVA")
            End Get
            Set(value As Byte)
                Asigna("TIPO_CONDICION_IVA", value)
            End Set
        End Property
    End Class

    Public Class TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBBDataTable
        Inherits TablaVentasTipada(Of TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBBRow)

        Public Sub New()
            MyBase.New("TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB", "REGISTRO_CUIT", GetType(Integer), "CODIGO", GetType(Short), "TIPO_CONDICION_IIBB", GetType(Byte))
            ' The same rule as the IVA table: TIPO_CONDICION_IIBB alone is the key, so the table
            ' keeps one row per IIBB condition and refuses a repeated one on Rows.Add.
            PrimaryKey = New DataColumn() {Columns("TIPO_CONDICION_IIBB")}
        End Sub

        Public Function NewTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBBRow() As TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBBRow
            Return DirectCast(NewRow(), TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBBRow)
        End Function

        Public Function FindByTIPO_CONDICION_IIBB(ByVal tipo_condicion_iibb As Byte) As TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBBRow
            ' Returns Nothing when the condition is absent, since DirectCast passes Nothing
            ' through unchanged.
            Return DirectCast(Rows.Find(tipo_condicion_iibb), TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBBRow)
        End Function
    End Class

    Public Class TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBBRow
        Inherits FilaVentasTipada

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property CODIGO As Short
            Get
                Return Valor(Of Short)("CODIGO")
            End Get
            Set(value As Short)
                Asigna("CODIGO", value)
            End Set
        End Property

        Public Property TIPO_CONDICION_IIBB As Byte
            Get
                Return Valor(Of Byte)("TIPO_CONDICION_IIBB")
            End Get
            Set(value As Byte)
                Asigna("TIPO_CONDICION_IIBB", value)
            End Set
        End Property
    End Class
End Class
