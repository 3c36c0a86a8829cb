Partial Public Class DataSetListados_movimientos_ventas_facturas_registros_facturas
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TABLA_PROVINCIASDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_PROVINCIASRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCODIGO_PROVINCIA = New Global.System.Data.DataColumn("CODIGO_PROVINCIA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_PROVINCIA)
            Me.columnNOMBRE_PROVINCIA = New Global.System.Data.DataColumn("NOMBRE_PROVINCIA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE_PROVINCIA)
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
            Me.columnCODIGO_PROVINCIA.Caption = "NUMERO"
            Me.columnNOMBRE_PROVINCIA.Caption = "NOMBRE"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewTABLA_PROVINCIASRow() As TABLA_PROVINCIASRow
            Return CType(Me.NewRow,TABLA_PROVINCIASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_PROVINCIASRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_PROVINCIASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TABLA_PROVINCIASRowChangedEvent) Is Nothing) Then
                RaiseEvent TABLA_PROVINCIASRowChanged(Me, New TABLA_PROVINCIASRowChangeEvent(CType(e.Row,TABLA_PROVINCIASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TABLA_PROVINCIASRowChangingEvent) Is Nothing) Then
                RaiseEvent TABLA_PROVINCIASRowChanging(Me, New TABLA_PROVINCIASRowChangeEvent(CType(e.Row,TABLA_PROVINCIASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TABLA_PROVINCIASRowDeletedEvent) Is Nothing) Then
                RaiseEvent TABLA_PROVINCIASRowDeleted(Me, New TABLA_PROVINCIASRowChangeEvent(CType(e.Row,TABLA_PROVINCIASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TABLA_PROVINCIASRowDeletingEvent) Is Nothing) Then
                RaiseEvent TABLA_PROVINCIASRowDeleting(Me, New TABLA_PROVINCIASRowChangeEvent(CType(e.Row,TABLA_PROVINCIASRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveTABLA_PROVINCIASRow(ByVal row As TABLA_PROVINCIASRow)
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
            attribute2.FixedValue = "TABLA_PROVINCIASDataTable"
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
    Public Class REGISTROS_VENTAS_FACTURASRow
        Inherits Global.System.Data.DataRow
        
        Private tableREGISTROS_VENTAS_FACTURAS As REGISTROS_VENTAS_FACTURASDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREGISTROS_VENTAS_FACTURAS = CType(Me.Table,REGISTROS_VENTAS_FACTURASDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property REGISTRO_CUIT() As Integer
            Get
                Return CType(Me(Me.tableREGISTROS_VENTAS_FACTURAS.REGISTRO_CUITColumn),Integer)
            End Get
            Set
                Me(Me.tableREGISTROS_VENTAS_FACTURAS.REGISTRO_CUITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_LOCAL() As Byte
            Get
                Return CType(Me(Me.tableREGISTROS_VENTAS_FACTURAS.NUMERO_LOCALColumn),Byte)
            End Get
            Set
                Me(Me.tableREGISTROS_VENTAS_FACTURAS.NUMERO_LOCALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property REGISTRO() As Integer
            Get
                Return CType(Me(Me.tableREGISTROS_VENTAS_FACTURAS.REGISTROColumn),Integer)
            End Get
            Set
                Me(Me.tableREGISTROS_VENTAS_FACTURAS.REGISTROColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class TABLA_CLIENTESRow
        Inherits Global.System.Data.DataRow
        
        Private tableTABLA_CLIENTES As TABLA_CLIENTESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_CLIENTES = CType(Me.Table,TABLA_CLIENTESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CLIENTES.NUMEROColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CLIENTES.NUMEROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                If Me.IsNOMBRENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTABLA_CLIENTES.NOMBREColumn),String)
                End If
            End Get
            Set
                Me(Me.tableTABLA_CLIENTES.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SUM_GRAVADO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_GRAVADOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_GRAVADO' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CLIENTES.SUM_GRAVADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SUM_EXENTO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_EXENTOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_EXENTO' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CLIENTES.SUM_EXENTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SUM_NO_GRAVADO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_NO_GRAVADOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_NO_GRAVADO' de la tabla 'TABLA_CLIENTES' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CLIENTES.SUM_NO_GRAVADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SUM_IVA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_IVAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IVA' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CLIENTES.SUM_IVAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SUM_PERCEPCION_IVA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_PERCEPCION_IVAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_IVA' de la tabla 'TABLA_CLIENTES' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CLIENTES.SUM_PERCEPCION_IVAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SUM_PERCEPCION_IIBB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_PERCEPCION_IIBBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_IIBB' de la tabla 'TABLA_CLIENTES' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CLIENTES.SUM_PERCEPCION_IIBBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SUM_PERCEPCION_MUNICIPAL() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_PERCEPCION_MUNICIPALColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_MUNICIPAL' de la tabla 'TABLA_CLIENTES'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CLIENTES.SUM_PERCEPCION_MUNICIPALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SUM_IMPUESTO_INTERNO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_IMPUESTO_INTERNOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPUESTO_INTERNO' de la tabla 'TABLA_CLIENTES' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CLIENTES.SUM_IMPUESTO_INTERNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SUM_IMPUESTO_ICLYGN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_IMPUESTO_ICLYGNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPUESTO_ICLYGN' de la tabla 'TABLA_CLIENTES' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CLIENTES.SUM_IMPUESTO_ICLYGNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SUM_IMPUESTO_TH() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_IMPUESTO_THColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPUESTO_TH' de la tabla 'TABLA_CLIENTES' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CLIENTES.SUM_IMPUESTO_THColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SUM_PERCEPCION_IVA_NO_CATEGORIZADO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_PERCEPCION_IVA_NO_CATEGORIZADOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_PERCEPCION_IVA_NO_CATEGORIZADO' de la tabla 'TABLA"& _ 
                            "_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CLIENTES.SUM_PERCEPCION_IVA_NO_CATEGORIZADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SUM_TASA_FORESTAL() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_TASA_FORESTALColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_TASA_FORESTAL' de la tabla 'TABLA_CLIENTES' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CLIENTES.SUM_TASA_FORESTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SUM_TOTAL() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_TOTALColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_TOTAL' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CLIENTES.SUM_TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function IsNUMERONull() As Boolean
            Return Me.IsNull(Me.tableTABLA_CLIENTES.NUMEROColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub SetNUMERONull()
            Me(Me.tableTABLA_CLIENTES.NUMEROColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function IsNOMBRENull() As Boolean
            Return Me.IsNull(Me.tableTABLA_CLIENTES.NOMBREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub SetNOMBRENull()
            Me(Me.tableTABLA_CLIENTES.NOMBREColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
