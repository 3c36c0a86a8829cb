Option Strict Off
Option Explicit On

Partial Public Class DataSetListados_movimientos_ventas_facturas_registros_facturas
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TIPOS_CONDICION_VENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of TIPOS_CONDICION_VENTARow)
        
        Private columnTIPO As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        
        Private columnSUM_GRAVADO As Global.System.Data.DataColumn
        
        Private columnSUM_EXENTO As Global.System.Data.DataColumn
        
        Private columnSUM_NO_GRAVADO As Global.System.Data.DataColumn
        
        Private columnSUM_IVA As Global.System.Data.DataColumn
        
        Private columnSUM_PERCEPCION_IVA As Global.System.Data.DataColumn
        
        Private columnSUM_PERCEPCION_IIBB As Global.System.Data.DataColumn
        
        Private columnSUM_PERCEPCION_MUNICIPAL As Global.System.Data.DataColumn
        
        Private columnSUM_IMPUESTO_INTERNO As Global.System.Data.DataColumn
        
        Private columnSUM_IMPUESTO_ICLYGN As Global.System.Data.DataColumn
        
        Private columnSUM_IMPUESTO_TH As Global.System.Data.DataColumn
        
        Private columnSUM_PERCEPCION_IVA_NO_CATEGORIZADO As Global.System.Data.DataColumn
        
        Private columnSUM_TASA_FORESTAL As Global.System.Data.DataColumn
        
        Private columnSUM_TOTAL As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event TIPOS_CONDICION_VENTARowChanging As TIPOS_CONDICION_VENTARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event TIPOS_CONDICION_VENTARowChanged As TIPOS_CONDICION_VENTARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event TIPOS_CONDICION_VENTARowDeleting As TIPOS_CONDICION_VENTARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event TIPOS_CONDICION_VENTARowDeleted As TIPOS_CONDICION_VENTARowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AddTIPOS_CONDICION_VENTARow(ByVal row As TIPOS_CONDICION_VENTARow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddTIPOS_CONDICION_VENTARow(ByVal TIPO As Short, ByVal DESCRIPCION As String, ByVal SUM_GRAVADO As Decimal, ByVal SUM_EXENTO As Decimal, ByVal SUM_NO_GRAVADO As Decimal, ByVal SUM_IVA As Decimal, ByVal SUM_PERCEPCION_IVA As Decimal, ByVal SUM_PERCEPCION_IIBB As Decimal, ByVal SUM_PERCEPCION_MUNICIPAL As Decimal, ByVal SUM_IMPUESTO_INTERNO As Decimal, ByVal SUM_IMPUESTO_ICLYGN As Decimal, ByVal SUM_IMPUESTO_TH As Decimal, ByVal SUM_PERCEPCION_IVA_NO_CATEGORIZADO As Decimal, ByVal SUM_TASA_FORESTAL As Decimal, ByVal SUM_TOTAL As Decimal) As TIPOS_CONDICION_VENTARow
            Dim rowTIPOS_CONDICION_VENTARow As TIPOS_CONDICION_VENTARow = CType(Me.NewRow,TIPOS_CONDICION_VENTARow)
            Dim columnValuesArray() As Object = New Object() {TIPO, DESCRIPCION, SUM_GRAVADO, SUM_EXENTO, SUM_NO_GRAVADO, SUM_IVA, SUM_PERCEPCION_IVA, SUM_PERCEPCION_IIBB, SUM_PERCEPCION_MUNICIPAL, SUM_IMPUESTO_INTERNO, SUM_IMPUESTO_ICLYGN, SUM_IMPUESTO_TH, SUM_PERCEPCION_IVA_NO_CATEGORIZADO, SUM_TASA_FORESTAL, SUM_TOTAL}
            rowTIPOS_CONDICION_VENTARow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTIPOS_CONDICION_VENTARow)
            Return rowTIPOS_CONDICION_VENTARow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TIPOS_CONDICION_VENTADataTable = CType(MyBase.Clone,TIPOS_CONDICION_VENTADataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TIPOS_CONDICION_VENTADataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnTIPO = MyBase.Columns("TIPO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnSUM_GRAVADO = MyBase.Columns("SUM_GRAVADO")
            Me.columnSUM_EXENTO = MyBase.Columns("SUM_EXENTO")
            Me.columnSUM_NO_GRAVADO = MyBase.Columns("SUM_NO_GRAVADO")
            Me.columnSUM_IVA = MyBase.Columns("SUM_IVA")
            Me.columnSUM_PERCEPCION_IVA = MyBase.Columns("SUM_PERCEPCION_IVA")
            Me.columnSUM_PERCEPCION_IIBB = MyBase.Columns("SUM_PERCEPCION_IIBB")
            Me.columnSUM_PERCEPCION_MUNICIPAL = MyBase.Columns("SUM_PERCEPCION_MUNICIPAL")
            Me.columnSUM_IMPUESTO_INTERNO = MyBase.Columns("SUM_IMPUESTO_INTERNO")
            Me.columnSUM_IMPUESTO_ICLYGN = MyBase.Columns("SUM_IMPUESTO_ICLYGN")
            Me.columnSUM_IMPUESTO_TH = MyBase.Columns("SUM_IMPUESTO_TH")
            Me.columnSUM_PERCEPCION_IVA_NO_CATEGORIZADO = MyBase.Columns("SUM_PERCEPCION_IVA_NO_CATEGORIZADO")
            Me.columnSUM_TASA_FORESTAL = MyBase.Columns("SUM_TASA_FORESTAL")
            Me.columnSUM_TOTAL = MyBase.Columns("SUM_TOTAL")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnSUM_GRAVADO = New Global.System.Data.DataColumn("SUM_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_GRAVADO)
            Me.columnSUM_EXENTO = New Global.System.Data.DataColumn("SUM_EXENTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_EXENTO)
            Me.columnSUM_NO_GRAVADO = New Global.System.Data.DataColumn("SUM_NO_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_NO_GRAVADO)
            Me.columnSUM_IVA = New Global.System.Data.DataColumn("SUM_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IVA)
            Me.columnSUM_PERCEPCION_IVA = New Global.System.Data.DataColumn("SUM_PERCEPCION_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PERCEPCION_IVA)
            Me.columnSUM_PERCEPCION_IIBB = New Global.System.Data.DataColumn("SUM_PERCEPCION_IIBB", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PERCEPCION_IIBB)
            Me.columnSUM_PERCEPCION_MUNICIPAL = New Global.System.Data.DataColumn("SUM_PERCEPCION_MUNICIPAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PERCEPCION_MUNICIPAL)
            Me.columnSUM_IMPUESTO_INTERNO = New Global.System.Data.DataColumn("SUM_IMPUESTO_INTERNO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPUESTO_INTERNO)
            Me.columnSUM_IMPUESTO_ICLYGN = New Global.System.Data.DataColumn("SUM_IMPUESTO_ICLYGN", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPUESTO_ICLYGN)
            Me.columnSUM_IMPUESTO_TH = New Global.System.Data.DataColumn("SUM_IMPUESTO_TH", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPUESTO_TH)
            Me.columnSUM_PERCEPCION_IVA_NO_CATEGORIZADO = New Global.System.Data.DataColumn("SUM_PERCEPCION_IVA_NO_CATEGORIZADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_PERCEPCION_IVA_NO_CATEGORIZADO)
            Me.columnSUM_TASA_FORESTAL = New Global.System.Data.DataColumn("SUM_TASA_FORESTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_TASA_FORESTAL)
            Me.columnSUM_TOTAL = New Global.System.Data.DataColumn("SUM_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_TOTAL)
            Me.columnTIPO.Caption = "NUMERO"
            Me.columnDESCRIPCION.Caption = "TIPO_DOCUMENTO"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewTIPOS_CONDICION_VENTARow() As TIPOS_CONDICION_VENTARow
            Return CType(Me.NewRow,TIPOS_CONDICION_VENTARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TIPOS_CONDICION_VENTARow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TIPOS_CONDICION_VENTARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TIPOS_CONDICION_VENTARowChanged(Me, New TIPOS_CONDICION_VENTARowChangeEvent(CType(e.Row,TIPOS_CONDICION_VENTARow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TIPOS_CONDICION_VENTARowChanging(Me, New TIPOS_CONDICION_VENTARowChangeEvent(CType(e.Row,TIPOS_CONDICION_VENTARow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TIPOS_CONDICION_VENTARowDeleted(Me, New TIPOS_CONDICION_VENTARowChangeEvent(CType(e.Row,TIPOS_CONDICION_VENTARow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TIPOS_CONDICION_VENTARowDeleting(Me, New TIPOS_CONDICION_VENTARowChangeEvent(CType(e.Row,TIPOS_CONDICION_VENTARow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveTIPOS_CONDICION_VENTARow(ByVal row As TIPOS_CONDICION_VENTARow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetListados_movimientos_ventas_facturas_registros_facturas = New DataSetListados_movimientos_ventas_facturas_registros_facturas()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TIPOS_CONDICION_VENTADataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class TABLA_LOCALESDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_LOCALESRow)
        
        Private columnNUMERO As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        
        Private columnSUM_GRAVADO As Global.System.Data.DataColumn
        
        Private columnSUM_EXENTO As Global.System.Data.DataColumn
        
        Private columnSUM_NO_GRAVADO As Global.System.Data.DataColumn
        
        Private columnSUM_IVA As Global.System.Data.DataColumn
        
        Private columnSUM_PERCEPCION_IVA As Global.System.Data.DataColumn
        
        Private columnSUM_PERCEPCION_IIBB As Global.System.Data.DataColumn
        
        Private columnSUM_PERCEPCION_MUNICIPAL As Global.System.Data.DataColumn
        
        Private columnSUM_IMPUESTO_INTERNO As Global.System.Data.DataColumn
        
        Private columnSUM_IMPUESTO_ICLYGN As Global.System.Data.DataColumn
        
        Private columnSUM_IMPUESTO_TH As Global.System.Data.DataColumn
        
        Private columnSUM_PERCEPCION_IVA_NO_CATEGORIZADO As Global.System.Data.DataColumn
        
        Private columnSUM_TASA_FORESTAL As Global.System.Data.DataColumn
        
        Private columnSUM_TOTAL As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TABLA_LOCALES"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
    End Class
    
End Class
