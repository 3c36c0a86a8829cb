''' <summary>Typed DataSet of an invoice being written: its lines, taxes, the delivery notes, orders and invoices it covers, and associated vouchers.</summary>
Public Class DataSetVENTAS_FACTURAS
    Inherits DataSet

    ''' <summary>
    ''' Each typed table is created once with the set and never replaced, so the properties below
    ''' return the same objects the constructor adds to Tables, and a table reference held by a
    ''' caller keeps seeing the set's rows.
    ''' </summary>
    Private ReadOnly _VENTAS_FACTURAS_ITEMS As New VENTAS_FACTURAS_ITEMSDataTable
    Private ReadOnly _VENTAS_FACTURAS_IMPUESTOS As New VENTAS_FACTURAS_IMPUESTOSDataTable
    Private ReadOnly _VENTAS_FACTURAS_REMITOS As New VENTAS_FACTURAS_REMITOSDataTable
    Private ReadOnly _VENTAS_FACTURAS_PEDIDOS As New VENTAS_FACTURAS_PEDIDOSDataTable
    Private ReadOnly _VENTAS_FACTURAS_FACTURAS As New VENTAS_FACTURAS_FACTURASDataTable
    Private ReadOnly _VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS As New VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSDataTable

    Public Sub New()
        ' The name passed here becomes DataSetName, which DataSet XML methods such as GetXml and
        ' WriteXml use as the root element name.
        MyBase.New("DataSetVENTAS_FACTURAS")
        ' The order of these Add calls sets each table's index in Tables: items 0, taxes 1,
        ' delivery notes 2, orders 3, invoices 4, associated vouchers 5. Code that reads Tables by
        ' index depends on this order. Adding a table whose name is already present throws
        ' DuplicateNameException. No DataRelation is added here, so rows of different tables are
        ' tied only by values such as RENGLON that callers match themselves.
        Tables.Add(_VENTAS_FACTURAS_ITEMS)
        Tables.Add(_VENTAS_FACTURAS_IMPUESTOS)
        Tables.Add(_VENTAS_FACTURAS_REMITOS)
        Tables.Add(_VENTAS_FACTURAS_PEDIDOS)
        Tables.Add(_VENTAS_FACTURAS_FACTURAS)
        Tables.Add(_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS)
    End Sub

    ''' <summary>A new, empty set: its typed tables are the ones its properties return (DataSet.Clone would replace them), so Copy keeps the rows where the properties read them.</summary>
    Public Overrides Function Clone() As DataSet
        Return New DataSetVENTAS_FACTURAS()
    End Function

    Public ReadOnly Property VENTAS_FACTURAS_ITEMS As VENTAS_FACTURAS_ITEMSDataTable
        Get
            Return _VENTAS_FACTURAS_ITEMS
        End Get
    End Property

    Public ReadOnly Property VENTAS_FACTURAS_IMPUESTOS As VENTAS_FACTURAS_IMPUESTOSDataTable
        Get
            Return _VENTAS_FACTURAS_IMPUESTOS
        End Get
    End Property

    Public ReadOnly Property VENTAS_FACTURAS_REMITOS As VENTAS_FACTURAS_REMITOSDataTable
        Get
            Return _VENTAS_FACTURAS_REMITOS
        End Get
    End Property

    Public ReadOnly Property VENTAS_FACTURAS_PEDIDOS As VENTAS_FACTURAS_PEDIDOSDataTable
        Get
            Return _VENTAS_FACTURAS_PEDIDOS
        End Get
    End Property

    Public ReadOnly Property VENTAS_FACTURAS_FACTURAS As VENTAS_FACTURAS_FACTURASDataTable
        Get
            Return _VENTAS_FACTURAS_FACTURAS
        End Get
    End Property

    Public ReadOnly Property VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS As VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSDataTable
        Get
            Return _VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS
        End Get
    End Property

    ''' <summary>
    ''' Table of the invoice lines. Its row type comes from the generic argument, so every row this
    ''' table creates is read through VENTAS_FACTURAS_ITEMSRow.
    ''' </summary>
    Public Class VENTAS_FACTURAS_ITEMSDataTable
        Inherits TablaVentasTipada(Of VENTAS_FACTURAS_ITEMSRow)

        Public Sub New()
            ' After the table name the arguments come in name/type pairs, and the row class reads
            ' each cell by these exact strings, so a rename must be made in both places. The
            ' columns from ALICUOTA to TIPO_IMPUESTO have the same names and types as in the taxes
            ' table, except IMPORTE_HABER, which only this table has. Cells can therefore be
            ' copied between the two tables by name without a type change.
            MyBase.New("VENTAS_FACTURAS_ITEMS",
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
                       "ALICUOTA", GetType(Decimal), "BASE_IMPONIBLE", GetType(Decimal), "CUIT", GetType(String), "FECHA", GetType(Date),
                       "IMPORTE", GetType(Decimal), "IMPORTE_DEBE", GetType(Decimal), "IMPORTE_HABER", GetType(Decimal), "NRO", GetType(Integer),
                       "PTOVTA", GetType(Integer), "TIPO", GetType(Integer), "TIPO_CAMBIO", GetType(Decimal), "TIPO_IMPUESTO", GetType(Integer))
        End Sub

        Public Function NewVENTAS_FACTURAS_ITEMSRow() As VENTAS_FACTURAS_ITEMSRow
            ' NewRow returns a detached row that holds no place in Rows until
            ' AddVENTAS_FACTURAS_ITEMSRow is called. DirectCast throws InvalidCastException if the
            ' row returned is not of this typed class.
            Return DirectCast(NewRow(), VENTAS_FACTURAS_ITEMSRow)
        End Function

        Public Sub AddVENTAS_FACTURAS_ITEMSRow(ByVal row As VENTAS_FACTURAS_ITEMSRow)
            ' Rows.Add sets the row's RowState to Added and throws ArgumentException if the row
            ' already belongs to a table. This includes a row that was already added here.
            Rows.Add(row)
        End Sub
    End Class

    ''' <summary>
    ''' Every property of this row reads its cell with Valor(Of T) and writes with Asigna, naming
    ''' the column by a string. Each property's type matches the type given for that column in the
    ''' table constructor.
    ''' </summary>
    Public Class VENTAS_FACTURAS_ITEMSRow
        Inherits FilaVentasTipada

        ''' <summary>
        ''' Friend, so code outside this assembly gets rows only from NewVENTAS_FACTURAS_ITEMSRow.
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' A Short holds -32768 to 32767. A larger Integer such as 40000 fails with
        ''' OverflowException in the conversion to Short, before Asigna runs. This table does not
        ''' check that RENGLON values are unique.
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
        ''' Quantities and amounts in this row are Decimal, so arithmetic on values such as 0.1 and
        ''' 0.2 gives exactly 0.3, with no binary rounding.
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
        ''' Date is a value type, so this getter cannot report an empty cell as Nothing. Call
        ''' IsNull("FECHA_PRECIO_COMPRA") on the row first when the cell may hold DBNull.
        ''' </summary>
        Public Property FECHA_PRECIO_COMPRA As Date
            Get
                Return Valor(Of Date)("FECHA_PRECIO_COMPRA")
            End Get
            Set(value As Date)
                Asigna("FECHA_PRECIO_COMPRA", value)
            End Set
        End Property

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
        ''' An Integer column separate from the Decimal PORCENTAJE_IVA. Setting one leaves the other
        ''' unchanged; nothing in this class keeps the two in step.
        ''' </summary>
        Public Property TIPO_PORCENTAJE_IVA As Integer
            Get
                Return Valor(Of Integer)("TIPO_PORCENTAJE_IVA")
            End Get
            Set(value As Integer)
                Asigna("TIPO_PORCENTAJE_IVA", value)
            End Set
        End Property

        ''' <summary>
        ''' A Decimal cannot carry DBNull. To test for an empty cell or to empty it, use
        ''' IsPORCENTAJE_IVANull and SetPORCENTAJE_IVANull at the end of this class.
        ''' </summary>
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
        ''' Stored as given. No property of this row computes it from the other amount columns, so
        ''' callers keep it consistent with them.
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
        ''' A Short column that stands beside the string UNIDAD_MEDIDA. Setting one does not change
        ''' the other.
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
        ''' A Boolean getter has no third value for an empty cell. IsNull("BULTO") tells DBNull
        ''' apart from False.
        ''' </summary>
        Public Property BULTO As Boolean
            Get
                Return Valor(Of Boolean)("BULTO")
            End Get
            Set(value As Boolean)
                Asigna("BULTO", value)
            End Set
        End Property

        ''' <summary>
        ''' CANTIDAD_REMITIDO and CANTIDAD_ANULADO are separate Decimal cells beside CANTIDAD.
        ''' Nothing here limits them against CANTIDAD; any rule relating them is kept by the
        ''' callers.
        ''' </summary>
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

        Public Property DETALLE As String
            Get
                Return Valor(Of String)("DETALLE")
            End Get
            Set(value As String)
                Asigna("DETALLE", value)
            End Set
        End Property

        ''' <summary>
        ''' This column is independent of the row's RowState, which DataRow tracks on its own.
        ''' </summary>
        Public Property MODIFICADO As Boolean
            Get
                Return Valor(Of Boolean)("MODIFICADO")
            End Get
            Set(value As Boolean)
                Asigna("MODIFICADO", value)
            End Set
        End Property

        ''' <summary>
        ''' Setting this flag changes only the cell and leaves the row in Rows, unlike
        ''' DataRow.Delete, which marks the row Deleted.
        ''' </summary>
        Public Property BORRADO As Boolean
            Get
                Return Valor(Of Boolean)("BORRADO")
            End Get
            Set(value As Boolean)
                Asigna("BORRADO", value)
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

        Public Property BASE_IMPONIBLE As Decimal
            Get
                Return Valor(Of Decimal)("BASE_IMPONIBLE")
            End Get
            Set(value As Decimal)
                Asigna("BASE_IMPONIBLE", value)
            End Set
        End Property

        Public Property CUIT As String
            Get
                Return Valor(Of String)("CUIT")
            End Get
            Set(value As String)
                Asigna("CUIT", value)
            End Set
        End Property

        Public Property FECHA As Date
            Get
                Return Valor(Of Date)("FECHA")
            End Get
            Set(value As Date)
                Asigna("FECHA", value)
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

        Public Property IMPORTE_DEBE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_DEBE")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_DEBE", value)
            End Set
        End Property

        Public Property IMPORTE_HABER As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_HABER")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_HABER", value)
            End Set
        End Property

        ''' <summary>
        ''' NRO, PTOVTA and TIPO are Integer cells, with the same names and types as in the taxes
        ''' table.
        ''' </summary>
        Public Property NRO As Integer
            Get
                Return Valor(Of Integer)("NRO")
            End Get
            Set(value As Integer)
                Asigna("NRO", value)
            End Set
        End Property

        Public Property PTOVTA As Integer
            Get
                Return Valor(Of Integer)("PTOVTA")
            End Get
            Set(value As Integer)
                Asigna("PTOVTA", value)
            End Set
        End Property

        Public Property TIPO As Integer
            Get
                Return Valor(Of Integer)("TIPO")
            End Get
            Set(value As Integer)
                Asigna("TIPO", value)
            End Set
        End Property

        ''' <summary>
        ''' A Decimal cell written as given. No conversion of the row's amounts by this value
        ''' happens in this class.
        ''' </summary>
        Public Property TIPO_CAMBIO As Decimal
            Get
                Return Valor(Of Decimal)("TIPO_CAMBIO")
            End Get
            Set(value As Decimal)
                Asigna("TIPO_CAMBIO", value)
            End Set
        End Property

        Public Property TIPO_IMPUESTO As Integer
            Get
                Return Valor(Of Integer)("TIPO_IMPUESTO")
            End Get
            Set(value As Integer)
                Asigna("TIPO_IMPUESTO", value)
            End Set
        End Property

        ''' <summary>
        ''' DataRow.IsNull is true when the cell holds DBNull.Value. Check it before reading
        ''' PORCENTAJE_IVA, whose Decimal type cannot express an empty cell. Like any cell read, it
        ''' throws DeletedRowInaccessibleException on a Deleted row.
        ''' </summary>
        Public Function IsPORCENTAJE_IVANull() As Boolean
            Return IsNull("PORCENTAJE_IVA")
        End Function

        Public Sub SetPORCENTAJE_IVANull()
            ' Writes DBNull.Value through the DataRow indexer instead of through Asigna. The write
            ' throws NoNullAllowedException if the column's AllowDBNull is False.
            Me("PORCENTAJE_IVA") = DBNull.Value
        End Sub
    End Class

    ''' <summary>
    ''' The taxes table. It also offers RemoveVENTAS_FACTURAS_IMPUESTOSRow and FindByRENGLON, which
    ''' the other tables of this set do not have.
    ''' </summary>
    Public Class VENTAS_FACTURAS_IMPUESTOSDataTable
        Inherits TablaVentasTipada(Of VENTAS_FACTURAS_IMPUESTOSRow)

        Public Sub New()
            ' After the table name come name/type pairs. Tax columns such as TIPO_IMPUESTO,
            ' BASE_IMPONIBLE, ALICUOTA and CODIGO_REGIMEN are followed by the item columns and
            ' then ERRORES, NOMBRE, NUMERO1, NUMERO2, NUMERO_CLIENTE and REGISTRO. CODIGO is
            ' declared String, TIPO_JURISDICCION_IIBB Integer and PORCENTAJE_IVA Decimal, but the
            ' row exposes these three as Object.
            MyBase.New("VENTAS_FACTURAS_IMPUESTOS",
                       "RENGLON", GetType(Short), "TIPO_IMPUESTO", GetType(Integer), "CODIGO", GetType(String), "DESCRIPCION", GetType(String),
                       "BASE_IMPONIBLE", GetType(Decimal), "ALICUOTA", GetType(Decimal), "IMPORTE", GetType(Decimal), "CODIGO_REGIMEN", GetType(String),
                       "TIPO_JURISDICCION_IIBB", GetType(Integer), "JURISDICCION_MUNICIPAL", GetType(String), "TIPO_DETERMINACION", GetType(Integer), "CODIGO_MOTIVO", GetType(Integer),
                       "CODIGO_PERCEPCION_IIBB_MISIONES", GetType(Integer), "BORRADO", GetType(Boolean), "CANTIDAD", GetType(Decimal), "PRECIO", GetType(Decimal),
                       "PRECIO_NETO", GetType(Decimal), "PRECIO_TABLA_ITEMS", GetType(Decimal), "PRECIO_COMPRA", GetType(Decimal), "FECHA_PRECIO_COMPRA", GetType(Date),
                       "PORCENTAJE_BONIFICACION", GetType(Decimal), "IMPORTE_BONIFICACION", GetType(Decimal), "IMPORTE_BONIFICACION_NETO", GetType(Decimal), "IMPORTE_DESCUENTO", GetType(Decimal),
                       "TIPO_PORCENTAJE_IVA", GetType(Integer), "PORCENTAJE_IVA", GetType(Decimal), "PORCENTAJE_IMPUESTO_INTERNO", GetType(Decimal), "IMPUESTO_INTERNO_FIJO", GetType(Decimal),
                       "IMPUESTO_ICLYGN", GetType(Decimal), "IMPUESTO_TH", GetType(Decimal), "IMPORTE_GRAVADO", GetType(Decimal), "IMPORTE_EXENTO", GetType(Decimal),
                       "IMPORTE_NO_GRAVADO", GetType(Decimal), "IMPORTE_IVA", GetType(Decimal), "IMPORTE_IMPUESTOS_INTERNOS", GetType(Decimal), "IMPORTE_IMPUESTO_ICLYGN", GetType(Decimal),
                       "IMPORTE_IMPUESTO_TH", GetType(Decimal), "IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO", GetType(Decimal), "IMPORTE_TOTAL", GetType(Decimal), "TIPO_UNIDAD_MEDIDA", GetType(Short),
                       "UNIDAD_MEDIDA", GetType(String), "CODIGO_ACTIVIDAD", GetType(String), "CODIGO_LISTA_PRECIOS", GetType(Integer), "TIPO_ITEM_STOCK", GetType(String),
                       "NUMERO_LOTE", GetType(String), "BULTO", GetType(Boolean), "CANTIDAD_REMITIDO", GetType(Decimal), "CANTIDAD_ANULADO", GetType(Decimal),
                       "DETALLE", GetType(String), "MODIFICADO", GetType(Boolean), "CUIT", GetType(String), "FECHA", GetType(Date),
                       "IMPORTE_DEBE", GetType(Decimal), "NRO", GetType(Integer), "PTOVTA", GetType(Integer), "TIPO", GetType(Integer),
                       "TIPO_CAMBIO", GetType(Decimal), "ERRORES", GetType(String), "NOMBRE", GetType(String), "NUMERO1", GetType(Integer),
                       "NUMERO2", GetType(Integer), "NUMERO_CLIENTE", GetType(Integer), "REGISTRO", GetType(Integer))
        End Sub

        Public Function NewVENTAS_FACTURAS_IMPUESTOSRow() As VENTAS_FACTURAS_IMPUESTOSRow
            ' NewRow returns a detached row. FindByRENGLON sees it only after
            ' AddVENTAS_FACTURAS_IMPUESTOSRow, since the search walks the table's own rows.
            Return DirectCast(NewRow(), VENTAS_FACTURAS_IMPUESTOSRow)
        End Function

        Public Sub AddVENTAS_FACTURAS_IMPUESTOSRow(ByVal row As VENTAS_FACTURAS_IMPUESTOSRow)
            ' Rows.Add sets RowState to Added and throws ArgumentException if the row already
            ' belongs to a table.
            Rows.Add(row)
        End Sub

        Public Sub RemoveVENTAS_FACTURAS_IMPUESTOSRow(ByVal row As VENTAS_FACTURAS_IMPUESTOSRow)
            ' Rows.Remove takes the row out at once and leaves it Detached. DataRow.Delete would
            ' instead keep it as Deleted until AcceptChanges, so GetChanges does not report a row
            ' removed this way.
            Rows.Remove(row)
        End Sub

        ''' <summary>The live row with these key values, or Nothing.</summary>
        Public Function FindByRENGLON(ByVal renglon As Short) As VENTAS_FACTURAS_IMPUESTOSRow
            ' The search is linear: every row is visited until a match, so the cost grows with the
            ' number of tax lines.
            For Each r As VENTAS_FACTURAS_IMPUESTOSRow In Me
                ' RowState is tested first because reading a cell of a Deleted row throws
                ' DeletedRowInaccessibleException, and AndAlso stops before the read.
                ' Object.Equals on boxed values is true only for the same type and value. A cell
                ' holding Short 3 matches renglon 3, and a DBNull cell never matches. When RENGLON
                ' repeats, the first live row in enumeration order is returned.
                If r.RowState <> DataRowState.Deleted AndAlso r.RowState <> DataRowState.Detached AndAlso Object.Equals(r("RENGLON"), CObj(CType(renglon, Short))) Then Return r
            Next
            ' Reached when no live row has that RENGLON, including on an empty table. Callers must
            ' test for Nothing before using the result.
            Return Nothing
        End Function
    End Class

    ''' <summary>
    ''' Row of the taxes table. Most properties are typed as their columns, but CODIGO,
    ''' TIPO_JURISDICCION_IIBB and PORCENTAJE_IVA are Object and return the raw cell.
    ''' </summary>
    Public Class VENTAS_FACTURAS_IMPUESTOSRow
        Inherits FilaVentasTipada

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' FindByRENGLON searches by this value. Changing it moves the row to another key, and
        ''' because nothing here enforces uniqueness, two rows with the same RENGLON make the search
        ''' return only the first.
        ''' </summary>
        Public Property RENGLON As Short
            Get
                Return Valor(Of Short)("RENGLON")
            End Get
            Set(value As Short)
                Asigna("RENGLON", value)
            End Set
        End Property

        Public Property TIPO_IMPUESTO As Integer
            Get
                Return Valor(Of Integer)("TIPO_IMPUESTO")
            End Get
            Set(value As Integer)
                Asigna("TIPO_IMPUESTO", value)
            End Set
        End Property

        ''' <summary>
        ''' Returns the raw cell, so an empty cell comes back as DBNull.Value rather than Nothing.
        ''' The setter hands any Object to Asigna as is, while the column is declared String.
        ''' </summary>
        Public Property CODIGO As Object
            Get
                Return Me("CODIGO")
            End Get
            Set(value As Object)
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
        ''' Returns the raw cell of an Integer column, so callers test for DBNull.Value before
        ''' converting. CInt(DBNull.Value) throws InvalidCastException.
        ''' </summary>
        Public Property TIPO_JURISDICCION_IIBB As Object
            Get
                Return Me("TIPO_JURISDICCION_IIBB")
            End Get
            Set(value As Object)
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

        Public Property CODIGO_PERCEPCION_IIBB_MISIONES As Integer
            Get
                Return Valor(Of Integer)("CODIGO_PERCEPCION_IIBB_MISIONES")
            End Get
            Set(value As Integer)
                Asigna("CODIGO_PERCEPCION_IIBB_MISIONES", value)
            End Set
        End Property

        ''' <summary>
        ''' Setting this flag leaves the row in the table. Only RemoveVENTAS_FACTURAS_IMPUESTOSRow
        ''' or DataRow.Delete take it out of FindByRENGLON's results.
        ''' </summary>
        Public Property BORRADO As Boolean
            Get
                Return Valor(Of Boolean)("BORRADO")
            End Get
            Set(value As Boolean)
                Asigna("BORRADO", value)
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
        ''' Date is a value type and cannot be Nothing here. Use IsNull("FECHA_PRECIO_COMPRA") on
        ''' the row to tell an empty cell apart.
        ''' </summary>
        Public Property FECHA_PRECIO_COMPRA As Date
            Get
                Return Valor(Of Date)("FECHA_PRECIO_COMPRA")
            End Get
            Set(value As Date)
                Asigna("FECHA_PRECIO_COMPRA", value)
            End Set
        End Property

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

        Public Property TIPO_PORCENTAJE_IVA As Integer
            Get
                Return Valor(Of Integer)("TIPO_PORCENTAJE_IVA")
            End Get
            Set(value As Integer)
                Asigna("TIPO_PORCENTAJE_IVA", value)
            End Set
        End Property

        ''' <summary>
        ''' Object here, unlike the Decimal property of the items row. The getter returns
        ''' DBNull.Value for an empty cell, and CDec on that value throws InvalidCastException, so
        ''' check IsPORCENTAJE_IVANull or compare with DBNull.Value before converting.
        ''' </summary>
        Public Property PORCENTAJE_IVA As Object
            Get
                Return Me("PORCENTAJE_IVA")
            End Get
            Set(value As Object)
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
        ''' Written as given. No property here derives it from BASE_IMPONIBLE and ALICUOTA, so
        ''' callers keep those cells consistent.
        ''' </summary>
        Public Property IMPORTE_TOTAL As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_TOTAL")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_TOTAL", value)
            End Set
        End Property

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
        ''' CUIT, FECHA, IMPORTE_DEBE, NRO, PTOVTA, TIPO and TIPO_CAMBIO share names and types with
        ''' the items table, so cells copy between the two by name.
        ''' </summary>
        Public Property CUIT As String
            Get
                Return Valor(Of String)("CUIT")
            End Get
            Set(value As String)
                Asigna("CUIT", value)
            End Set
        End Property

        Public Property FECHA As Date
            Get
                Return Valor(Of Date)("FECHA")
            End Get
            Set(value As Date)
                Asigna("FECHA", value)
            End Set
        End Property

        Public Property IMPORTE_DEBE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_DEBE")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_DEBE", value)
            End Set
        End Property

        Public Property NRO As Integer
            Get
                Return Valor(Of Integer)("NRO")
            End Get
            Set(value As Integer)
                Asigna("NRO", value)
            End Set
        End Property

        Public Property PTOVTA As Integer
            Get
                Return Valor(Of Integer)("PTOVTA")
            End Get
            Set(value As Integer)
                Asigna("PTOVTA", value)
            End Set
        End Property

        Public Property TIPO As Integer
            Get
                Return Valor(Of Integer)("TIPO")
            End Get
            Set(value As Integer)
                Asigna("TIPO", value)
            End Set
        End Property

        Public Property TIPO_CAMBIO As Decimal
            Get
                Return Valor(Of Decimal)("TIPO_CAMBIO")
            End Get
            Set(value As Decimal)
                Asigna("TIPO_CAMBIO", value)
            End Set
        End Property

        ''' <summary>
        ''' This column exists only in this table within the set.
        ''' </summary>
        Public Property ERRORES As String
            Get
                Return Valor(Of String)("ERRORES")
            End Get
            Set(value As String)
                Asigna("ERRORES", value)
            End Set
        End Property

        Public Property NOMBRE As String
            Get
                Return Valor(Of String)("NOMBRE")
            End Get
            Set(value As String)
                Asigna("NOMBRE", value)
            End Set
        End Property

        ''' <summary>
        ''' NUMERO1 and NUMERO2 have the same names and Integer type in the associated vouchers
        ''' table.
        ''' </summary>
        Public Property NUMERO1 As Integer
            Get
                Return Valor(Of Integer)("NUMERO1")
            End Get
            Set(value As Integer)
                Asigna("NUMERO1", value)
            End Set
        End Property

        Public Property NUMERO2 As Integer
            Get
                Return Valor(Of Integer)("NUMERO2")
            End Get
            Set(value As Integer)
                Asigna("NUMERO2", value)
            End Set
        End Property

        Public Property NUMERO_CLIENTE As Integer
            Get
                Return Valor(Of Integer)("NUMERO_CLIENTE")
            End Get
            Set(value As Integer)
                Asigna("NUMERO_CLIENTE", value)
            End Set
        End Property

        ''' <summary>
        ''' An Integer cell distinct from RENGLON. FindByRENGLON does not look at it.
        ''' </summary>
        Public Property REGISTRO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO")
            End Get
            Set(value As Integer)
                Asigna("REGISTRO", value)
            End Set
        End Property

        ''' <summary>
        ''' Returns DataRow.IsNull for the Decimal column behind the Object-typed PORCENTAJE_IVA. It
        ''' is true exactly when the getter would return DBNull.Value.
        ''' </summary>
        Public Function IsPORCENTAJE_IVANull() As Boolean
            Return IsNull("PORCENTAJE_IVA")
        End Function

        Public Sub SetPORCENTAJE_IVANull()
            ' Writes DBNull.Value through the indexer rather than through Asigna. The write throws
            ' NoNullAllowedException if the column's AllowDBNull is False.
            Me("PORCENTAJE_IVA") = DBNull.Value
        End Sub
    End Class

    ''' <summary>
    ''' A table of links from this invoice's lines to lines of delivery notes, with the quantity for
    ''' each link. It has the same shape as the invoices-covered table.
    ''' </summary>
    Public Class VENTAS_FACTURAS_REMITOSDataTable
        Inherits TablaVentasTipada(Of VENTAS_FACTURAS_REMITOSRow)

        Public Sub New()
            ' Five columns. RENGLON refers to a line of this set; NUMERO_LOCAL_REMITO,
            ' REGISTRO_REMITO and RENGLON_REMITO identify the other line; CANTIDAD is the amount
            ' linked.
            MyBase.New("VENTAS_FACTURAS_REMITOS",
                       "RENGLON", GetType(Short), "NUMERO_LOCAL_REMITO", GetType(Byte), "REGISTRO_REMITO", GetType(Integer), "RENGLON_REMITO", GetType(Short),
                       "CANTIDAD", GetType(Decimal))
        End Sub

        Public Function NewVENTAS_FACTURAS_REMITOSRow() As VENTAS_FACTURAS_REMITOSRow
            ' NewRow returns a detached row; it is stored only after
            ' AddVENTAS_FACTURAS_REMITOSRow. DirectCast throws InvalidCastException on a row of
            ' another class.
            Return DirectCast(NewRow(), VENTAS_FACTURAS_REMITOSRow)
        End Function

        Public Sub AddVENTAS_FACTURAS_REMITOSRow(ByVal row As VENTAS_FACTURAS_REMITOSRow)
            ' Rows.Add sets RowState to Added and throws ArgumentException if the row already
            ' belongs to a table.
            Rows.Add(row)
        End Sub
    End Class

    ''' <summary>
    ''' Properties read with Valor(Of T) and write with Asigna, by the column names given in the
    ''' table constructor.
    ''' </summary>
    Public Class VENTAS_FACTURAS_REMITOSRow
        Inherits FilaVentasTipada

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' The same Short type as the items table's RENGLON. No relation in this set checks that
        ''' the value names an existing item line.
        ''' </summary>
        Public Property RENGLON As Short
            Get
                Return Valor(Of Short)("RENGLON")
            End Get
            Set(value As Short)
                Asigna("RENGLON", value)
            End Set
        End Property

        ''' <summary>
        ''' A Byte holds 0 to 255. Assigning 256 fails with OverflowException in the conversion to
        ''' Byte, before Asigna runs.
        ''' </summary>
        Public Property NUMERO_LOCAL_REMITO As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL_REMITO")
            End Get
            Set(value As Byte)
                Asigna("NUMERO_LOCAL_REMITO", value)
            End Set
        End Property

        ''' <summary>
        ''' Together with NUMERO_LOCAL_REMITO and RENGLON_REMITO, this identifies the linked line;
        ''' none of the three is checked here.
        ''' </summary>
        Public Property REGISTRO_REMITO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_REMITO")
            End Get
            Set(value As Integer)
                Asigna("REGISTRO_REMITO", value)
            End Set
        End Property

        Public Property RENGLON_REMITO As Short
            Get
                Return Valor(Of Short)("RENGLON_REMITO")
            End Get
            Set(value As Short)
                Asigna("RENGLON_REMITO", value)
            End Set
        End Property

        ''' <summary>
        ''' Nothing in this table limits this Decimal against the CANTIDAD of the invoice line or of
        ''' the delivery note line.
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

    ''' <summary>
    ''' A table of links from this invoice's lines to order lines. Each row also carries a full copy
    ''' of the item figures.
    ''' </summary>
    Public Class VENTAS_FACTURAS_PEDIDOSDataTable
        Inherits TablaVentasTipada(Of VENTAS_FACTURAS_PEDIDOSRow)

        Public Sub New()
            ' Four link columns, then CODIGO through BORRADO with the same names, types and order
            ' as in the items table. The items columns from ALICUOTA on are not included.
            MyBase.New("VENTAS_FACTURAS_PEDIDOS",
                       "RENGLON", GetType(Short), "NUMERO_LOCAL_PEDIDO", GetType(Byte), "REGISTRO_PEDIDO", GetType(Integer), "RENGLON_PEDIDO", GetType(Short),
                       "CODIGO", GetType(String), "DESCRIPCION", GetType(String), "CANTIDAD", GetType(Decimal), "PRECIO", GetType(Decimal),
                       "PRECIO_NETO", GetType(Decimal), "PRECIO_TABLA_ITEMS", GetType(Decimal), "PRECIO_COMPRA", GetType(Decimal), "FECHA_PRECIO_COMPRA", GetType(Date),
                       "PORCENTAJE_BONIFICACION", GetType(Decimal), "IMPORTE_BONIFICACION", GetType(Decimal), "IMPORTE_BONIFICACION_NETO", GetType(Decimal), "IMPORTE_DESCUENTO", GetType(Decimal),
                       "TIPO_PORCENTAJE_IVA", GetType(Integer), "PORCENTAJE_IVA", GetType(Decimal), "PORCENTAJE_IMPUESTO_INTERNO", GetType(Decimal), "IMPUESTO_INTERNO_FIJO", GetType(Decimal),
                       "IMPUESTO_ICLYGN", GetType(Decimal), "IMPUESTO_TH", GetType(Decimal), "IMPORTE_GRAVADO", GetType(Decimal), "IMPORTE_EXENTO", GetType(Decimal),
                       "IMPORTE_NO_GRAVADO", GetType(Decimal), "IMPORTE_IVA", GetType(Decimal), "IMPORTE_IMPUESTOS_INTERNOS", GetType(Decimal), "IMPORTE_IMPUESTO_ICLYGN", GetType(Decimal),
                       "IMPORTE_IMPUESTO_TH", GetType(Decimal), "IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO", GetType(Decimal), "IMPORTE_TOTAL", GetType(Decimal), "TIPO_UNIDAD_MEDIDA", GetType(Short),
                       "UNIDAD_MEDIDA", GetType(String), "CODIGO_ACTIVIDAD", GetType(String), "CODIGO_LISTA_PRECIOS", GetType(Integer), "TIPO_ITEM_STOCK", GetType(String),
                       "NUMERO_LOTE", GetType(String), "BULTO", GetType(Boolean), "CANTIDAD_REMITIDO", GetType(Decimal), "CANTIDAD_ANULADO", GetType(Decimal),
                       "DETALLE", GetType(String), "MODIFICADO", GetType(Boolean), "BORRADO", GetType(Boolean))
        End Sub

        Public Function NewVENTAS_FACTURAS_PEDIDOSRow() As VENTAS_FACTURAS_PEDIDOSRow
            ' NewRow returns a detached row, stored only after AddVENTAS_FACTURAS_PEDIDOSRow.
            ' DirectCast throws InvalidCastException on a row of another class.
            Return DirectCast(NewRow(), VENTAS_FACTURAS_PEDIDOSRow)
        End Function

        Public Sub AddVENTAS_FACTURAS_PEDIDOSRow(ByVal row As VENTAS_FACTURAS_PEDIDOSRow)
            ' Rows.Add sets RowState to Added and throws ArgumentException if the row already
            ' belongs to a table.
            Rows.Add(row)
        End Sub
    End Class

    ''' <summary>
    ''' Row of the orders table. Its item properties match those of VENTAS_FACTURAS_ITEMSRow by name
    ''' and type, so values can be copied between the two property by property.
    ''' </summary>
    Public Class VENTAS_FACTURAS_PEDIDOSRow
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

        ''' <summary>
        ''' A Byte holds 0 to 255. Assigning 256 fails with OverflowException in the conversion to
        ''' Byte.
        ''' </summary>
        Public Property NUMERO_LOCAL_PEDIDO As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL_PEDIDO")
            End Get
            Set(value As Byte)
                Asigna("NUMERO_LOCAL_PEDIDO", value)
            End Set
        End Property

        Public Property REGISTRO_PEDIDO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_PEDIDO")
            End Get
            Set(value As Integer)
                Asigna("REGISTRO_PEDIDO", value)
            End Set
        End Property

        ''' <summary>
        ''' A Short holds -32768 to 32767. It names a line of the order and is kept apart from this
        ''' set's own RENGLON.
        ''' </summary>
        Public Property RENGLON_PEDIDO As Short
            Get
                Return Valor(Of Short)("RENGLON_PEDIDO")
            End Get
            Set(value As Short)
                Asigna("RENGLON_PEDIDO", value)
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
        ''' Date cannot be Nothing. Use IsNull("FECHA_PRECIO_COMPRA") on the row to detect an empty
        ''' cell.
        ''' </summary>
        Public Property FECHA_PRECIO_COMPRA As Date
            Get
                Return Valor(Of Date)("FECHA_PRECIO_COMPRA")
            End Get
            Set(value As Date)
                Asigna("FECHA_PRECIO_COMPRA", value)
            End Set
        End Property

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

        Public Property TIPO_PORCENTAJE_IVA As Integer
            Get
                Return Valor(Of Integer)("TIPO_PORCENTAJE_IVA")
            End Get
            Set(value As Integer)
                Asigna("TIPO_PORCENTAJE_IVA", value)
            End Set
        End Property

        ''' <summary>
        ''' A Decimal with no null helpers in this class. Use IsNull("PORCENTAJE_IVA") on the row
        ''' when the cell may hold DBNull.
        ''' </summary>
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

        Public Property IMPORTE_TOTAL As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_TOTAL")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_TOTAL", value)
            End Set
        End Property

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
        ''' Boolean cannot show an empty cell. IsNull("BULTO") tells DBNull apart from False.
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

        ''' <summary>
        ''' CANTIDAD_REMITIDO and CANTIDAD_ANULADO sit beside CANTIDAD with no check between them in
        ''' this class.
        ''' </summary>
        Public Property CANTIDAD_ANULADO As Decimal
            Get
                Return Valor(Of Decimal)("CANTIDAD_ANULADO")
            End Get
            Set(value As Decimal)
                Asigna("CANTIDAD_ANULADO", value)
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

        Public Property MODIFICADO As Boolean
            Get
                Return Valor(Of Boolean)("MODIFICADO")
            End Get
            Set(value As Boolean)
                Asigna("MODIFICADO", value)
            End Set
        End Property

        ''' <summary>
        ''' Setting this flag changes only the cell, while DataRow.Delete would mark the row
        ''' Deleted.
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

    ''' <summary>
    ''' A table of links from this invoice's lines to lines of other invoices. It has the same
    ''' five-column shape as the delivery-notes table, with a _FACTURA suffix.
    ''' </summary>
    Public Class VENTAS_FACTURAS_FACTURASDataTable
        Inherits TablaVentasTipada(Of VENTAS_FACTURAS_FACTURASRow)

        Public Sub New()
            ' RENGLON is this set's line. NUMERO_LOCAL_FACTURA (Byte), REGISTRO_FACTURA (Integer)
            ' and RENGLON_FACTURA (Short) identify the other line, and CANTIDAD is the amount
            ' linked.
            MyBase.New("VENTAS_FACTURAS_FACTURAS",
                       "RENGLON", GetType(Short), "NUMERO_LOCAL_FACTURA", GetType(Byte), "REGISTRO_FACTURA", GetType(Integer), "RENGLON_FACTURA", GetType(Short),
                       "CANTIDAD", GetType(Decimal))
        End Sub

        Public Function NewVENTAS_FACTURAS_FACTURASRow() As VENTAS_FACTURAS_FACTURASRow
            ' NewRow returns a detached row, stored only after AddVENTAS_FACTURAS_FACTURASRow.
            ' DirectCast throws InvalidCastException on a row of another class.
            Return DirectCast(NewRow(), VENTAS_FACTURAS_FACTURASRow)
        End Function

        Public Sub AddVENTAS_FACTURAS_FACTURASRow(ByVal row As VENTAS_FACTURAS_FACTURASRow)
            ' Rows.Add sets RowState to Added and throws ArgumentException if the row already
            ' belongs to a table.
            Rows.Add(row)
        End Sub
    End Class

    ''' <summary>
    ''' Properties read with Valor(Of T) and write with Asigna, by the column names given in the
    ''' table constructor.
    ''' </summary>
    Public Class VENTAS_FACTURAS_FACTURASRow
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

        ''' <summary>
        ''' A Byte holds 0 to 255. Assigning 256 fails with OverflowException in the conversion,
        ''' before Asigna runs.
        ''' </summary>
        Public Property NUMERO_LOCAL_FACTURA As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL_FACTURA")
            End Get
            Set(value As Byte)
                Asigna("NUMERO_LOCAL_FACTURA", value)
            End Set
        End Property

        ''' <summary>
        ''' Together with NUMERO_LOCAL_FACTURA and RENGLON_FACTURA, this identifies the linked line;
        ''' nothing here checks that the line exists.
        ''' </summary>
        Public Property REGISTRO_FACTURA As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_FACTURA")
            End Get
            Set(value As Integer)
                Asigna("REGISTRO_FACTURA", value)
            End Set
        End Property

        ''' <summary>
        ''' A Short holds -32768 to 32767. It names a line of the other invoice, separate from this
        ''' set's RENGLON.
        ''' </summary>
        Public Property RENGLON_FACTURA As Short
            Get
                Return Valor(Of Short)("RENGLON_FACTURA")
            End Get
            Set(value As Short)
                Asigna("RENGLON_FACTURA", value)
            End Set
        End Property

        ''' <summary>
        ''' Nothing in this table limits this Decimal against the quantities of either linked line.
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

    ''' <summary>
    ''' The associated vouchers table. It mixes the identifying columns TIPO, NUMERO1, NUMERO2,
    ''' FECHA, CUIT and IMPORTE with a subset of the item and tax figures.
    ''' </summary>
    Public Class VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSDataTable
        Inherits TablaVentasTipada(Of VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow)

        Public Sub New()
            ' Twenty-five name/type pairs. Each has the same name and type as a column of the
            ' items or taxes table, so cells can be copied from those tables by name.
            ' BASE_IMPONIBLE is last in this list.
            MyBase.New("VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS",
                       "RENGLON", GetType(Short), "TIPO", GetType(Integer), "NUMERO1", GetType(Integer), "NUMERO2", GetType(Integer),
                       "FECHA", GetType(Date), "CUIT", GetType(String), "IMPORTE", GetType(Decimal), "BORRADO", GetType(Boolean),
                       "CODIGO", GetType(String), "DESCRIPCION", GetType(String), "CANTIDAD", GetType(Decimal), "PRECIO", GetType(Decimal),
                       "PRECIO_NETO", GetType(Decimal), "IMPORTE_BONIFICACION", GetType(Decimal), "IMPORTE_TOTAL", GetType(Decimal), "IMPUESTO_ICLYGN", GetType(Decimal),
                       "IMPUESTO_INTERNO_FIJO", GetType(Decimal), "IMPUESTO_TH", GetType(Decimal), "PORCENTAJE_IMPUESTO_INTERNO", GetType(Decimal), "PORCENTAJE_IVA", GetType(Decimal),
                       "TIPO_IMPUESTO", GetType(Integer), "TIPO_ITEM_STOCK", GetType(String), "TIPO_PORCENTAJE_IVA", GetType(Integer), "UNIDAD_MEDIDA", GetType(String),
                       "BASE_IMPONIBLE", GetType(Decimal))
        End Sub

        Public Function NewVENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow() As VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow
            ' NewRow returns a detached row, stored only after
            ' AddVENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow. DirectCast throws InvalidCastException
            ' on a row of another class.
            Return DirectCast(NewRow(), VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow)
        End Function

        Public Sub AddVENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow(ByVal row As VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow)
            ' Rows.Add sets RowState to Added and throws ArgumentException if the row already
            ' belongs to a table.
            Rows.Add(row)
        End Sub
    End Class

    ''' <summary>
    ''' Properties read with Valor(Of T) and write with Asigna, by the column names given in the
    ''' table constructor. Each property's type matches its column.
    ''' </summary>
    Public Class VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow
        Inherits FilaVentasTipada

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' A Short from -32768 to 32767. This table has no search by it, so finding a row means
        ''' walking Rows.
        ''' </summary>
        Public Property RENGLON As Short
            Get
                Return Valor(Of Short)("RENGLON")
            End Get
            Set(value As Short)
                Asigna("RENGLON", value)
            End Set
        End Property

        ''' <summary>
        ''' TIPO, NUMERO1 and NUMERO2 are Integer, as in the taxes table. No check here makes the
        ''' combination unique.
        ''' </summary>
        Public Property TIPO As Integer
            Get
                Return Valor(Of Integer)("TIPO")
            End Get
            Set(value As Integer)
                Asigna("TIPO", value)
            End Set
        End Property

        Public Property NUMERO1 As Integer
            Get
                Return Valor(Of Integer)("NUMERO1")
            End Get
            Set(value As Integer)
                Asigna("NUMERO1", value)
            End Set
        End Property

        Public Property NUMERO2 As Integer
            Get
                Return Valor(Of Integer)("NUMERO2")
            End Get
            Set(value As Integer)
                Asigna("NUMERO2", value)
            End Set
        End Property

        ''' <summary>
        ''' Date cannot be Nothing. Use IsNull("FECHA") on the row to detect an empty cell.
        ''' </summary>
        Public Property FECHA As Date
            Get
                Return Valor(Of Date)("FECHA")
            End Get
            Set(value As Date)
                Asigna("FECHA", value)
            End Set
        End Property

        Public Property CUIT As String
            Get
                Return Valor(Of String)("CUIT")
            End Get
            Set(value As String)
                Asigna("CUIT", value)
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
        ''' Setting this flag leaves the row in Rows, unlike DataRow.Delete, which marks it Deleted.
        ''' </summary>
        Public Property BORRADO As Boolean
            Get
                Return Valor(Of Boolean)("BORRADO")
            End Get
            Set(value As Boolean)
                Asigna("BORRADO", value)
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

        Public Property PRECIO_NETO As Decimal
            Get
                Return Valor(Of Decimal)("PRECIO_NETO")
            End Get
            Set(value As Decimal)
                Asigna("PRECIO_NETO", value)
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

        Public Property IMPORTE_TOTAL As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_TOTAL")
            End Get
            Set(value As Decimal)
                Asigna("IMPORTE_TOTAL", value)
            End Set
        End Property

        Public Property IMPUESTO_ICLYGN As Decimal
            Get
                Return Valor(Of Decimal)("IMPUESTO_ICLYGN")
            End Get
            Set(value As Decimal)
                Asigna("IMPUESTO_ICLYGN", value)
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

        Public Property IMPUESTO_TH As Decimal
            Get
                Return Valor(Of Decimal)("IMPUESTO_TH")
            End Get
            Set(value As Decimal)
                Asigna("IMPUESTO_TH", value)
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

        ''' <summary>
        ''' A Decimal here with no null helpers. IsNull("PORCENTAJE_IVA") on the row detects an
        ''' empty cell.
        ''' </summary>
        Public Property PORCENTAJE_IVA As Decimal
            Get
                Return Valor(Of Decimal)("PORCENTAJE_IVA")
            End Get
            Set(value As Decimal)
                Asigna("PORCENTAJE_IVA", value)
            End Set
        End Property

        Public Property TIPO_IMPUESTO As Integer
            Get
                Return Valor(Of Integer)("TIPO_IMPUESTO")
            End Get
            Set(value As Integer)
                Asigna("TIPO_IMPUESTO", value)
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

        Public Property TIPO_PORCENTAJE_IVA As Integer
            Get
                Return Valor(Of Integer)("TIPO_PORCENTAJE_IVA")
            End Get
            Set(value As Integer)
                Asigna("TIPO_PORCENTAJE_IVA", value)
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

        ''' <summary>
        ''' Written as given. No property of this row derives it from IMPORTE or the rate columns.
        ''' </summary>
        Public Property BASE_IMPONIBLE As Decimal
            Get
                Return Valor(Of Decimal)("BASE_IMPONIBLE")
            End Get
            Set(value As Decimal)
                Asigna("BASE_IMPONIBLE", value)
            End Set
        End Property
    End Class
End Class
