Option Strict Off
Option Explicit On

Partial Public Class DataSetMovimientos_recibos_imprimir
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ASIENTOS_TESORERIA_VALES_COMPRADataTable
        Inherits Global.System.Data.TypedTableBase(Of ASIENTOS_TESORERIA_VALES_COMPRARow)
        
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn
        
        Private columnNUMERO_LOCAL As Global.System.Data.DataColumn
        
        Private columnREGISTRO As Global.System.Data.DataColumn
        
        Private columnREGISTRO_VALE_COMPRA As Global.System.Data.DataColumn
        
        Private columnSERIE As Global.System.Data.DataColumn
        
        Private columnNUMERO As Global.System.Data.DataColumn
        
        Private columnFECHA As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnIMPORTE As Global.System.Data.DataColumn
        
        Private columnRENGLON_IMPUTACION As Global.System.Data.DataColumn
        
        Private columnIMPORTE_VALE As Global.System.Data.DataColumn
        
        Private columnUSUARIO As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event ASIENTOS_TESORERIA_VALES_COMPRARowChanging As ASIENTOS_TESORERIA_VALES_COMPRARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event ASIENTOS_TESORERIA_VALES_COMPRARowChanged As ASIENTOS_TESORERIA_VALES_COMPRARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event ASIENTOS_TESORERIA_VALES_COMPRARowDeleting As ASIENTOS_TESORERIA_VALES_COMPRARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event ASIENTOS_TESORERIA_VALES_COMPRARowDeleted As ASIENTOS_TESORERIA_VALES_COMPRARowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AddASIENTOS_TESORERIA_VALES_COMPRARow(ByVal row As ASIENTOS_TESORERIA_VALES_COMPRARow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddASIENTOS_TESORERIA_VALES_COMPRARow(ByVal REGISTRO_CUIT As Integer, ByVal NUMERO_LOCAL As Byte, ByVal REGISTRO As Integer, ByVal REGISTRO_VALE_COMPRA As Integer, ByVal SERIE As String, ByVal NUMERO As Integer, ByVal FECHA As Date, ByVal NOMBRE As String, ByVal IMPORTE As Decimal, ByVal RENGLON_IMPUTACION As Short, ByVal IMPORTE_VALE As Decimal, ByVal USUARIO As String) As ASIENTOS_TESORERIA_VALES_COMPRARow
            Dim rowASIENTOS_TESORERIA_VALES_COMPRARow As ASIENTOS_TESORERIA_VALES_COMPRARow = CType(Me.NewRow,ASIENTOS_TESORERIA_VALES_COMPRARow)
            Dim columnValuesArray() As Object = New Object() {REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, REGISTRO_VALE_COMPRA, SERIE, NUMERO, FECHA, NOMBRE, IMPORTE, RENGLON_IMPUTACION, IMPORTE_VALE, USUARIO}
            rowASIENTOS_TESORERIA_VALES_COMPRARow.ItemArray = columnValuesArray
            Me.Rows.Add(rowASIENTOS_TESORERIA_VALES_COMPRARow)
            Return rowASIENTOS_TESORERIA_VALES_COMPRARow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ASIENTOS_TESORERIA_VALES_COMPRADataTable = CType(MyBase.Clone,ASIENTOS_TESORERIA_VALES_COMPRADataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ASIENTOS_TESORERIA_VALES_COMPRADataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnREGISTRO_CUIT = MyBase.Columns("REGISTRO_CUIT")
            Me.columnNUMERO_LOCAL = MyBase.Columns("NUMERO_LOCAL")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnREGISTRO_VALE_COMPRA = MyBase.Columns("REGISTRO_VALE_COMPRA")
            Me.columnSERIE = MyBase.Columns("SERIE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
            Me.columnRENGLON_IMPUTACION = MyBase.Columns("RENGLON_IMPUTACION")
            Me.columnIMPORTE_VALE = MyBase.Columns("IMPORTE_VALE")
            Me.columnUSUARIO = MyBase.Columns("USUARIO")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnREGISTRO_CUIT = New Global.System.Data.DataColumn("REGISTRO_CUIT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUIT)
            Me.columnNUMERO_LOCAL = New Global.System.Data.DataColumn("NUMERO_LOCAL", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnREGISTRO_VALE_COMPRA = New Global.System.Data.DataColumn("REGISTRO_VALE_COMPRA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_VALE_COMPRA)
            Me.columnSERIE = New Global.System.Data.DataColumn("SERIE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSERIE)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
            Me.columnRENGLON_IMPUTACION = New Global.System.Data.DataColumn("RENGLON_IMPUTACION", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON_IMPUTACION)
            Me.columnIMPORTE_VALE = New Global.System.Data.DataColumn("IMPORTE_VALE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_VALE)
            Me.columnUSUARIO = New Global.System.Data.DataColumn("USUARIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSUARIO)
            Me.columnREGISTRO_CUIT.AllowDBNull = false
            Me.columnNUMERO_LOCAL.AllowDBNull = false
            Me.columnREGISTRO.AllowDBNull = false
            Me.columnSERIE.MaxLength = 1
            Me.columnNOMBRE.MaxLength = 50
            Me.columnUSUARIO.MaxLength = 30
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewASIENTOS_TESORERIA_VALES_COMPRARow() As ASIENTOS_TESORERIA_VALES_COMPRARow
            Return CType(Me.NewRow,ASIENTOS_TESORERIA_VALES_COMPRARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ASIENTOS_TESORERIA_VALES_COMPRARow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ASIENTOS_TESORERIA_VALES_COMPRARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ASIENTOS_TESORERIA_VALES_COMPRARowChanged(Me, New ASIENTOS_TESORERIA_VALES_COMPRARowChangeEvent(CType(e.Row,ASIENTOS_TESORERIA_VALES_COMPRARow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ASIENTOS_TESORERIA_VALES_COMPRARowChanging(Me, New ASIENTOS_TESORERIA_VALES_COMPRARowChangeEvent(CType(e.Row,ASIENTOS_TESORERIA_VALES_COMPRARow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ASIENTOS_TESORERIA_VALES_COMPRARowDeleted(Me, New ASIENTOS_TESORERIA_VALES_COMPRARowChangeEvent(CType(e.Row,ASIENTOS_TESORERIA_VALES_COMPRARow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ASIENTOS_TESORERIA_VALES_COMPRARowDeleting(Me, New ASIENTOS_TESORERIA_VALES_COMPRARowChangeEvent(CType(e.Row,ASIENTOS_TESORERIA_VALES_COMPRARow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveASIENTOS_TESORERIA_VALES_COMPRARow(ByVal row As ASIENTOS_TESORERIA_VALES_COMPRARow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetMovimientos_recibos_imprimir = New DataSetMovimientos_recibos_imprimir()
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
            attribute2.FixedValue = "ASIENTOS_TESORERIA_VALES_COMPRADataTable"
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
    Partial Public Class RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow)
        
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn
        
        Private columnREGISTRO As Global.System.Data.DataColumn
        
        Private columnTIPO_FORMA_EMISION As Global.System.Data.DataColumn
        
        Private columnFECHA As Global.System.Data.DataColumn
        
        Private columnNUMERO1 As Global.System.Data.DataColumn
        
        Private columnNUMERO2 As Global.System.Data.DataColumn
        
        Private columnCODIGO_IMPUTACION As Global.System.Data.DataColumn
        
        Private columnNUMERO_CLIENTE As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnTIPO_DOCUMENTO As Global.System.Data.DataColumn
        
        Private columnNUMERO_DOCUMENTO As Global.System.Data.DataColumn
        
        Private columnCALLE As Global.System.Data.DataColumn
        
        Private columnNUMERO_CASA As Global.System.Data.DataColumn
        
        Private columnPISO As Global.System.Data.DataColumn
        
        Private columnDPTO As Global.System.Data.DataColumn
        
        Private columnLOCALIDAD As Global.System.Data.DataColumn
        
        Private columnCP As Global.System.Data.DataColumn
        
        Private columnCODIGO_PROVINCIA As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        
        Private columnIMPORTE_FACTURAS As Global.System.Data.DataColumn
        
        Private columnIMPORTE_OTROS As Global.System.Data.DataColumn
        
        Private columnIMPORTE_PAGO_A_CUENTA As Global.System.Data.DataColumn
        
        Private columnIMPORTE_IMPUTACIONES_PAGOS_A_CUENTA As Global.System.Data.DataColumn
        
        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        
        Private columnIMPORTE_PAGO_A_CUENTA_IMPUTADO As Global.System.Data.DataColumn
        
        Private columnIMPORTE_RETENCIONES As Global.System.Data.DataColumn
        
        Private columnNUMERO_CAJA As Global.System.Data.DataColumn
        
        Private columnNUMERO_CIERRE_CAJA As Global.System.Data.DataColumn
        
        Private columnANULADO As Global.System.Data.DataColumn
        
        Private columnF_ALTA As Global.System.Data.DataColumn
        
        Private columnF_MODI As Global.System.Data.DataColumn
        
        Private columnUSUARIO As Global.System.Data.DataColumn
        
        Private columnFLAG_ARCHIVAR As Global.System.Data.DataColumn
        
        Private columnIMPORTE_VALES_COMPRA As Global.System.Data.DataColumn
        
        Private columnNUMERO_UNIDAD_NEGOCIO As Global.System.Data.DataColumn
        
        Private columnIMPORTE_ADELANTO_CTACTE As Global.System.Data.DataColumn
        
        Private columnIMPORTE_ADELANTO_DIFERENCIA_CAMBIO As Global.System.Data.DataColumn
        
        Private columnTIPO_MONEDA As Global.System.Data.DataColumn
        
        Private columnCOTIZACION_MONEDA As Global.System.Data.DataColumn
        
        Private columnVENDEDOR_NUMERO_PROVEEDOR As Global.System.Data.DataColumn
        
        Private columnVENDEDOR_COMISION_FACTURAS As Global.System.Data.DataColumn
        
        Private columnVENDEDOR_COMISION_ADELANTO As Global.System.Data.DataColumn
        
        Private columnVENDEDOR_COMISION_IMPUTACION_ADELANTOS As Global.System.Data.DataColumn
        
    End Class
    
End Class
