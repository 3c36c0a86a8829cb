Option Strict Off
Option Explicit On

Partial Public Class DataSetREGINFO_VENTAS_3685
    Inherits Global.System.Data.DataSet
    
    Partial Public Class REGINFO_CV_VENTAS_CBTEDataTable
        Inherits Global.System.Data.TypedTableBase(Of REGINFO_CV_VENTAS_CBTERow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnNUMERO_LOCAL = New Global.System.Data.DataColumn("NUMERO_LOCAL", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_LOCAL)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnTIPO_COMPROBANTE_GT = New Global.System.Data.DataColumn("TIPO_COMPROBANTE_GT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_COMPROBANTE_GT)
            Me.columnCODIGO_COMPROBANTE_AFIP = New Global.System.Data.DataColumn("CODIGO_COMPROBANTE_AFIP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_COMPROBANTE_AFIP)
            Me.columnPUNTO_VENTA = New Global.System.Data.DataColumn("PUNTO_VENTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPUNTO_VENTA)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnNUMERO_HASTA = New Global.System.Data.DataColumn("NUMERO_HASTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_HASTA)
            Me.columnTIPO_DOCUMENTO_GT = New Global.System.Data.DataColumn("TIPO_DOCUMENTO_GT", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DOCUMENTO_GT)
            Me.columnCODIGO_DOCUMENTO_AFIP = New Global.System.Data.DataColumn("CODIGO_DOCUMENTO_AFIP", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_DOCUMENTO_AFIP)
            Me.columnNUMERO_DOCUMENTO = New Global.System.Data.DataColumn("NUMERO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_DOCUMENTO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnIMPORTE_TOTAL = New Global.System.Data.DataColumn("IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL)
            Me.columnIMPORTE_CONCEPTOS_NO_GRAVADOS = New Global.System.Data.DataColumn("IMPORTE_CONCEPTOS_NO_GRAVADOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_CONCEPTOS_NO_GRAVADOS)
            Me.columnPERCEPCION_NO_CATEGORIAZADOS = New Global.System.Data.DataColumn("PERCEPCION_NO_CATEGORIAZADOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPERCEPCION_NO_CATEGORIAZADOS)
            Me.columnIMPORTE_EXENTO = New Global.System.Data.DataColumn("IMPORTE_EXENTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_EXENTO)
            Me.columnPERCEPCION_IMPUESTO_NACIONAL = New Global.System.Data.DataColumn("PERCEPCION_IMPUESTO_NACIONAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPERCEPCION_IMPUESTO_NACIONAL)
            Me.columnPERCEPCION_INGRESOS_BRUTOS = New Global.System.Data.DataColumn("PERCEPCION_INGRESOS_BRUTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPERCEPCION_INGRESOS_BRUTOS)
            Me.columnPERCEPCION_IMPUESTO_MUNICIPAL = New Global.System.Data.DataColumn("PERCEPCION_IMPUESTO_MUNICIPAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPERCEPCION_IMPUESTO_MUNICIPAL)
            Me.columnIMPUESTOS_INTERNOS = New Global.System.Data.DataColumn("IMPUESTOS_INTERNOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPUESTOS_INTERNOS)
            Me.columnCODIGO_MONEDA = New Global.System.Data.DataColumn("CODIGO_MONEDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_MONEDA)
            Me.columnTIPO_CAMBIO = New Global.System.Data.DataColumn("TIPO_CAMBIO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_CAMBIO)
            Me.columnCANTIDAD_ALICUITAS_IVA = New Global.System.Data.DataColumn("CANTIDAD_ALICUITAS_IVA", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_ALICUITAS_IVA)
            Me.columnCODIGO_OPERACION = New Global.System.Data.DataColumn("CODIGO_OPERACION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_OPERACION)
            Me.columnOTROS_TRIBUTOS = New Global.System.Data.DataColumn("OTROS_TRIBUTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOTROS_TRIBUTOS)
            Me.columnFECHA_VENCIMIENTO_PAGO = New Global.System.Data.DataColumn("FECHA_VENCIMIENTO_PAGO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_VENCIMIENTO_PAGO)
            Me.columnREDONDEO_CONTABLE = New Global.System.Data.DataColumn("REDONDEO_CONTABLE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREDONDEO_CONTABLE)
            Me.columnIMPORTE_GRAVADO = New Global.System.Data.DataColumn("IMPORTE_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_GRAVADO)
            Me.columnIMPORTE_IVA = New Global.System.Data.DataColumn("IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IVA)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnTIPO_COMPROBANTE_GT, Me.columnPUNTO_VENTA, Me.columnNUMERO}, true))
            Me.columnFECHA.AllowDBNull = false
            Me.columnTIPO_COMPROBANTE_GT.AllowDBNull = false
            Me.columnCODIGO_COMPROBANTE_AFIP.AllowDBNull = false
            Me.columnCODIGO_COMPROBANTE_AFIP.Caption = "TIPO_COMPROBANTE_AFIP"
            Me.columnPUNTO_VENTA.AllowDBNull = false
            Me.columnNUMERO.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewREGINFO_CV_VENTAS_CBTERow() As REGINFO_CV_VENTAS_CBTERow
            Return CType(Me.NewRow,REGINFO_CV_VENTAS_CBTERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REGINFO_CV_VENTAS_CBTERow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REGINFO_CV_VENTAS_CBTERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.REGINFO_CV_VENTAS_CBTERowChangedEvent) Is Nothing) Then
                RaiseEvent REGINFO_CV_VENTAS_CBTERowChanged(Me, New REGINFO_CV_VENTAS_CBTERowChangeEvent(CType(e.Row,REGINFO_CV_VENTAS_CBTERow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.REGINFO_CV_VENTAS_CBTERowChangingEvent) Is Nothing) Then
                RaiseEvent REGINFO_CV_VENTAS_CBTERowChanging(Me, New REGINFO_CV_VENTAS_CBTERowChangeEvent(CType(e.Row,REGINFO_CV_VENTAS_CBTERow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.REGINFO_CV_VENTAS_CBTERowDeletedEvent) Is Nothing) Then
                RaiseEvent REGINFO_CV_VENTAS_CBTERowDeleted(Me, New REGINFO_CV_VENTAS_CBTERowChangeEvent(CType(e.Row,REGINFO_CV_VENTAS_CBTERow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.REGINFO_CV_VENTAS_CBTERowDeletingEvent) Is Nothing) Then
                RaiseEvent REGINFO_CV_VENTAS_CBTERowDeleting(Me, New REGINFO_CV_VENTAS_CBTERowChangeEvent(CType(e.Row,REGINFO_CV_VENTAS_CBTERow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveREGINFO_CV_VENTAS_CBTERow(ByVal row As REGINFO_CV_VENTAS_CBTERow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetREGINFO_VENTAS_3685 = New DataSetREGINFO_VENTAS_3685()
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
            attribute2.FixedValue = "REGINFO_CV_VENTAS_CBTEDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class REGINFO_CV_CABECERARow
        Inherits Global.System.Data.DataRow
        
        Private tableREGINFO_CV_CABECERA As REGINFO_CV_CABECERADataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREGINFO_CV_CABECERA = CType(Me.Table,REGINFO_CV_CABECERADataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CUIT_INFORMANTE() As String
            Get
                Try 
                    Return CType(Me(Me.tableREGINFO_CV_CABECERA.CUIT_INFORMANTEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CUIT_INFORMANTE' de la tabla 'REGINFO_CV_CABECERA' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableREGINFO_CV_CABECERA.CUIT_INFORMANTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property PERIODO() As String
            Get
                Try 
                    Return CType(Me(Me.tableREGINFO_CV_CABECERA.PERIODOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PERIODO' de la tabla 'REGINFO_CV_CABECERA' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableREGINFO_CV_CABECERA.PERIODOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SECUENCIA() As Short
            Get
                Try 
                    Return CType(Me(Me.tableREGINFO_CV_CABECERA.SECUENCIAColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SECUENCIA' de la tabla 'REGINFO_CV_CABECERA' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableREGINFO_CV_CABECERA.SECUENCIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SIN_MOVIMIENTO() As String
            Get
                Try 
                    Return CType(Me(Me.tableREGINFO_CV_CABECERA.SIN_MOVIMIENTOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SIN_MOVIMIENTO' de la tabla 'REGINFO_CV_CABECERA' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREGINFO_CV_CABECERA.SIN_MOVIMIENTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property PRORRATEAR_CREDITO_FISCAL_COMPUTABLE() As String
            Get
                Try 
                    Return CType(Me(Me.tableREGINFO_CV_CABECERA.PRORRATEAR_CREDITO_FISCAL_COMPUTABLEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRORRATEAR_CREDITO_FISCAL_COMPUTABLE' de la tabla 'RE"& _ 
                            "GINFO_CV_CABECERA' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREGINFO_CV_CABECERA.PRORRATEAR_CREDITO_FISCAL_COMPUTABLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TIPO_CREDITO_FISCAL_COMPUTABLE() As Short
            Get
                Try 
                    Return CType(Me(Me.tableREGINFO_CV_CABECERA.TIPO_CREDITO_FISCAL_COMPUTABLEColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CREDITO_FISCAL_COMPUTABLE' de la tabla 'REGINFO"& _ 
                            "_CV_CABECERA' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREGINFO_CV_CABECERA.TIPO_CREDITO_FISCAL_COMPUTABLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_CREDITO_FISCAL_GLOBAL() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableREGINFO_CV_CABECERA.IMPORTE_CREDITO_FISCAL_GLOBALColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_CREDITO_FISCAL_GLOBAL' de la tabla 'REGINFO_C"& _ 
                            "V_CABECERA' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREGINFO_CV_CABECERA.IMPORTE_CREDITO_FISCAL_GLOBALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_CREDITO_FISCAL_CON_ASIGNACION_DIRECTA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableREGINFO_CV_CABECERA.IMPORTE_CREDITO_FISCAL_CON_ASIGNACION_DIRECTAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_CREDITO_FISCAL_CON_ASIGNACION_DIRECTA' de la"& _ 
                            " tabla 'REGINFO_CV_CABECERA' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREGINFO_CV_CABECERA.IMPORTE_CREDITO_FISCAL_CON_ASIGNACION_DIRECTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_CREDITO_FISCAL_CON_PRORRATEO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableREGINFO_CV_CABECERA.IMPORTE_CREDITO_FISCAL_CON_PRORRATEOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_CREDITO_FISCAL_CON_PRORRATEO' de la tabla 'R"& _ 
                            "EGINFO_CV_CABECERA' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREGINFO_CV_CABECERA.IMPORTE_CREDITO_FISCAL_CON_PRORRATEOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CREDITO_FISCAL_NO_COMPUTABLE_GLOBAL() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableREGINFO_CV_CABECERA.CREDITO_FISCAL_NO_COMPUTABLE_GLOBALColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CREDITO_FISCAL_NO_COMPUTABLE_GLOBAL' de la tabla '"& _ 
                            "REGINFO_CV_CABECERA' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREGINFO_CV_CABECERA.CREDITO_FISCAL_NO_COMPUTABLE_GLOBALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CREDITO_FISCAL_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableREGINFO_CV_CABECERA.CREDITO_FISCAL_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CREDITO_FISCAL_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTRO"& _ 
                            "S' de la tabla 'REGINFO_CV_CABECERA' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREGINFO_CV_CABECERA.CREDITO_FISCAL_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CREDITO_FISCAL_COMPUTABLE_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableREGINFO_CV_CABECERA.CREDITO_FISCAL_COMPUTABLE_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CREDITO_FISCAL_COMPUTABLE_CONTRIBUCION_SEGURIDAD_SOC"& _ 
                            "IAL_Y_OTROS' de la tabla 'REGINFO_CV_CABECERA' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREGINFO_CV_CABECERA.CREDITO_FISCAL_COMPUTABLE_CONTRIBUCION_SEGURIDAD_SOCIAL_Y_OTROSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function IsCUIT_INFORMANTENull() As Boolean
            Return Me.IsNull(Me.tableREGINFO_CV_CABECERA.CUIT_INFORMANTEColumn)
        End Function
        
    End Class
    
End Class
