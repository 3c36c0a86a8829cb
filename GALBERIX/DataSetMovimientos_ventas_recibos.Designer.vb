Option Strict Off
Option Explicit On

Partial Public Class DataSetMovimientos_ventas_recibos
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RECIBOS_FACTURASDataTable
        Inherits Global.System.Data.TypedTableBase(Of RECIBOS_FACTURASRow)
        
        Private columnNUMERO_LOCAL_FACTURA As Global.System.Data.DataColumn
        
        Private columnREGISTRO_FACTURA As Global.System.Data.DataColumn
        
        Private columnRENGLON As Global.System.Data.DataColumn
        
        Private columnTIPO_COMPROBANTE As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION_CORTA_TIPO_COMPROBANTE As Global.System.Data.DataColumn
        
        Private columnNUMERO1 As Global.System.Data.DataColumn
        
        Private columnNUMERO2 As Global.System.Data.DataColumn
        
        Private columnFECHA As Global.System.Data.DataColumn
        
        Private columnTIPO_MONEDA As Global.System.Data.DataColumn
        
        Private columnSIGNO_MONEDA As Global.System.Data.DataColumn
        
        Private columnCOTIZACION_MONEDA_FACTURA As Global.System.Data.DataColumn
        
        Private columnCOTIZACION_MONEDA_RECIBO As Global.System.Data.DataColumn
        
        Private columnIMPORTE As Global.System.Data.DataColumn
        
        Private columnIMPORTE_PESOS As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        
        Private columnSALDO_FACTURA As Global.System.Data.DataColumn
        
        Private columnCLAVE_UNICA As Global.System.Data.DataColumn
        
        Private columnNUMERO_UNIDAD_NEGOCIO As Global.System.Data.DataColumn
        
        Private columnIMPORTE_DIFERENCIA_CAMBIO As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event VENTAS_RECIBOS_FACTURASRowChanging As VENTAS_RECIBOS_FACTURASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event VENTAS_RECIBOS_FACTURASRowChanged As VENTAS_RECIBOS_FACTURASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event VENTAS_RECIBOS_FACTURASRowDeleting As VENTAS_RECIBOS_FACTURASRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event VENTAS_RECIBOS_FACTURASRowDeleted As VENTAS_RECIBOS_FACTURASRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AddRECIBOS_FACTURASRow(ByVal row As RECIBOS_FACTURASRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddRECIBOS_FACTURASRow( _
                    ByVal NUMERO_LOCAL_FACTURA As Byte,  _
                    ByVal REGISTRO_FACTURA As Integer,  _
                    ByVal RENGLON As Short,  _
                    ByVal TIPO_COMPROBANTE As Short,  _
                    ByVal DESCRIPCION_CORTA_TIPO_COMPROBANTE As String,  _
                    ByVal NUMERO1 As Integer,  _
                    ByVal NUMERO2 As Integer,  _
                    ByVal FECHA As Date,  _
                    ByVal TIPO_MONEDA As Byte,  _
                    ByVal SIGNO_MONEDA As String,  _
                    ByVal COTIZACION_MONEDA_FACTURA As Decimal,  _
                    ByVal COTIZACION_MONEDA_RECIBO As Decimal,  _
                    ByVal IMPORTE As Decimal,  _
                    ByVal IMPORTE_PESOS As Decimal,  _
                    ByVal DESCRIPCION As String,  _
                    ByVal SALDO_FACTURA As Decimal,  _
                    ByVal CLAVE_UNICA As String,  _
                    ByVal NUMERO_UNIDAD_NEGOCIO As Byte,  _
                    ByVal IMPORTE_DIFERENCIA_CAMBIO As Decimal) As RECIBOS_FACTURASRow
            Dim rowRECIBOS_FACTURASRow As RECIBOS_FACTURASRow = CType(Me.NewRow,RECIBOS_FACTURASRow)
            Dim columnValuesArray() As Object = New Object() {NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA, RENGLON, TIPO_COMPROBANTE, DESCRIPCION_CORTA_TIPO_COMPROBANTE, NUMERO1, NUMERO2, FECHA, TIPO_MONEDA, SIGNO_MONEDA, COTIZACION_MONEDA_FACTURA, COTIZACION_MONEDA_RECIBO, IMPORTE, IMPORTE_PESOS, DESCRIPCION, SALDO_FACTURA, CLAVE_UNICA, NUMERO_UNIDAD_NEGOCIO, IMPORTE_DIFERENCIA_CAMBIO}
            rowRECIBOS_FACTURASRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRECIBOS_FACTURASRow)
            Return rowRECIBOS_FACTURASRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function FindByNUMERO_LOCAL_FACTURAREGISTRO_FACTURA(ByVal NUMERO_LOCAL_FACTURA As Byte, ByVal REGISTRO_FACTURA As Integer) As RECIBOS_FACTURASRow
            Return CType(Me.Rows.Find(New Object() {NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA}),RECIBOS_FACTURASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RECIBOS_FACTURASDataTable = CType(MyBase.Clone,RECIBOS_FACTURASDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RECIBOS_FACTURASDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnNUMERO_LOCAL_FACTURA = MyBase.Columns("NUMERO_LOCAL_FACTURA")
            Me.columnREGISTRO_FACTURA = MyBase.Columns("REGISTRO_FACTURA")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnTIPO_COMPROBANTE = MyBase.Columns("TIPO_COMPROBANTE")
            Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE = MyBase.Columns("DESCRIPCION_CORTA_TIPO_COMPROBANTE")
            Me.columnNUMERO1 = MyBase.Columns("NUMERO1")
            Me.columnNUMERO2 = MyBase.Columns("NUMERO2")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnTIPO_MONEDA = MyBase.Columns("TIPO_MONEDA")
            Me.columnSIGNO_MONEDA = MyBase.Columns("SIGNO_MONEDA")
            Me.columnCOTIZACION_MONEDA_FACTURA = MyBase.Columns("COTIZACION_MONEDA_FACTURA")
            Me.columnCOTIZACION_MONEDA_RECIBO = MyBase.Columns("COTIZACION_MONEDA_RECIBO")
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
            Me.columnIMPORTE_PESOS = MyBase.Columns("IMPORTE_PESOS")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnSALDO_FACTURA = MyBase.Columns("SALDO_FACTURA")
            Me.columnCLAVE_UNICA = MyBase.Columns("CLAVE_UNICA")
            Me.columnNUMERO_UNIDAD_NEGOCIO = MyBase.Columns("NUMERO_UNIDAD_NEGOCIO")
            Me.columnIMPORTE_DIFERENCIA_CAMBIO = MyBase.Columns("IMPORTE_DIFERENCIA_CAMBIO")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnNUMERO_LOCAL_FACTURA = New Global.System.Data.DataColumn("NUMERO_LOCAL_FACTURA", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL_FACTURA)
            Me.columnREGISTRO_FACTURA = New Global.System.Data.DataColumn("REGISTRO_FACTURA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_FACTURA)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnTIPO_COMPROBANTE = New Global.System.Data.DataColumn("TIPO_COMPROBANTE", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_COMPROBANTE)
            Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE = New Global.System.Data.DataColumn("DESCRIPCION_CORTA_TIPO_COMPROBANTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE)
            Me.columnNUMERO1 = New Global.System.Data.DataColumn("NUMERO1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO1)
            Me.columnNUMERO2 = New Global.System.Data.DataColumn("NUMERO2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO2)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnTIPO_MONEDA = New Global.System.Data.DataColumn("TIPO_MONEDA", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_MONEDA)
            Me.columnSIGNO_MONEDA = New Global.System.Data.DataColumn("SIGNO_MONEDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSIGNO_MONEDA)
            Me.columnCOTIZACION_MONEDA_FACTURA = New Global.System.Data.DataColumn("COTIZACION_MONEDA_FACTURA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOTIZACION_MONEDA_FACTURA)
            Me.columnCOTIZACION_MONEDA_RECIBO = New Global.System.Data.DataColumn("COTIZACION_MONEDA_RECIBO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOTIZACION_MONEDA_RECIBO)
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
            Me.columnIMPORTE_PESOS = New Global.System.Data.DataColumn("IMPORTE_PESOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_PESOS)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnSALDO_FACTURA = New Global.System.Data.DataColumn("SALDO_FACTURA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSALDO_FACTURA)
            Me.columnCLAVE_UNICA = New Global.System.Data.DataColumn("CLAVE_UNICA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCLAVE_UNICA)
            Me.columnNUMERO_UNIDAD_NEGOCIO = New Global.System.Data.DataColumn("NUMERO_UNIDAD_NEGOCIO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_UNIDAD_NEGOCIO)
            Me.columnIMPORTE_DIFERENCIA_CAMBIO = New Global.System.Data.DataColumn("IMPORTE_DIFERENCIA_CAMBIO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_DIFERENCIA_CAMBIO)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnNUMERO_LOCAL_FACTURA, Me.columnREGISTRO_FACTURA}, true))
            Me.columnNUMERO_LOCAL_FACTURA.AllowDBNull = false
            Me.columnREGISTRO_FACTURA.AllowDBNull = false
            Me.ExtendedProperties.Add("Generator_RowChangedName", "VENTAS_RECIBOS_FACTURASRowChanged")
            Me.ExtendedProperties.Add("Generator_RowChangingName", "VENTAS_RECIBOS_FACTURASRowChanging")
            Me.ExtendedProperties.Add("Generator_RowDeletedName", "VENTAS_RECIBOS_FACTURASRowDeleted")
            Me.ExtendedProperties.Add("Generator_RowDeletingName", "VENTAS_RECIBOS_FACTURASRowDeleting")
            Me.ExtendedProperties.Add("Generator_RowEvArgName", "VENTAS_RECIBOS_FACTURASRowChangeEvent")
            Me.ExtendedProperties.Add("Generator_RowEvHandlerName", "VENTAS_RECIBOS_FACTURASRowChangeEventHandler")
            Me.ExtendedProperties.Add("Generator_TableVarName", "tableVENTAS_RECIBOS_FACTURAS")
            Me.ExtendedProperties.Add("Generator_UserTableName", "RECIBOS_FACTURAS")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewRECIBOS_FACTURASRow() As RECIBOS_FACTURASRow
            Return CType(Me.NewRow,RECIBOS_FACTURASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RECIBOS_FACTURASRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RECIBOS_FACTURASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.VENTAS_RECIBOS_FACTURASRowChangedEvent) Is Nothing) Then
                RaiseEvent VENTAS_RECIBOS_FACTURASRowChanged(Me, New VENTAS_RECIBOS_FACTURASRowChangeEvent(CType(e.Row,RECIBOS_FACTURASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.VENTAS_RECIBOS_FACTURASRowChangingEvent) Is Nothing) Then
                RaiseEvent VENTAS_RECIBOS_FACTURASRowChanging(Me, New VENTAS_RECIBOS_FACTURASRowChangeEvent(CType(e.Row,RECIBOS_FACTURASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.VENTAS_RECIBOS_FACTURASRowDeletedEvent) Is Nothing) Then
                RaiseEvent VENTAS_RECIBOS_FACTURASRowDeleted(Me, New VENTAS_RECIBOS_FACTURASRowChangeEvent(CType(e.Row,RECIBOS_FACTURASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.VENTAS_RECIBOS_FACTURASRowDeletingEvent) Is Nothing) Then
                RaiseEvent VENTAS_RECIBOS_FACTURASRowDeleting(Me, New VENTAS_RECIBOS_FACTURASRowChangeEvent(CType(e.Row,RECIBOS_FACTURASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveRECIBOS_FACTURASRow(ByVal row As RECIBOS_FACTURASRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetMovimientos_ventas_recibos = New DataSetMovimientos_ventas_recibos()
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
            attribute2.FixedValue = "RECIBOS_FACTURASDataTable"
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
    
End Class
