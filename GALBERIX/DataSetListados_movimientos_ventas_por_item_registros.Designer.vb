Option Strict Off
Option Explicit On

Partial Public Class DataSetListados_movimientos_ventas_por_item_registros
    Inherits Global.System.Data.DataSet
    
    Partial Public Class VENTAS_FACTURAS_ITEMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of VENTAS_FACTURAS_ITEMSRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddVENTAS_FACTURAS_ITEMSRow( _
                    ByVal REGISTRO_CUIT As Integer,  _
                    ByVal NUMERO_LOCAL As Byte,  _
                    ByVal REGISTRO As Integer,  _
                    ByVal CODIGO As String,  _
                    ByVal FECHA As Date,  _
                    ByVal TIPO_COMPROBANTE As Short,  _
                    ByVal DESCRIPCION_CORTA_TIPO_COMPROBANTE As String,  _
                    ByVal NUMERO1 As Integer,  _
                    ByVal NUMERO2 As Integer,  _
                    ByVal NUMERO_CLIENTE As Integer,  _
                    ByVal NOMBRE As String,  _
                    ByVal DESCRIPCION As String,  _
                    ByVal DESCRIPCION_ITEM_VENTA As String,  _
                    ByVal UNIDAD_MEDIDA As String,  _
                    ByVal CANTIDAD As Decimal,  _
                    ByVal PRECIO_NETO As Double,  _
                    ByVal TIPO_PORCENTAJE_IVA As Byte,  _
                    ByVal DESCRIPCION_TIPO_PORCENTAJE_IVA As String,  _
                    ByVal PORCENTAJE_BONIFICACION As Double,  _
                    ByVal IMPORTE_NETO As Double,  _
                    ByVal IMPORTE_IVA As Double,  _
                    ByVal IMPORTE_IMPUESTOS As Double,  _
                    ByVal CODIGO_FAMILIA As Integer,  _
                    ByVal DESCRIPCION_FAMILIA As String,  _
                    ByVal NUMERO_UNIDAD_NEGOCIO As Byte,  _
                    ByVal DESCRIPCION_UNIDAD_NEGOCIO As String,  _
                    ByVal OBSERVACIONES_PUNTO_VENTA As String,  _
                    ByVal NUMERO_ESTABLECIMIENTO As Short,  _
                    ByVal DESCRIPCION_ESTABLECIMIENTO As String,  _
                    ByVal NUMERO_ALMACEN As Short,  _
                    ByVal DESCRIPCION_ALMACEN As String) As VENTAS_FACTURAS_ITEMSRow
            Dim rowVENTAS_FACTURAS_ITEMSRow As VENTAS_FACTURAS_ITEMSRow = CType(Me.NewRow,VENTAS_FACTURAS_ITEMSRow)
            Dim columnValuesArray() As Object = New Object() {REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, CODIGO, FECHA, TIPO_COMPROBANTE, DESCRIPCION_CORTA_TIPO_COMPROBANTE, NUMERO1, NUMERO2, NUMERO_CLIENTE, NOMBRE, DESCRIPCION, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA, CANTIDAD, PRECIO_NETO, TIPO_PORCENTAJE_IVA, DESCRIPCION_TIPO_PORCENTAJE_IVA, PORCENTAJE_BONIFICACION, IMPORTE_NETO, IMPORTE_IVA, IMPORTE_IMPUESTOS, CODIGO_FAMILIA, DESCRIPCION_FAMILIA, NUMERO_UNIDAD_NEGOCIO, DESCRIPCION_UNIDAD_NEGOCIO, OBSERVACIONES_PUNTO_VENTA, NUMERO_ESTABLECIMIENTO, DESCRIPCION_ESTABLECIMIENTO, NUMERO_ALMACEN, DESCRIPCION_ALMACEN}
            rowVENTAS_FACTURAS_ITEMSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowVENTAS_FACTURAS_ITEMSRow)
            Return rowVENTAS_FACTURAS_ITEMSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VENTAS_FACTURAS_ITEMSDataTable = CType(MyBase.Clone,VENTAS_FACTURAS_ITEMSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VENTAS_FACTURAS_ITEMSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnREGISTRO_CUIT = MyBase.Columns("REGISTRO_CUIT")
            Me.columnNUMERO_LOCAL = MyBase.Columns("NUMERO_LOCAL")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnTIPO_COMPROBANTE = MyBase.Columns("TIPO_COMPROBANTE")
            Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE = MyBase.Columns("DESCRIPCION_CORTA_TIPO_COMPROBANTE")
            Me.columnNUMERO1 = MyBase.Columns("NUMERO1")
            Me.columnNUMERO2 = MyBase.Columns("NUMERO2")
            Me.columnNUMERO_CLIENTE = MyBase.Columns("NUMERO_CLIENTE")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnDESCRIPCION_ITEM_VENTA = MyBase.Columns("DESCRIPCION_ITEM_VENTA")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnPRECIO_NETO = MyBase.Columns("PRECIO_NETO")
            Me.columnTIPO_PORCENTAJE_IVA = MyBase.Columns("TIPO_PORCENTAJE_IVA")
            Me.columnDESCRIPCION_TIPO_PORCENTAJE_IVA = MyBase.Columns("DESCRIPCION_TIPO_PORCENTAJE_IVA")
            Me.columnPORCENTAJE_BONIFICACION = MyBase.Columns("PORCENTAJE_BONIFICACION")
            Me.columnIMPORTE_NETO = MyBase.Columns("IMPORTE_NETO")
            Me.columnIMPORTE_IVA = MyBase.Columns("IMPORTE_IVA")
            Me.columnIMPORTE_IMPUESTOS = MyBase.Columns("IMPORTE_IMPUESTOS")
            Me.columnCODIGO_FAMILIA = MyBase.Columns("CODIGO_FAMILIA")
            Me.columnDESCRIPCION_FAMILIA = MyBase.Columns("DESCRIPCION_FAMILIA")
            Me.columnNUMERO_UNIDAD_NEGOCIO = MyBase.Columns("NUMERO_UNIDAD_NEGOCIO")
            Me.columnDESCRIPCION_UNIDAD_NEGOCIO = MyBase.Columns("DESCRIPCION_UNIDAD_NEGOCIO")
            Me.columnOBSERVACIONES_PUNTO_VENTA = MyBase.Columns("OBSERVACIONES_PUNTO_VENTA")
            Me.columnNUMERO_ESTABLECIMIENTO = MyBase.Columns("NUMERO_ESTABLECIMIENTO")
            Me.columnDESCRIPCION_ESTABLECIMIENTO = MyBase.Columns("DESCRIPCION_ESTABLECIMIENTO")
            Me.columnNUMERO_ALMACEN = MyBase.Columns("NUMERO_ALMACEN")
            Me.columnDESCRIPCION_ALMACEN = MyBase.Columns("DESCRIPCION_ALMACEN")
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
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnTIPO_COMPROBANTE = New Global.System.Data.DataColumn("TIPO_COMPROBANTE", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_COMPROBANTE)
            Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE = New Global.System.Data.DataColumn("DESCRIPCION_CORTA_TIPO_COMPROBANTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_CORTA_TIPO_COMPROBANTE)
            Me.columnNUMERO1 = New Global.System.Data.DataColumn("NUMERO1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO1)
            Me.columnNUMERO2 = New Global.System.Data.DataColumn("NUMERO2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO2)
            Me.columnNUMERO_CLIENTE = New Global.System.Data.DataColumn("NUMERO_CLIENTE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CLIENTE)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnDESCRIPCION_ITEM_VENTA = New Global.System.Data.DataColumn("DESCRIPCION_ITEM_VENTA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_ITEM_VENTA)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnPRECIO_NETO = New Global.System.Data.DataColumn("PRECIO_NETO", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO_NETO)
            Me.columnTIPO_PORCENTAJE_IVA = New Global.System.Data.DataColumn("TIPO_PORCENTAJE_IVA", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_PORCENTAJE_IVA)
            Me.columnDESCRIPCION_TIPO_PORCENTAJE_IVA = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_PORCENTAJE_IVA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_PORCENTAJE_IVA)
            Me.columnPORCENTAJE_BONIFICACION = New Global.System.Data.DataColumn("PORCENTAJE_BONIFICACION", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPORCENTAJE_BONIFICACION)
            Me.columnIMPORTE_NETO = New Global.System.Data.DataColumn("IMPORTE_NETO", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_NETO)
            Me.columnIMPORTE_IVA = New Global.System.Data.DataColumn("IMPORTE_IVA", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IVA)
            Me.columnIMPORTE_IMPUESTOS = New Global.System.Data.DataColumn("IMPORTE_IMPUESTOS", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IMPUESTOS)
            Me.columnCODIGO_FAMILIA = New Global.System.Data.DataColumn("CODIGO_FAMILIA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_FAMILIA)
            Me.columnDESCRIPCION_FAMILIA = New Global.System.Data.DataColumn("DESCRIPCION_FAMILIA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_FAMILIA)
            Me.columnNUMERO_UNIDAD_NEGOCIO = New Global.System.Data.DataColumn("NUMERO_UNIDAD_NEGOCIO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_UNIDAD_NEGOCIO)
            Me.columnDESCRIPCION_UNIDAD_NEGOCIO = New Global.System.Data.DataColumn("DESCRIPCION_UNIDAD_NEGOCIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_UNIDAD_NEGOCIO)
            Me.columnOBSERVACIONES_PUNTO_VENTA = New Global.System.Data.DataColumn("OBSERVACIONES_PUNTO_VENTA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBSERVACIONES_PUNTO_VENTA)
            Me.columnNUMERO_ESTABLECIMIENTO = New Global.System.Data.DataColumn("NUMERO_ESTABLECIMIENTO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_ESTABLECIMIENTO)
            Me.columnDESCRIPCION_ESTABLECIMIENTO = New Global.System.Data.DataColumn("DESCRIPCION_ESTABLECIMIENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_ESTABLECIMIENTO)
            Me.columnNUMERO_ALMACEN = New Global.System.Data.DataColumn("NUMERO_ALMACEN", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_ALMACEN)
            Me.columnDESCRIPCION_ALMACEN = New Global.System.Data.DataColumn("DESCRIPCION_ALMACEN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_ALMACEN)
            Me.columnREGISTRO_CUIT.AllowDBNull = false
            Me.columnNUMERO_LOCAL.AllowDBNull = false
            Me.columnREGISTRO.AllowDBNull = false
            Me.columnCODIGO.AllowDBNull = false
            Me.columnFECHA.Caption = "DataColumn1"
            Me.columnTIPO_COMPROBANTE.Caption = "DataColumn1"
            Me.columnNUMERO1.Caption = "DataColumn1"
            Me.columnNUMERO2.Caption = "DataColumn1"
            Me.columnNUMERO_CLIENTE.Caption = "DataColumn1"
            Me.columnNUMERO_CLIENTE.DefaultValue = CType(0,Object)
            Me.columnNOMBRE.Caption = "DataColumn1"
            Me.columnDESCRIPCION.Caption = "DataColumn1"
            Me.columnCANTIDAD.Caption = "DataColumn1"
            Me.columnPRECIO_NETO.Caption = "DataColumn1"
            Me.columnPORCENTAJE_BONIFICACION.Caption = "DataColumn1"
            Me.columnIMPORTE_NETO.Caption = "DataColumn1"
            Me.columnIMPORTE_IVA.Caption = "DataColumn1"
            Me.columnIMPORTE_IMPUESTOS.Caption = "DataColumn1"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewVENTAS_FACTURAS_ITEMSRow() As VENTAS_FACTURAS_ITEMSRow
            Return CType(Me.NewRow,VENTAS_FACTURAS_ITEMSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VENTAS_FACTURAS_ITEMSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VENTAS_FACTURAS_ITEMSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.VENTAS_FACTURAS_ITEMSRowChangedEvent) Is Nothing) Then
                RaiseEvent VENTAS_FACTURAS_ITEMSRowChanged(Me, New VENTAS_FACTURAS_ITEMSRowChangeEvent(CType(e.Row,VENTAS_FACTURAS_ITEMSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.VENTAS_FACTURAS_ITEMSRowChangingEvent) Is Nothing) Then
                RaiseEvent VENTAS_FACTURAS_ITEMSRowChanging(Me, New VENTAS_FACTURAS_ITEMSRowChangeEvent(CType(e.Row,VENTAS_FACTURAS_ITEMSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.VENTAS_FACTURAS_ITEMSRowDeletedEvent) Is Nothing) Then
                RaiseEvent VENTAS_FACTURAS_ITEMSRowDeleted(Me, New VENTAS_FACTURAS_ITEMSRowChangeEvent(CType(e.Row,VENTAS_FACTURAS_ITEMSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.VENTAS_FACTURAS_ITEMSRowDeletingEvent) Is Nothing) Then
                RaiseEvent VENTAS_FACTURAS_ITEMSRowDeleting(Me, New VENTAS_FACTURAS_ITEMSRowChangeEvent(CType(e.Row,VENTAS_FACTURAS_ITEMSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveVENTAS_FACTURAS_ITEMSRow(ByVal row As VENTAS_FACTURAS_ITEMSRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetListados_movimientos_ventas_por_item_registros = New DataSetListados_movimientos_ventas_por_item_registros()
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
            attribute2.FixedValue = "VENTAS_FACTURAS_ITEMSDataTable"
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
    Partial Public Class TABLA_PUNTOS_VENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_PUNTOS_VENTARow)
        
        Private columnNUMERO As Global.System.Data.DataColumn
        
        Private columnOBSERVACIONES As Global.System.Data.DataColumn
        
        Private columnSUM_IMPORTE_NETO As Global.System.Data.DataColumn
        
        Private columnSUM_IMPORTE_IVA As Global.System.Data.DataColumn
        
        Private columnSUM_IMPORTE_IMPUESTOS As Global.System.Data.DataColumn
        
        Private columnSUM_IMPORTE_TOTAL As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TABLA_PUNTOS_VENTA"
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
        Public ReadOnly Property NUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property OBSERVACIONESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBSERVACIONES
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property SUM_IMPORTE_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_NETO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property SUM_IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IVA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property SUM_IMPORTE_IMPUESTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IMPUESTOS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property SUM_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_TOTAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TABLA_PUNTOS_VENTARow
            Get
                Return CType(Me.Rows(index),TABLA_PUNTOS_VENTARow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event TABLA_PUNTOS_VENTARowChanging As TABLA_PUNTOS_VENTARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event TABLA_PUNTOS_VENTARowChanged As TABLA_PUNTOS_VENTARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event TABLA_PUNTOS_VENTARowDeleting As TABLA_PUNTOS_VENTARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event TABLA_PUNTOS_VENTARowDeleted As TABLA_PUNTOS_VENTARowChangeEventHandler
        
    End Class
    
End Class
