Partial Public Class DataSetMovimientos_tesoreria_ordenes_pago_imprimir
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("ORDENES_PAGO")) Is Nothing) Then
                MyBase.Tables.Add(New ORDENES_PAGODataTable(ds.Tables("ORDENES_PAGO")))
            End If
            If (Not (ds.Tables("ASIENTOS_TESORERIA_CHEQUES_PROPIOS")) Is Nothing) Then
                MyBase.Tables.Add(New ASIENTOS_TESORERIA_CHEQUES_PROPIOSDataTable(ds.Tables("ASIENTOS_TESORERIA_CHEQUES_PROPIOS")))
            End If
            If (Not (ds.Tables("ASIENTOS_TESORERIA")) Is Nothing) Then
                MyBase.Tables.Add(New ASIENTOS_TESORERIADataTable(ds.Tables("ASIENTOS_TESORERIA")))
            End If
            If (Not (ds.Tables("COMPRAS_FACTURAS")) Is Nothing) Then
                MyBase.Tables.Add(New COMPRAS_FACTURASDataTable(ds.Tables("COMPRAS_FACTURAS")))
            End If
            If (Not (ds.Tables("ORDENES_PAGO_FACTURAS")) Is Nothing) Then
                MyBase.Tables.Add(New ORDENES_PAGO_FACTURASDataTable(ds.Tables("ORDENES_PAGO_FACTURAS")))
            End If
            If (Not (ds.Tables("ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA")) Is Nothing) Then
                MyBase.Tables.Add(New ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTADataTable(ds.Tables("ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA")))
            End If
            If (Not (ds.Tables("ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO")) Is Nothing) Then
                MyBase.Tables.Add(New ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGODataTable(ds.Tables("ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO")))
            End If
            If (Not (ds.Tables("ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS")) Is Nothing) Then
                MyBase.Tables.Add(New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSDataTable(ds.Tables("ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS")))
            End If
            If (Not (ds.Tables("ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA")) Is Nothing) Then
                MyBase.Tables.Add(New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVADataTable(ds.Tables("ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA")))
            End If
            If (Not (ds.Tables("ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB")) Is Nothing) Then
                MyBase.Tables.Add(New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBDataTable(ds.Tables("ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB")))
            End If
            If (Not (ds.Tables("TABLA_PROVEEDORES")) Is Nothing) Then
                MyBase.Tables.Add(New TABLA_PROVEEDORESDataTable(ds.Tables("TABLA_PROVEEDORES")))
            End If
            If (Not (ds.Tables("TABLA_CUITS")) Is Nothing) Then
                MyBase.Tables.Add(New TABLA_CUITSDataTable(ds.Tables("TABLA_CUITS")))
            End If
            If (Not (ds.Tables("COPIAS")) Is Nothing) Then
                MyBase.Tables.Add(New COPIASDataTable(ds.Tables("COPIAS")))
            End If
            If (Not (ds.Tables("COPIAS_ASIENTOS_TESORERIA_RETENCION")) Is Nothing) Then
                MyBase.Tables.Add(New COPIAS_ASIENTOS_TESORERIA_RETENCIONDataTable(ds.Tables("COPIAS_ASIENTOS_TESORERIA_RETENCION")))
            End If
            If (Not (ds.Tables("ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS")) Is Nothing) Then
                MyBase.Tables.Add(New ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSDataTable(ds.Tables("ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS")))
            End If
            If (Not (ds.Tables("ASIENTOS_TESORERIA_IMPUTACIONES")) Is Nothing) Then
                MyBase.Tables.Add(New ASIENTOS_TESORERIA_IMPUTACIONESDataTable(ds.Tables("ASIENTOS_TESORERIA_IMPUTACIONES")))
            End If
            If (Not (ds.Tables("ORDENES_PAGO_OTROS_CONCEPTOS")) Is Nothing) Then
                MyBase.Tables.Add(New ORDENES_PAGO_OTROS_CONCEPTOSDataTable(ds.Tables("ORDENES_PAGO_OTROS_CONCEPTOS")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableORDENES_PAGO = CType(MyBase.Tables("ORDENES_PAGO"),ORDENES_PAGODataTable)
        If (initTable = true) Then
            If (Not (Me.tableORDENES_PAGO) Is Nothing) Then
                Me.tableORDENES_PAGO.InitVars
            End If
        End If
        Me.tableASIENTOS_TESORERIA_CHEQUES_PROPIOS = CType(MyBase.Tables("ASIENTOS_TESORERIA_CHEQUES_PROPIOS"),ASIENTOS_TESORERIA_CHEQUES_PROPIOSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableASIENTOS_TESORERIA_CHEQUES_PROPIOS) Is Nothing) Then
                Me.tableASIENTOS_TESORERIA_CHEQUES_PROPIOS.InitVars
            End If
        End If
        Me.tableASIENTOS_TESORERIA = CType(MyBase.Tables("ASIENTOS_TESORERIA"),ASIENTOS_TESORERIADataTable)
        If (initTable = true) Then
            If (Not (Me.tableASIENTOS_TESORERIA) Is Nothing) Then
                Me.tableASIENTOS_TESORERIA.InitVars
            End If
        End If
        Me.tableCOMPRAS_FACTURAS = CType(MyBase.Tables("COMPRAS_FACTURAS"),COMPRAS_FACTURASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCOMPRAS_FACTURAS) Is Nothing) Then
                Me.tableCOMPRAS_FACTURAS.InitVars
            End If
        End If
        Me.tableORDENES_PAGO_FACTURAS = CType(MyBase.Tables("ORDENES_PAGO_FACTURAS"),ORDENES_PAGO_FACTURASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableORDENES_PAGO_FACTURAS) Is Nothing) Then
                Me.tableORDENES_PAGO_FACTURAS.InitVars
            End If
        End If
        Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA = CType(MyBase.Tables("ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA"),ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTADataTable)
        If (initTable = true) Then
            If (Not (Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA) Is Nothing) Then
                Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.InitVars
            End If
        End If
        Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO = CType(MyBase.Tables("ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO"),ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGODataTable)
        If (initTable = true) Then
            If (Not (Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO) Is Nothing) Then
                Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.InitVars
            End If
        End If
        Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS = CType(MyBase.Tables("ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS"),ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS) Is Nothing) Then
                Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS.InitVars
            End If
        End If
        Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA = CType(MyBase.Tables("ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA"),ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVADataTable)
        If (initTable = true) Then
            If (Not (Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA) Is Nothing) Then
                Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.InitVars
            End If
        End If
        Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB = CType(MyBase.Tables("ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB"),ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBDataTable)
        If (initTable = true) Then
            If (Not (Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB) Is Nothing) Then
                Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.InitVars
            End If
        End If
        Me.tableTABLA_PROVEEDORES = CType(MyBase.Tables("TABLA_PROVEEDORES"),TABLA_PROVEEDORESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTABLA_PROVEEDORES) Is Nothing) Then
                Me.tableTABLA_PROVEEDORES.InitVars
            End If
        End If
        Me.tableTABLA_CUITS = CType(MyBase.Tables("TABLA_CUITS"),TABLA_CUITSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTABLA_CUITS) Is Nothing) Then
                Me.tableTABLA_CUITS.InitVars
            End If
        End If
        Me.tableCOPIAS = CType(MyBase.Tables("COPIAS"),COPIASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCOPIAS) Is Nothing) Then
                Me.tableCOPIAS.InitVars
            End If
        End If
        Me.tableCOPIAS_ASIENTOS_TESORERIA_RETENCION = CType(MyBase.Tables("COPIAS_ASIENTOS_TESORERIA_RETENCION"),COPIAS_ASIENTOS_TESORERIA_RETENCIONDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCOPIAS_ASIENTOS_TESORERIA_RETENCION) Is Nothing) Then
                Me.tableCOPIAS_ASIENTOS_TESORERIA_RETENCION.InitVars
            End If
        End If
        Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS = CType(MyBase.Tables("ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS"),ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS) Is Nothing) Then
                Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.InitVars
            End If
        End If
        Me.tableASIENTOS_TESORERIA_IMPUTACIONES = CType(MyBase.Tables("ASIENTOS_TESORERIA_IMPUTACIONES"),ASIENTOS_TESORERIA_IMPUTACIONESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableASIENTOS_TESORERIA_IMPUTACIONES) Is Nothing) Then
                Me.tableASIENTOS_TESORERIA_IMPUTACIONES.InitVars
            End If
        End If
        Me.tableORDENES_PAGO_OTROS_CONCEPTOS = CType(MyBase.Tables("ORDENES_PAGO_OTROS_CONCEPTOS"),ORDENES_PAGO_OTROS_CONCEPTOSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableORDENES_PAGO_OTROS_CONCEPTOS) Is Nothing) Then
                Me.tableORDENES_PAGO_OTROS_CONCEPTOS.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DataSetMovimientos_tesoreria_ordenes_pago_imprimir"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSetMovimientos_tesoreria_ordenes_pago_imprimir.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableORDENES_PAGO = New ORDENES_PAGODataTable()
        MyBase.Tables.Add(Me.tableORDENES_PAGO)
        Me.tableASIENTOS_TESORERIA_CHEQUES_PROPIOS = New ASIENTOS_TESORERIA_CHEQUES_PROPIOSDataTable()
        MyBase.Tables.Add(Me.tableASIENTOS_TESORERIA_CHEQUES_PROPIOS)
        Me.tableASIENTOS_TESORERIA = New ASIENTOS_TESORERIADataTable()
        MyBase.Tables.Add(Me.tableASIENTOS_TESORERIA)
        Me.tableCOMPRAS_FACTURAS = New COMPRAS_FACTURASDataTable()
        MyBase.Tables.Add(Me.tableCOMPRAS_FACTURAS)
        Me.tableORDENES_PAGO_FACTURAS = New ORDENES_PAGO_FACTURASDataTable()
        MyBase.Tables.Add(Me.tableORDENES_PAGO_FACTURAS)
        Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA = New ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTADataTable()
        MyBase.Tables.Add(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA)
        Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO = New ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGODataTable()
        MyBase.Tables.Add(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO)
        Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS = New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSSDataTable()
        MyBase.Tables.Add(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS)
        Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA = New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVADataTable()
        MyBase.Tables.Add(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA)
        Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB = New ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBDataTable()
        MyBase.Tables.Add(Me.tableASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB)
        Me.tableTABLA_PROVEEDORES = New TABLA_PROVEEDORESDataTable()
        MyBase.Tables.Add(Me.tableTABLA_PROVEEDORES)
        Me.tableTABLA_CUITS = New TABLA_CUITSDataTable()
        MyBase.Tables.Add(Me.tableTABLA_CUITS)
        Me.tableCOPIAS = New COPIASDataTable()
        MyBase.Tables.Add(Me.tableCOPIAS)
        Me.tableCOPIAS_ASIENTOS_TESORERIA_RETENCION = New COPIAS_ASIENTOS_TESORERIA_RETENCIONDataTable()
        MyBase.Tables.Add(Me.tableCOPIAS_ASIENTOS_TESORERIA_RETENCION)
        Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS = New ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSDataTable()
        MyBase.Tables.Add(Me.tableASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS)
        Me.tableASIENTOS_TESORERIA_IMPUTACIONES = New ASIENTOS_TESORERIA_IMPUTACIONESDataTable()
        MyBase.Tables.Add(Me.tableASIENTOS_TESORERIA_IMPUTACIONES)
        Me.tableORDENES_PAGO_OTROS_CONCEPTOS = New ORDENES_PAGO_OTROS_CONCEPTOSDataTable()
        MyBase.Tables.Add(Me.tableORDENES_PAGO_OTROS_CONCEPTOS)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeORDENES_PAGO() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeASIENTOS_TESORERIA_CHEQUES_PROPIOS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeASIENTOS_TESORERIA() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeCOMPRAS_FACTURAS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeORDENES_PAGO_FACTURAS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeTABLA_PROVEEDORES() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeTABLA_CUITS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeCOPIAS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeCOPIAS_ASIENTOS_TESORERIA_RETENCION() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeASIENTOS_TESORERIA_IMPUTACIONES() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeORDENES_PAGO_OTROS_CONCEPTOS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DataSetMovimientos_tesoreria_ordenes_pago_imprimir = New DataSetMovimientos_tesoreria_ordenes_pago_imprimir()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
