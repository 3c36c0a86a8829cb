Option Strict Off
Option Explicit On

Partial Public Class DataSetMovimientos_tesoreria_ordenes_pago_imprimir
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBDataTable
        Inherits Global.System.Data.TypedTableBase(Of ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow)
        
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn
        
        Private columnREGISTRO As Global.System.Data.DataColumn
        
        Private columnPORCENTAJE As Global.System.Data.DataColumn
        
        Private columnIMPORTE_NETO As Global.System.Data.DataColumn
        
        Private columnIMPORTE_RETENIDO As Global.System.Data.DataColumn
        
        Private columnNUMERO_CERTIFICADO As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        
        Private columnNUMERO_LOCAL As Global.System.Data.DataColumn
        
        Private columnCODIGO_JURISDICCION As Global.System.Data.DataColumn
        
        Private columnCODIGO_REGIMEN As Global.System.Data.DataColumn
        
        Private columnRENGLON_IMPUTACION As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowChanged As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowDeleting As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowDeleted As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AddASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow(ByVal row As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow(ByVal REGISTRO_CUIT As Integer, ByVal REGISTRO As Integer, ByVal PORCENTAJE As Single, ByVal IMPORTE_NETO As Decimal, ByVal IMPORTE_RETENIDO As Decimal, ByVal NUMERO_CERTIFICADO As Integer, ByVal DESCRIPCION As String, ByVal NUMERO_LOCAL As Byte, ByVal CODIGO_JURISDICCION As Short, ByVal CODIGO_REGIMEN As String, ByVal RENGLON_IMPUTACION As Short) As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow
            Dim rowASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow = CType(Me.NewRow,ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow)
            Dim columnValuesArray() As Object = New Object() {REGISTRO_CUIT, REGISTRO, PORCENTAJE, IMPORTE_NETO, IMPORTE_RETENIDO, NUMERO_CERTIFICADO, DESCRIPCION, NUMERO_LOCAL, CODIGO_JURISDICCION, CODIGO_REGIMEN, RENGLON_IMPUTACION}
            rowASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow)
            Return rowASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function FindByREGISTRO_CUITREGISTRONUMERO_LOCAL(ByVal REGISTRO_CUIT As Integer, ByVal REGISTRO As Integer, ByVal NUMERO_LOCAL As Byte) As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow
            Return CType(Me.Rows.Find(New Object() {REGISTRO_CUIT, REGISTRO, NUMERO_LOCAL}),ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBDataTable = CType(MyBase.Clone,ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnREGISTRO_CUIT = MyBase.Columns("REGISTRO_CUIT")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnPORCENTAJE = MyBase.Columns("PORCENTAJE")
            Me.columnIMPORTE_NETO = MyBase.Columns("IMPORTE_NETO")
            Me.columnIMPORTE_RETENIDO = MyBase.Columns("IMPORTE_RETENIDO")
            Me.columnNUMERO_CERTIFICADO = MyBase.Columns("NUMERO_CERTIFICADO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnNUMERO_LOCAL = MyBase.Columns("NUMERO_LOCAL")
            Me.columnCODIGO_JURISDICCION = MyBase.Columns("CODIGO_JURISDICCION")
            Me.columnCODIGO_REGIMEN = MyBase.Columns("CODIGO_REGIMEN")
            Me.columnRENGLON_IMPUTACION = MyBase.Columns("RENGLON_IMPUTACION")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnREGISTRO_CUIT = New Global.System.Data.DataColumn("REGISTRO_CUIT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUIT)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnPORCENTAJE = New Global.System.Data.DataColumn("PORCENTAJE", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPORCENTAJE)
            Me.columnIMPORTE_NETO = New Global.System.Data.DataColumn("IMPORTE_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_NETO)
            Me.columnIMPORTE_RETENIDO = New Global.System.Data.DataColumn("IMPORTE_RETENIDO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_RETENIDO)
            Me.columnNUMERO_CERTIFICADO = New Global.System.Data.DataColumn("NUMERO_CERTIFICADO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CERTIFICADO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnNUMERO_LOCAL = New Global.System.Data.DataColumn("NUMERO_LOCAL", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL)
            Me.columnCODIGO_JURISDICCION = New Global.System.Data.DataColumn("CODIGO_JURISDICCION", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_JURISDICCION)
            Me.columnCODIGO_REGIMEN = New Global.System.Data.DataColumn("CODIGO_REGIMEN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_REGIMEN)
            Me.columnRENGLON_IMPUTACION = New Global.System.Data.DataColumn("RENGLON_IMPUTACION", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON_IMPUTACION)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnREGISTRO_CUIT, Me.columnREGISTRO, Me.columnNUMERO_LOCAL}, true))
            Me.columnREGISTRO_CUIT.AllowDBNull = false
            Me.columnREGISTRO.AllowDBNull = false
            Me.columnDESCRIPCION.MaxLength = 50
            Me.columnNUMERO_LOCAL.AllowDBNull = false
            Me.columnCODIGO_REGIMEN.MaxLength = 10
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow() As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow
            Return CType(Me.NewRow,ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowChangedEvent) Is Nothing) Then
                RaiseEvent ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowChanged(Me, New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowChangeEvent(CType(e.Row,ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowChangingEvent) Is Nothing) Then
                RaiseEvent ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowChanging(Me, New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowChangeEvent(CType(e.Row,ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowDeletedEvent) Is Nothing) Then
                RaiseEvent ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowDeleted(Me, New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowChangeEvent(CType(e.Row,ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowDeletingEvent) Is Nothing) Then
                RaiseEvent ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowDeleting(Me, New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRowChangeEvent(CType(e.Row,ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow(ByVal row As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetMovimientos_tesoreria_ordenes_pago_imprimir = New DataSetMovimientos_tesoreria_ordenes_pago_imprimir()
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
            attribute2.FixedValue = "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBDataTable"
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
    Partial Public Class TABLA_PROVEEDORESDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_PROVEEDORESRow)
        
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn
        
        Private columnNUMERO As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnCONDICION_IVA As Global.System.Data.DataColumn
        
        Private columnTIPO_DOCUMENTO As Global.System.Data.DataColumn
        
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn
        
        Private columnNUMERO_INSCIIBB As Global.System.Data.DataColumn
        
        Private columnCALLE As Global.System.Data.DataColumn
        
        Private columnNUMERO_CASA As Global.System.Data.DataColumn
        
        Private columnPISO As Global.System.Data.DataColumn
        
        Private columnDPTO As Global.System.Data.DataColumn
        
        Private columnLOCALIDAD As Global.System.Data.DataColumn
        
        Private columnCP As Global.System.Data.DataColumn
        
        Private columnCODIGO_PROVINCIA As Global.System.Data.DataColumn
        
        Private columnCONDICION_VENTA As Global.System.Data.DataColumn
        
        Private columnTE As Global.System.Data.DataColumn
        
        Private columnMAIL As Global.System.Data.DataColumn
        
        Private columnF_ALTA As Global.System.Data.DataColumn
        
        Private columnF_MODI As Global.System.Data.DataColumn
        
        Private columnUSUARIO As Global.System.Data.DataColumn
        
        Private columnPAIS As Global.System.Data.DataColumn
        
        Private columnCODIGO_IMPUTACION As Global.System.Data.DataColumn
        
        Private columnINSCRIPTO_CONVENIO_MULTILATERAL As Global.System.Data.DataColumn
        
    End Class
    
End Class
