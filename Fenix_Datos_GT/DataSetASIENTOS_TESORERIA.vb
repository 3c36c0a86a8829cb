''' <summary>
''' Typed DataSet DataSetASIENTOS_TESORERIA: the tables, columns and members that the program's callers use, in
''' plain form (DataSet / DataTable / DataRow with typed properties).
''' </summary>
Public Class DataSetASIENTOS_TESORERIA
    Inherits DataSet

    ''' <summary>
    ''' The sixteen table objects are created with the set and kept for its whole life. The
    ''' constructor adds these same objects to Tables, so a table property and the matching entry of
    ''' Tables reach one shared instance.
    ''' </summary>
    Private ReadOnly _ASIENTOS_TESORERIA_CHEQUES_PROPIOS As New ASIENTOS_TESORERIA_CHEQUES_PROPIOSDataTable
    Private ReadOnly _ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS As New ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOSDataTable
    Private ReadOnly _ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS As New ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSDataTable
    Private ReadOnly _ASIENTOS_TESORERIA_CHEQUES_TERCEROS As New ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable
    Private ReadOnly _ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS As New ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSDataTable
    Private ReadOnly _ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS As New ASIENTOS_TESORERIA_DEPOSITOS_EGRESOSDataTable
    Private ReadOnly _ASIENTOS_TESORERIA_IMPUTACIONES As New ASIENTOS_TESORERIA_IMPUTACIONESDataTable
    Private ReadOnly _ASIENTOS_TESORERIA_RETENCION_IVA As New ASIENTOS_TESORERIA_RETENCION_IVADataTable
    Private ReadOnly _ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB As New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBDataTable
    Private ReadOnly _ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS As New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSDataTable
    Private ReadOnly _ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB As New ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBBDataTable
    Private ReadOnly _ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVA As New ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVADataTable
    Private ReadOnly _ASIENTOS_TESORERIA_TARJETAS_CREDITO As New ASIENTOS_TESORERIA_TARJETAS_CREDITODataTable
    Private ReadOnly _ASIENTOS_TESORERIA_TARJETAS_DEBITO As New ASIENTOS_TESORERIA_TARJETAS_DEBITODataTable
    Private ReadOnly _ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS As New ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOSDataTable
    Private ReadOnly _ASIENTOS_TESORERIA_VALES_COMPRA As New ASIENTOS_TESORERIA_VALES_COMPRADataTable

    Public Sub New()
        ' The name passed here becomes DataSetName for every instance, clones included, because
        ' Clone also goes through this constructor.
        MyBase.New("DataSetASIENTOS_TESORERIA")
        ' Each table is added once. A DataTable can belong to only one DataSet, and a second table
        ' with a name already in Tables would raise DuplicateNameException, so the sixteen table
        ' names must stay distinct.
        Tables.Add(_ASIENTOS_TESORERIA_CHEQUES_PROPIOS)
        Tables.Add(_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS)
        Tables.Add(_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS)
        Tables.Add(_ASIENTOS_TESORERIA_CHEQUES_TERCEROS)
        Tables.Add(_ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS)
        Tables.Add(_ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS)
        Tables.Add(_ASIENTOS_TESORERIA_IMPUTACIONES)
        Tables.Add(_ASIENTOS_TESORERIA_RETENCION_IVA)
        Tables.Add(_ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB)
        Tables.Add(_ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS)
        Tables.Add(_ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB)
        Tables.Add(_ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVA)
        Tables.Add(_ASIENTOS_TESORERIA_TARJETAS_CREDITO)
        Tables.Add(_ASIENTOS_TESORERIA_TARJETAS_DEBITO)
        Tables.Add(_ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS)
        ' After the last Add the set holds the sixteen tables in the order of these calls, and
        ' Tables(index) follows that order. A table that is not added here is left out of Copy,
        ' GetChanges and Merge.
        Tables.Add(_ASIENTOS_TESORERIA_VALES_COMPRA)
    End Sub

    ''' <summary>A new, empty set: its typed tables are the ones its properties return (DataSet.Clone would replace them), so Copy keeps the rows where the properties read them.</summary>
    Public Overrides Function Clone() As DataSet
        ' Because the tables come only from the constructor, a new typed table must be added
        ' there. Without that, Copy would produce a set without it even though the property on the
        ' original set returns one.
        Return New DataSetASIENTOS_TESORERIA()
    End Function

    ''' <summary>
    ''' Each table property returns the field filled at construction. It never returns Nothing and
    ''' never builds a new table, so callers may keep the reference for the life of the set.
    ''' </summary>
    Public ReadOnly Property ASIENTOS_TESORERIA_CHEQUES_PROPIOS As ASIENTOS_TESORERIA_CHEQUES_PROPIOSDataTable
        Get
            Return _ASIENTOS_TESORERIA_CHEQUES_PROPIOS
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS As ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOSDataTable
        Get
            Return _ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS As ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSDataTable
        Get
            Return _ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_CHEQUES_TERCEROS As ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable
        Get
            Return _ASIENTOS_TESORERIA_CHEQUES_TERCEROS
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS As ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSDataTable
        Get
            Return _ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS As ASIENTOS_TESORERIA_DEPOSITOS_EGRESOSDataTable
        Get
            Return _ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS
        End Get
    End Property

    ''' <summary>
    ''' The imputation table is the only one here keyed by a single column (RENGLON). Other tables
    ''' refer to its lines through their RENGLON_IMPUTACION column, but no DataRelation links them,
    ''' so nothing checks that the referenced line exists.
    ''' </summary>
    Public ReadOnly Property ASIENTOS_TESORERIA_IMPUTACIONES As ASIENTOS_TESORERIA_IMPUTACIONESDataTable
        Get
            Return _ASIENTOS_TESORERIA_IMPUTACIONES
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_RETENCION_IVA As ASIENTOS_TESORERIA_RETENCION_IVADataTable
        Get
            Return _ASIENTOS_TESORERIA_RETENCION_IVA
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBDataTable
        Get
            Return _ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSDataTable
        Get
            Return _ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB As ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBBDataTable
        Get
            Return _ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVA As ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVADataTable
        Get
            Return _ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVA
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_TARJETAS_CREDITO As ASIENTOS_TESORERIA_TARJETAS_CREDITODataTable
        Get
            Return _ASIENTOS_TESORERIA_TARJETAS_CREDITO
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_TARJETAS_DEBITO As ASIENTOS_TESORERIA_TARJETAS_DEBITODataTable
        Get
            Return _ASIENTOS_TESORERIA_TARJETAS_DEBITO
        End Get
    End Property

    Public ReadOnly Property ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS As ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOSDataTable
        Get
            Return _ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS
        End Get
    End Property

    ''' <summary>
    ''' Like the other fifteen, this property exposes the concrete table type, which gives callers
    ''' the typed New…Row, Add…Row and Remove…Row methods without casting.
    ''' </summary>
    Public ReadOnly Property ASIENTOS_TESORERIA_VALES_COMPRA As ASIENTOS_TESORERIA_VALES_COMPRADataTable
        Get
            Return _ASIENTOS_TESORERIA_VALES_COMPRA
        End Get
    End Property

    ''' <summary>
    ''' Base of the typed tables of the treasury DataSets: columns by name and type, an optional
    ''' primary key, rows of type TRow, For Each over the rows, Count and Item(index).
    ''' </summary>
    Public MustInherit Class TablaTipada(Of TRow As DataRow)
        Inherits DataTable
        Implements IEnumerable

        ''' <summary>
        ''' Columns are built from two parallel arrays: columnas(i) gets type tipos(i). The optional
        ''' clave names the key columns and is left Nothing by tables that have no primary key.
        ''' </summary>
        Protected Sub New(ByVal nombre As String, ByVal columnas As String(), ByVal tipos As Type(), Optional ByVal clave As String() = Nothing)
            MyBase.New(nombre)
            ' Worked example: for the imputation table, i = 3 adds RENGLON as Short and i = 15
            ' adds ESTADO_CONCILIACION as Byte. If tipos had fewer entries than columnas, tipos(i)
            ' would throw IndexOutOfRangeException partway through.
            For i As Integer = 0 To columnas.Length - 1
                ' Columns.Add throws DuplicateNameException if a name repeats. New columns have
                ' DBNull as their default value, so every column of a freshly made row reads as
                ' DBNull until it is assigned.
                Columns.Add(columnas(i), tipos(i))
            Next
            ' Setting PrimaryKey makes the key columns unique and disallows DBNull in them, so
            ' Rows.Add refuses a repeated or null key. The array keeps the order of clave, which
            ' is the order Rows.Find expects its values in.
            If clave IsNot Nothing Then PrimaryKey = clave.Select(Function(c) Columns(c)).ToArray()
        End Sub

        ''' <summary>
        ''' Count reads Rows.Count at call time. A row marked Deleted but not yet accepted is still
        ''' in Rows and so is still counted, while rows taken out with Remove are not.
        ''' </summary>
        Public ReadOnly Property Count As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Item returns the row at a position in Rows as TRow. The index must lie from 0 to Count -
        ''' 1; outside that range the Rows indexer throws IndexOutOfRangeException.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As TRow
            Get
                ' The cast cannot fail for rows of this table because NewRowFromBuilder builds
                ' every one of them as a TRow.
                Return CType(Rows(index), TRow)
            End Get
        End Property

        ''' <summary>
        ''' For Each over a table walks Rows in their current order and yields items typed as
        ''' Object, so a loop variable declared as the row class casts each one. Adding or removing
        ''' rows inside such a loop invalidates the enumerator.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' This tells the DataTable which class its rows have, so arrays of rows that the table
        ''' creates itself, such as the result of Select, are typed as TRow.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(TRow)
        End Function

        ''' <summary>
        ''' The DataTable calls this each time it makes a row, through NewRow or while loading data.
        ''' Nothing else constructs rows of these tables.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' The row constructors are Protected Friend, so Activator needs the NonPublic flag to
            ' reach them. The builder is passed as the only argument; a row class without a
            ' constructor taking a DataRowBuilder would make this throw MissingMethodException.
            Return CType(Activator.CreateInstance(GetType(TRow), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic, Nothing, New Object() {builder}, Nothing), TRow)
        End Function

        ' Copy/Clone build the table through this; the columns come from the constructor.
        Protected Overrides Function CreateInstance() As DataTable
            ' Activator.CreateInstance(Type) needs a public parameterless constructor. Each
            ' concrete table here has one, and a new table class without one would make Copy and
            ' Clone throw MissingMethodException.
            Return CType(Activator.CreateInstance(Me.GetType()), DataTable)
        End Function
    End Class

    ''' <summary>
    ''' Base of the typed rows: a column read as DBNull throws StrongTypingException, as a typed
    ''' DataSet does; IsXNull tells before reading.
    ''' </summary>
    Public MustInherit Class FilaTipada
        Inherits DataRow

        ''' <summary>
        ''' Rows are built only by the table, through NewRowFromBuilder, which passes the builder
        ''' that ties the row to its table's columns.
        ''' </summary>
        Protected Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' Valor is the single read path of the typed properties. It fetches the column by name,
        ''' and a name that is not in the table makes the DataRow indexer throw ArgumentException.
        ''' </summary>
        Protected Function Valor(Of T)(ByVal columna As String) As T
            Dim v As Object = Me(columna)
            ' Worked example: in a new row of ASIENTOS_TESORERIA_CHEQUES_PROPIOS, IMPORTE is
            ' DBNull, so reading IMPORTE throws with "The value for column 'IMPORTE' in table
            ' 'ASIENTOS_TESORERIA_CHEQUES_PROPIOS' is DBNull." String columns throw the same way,
            ' so no getter built on Valor returns Nothing.
            If v Is DBNull.Value Then Throw New StrongTypingException("The value for column '" & columna & "' in table '" & Table.TableName & "' is DBNull.")
            ' Each property asks for the same type its column was created with in the table
            ' constructors, so this conversion only unboxes the stored value.
            Return CType(v, T)
        End Function
    End Class

    ''' <summary>
    ''' Table of own cheques with 23 columns and no primary key. Rows.Add accepts two rows for the
    ''' same cheque, and the table offers no Find method.
    ''' </summary>
    Public Class ASIENTOS_TESORERIA_CHEQUES_PROPIOSDataTable
        Inherits TablaTipada(Of ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow)

        Public Sub New()
            ' Worked column layout: position 0 is REGISTRO_CUIT (Integer), 1 NUMERO_LOCAL (Byte),
            ' 6 FECHA_COBRO (Date), 7 IMPORTE (Decimal), 20 HABILITADO_PARA_PAGO (Boolean), and
            ' the last two are NUMERO_LOCAL_CHEQUE (Byte) and REGISTRO_INTERNO_CHEQUE (Integer).
            MyBase.New("ASIENTOS_TESORERIA_CHEQUES_PROPIOS", {"REGISTRO_CUIT", "NUMERO_LOCAL", "REGISTRO", "BANCO", "NUMERO_CHEQUE", "FECHA_EMISION", "FECHA_COBRO", "IMPORTE", "RENGLON_IMPUTACION", "REGISTRO_INTERNO", "NOMBRE", "CODIGO_BANCO", "CODIGO_SUCURSAL", "NUMERO_CUENTA", "TIPO_CLAUSULA", "TIPO_ENTREGA", "DEPOSITO_CODIGO_BANCO", "DEPOSITO_CODIGO_SUCURSAL", "DEPOSITO_NOMBRE_BANCO", "DEPOSITO_NUMERO_CUENTA", "HABILITADO_PARA_PAGO", "NUMERO_LOCAL_CHEQUE", "REGISTRO_INTERNO_CHEQUE"}, {GetType(Integer), GetType(Byte), GetType(Integer), GetType(String), GetType(String), GetType(Date), GetType(Date), GetType(Decimal), GetType(Short), GetType(Integer), GetType(String), GetType(String), GetType(String), GetType(String), GetType(Byte), GetType(Byte), GetType(String), GetType(String), GetType(String), GetType(String), GetType(Boolean), GetType(Byte), GetType(Integer)})
        End Sub

        ''' <summary>
        ''' Each …Column property looks its column up by name on every call. The indexer would
        ''' return Nothing only for a name that is not in the table, and the constructor above
        ''' creates every name used here.
        ''' </summary>
        Public ReadOnly Property REGISTRO_CUITColumn As DataColumn
            Get
                Return Columns("REGISTRO_CUIT")
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn As DataColumn
            Get
                Return Columns("NUMERO_LOCAL")
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn As DataColumn
            Get
                Return Columns("REGISTRO")
            End Get
        End Property

        Public ReadOnly Property NUMERO_CHEQUEColumn As DataColumn
            Get
                Return Columns("NUMERO_CHEQUE")
            End Get
        End Property

        ''' <summary>
        ''' IMPORTEColumn gives the DataColumn object itself, for example for Compute or a DataView
        ''' sort, while the row property IMPORTE gives a single row's value.
        ''' </summary>
        Public ReadOnly Property IMPORTEColumn As DataColumn
            Get
                Return Columns("IMPORTE")
            End Get
        End Property

        Public ReadOnly Property RENGLON_IMPUTACIONColumn As DataColumn
            Get
                Return Columns("RENGLON_IMPUTACION")
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn As DataColumn
            Get
                Return Columns("NOMBRE")
            End Get
        End Property

        Public ReadOnly Property CODIGO_BANCOColumn As DataColumn
            Get
                Return Columns("CODIGO_BANCO")
            End Get
        End Property

        Public ReadOnly Property CODIGO_SUCURSALColumn As DataColumn
            Get
                Return Columns("CODIGO_SUCURSAL")
            End Get
        End Property

        Public ReadOnly Property NUMERO_CUENTAColumn As DataColumn
            Get
                Return Columns("NUMERO_CUENTA")
            End Get
        End Property

        ''' <summary>
        ''' NewRow returns a detached row with all 23 columns DBNull. It is not counted or
        ''' enumerated until AddASIENTOS_TESORERIA_CHEQUES_PROPIOSRow puts it in Rows.
        ''' </summary>
        Public Function NewASIENTOS_TESORERIA_CHEQUES_PROPIOSRow() As ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow
            Return CType(NewRow(), ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow)
        End Function

        ''' <summary>
        ''' Rows.Add sets RowState to Added. A row that already belongs to a table raises
        ''' ArgumentException, so the same row object cannot be added twice.
        ''' </summary>
        Public Sub AddASIENTOS_TESORERIA_CHEQUES_PROPIOSRow(ByVal row As ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Rows.Remove takes the row out at once instead of marking it Deleted, so GetChanges and a
        ''' later update will not see it as a deletion. Its values can no longer be read through the
        ''' table.
        ''' </summary>
        Public Sub RemoveASIENTOS_TESORERIA_CHEQUES_PROPIOSRow(ByVal row As ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow)
            Rows.Remove(row)
        End Sub

    End Class

    Public Class ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow
        Inherits FilaTipada

        ''' <summary>
        ''' TablaTipada.NewRowFromBuilder reaches this constructor by reflection. Protected Friend
        ''' keeps other code from building a row without a table.
        ''' </summary>
        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' The setter stores the Integer directly in the column. The getter goes through Valor, so
        ''' it throws until a value has been stored.
        ''' </summary>
        Public Property REGISTRO_CUIT As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_CUIT")
            End Get
            Set(value As Integer)
                Me("REGISTRO_CUIT") = value
            End Set
        End Property
        ''' <summary>
        ''' NUMERO_LOCAL is a Byte column holding 0 to 255. A caller working with Integer must
        ''' convert before assigning, and a value above 255 fails in that conversion, not here.
        ''' </summary>
        Public Property NUMERO_LOCAL As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL")
            End Get
            Set(value As Byte)
                Me("NUMERO_LOCAL") = value
            End Set
        End Property
        Public Property REGISTRO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO")
            End Get
            Set(value As Integer)
                Me("REGISTRO") = value
            End Set
        End Property
        Public Property BANCO As String
            Get
                Return Valor(Of String)("BANCO")
            End Get
            Set(value As String)
                Me("BANCO") = value
            End Set
        End Property
        ''' <summary>
        ''' NUMERO_CHEQUE is text, not a number, so leading zeros are kept and two cheque numbers
        ''' compare as strings.
        ''' </summary>
        Public Property NUMERO_CHEQUE As String
            Get
                Return Valor(Of String)("NUMERO_CHEQUE")
            End Get
            Set(value As String)
                Me("NUMERO_CHEQUE") = value
            End Set
        End Property
        ''' <summary>
        ''' FECHA_EMISION is read through Valor and throws on DBNull. Unlike FECHA_COBRO below, this
        ''' table treats it as always present.
        ''' </summary>
        Public Property FECHA_EMISION As Date
            Get
                Return Valor(Of Date)("FECHA_EMISION")
            End Get
            Set(value As Date)
                Me("FECHA_EMISION") = value
            End Set
        End Property
        ''' <summary>
        ''' FECHA_COBRO is exposed as Object, not Date. The getter returns the stored value
        ''' unchanged, DBNull.Value included, without throwing; the setter accepts DBNull.Value to
        ''' clear the date, and any other value must be one the Date column can take.
        ''' </summary>
        Public Property FECHA_COBRO As Object
            Get
                Return Me("FECHA_COBRO")
            End Get
            Set(value As Object)
                Me("FECHA_COBRO") = value
            End Set
        End Property
        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE") = value
            End Set
        End Property
        ''' <summary>
        ''' Reading IMPORTE on a DBNull row throws, so callers test this first. IsNull goes by
        ''' column name, like the getter.
        ''' </summary>
        Public Function IsIMPORTENull() As Boolean
            Return IsNull("IMPORTE")
        End Function
        Public Property RENGLON_IMPUTACION As Short
            Get
                Return Valor(Of Short)("RENGLON_IMPUTACION")
            End Get
            Set(value As Short)
                Me("RENGLON_IMPUTACION") = value
            End Set
        End Property
        ''' <summary>
        ''' REGISTRO_INTERNO has an IsREGISTRO_INTERNONull check but no setter to DBNull. Once
        ''' assigned, it can be cleared only by writing DBNull.Value through the row indexer.
        ''' </summary>
        Public Property REGISTRO_INTERNO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_INTERNO")
            End Get
            Set(value As Integer)
                Me("REGISTRO_INTERNO") = value
            End Set
        End Property
        Public Function IsREGISTRO_INTERNONull() As Boolean
            Return IsNull("REGISTRO_INTERNO")
        End Function
        Public Property NOMBRE As String
            Get
                Return Valor(Of String)("NOMBRE")
            End Get
            Set(value As String)
                Me("NOMBRE") = value
            End Set
        End Property
        ''' <summary>
        ''' NOMBRE is one of the few columns with both a null test and a way to clear it, so it is
        ''' expected to be absent on some rows.
        ''' </summary>
        Public Function IsNOMBRENull() As Boolean
            Return IsNull("NOMBRE")
        End Function
        ''' <summary>
        ''' After this call IsNOMBRENull returns True, and reading NOMBRE throws
        ''' StrongTypingException until a new name is assigned.
        ''' </summary>
        Public Sub SetNOMBRENull()
            Me("NOMBRE") = DBNull.Value
        End Sub
        Public Property CODIGO_BANCO As String
            Get
                Return Valor(Of String)("CODIGO_BANCO")
            End Get
            Set(value As String)
                Me("CODIGO_BANCO") = value
            End Set
        End Property
        Public Property CODIGO_SUCURSAL As String
            Get
                Return Valor(Of String)("CODIGO_SUCURSAL")
            End Get
            Set(value As String)
                Me("CODIGO_SUCURSAL") = value
            End Set
        End Property
        Public Property NUMERO_CUENTA As String
            Get
                Return Valor(Of String)("NUMERO_CUENTA")
            End Get
            Set(value As String)
                Me("NUMERO_CUENTA") = value
            End Set
        End Property
        ''' <summary>
        ''' TIPO_CLAUSULA and TIPO_ENTREGA hold Byte codes. The setters store whatever Byte they are
        ''' given, with no check of allowed values.
        ''' </summary>
        Public Property TIPO_CLAUSULA As Byte
            Get
                Return Valor(Of Byte)("TIPO_CLAUSULA")
            End Get
            Set(value As Byte)
                Me("TIPO_CLAUSULA") = value
            End Set
        End Property
        Public Property TIPO_ENTREGA As Byte
            Get
                Return Valor(Of Byte)("TIPO_ENTREGA")
            End Get
            Set(value As Byte)
                Me("TIPO_ENTREGA") = value
            End Set
        End Property
        ''' <summary>
        ''' The four DEPOSITO_… columns are independent strings. Setting one leaves the others as
        ''' they were, DBNull included.
        ''' </summary>
        Public Property DEPOSITO_CODIGO_BANCO As String
            Get
                Return Valor(Of String)("DEPOSITO_CODIGO_BANCO")
            End Get
            Set(value As String)
                Me("DEPOSITO_CODIGO_BANCO") = value
            End Set
        End Property
        Public Property DEPOSITO_CODIGO_SUCURSAL As String
            Get
                Return Valor(Of String)("DEPOSITO_CODIGO_SUCURSAL")
            End Get
            Set(value As String)
                Me("DEPOSITO_CODIGO_SUCURSAL") = value
            End Set
        End Property
        Public Property DEPOSITO_NOMBRE_BANCO As String
            Get
                Return Valor(Of String)("DEPOSITO_NOMBRE_BANCO")
            End Get
            Set(value As String)
                Me("DEPOSITO_NOMBRE_BANCO") = value
            End Set
        End Property
        Public Property DEPOSITO_NUMERO_CUENTA As String
            Get
                Return Valor(Of String)("DEPOSITO_NUMERO_CUENTA")
            End Get
            Set(value As String)
                Me("DEPOSITO_NUMERO_CUENTA") = value
            End Set
        End Property
        ''' <summary>
        ''' HABILITADO_PARA_PAGO is DBNull in a new row, so reading it before any assignment throws
        ''' StrongTypingException instead of returning False.
        ''' </summary>
        Public Property HABILITADO_PARA_PAGO As Boolean
            Get
                Return Valor(Of Boolean)("HABILITADO_PARA_PAGO")
            End Get
            Set(value As Boolean)
                Me("HABILITADO_PARA_PAGO") = value
            End Set
        End Property
        ''' <summary>
        ''' NUMERO_LOCAL_CHEQUE (Byte) and REGISTRO_INTERNO_CHEQUE (Integer) have the same types as
        ''' the primary key of the CHEQUES_TERCEROS_PASADOS table. Their values can be passed to its
        ''' FindByNUMERO_LOCAL_CHEQUEREGISTRO_INTERNO_CHEQUE without conversion.
        ''' </summary>
        Public Property NUMERO_LOCAL_CHEQUE As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL_CHEQUE")
            End Get
            Set(value As Byte)
                Me("NUMERO_LOCAL_CHEQUE") = value
            End Set
        End Property
        Public Property REGISTRO_INTERNO_CHEQUE As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_INTERNO_CHEQUE")
            End Get
            Set(value As Integer)
                Me("REGISTRO_INTERNO_CHEQUE") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Table of cancelled own cheques with 16 columns and no primary key. It has neither the name,
    ''' bank-code and account columns nor HABILITADO_PARA_PAGO and the cheque pair of
    ''' CHEQUES_PROPIOS.
    ''' </summary>
    Public Class ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOSDataTable
        Inherits TablaTipada(Of ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOSRow)

        Public Sub New()
            ' Worked layout: positions 0 to 9 match CHEQUES_PROPIOS (REGISTRO_CUIT through
            ' REGISTRO_INTERNO), then TIPO_CLAUSULA and TIPO_ENTREGA (Byte) and the four
            ' DEPOSITO_… strings.
            MyBase.New("ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS", {"REGISTRO_CUIT", "NUMERO_LOCAL", "REGISTRO", "BANCO", "NUMERO_CHEQUE", "FECHA_EMISION", "FECHA_COBRO", "IMPORTE", "RENGLON_IMPUTACION", "REGISTRO_INTERNO", "TIPO_CLAUSULA", "TIPO_ENTREGA", "DEPOSITO_CODIGO_BANCO", "DEPOSITO_CODIGO_SUCURSAL", "DEPOSITO_NOMBRE_BANCO", "DEPOSITO_NUMERO_CUENTA"}, {GetType(Integer), GetType(Byte), GetType(Integer), GetType(String), GetType(String), GetType(Date), GetType(Date), GetType(Decimal), GetType(Short), GetType(Integer), GetType(Byte), GetType(Byte), GetType(String), GetType(String), GetType(String), GetType(String)})
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn As DataColumn
            Get
                Return Columns("REGISTRO_CUIT")
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn As DataColumn
            Get
                Return Columns("NUMERO_LOCAL")
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn As DataColumn
            Get
                Return Columns("REGISTRO")
            End Get
        End Property

        Public ReadOnly Property NUMERO_CHEQUEColumn As DataColumn
            Get
                Return Columns("NUMERO_CHEQUE")
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn As DataColumn
            Get
                Return Columns("IMPORTE")
            End Get
        End Property

        Public ReadOnly Property RENGLON_IMPUTACIONColumn As DataColumn
            Get
                Return Columns("RENGLON_IMPUTACION")
            End Get
        End Property

        ''' <summary>
        ''' The new row is detached and all 16 columns are DBNull until assigned.
        ''' </summary>
        Public Function NewASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOSRow() As ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOSRow
            Return CType(NewRow(), ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOSRow)
        End Function

        ''' <summary>
        ''' Rows.Add sets RowState to Added. With no key on this table, no duplicate check takes
        ''' place.
        ''' </summary>
        Public Sub AddASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOSRow(ByVal row As ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOSRow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The row is dropped immediately instead of being marked Deleted, so no deletion appears
        ''' in GetChanges.
        ''' </summary>
        Public Sub RemoveASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOSRow(ByVal row As ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOSRow)
            Rows.Remove(row)
        End Sub

    End Class

    Public Class ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOSRow
        Inherits FilaTipada

        ''' <summary>
        ''' NewRowFromBuilder reaches this constructor through reflection.
        ''' </summary>
        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property REGISTRO_CUIT As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_CUIT")
            End Get
            Set(value As Integer)
                Me("REGISTRO_CUIT") = value
            End Set
        End Property
        Public Property NUMERO_LOCAL As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL")
            End Get
            Set(value As Byte)
                Me("NUMERO_LOCAL") = value
            End Set
        End Property
        Public Property REGISTRO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO")
            End Get
            Set(value As Integer)
                Me("REGISTRO") = value
            End Set
        End Property
        Public Property BANCO As String
            Get
                Return Valor(Of String)("BANCO")
            End Get
            Set(value As String)
                Me("BANCO") = value
            End Set
        End Property
        Public Property NUMERO_CHEQUE As String
            Get
                Return Valor(Of String)("NUMERO_CHEQUE")
            End Get
            Set(value As String)
                Me("NUMERO_CHEQUE") = value
            End Set
        End Property
        Public Property FECHA_EMISION As Date
            Get
                Return Valor(Of Date)("FECHA_EMISION")
            End Get
            Set(value As Date)
                Me("FECHA_EMISION") = value
            End Set
        End Property
        ''' <summary>
        ''' Here FECHA_COBRO is a typed Date read through Valor, unlike the Object property of
        ''' CHEQUES_PROPIOS. A cancelled cheque without a collection date makes this getter throw,
        ''' and the row has no IsFECHA_COBRONull, so callers test with IsNull("FECHA_COBRO").
        ''' </summary>
        Public Property FECHA_COBRO As Date
            Get
                Return Valor(Of Date)("FECHA_COBRO")
            End Get
            Set(value As Date)
                Me("FECHA_COBRO") = value
            End Set
        End Property
        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE") = value
            End Set
        End Property
        ''' <summary>
        ''' Checks IMPORTE for DBNull before the typed read, which would throw.
        ''' </summary>
        Public Function IsIMPORTENull() As Boolean
            Return IsNull("IMPORTE")
        End Function
        Public Property RENGLON_IMPUTACION As Short
            Get
                Return Valor(Of Short)("RENGLON_IMPUTACION")
            End Get
            Set(value As Short)
                Me("RENGLON_IMPUTACION") = value
            End Set
        End Property
        Public Property REGISTRO_INTERNO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_INTERNO")
            End Get
            Set(value As Integer)
                Me("REGISTRO_INTERNO") = value
            End Set
        End Property
        ''' <summary>
        ''' REGISTRO_INTERNO may be DBNull in a cancelled cheque row. Test with this before reading
        ''' it.
        ''' </summary>
        Public Function IsREGISTRO_INTERNONull() As Boolean
            Return IsNull("REGISTRO_INTERNO")
        End Function
        ''' <summary>
        ''' Byte codes stored as given, with no validation in the setter.
        ''' </summary>
        Public Property TIPO_CLAUSULA As Byte
            Get
                Return Valor(Of Byte)("TIPO_CLAUSULA")
            End Get
            Set(value As Byte)
                Me("TIPO_CLAUSULA") = value
            End Set
        End Property
        Public Property TIPO_ENTREGA As Byte
            Get
                Return Valor(Of Byte)("TIPO_ENTREGA")
            End Get
            Set(value As Byte)
                Me("TIPO_ENTREGA") = value
            End Set
        End Property
        Public Property DEPOSITO_CODIGO_BANCO As String
            Get
                Return Valor(Of String)("DEPOSITO_CODIGO_BANCO")
            End Get
            Set(value As String)
                Me("DEPOSITO_CODIGO_BANCO") = value
            End Set
        End Property
        Public Property DEPOSITO_CODIGO_SUCURSAL As String
            Get
                Return Valor(Of String)("DEPOSITO_CODIGO_SUCURSAL")
            End Get
            Set(value As String)
                Me("DEPOSITO_CODIGO_SUCURSAL") = value
            End Set
        End Property
        Public Property DEPOSITO_NOMBRE_BANCO As String
            Get
                Return Valor(Of String)("DEPOSITO_NOMBRE_BANCO")
            End Get
            Set(value As String)
                Me("DEPOSITO_NOMBRE_BANCO") = value
            End Set
        End Property
        Public Property DEPOSITO_NUMERO_CUENTA As String
            Get
                Return Valor(Of String)("DEPOSITO_NUMERO_CUENTA")
            End Get
            Set(value As String)
                Me("DEPOSITO_NUMERO_CUENTA") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Table of collected own cheques with 19 columns: the 16 of the cancelled-cheques table
    ''' followed by CHECKED, IMPORTE_DEBE and IMPORTE_HABER. It has no primary key.
    ''' </summary>
    Public Class ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSDataTable
        Inherits TablaTipada(Of ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSRow)

        Public Sub New()
            ' Worked layout: positions 16, 17 and 18 are CHECKED (Boolean), IMPORTE_DEBE and
            ' IMPORTE_HABER (Decimal). Like all other columns, they start as DBNull in a new row.
            MyBase.New("ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS", {"REGISTRO_CUIT", "NUMERO_LOCAL", "REGISTRO", "BANCO", "NUMERO_CHEQUE", "FECHA_EMISION", "FECHA_COBRO", "IMPORTE", "RENGLON_IMPUTACION", "REGISTRO_INTERNO", "TIPO_CLAUSULA", "TIPO_ENTREGA", "DEPOSITO_CODIGO_BANCO", "DEPOSITO_CODIGO_SUCURSAL", "DEPOSITO_NOMBRE_BANCO", "DEPOSITO_NUMERO_CUENTA", "CHECKED", "IMPORTE_DEBE", "IMPORTE_HABER"}, {GetType(Integer), GetType(Byte), GetType(Integer), GetType(String), GetType(String), GetType(Date), GetType(Date), GetType(Decimal), GetType(Short), GetType(Integer), GetType(Byte), GetType(Byte), GetType(String), GetType(String), GetType(String), GetType(String), GetType(Boolean), GetType(Decimal), GetType(Decimal)})
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn As DataColumn
            Get
                Return Columns("REGISTRO_CUIT")
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn As DataColumn
            Get
                Return Columns("NUMERO_LOCAL")
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn As DataColumn
            Get
                Return Columns("REGISTRO")
            End Get
        End Property

        Public ReadOnly Property NUMERO_CHEQUEColumn As DataColumn
            Get
                Return Columns("NUMERO_CHEQUE")
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn As DataColumn
            Get
                Return Columns("IMPORTE")
            End Get
        End Property

        Public ReadOnly Property RENGLON_IMPUTACIONColumn As DataColumn
            Get
                Return Columns("RENGLON_IMPUTACION")
            End Get
        End Property

        ''' <summary>
        ''' CHECKEDColumn, IMPORTE_DEBEColumn and IMPORTE_HABERColumn give the DataColumn objects,
        ''' for example for Compute or a DataView filter over the three extra columns.
        ''' </summary>
        Public ReadOnly Property CHECKEDColumn As DataColumn
            Get
                Return Columns("CHECKED")
            End Get
        End Property

        Public ReadOnly Property IMPORTE_DEBEColumn As DataColumn
            Get
                Return Columns("IMPORTE_DEBE")
            End Get
        End Property

        Public ReadOnly Property IMPORTE_HABERColumn As DataColumn
            Get
                Return Columns("IMPORTE_HABER")
            End Get
        End Property

        ''' <summary>
        ''' The new row is detached, and all 19 columns, CHECKED included, are DBNull until
        ''' assigned.
        ''' </summary>
        Public Function NewASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSRow() As ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSRow
            Return CType(NewRow(), ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSRow)
        End Function

        ''' <summary>
        ''' Rows.Add marks the row Added. With no key, the same cheque can be added twice.
        ''' </summary>
        Public Sub AddASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSRow(ByVal row As ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSRow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Removal is immediate and is not recorded as a deletion.
        ''' </summary>
        Public Sub RemoveASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSRow(ByVal row As ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSRow)
            Rows.Remove(row)
        End Sub

    End Class

    Public Class ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSRow
        Inherits FilaTipada

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property REGISTRO_CUIT As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_CUIT")
            End Get
            Set(value As Integer)
                Me("REGISTRO_CUIT") = value
            End Set
        End Property
        Public Property NUMERO_LOCAL As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL")
            End Get
            Set(value As Byte)
                Me("NUMERO_LOCAL") = value
            End Set
        End Property
        Public Property REGISTRO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO")
            End Get
            Set(value As Integer)
                Me("REGISTRO") = value
            End Set
        End Property
        Public Property BANCO As String
            Get
                Return Valor(Of String)("BANCO")
            End Get
            Set(value As String)
                Me("BANCO") = value
            End Set
        End Property
        Public Property NUMERO_CHEQUE As String
            Get
                Return Valor(Of String)("NUMERO_CHEQUE")
            End Get
            Set(value As String)
                Me("NUMERO_CHEQUE") = value
            End Set
        End Property
        Public Property FECHA_EMISION As Date
            Get
                Return Valor(Of Date)("FECHA_EMISION")
            End Get
            Set(value As Date)
                Me("FECHA_EMISION") = value
            End Set
        End Property
        ''' <summary>
        ''' FECHA_COBRO is a typed Date here. A DBNull value makes this getter throw, and the row
        ''' has no dedicated null test for it.
        ''' </summary>
        Public Property FECHA_COBRO As Date
            Get
                Return Valor(Of Date)("FECHA_COBRO")
            End Get
            Set(value As Date)
                Me("FECHA_COBRO") = value
            End Set
        End Property
        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE") = value
            End Set
        End Property
        Public Function IsIMPORTENull() As Boolean
            Return IsNull("IMPORTE")
        End Function
        Public Property RENGLON_IMPUTACION As Short
            Get
                Return Valor(Of Short)("RENGLON_IMPUTACION")
            End Get
            Set(value As Short)
                Me("RENGLON_IMPUTACION") = value
            End Set
        End Property
        Public Property REGISTRO_INTERNO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_INTERNO")
            End Get
            Set(value As Integer)
                Me("REGISTRO_INTERNO") = value
            End Set
        End Property
        ''' <summary>
        ''' REGISTRO_INTERNO may be DBNull, so test it with this first.
        ''' </summary>
        Public Function IsREGISTRO_INTERNONull() As Boolean
            Return IsNull("REGISTRO_INTERNO")
        End Function
        Public Property TIPO_CLAUSULA As Byte
            Get
                Return Valor(Of Byte)("TIPO_CLAUSULA")
            End Get
            Set(value As Byte)
                Me("TIPO_CLAUSULA") = value
            End Set
        End Property
        Public Property TIPO_ENTREGA As Byte
            Get
                Return Valor(Of Byte)("TIPO_ENTREGA")
            End Get
            Set(value As Byte)
                Me("TIPO_ENTREGA") = value
            End Set
        End Property
        Public Property DEPOSITO_CODIGO_BANCO As String
            Get
                Return Valor(Of String)("DEPOSITO_CODIGO_BANCO")
            End Get
            Set(value As String)
                Me("DEPOSITO_CODIGO_BANCO") = value
            End Set
        End Property
        Public Property DEPOSITO_CODIGO_SUCURSAL As String
            Get
                Return Valor(Of String)("DEPOSITO_CODIGO_SUCURSAL")
            End Get
            Set(value As String)
                Me("DEPOSITO_CODIGO_SUCURSAL") = value
            End Set
        End Property
        Public Property DEPOSITO_NOMBRE_BANCO As String
            Get
                Return Valor(Of String)("DEPOSITO_NOMBRE_BANCO")
            End Get
            Set(value As String)
                Me("DEPOSITO_NOMBRE_BANCO") = value
            End Set
        End Property
        Public Property DEPOSITO_NUMERO_CUENTA As String
            Get
                Return Valor(Of String)("DEPOSITO_NUMERO_CUENTA")
            End Get
            Set(value As String)
                Me("DEPOSITO_NUMERO_CUENTA") = value
            End Set
        End Property
        ''' <summary>
        ''' CHECKED has no null test and is DBNull in a new row, so reading it before it is set
        ''' throws StrongTypingException. Code that builds rows should assign it, even if only
        ''' False.
        ''' </summary>
        Public Property CHECKED As Boolean
            Get
                Return Valor(Of Boolean)("CHECKED")
            End Get
            Set(value As Boolean)
                Me("CHECKED") = value
            End Set
        End Property
        ''' <summary>
        ''' IMPORTE_DEBE and IMPORTE_HABER are separate Decimal columns with no null tests. Nothing
        ''' in these setters keeps them consistent with each other or with IMPORTE.
        ''' </summary>
        Public Property IMPORTE_DEBE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_DEBE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE_DEBE") = value
            End Set
        End Property
        Public Property IMPORTE_HABER As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_HABER")
            End Get
            Set(value As Decimal)
                Me("IMPORTE_HABER") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Table of third-party cheques with 16 columns, keyed on BANCO and NUMERO_CHEQUE together. It
    ''' is one of three tables in this set with a primary key.
    ''' </summary>
    Public Class ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable
        Inherits TablaTipada(Of ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow)

        Public Sub New()
            ' The key makes BANCO and NUMERO_CHEQUE non-null and their pair unique. With the
            ' default case-insensitive comparison, a second row whose two values differ only in
            ' letter case still collides, and Add throws ConstraintException; a row with either
            ' value DBNull throws NoNullAllowedException.
            MyBase.New("ASIENTOS_TESORERIA_CHEQUES_TERCEROS", {"REGISTRO_CUIT", "NUMERO_LOCAL", "REGISTRO", "BANCO", "NUMERO_CHEQUE", "FECHA_EMISION", "FECHA_COBRO", "IMPORTE", "RENGLON_IMPUTACION", "REGISTRO_INTERNO", "NOMBRE", "CODIGO_BANCO", "CODIGO_SUCURSAL", "NUMERO_CUENTA", "HABILITADO_PARA_PAGO", "TIPO_CLAUSULA"}, {GetType(Integer), GetType(Byte), GetType(Integer), GetType(String), GetType(String), GetType(Date), GetType(Date), GetType(Decimal), GetType(Short), GetType(Integer), GetType(String), GetType(String), GetType(String), GetType(String), GetType(Boolean), GetType(Byte)}, {"BANCO", "NUMERO_CHEQUE"})
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn As DataColumn
            Get
                Return Columns("REGISTRO_CUIT")
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn As DataColumn
            Get
                Return Columns("NUMERO_LOCAL")
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn As DataColumn
            Get
                Return Columns("REGISTRO")
            End Get
        End Property

        Public ReadOnly Property NUMERO_CHEQUEColumn As DataColumn
            Get
                Return Columns("NUMERO_CHEQUE")
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn As DataColumn
            Get
                Return Columns("IMPORTE")
            End Get
        End Property

        Public ReadOnly Property RENGLON_IMPUTACIONColumn As DataColumn
            Get
                Return Columns("RENGLON_IMPUTACION")
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn As DataColumn
            Get
                Return Columns("NOMBRE")
            End Get
        End Property

        Public ReadOnly Property CODIGO_BANCOColumn As DataColumn
            Get
                Return Columns("CODIGO_BANCO")
            End Get
        End Property

        Public ReadOnly Property CODIGO_SUCURSALColumn As DataColumn
            Get
                Return Columns("CODIGO_SUCURSAL")
            End Get
        End Property

        Public ReadOnly Property NUMERO_CUENTAColumn As DataColumn
            Get
                Return Columns("NUMERO_CUENTA")
            End Get
        End Property

        ''' <summary>
        ''' The new row is detached and all 16 columns are DBNull. The key values must be set before
        ''' the row is added.
        ''' </summary>
        Public Function NewASIENTOS_TESORERIA_CHEQUES_TERCEROSRow() As ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow
            Return CType(NewRow(), ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow)
        End Function

        ''' <summary>
        ''' Rows.Add enforces the primary key: a duplicate BANCO and NUMERO_CHEQUE pair makes it
        ''' throw, and the table keeps its rows unchanged.
        ''' </summary>
        Public Sub AddASIENTOS_TESORERIA_CHEQUES_TERCEROSRow(ByVal row As ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Removing a row frees its key pair, so a row with the same BANCO and NUMERO_CHEQUE can be
        ''' added afterwards.
        ''' </summary>
        Public Sub RemoveASIENTOS_TESORERIA_CHEQUES_TERCEROSRow(ByVal row As ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow)
            Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Find takes the values in key order, BANCO first and NUMERO_CHEQUE second, and returns
        ''' Nothing when no row matches. Passing a different number of values throws
        ''' ArgumentException.
        ''' </summary>
        Public Function FindByBANCONUMERO_CHEQUE(ByVal banco As String, ByVal numero_cheque As String) As ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow
            Return CType(Rows.Find(New Object() {banco, numero_cheque}), ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow)
        End Function

    End Class

    Public Class ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow
        Inherits FilaTipada

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property REGISTRO_CUIT As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_CUIT")
            End Get
            Set(value As Integer)
                Me("REGISTRO_CUIT") = value
            End Set
        End Property
        Public Property NUMERO_LOCAL As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL")
            End Get
            Set(value As Byte)
                Me("NUMERO_LOCAL") = value
            End Set
        End Property
        Public Property REGISTRO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO")
            End Get
            Set(value As Integer)
                Me("REGISTRO") = value
            End Set
        End Property
        Public Property BANCO As String
            Get
                Return Valor(Of String)("BANCO")
            End Get
            Set(value As String)
                ' Changing BANCO or NUMERO_CHEQUE of a row already in the table is checked against
                ' the key at once. A pair that another row holds makes the assignment throw.
                Me("BANCO") = value
            End Set
        End Property
        Public Property NUMERO_CHEQUE As String
            Get
                Return Valor(Of String)("NUMERO_CHEQUE")
            End Get
            Set(value As String)
                Me("NUMERO_CHEQUE") = value
            End Set
        End Property
        Public Property FECHA_EMISION As Date
            Get
                Return Valor(Of Date)("FECHA_EMISION")
            End Get
            Set(value As Date)
                Me("FECHA_EMISION") = value
            End Set
        End Property
        ''' <summary>
        ''' FECHA_COBRO is an Object here, as in CHEQUES_PROPIOS. It returns DBNull.Value for a
        ''' cheque with no collection date instead of throwing, and accepts DBNull.Value to clear
        ''' it.
        ''' </summary>
        Public Property FECHA_COBRO As Object
            Get
                Return Me("FECHA_COBRO")
            End Get
            Set(value As Object)
                Me("FECHA_COBRO") = value
            End Set
        End Property
        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE") = value
            End Set
        End Property
        Public Function IsIMPORTENull() As Boolean
            Return IsNull("IMPORTE")
        End Function
        Public Property RENGLON_IMPUTACION As Short
            Get
                Return Valor(Of Short)("RENGLON_IMPUTACION")
            End Get
            Set(value As Short)
                Me("RENGLON_IMPUTACION") = value
            End Set
        End Property
        Public Property REGISTRO_INTERNO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_INTERNO")
            End Get
            Set(value As Integer)
                Me("REGISTRO_INTERNO") = value
            End Set
        End Property
        Public Function IsREGISTRO_INTERNONull() As Boolean
            Return IsNull("REGISTRO_INTERNO")
        End Function
        ''' <summary>
        ''' NOMBRE can be tested with IsNOMBRENull and cleared with SetNOMBRENull, so rows without a
        ''' name are expected.
        ''' </summary>
        Public Property NOMBRE As String
            Get
                Return Valor(Of String)("NOMBRE")
            End Get
            Set(value As String)
                Me("NOMBRE") = value
            End Set
        End Property
        Public Function IsNOMBRENull() As Boolean
            Return IsNull("NOMBRE")
        End Function
        Public Sub SetNOMBRENull()
            Me("NOMBRE") = DBNull.Value
        End Sub
        Public Property CODIGO_BANCO As String
            Get
                Return Valor(Of String)("CODIGO_BANCO")
            End Get
            Set(value As String)
                Me("CODIGO_BANCO") = value
            End Set
        End Property
        Public Property CODIGO_SUCURSAL As String
            Get
                Return Valor(Of String)("CODIGO_SUCURSAL")
            End Get
            Set(value As String)
                Me("CODIGO_SUCURSAL") = value
            End Set
        End Property
        Public Property NUMERO_CUENTA As String
            Get
                Return Valor(Of String)("NUMERO_CUENTA")
            End Get
            Set(value As String)
                Me("NUMERO_CUENTA") = value
            End Set
        End Property
        ''' <summary>
        ''' HABILITADO_PARA_PAGO has no null test. A new row throws on this read until the flag is
        ''' assigned.
        ''' </summary>
        Public Property HABILITADO_PARA_PAGO As Boolean
            Get
                Return Valor(Of Boolean)("HABILITADO_PARA_PAGO")
            End Get
            Set(value As Boolean)
                Me("HABILITADO_PARA_PAGO") = value
            End Set
        End Property
        Public Property TIPO_CLAUSULA As Byte
            Get
                Return Valor(Of Byte)("TIPO_CLAUSULA")
            End Get
            Set(value As Byte)
                Me("TIPO_CLAUSULA") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Table of third-party cheques passed on, with 22 columns and keyed on NUMERO_LOCAL_CHEQUE and
    ''' REGISTRO_INTERNO_CHEQUE. It has no REGISTRO_INTERNO column, so its row has no
    ''' IsREGISTRO_INTERNONull.
    ''' </summary>
    Public Class ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSDataTable
        Inherits TablaTipada(Of ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow)

        Public Sub New()
            ' Worked layout: the key columns sit at positions 3 (Byte) and 4 (Integer), right
            ' after REGISTRO. The key order given in the last argument is NUMERO_LOCAL_CHEQUE
            ' first, which is the order Find expects.
            MyBase.New("ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS", {"REGISTRO_CUIT", "NUMERO_LOCAL", "REGISTRO", "NUMERO_LOCAL_CHEQUE", "REGISTRO_INTERNO_CHEQUE", "BANCO", "NUMERO_CHEQUE", "FECHA_EMISION", "FECHA_COBRO", "IMPORTE", "RENGLON_IMPUTACION", "NOMBRE", "CODIGO_BANCO", "CODIGO_SUCURSAL", "NUMERO_CUENTA", "HABILITADO_PARA_PAGO", "TIPO_CLAUSULA", "TIPO_ENTREGA", "DEPOSITO_CODIGO_BANCO", "DEPOSITO_CODIGO_SUCURSAL", "DEPOSITO_NOMBRE_BANCO", "DEPOSITO_NUMERO_CUENTA"}, {GetType(Integer), GetType(Byte), GetType(Integer), GetType(Byte), GetType(Integer), GetType(String), GetType(String), GetType(Date), GetType(Date), GetType(Decimal), GetType(Short), GetType(String), GetType(String), GetType(String), GetType(String), GetType(Boolean), GetType(Byte), GetType(Byte), GetType(String), GetType(String), GetType(String), GetType(String)}, {"NUMERO_LOCAL_CHEQUE", "REGISTRO_INTERNO_CHEQUE"})
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn As DataColumn
            Get
                Return Columns("REGISTRO_CUIT")
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn As DataColumn
            Get
                Return Columns("NUMERO_LOCAL")
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn As DataColumn
            Get
                Return Columns("REGISTRO")
            End Get
        End Property

        Public ReadOnly Property NUMERO_CHEQUEColumn As DataColumn
            Get
                Return Columns("NUMERO_CHEQUE")
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn As DataColumn
            Get
                Return Columns("IMPORTE")
            End Get
        End Property

        Public ReadOnly Property RENGLON_IMPUTACIONColumn As DataColumn
            Get
                Return Columns("RENGLON_IMPUTACION")
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn As DataColumn
            Get
                Return Columns("NOMBRE")
            End Get
        End Property

        Public ReadOnly Property CODIGO_BANCOColumn As DataColumn
            Get
                Return Columns("CODIGO_BANCO")
            End Get
        End Property

        Public ReadOnly Property CODIGO_SUCURSALColumn As DataColumn
            Get
                Return Columns("CODIGO_SUCURSAL")
            End Get
        End Property

        Public ReadOnly Property NUMERO_CUENTAColumn As DataColumn
            Get
                Return Columns("NUMERO_CUENTA")
            End Get
        End Property

        ''' <summary>
        ''' The new row is detached and its key columns are DBNull. Both must be assigned before the
        ''' row is added, or Add throws NoNullAllowedException.
        ''' </summary>
        Public Function NewASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow() As ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow
            Return CType(NewRow(), ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow)
        End Function

        ''' <summary>
        ''' Rows.Add enforces uniqueness of the NUMERO_LOCAL_CHEQUE and REGISTRO_INTERNO_CHEQUE
        ''' pair.
        ''' </summary>
        Public Sub AddASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow(ByVal row As ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The row is removed outright, and its key pair becomes free for another row.
        ''' </summary>
        Public Sub RemoveASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow(ByVal row As ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow)
            Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Worked example: with a row holding NUMERO_LOCAL_CHEQUE 2 and REGISTRO_INTERNO_CHEQUE
        ''' 150, a call with 2 and 150 returns that row, while 2 and 151 return Nothing. The
        ''' parameter types match the key columns, so no conversion takes place.
        ''' </summary>
        Public Function FindByNUMERO_LOCAL_CHEQUEREGISTRO_INTERNO_CHEQUE(ByVal numero_local_cheque As Byte, ByVal registro_interno_cheque As Integer) As ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow
            Return CType(Rows.Find(New Object() {numero_local_cheque, registro_interno_cheque}), ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow)
        End Function

    End Class

    Public Class ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow
        Inherits FilaTipada

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property REGISTRO_CUIT As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_CUIT")
            End Get
            Set(value As Integer)
                Me("REGISTRO_CUIT") = value
            End Set
        End Property
        Public Property NUMERO_LOCAL As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL")
            End Get
            Set(value As Byte)
                Me("NUMERO_LOCAL") = value
            End Set
        End Property
        Public Property REGISTRO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO")
            End Get
            Set(value As Integer)
                Me("REGISTRO") = value
            End Set
        End Property
        ''' <summary>
        ''' This Byte and the Integer below form the key. Reassigning them on a row that is already
        ''' added is checked against the other rows at once.
        ''' </summary>
        Public Property NUMERO_LOCAL_CHEQUE As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL_CHEQUE")
            End Get
            Set(value As Byte)
                Me("NUMERO_LOCAL_CHEQUE") = value
            End Set
        End Property
        Public Property REGISTRO_INTERNO_CHEQUE As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_INTERNO_CHEQUE")
            End Get
            Set(value As Integer)
                Me("REGISTRO_INTERNO_CHEQUE") = value
            End Set
        End Property
        Public Property BANCO As String
            Get
                Return Valor(Of String)("BANCO")
            End Get
            Set(value As String)
                Me("BANCO") = value
            End Set
        End Property
        Public Property NUMERO_CHEQUE As String
            Get
                Return Valor(Of String)("NUMERO_CHEQUE")
            End Get
            Set(value As String)
                Me("NUMERO_CHEQUE") = value
            End Set
        End Property
        Public Property FECHA_EMISION As Date
            Get
                Return Valor(Of Date)("FECHA_EMISION")
            End Get
            Set(value As Date)
                Me("FECHA_EMISION") = value
            End Set
        End Property
        ''' <summary>
        ''' FECHA_COBRO is again exposed as Object, so DBNull.Value passes through unchanged on both
        ''' read and write.
        ''' </summary>
        Public Property FECHA_COBRO As Object
            Get
                Return Me("FECHA_COBRO")
            End Get
            Set(value As Object)
                Me("FECHA_COBRO") = value
            End Set
        End Property
        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE") = value
            End Set
        End Property
        ''' <summary>
        ''' IMPORTE reads through Valor and throws on DBNull, so test it here first.
        ''' </summary>
        Public Function IsIMPORTENull() As Boolean
            Return IsNull("IMPORTE")
        End Function
        Public Property RENGLON_IMPUTACION As Short
            Get
                Return Valor(Of Short)("RENGLON_IMPUTACION")
            End Get
            Set(value As Short)
                Me("RENGLON_IMPUTACION") = value
            End Set
        End Property
        Public Property NOMBRE As String
            Get
                Return Valor(Of String)("NOMBRE")
            End Get
            Set(value As String)
                Me("NOMBRE") = value
            End Set
        End Property
        Public Function IsNOMBRENull() As Boolean
            Return IsNull("NOMBRE")
        End Function
        Public Sub SetNOMBRENull()
            Me("NOMBRE") = DBNull.Value
        End Sub
        Public Property CODIGO_BANCO As String
            Get
                Return Valor(Of String)("CODIGO_BANCO")
            End Get
            Set(value As String)
                Me("CODIGO_BANCO") = value
            End Set
        End Property
        Public Property CODIGO_SUCURSAL As String
            Get
                Return Valor(Of String)("CODIGO_SUCURSAL")
            End Get
            Set(value As String)
                Me("CODIGO_SUCURSAL") = value
            End Set
        End Property
        Public Property NUMERO_CUENTA As String
            Get
                Return Valor(Of String)("NUMERO_CUENTA")
            End Get
            Set(value As String)
                Me("NUMERO_CUENTA") = value
            End Set
        End Property
        Public Property HABILITADO_PARA_PAGO As Boolean
            Get
                Return Valor(Of Boolean)("HABILITADO_PARA_PAGO")
            End Get
            Set(value As Boolean)
                Me("HABILITADO_PARA_PAGO") = value
            End Set
        End Property
        Public Property TIPO_CLAUSULA As Byte
            Get
                Return Valor(Of Byte)("TIPO_CLAUSULA")
            End Get
            Set(value As Byte)
                Me("TIPO_CLAUSULA") = value
            End Set
        End Property
        ''' <summary>
        ''' TIPO_ENTREGA is present here, unlike CHEQUES_TERCEROS. Both Byte codes are stored
        ''' without validation.
        ''' </summary>
        Public Property TIPO_ENTREGA As Byte
            Get
                Return Valor(Of Byte)("TIPO_ENTREGA")
            End Get
            Set(value As Byte)
                Me("TIPO_ENTREGA") = value
            End Set
        End Property
        Public Property DEPOSITO_CODIGO_BANCO As String
            Get
                Return Valor(Of String)("DEPOSITO_CODIGO_BANCO")
            End Get
            Set(value As String)
                Me("DEPOSITO_CODIGO_BANCO") = value
            End Set
        End Property
        Public Property DEPOSITO_CODIGO_SUCURSAL As String
            Get
                Return Valor(Of String)("DEPOSITO_CODIGO_SUCURSAL")
            End Get
            Set(value As String)
                Me("DEPOSITO_CODIGO_SUCURSAL") = value
            End Set
        End Property
        Public Property DEPOSITO_NOMBRE_BANCO As String
            Get
                Return Valor(Of String)("DEPOSITO_NOMBRE_BANCO")
            End Get
            Set(value As String)
                Me("DEPOSITO_NOMBRE_BANCO") = value
            End Set
        End Property
        Public Property DEPOSITO_NUMERO_CUENTA As String
            Get
                Return Valor(Of String)("DEPOSITO_NUMERO_CUENTA")
            End Get
            Set(value As String)
                Me("DEPOSITO_NUMERO_CUENTA") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Table of deposits paid out with 10 columns and no primary key. It holds bank code, branch,
    ''' bank name and account as separate strings.
    ''' </summary>
    Public Class ASIENTOS_TESORERIA_DEPOSITOS_EGRESOSDataTable
        Inherits TablaTipada(Of ASIENTOS_TESORERIA_DEPOSITOS_EGRESOSRow)

        Public Sub New()
            ' Worked layout: CODIGO_BANCO, CODIGO_SUCURSAL, NOMBRE_BANCO and NUMERO_CUENTA occupy
            ' positions 3 to 6, followed by IMPORTE (Decimal), RENGLON_IMPUTACION (Short) and
            ' REGISTRO_INTERNO (Integer).
            MyBase.New("ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS", {"REGISTRO_CUIT", "NUMERO_LOCAL", "REGISTRO", "CODIGO_BANCO", "CODIGO_SUCURSAL", "NOMBRE_BANCO", "NUMERO_CUENTA", "IMPORTE", "RENGLON_IMPUTACION", "REGISTRO_INTERNO"}, {GetType(Integer), GetType(Byte), GetType(Integer), GetType(String), GetType(String), GetType(String), GetType(String), GetType(Decimal), GetType(Short), GetType(Integer)})
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn As DataColumn
            Get
                Return Columns("REGISTRO_CUIT")
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn As DataColumn
            Get
                Return Columns("NUMERO_LOCAL")
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn As DataColumn
            Get
                Return Columns("REGISTRO")
            End Get
        End Property

        Public ReadOnly Property CODIGO_BANCOColumn As DataColumn
            Get
                Return Columns("CODIGO_BANCO")
            End Get
        End Property

        Public ReadOnly Property CODIGO_SUCURSALColumn As DataColumn
            Get
                Return Columns("CODIGO_SUCURSAL")
            End Get
        End Property

        Public ReadOnly Property NUMERO_CUENTAColumn As DataColumn
            Get
                Return Columns("NUMERO_CUENTA")
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn As DataColumn
            Get
                Return Columns("IMPORTE")
            End Get
        End Property

        Public ReadOnly Property RENGLON_IMPUTACIONColumn As DataColumn
            Get
                Return Columns("RENGLON_IMPUTACION")
            End Get
        End Property

        ''' <summary>
        ''' The new row is detached and all ten columns are DBNull until assigned.
        ''' </summary>
        Public Function NewASIENTOS_TESORERIA_DEPOSITOS_EGRESOSRow() As ASIENTOS_TESORERIA_DEPOSITOS_EGRESOSRow
            Return CType(NewRow(), ASIENTOS_TESORERIA_DEPOSITOS_EGRESOSRow)
        End Function

        ''' <summary>
        ''' Rows.Add marks the row Added. There is no key check on this table.
        ''' </summary>
        Public Sub AddASIENTOS_TESORERIA_DEPOSITOS_EGRESOSRow(ByVal row As ASIENTOS_TESORERIA_DEPOSITOS_EGRESOSRow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The row is taken out immediately instead of being marked Deleted.
        ''' </summary>
        Public Sub RemoveASIENTOS_TESORERIA_DEPOSITOS_EGRESOSRow(ByVal row As ASIENTOS_TESORERIA_DEPOSITOS_EGRESOSRow)
            Rows.Remove(row)
        End Sub

    End Class

    Public Class ASIENTOS_TESORERIA_DEPOSITOS_EGRESOSRow
        Inherits FilaTipada

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property REGISTRO_CUIT As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_CUIT")
            End Get
            Set(value As Integer)
                Me("REGISTRO_CUIT") = value
            End Set
        End Property
        Public Property NUMERO_LOCAL As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL")
            End Get
            Set(value As Byte)
                Me("NUMERO_LOCAL") = value
            End Set
        End Property
        Public Property REGISTRO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO")
            End Get
            Set(value As Integer)
                Me("REGISTRO") = value
            End Set
        End Property
        Public Property CODIGO_BANCO As String
            Get
                Return Valor(Of String)("CODIGO_BANCO")
            End Get
            Set(value As String)
                Me("CODIGO_BANCO") = value
            End Set
        End Property
        Public Property CODIGO_SUCURSAL As String
            Get
                Return Valor(Of String)("CODIGO_SUCURSAL")
            End Get
            Set(value As String)
                Me("CODIGO_SUCURSAL") = value
            End Set
        End Property
        ''' <summary>
        ''' NOMBRE_BANCO is a plain string column, and nothing links it to CODIGO_BANCO.
        ''' </summary>
        Public Property NOMBRE_BANCO As String
            Get
                Return Valor(Of String)("NOMBRE_BANCO")
            End Get
            Set(value As String)
                Me("NOMBRE_BANCO") = value
            End Set
        End Property
        Public Property NUMERO_CUENTA As String
            Get
                Return Valor(Of String)("NUMERO_CUENTA")
            End Get
            Set(value As String)
                Me("NUMERO_CUENTA") = value
            End Set
        End Property
        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE") = value
            End Set
        End Property
        ''' <summary>
        ''' IMPORTE throws on DBNull, so test it with this first.
        ''' </summary>
        Public Function IsIMPORTENull() As Boolean
            Return IsNull("IMPORTE")
        End Function
        Public Property RENGLON_IMPUTACION As Short
            Get
                Return Valor(Of Short)("RENGLON_IMPUTACION")
            End Get
            Set(value As Short)
                Me("RENGLON_IMPUTACION") = value
            End Set
        End Property
        Public Property REGISTRO_INTERNO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_INTERNO")
            End Get
            Set(value As Integer)
                Me("REGISTRO_INTERNO") = value
            End Set
        End Property
        ''' <summary>
        ''' REGISTRO_INTERNO may be DBNull, so test it before reading.
        ''' </summary>
        Public Function IsREGISTRO_INTERNONull() As Boolean
            Return IsNull("REGISTRO_INTERNO")
        End Function
    End Class

    ''' <summary>
    ''' Table of imputation lines with 16 columns, keyed on RENGLON alone, so each line number
    ''' appears once in the table.
    ''' </summary>
    Public Class ASIENTOS_TESORERIA_IMPUTACIONESDataTable
        Inherits TablaTipada(Of ASIENTOS_TESORERIA_IMPUTACIONESRow)

        Public Sub New()
            ' Worked layout: RENGLON is position 3 (Short), the debit and credit amounts are
            ' positions 11 and 12 (Decimal), TIPO_MONEDA is Short, TIPO_CAMBIO Decimal and
            ' ESTADO_CONCILIACION Byte. The key makes RENGLON non-null and unique.
            MyBase.New("ASIENTOS_TESORERIA_IMPUTACIONES", {"REGISTRO_CUIT", "NUMERO_LOCAL", "REGISTRO", "RENGLON", "TIPO_MEDIO_PAGO", "CODIGO_MEDIO_PAGO", "DESCRIPCION_MEDIO_PAGO", "DESCRIPCION_TIPO_MEDIO_PAGO", "CODIGO_CUENTA", "DESCRIPCION_CUENTA", "DETALLE", "IMPORTE_DEBE", "IMPORTE_HABER", "TIPO_MONEDA", "TIPO_CAMBIO", "ESTADO_CONCILIACION"}, {GetType(Integer), GetType(Byte), GetType(Integer), GetType(Short), GetType(Byte), GetType(Short), GetType(String), GetType(String), GetType(Short), GetType(String), GetType(String), GetType(Decimal), GetType(Decimal), GetType(Short), GetType(Decimal), GetType(Byte)}, {"RENGLON"})
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn As DataColumn
            Get
                Return Columns("REGISTRO_CUIT")
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn As DataColumn
            Get
                Return Columns("NUMERO_LOCAL")
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn As DataColumn
            Get
                Return Columns("REGISTRO")
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn As DataColumn
            Get
                Return Columns("RENGLON")
            End Get
        End Property

        Public ReadOnly Property TIPO_MEDIO_PAGOColumn As DataColumn
            Get
                Return Columns("TIPO_MEDIO_PAGO")
            End Get
        End Property

        Public ReadOnly Property CODIGO_MEDIO_PAGOColumn As DataColumn
            Get
                Return Columns("CODIGO_MEDIO_PAGO")
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_MEDIO_PAGOColumn As DataColumn
            Get
                Return Columns("DESCRIPCION_MEDIO_PAGO")
            End Get
        End Property

        Public ReadOnly Property DETALLEColumn As DataColumn
            Get
                Return Columns("DETALLE")
            End Get
        End Property

        Public ReadOnly Property IMPORTE_DEBEColumn As DataColumn
            Get
                Return Columns("IMPORTE_DEBE")
            End Get
        End Property

        Public ReadOnly Property IMPORTE_HABERColumn As DataColumn
            Get
                Return Columns("IMPORTE_HABER")
            End Get
        End Property

        Public ReadOnly Property TIPO_MONEDAColumn As DataColumn
            Get
                Return Columns("TIPO_MONEDA")
            End Get
        End Property

        Public ReadOnly Property TIPO_CAMBIOColumn As DataColumn
            Get
                Return Columns("TIPO_CAMBIO")
            End Get
        End Property

        ''' <summary>
        ''' The new row is detached with RENGLON DBNull. A line number must be set before adding, or
        ''' Add throws NoNullAllowedException.
        ''' </summary>
        Public Function NewASIENTOS_TESORERIA_IMPUTACIONESRow() As ASIENTOS_TESORERIA_IMPUTACIONESRow
            Return CType(NewRow(), ASIENTOS_TESORERIA_IMPUTACIONESRow)
        End Function

        ''' <summary>
        ''' Rows.Add refuses a RENGLON already used by another row of this table with
        ''' ConstraintException.
        ''' </summary>
        Public Sub AddASIENTOS_TESORERIA_IMPUTACIONESRow(ByVal row As ASIENTOS_TESORERIA_IMPUTACIONESRow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' After removal its RENGLON value can be reused. Other tables' RENGLON_IMPUTACION values
        ''' are not updated or checked.
        ''' </summary>
        Public Sub RemoveASIENTOS_TESORERIA_IMPUTACIONESRow(ByVal row As ASIENTOS_TESORERIA_IMPUTACIONESRow)
            Rows.Remove(row)
        End Sub

        Public Function FindByRENGLON(ByVal renglon As Short) As ASIENTOS_TESORERIA_IMPUTACIONESRow
            Return CType(Rows.Find(New Object() {renglon}), ASIENTOS_TESORERIA_IMPUTACIONESRow)
        End Function

    End Class

    Public Class ASIENTOS_TESORERIA_IMPUTACIONESRow
        Inherits FilaTipada

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property REGISTRO_CUIT As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_CUIT")
            End Get
            Set(value As Integer)
                Me("REGISTRO_CUIT") = value
            End Set
        End Property
        Public Property NUMERO_LOCAL As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL")
            End Get
            Set(value As Byte)
                Me("NUMERO_LOCAL") = value
            End Set
        End Property
        Public Property REGISTRO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO")
            End Get
            Set(value As Integer)
                Me("REGISTRO") = value
            End Set
        End Property
        ''' <summary>
        ''' Changing RENGLON on a row already in the table is checked against the key at once.
        ''' Setting it to a number another line holds throws.
        ''' </summary>
        Public Property RENGLON As Short
            Get
                Return Valor(Of Short)("RENGLON")
            End Get
            Set(value As Short)
                Me("RENGLON") = value
            End Set
        End Property
        Public Property TIPO_MEDIO_PAGO As Byte
            Get
                Return Valor(Of Byte)("TIPO_MEDIO_PAGO")
            End Get
            Set(value As Byte)
                Me("TIPO_MEDIO_PAGO") = value
            End Set
        End Property
        Public Property CODIGO_MEDIO_PAGO As Short
            Get
                Return Valor(Of Short)("CODIGO_MEDIO_PAGO")
            End Get
            Set(value As Short)
                Me("CODIGO_MEDIO_PAGO") = value
            End Set
        End Property
        Public Property DESCRIPCION_MEDIO_PAGO As String
            Get
                Return Valor(Of String)("DESCRIPCION_MEDIO_PAGO")
            End Get
            Set(value As String)
                Me("DESCRIPCION_MEDIO_PAGO") = value
            End Set
        End Property
        Public Property DESCRIPCION_TIPO_MEDIO_PAGO As String
            Get
                Return Valor(Of String)("DESCRIPCION_TIPO_MEDIO_PAGO")
            End Get
            Set(value As String)
                Me("DESCRIPCION_TIPO_MEDIO_PAGO") = value
            End Set
        End Property
        Public Property CODIGO_CUENTA As Short
            Get
                Return Valor(Of Short)("CODIGO_CUENTA")
            End Get
            Set(value As Short)
                Me("CODIGO_CUENTA") = value
            End Set
        End Property
        Public Property DESCRIPCION_CUENTA As String
            Get
                Return Valor(Of String)("DESCRIPCION_CUENTA")
            End Get
            Set(value As String)
                Me("DESCRIPCION_CUENTA") = value
            End Set
        End Property
        Public Property DETALLE As String
            Get
                Return Valor(Of String)("DETALLE")
            End Get
            Set(value As String)
                Me("DETALLE") = value
            End Set
        End Property
        ''' <summary>
        ''' IMPORTE_DEBE and IMPORTE_HABER are separate Decimal columns with no null tests, so both
        ''' must be assigned, even to 0, before they are read.
        ''' </summary>
        Public Property IMPORTE_DEBE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_DEBE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE_DEBE") = value
            End Set
        End Property
        Public Property IMPORTE_HABER As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_HABER")
            End Get
            Set(value As Decimal)
                Me("IMPORTE_HABER") = value
            End Set
        End Property
        ''' <summary>
        ''' TIPO_MONEDA and TIPO_CAMBIO are stored as given. No conversion of the amounts by the
        ''' exchange rate happens in this row.
        ''' </summary>
        Public Property TIPO_MONEDA As Short
            Get
                Return Valor(Of Short)("TIPO_MONEDA")
            End Get
            Set(value As Short)
                Me("TIPO_MONEDA") = value
            End Set
        End Property
        Public Property TIPO_CAMBIO As Decimal
            Get
                Return Valor(Of Decimal)("TIPO_CAMBIO")
            End Get
            Set(value As Decimal)
                Me("TIPO_CAMBIO") = value
            End Set
        End Property
        ''' <summary>
        ''' ESTADO_CONCILIACION is a Byte code with no null test. A new row throws on this read
        ''' until it is set.
        ''' </summary>
        Public Property ESTADO_CONCILIACION As Byte
            Get
                Return Valor(Of Byte)("ESTADO_CONCILIACION")
            End Get
            Set(value As Byte)
                Me("ESTADO_CONCILIACION") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Table of VAT withholdings with 8 columns and no primary key. Its layout matches
    ''' ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVA column for column.
    ''' </summary>
    Public Class ASIENTOS_TESORERIA_RETENCION_IVADataTable
        Inherits TablaTipada(Of ASIENTOS_TESORERIA_RETENCION_IVARow)

        Public Sub New()
            ' Worked layout: FECHA (Date) at position 3, CODIGO_REGIMEN and NUMERO_CERTIFICADO
            ' (String) at 4 and 5, IMPORTE (Decimal) at 6 and RENGLON_IMPUTACION (Short) last.
            MyBase.New("ASIENTOS_TESORERIA_RETENCION_IVA", {"REGISTRO_CUIT", "NUMERO_LOCAL", "REGISTRO", "FECHA", "CODIGO_REGIMEN", "NUMERO_CERTIFICADO", "IMPORTE", "RENGLON_IMPUTACION"}, {GetType(Integer), GetType(Byte), GetType(Integer), GetType(Date), GetType(String), GetType(String), GetType(Decimal), GetType(Short)})
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn As DataColumn
            Get
                Return Columns("REGISTRO_CUIT")
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn As DataColumn
            Get
                Return Columns("NUMERO_LOCAL")
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn As DataColumn
            Get
                Return Columns("REGISTRO")
            End Get
        End Property

        Public ReadOnly Property FECHAColumn As DataColumn
            Get
                Return Columns("FECHA")
            End Get
        End Property

        Public ReadOnly Property CODIGO_REGIMENColumn As DataColumn
            Get
                Return Columns("CODIGO_REGIMEN")
            End Get
        End Property

        Public ReadOnly Property NUMERO_CERTIFICADOColumn As DataColumn
            Get
                Return Columns("NUMERO_CERTIFICADO")
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn As DataColumn
            Get
                Return Columns("IMPORTE")
            End Get
        End Property

        Public ReadOnly Property RENGLON_IMPUTACIONColumn As DataColumn
            Get
                Return Columns("RENGLON_IMPUTACION")
            End Get
        End Property

        ''' <summary>
        ''' The new row is detached with all eight columns DBNull.
        ''' </summary>
        Public Function NewASIENTOS_TESORERIA_RETENCION_IVARow() As ASIENTOS_TESORERIA_RETENCION_IVARow
            Return CType(NewRow(), ASIENTOS_TESORERIA_RETENCION_IVARow)
        End Function

        ''' <summary>
        ''' Rows.Add marks the row Added, with no duplicate check.
        ''' </summary>
        Public Sub AddASIENTOS_TESORERIA_RETENCION_IVARow(ByVal row As ASIENTOS_TESORERIA_RETENCION_IVARow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Removal is immediate and leaves no Deleted row behind.
        ''' </summary>
        Public Sub RemoveASIENTOS_TESORERIA_RETENCION_IVARow(ByVal row As ASIENTOS_TESORERIA_RETENCION_IVARow)
            Rows.Remove(row)
        End Sub

    End Class

    Public Class ASIENTOS_TESORERIA_RETENCION_IVARow
        Inherits FilaTipada

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property REGISTRO_CUIT As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_CUIT")
            End Get
            Set(value As Integer)
                Me("REGISTRO_CUIT") = value
            End Set
        End Property
        Public Property NUMERO_LOCAL As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL")
            End Get
            Set(value As Byte)
                Me("NUMERO_LOCAL") = value
            End Set
        End Property
        Public Property REGISTRO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO")
            End Get
            Set(value As Integer)
                Me("REGISTRO") = value
            End Set
        End Property
        Public Property FECHA As Date
            Get
                Return Valor(Of Date)("FECHA")
            End Get
            Set(value As Date)
                Me("FECHA") = value
            End Set
        End Property
        ''' <summary>
        ''' FECHA may be DBNull, so test it here before the typed read, which throws.
        ''' </summary>
        Public Function IsFECHANull() As Boolean
            Return IsNull("FECHA")
        End Function
        Public Property CODIGO_REGIMEN As String
            Get
                Return Valor(Of String)("CODIGO_REGIMEN")
            End Get
            Set(value As String)
                Me("CODIGO_REGIMEN") = value
            End Set
        End Property
        ''' <summary>
        ''' NUMERO_CERTIFICADO is a String in this table but an Integer in the IIBB and
        ''' other-withholdings tables, so copying it between them needs a conversion.
        ''' </summary>
        Public Property NUMERO_CERTIFICADO As String
            Get
                Return Valor(Of String)("NUMERO_CERTIFICADO")
            End Get
            Set(value As String)
                Me("NUMERO_CERTIFICADO") = value
            End Set
        End Property
        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE") = value
            End Set
        End Property
        ''' <summary>
        ''' IMPORTE may be DBNull, so test it with this first.
        ''' </summary>
        Public Function IsIMPORTENull() As Boolean
            Return IsNull("IMPORTE")
        End Function
        Public Property RENGLON_IMPUTACION As Short
            Get
                Return Valor(Of Short)("RENGLON_IMPUTACION")
            End Get
            Set(value As Short)
                Me("RENGLON_IMPUTACION") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Table of gross-income withholdings applied, with 11 columns and no primary key. It holds the
    ''' rate, the net amount and the withheld amount side by side.
    ''' </summary>
    Public Class ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBDataTable
        Inherits TablaTipada(Of ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow)

        Public Sub New()
            ' Worked layout: PORCENTAJE (Single) at position 3, IMPORTE_NETO and IMPORTE_RETENIDO
            ' (Decimal) at 4 and 5, NUMERO_CERTIFICADO (Integer) at 6, CODIGO_JURISDICCION (Short)
            ' at 8.
            MyBase.New("ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB", {"REGISTRO_CUIT", "NUMERO_LOCAL", "REGISTRO", "PORCENTAJE", "IMPORTE_NETO", "IMPORTE_RETENIDO", "NUMERO_CERTIFICADO", "DESCRIPCION", "CODIGO_JURISDICCION", "CODIGO_REGIMEN", "RENGLON_IMPUTACION"}, {GetType(Integer), GetType(Byte), GetType(Integer), GetType(Single), GetType(Decimal), GetType(Decimal), GetType(Integer), GetType(String), GetType(Short), GetType(String), GetType(Short)})
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn As DataColumn
            Get
                Return Columns("REGISTRO_CUIT")
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn As DataColumn
            Get
                Return Columns("NUMERO_LOCAL")
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn As DataColumn
            Get
                Return Columns("REGISTRO")
            End Get
        End Property

        Public ReadOnly Property PORCENTAJEColumn As DataColumn
            Get
                Return Columns("PORCENTAJE")
            End Get
        End Property

        Public ReadOnly Property IMPORTE_NETOColumn As DataColumn
            Get
                Return Columns("IMPORTE_NETO")
            End Get
        End Property

        Public ReadOnly Property IMPORTE_RETENIDOColumn As DataColumn
            Get
                Return Columns("IMPORTE_RETENIDO")
            End Get
        End Property

        Public ReadOnly Property NUMERO_CERTIFICADOColumn As DataColumn
            Get
                Return Columns("NUMERO_CERTIFICADO")
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn As DataColumn
            Get
                Return Columns("DESCRIPCION")
            End Get
        End Property

        Public ReadOnly Property CODIGO_JURISDICCIONColumn As DataColumn
            Get
                Return Columns("CODIGO_JURISDICCION")
            End Get
        End Property

        Public ReadOnly Property CODIGO_REGIMENColumn As DataColumn
            Get
                Return Columns("CODIGO_REGIMEN")
            End Get
        End Property

        Public ReadOnly Property RENGLON_IMPUTACIONColumn As DataColumn
            Get
                Return Columns("RENGLON_IMPUTACION")
            End Get
        End Property

        ''' <summary>
        ''' The new row is detached with all eleven columns DBNull. No column of this row has a null
        ''' test.
        ''' </summary>
        Public Function NewASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow() As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow
            Return CType(NewRow(), ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow)
        End Function

        ''' <summary>
        ''' Rows.Add marks the row Added, without any key check.
        ''' </summary>
        Public Sub AddASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow(ByVal row As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The row is removed outright instead of being marked Deleted.
        ''' </summary>
        Public Sub RemoveASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow(ByVal row As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow)
            Rows.Remove(row)
        End Sub

    End Class

    Public Class ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow
        Inherits FilaTipada

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property REGISTRO_CUIT As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_CUIT")
            End Get
            Set(value As Integer)
                Me("REGISTRO_CUIT") = value
            End Set
        End Property
        Public Property NUMERO_LOCAL As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL")
            End Get
            Set(value As Byte)
                Me("NUMERO_LOCAL") = value
            End Set
        End Property
        Public Property REGISTRO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO")
            End Get
            Set(value As Integer)
                Me("REGISTRO") = value
            End Set
        End Property
        ''' <summary>
        ''' PORCENTAJE is a Single while the amounts are Decimal. The row stores each as given, and
        ''' nothing here checks that IMPORTE_RETENIDO equals IMPORTE_NETO times PORCENTAJE / 100.
        ''' </summary>
        Public Property PORCENTAJE As Single
            Get
                Return Valor(Of Single)("PORCENTAJE")
            End Get
            Set(value As Single)
                Me("PORCENTAJE") = value
            End Set
        End Property
        Public Property IMPORTE_NETO As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_NETO")
            End Get
            Set(value As Decimal)
                Me("IMPORTE_NETO") = value
            End Set
        End Property
        Public Property IMPORTE_RETENIDO As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_RETENIDO")
            End Get
            Set(value As Decimal)
                Me("IMPORTE_RETENIDO") = value
            End Set
        End Property
        ''' <summary>
        ''' NUMERO_CERTIFICADO is an Integer here, unlike the String column of the VAT withholding
        ''' tables.
        ''' </summary>
        Public Property NUMERO_CERTIFICADO As Integer
            Get
                Return Valor(Of Integer)("NUMERO_CERTIFICADO")
            End Get
            Set(value As Integer)
                Me("NUMERO_CERTIFICADO") = value
            End Set
        End Property
        Public Property DESCRIPCION As String
            Get
                Return Valor(Of String)("DESCRIPCION")
            End Get
            Set(value As String)
                Me("DESCRIPCION") = value
            End Set
        End Property
        Public Property CODIGO_JURISDICCION As Short
            Get
                Return Valor(Of Short)("CODIGO_JURISDICCION")
            End Get
            Set(value As Short)
                Me("CODIGO_JURISDICCION") = value
            End Set
        End Property
        Public Property CODIGO_REGIMEN As String
            Get
                Return Valor(Of String)("CODIGO_REGIMEN")
            End Get
            Set(value As String)
                Me("CODIGO_REGIMEN") = value
            End Set
        End Property
        Public Property RENGLON_IMPUTACION As Short
            Get
                Return Valor(Of Short)("RENGLON_IMPUTACION")
            End Get
            Set(value As Short)
                Me("RENGLON_IMPUTACION") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Table of other withholdings applied, with 7 columns and no primary key. TIPO tells the kind
    ''' apart as a Byte code.
    ''' </summary>
    Public Class ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSDataTable
        Inherits TablaTipada(Of ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSRow)

        Public Sub New()
            ' Worked layout: TIPO (Byte) at position 3, NUMERO_CERTIFICADO (Integer) at 4,
            ' IMPORTE_RETENIDO (Decimal) at 5, RENGLON_IMPUTACION (Short) at 6.
            MyBase.New("ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS", {"REGISTRO_CUIT", "NUMERO_LOCAL", "REGISTRO", "TIPO", "NUMERO_CERTIFICADO", "IMPORTE_RETENIDO", "RENGLON_IMPUTACION"}, {GetType(Integer), GetType(Byte), GetType(Integer), GetType(Byte), GetType(Integer), GetType(Decimal), GetType(Short)})
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn As DataColumn
            Get
                Return Columns("REGISTRO_CUIT")
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn As DataColumn
            Get
                Return Columns("NUMERO_LOCAL")
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn As DataColumn
            Get
                Return Columns("REGISTRO")
            End Get
        End Property

        Public ReadOnly Property TIPOColumn As DataColumn
            Get
                Return Columns("TIPO")
            End Get
        End Property

        Public ReadOnly Property NUMERO_CERTIFICADOColumn As DataColumn
            Get
                Return Columns("NUMERO_CERTIFICADO")
            End Get
        End Property

        Public ReadOnly Property IMPORTE_RETENIDOColumn As DataColumn
            Get
                Return Columns("IMPORTE_RETENIDO")
            End Get
        End Property

        Public ReadOnly Property RENGLON_IMPUTACIONColumn As DataColumn
            Get
                Return Columns("RENGLON_IMPUTACION")
            End Get
        End Property

        ''' <summary>
        ''' The new row is detached with all seven columns DBNull.
        ''' </summary>
        Public Function NewASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSRow() As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSRow
            Return CType(NewRow(), ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSRow)
        End Function

        ''' <summary>
        ''' Rows.Add marks the row Added, with no uniqueness check.
        ''' </summary>
        Public Sub AddASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSRow(ByVal row As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSRow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The row is removed immediately and leaves no trace in GetChanges.
        ''' </summary>
        Public Sub RemoveASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSRow(ByVal row As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSRow)
            Rows.Remove(row)
        End Sub

    End Class

    Public Class ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSRow
        Inherits FilaTipada

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property REGISTRO_CUIT As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_CUIT")
            End Get
            Set(value As Integer)
                Me("REGISTRO_CUIT") = value
            End Set
        End Property
        Public Property NUMERO_LOCAL As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL")
            End Get
            Set(value As Byte)
                Me("NUMERO_LOCAL") = value
            End Set
        End Property
        Public Property REGISTRO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO")
            End Get
            Set(value As Integer)
                Me("REGISTRO") = value
            End Set
        End Property
        ''' <summary>
        ''' TIPO has no null test. A new row throws on this read until a code is assigned, and any
        ''' Byte is accepted.
        ''' </summary>
        Public Property TIPO As Byte
            Get
                Return Valor(Of Byte)("TIPO")
            End Get
            Set(value As Byte)
                Me("TIPO") = value
            End Set
        End Property
        Public Property NUMERO_CERTIFICADO As Integer
            Get
                Return Valor(Of Integer)("NUMERO_CERTIFICADO")
            End Get
            Set(value As Integer)
                Me("NUMERO_CERTIFICADO") = value
            End Set
        End Property
        Public Property IMPORTE_RETENIDO As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_RETENIDO")
            End Get
            Set(value As Decimal)
                Me("IMPORTE_RETENIDO") = value
            End Set
        End Property
        Public Property RENGLON_IMPUTACION As Short
            Get
                Return Valor(Of Short)("RENGLON_IMPUTACION")
            End Get
            Set(value As Short)
                Me("RENGLON_IMPUTACION") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Table of gross-income withholdings suffered, with 9 columns and no primary key.
    ''' </summary>
    Public Class ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBBDataTable
        Inherits TablaTipada(Of ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBBRow)

        Public Sub New()
            ' Worked layout: CODIGO_JURISDICCION (Short) at position 3, FECHA (Date) at 4,
            ' NUMERO_SUCURSAL (String) at 5, NUMERO_CONSTANCIA (Integer) at 6, then IMPORTE and
            ' RENGLON_IMPUTACION.
            MyBase.New("ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB", {"REGISTRO_CUIT", "NUMERO_LOCAL", "REGISTRO", "CODIGO_JURISDICCION", "FECHA", "NUMERO_SUCURSAL", "NUMERO_CONSTANCIA", "IMPORTE", "RENGLON_IMPUTACION"}, {GetType(Integer), GetType(Byte), GetType(Integer), GetType(Short), GetType(Date), GetType(String), GetType(Integer), GetType(Decimal), GetType(Short)})
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn As DataColumn
            Get
                Return Columns("REGISTRO_CUIT")
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn As DataColumn
            Get
                Return Columns("NUMERO_LOCAL")
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn As DataColumn
            Get
                Return Columns("REGISTRO")
            End Get
        End Property

        Public ReadOnly Property CODIGO_JURISDICCIONColumn As DataColumn
            Get
                Return Columns("CODIGO_JURISDICCION")
            End Get
        End Property

        Public ReadOnly Property FECHAColumn As DataColumn
            Get
                Return Columns("FECHA")
            End Get
        End Property

        Public ReadOnly Property NUMERO_CONSTANCIAColumn As DataColumn
            Get
                Return Columns("NUMERO_CONSTANCIA")
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn As DataColumn
            Get
                Return Columns("IMPORTE")
            End Get
        End Property

        Public ReadOnly Property RENGLON_IMPUTACIONColumn As DataColumn
            Get
                Return Columns("RENGLON_IMPUTACION")
            End Get
        End Property

        ''' <summary>
        ''' The new row is detached with all nine columns DBNull.
        ''' </summary>
        Public Function NewASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBBRow() As ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBBRow
            Return CType(NewRow(), ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBBRow)
        End Function

        ''' <summary>
        ''' Rows.Add marks the row Added, with no duplicate check.
        ''' </summary>
        Public Sub AddASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBBRow(ByVal row As ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBBRow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Removal is immediate and is not recorded as a deletion.
        ''' </summary>
        Public Sub RemoveASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBBRow(ByVal row As ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBBRow)
            Rows.Remove(row)
        End Sub

    End Class

    Public Class ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBBRow
        Inherits FilaTipada

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property REGISTRO_CUIT As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_CUIT")
            End Get
            Set(value As Integer)
                Me("REGISTRO_CUIT") = value
            End Set
        End Property
        Public Property NUMERO_LOCAL As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL")
            End Get
            Set(value As Byte)
                Me("NUMERO_LOCAL") = value
            End Set
        End Property
        Public Property REGISTRO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO")
            End Get
            Set(value As Integer)
                Me("REGISTRO") = value
            End Set
        End Property
        Public Property CODIGO_JURISDICCION As Short
            Get
                Return Valor(Of Short)("CODIGO_JURISDICCION")
            End Get
            Set(value As Short)
                Me("CODIGO_JURISDICCION") = value
            End Set
        End Property
        Public Property FECHA As Date
            Get
                Return Valor(Of Date)("FECHA")
            End Get
            Set(value As Date)
                Me("FECHA") = value
            End Set
        End Property
        ''' <summary>
        ''' FECHA may be DBNull, so test it before reading the typed Date, which throws.
        ''' </summary>
        Public Function IsFECHANull() As Boolean
            Return IsNull("FECHA")
        End Function
        ''' <summary>
        ''' NUMERO_SUCURSAL is text while NUMERO_CONSTANCIA below is an Integer, so leading zeros
        ''' are kept only in the branch number.
        ''' </summary>
        Public Property NUMERO_SUCURSAL As String
            Get
                Return Valor(Of String)("NUMERO_SUCURSAL")
            End Get
            Set(value As String)
                Me("NUMERO_SUCURSAL") = value
            End Set
        End Property
        Public Property NUMERO_CONSTANCIA As Integer
            Get
                Return Valor(Of Integer)("NUMERO_CONSTANCIA")
            End Get
            Set(value As Integer)
                Me("NUMERO_CONSTANCIA") = value
            End Set
        End Property
        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE") = value
            End Set
        End Property
        ''' <summary>
        ''' IMPORTE may be DBNull, so test it here first.
        ''' </summary>
        Public Function IsIMPORTENull() As Boolean
            Return IsNull("IMPORTE")
        End Function
        Public Property RENGLON_IMPUTACION As Short
            Get
                Return Valor(Of Short)("RENGLON_IMPUTACION")
            End Get
            Set(value As Short)
                Me("RENGLON_IMPUTACION") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Table of VAT withholdings suffered, with the same 8 columns and types as
    ''' ASIENTOS_TESORERIA_RETENCION_IVA and no primary key.
    ''' </summary>
    Public Class ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVADataTable
        Inherits TablaTipada(Of ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVARow)

        Public Sub New()
            ' Column names and order match the VAT withholdings table exactly, so a row's values
            ' can be copied column by column between the two.
            MyBase.New("ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVA", {"REGISTRO_CUIT", "NUMERO_LOCAL", "REGISTRO", "FECHA", "CODIGO_REGIMEN", "NUMERO_CERTIFICADO", "IMPORTE", "RENGLON_IMPUTACION"}, {GetType(Integer), GetType(Byte), GetType(Integer), GetType(Date), GetType(String), GetType(String), GetType(Decimal), GetType(Short)})
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn As DataColumn
            Get
                Return Columns("REGISTRO_CUIT")
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn As DataColumn
            Get
                Return Columns("NUMERO_LOCAL")
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn As DataColumn
            Get
                Return Columns("REGISTRO")
            End Get
        End Property

        Public ReadOnly Property FECHAColumn As DataColumn
            Get
                Return Columns("FECHA")
            End Get
        End Property

        Public ReadOnly Property CODIGO_REGIMENColumn As DataColumn
            Get
                Return Columns("CODIGO_REGIMEN")
            End Get
        End Property

        Public ReadOnly Property NUMERO_CERTIFICADOColumn As DataColumn
            Get
                Return Columns("NUMERO_CERTIFICADO")
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn As DataColumn
            Get
                Return Columns("IMPORTE")
            End Get
        End Property

        Public ReadOnly Property RENGLON_IMPUTACIONColumn As DataColumn
            Get
                Return Columns("RENGLON_IMPUTACION")
            End Get
        End Property

        ''' <summary>
        ''' The new row is detached with all eight columns DBNull.
        ''' </summary>
        Public Function NewASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVARow() As ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVARow
            Return CType(NewRow(), ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVARow)
        End Function

        ''' <summary>
        ''' Rows.Add marks the row Added. There is no key on this table.
        ''' </summary>
        Public Sub AddASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVARow(ByVal row As ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVARow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The row is taken out at once instead of being marked Deleted.
        ''' </summary>
        Public Sub RemoveASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVARow(ByVal row As ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVARow)
            Rows.Remove(row)
        End Sub

    End Class

    Public Class ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVARow
        Inherits FilaTipada

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property REGISTRO_CUIT As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_CUIT")
            End Get
            Set(value As Integer)
                Me("REGISTRO_CUIT") = value
            End Set
        End Property
        Public Property NUMERO_LOCAL As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL")
            End Get
            Set(value As Byte)
                Me("NUMERO_LOCAL") = value
            End Set
        End Property
        Public Property REGISTRO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO")
            End Get
            Set(value As Integer)
                Me("REGISTRO") = value
            End Set
        End Property
        Public Property FECHA As Date
            Get
                Return Valor(Of Date)("FECHA")
            End Get
            Set(value As Date)
                Me("FECHA") = value
            End Set
        End Property
        ''' <summary>
        ''' FECHA may be DBNull, so test it before the typed read.
        ''' </summary>
        Public Function IsFECHANull() As Boolean
            Return IsNull("FECHA")
        End Function
        Public Property CODIGO_REGIMEN As String
            Get
                Return Valor(Of String)("CODIGO_REGIMEN")
            End Get
            Set(value As String)
                Me("CODIGO_REGIMEN") = value
            End Set
        End Property
        ''' <summary>
        ''' NUMERO_CERTIFICADO is text here, as in the VAT withholdings table.
        ''' </summary>
        Public Property NUMERO_CERTIFICADO As String
            Get
                Return Valor(Of String)("NUMERO_CERTIFICADO")
            End Get
            Set(value As String)
                Me("NUMERO_CERTIFICADO") = value
            End Set
        End Property
        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE") = value
            End Set
        End Property
        ''' <summary>
        ''' IMPORTE throws on DBNull when read, so test it with this first.
        ''' </summary>
        Public Function IsIMPORTENull() As Boolean
            Return IsNull("IMPORTE")
        End Function
        Public Property RENGLON_IMPUTACION As Short
            Get
                Return Valor(Of Short)("RENGLON_IMPUTACION")
            End Get
            Set(value As Short)
                Me("RENGLON_IMPUTACION") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Table of credit-card payments with 7 columns and no primary key. Its layout matches
    ''' ASIENTOS_TESORERIA_TARJETAS_DEBITO.
    ''' </summary>
    Public Class ASIENTOS_TESORERIA_TARJETAS_CREDITODataTable
        Inherits TablaTipada(Of ASIENTOS_TESORERIA_TARJETAS_CREDITORow)

        Public Sub New()
            ' Worked layout: NOMBRE and NUMERO_CUPON (String) at positions 3 and 4, IMPORTE
            ' (Decimal) at 5, RENGLON_IMPUTACION (Short) at 6.
            MyBase.New("ASIENTOS_TESORERIA_TARJETAS_CREDITO", {"REGISTRO_CUIT", "NUMERO_LOCAL", "REGISTRO", "NOMBRE", "NUMERO_CUPON", "IMPORTE", "RENGLON_IMPUTACION"}, {GetType(Integer), GetType(Byte), GetType(Integer), GetType(String), GetType(String), GetType(Decimal), GetType(Short)})
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn As DataColumn
            Get
                Return Columns("REGISTRO_CUIT")
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn As DataColumn
            Get
                Return Columns("NUMERO_LOCAL")
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn As DataColumn
            Get
                Return Columns("REGISTRO")
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn As DataColumn
            Get
                Return Columns("NOMBRE")
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn As DataColumn
            Get
                Return Columns("IMPORTE")
            End Get
        End Property

        Public ReadOnly Property RENGLON_IMPUTACIONColumn As DataColumn
            Get
                Return Columns("RENGLON_IMPUTACION")
            End Get
        End Property

        ''' <summary>
        ''' The new row is detached with all seven columns DBNull.
        ''' </summary>
        Public Function NewASIENTOS_TESORERIA_TARJETAS_CREDITORow() As ASIENTOS_TESORERIA_TARJETAS_CREDITORow
            Return CType(NewRow(), ASIENTOS_TESORERIA_TARJETAS_CREDITORow)
        End Function

        ''' <summary>
        ''' Rows.Add marks the row Added. The same coupon can appear twice, since nothing is unique
        ''' here.
        ''' </summary>
        Public Sub AddASIENTOS_TESORERIA_TARJETAS_CREDITORow(ByVal row As ASIENTOS_TESORERIA_TARJETAS_CREDITORow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The row is removed outright instead of being marked Deleted.
        ''' </summary>
        Public Sub RemoveASIENTOS_TESORERIA_TARJETAS_CREDITORow(ByVal row As ASIENTOS_TESORERIA_TARJETAS_CREDITORow)
            Rows.Remove(row)
        End Sub

    End Class

    Public Class ASIENTOS_TESORERIA_TARJETAS_CREDITORow
        Inherits FilaTipada

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property REGISTRO_CUIT As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_CUIT")
            End Get
            Set(value As Integer)
                Me("REGISTRO_CUIT") = value
            End Set
        End Property
        Public Property NUMERO_LOCAL As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL")
            End Get
            Set(value As Byte)
                Me("NUMERO_LOCAL") = value
            End Set
        End Property
        Public Property REGISTRO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO")
            End Get
            Set(value As Integer)
                Me("REGISTRO") = value
            End Set
        End Property
        Public Property NOMBRE As String
            Get
                Return Valor(Of String)("NOMBRE")
            End Get
            Set(value As String)
                Me("NOMBRE") = value
            End Set
        End Property
        Public Function IsNOMBRENull() As Boolean
            Return IsNull("NOMBRE")
        End Function
        ''' <summary>
        ''' After this, IsNOMBRENull returns True and reading NOMBRE throws until a name is stored
        ''' again.
        ''' </summary>
        Public Sub SetNOMBRENull()
            Me("NOMBRE") = DBNull.Value
        End Sub
        ''' <summary>
        ''' NUMERO_CUPON is text, so a coupon number keeps its leading zeros.
        ''' </summary>
        Public Property NUMERO_CUPON As String
            Get
                Return Valor(Of String)("NUMERO_CUPON")
            End Get
            Set(value As String)
                Me("NUMERO_CUPON") = value
            End Set
        End Property
        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE") = value
            End Set
        End Property
        Public Function IsIMPORTENull() As Boolean
            Return IsNull("IMPORTE")
        End Function
        Public Property RENGLON_IMPUTACION As Short
            Get
                Return Valor(Of Short)("RENGLON_IMPUTACION")
            End Get
            Set(value As Short)
                Me("RENGLON_IMPUTACION") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Table of debit-card payments with the same 7 columns and types as the credit-card table and
    ''' no primary key.
    ''' </summary>
    Public Class ASIENTOS_TESORERIA_TARJETAS_DEBITODataTable
        Inherits TablaTipada(Of ASIENTOS_TESORERIA_TARJETAS_DEBITORow)

        Public Sub New()
            MyBase.New("ASIENTOS_TESORERIA_TARJETAS_DEBITO", {"REGISTRO_CUIT", "NUMERO_LOCAL", "REGISTRO", "NOMBRE", "NUMERO_CUPON", "IMPORTE", "RENGLON_IMPUTACION"}, {GetType(Integer), GetType(Byte), GetType(Integer), GetType(String), GetType(String), GetType(Decimal), GetType(Short)})
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn As DataColumn
            Get
                Return Columns("REGISTRO_CUIT")
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn As DataColumn
            Get
                Return Columns("NUMERO_LOCAL")
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn As DataColumn
            Get
                Return Columns("REGISTRO")
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn As DataColumn
            Get
                Return Columns("NOMBRE")
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn As DataColumn
            Get
                Return Columns("IMPORTE")
            End Get
        End Property

        Public ReadOnly Property RENGLON_IMPUTACIONColumn As DataColumn
            Get
                Return Columns("RENGLON_IMPUTACION")
            End Get
        End Property

        ''' <summary>
        ''' The new row is detached with all columns DBNull.
        ''' </summary>
        Public Function NewASIENTOS_TESORERIA_TARJETAS_DEBITORow() As ASIENTOS_TESORERIA_TARJETAS_DEBITORow
            Return CType(NewRow(), ASIENTOS_TESORERIA_TARJETAS_DEBITORow)
        End Function

        ''' <summary>
        ''' Rows.Add marks the row Added, with no duplicate check.
        ''' </summary>
        Public Sub AddASIENTOS_TESORERIA_TARJETAS_DEBITORow(ByVal row As ASIENTOS_TESORERIA_TARJETAS_DEBITORow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Removal is immediate and is not reported as a deletion.
        ''' </summary>
        Public Sub RemoveASIENTOS_TESORERIA_TARJETAS_DEBITORow(ByVal row As ASIENTOS_TESORERIA_TARJETAS_DEBITORow)
            Rows.Remove(row)
        End Sub

    End Class

    Public Class ASIENTOS_TESORERIA_TARJETAS_DEBITORow
        Inherits FilaTipada

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property REGISTRO_CUIT As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_CUIT")
            End Get
            Set(value As Integer)
                Me("REGISTRO_CUIT") = value
            End Set
        End Property
        Public Property NUMERO_LOCAL As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL")
            End Get
            Set(value As Byte)
                Me("NUMERO_LOCAL") = value
            End Set
        End Property
        Public Property REGISTRO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO")
            End Get
            Set(value As Integer)
                Me("REGISTRO") = value
            End Set
        End Property
        Public Property NOMBRE As String
            Get
                Return Valor(Of String)("NOMBRE")
            End Get
            Set(value As String)
                Me("NOMBRE") = value
            End Set
        End Property
        Public Function IsNOMBRENull() As Boolean
            Return IsNull("NOMBRE")
        End Function
        ''' <summary>
        ''' Stores DBNull, so IsNOMBRENull becomes True and the NOMBRE getter throws until it is set
        ''' again.
        ''' </summary>
        Public Sub SetNOMBRENull()
            Me("NOMBRE") = DBNull.Value
        End Sub
        Public Property NUMERO_CUPON As String
            Get
                Return Valor(Of String)("NUMERO_CUPON")
            End Get
            Set(value As String)
                Me("NUMERO_CUPON") = value
            End Set
        End Property
        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE") = value
            End Set
        End Property
        Public Function IsIMPORTENull() As Boolean
            Return IsNull("IMPORTE")
        End Function
        Public Property RENGLON_IMPUTACION As Short
            Get
                Return Valor(Of Short)("RENGLON_IMPUTACION")
            End Get
            Set(value As Short)
                Me("RENGLON_IMPUTACION") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Table of outgoing transfers with 9 columns and no primary key. It has the deposit table's
    ''' columns except REGISTRO_INTERNO.
    ''' </summary>
    Public Class ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOSDataTable
        Inherits TablaTipada(Of ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOSRow)

        Public Sub New()
            ' Worked layout: the four bank strings at positions 3 to 6, IMPORTE (Decimal) at 7,
            ' RENGLON_IMPUTACION (Short) at 8.
            MyBase.New("ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS", {"REGISTRO_CUIT", "NUMERO_LOCAL", "REGISTRO", "CODIGO_BANCO", "CODIGO_SUCURSAL", "NOMBRE_BANCO", "NUMERO_CUENTA", "IMPORTE", "RENGLON_IMPUTACION"}, {GetType(Integer), GetType(Byte), GetType(Integer), GetType(String), GetType(String), GetType(String), GetType(String), GetType(Decimal), GetType(Short)})
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn As DataColumn
            Get
                Return Columns("REGISTRO_CUIT")
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn As DataColumn
            Get
                Return Columns("NUMERO_LOCAL")
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn As DataColumn
            Get
                Return Columns("REGISTRO")
            End Get
        End Property

        Public ReadOnly Property CODIGO_BANCOColumn As DataColumn
            Get
                Return Columns("CODIGO_BANCO")
            End Get
        End Property

        Public ReadOnly Property CODIGO_SUCURSALColumn As DataColumn
            Get
                Return Columns("CODIGO_SUCURSAL")
            End Get
        End Property

        Public ReadOnly Property NUMERO_CUENTAColumn As DataColumn
            Get
                Return Columns("NUMERO_CUENTA")
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn As DataColumn
            Get
                Return Columns("IMPORTE")
            End Get
        End Property

        Public ReadOnly Property RENGLON_IMPUTACIONColumn As DataColumn
            Get
                Return Columns("RENGLON_IMPUTACION")
            End Get
        End Property

        ''' <summary>
        ''' The new row is detached with all nine columns DBNull.
        ''' </summary>
        Public Function NewASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOSRow() As ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOSRow
            Return CType(NewRow(), ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOSRow)
        End Function

        ''' <summary>
        ''' Rows.Add marks the row Added, with no key check.
        ''' </summary>
        Public Sub AddASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOSRow(ByVal row As ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOSRow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The row is removed at once instead of being marked Deleted.
        ''' </summary>
        Public Sub RemoveASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOSRow(ByVal row As ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOSRow)
            Rows.Remove(row)
        End Sub

    End Class

    Public Class ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOSRow
        Inherits FilaTipada

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property REGISTRO_CUIT As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_CUIT")
            End Get
            Set(value As Integer)
                Me("REGISTRO_CUIT") = value
            End Set
        End Property
        Public Property NUMERO_LOCAL As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL")
            End Get
            Set(value As Byte)
                Me("NUMERO_LOCAL") = value
            End Set
        End Property
        Public Property REGISTRO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO")
            End Get
            Set(value As Integer)
                Me("REGISTRO") = value
            End Set
        End Property
        Public Property CODIGO_BANCO As String
            Get
                Return Valor(Of String)("CODIGO_BANCO")
            End Get
            Set(value As String)
                Me("CODIGO_BANCO") = value
            End Set
        End Property
        Public Property CODIGO_SUCURSAL As String
            Get
                Return Valor(Of String)("CODIGO_SUCURSAL")
            End Get
            Set(value As String)
                Me("CODIGO_SUCURSAL") = value
            End Set
        End Property
        Public Property NOMBRE_BANCO As String
            Get
                Return Valor(Of String)("NOMBRE_BANCO")
            End Get
            Set(value As String)
                Me("NOMBRE_BANCO") = value
            End Set
        End Property
        Public Property NUMERO_CUENTA As String
            Get
                Return Valor(Of String)("NUMERO_CUENTA")
            End Get
            Set(value As String)
                Me("NUMERO_CUENTA") = value
            End Set
        End Property
        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE") = value
            End Set
        End Property
        ''' <summary>
        ''' IMPORTE may be DBNull, so test it before reading.
        ''' </summary>
        Public Function IsIMPORTENull() As Boolean
            Return IsNull("IMPORTE")
        End Function
        Public Property RENGLON_IMPUTACION As Short
            Get
                Return Valor(Of Short)("RENGLON_IMPUTACION")
            End Get
            Set(value As Short)
                Me("RENGLON_IMPUTACION") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Table of purchase vouchers applied, with 12 columns and no primary key. It holds the
    ''' voucher's own amount and the amount applied separately.
    ''' </summary>
    Public Class ASIENTOS_TESORERIA_VALES_COMPRADataTable
        Inherits TablaTipada(Of ASIENTOS_TESORERIA_VALES_COMPRARow)

        Public Sub New()
            ' Worked layout: REGISTRO_VALE_COMPRA (Integer) at position 3, SERIE (String) and
            ' NUMERO (Integer) at 4 and 5, FECHA (Date) at 6, IMPORTE_VALE and IMPORTE (Decimal)
            ' at 9 and 10.
            MyBase.New("ASIENTOS_TESORERIA_VALES_COMPRA", {"REGISTRO_CUIT", "NUMERO_LOCAL", "REGISTRO", "REGISTRO_VALE_COMPRA", "SERIE", "NUMERO", "FECHA", "NOMBRE", "USUARIO", "IMPORTE_VALE", "IMPORTE", "RENGLON_IMPUTACION"}, {GetType(Integer), GetType(Byte), GetType(Integer), GetType(Integer), GetType(String), GetType(Integer), GetType(Date), GetType(String), GetType(String), GetType(Decimal), GetType(Decimal), GetType(Short)})
        End Sub

        Public ReadOnly Property REGISTRO_CUITColumn As DataColumn
            Get
                Return Columns("REGISTRO_CUIT")
            End Get
        End Property

        Public ReadOnly Property NUMERO_LOCALColumn As DataColumn
            Get
                Return Columns("NUMERO_LOCAL")
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn As DataColumn
            Get
                Return Columns("REGISTRO")
            End Get
        End Property

        Public ReadOnly Property REGISTRO_VALE_COMPRAColumn As DataColumn
            Get
                Return Columns("REGISTRO_VALE_COMPRA")
            End Get
        End Property

        Public ReadOnly Property SERIEColumn As DataColumn
            Get
                Return Columns("SERIE")
            End Get
        End Property

        Public ReadOnly Property NUMEROColumn As DataColumn
            Get
                Return Columns("NUMERO")
            End Get
        End Property

        Public ReadOnly Property FECHAColumn As DataColumn
            Get
                Return Columns("FECHA")
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn As DataColumn
            Get
                Return Columns("NOMBRE")
            End Get
        End Property

        Public ReadOnly Property USUARIOColumn As DataColumn
            Get
                Return Columns("USUARIO")
            End Get
        End Property

        Public ReadOnly Property IMPORTE_VALEColumn As DataColumn
            Get
                Return Columns("IMPORTE_VALE")
            End Get
        End Property

        Public ReadOnly Property IMPORTEColumn As DataColumn
            Get
                Return Columns("IMPORTE")
            End Get
        End Property

        Public ReadOnly Property RENGLON_IMPUTACIONColumn As DataColumn
            Get
                Return Columns("RENGLON_IMPUTACION")
            End Get
        End Property

        ''' <summary>
        ''' The new row is detached with all twelve columns DBNull.
        ''' </summary>
        Public Function NewASIENTOS_TESORERIA_VALES_COMPRARow() As ASIENTOS_TESORERIA_VALES_COMPRARow
            Return CType(NewRow(), ASIENTOS_TESORERIA_VALES_COMPRARow)
        End Function

        ''' <summary>
        ''' Rows.Add marks the row Added. The same voucher can be added twice, since nothing is
        ''' unique here.
        ''' </summary>
        Public Sub AddASIENTOS_TESORERIA_VALES_COMPRARow(ByVal row As ASIENTOS_TESORERIA_VALES_COMPRARow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Removal is immediate and leaves nothing for GetChanges to report.
        ''' </summary>
        Public Sub RemoveASIENTOS_TESORERIA_VALES_COMPRARow(ByVal row As ASIENTOS_TESORERIA_VALES_COMPRARow)
            Rows.Remove(row)
        End Sub

    End Class

    Public Class ASIENTOS_TESORERIA_VALES_COMPRARow
        Inherits FilaTipada

        Protected Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property REGISTRO_CUIT As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_CUIT")
            End Get
            Set(value As Integer)
                Me("REGISTRO_CUIT") = value
            End Set
        End Property
        Public Property NUMERO_LOCAL As Byte
            Get
                Return Valor(Of Byte)("NUMERO_LOCAL")
            End Get
            Set(value As Byte)
                Me("NUMERO_LOCAL") = value
            End Set
        End Property
        Public Property REGISTRO As Integer
            Get
                Return Valor(Of Integer)("REGISTRO")
            End Get
            Set(value As Integer)
                Me("REGISTRO") = value
            End Set
        End Property
        Public Property REGISTRO_VALE_COMPRA As Integer
            Get
                Return Valor(Of Integer)("REGISTRO_VALE_COMPRA")
            End Get
            Set(value As Integer)
                Me("REGISTRO_VALE_COMPRA") = value
            End Set
        End Property
        Public Property SERIE As String
            Get
                Return Valor(Of String)("SERIE")
            End Get
            Set(value As String)
                Me("SERIE") = value
            End Set
        End Property
        Public Property NUMERO As Integer
            Get
                Return Valor(Of Integer)("NUMERO")
            End Get
            Set(value As Integer)
                Me("NUMERO") = value
            End Set
        End Property
        ''' <summary>
        ''' NUMERO is one of the columns that can be tested for DBNull and also cleared, so vouchers
        ''' without a number are expected.
        ''' </summary>
        Public Function IsNUMERONull() As Boolean
            Return IsNull("NUMERO")
        End Function
        ''' <summary>
        ''' After this, IsNUMERONull returns True and the Integer getter throws until a number is
        ''' stored.
        ''' </summary>
        Public Sub SetNUMERONull()
            Me("NUMERO") = DBNull.Value
        End Sub
        Public Property FECHA As Date
            Get
                Return Valor(Of Date)("FECHA")
            End Get
            Set(value As Date)
                Me("FECHA") = value
            End Set
        End Property
        ''' <summary>
        ''' FECHA may be DBNull, so test it here before the typed read.
        ''' </summary>
        Public Function IsFECHANull() As Boolean
            Return IsNull("FECHA")
        End Function
        Public Property NOMBRE As String
            Get
                Return Valor(Of String)("NOMBRE")
            End Get
            Set(value As String)
                Me("NOMBRE") = value
            End Set
        End Property
        Public Function IsNOMBRENull() As Boolean
            Return IsNull("NOMBRE")
        End Function
        ''' <summary>
        ''' Stores DBNull in NOMBRE. The getter then throws until a new value is set.
        ''' </summary>
        Public Sub SetNOMBRENull()
            Me("NOMBRE") = DBNull.Value
        End Sub
        Public Property USUARIO As String
            Get
                Return Valor(Of String)("USUARIO")
            End Get
            Set(value As String)
                Me("USUARIO") = value
            End Set
        End Property
        ''' <summary>
        ''' IMPORTE_VALE and IMPORTE are separate Decimal columns. The setters do not check that the
        ''' applied amount stays within the voucher's amount.
        ''' </summary>
        Public Property IMPORTE_VALE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE_VALE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE_VALE") = value
            End Set
        End Property
        Public Property IMPORTE As Decimal
            Get
                Return Valor(Of Decimal)("IMPORTE")
            End Get
            Set(value As Decimal)
                Me("IMPORTE") = value
            End Set
        End Property
        Public Function IsIMPORTENull() As Boolean
            Return IsNull("IMPORTE")
        End Function
        ''' <summary>
        ''' RENGLON_IMPUTACION is a Short that points at a line number, and nothing in this set
        ''' checks that the line exists.
        ''' </summary>
        Public Property RENGLON_IMPUTACION As Short
            Get
                Return Valor(Of Short)("RENGLON_IMPUTACION")
            End Get
            Set(value As Short)
                Me("RENGLON_IMPUTACION") = value
            End Set
        End Property
    End Class

End Class
