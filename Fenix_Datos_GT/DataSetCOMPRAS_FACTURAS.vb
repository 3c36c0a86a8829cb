''' <summary>Typed DataSet with the lines of a purchase invoice and what they are imputed to (taxes, purchase orders, receptions, weighbridge tickets), handed to oCOMPRAS_FACTURAS.INSERT/UPDATE and oCOMPRAS_FACTURAS_TIQUES_BASCULA.INSERT.</summary>
Public Class DataSetCOMPRAS_FACTURAS
    Inherits DataSet

    ''' <summary>
    ''' Each ReadOnly field holds the single table instance that the constructor adds to Tables and
    ''' that the matching property returns. The property keeps returning this instance even if a
    ''' caller removes it from Tables. While it belongs to this set, the table cannot be added to
    ''' another DataSet.
    ''' </summary>
    Private ReadOnly _COMPRAS_FACTURAS_ITEMS As New COMPRAS_FACTURAS_ITEMSDataTable
    Private ReadOnly _COMPRAS_FACTURAS_IMPUESTOS As New COMPRAS_FACTURAS_IMPUESTOSDataTable
    Private ReadOnly _COMPRAS_FACTURAS_ORDENES_COMPRA As New COMPRAS_FACTURAS_ORDENES_COMPRADataTable
    Private ReadOnly _COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS As New COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSDataTable
    Private ReadOnly _COMPRAS_FACTURAS_RECEPCION As New COMPRAS_FACTURAS_RECEPCIONDataTable
    Private ReadOnly _COMPRAS_FACTURAS_TIQUES_BASCULA As New COMPRAS_FACTURAS_TIQUES_BASCULADataTable

    Public Sub New()
        ' The name passed to the base constructor becomes DataSetName, and DataSet XML output such
        ' as GetXml and WriteXml uses it as the root element name.
        MyBase.New("DataSetCOMPRAS_FACTURAS")
        ' The tables are added in this order, so Tables(0) is the items table and Tables(5) is the
        ' weighbridge-ticket table; code that indexes Tables by position depends on this order. No
        ' DataRelation or constraint is added between the six tables, so shared values such as
        ' RENGLON are matched only by the code that fills the rows.
        Tables.Add(_COMPRAS_FACTURAS_ITEMS)
        Tables.Add(_COMPRAS_FACTURAS_IMPUESTOS)
        Tables.Add(_COMPRAS_FACTURAS_ORDENES_COMPRA)
        Tables.Add(_COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS)
        Tables.Add(_COMPRAS_FACTURAS_RECEPCION)
        Tables.Add(_COMPRAS_FACTURAS_TIQUES_BASCULA)
    End Sub

    ''' <summary>A new, empty set: its typed tables are the ones its properties return (DataSet.Clone would replace them), so Copy keeps the rows where the properties read them.</summary>
    Public Overrides Function Clone() As DataSet
        ' Because the result is built through this type's own constructor, a DirectCast of Clone()
        ' or Copy() back to DataSetCOMPRAS_FACTURAS succeeds.
        Return New DataSetCOMPRAS_FACTURAS()
    End Function

    ''' <summary>
    ''' Each typed property returns its field directly, so callers reach a table without looking it
    ''' up in Tables by name and without casting.
    ''' </summary>
    Public ReadOnly Property COMPRAS_FACTURAS_ITEMS As COMPRAS_FACTURAS_ITEMSDataTable
        Get
            Return _COMPRAS_FACTURAS_ITEMS
        End Get
    End Property

    Public ReadOnly Property COMPRAS_FACTURAS_IMPUESTOS As COMPRAS_FACTURAS_IMPUESTOSDataTable
        Get
            Return _COMPRAS_FACTURAS_IMPUESTOS
        End Get
    End Property

    Public ReadOnly Property COMPRAS_FACTURAS_ORDENES_COMPRA As COMPRAS_FACTURAS_ORDENES_COMPRADataTable
        Get
            Return _COMPRAS_FACTURAS_ORDENES_COMPRA
        End Get
    End Property

    Public ReadOnly Property COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS As COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSDataTable
        Get
            Return _COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS
        End Get
    End Property

    Public ReadOnly Property COMPRAS_FACTURAS_RECEPCION As COMPRAS_FACTURAS_RECEPCIONDataTable
        Get
            Return _COMPRAS_FACTURAS_RECEPCION
        End Get
    End Property

    Public ReadOnly Property COMPRAS_FACTURAS_TIQUES_BASCULA As COMPRAS_FACTURAS_TIQUES_BASCULADataTable
        Get
            Return _COMPRAS_FACTURAS_TIQUES_BASCULA
        End Get
    End Property

    Public Class COMPRAS_FACTURAS_ITEMSDataTable
        Inherits TablaVentasTipada(Of COMPRAS_FACTURAS_ITEMSRow)

        Public Sub New()
            ' The base constructor receives the table name followed by pairs of column name and
            ' column type. Each row property below reads and writes its column through one of
            ' these name strings, so a column rename, for example IMPUESTOS_ITERNOS, must change
            ' the string here and in the property together. The type argument in each Valor call
            ' matches the GetType given here for that column.
            MyBase.New("COMPRAS_FACTURAS_ITEMS", "RENGLON", GetType(Short), "TIPO_CONCEPTO", GetType(Byte), "CODIGO", GetType(String), "DESCRIPCION", GetType(String), "DETALLE", GetType(String), "UNIDAD_MEDIDA", GetType(String), "UNIDAD_MEDIDA_COMPRA", GetType(String), "COEFICIENTE_UNIDAD_MEDIDA", GetType(Decimal), "CODIGO_ITEM_PROVEEDOR", GetType(String), "CANTIDAD", GetType(Decimal), "PRECIO", GetType(Decimal), "IMPORTE_BONIFICACION", GetType(Decimal), "TIPO_PORCENTAJE_IVA", GetType(Byte), "PORCENTAJE_IVA", GetType(Decimal), "IMPORTE_GRAVADO", GetType(Decimal), "IMPORTE_EXENTO", GetType(Decimal), "IMPORTE_NO_GRAVADO", GetType(Decimal), "IMPORTE_IVA", GetType(Decimal), "IMPORTE_IVA_COMPUTABLE", GetType(Decimal), "IMPUESTOS_ITERNOS", GetType(Decimal), "IMPORTE_TOTAL", GetType(Decimal), "TIPO_IMPUTACION", GetType(Byte), "BULTO", GetType(Boolean), "REGISTRO_ASIENTOS_COSTOS_CONCEPTOS", GetType(Integer), "CANTIDAD_ANULADO", GetType(Double), "CANTIDAD_REMITIDO", GetType(Double), "TIPO_ITEM_STOCK", GetType(String))
        End Sub

        Public Function NewCOMPRAS_FACTURAS_ITEMSRow() As COMPRAS_FACTURAS_ITEMSRow
            ' NewRow returns a detached row with this table's columns. The DirectCast succeeds
            ' only if the base table builds COMPRAS_FACTURAS_ITEMSRow instances, and the row is
            ' not part of Rows until it is passed to AddCOMPRAS_FACTURAS_ITEMSRow.
            Return DirectCast(NewRow(), COMPRAS_FACTURAS_ITEMSRow)
        End Function

        Public Sub AddCOMPRAS_FACTURAS_ITEMSRow(ByVal row As COMPRAS_FACTURAS_ITEMSRow)
            ' Rows.Add throws ArgumentException if the row already belongs to this table or to
            ' another one, so each row from NewCOMPRAS_FACTURAS_ITEMSRow can be added only once.
            Rows.Add(row)
        End Sub
    End Class

    Public Class COMPRAS_FACTURAS_ITEMSRow
        Inherits FilaVentasTipada

        ''' <summary>
        ''' The constructor is Friend, so rows are created only inside this assembly, through the
        ''' table's row builder that NewCOMPRAS_FACTURAS_ITEMSRow reaches via NewRow.
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' Every property forwards to Valor and Asigna with its column name as a string, so the
        ''' compiler does not catch a misspelled name; the string must equal the name given in the
        ''' table constructor.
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

        Public Property DETALLE As String
            Get
                Return Valor(Of String)("DETALLE")
            End Get
            Set(value As String)
                Asigna("DETALLE", value)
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

        Public Property CODIGO_ITEM_PROVEEDOR As String
            Get
                Return Valor(Of String)("CODIGO_ITEM_PROVEEDOR")
            End Get
            Set(value As String)
                Asigna("CODIGO_ITEM_PROVEEDOR", value)
            End Set
        End Property

        ''' <summary>
        ''' CANTIDAD is Decimal, while CANTIDAD_ANULADO and CANTIDAD_REMITIDO further down are
        ''' Double.
        ''' </summary>
        Public Property CANTIDAD As Decimal
            Get
                Return Valor(Of Decimal)("CANTIDAD")
            End Get
            Set(value As Decimal)
                Asigna("CANTIDAD", value)
            End Set
        End Property

        Public Property PRECIO As Decimal
            Get
                Return Valor(Of Decimal)("PRECIO")
            End Get
            Set(value As Decimal)
                Asigna("PRECIO", value)
            End Set
        End Property

        Public Property IMPORTE_BONIFICACION As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_BONIFICACION")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_BONIFICACION", value)
            End Set
        End Property

        Public Property TIPO_PORCENTAJE_IVA As Byte
            Get
                Return Valor(Of Byte)("TIPO_PORCENTAJE_IVA")
            End Get
            Set(value As Byte)
                Asigna("TIPO_PORCENTAJE_IVA", value)
            End Set
        End Property

        Public Property PORCENTAJE_IVA As Decimal
            Get
                Return Valor(Of Decimal)("PORCENTAJE_IVA")
            End Get
            Set(value As Decimal)
                Asigna("PORCENTAJE_IVA", value)
            End Set
        End Property

        Public Property IMPORTE_GRAVADO As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_GRAVADO")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_GRAVADO", value)
            End Set
        End Property

        Public Property IMPORTE_EXENTO As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_EXENTO")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_EXENTO", value)
            End Set
        End Property

        Public Property IMPORTE_NO_GRAVADO As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_NO_GRAVADO")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_NO_GRAVADO", value)
            End Set
        End Property

        Public Property IMPORTE_IVA As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_IVA")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_IVA", value)
            End Set
        End Property

        Public Property IMPORTE_IVA_COMPUTABLE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_IVA_COMPUTABLE")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_IVA_COMPUTABLE", value)
            End Set
        End Property

        ''' <summary>
        ''' IMPUESTOS_ITERNOS is used as it stands, both as the property name and as the column
        ''' string in the table constructor; both must stay identical.
        ''' </summary>
        Public Property IMPUESTOS_ITERNOS As Decimal
            Get
                Return Valor(Of Decimal)("IMPUESTOS_ITERNOS")
            End Get
            Set(value As Decimal)
                Asigna("IMPUESTOS_ITERNOS", value)
            End Set
        End Property

        Public Property IMPORTE_TOTAL As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_TOTAL")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_TOTAL", value)
            End Set
        End Property

        Public Property TIPO_IMPUTACION As Byte
            Get
                Return Valor(Of Byte)("TIPO_IMPUTACION")
            End Get
            Set(value As Byte)
                Asigna("TIPO_IMPUTACION", value)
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
        ''' This is the only Integer column in the items table that has a null test,
        ''' IsREGISTRO_ASIENTOS_COSTOS_CONCEPTOSNull below. An Integer cannot hold a null, so that
        ''' test is the way to tell an unset value from a number.
        ''' </summary>
        Public Property REGISTRO_ASIENTOS_COSTOS_CONCEPTOS As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_ASIENTOS_COSTOS_CONCEPTOS")
            End Get
            Set(value As Integer)
                Asigna("REGISTRO_ASIENTOS_COSTOS_CONCEPTOS", value)
            End Set
        End Property

        ''' <summary>
        ''' This column is declared Double here and in the table constructor. Adding it to the
        ''' Decimal CANTIDAD gives a Double, which needs CDec before it can be stored in a Decimal
        ''' property when Option Strict is on. For example, 5D - 2.0 evaluates to the Double 3.
        ''' </summary>
        Public Property CANTIDAD_ANULADO As Double
            Get
                Return Valor(Of Double)("CANTIDAD_ANULADO")
            End Get
            Set(value As Double)
                Asigna("CANTIDAD_ANULADO", value)
            End Set
        End Property

        Public Property CANTIDAD_REMITIDO As Double
            Get
                Return Valor(Of Double)("CANTIDAD_REMITIDO")
            End Get
            Set(value As Double)
                Asigna("CANTIDAD_REMITIDO", value)
            End Set
        End Property

        Public Property TIPO_ITEM_STOCK As String
            Get
                Return Valor(Of String)("TIPO_ITEM_STOCK")
            End Get
            Set(value As String)
                Asigna("TIPO_ITEM_STOCK", value)
            End Set
        End Property

        ''' <summary>
        ''' IsNull is checked by column name string, which must match the name used by the
        ''' REGISTRO_ASIENTOS_COSTOS_CONCEPTOS property.
        ''' </summary>
        Public Function IsREGISTRO_ASIENTOS_COSTOS_CONCEPTOSNull() As Boolean
            Return IsNull("REGISTRO_ASIENTOS_COSTOS_CONCEPTOS")
        End Function

    End Class

    Public Class COMPRAS_FACTURAS_IMPUESTOSDataTable
        Inherits TablaVentasTipada(Of COMPRAS_FACTURAS_IMPUESTOSRow)

        Public Sub New()
            ' The table has two columns, one Integer tax type code and one Decimal amount; the row
            ' properties TIPO_IMPUESTO and IMPORTE must keep these types.
            MyBase.New("COMPRAS_FACTURAS_IMPUESTOS", "TIPO_IMPUESTO", GetType(Integer), "IMPORTE", GetType(Decimal))
        End Sub

        Public Function NewCOMPRAS_FACTURAS_IMPUESTOSRow() As COMPRAS_FACTURAS_IMPUESTOSRow
            Return DirectCast(NewRow(), COMPRAS_FACTURAS_IMPUESTOSRow)
        End Function

        Public Sub AddCOMPRAS_FACTURAS_IMPUESTOSRow(ByVal row As COMPRAS_FACTURAS_IMPUESTOSRow)
            Rows.Add(row)
        End Sub
    End Class

    Public Class COMPRAS_FACTURAS_IMPUESTOSRow
        Inherits FilaVentasTipada

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property TIPO_IMPUESTO As Integer
            Get
                Return Valor(Of Integer)("TIPO_IMPUESTO")
            End Get
            Set(value As Integer)
                Asigna("TIPO_IMPUESTO", value)
            End Set
        End Property

        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE", value)
            End Set
        End Property

    End Class

    Public Class COMPRAS_FACTURAS_ORDENES_COMPRADataTable
        Inherits TablaVentasTipada(Of COMPRAS_FACTURAS_ORDENES_COMPRARow)

        Public Sub New()
            ' The table has a single column, so each row carries only one REGISTRO_ORDEN_COMPRA
            ' value.
            MyBase.New("COMPRAS_FACTURAS_ORDENES_COMPRA", "REGISTRO_ORDEN_COMPRA", GetType(Integer))
        End Sub

        Public Function NewCOMPRAS_FACTURAS_ORDENES_COMPRARow() As COMPRAS_FACTURAS_ORDENES_COMPRARow
            Return DirectCast(NewRow(), COMPRAS_FACTURAS_ORDENES_COMPRARow)
        End Function

        Public Sub AddCOMPRAS_FACTURAS_ORDENES_COMPRARow(ByVal row As COMPRAS_FACTURAS_ORDENES_COMPRARow)
            Rows.Add(row)
        End Sub
    End Class

    Public Class COMPRAS_FACTURAS_ORDENES_COMPRARow
        Inherits FilaVentasTipada

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' This column has the same Integer type as REGISTRO_ORDEN_COMPRA in
        ''' COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS, so values from the two tables compare without
        ''' conversion.
        ''' </summary>
        Public Property REGISTRO_ORDEN_COMPRA As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_ORDEN_COMPRA")
            End Get
            Set(value As Integer)
                Asigna("REGISTRO_ORDEN_COMPRA", value)
            End Set
        End Property

    End Class

    Public Class COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSDataTable
        Inherits TablaVentasTipada(Of COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow)

        Public Sub New()
            ' RENGLON and RENGLON_ORDEN_COMPRA are declared Short, so neither can hold a line
            ' number above 32767. CANTIDAD is Decimal, like CANTIDAD in the items table.
            MyBase.New("COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS", "RENGLON", GetType(Short), "REGISTRO_ORDEN_COMPRA", GetType(Integer), "RENGLON_ORDEN_COMPRA", GetType(Short), "CANTIDAD", GetType(Decimal))
        End Sub

        Public Function NewCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow() As COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow
            Return DirectCast(NewRow(), COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow)
        End Function

        Public Sub AddCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow(ByVal row As COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow)
            Rows.Add(row)
        End Sub
    End Class

    ''' <summary>
    ''' The row has the same four properties, with the same types, as the order-line table of
    ''' DataSetCOMPRAS_RECEPCION.
    ''' </summary>
    Public Class COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow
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
        ''' This is a Short line number on the purchase order, separate from RENGLON, which is this
        ''' table's own line value.
        ''' </summary>
        Public Property RENGLON_ORDEN_COMPRA As Short
            Get
                Return Valor(Of Short)("RENGLON_ORDEN_COMPRA")
            End Get
            Set(value As Short)
                Asigna("RENGLON_ORDEN_COMPRA", value)
            End Set
        End Property

        Public Property CANTIDAD As Decimal
            Get
                Return Valor(Of Decimal)("CANTIDAD")
            End Get
            Set(value As Decimal)
                Asigna("CANTIDAD", value)
            End Set
        End Property

    End Class

    Public Class COMPRAS_FACTURAS_RECEPCIONDataTable
        Inherits TablaVentasTipada(Of COMPRAS_FACTURAS_RECEPCIONRow)

        Public Sub New()
            ' RENGLON_RECEPCION is declared Integer while RENGLON is Short. Copying
            ' RENGLON_RECEPCION into a Short needs CShort, which throws OverflowException above
            ' 32767; for example, CShort(40000) fails.
            MyBase.New("COMPRAS_FACTURAS_RECEPCION", "RENGLON", GetType(Short), "REGISTRO_RECEPCION", GetType(Integer), "RENGLON_RECEPCION", GetType(Integer), "CANTIDAD", GetType(Decimal))
        End Sub

        Public Function NewCOMPRAS_FACTURAS_RECEPCIONRow() As COMPRAS_FACTURAS_RECEPCIONRow
            Return DirectCast(NewRow(), COMPRAS_FACTURAS_RECEPCIONRow)
        End Function

        Public Sub AddCOMPRAS_FACTURAS_RECEPCIONRow(ByVal row As COMPRAS_FACTURAS_RECEPCIONRow)
            Rows.Add(row)
        End Sub
    End Class

    Public Class COMPRAS_FACTURAS_RECEPCIONRow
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

        Public Property REGISTRO_RECEPCION As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_RECEPCION")
            End Get
            Set(value As Integer)
                Asigna("REGISTRO_RECEPCION", value)
            End Set
        End Property

        ''' <summary>
        ''' The property type Integer matches the GetType(Integer) given for RENGLON_RECEPCION in
        ''' the table constructor, unlike the Short RENGLON_ORDEN_COMPRA in the order-line tables.
        ''' </summary>
        Public Property RENGLON_RECEPCION As Integer
            Get
                Return Valor(Of Integer)("RENGLON_RECEPCION")
            End Get
            Set(value As Integer)
                Asigna("RENGLON_RECEPCION", value)
            End Set
        End Property

        Public Property CANTIDAD As Decimal
            Get
                Return Valor(Of Decimal)("CANTIDAD")
            End Get
            Set(value As Decimal)
                Asigna("CANTIDAD", value)
            End Set
        End Property

    End Class

    Public Class COMPRAS_FACTURAS_TIQUES_BASCULADataTable
        Inherits TablaVentasTipada(Of COMPRAS_FACTURAS_TIQUES_BASCULARow)

        Public Sub New()
            ' Each ticket row pairs a Decimal IMPORTE with a Decimal PESO under one
            ' REGISTRO_TIQUE_BASCULA and a Short RENGLON.
            MyBase.New("COMPRAS_FACTURAS_TIQUES_BASCULA", "RENGLON", GetType(Short), "REGISTRO_TIQUE_BASCULA", GetType(Integer), "IMPORTE", GetType(Decimal), "PESO", GetType(Decimal))
        End Sub

        Public Function NewCOMPRAS_FACTURAS_TIQUES_BASCULARow() As COMPRAS_FACTURAS_TIQUES_BASCULARow
            Return DirectCast(NewRow(), COMPRAS_FACTURAS_TIQUES_BASCULARow)
        End Function

        Public Sub AddCOMPRAS_FACTURAS_TIQUES_BASCULARow(ByVal row As COMPRAS_FACTURAS_TIQUES_BASCULARow)
            ' As with the other Add methods, a row can be added once, and only to this table.
            Rows.Add(row)
        End Sub
    End Class

    Public Class COMPRAS_FACTURAS_TIQUES_BASCULARow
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

        Public Property REGISTRO_TIQUE_BASCULA As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_TIQUE_BASCULA")
            End Get
            Set(value As Integer)
                Asigna("REGISTRO_TIQUE_BASCULA", value)
            End Set
        End Property

        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE", value)
            End Set
        End Property

        ''' <summary>
        ''' PESO is Decimal, like IMPORTE, so sums over ticket rows stay in Decimal without
        ''' conversion.
        ''' </summary>
        Public Property PESO As Decimal
            Get
                Return Valor(Of Decimal)("PESO")
            End Get
            Set(value As Decimal)
                Asigna("PESO", value)
            End Set
        End Property

    End Class

End Class

