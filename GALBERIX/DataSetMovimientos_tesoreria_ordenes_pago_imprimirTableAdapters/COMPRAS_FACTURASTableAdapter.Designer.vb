Namespace DataSetMovimientos_tesoreria_ordenes_pago_imprimirTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class COMPRAS_FACTURASTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "COMPRAS_FACTURAS"
            tableMapping.ColumnMappings.Add("REGISTRO_CUIT", "REGISTRO_CUIT")
            tableMapping.ColumnMappings.Add("REGISTRO", "REGISTRO")
            tableMapping.ColumnMappings.Add("TIPO_FORMA_EMISION", "TIPO_FORMA_EMISION")
            tableMapping.ColumnMappings.Add("CONDICION_IVA_EMPRESA", "CONDICION_IVA_EMPRESA")
            tableMapping.ColumnMappings.Add("FECHA", "FECHA")
            tableMapping.ColumnMappings.Add("FECHA_CONTABLE", "FECHA_CONTABLE")
            tableMapping.ColumnMappings.Add("TIPO_COMPROBANTE", "TIPO_COMPROBANTE")
            tableMapping.ColumnMappings.Add("LETRA", "LETRA")
            tableMapping.ColumnMappings.Add("NUMERO1", "NUMERO1")
            tableMapping.ColumnMappings.Add("NUMERO2", "NUMERO2")
            tableMapping.ColumnMappings.Add("NUMERO_PROVEEDOR", "NUMERO_PROVEEDOR")
            tableMapping.ColumnMappings.Add("NOMBRE", "NOMBRE")
            tableMapping.ColumnMappings.Add("TIPO_DOCUMENTO", "TIPO_DOCUMENTO")
            tableMapping.ColumnMappings.Add("NUMERO_DOCUMENTO", "NUMERO_DOCUMENTO")
            tableMapping.ColumnMappings.Add("CONDICION_IVA", "CONDICION_IVA")
            tableMapping.ColumnMappings.Add("CODIGO_JURISDICCION", "CODIGO_JURISDICCION")
            tableMapping.ColumnMappings.Add("NUMERO_INSCIIBB", "NUMERO_INSCIIBB")
            tableMapping.ColumnMappings.Add("CONDICION_VENTA", "CONDICION_VENTA")
            tableMapping.ColumnMappings.Add("IMPORTE_GRAVADO", "IMPORTE_GRAVADO")
            tableMapping.ColumnMappings.Add("IMPORTE_EXENTO", "IMPORTE_EXENTO")
            tableMapping.ColumnMappings.Add("IMPORTE_NO_GRAVADO", "IMPORTE_NO_GRAVADO")
            tableMapping.ColumnMappings.Add("IMPORTE_IVA", "IMPORTE_IVA")
            tableMapping.ColumnMappings.Add("IMPORTE_PERCEPCION_IVA", "IMPORTE_PERCEPCION_IVA")
            tableMapping.ColumnMappings.Add("IMPORTE_PERCEPCION_NACIONAL", "IMPORTE_PERCEPCION_NACIONAL")
            tableMapping.ColumnMappings.Add("IMPORTE_PERCEPCION_IIBB", "IMPORTE_PERCEPCION_IIBB")
            tableMapping.ColumnMappings.Add("IMPORTE_PERCEPCION_MUNICIPAL", "IMPORTE_PERCEPCION_MUNICIPAL")
            tableMapping.ColumnMappings.Add("IMPORTE_PAGO_A_CUENTA_IVA", "IMPORTE_PAGO_A_CUENTA_IVA")
            tableMapping.ColumnMappings.Add("IMPORTE_IMPUESTOS_INTERNOS", "IMPORTE_IMPUESTOS_INTERNOS")
            tableMapping.ColumnMappings.Add("IMPORTE_TOTAL", "IMPORTE_TOTAL")
            tableMapping.ColumnMappings.Add("CODIGO_REGIMEN_PERCEPCION_IVA", "CODIGO_REGIMEN_PERCEPCION_IVA")
            tableMapping.ColumnMappings.Add("DESCRIPCION", "DESCRIPCION")
            tableMapping.ColumnMappings.Add("TIPO_CONTROL_ENTREGA", "TIPO_CONTROL_ENTREGA")
            tableMapping.ColumnMappings.Add("CODIGO_ADUANA", "CODIGO_ADUANA")
            tableMapping.ColumnMappings.Add("CODIGO_DESTINACION", "CODIGO_DESTINACION")
            tableMapping.ColumnMappings.Add("NUMERO_DESPACHO", "NUMERO_DESPACHO")
            tableMapping.ColumnMappings.Add("IMPORTE_PAGADO", "IMPORTE_PAGADO")
            tableMapping.ColumnMappings.Add("NUMERO_CAEI", "NUMERO_CAEI")
            tableMapping.ColumnMappings.Add("FECHA_VENCE_CAEI", "FECHA_VENCE_CAEI")
            tableMapping.ColumnMappings.Add("FE_CODIGO_CFNC08", "FE_CODIGO_CFNC08")
            tableMapping.ColumnMappings.Add("FE_CODIGO_CFNC09", "FE_CODIGO_CFNC09")
            tableMapping.ColumnMappings.Add("FE_CODIGO_CFNC10", "FE_CODIGO_CFNC10")
            tableMapping.ColumnMappings.Add("ANULADO", "ANULADO")
            tableMapping.ColumnMappings.Add("FECHA_ANULADO", "FECHA_ANULADO")
            tableMapping.ColumnMappings.Add("F_ALTA", "F_ALTA")
            tableMapping.ColumnMappings.Add("F_MODI", "F_MODI")
            tableMapping.ColumnMappings.Add("USUARIO", "USUARIO")
            tableMapping.ColumnMappings.Add("CUIT_CORREDOR", "CUIT_CORREDOR")
            tableMapping.ColumnMappings.Add("DENOMINACION_CORREDOR", "DENOMINACION_CORREDOR")
            tableMapping.ColumnMappings.Add("IMPORTE_IVA_COMISION", "IMPORTE_IVA_COMISION")
            tableMapping.ColumnMappings.Add("SOLICITAR_REINTEGRO_IVA", "SOLICITAR_REINTEGRO_IVA")
            tableMapping.ColumnMappings.Add("FECHA_VENCE", "FECHA_VENCE")
            tableMapping.ColumnMappings.Add("FLAG_ARCHIVAR", "FLAG_ARCHIVAR")
            tableMapping.ColumnMappings.Add("IMPORTE_OTROS_TRIBUTOS", "IMPORTE_OTROS_TRIBUTOS")
            tableMapping.ColumnMappings.Add("IMPORTE_IMPUESTO_ICLYGN", "IMPORTE_IMPUESTO_ICLYGN")
            tableMapping.ColumnMappings.Add("IMPORTE_IMPUESTO_TH", "IMPORTE_IMPUESTO_TH")
            tableMapping.ColumnMappings.Add("NUMERO_ALMACEN", "NUMERO_ALMACEN")
            tableMapping.ColumnMappings.Add("TIPO_INTERNO", "TIPO_INTERNO")
            tableMapping.ColumnMappings.Add("IMPORTE_OTROS_CREDITOS", "IMPORTE_OTROS_CREDITOS")
            tableMapping.ColumnMappings.Add("IMPORTE_IVA_COMPUTABLE", "IMPORTE_IVA_COMPUTABLE")
            tableMapping.ColumnMappings.Add("TIPO_MONEDA", "TIPO_MONEDA")
            tableMapping.ColumnMappings.Add("COTIZACION_MONEDA", "COTIZACION_MONEDA")
            tableMapping.ColumnMappings.Add("DESCRIPCION_CORTA_TIPO_COMPROBANTE", "DESCRIPCION_CORTA_TIPO_COMPROBANTE")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.GTConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT        COMPRAS_FACTURAS.*, TIPOS_COMPROBANTE.DESCRIPCION_CORTA AS DESCR"& _ 
                "IPCION_CORTA_TIPO_COMPROBANTE"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            COMPRAS_FACTURAS INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         TIP"& _ 
                "OS_COMPROBANTE ON COMPRAS_FACTURAS.TIPO_COMPROBANTE = TIPOS_COMPROBANTE.TIPO"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DataSetMovimientos_tesoreria_ordenes_pago_imprimir.COMPRAS_FACTURASDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
    End Class
    
End Namespace
