''' <summary>Typed DataSet of a sales order being written: its lines and taxes.</summary>
Public Class DataSetVENTAS_PEDIDOS
    Inherits DataSet

    ''' <summary>
    ''' The items table is created with the instance and kept in a ReadOnly field, so the
    ''' VENTAS_PEDIDOS_ITEMS property always hands back this one object for the life of the set.
    ''' </summary>
    Private ReadOnly _VENTAS_PEDIDOS_ITEMS As New VENTAS_PEDIDOS_ITEMSDataTable
    ''' <summary>
    ''' The taxes table is created with the instance just like the items table, and the
    ''' VENTAS_PEDIDOS_IMPUESTOS property returns this field directly.
    ''' </summary>
    Private ReadOnly _VENTAS_PEDIDOS_IMPUESTOS As New VENTAS_PEDIDOS_IMPUESTOSDataTable

    ''' <summary>
    ''' The constructor builds the full schema: a new set always starts with the items table and the
    ''' taxes table registered and empty.
    ''' </summary>
    Public Sub New()
        ' Passing the name to the base constructor sets DataSetName. Any serialized form of the
        ' set, such as its XML, uses this name as the root element.
        MyBase.New("DataSetVENTAS_PEDIDOS")
        ' Registering the field's table in Tables is what lets general DataSet operations (Copy,
        ' Clear, GetXml, Merge) see it. A table kept only in the field would be skipped by all of
        ' them. Tables.Add throws if another table with the same name is already present, so the
        ' two table names must stay distinct.
        Tables.Add(_VENTAS_PEDIDOS_ITEMS)
        ' The taxes table is added second. Code that reaches the tables by index finds items at 0
        ' and taxes at 1.
        Tables.Add(_VENTAS_PEDIDOS_IMPUESTOS)
    End Sub

    ''' <summary>A new, empty set: its typed tables are the ones its properties return (DataSet.Clone would replace them), so Copy keeps the rows where the properties read them.</summary>
    Public Overrides Function Clone() As DataSet
        ' The clone takes nothing from this instance. A table or relation that a caller adds to
        ' Tables after construction is not reproduced in the clone, and neither are its rows when
        ' Copy goes through Clone.
        Return New DataSetVENTAS_PEDIDOS()
    End Function

    ''' <summary>
    ''' The getter returns the field rather than looking the table up by name in Tables. A caller
    ''' that removes the table from Tables still gets the detached table from this property.
    ''' </summary>
    Public ReadOnly Property VENTAS_PEDIDOS_ITEMS As VENTAS_PEDIDOS_ITEMSDataTable
        Get
            Return _VENTAS_PEDIDOS_ITEMS
        End Get
    End Property

    ''' <summary>
    ''' Like the items property, the getter reads the field and not Tables. No DataRelation between
    ''' the two tables is declared here, so nothing ties a tax row to an item row.
    ''' </summary>
    Public ReadOnly Property VENTAS_PEDIDOS_IMPUESTOS As VENTAS_PEDIDOS_IMPUESTOSDataTable
        Get
            Return _VENTAS_PEDIDOS_IMPUESTOS
        End Get
    End Property

    ''' <summary>
    ''' The generic argument names the row class this table works with. NewVENTAS_PEDIDOS_ITEMSRow
    ''' casts NewRow's result to that class, so it throws InvalidCastException if the table ever
    ''' yields a different row type.
    ''' </summary>
    Public Class VENTAS_PEDIDOS_ITEMSDataTable
        Inherits TablaVentasTipada(Of VENTAS_PEDIDOS_ITEMSRow)

        Public Sub New()
            ' The base receives the table name followed by alternating column name and Type pairs.
            ' Each name must be directly followed by its type. Every row property reads and writes
            ' by one of these exact strings, and its Of type matches the GetType given here.
            ' Changing a column's name or type means editing both this list and the matching
            ' property, because the string is the only link between them and the compiler checks
            ' neither.
            MyBase.New("VENTAS_PEDIDOS_ITEMS",
                       "RENGLON", GetType(Short), "CODIGO", GetType(String), "DESCRIPCION", GetType(String), "CANTIDAD", GetType(Decimal),
                       "PRECIO", GetType(Decimal), "PRECIO_NETO", GetType(Decimal), "PRECIO_TABLA_ITEMS", GetType(Decimal), "PRECIO_COMPRA", GetType(Decimal),
                       "FECHA_PRECIO_COMPRA", GetType(Date), "PORCENTAJE_BONIFICACION", GetType(Decimal), "IMPORTE_BONIFICACION", GetType(Decimal), "IMPORTE_BONIFICACION_NETO", GetType(Decimal),
                       "IMPORTE_DESCUENTO", GetType(Decimal), "TIPO_PORCENTAJE_IVA", GetType(Integer), "PORCENTAJE_IVA", GetType(Decimal), "PORCENTAJE_IMPUESTO_INTERNO", GetType(Decimal),
                       "IMPUESTO_INTERNO_FIJO", GetType(Decimal), "IMPUESTO_ICLYGN", GetType(Decimal), "IMPUESTO_TH", GetType(Decimal), "IMPORTE_GRAVADO", GetType(Decimal),
                       "IMPORTE_EXENTO", GetType(Decimal), "IMPORTE_NO_GRAVADO", GetType(Decimal), "IMPORTE_IVA", GetType(Decimal), "IMPORTE_IMPUESTOS_INTERNOS", GetType(Decimal),
                       "IMPORTE_IMPUESTO_ICLYGN", GetType(Decimal), "IMPORTE_IMPUESTO_TH", GetType(Decimal), "IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO", GetType(Decimal), "IMPORTE_TOTAL", GetType(Decimal),
                       "TIPO_UNIDAD_MEDIDA", GetType(Short), "UNIDAD_MEDIDA", GetType(String), "CODIGO_ACTIVIDAD", GetType(String), "CODIGO_LISTA_PRECIOS", GetType(Integer),
                       "TIPO_ITEM_STOCK", GetType(String), "NUMERO_LOTE", GetType(String), "BULTO", GetType(Boolean), "CANTIDAD_REMITIDO", GetType(Decimal),
                       "CANTIDAD_ANULADO", GetType(Decimal), "DETALLE", GetType(String), "MODIFICADO", GetType(Boolean), "BORRADO", GetType(Boolean),
                       "CANTIDAD_IMPUTADO", GetType(Decimal), "DETALLES", GetType(String), "PRECIO_FINAL", GetType(Decimal))
        End Sub

        ''' <summary>
        ''' NewRow returns a detached row that already has this table's columns, but it is not in
        ''' Rows yet. Values can be set on it before AddVENTAS_PEDIDOS_ITEMSRow attaches it.
        ''' </summary>
        Public Function NewVENTAS_PEDIDOS_ITEMSRow() As VENTAS_PEDIDOS_ITEMSRow
            Return DirectCast(NewRow(), VENTAS_PEDIDOS_ITEMSRow)
        End Function

        ''' <summary>
        ''' Rows.Add attaches the row and raises the table's row-change events. It throws
        ''' ArgumentException if the row already belongs to this or another table, so a row made by
        ''' one table's NewRow can only go into that table.
        ''' </summary>
        Public Sub AddVENTAS_PEDIDOS_ITEMSRow(ByVal row As VENTAS_PEDIDOS_ITEMSRow)
            Rows.Add(row)
        End Sub
    End Class

    ''' <summary>
    ''' Each property is a thin typed wrapper: the getter calls Valor with its column name and the
    ''' CLR type, and the setter passes the column name and value to Asigna. No property computes
    ''' one column from another, so derived amounts hold whatever the caller last assigned.
    ''' </summary>
    Public Class VENTAS_PEDIDOS_ITEMSRow
        Inherits FilaVentasTipada

        ''' <summary>
        ''' The constructor is Friend, so code outside this assembly cannot create rows directly and
        ''' must go through the table's NewRow. The DataRowBuilder comes from the table and binds
        ''' the row to that table's columns.
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' RENGLON is a Short, so values are limited to -32768 through 32767. The taxes table has
        ''' its own RENGLON column of the same type, but nothing in this set links the two.
        ''' </summary>
        Public Property RENGLON As Short
            Get
                Return Valor(Of Short)("RENGLON")
            End Get
            Set(value As Short)
                Asigna("RENGLON", value)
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

        ''' <summary>
        ''' CANTIDAD is stored independently of the CANTIDAD_REMITIDO, CANTIDAD_ANULADO and
        ''' CANTIDAD_IMPUTADO columns. No property here checks those against it, so callers keep any
        ''' relation between the quantities.
        ''' </summary>
        Public Property CANTIDAD As Decimal
            Get
                Return Valor(Of Decimal)("CANTIDAD")
            End Get
            Set(value As Decimal)
                Asigna("CANTIDAD", value)
            End Set
        End Property

        ''' <summary>
        ''' PRECIO, PRECIO_NETO, PRECIO_TABLA_ITEMS and PRECIO_FINAL are separate Decimal columns
        ''' with no property linking them. Setting one leaves the others unchanged.
        ''' </summary>
        Public Property PRECIO As Decimal
            Get
                Return Valor(Of Decimal)("PRECIO")
            End Get
            Set(value As Decimal)
                Asigna("PRECIO", value)
            End Set
        End Property

        Public Property PRECIO_NETO As Decimal
            Get
                Return Valor(Of Decimal)("PRECIO_NETO")
            End Get
            Set(value As Decimal)
                Asigna("PRECIO_NETO", value)
            End Set
        End Property

        Public Property PRECIO_TABLA_ITEMS As Decimal
            Get
                Return Valor(Of Decimal)("PRECIO_TABLA_ITEMS")
            End Get
            Set(value As Decimal)
                Asigna("PRECIO_TABLA_ITEMS", value)
            End Set
        End Property

        Public Property PRECIO_COMPRA As Decimal
            Get
                Return Valor(Of Decimal)("PRECIO_COMPRA")
            End Get
            Set(value As Decimal)
                Asigna("PRECIO_COMPRA", value)
            End Set
        End Property

        ''' <summary>
        ''' FECHA_PRECIO_COMPRA is the only Date column in the items table. Its getter asks Valor
        ''' for a Date, matching the GetType(Date) given for this column in the table constructor.
        ''' </summary>
        Public Property FECHA_PRECIO_COMPRA As Date
            Get
                Return Valor(Of Date)("FECHA_PRECIO_COMPRA")
            End Get
            Set(value As Date)
                Asigna("FECHA_PRECIO_COMPRA", value)
            End Set
        End Property

        ''' <summary>
        ''' PORCENTAJE_BONIFICACION and IMPORTE_BONIFICACION are stored side by side. The percentage
        ''' is not applied to any price here, so the amount must be assigned separately.
        ''' </summary>
        Public Property PORCENTAJE_BONIFICACION As Decimal
            Get
                Return Valor(Of Decimal)("PORCENTAJE_BONIFICACION")
            End Get
            Set(value As Decimal)
                Asigna("PORCENTAJE_BONIFICACION", value)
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

        Public Property IMPORTE_BONIFICACION_NETO As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_BONIFICACION_NETO")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_BONIFICACION_NETO", value)
            End Set
        End Property

        Public Property IMPORTE_DESCUENTO As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_DESCUENTO")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_DESCUENTO", value)
            End Set
        End Property

        ''' <summary>
        ''' TIPO_PORCENTAJE_IVA is an Integer while PORCENTAJE_IVA is a Decimal. They are
        ''' independent columns, and assigning one does not update the other.
        ''' </summary>
        Public Property TIPO_PORCENTAJE_IVA As Integer
            Get
                Return Valor(Of Integer)("TIPO_PORCENTAJE_IVA")
            End Get
            Set(value As Integer)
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

        Public Property PORCENTAJE_IMPUESTO_INTERNO As Decimal
            Get
                Return Valor(Of Decimal)("PORCENTAJE_IMPUESTO_INTERNO")
            End Get
            Set(value As Decimal)
                Asigna("PORCENTAJE_IMPUESTO_INTERNO", value)
            End Set
        End Property

        Public Property IMPUESTO_INTERNO_FIJO As Decimal
            Get
                Return Valor(Of Decimal)("IMPUESTO_INTERNO_FIJO")
            End Get
            Set(value As Decimal)
                Asigna("IMPUESTO_INTERNO_FIJO", value)
            End Set
        End Property

        ''' <summary>
        ''' IMPUESTO_ICLYGN and IMPUESTO_TH sit next to their IMPORTE_IMPUESTO_ICLYGN and
        ''' IMPORTE_IMPUESTO_TH counterparts. Each pair is two stored values with no calculation
        ''' between them in this class.
        ''' </summary>
        Public Property IMPUESTO_ICLYGN As Decimal
            Get
                Return Valor(Of Decimal)("IMPUESTO_ICLYGN")
            End Get
            Set(value As Decimal)
                Asigna("IMPUESTO_ICLYGN", value)
            End Set
        End Property

        Public Property IMPUESTO_TH As Decimal
            Get
                Return Valor(Of Decimal)("IMPUESTO_TH")
            End Get
            Set(value As Decimal)
                Asigna("IMPUESTO_TH", value)
            End Set
        End Property

        ''' <summary>
        ''' IMPORTE_GRAVADO, IMPORTE_EXENTO and IMPORTE_NO_GRAVADO are three separate Decimal
        ''' columns. Nothing in the row enforces a sum or exclusivity among them.
        ''' </summary>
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

        Public Property IMPORTE_IMPUESTOS_INTERNOS As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_IMPUESTOS_INTERNOS")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_IMPUESTOS_INTERNOS", value)
            End Set
        End Property

        Public Property IMPORTE_IMPUESTO_ICLYGN As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_IMPUESTO_ICLYGN")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_IMPUESTO_ICLYGN", value)
            End Set
        End Property

        Public Property IMPORTE_IMPUESTO_TH As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_IMPUESTO_TH")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_IMPUESTO_TH", value)
            End Set
        End Property

        Public Property IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO", value)
            End Set
        End Property

        ''' <summary>
        ''' IMPORTE_TOTAL is a stored column, not a sum of the other IMPORTE columns. It reflects
        ''' only what was last assigned to it.
        ''' </summary>
        Public Property IMPORTE_TOTAL As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_TOTAL")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_TOTAL", value)
            End Set
        End Property

        ''' <summary>
        ''' TIPO_UNIDAD_MEDIDA is a Short, unlike the Integer type columns elsewhere in this row.
        ''' Assigning an Integer outside the Short range fails at the conversion, before Asigna
        ''' runs.
        ''' </summary>
        Public Property TIPO_UNIDAD_MEDIDA As Short
            Get
                Return Valor(Of Short)("TIPO_UNIDAD_MEDIDA")
            End Get
            Set(value As Short)
                Asigna("TIPO_UNIDAD_MEDIDA", value)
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

        Public Property CODIGO_ACTIVIDAD As String
            Get
                Return Valor(Of String)("CODIGO_ACTIVIDAD")
            End Get
            Set(value As String)
                Asigna("CODIGO_ACTIVIDAD", value)
            End Set
        End Property

        ''' <summary>
        ''' CODIGO_LISTA_PRECIOS is an Integer, whereas CODIGO and CODIGO_ACTIVIDAD are Strings. The
        ''' Of type in each accessor must stay aligned with its column's declared type.
        ''' </summary>
        Public Property CODIGO_LISTA_PRECIOS As Integer
            Get
                Return Valor(Of Integer)("CODIGO_LISTA_PRECIOS")
            End Get
            Set(value As Integer)
                Asigna("CODIGO_LISTA_PRECIOS", value)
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

        Public Property NUMERO_LOTE As String
            Get
                Return Valor(Of String)("NUMERO_LOTE")
            End Get
            Set(value As String)
                Asigna("NUMERO_LOTE", value)
            End Set
        End Property

        ''' <summary>
        ''' BULTO, MODIFICADO and BORRADO are this row's Boolean columns, declared with
        ''' GetType(Boolean) in the table constructor.
        ''' </summary>
        Public Property BULTO As Boolean
            Get
                Return Valor(Of Boolean)("BULTO")
            End Get
            Set(value As Boolean)
                Asigna("BULTO", value)
            End Set
        End Property

        Public Property CANTIDAD_REMITIDO As Decimal
            Get
                Return Valor(Of Decimal)("CANTIDAD_REMITIDO")
            End Get
            Set(value As Decimal)
                Asigna("CANTIDAD_REMITIDO", value)
            End Set
        End Property

        Public Property CANTIDAD_ANULADO As Decimal
            Get
                Return Valor(Of Decimal)("CANTIDAD_ANULADO")
            End Get
            Set(value As Decimal)
                Asigna("CANTIDAD_ANULADO", value)
            End Set
        End Property

        ''' <summary>
        ''' DETALLE and DETALLES are two distinct String columns. A property bound to the wrong one
        ''' compiles and silently reads or writes the other value.
        ''' </summary>
        Public Property DETALLE As String
            Get
                Return Valor(Of String)("DETALLE")
            End Get
            Set(value As String)
                Asigna("DETALLE", value)
            End Set
        End Property

        Public Property MODIFICADO As Boolean
            Get
                Return Valor(Of Boolean)("MODIFICADO")
            End Get
            Set(value As Boolean)
                Asigna("MODIFICADO", value)
            End Set
        End Property

        ''' <summary>
        ''' Setting BORRADO only stores a flag through Asigna. This property does not call Delete or
        ''' remove the row from the table.
        ''' </summary>
        Public Property BORRADO As Boolean
            Get
                Return Valor(Of Boolean)("BORRADO")
            End Get
            Set(value As Boolean)
                Asigna("BORRADO", value)
            End Set
        End Property

        Public Property CANTIDAD_IMPUTADO As Decimal
            Get
                Return Valor(Of Decimal)("CANTIDAD_IMPUTADO")
            End Get
            Set(value As Decimal)
                Asigna("CANTIDAD_IMPUTADO", value)
            End Set
        End Property

        Public Property DETALLES As String
            Get
                Return Valor(Of String)("DETALLES")
            End Get
            Set(value As String)
                Asigna("DETALLES", value)
            End Set
        End Property

        Public Property PRECIO_FINAL As Decimal
            Get
                Return Valor(Of Decimal)("PRECIO_FINAL")
            End Get
            Set(value As Decimal)
                Asigna("PRECIO_FINAL", value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The taxes table follows the same pattern as the items table: its generic argument fixes the
    ''' row class, and NewVENTAS_PEDIDOS_IMPUESTOSRow casts to it.
    ''' </summary>
    Public Class VENTAS_PEDIDOS_IMPUESTOSDataTable
        Inherits TablaVentasTipada(Of VENTAS_PEDIDOS_IMPUESTOSRow)

        Public Sub New()
            ' These name and Type pairs define the taxes table's columns. As with the items table,
            ' every row property below must use one of these names with the same type.
            MyBase.New("VENTAS_PEDIDOS_IMPUESTOS",
                       "RENGLON", GetType(Short), "TIPO_IMPUESTO", GetType(Integer), "CODIGO", GetType(String), "DESCRIPCION", GetType(String),
                       "BASE_IMPONIBLE", GetType(Decimal), "ALICUOTA", GetType(Decimal), "IMPORTE", GetType(Decimal), "CODIGO_REGIMEN", GetType(String),
                       "TIPO_JURISDICCION_IIBB", GetType(Integer), "JURISDICCION_MUNICIPAL", GetType(String), "TIPO_DETERMINACION", GetType(Integer), "CODIGO_MOTIVO", GetType(Integer),
                       "CODIGO_PERCEPCION_IIBB_MISIONES", GetType(Integer), "BORRADO", GetType(Boolean))
        End Sub

        ''' <summary>
        ''' The returned row is detached, with this table's columns. It joins the table only when
        ''' AddVENTAS_PEDIDOS_IMPUESTOSRow is called with it.
        ''' </summary>
        Public Function NewVENTAS_PEDIDOS_IMPUESTOSRow() As VENTAS_PEDIDOS_IMPUESTOSRow
            Return DirectCast(NewRow(), VENTAS_PEDIDOS_IMPUESTOSRow)
        End Function

        ''' <summary>
        ''' Rows.Add throws ArgumentException for a row that already belongs to this or another
        ''' table.
        ''' </summary>
        Public Sub AddVENTAS_PEDIDOS_IMPUESTOSRow(ByVal row As VENTAS_PEDIDOS_IMPUESTOSRow)
            Rows.Add(row)
        End Sub
    End Class

    ''' <summary>
    ''' Like the items row, every property here wraps Valor and Asigna by column name, and no value
    ''' is calculated from another.
    ''' </summary>
    Public Class VENTAS_PEDIDOS_IMPUESTOSRow
        Inherits FilaVentasTipada

        ''' <summary>
        ''' Reachable only from this assembly. Rows of this type are obtained through the taxes
        ''' table's NewRow.
        ''' </summary>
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

        ''' <summary>
        ''' TIPO_IMPUESTO is an Integer while CODIGO is a String. They are separate columns with no
        ''' lookup between them here.
        ''' </summary>
        Public Property TIPO_IMPUESTO As Integer
            Get
                Return Valor(Of Integer)("TIPO_IMPUESTO")
            End Get
            Set(value As Integer)
                Asigna("TIPO_IMPUESTO", value)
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

        ''' <summary>
        ''' BASE_IMPONIBLE, ALICUOTA and IMPORTE are stored separately. IMPORTE is not derived from
        ''' the other two in this class, so callers must set all three consistently.
        ''' </summary>
        Public Property BASE_IMPONIBLE As Decimal
            Get
                Return Valor(Of Decimal)("BASE_IMPONIBLE")
            End Get
            Set(value As Decimal)
                Asigna("BASE_IMPONIBLE", value)
            End Set
        End Property

        Public Property ALICUOTA As Decimal
            Get
                Return Valor(Of Decimal)("ALICUOTA")
            End Get
            Set(value As Decimal)
                Asigna("ALICUOTA", value)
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

        Public Property CODIGO_REGIMEN As String
            Get
                Return Valor(Of String)("CODIGO_REGIMEN")
            End Get
            Set(value As String)
                Asigna("CODIGO_REGIMEN", value)
            End Set
        End Property

        ''' <summary>
        ''' TIPO_JURISDICCION_IIBB is an Integer, but JURISDICCION_MUNICIPAL is a String. Keep each
        ''' accessor's Of type matched to the GetType given in the constructor.
        ''' </summary>
        Public Property TIPO_JURISDICCION_IIBB As Integer
            Get
                Return Valor(Of Integer)("TIPO_JURISDICCION_IIBB")
            End Get
            Set(value As Integer)
                Asigna("TIPO_JURISDICCION_IIBB", value)
            End Set
        End Property

        Public Property JURISDICCION_MUNICIPAL As String
            Get
                Return Valor(Of String)("JURISDICCION_MUNICIPAL")
            End Get
            Set(value As String)
                Asigna("JURISDICCION_MUNICIPAL", value)
            End Set
        End Property

        Public Property TIPO_DETERMINACION As Integer
            Get
                Return Valor(Of Integer)("TIPO_DETERMINACION")
            End Get
            Set(value As Integer)
                Asigna("TIPO_DETERMINACION", value)
            End Set
        End Property

        Public Property CODIGO_MOTIVO As Integer
            Get
                Return Valor(Of Integer)("CODIGO_MOTIVO")
            End Get
            Set(value As Integer)
                Asigna("CODIGO_MOTIVO", value)
            End Set
        End Property

        ''' <summary>
        ''' CODIGO_PERCEPCION_IIBB_MISIONES is an Integer column like CODIGO_MOTIVO and
        ''' TIPO_DETERMINACION. Its getter and setter use the exact column string declared in the
        ''' taxes table constructor.
        ''' </summary>
        Public Property CODIGO_PERCEPCION_IIBB_MISIONES As Integer
            Get
                Return Valor(Of Integer)("CODIGO_PERCEPCION_IIBB_MISIONES")
            End Get
            Set(value As Integer)
                Asigna("CODIGO_PERCEPCION_IIBB_MISIONES", value)
            End Set
        End Property

        ''' <summary>
        ''' As on items, BORRADO is a plain Boolean column. Assigning it does not delete or detach
        ''' the tax row.
        ''' </summary>
        Public Property BORRADO As Boolean
            Get
                Return Valor(Of Boolean)("BORRADO")
            End Get
            Set(value As Boolean)
                Asigna("BORRADO", value)
            End Set
        End Property
    End Class
End Class
