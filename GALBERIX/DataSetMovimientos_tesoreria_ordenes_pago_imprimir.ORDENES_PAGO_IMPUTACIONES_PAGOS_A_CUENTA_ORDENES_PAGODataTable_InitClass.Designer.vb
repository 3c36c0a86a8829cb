Option Strict Off
Option Explicit On

Partial Public Class DataSetMovimientos_tesoreria_ordenes_pago_imprimir
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGODataTable
        Inherits Global.System.Data.TypedTableBase(Of ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnREGISTRO_CUIT = New Global.System.Data.DataColumn("REGISTRO_CUIT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUIT)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnTIPO_FORMA_EMISION = New Global.System.Data.DataColumn("TIPO_FORMA_EMISION", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_FORMA_EMISION)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnNUMERO1 = New Global.System.Data.DataColumn("NUMERO1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO1)
            Me.columnNUMERO2 = New Global.System.Data.DataColumn("NUMERO2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO2)
            Me.columnCODIGO_IMPUTACION = New Global.System.Data.DataColumn("CODIGO_IMPUTACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_IMPUTACION)
            Me.columnNUMERO_PROVEEDOR = New Global.System.Data.DataColumn("NUMERO_PROVEEDOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_PROVEEDOR)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnTIPO_DOCUMENTO = New Global.System.Data.DataColumn("TIPO_DOCUMENTO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DOCUMENTO)
            Me.columnNUMERO_DOCUMENTO = New Global.System.Data.DataColumn("NUMERO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_DOCUMENTO)
            Me.columnCALLE = New Global.System.Data.DataColumn("CALLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALLE)
            Me.columnNUMERO_CASA = New Global.System.Data.DataColumn("NUMERO_CASA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CASA)
            Me.columnPISO = New Global.System.Data.DataColumn("PISO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPISO)
            Me.columnDPTO = New Global.System.Data.DataColumn("DPTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPTO)
            Me.columnLOCALIDAD = New Global.System.Data.DataColumn("LOCALIDAD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOCALIDAD)
            Me.columnCP = New Global.System.Data.DataColumn("CP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCP)
            Me.columnCODIGO_PROVINCIA = New Global.System.Data.DataColumn("CODIGO_PROVINCIA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_PROVINCIA)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnIMPORTE_FACTURAS = New Global.System.Data.DataColumn("IMPORTE_FACTURAS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_FACTURAS)
            Me.columnIMPORTE_OTROS = New Global.System.Data.DataColumn("IMPORTE_OTROS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_OTROS)
            Me.columnIMPORTE_PAGO_A_CUENTA = New Global.System.Data.DataColumn("IMPORTE_PAGO_A_CUENTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_PAGO_A_CUENTA)
            Me.columnIMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = New Global.System.Data.DataColumn("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IMPUTACIONES_PAGOS_A_CUENTA)
            Me.columnIMPORTE_TOTAL = New Global.System.Data.DataColumn("IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL)
            Me.columnIMPORTE_PAGO_A_CUENTA_IMPUTADO = New Global.System.Data.DataColumn("IMPORTE_PAGO_A_CUENTA_IMPUTADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_PAGO_A_CUENTA_IMPUTADO)
            Me.columnIMPORTE_RETENCIONES = New Global.System.Data.DataColumn("IMPORTE_RETENCIONES", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_RETENCIONES)
            Me.columnANULADO = New Global.System.Data.DataColumn("ANULADO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnANULADO)
            Me.columnF_ALTA = New Global.System.Data.DataColumn("F_ALTA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF_ALTA)
            Me.columnF_MODI = New Global.System.Data.DataColumn("F_MODI", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF_MODI)
            Me.columnUSUARIO = New Global.System.Data.DataColumn("USUARIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSUARIO)
            Me.columnNUMERO_CIERRE_CAJA = New Global.System.Data.DataColumn("NUMERO_CIERRE_CAJA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CIERRE_CAJA)
            Me.columnNUMERO_CAJA = New Global.System.Data.DataColumn("NUMERO_CAJA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CAJA)
            Me.columnFLAG_ARCHIVAR = New Global.System.Data.DataColumn("FLAG_ARCHIVAR", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFLAG_ARCHIVAR)
            Me.columnFECHA_ANULADO = New Global.System.Data.DataColumn("FECHA_ANULADO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_ANULADO)
            Me.columnTIPO_MONEDA = New Global.System.Data.DataColumn("TIPO_MONEDA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_MONEDA)
            Me.columnCOTIZACION_MONEDA = New Global.System.Data.DataColumn("COTIZACION_MONEDA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOTIZACION_MONEDA)
            Me.columnNOMBRE_PROVINCIA = New Global.System.Data.DataColumn("NOMBRE_PROVINCIA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE_PROVINCIA)
            Me.columnTEXTO_BUSCAR = New Global.System.Data.DataColumn("TEXTO_BUSCAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTEXTO_BUSCAR)
            Me.columnNOMBRE_PROVEEDOR = New Global.System.Data.DataColumn("NOMBRE_PROVEEDOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE_PROVEEDOR)
            Me.columnSALDO_ADELANTO = New Global.System.Data.DataColumn("SALDO_ADELANTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSALDO_ADELANTO)
            Me.columnDESCRIPCION_TIPO_FORMA_EMISION = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_FORMA_EMISION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_FORMA_EMISION)
            Me.columnDESCRIPCION_TIPO_DOCUMENTO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_DOCUMENTO)
            Me.columnCARACTER_ANULADO = New Global.System.Data.DataColumn("CARACTER_ANULADO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCARACTER_ANULADO)
            Me.columnMONTO_FACTURAS = New Global.System.Data.DataColumn("MONTO_FACTURAS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_FACTURAS)
            Me.columnMONTO_PAGO_A_CUENTA = New Global.System.Data.DataColumn("MONTO_PAGO_A_CUENTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_PAGO_A_CUENTA)
            Me.columnMONTO_IMPUTACIONES_PAGOS_A_CUENTA = New Global.System.Data.DataColumn("MONTO_IMPUTACIONES_PAGOS_A_CUENTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_IMPUTACIONES_PAGOS_A_CUENTA)
            Me.columnMONTO_OTROS = New Global.System.Data.DataColumn("MONTO_OTROS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_OTROS)
            Me.columnMONTO_TOTAL = New Global.System.Data.DataColumn("MONTO_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_TOTAL)
            Me.columnMONTO_PAGO_A_CUENTA_IMPUTADO = New Global.System.Data.DataColumn("MONTO_PAGO_A_CUENTA_IMPUTADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTO_PAGO_A_CUENTA_IMPUTADO)
            Me.columnDESCRIPCION_CAJA = New Global.System.Data.DataColumn("DESCRIPCION_CAJA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_CAJA)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnREGISTRO_CUIT, Me.columnREGISTRO}, true))
            Me.columnREGISTRO_CUIT.AllowDBNull = false
            Me.columnREGISTRO.AllowDBNull = false
            Me.columnCODIGO_IMPUTACION.MaxLength = 14
            Me.columnNOMBRE.MaxLength = 50
            Me.columnNUMERO_DOCUMENTO.MaxLength = 15
            Me.columnCALLE.MaxLength = 50
            Me.columnNUMERO_CASA.MaxLength = 6
            Me.columnPISO.MaxLength = 5
            Me.columnDPTO.MaxLength = 5
            Me.columnLOCALIDAD.MaxLength = 50
            Me.columnCP.MaxLength = 6
            Me.columnDESCRIPCION.MaxLength = 160
            Me.columnUSUARIO.MaxLength = 30
            Me.columnNOMBRE_PROVINCIA.MaxLength = 20
            Me.columnTEXTO_BUSCAR.ReadOnly = true
            Me.columnTEXTO_BUSCAR.MaxLength = 288
            Me.columnNOMBRE_PROVEEDOR.MaxLength = 50
            Me.columnSALDO_ADELANTO.ReadOnly = true
            Me.columnDESCRIPCION_TIPO_FORMA_EMISION.MaxLength = 60
            Me.columnDESCRIPCION_TIPO_DOCUMENTO.MaxLength = 40
            Me.columnCARACTER_ANULADO.ReadOnly = true
            Me.columnCARACTER_ANULADO.MaxLength = 1
            Me.columnMONTO_FACTURAS.ReadOnly = true
            Me.columnMONTO_PAGO_A_CUENTA.ReadOnly = true
            Me.columnMONTO_IMPUTACIONES_PAGOS_A_CUENTA.ReadOnly = true
            Me.columnMONTO_OTROS.ReadOnly = true
            Me.columnMONTO_TOTAL.ReadOnly = true
            Me.columnMONTO_PAGO_A_CUENTA_IMPUTADO.ReadOnly = true
            Me.columnDESCRIPCION_CAJA.ReadOnly = true
            Me.columnDESCRIPCION_CAJA.MaxLength = 63
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow() As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow
            Return CType(Me.NewRow,ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowChanged(Me, New ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowChangeEvent(CType(e.Row,ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowChanging(Me, New ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowChangeEvent(CType(e.Row,ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowDeleted(Me, New ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowChangeEvent(CType(e.Row,ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowDeleting(Me, New ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORowChangeEvent(CType(e.Row,ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow(ByVal row As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow)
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
            attribute2.FixedValue = "ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGODataTable"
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
    Partial Public Class ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSDataTable
        Inherits Global.System.Data.TypedTableBase(Of ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRow)
        
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn
        
        Private columnNUMERO_LOCAL As Global.System.Data.DataColumn
        
        Private columnREGISTRO As Global.System.Data.DataColumn
        
        Private columnCODIGO_REGIMEN As Global.System.Data.DataColumn
        
        Private columnDESCRIPCION_REGIMEN As Global.System.Data.DataColumn
        
        Private columnNUMERO_CERTIFICADO As Global.System.Data.DataColumn
        
        Private columnIMPORTE_OPERACION As Global.System.Data.DataColumn
        
        Private columnIMPORTE_NETO As Global.System.Data.DataColumn
        
        Private columnIMPORTE_RETENIDO As Global.System.Data.DataColumn
        
        Private columnRENGLON_IMPUTACION As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property REGISTRO_CUITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_CUIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property NUMERO_LOCALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_LOCAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property CODIGO_REGIMENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_REGIMEN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property DESCRIPCION_REGIMENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_REGIMEN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property NUMERO_CERTIFICADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_CERTIFICADO
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowChanging As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowChanged As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowDeleting As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowDeleted As ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSRowChangeEventHandler
        
    End Class
    
End Class
