' Holds the rows of the ASIENTOS_TESORERIA table inside the
' DataSetMovimientos_tesoreria_ordenes_pago_imprimir dataset. Each field has a typed column, the
' key is made of REGISTRO_CUIT, REGISTRO and NUMERO_LOCAL, and there are typed helpers to add,
' find and remove rows. InitClass builds the columns and constraints. InitVars rebinds the column
' fields by name, and Clone relies on it so that a copied table's fields point at that table's own
' columns. NewRow goes through NewRowFromBuilder, so the rows this table creates are
' ASIENTOS_TESORERIARow objects, and the OnRow overrides run the base handling before re-raising
' each change as a typed event. GetTypedTableSchema describes the table for XML schema export and
' adds the dataset schema to the caller's set unless a matching one is found there.
Option Strict Off
Option Explicit On

Partial Public Class DataSetMovimientos_tesoreria_ordenes_pago_imprimir
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ASIENTOS_TESORERIADataTable
        Inherits Global.System.Data.TypedTableBase(Of ASIENTOS_TESORERIARow)
        
        ''' <summary>
        ''' Raised from OnRowChanged after the base table has applied the change, carrying the row
        ''' already cast to ASIENTOS_TESORERIARow together with the DataRowAction that caused it.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event ASIENTOS_TESORERIARowChanged As ASIENTOS_TESORERIARowChangeEventHandler
        
        ''' <summary>
        ''' Raised from OnRowDeleting, so handlers run before the deletion takes effect and can
        ''' still read the row's current values.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event ASIENTOS_TESORERIARowDeleting As ASIENTOS_TESORERIARowChangeEventHandler
        
        ''' <summary>
        ''' Raised from OnRowDeleted once the row has left its normal state, so its current values
        ''' can no longer be read in the usual way inside handlers.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event ASIENTOS_TESORERIARowDeleted As ASIENTOS_TESORERIARowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AddASIENTOS_TESORERIARow(ByVal row As ASIENTOS_TESORERIARow)
            ' Adds a row that was built beforehand, typically with NewASIENTOS_TESORERIARow.
            ' Rows.Add enforces the key constraint and the non-null columns, so a duplicate key or
            ' a null REGISTRO_CUIT, REGISTRO or NUMERO_LOCAL makes it throw.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddASIENTOS_TESORERIARow( _
                    ByVal REGISTRO_CUIT As Integer,  _
                    ByVal REGISTRO As Integer,  _
                    ByVal FECHA As Date,  _
                    ByVal TIPO_MOVIMIENTO As Byte,  _
                    ByVal REGISTRO_MOVIMIENTO As Integer,  _
                    ByVal COMPROBANTE_TIPO As String,  _
                    ByVal COMPROBANTE_LETRA As String,  _
                    ByVal COMPROBANTE_NUMERO1 As Integer,  _
                    ByVal COMPROBANTE_NUMERO2 As Integer,  _
                    ByVal NUMERO_CLIENTE As Integer,  _
                    ByVal NUMERO_PROVEEDOR As Integer,  _
                    ByVal TIPO_DOCUMENTO As Short,  _
                    ByVal NUMERO_DOCUMENTO As String,  _
                    ByVal NOMBRE As String,  _
                    ByVal DESCRIPCION As String,  _
                    ByVal IMPORTE_TOTAL As Decimal,  _
                    ByVal NUMERO_CAJA As Short,  _
                    ByVal NUMERO_CIERRE_CAJA As Integer,  _
                    ByVal ANULADO As Boolean,  _
                    ByVal F_ALTA As Date,  _
                    ByVal F_MODI As Date,  _
                    ByVal USUARIO As String,  _
                    ByVal NUMERO_LOCAL As Byte,  _
                    ByVal FLAG_ARCHIVAR As Boolean,  _
                    ByVal NUMERO_TRANSMISION As Integer,  _
                    ByVal TIPO_COMPROBANTE As Short,  _
                    ByVal NUMERO_LOCAL_MOVIMIENTO As Byte,  _
                    ByVal TIPO_MONEDA As Short,  _
                    ByVal COTIZACION_MONEDA As Decimal) As ASIENTOS_TESORERIARow
            ' The row comes from NewRow, so NewRowFromBuilder hands back the typed row class. At
            ' this point it is not yet part of the table.
            Dim rowASIENTOS_TESORERIARow As ASIENTOS_TESORERIARow = CType(Me.NewRow,ASIENTOS_TESORERIARow)
            ' Values must follow exactly the column order set in InitClass, because ItemArray
            ' assigns them by position: REGISTRO_CUIT lands in column 0, NUMERO_LOCAL in column 22
            ' and COTIZACION_MONEDA in column 28. Swapping two arguments here would store values
            ' in the wrong columns or fail type conversion.
            Dim columnValuesArray() As Object = New Object() {REGISTRO_CUIT, REGISTRO, FECHA, TIPO_MOVIMIENTO, REGISTRO_MOVIMIENTO, COMPROBANTE_TIPO, COMPROBANTE_LETRA, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NUMERO_CLIENTE, NUMERO_PROVEEDOR, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, DESCRIPCION, IMPORTE_TOTAL, NUMERO_CAJA, NUMERO_CIERRE_CAJA, ANULADO, F_ALTA, F_MODI, USUARIO, NUMERO_LOCAL, FLAG_ARCHIVAR, NUMERO_TRANSMISION, TIPO_COMPROBANTE, NUMERO_LOCAL_MOVIMIENTO, TIPO_MONEDA, COTIZACION_MONEDA}
            ' Assigning ItemArray checks each value against its column, so a string longer than
            ' its MaxLength is rejected here before the row is ever added. A two-character
            ' COMPROBANTE_LETRA is one example.
            rowASIENTOS_TESORERIARow.ItemArray = columnValuesArray
            ' Adding enforces the unique key. A second row with REGISTRO_CUIT 20, REGISTRO 15 and
            ' NUMERO_LOCAL 3 would throw a ConstraintException and leave the first row in place.
            Me.Rows.Add(rowASIENTOS_TESORERIARow)
            ' The returned row is already attached to the table, so later edits to it are tracked
            ' as changes of that row.
            Return rowASIENTOS_TESORERIARow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function FindByREGISTRO_CUITREGISTRONUMERO_LOCAL(ByVal REGISTRO_CUIT As Integer, ByVal REGISTRO As Integer, ByVal NUMERO_LOCAL As Byte) As ASIENTOS_TESORERIARow
            ' Rows.Find searches the primary key that InitClass sets up through its key
            ' constraint, and the values must be given in key order. For example, calling it with
            ' 20, 15 and 3 returns the row with REGISTRO_CUIT 20, REGISTRO 15 and NUMERO_LOCAL 3,
            ' or Nothing when no such row exists.
            Return CType(Me.Rows.Find(New Object() {REGISTRO_CUIT, REGISTRO, NUMERO_LOCAL}),ASIENTOS_TESORERIARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' MyBase.Clone copies the schema, constraints included, into a new table obtained from
            ' CreateInstance. It does not copy any rows.
            Dim cln As ASIENTOS_TESORERIADataTable = CType(MyBase.Clone,ASIENTOS_TESORERIADataTable)
            ' InitVars rebinds the column fields by name to the columns the cloned table actually
            ' holds, so typed accessors on the clone's rows read the clone's own columns.
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base DataTable calls this whenever it needs a new table of the same kind, as in
            ' Clone, so copies keep this typed class and its behavior.
            Return New ASIENTOS_TESORERIADataTable()
        End Function
        
        ''' <summary>
        ''' Points every column field at the table's current column with the same name. Clone
        ''' depends on this step, and the names used here must stay in step with those given in
        ''' InitClass.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            ' Each lookup is by column name, so a name missing from the table leaves its field as
            ' Nothing, and any typed access through that field then fails.
            Me.columnREGISTRO_CUIT = MyBase.Columns("REGISTRO_CUIT")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnTIPO_MOVIMIENTO = MyBase.Columns("TIPO_MOVIMIENTO")
            Me.columnREGISTRO_MOVIMIENTO = MyBase.Columns("REGISTRO_MOVIMIENTO")
            Me.columnCOMPROBANTE_TIPO = MyBase.Columns("COMPROBANTE_TIPO")
            Me.columnCOMPROBANTE_LETRA = MyBase.Columns("COMPROBANTE_LETRA")
            Me.columnCOMPROBANTE_NUMERO1 = MyBase.Columns("COMPROBANTE_NUMERO1")
            Me.columnCOMPROBANTE_NUMERO2 = MyBase.Columns("COMPROBANTE_NUMERO2")
            Me.columnNUMERO_CLIENTE = MyBase.Columns("NUMERO_CLIENTE")
            Me.columnNUMERO_PROVEEDOR = MyBase.Columns("NUMERO_PROVEEDOR")
            Me.columnTIPO_DOCUMENTO = MyBase.Columns("TIPO_DOCUMENTO")
            Me.columnNUMERO_DOCUMENTO = MyBase.Columns("NUMERO_DOCUMENTO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
            Me.columnNUMERO_CAJA = MyBase.Columns("NUMERO_CAJA")
            Me.columnNUMERO_CIERRE_CAJA = MyBase.Columns("NUMERO_CIERRE_CAJA")
            Me.columnANULADO = MyBase.Columns("ANULADO")
            Me.columnF_ALTA = MyBase.Columns("F_ALTA")
            Me.columnF_MODI = MyBase.Columns("F_MODI")
            Me.columnUSUARIO = MyBase.Columns("USUARIO")
            Me.columnNUMERO_LOCAL = MyBase.Columns("NUMERO_LOCAL")
            Me.columnFLAG_ARCHIVAR = MyBase.Columns("FLAG_ARCHIVAR")
            Me.columnNUMERO_TRANSMISION = MyBase.Columns("NUMERO_TRANSMISION")
            Me.columnTIPO_COMPROBANTE = MyBase.Columns("TIPO_COMPROBANTE")
            Me.columnNUMERO_LOCAL_MOVIMIENTO = MyBase.Columns("NUMERO_LOCAL_MOVIMIENTO")
            Me.columnTIPO_MONEDA = MyBase.Columns("TIPO_MONEDA")
            Me.columnCOTIZACION_MONEDA = MyBase.Columns("COTIZACION_MONEDA")
        End Sub
        
        ''' <summary>
        ''' Builds the table's schema in a fixed order: first the 29 columns, in the same order
        ''' AddASIENTOS_TESORERIARow passes its values, then the key constraint, then nullability
        ''' and string length limits.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            ' Each column is created with no expression and is mapped as an XML element, so its
            ' value is serialized as a child element of the row.
            Me.columnREGISTRO_CUIT = New Global.System.Data.DataColumn("REGISTRO_CUIT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUIT)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnTIPO_MOVIMIENTO = New Global.System.Data.DataColumn("TIPO_MOVIMIENTO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_MOVIMIENTO)
            Me.columnREGISTRO_MOVIMIENTO = New Global.System.Data.DataColumn("REGISTRO_MOVIMIENTO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_MOVIMIENTO)
            Me.columnCOMPROBANTE_TIPO = New Global.System.Data.DataColumn("COMPROBANTE_TIPO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMPROBANTE_TIPO)
            Me.columnCOMPROBANTE_LETRA = New Global.System.Data.DataColumn("COMPROBANTE_LETRA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMPROBANTE_LETRA)
            Me.columnCOMPROBANTE_NUMERO1 = New Global.System.Data.DataColumn("COMPROBANTE_NUMERO1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMPROBANTE_NUMERO1)
            Me.columnCOMPROBANTE_NUMERO2 = New Global.System.Data.DataColumn("COMPROBANTE_NUMERO2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMPROBANTE_NUMERO2)
            Me.columnNUMERO_CLIENTE = New Global.System.Data.DataColumn("NUMERO_CLIENTE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CLIENTE)
            Me.columnNUMERO_PROVEEDOR = New Global.System.Data.DataColumn("NUMERO_PROVEEDOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_PROVEEDOR)
            Me.columnTIPO_DOCUMENTO = New Global.System.Data.DataColumn("TIPO_DOCUMENTO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DOCUMENTO)
            Me.columnNUMERO_DOCUMENTO = New Global.System.Data.DataColumn("NUMERO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_DOCUMENTO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnIMPORTE_TOTAL = New Global.System.Data.DataColumn("IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL)
            Me.columnNUMERO_CAJA = New Global.System.Data.DataColumn("NUMERO_CAJA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CAJA)
            Me.columnNUMERO_CIERRE_CAJA = New Global.System.Data.DataColumn("NUMERO_CIERRE_CAJA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CIERRE_CAJA)
            Me.columnANULADO = New Global.System.Data.DataColumn("ANULADO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnANULADO)
            Me.columnF_ALTA = New Global.System.Data.DataColumn("F_ALTA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF_ALTA)
            Me.columnF_MODI = New Global.System.Data.DataColumn("F_MODI", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF_MODI)
            Me.columnUSUARIO = New Global.System.Data.DataColumn("USUARIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSUARIO)
            Me.columnNUMERO_LOCAL = New Global.System.Data.DataColumn("NUMERO_LOCAL", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL)
            Me.columnFLAG_ARCHIVAR = New Global.System.Data.DataColumn("FLAG_ARCHIVAR", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFLAG_ARCHIVAR)
            Me.columnNUMERO_TRANSMISION = New Global.System.Data.DataColumn("NUMERO_TRANSMISION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_TRANSMISION)
            Me.columnTIPO_COMPROBANTE = New Global.System.Data.DataColumn("TIPO_COMPROBANTE", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_COMPROBANTE)
            Me.columnNUMERO_LOCAL_MOVIMIENTO = New Global.System.Data.DataColumn("NUMERO_LOCAL_MOVIMIENTO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL_MOVIMIENTO)
            Me.columnTIPO_MONEDA = New Global.System.Data.DataColumn("TIPO_MONEDA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_MONEDA)
            Me.columnCOTIZACION_MONEDA = New Global.System.Data.DataColumn("COTIZACION_MONEDA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOTIZACION_MONEDA)
            ' The final True makes this unique constraint the table's primary key over
            ' REGISTRO_CUIT, REGISTRO and NUMERO_LOCAL, which is what
            ' FindByREGISTRO_CUITREGISTRONUMERO_LOCAL searches through Rows.Find.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnREGISTRO_CUIT, Me.columnREGISTRO, Me.columnNUMERO_LOCAL}, true))
            Me.columnREGISTRO_CUIT.AllowDBNull = false
            Me.columnREGISTRO.AllowDBNull = false
            ' String length limits are set only on these six string columns, and a longer value
            ' throws when assigned. So COMPROBANTE_LETRA holds at most one character and NOMBRE at
            ' most 50.
            Me.columnCOMPROBANTE_TIPO.MaxLength = 80
            Me.columnCOMPROBANTE_LETRA.MaxLength = 1
            Me.columnNUMERO_DOCUMENTO.MaxLength = 15
            Me.columnNOMBRE.MaxLength = 50
            Me.columnDESCRIPCION.MaxLength = 255
            Me.columnUSUARIO.MaxLength = 30
            ' Together with the two lines above, this makes the three key columns the only ones
            ' that refuse DBNull; every other column keeps the default and accepts it.
            Me.columnNUMERO_LOCAL.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewASIENTOS_TESORERIARow() As ASIENTOS_TESORERIARow
            ' The cast holds because NewRowFromBuilder makes every row created by this table an
            ' ASIENTOS_TESORERIARow. The returned row stays detached until it is passed to
            ' AddASIENTOS_TESORERIARow.
            Return CType(Me.NewRow,ASIENTOS_TESORERIARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' The base NewRow calls this factory, and that is how rows created by the table get
            ' the typed class that the casts elsewhere in this class expect.
            Return New ASIENTOS_TESORERIARow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base table which row class it holds, matching the type that
            ' NewRowFromBuilder creates.
            Return GetType(ASIENTOS_TESORERIARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handler runs first, so the change is already applied and ordinary
            ' RowChanged subscribers have run before the typed event fires.
            MyBase.OnRowChanged(e)
            ' Checking the event's backing delegate means no typed event argument is created when
            ' nobody listens. The action passed along tells handlers whether the row was added,
            ' changed, committed or rolled back.
            If (Not (Me.ASIENTOS_TESORERIARowChangedEvent) Is Nothing) Then
                RaiseEvent ASIENTOS_TESORERIARowChanged(Me, New ASIENTOS_TESORERIARowChangeEvent(CType(e.Row,ASIENTOS_TESORERIARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Runs before the change is committed to the row, so a handler that throws here
            ' prevents the change.
            MyBase.OnRowChanging(e)
            If (Not (Me.ASIENTOS_TESORERIARowChangingEvent) Is Nothing) Then
                RaiseEvent ASIENTOS_TESORERIARowChanging(Me, New ASIENTOS_TESORERIARowChangeEvent(CType(e.Row,ASIENTOS_TESORERIARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Same pattern as OnRowChanged: base notification first, then the typed event, raised
            ' only when it has subscribers.
            MyBase.OnRowDeleted(e)
            If (Not (Me.ASIENTOS_TESORERIARowDeletedEvent) Is Nothing) Then
                RaiseEvent ASIENTOS_TESORERIARowDeleted(Me, New ASIENTOS_TESORERIARowChangeEvent(CType(e.Row,ASIENTOS_TESORERIARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Fires before the row is marked deleted, so handlers of the typed event can still
            ' inspect the row as it was.
            MyBase.OnRowDeleting(e)
            If (Not (Me.ASIENTOS_TESORERIARowDeletingEvent) Is Nothing) Then
                RaiseEvent ASIENTOS_TESORERIARowDeleting(Me, New ASIENTOS_TESORERIARowChangeEvent(CType(e.Row,ASIENTOS_TESORERIARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveASIENTOS_TESORERIARow(ByVal row As ASIENTOS_TESORERIARow)
            ' Rows.Remove takes the row out of the table immediately instead of marking it
            ' deleted, so no pending deletion remains for a later update to send.
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Builds the XML schema type that represents this table in a serialized dataset, and makes
        ''' sure the caller's schema set contains the dataset schema that this type refers to.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A separate dataset instance is created here only to supply its namespace and its
            ' full schema for the steps below.
            Dim ds As DataSetMovimientos_tesoreria_ordenes_pago_imprimir = New DataSetMovimientos_tesoreria_ordenes_pago_imprimir()
            ' The first wildcard allows zero or more elements from the XML Schema namespace,
            ' validated laxly, so an inline schema may appear before the data.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' The second wildcard requires at least one element from the DataSet diffgram
            ' namespace, which is where the table's row data is carried.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' Two fixed attributes record the dataset namespace and the table type name, letting a
            ' reader map the XML back to this class.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ASIENTOS_TESORERIADataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' When the set already holds schemas for the same target namespace, each one is
            ' written out and compared with this dataset's schema before deciding whether to add
            ' it.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' s2 is reused for every candidate, so it is truncated before each write.
                        ' s1 keeps this dataset's serialized schema for the whole loop.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Only candidates whose serialized length equals that of this dataset's
                        ' schema go on to the byte-by-byte comparison; the others are skipped.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Reads both streams in step until s1 reaches its end or a pair of
                            ' bytes differs; the loop body is empty because the condition itself
                            ' does the reading.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 is treated as a match, so the type is
                            ' returned without adding the dataset schema to the set a second time.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Both streams are closed whether a match returned early, the loop finished or
                    ' an exception escaped.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no candidate matched or the namespace was absent from the set. Adding
            ' the dataset schema here lets the returned type's references resolve against the set.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
End Class
