''' <summary>Typed DataSet with the lines of a goods reception and the purchase-order lines they receive, handed to oCOMPRAS_RECEPCION.INSERT/UPDATE.</summary>
Public Class DataSetCOMPRAS_RECEPCION
    Inherits DataSet

    ''' <summary>
    ''' These are the two tables that the constructor adds and the properties return; the fields are
    ''' ReadOnly, so each property keeps returning the instance created with the set.
    ''' </summary>
    Private ReadOnly _COMPRAS_RECEPCION_ITEMS As New COMPRAS_RECEPCION_ITEMSDataTable
    Private ReadOnly _COMPRAS_RECEPCION_ORDENES_COMPRA As New COMPRAS_RECEPCION_ORDENES_COMPRADataTable

    Public Sub New()
        ' The base constructor takes the name that becomes DataSetName. Tables(0) is the items
        ' table and Tables(1) is the order-line table, following the order of the Add calls. No
        ' DataRelation joins the two tables, so RENGLON values line up only through the code that
        ' fills them.
        MyBase.New("DataSetCOMPRAS_RECEPCION")
        Tables.Add(_COMPRAS_RECEPCION_ITEMS)
        Tables.Add(_COMPRAS_RECEPCION_ORDENES_COMPRA)
    End Sub

    ''' <summary>A new, empty set: its typed tables are the ones its properties return (DataSet.Clone would replace them), so Copy keeps the rows where the properties read them.</summary>
    Public Overrides Function Clone() As DataSet
        ' Because the result is built by this constructor, Copy() and Clone() can be cast back to
        ' DataSetCOMPRAS_RECEPCION.
        Return New DataSetCOMPRAS_RECEPCION()
    End Function

    Public ReadOnly Property COMPRAS_RECEPCION_ITEMS As COMPRAS_RECEPCION_ITEMSDataTable
        Get
            Return _COMPRAS_RECEPCION_ITEMS
        End Get
    End Property

    Public ReadOnly Property COMPRAS_RECEPCION_ORDENES_COMPRA As COMPRAS_RECEPCION_ORDENES_COMPRADataTable
        Get
            Return _COMPRAS_RECEPCION_ORDENES_COMPRA
        End Get
    End Property

    Public Class COMPRAS_RECEPCION_ITEMSDataTable
        Inherits TablaVentasTipada(Of COMPRAS_RECEPCION_ITEMSRow)

        Public Sub New()
            ' The column names given here are the strings the row properties use.
            ' CANTIDAD_ACEPTADO, CANTIDAD_RECHAZADO and CANTIDAD_FACTURADO are Decimal, and
            ' NUMERO1_FACTURA and NUMERO2_FACTURA are Integer.
            MyBase.New("COMPRAS_RECEPCION_ITEMS", "RENGLON", GetType(Short), "TIPO_CONCEPTO", GetType(Byte), "CODIGO", GetType(String), "DESCRIPCION", GetType(String), "CODIGO_BARRAS", GetType(String), "UNIDAD_MEDIDA", GetType(String), "UNIDAD_MEDIDA_COMPRA", GetType(String), "COEFICIENTE_UNIDAD_MEDIDA", GetType(Decimal), "CANTIDAD_ACEPTADO", GetType(Decimal), "CANTIDAD_RECHAZADO", GetType(Decimal), "CANTIDAD_FACTURADO", GetType(Decimal), "LETRA_FACTURA", GetType(String), "NUMERO1_FACTURA", GetType(Integer), "NUMERO2_FACTURA", GetType(Integer), "OBSERVACIONES", GetType(String), "BULTO", GetType(Boolean))
        End Sub

        Public Function NewCOMPRAS_RECEPCION_ITEMSRow() As COMPRAS_RECEPCION_ITEMSRow
            ' NewRow returns a detached row. It joins Rows only through
            ' AddCOMPRAS_RECEPCION_ITEMSRow, and the DirectCast succeeds only if the base table
            ' builds this row type.
            Return DirectCast(NewRow(), COMPRAS_RECEPCION_ITEMSRow)
        End Function

        Public Sub AddCOMPRAS_RECEPCION_ITEMSRow(ByVal row As COMPRAS_RECEPCION_ITEMSRow)
            ' Rows.Add throws ArgumentException for a row that is already in this table or in
            ' another one.
            Rows.Add(row)
        End Sub
    End Class

    Public Class COMPRAS_RECEPCION_ITEMSRow
        Inherits FilaVentasTipada

        ''' <summary>
        ''' The constructor is Friend, so outside this assembly rows come only from
        ''' NewCOMPRAS_RECEPCION_ITEMSRow.
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' Each property reads and writes its column through a name string that must match the
        ''' table constructor exactly; the compiler does not check that match.
        ''' </summary>
        Public Property RENGLON As Short
            Get
                Return Valor(Of Short)("RENGLON")
            End Get
            Set(value As Short)
                Asigna("RENGLON", value)
            End Set
        End Property

        Public Property TIPO_CONCEPTO As Byte
            Get
                Return Valor(Of Byte)("TIPO_CONCEPTO")
            End Get
            Set(value As Byte)
                Asigna("TIPO_CONCEPTO", value)
            End Set
        End Property

        Public Property CODIGO As String
            Get
                Return Valor(Of String)("CODIGO")
            End Get
            Set(value As String)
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

        Public Property CODIGO_BARRAS As String
            Get
                Return Valor(Of String)("CODIGO_BARRAS")
            End Get
            Set(value As String)
                Asigna("CODIGO_BARRAS", value)
            End Set
        End Property

        Public Property UNIDAD_MEDIDA As String
            Get
                Return Valor(Of String)("UNIDAD_MEDIDA")
            End Get
            Set(value As String)
                Asigna("UNIDAD_MEDIDA", value)
            End Set
        End Property

        Public Property UNIDAD_MEDIDA_COMPRA As String
            Get
                Return Valor(Of String)("UNIDAD_MEDIDA_COMPRA")
            End Get
            Set(value As String)
                Asigna("UNIDAD_MEDIDA_COMPRA", value)
            End Set
        End Property

        Public Property COEFICIENTE_UNIDAD_MEDIDA As Decimal
            Get
                Return Valor(Of Decimal)("COEFICIENTE_UNIDAD_MEDIDA")
            End Get
            Set(value As Decimal)
                Asigna("COEFICIENTE_UNIDAD_MEDIDA", value)
            End Set
        End Property

        Public Property CANTIDAD_ACEPTADO As Decimal
            Get
                Return Valor(Of Decimal)("CANTIDAD_ACEPTADO")
            End Get
            Set(value As Decimal)
                Asigna("CANTIDAD_ACEPTADO", value)
            End Set
        End Property

        Public Property CANTIDAD_RECHAZADO As Decimal
            Get
                Return Valor(Of Decimal)("CANTIDAD_RECHAZADO")
            End Get
            Set(value As Decimal)
                Asigna("CANTIDAD_RECHAZADO", value)
            End Set
        End Property

        Public Property CANTIDAD_FACTURADO As Decimal
            Get
                Return Valor(Of Decimal)("CANTIDAD_FACTURADO")
            End Get
            Set(value As Decimal)
                Asigna("CANTIDAD_FACTURADO", value)
            End Set
        End Property

        ''' <summary>
        ''' LETRA_FACTURA, NUMERO1_FACTURA and NUMERO2_FACTURA are separate columns. NUMERO1_FACTURA
        ''' and NUMERO2_FACTURA are Integer and have null tests below.
        ''' </summary>
        Public Property LETRA_FACTURA As String
            Get
                Return Valor(Of String)("LETRA_FACTURA")
            End Get
            Set(value As String)
                Asigna("LETRA_FACTURA", value)
            End Set
        End Property

        Public Property NUMERO1_FACTURA As Integer
            Get
                Return Valor(Of Integer)("NUMERO1_FACTURA")
            End Get
            Set(value As Integer)
                Asigna("NUMERO1_FACTURA", value)
            End Set
        End Property

        Public Property NUMERO2_FACTURA As Integer
            Get
                Return Valor(Of Integer)("NUMERO2_FACTURA")
            End Get
            Set(value As Integer)
                Asigna("NUMERO2_FACTURA", value)
            End Set
        End Property

        Public Property OBSERVACIONES As String
            Get
                Return Valor(Of String)("OBSERVACIONES")
            End Get
            Set(value As String)
                Asigna("OBSERVACIONES", value)
            End Set
        End Property

        Public Property BULTO As Boolean
            Get
                Return Valor(Of Boolean)("BULTO")
            End Get
            Set(value As Boolean)
                Asigna("BULTO", value)
            End Set
        End Property

        ''' <summary>
        ''' An Integer property cannot hold a null, so this test tells an unset number apart from a
        ''' stored value such as 0.
        ''' </summary>
        Public Function IsNUMERO1_FACTURANull() As Boolean
            Return IsNull("NUMERO1_FACTURA")
        End Function

        ''' <summary>
        ''' This is the same check for the second number; the two can be null independently.
        ''' </summary>
        Public Function IsNUMERO2_FACTURANull() As Boolean
            Return IsNull("NUMERO2_FACTURA")
        End Function

    End Class

    Public Class COMPRAS_RECEPCION_ORDENES_COMPRADataTable
        Inherits TablaVentasTipada(Of COMPRAS_RECEPCION_ORDENES_COMPRARow)

        Public Sub New()
            ' The table has the same four columns, with the same types, as
            ' COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS. RENGLON and RENGLON_ORDEN_COMPRA are Short,
            ' so each is limited to 32767.
            MyBase.New("COMPRAS_RECEPCION_ORDENES_COMPRA", "RENGLON", GetType(Short), "REGISTRO_ORDEN_COMPRA", GetType(Integer), "RENGLON_ORDEN_COMPRA", GetType(Short), "CANTIDAD", GetType(Decimal))
        End Sub

        Public Function NewCOMPRAS_RECEPCION_ORDENES_COMPRARow() As COMPRAS_RECEPCION_ORDENES_COMPRARow
            Return DirectCast(NewRow(), COMPRAS_RECEPCION_ORDENES_COMPRARow)
        End Function

        Public Sub AddCOMPRAS_RECEPCION_ORDENES_COMPRARow(ByVal row As COMPRAS_RECEPCION_ORDENES_COMPRARow)
            ' A row from NewCOMPRAS_RECEPCION_ORDENES_COMPRARow can be added once, and only to
            ' this table.
            Rows.Add(row)
        End Sub
    End Class

    Public Class COMPRAS_RECEPCION_ORDENES_COMPRARow
        Inherits FilaVentasTipada

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property RENGLON As Short
            Get
                Return Valor(Of Short)("RENGLON")
            End Get
            Set(value As Short)
                Asigna("RENGLON", value)
            End Set
        End Property

        Public Property REGISTRO_ORDEN_COMPRA As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_ORDEN_COMPRA")
            End Get
            Set(value As Integer)
                Asigna("REGISTRO_ORDEN_COMPRA", value)
            End Set
        End Property

        ''' <summary>
        ''' RENGLON_ORDEN_COMPRA is a Short line number on the purchase order, separate from
        ''' RENGLON, which is this table's own line value.
        ''' </summary>
        Public Property RENGLON_ORDEN_COMPRA As Short
            Get
                Return Valor(Of Short)("RENGLON_ORDEN_COMPRA")
            End Get
            Set(value As Short)
                Asigna("RENGLON_ORDEN_COMPRA", value)
            End Set
        End Property

        ''' <summary>
        ''' CANTIDAD is Decimal, the same type as the CANTIDAD_ACEPTADO, CANTIDAD_RECHAZADO and
        ''' CANTIDAD_FACTURADO columns, so the values combine without conversion.
        ''' </summary>
        Public Property CANTIDAD As Decimal
            Get
                Return Valor(Of Decimal)("CANTIDAD")
            End Get
            Set(value As Decimal)
                Asigna("CANTIDAD", value)
            End Set
        End Property

    End Class

End Class

