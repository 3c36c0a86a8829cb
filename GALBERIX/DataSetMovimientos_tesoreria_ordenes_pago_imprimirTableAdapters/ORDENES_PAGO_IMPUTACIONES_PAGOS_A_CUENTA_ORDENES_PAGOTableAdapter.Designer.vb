Option Strict Off
Option Explicit On

Namespace DataSetMovimientos_tesoreria_ordenes_pago_imprimirTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(True),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGOTableAdapter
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
            tableMapping.DataSetTable = "ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO"
            tableMapping.ColumnMappings.Add("REGISTRO_CUIT", "REGISTRO_CUIT")
            tableMapping.ColumnMappings.Add("REGISTRO", "REGISTRO")
            tableMapping.ColumnMappings.Add("TIPO_FORMA_EMISION", "TIPO_FORMA_EMISION")
            tableMapping.ColumnMappings.Add("FECHA", "FECHA")
            tableMapping.ColumnMappings.Add("NUMERO1", "NUMERO1")
            tableMapping.ColumnMappings.Add("NUMERO2", "NUMERO2")
            tableMapping.ColumnMappings.Add("CODIGO_IMPUTACION", "CODIGO_IMPUTACION")
            tableMapping.ColumnMappings.Add("NUMERO_PROVEEDOR", "NUMERO_PROVEEDOR")
            tableMapping.ColumnMappings.Add("NOMBRE", "NOMBRE")
            tableMapping.ColumnMappings.Add("TIPO_DOCUMENTO", "TIPO_DOCUMENTO")
            tableMapping.ColumnMappings.Add("NUMERO_DOCUMENTO", "NUMERO_DOCUMENTO")
            tableMapping.ColumnMappings.Add("CALLE", "CALLE")
            tableMapping.ColumnMappings.Add("NUMERO_CASA", "NUMERO_CASA")
            tableMapping.ColumnMappings.Add("PISO", "PISO")
            tableMapping.ColumnMappings.Add("DPTO", "DPTO")
            tableMapping.ColumnMappings.Add("LOCALIDAD", "LOCALIDAD")
            tableMapping.ColumnMappings.Add("CP", "CP")
            tableMapping.ColumnMappings.Add("CODIGO_PROVINCIA", "CODIGO_PROVINCIA")
            tableMapping.ColumnMappings.Add("DESCRIPCION", "DESCRIPCION")
            tableMapping.ColumnMappings.Add("IMPORTE_FACTURAS", "IMPORTE_FACTURAS")
            tableMapping.ColumnMappings.Add("IMPORTE_OTROS", "IMPORTE_OTROS")
            tableMapping.ColumnMappings.Add("IMPORTE_PAGO_A_CUENTA", "IMPORTE_PAGO_A_CUENTA")
            tableMapping.ColumnMappings.Add("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA", "IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA")
            tableMapping.ColumnMappings.Add("IMPORTE_TOTAL", "IMPORTE_TOTAL")
            tableMapping.ColumnMappings.Add("IMPORTE_PAGO_A_CUENTA_IMPUTADO", "IMPORTE_PAGO_A_CUENTA_IMPUTADO")
            tableMapping.ColumnMappings.Add("IMPORTE_RETENCIONES", "IMPORTE_RETENCIONES")
            tableMapping.ColumnMappings.Add("ANULADO", "ANULADO")
            tableMapping.ColumnMappings.Add("F_ALTA", "F_ALTA")
            tableMapping.ColumnMappings.Add("F_MODI", "F_MODI")
            tableMapping.ColumnMappings.Add("USUARIO", "USUARIO")
            tableMapping.ColumnMappings.Add("NUMERO_CIERRE_CAJA", "NUMERO_CIERRE_CAJA")
            tableMapping.ColumnMappings.Add("NUMERO_CAJA", "NUMERO_CAJA")
            tableMapping.ColumnMappings.Add("FLAG_ARCHIVAR", "FLAG_ARCHIVAR")
            tableMapping.ColumnMappings.Add("FECHA_ANULADO", "FECHA_ANULADO")
            tableMapping.ColumnMappings.Add("TIPO_MONEDA", "TIPO_MONEDA")
            tableMapping.ColumnMappings.Add("COTIZACION_MONEDA", "COTIZACION_MONEDA")
            tableMapping.ColumnMappings.Add("NOMBRE_PROVINCIA", "NOMBRE_PROVINCIA")
            tableMapping.ColumnMappings.Add("TEXTO_BUSCAR", "TEXTO_BUSCAR")
            tableMapping.ColumnMappings.Add("NOMBRE_PROVEEDOR", "NOMBRE_PROVEEDOR")
            tableMapping.ColumnMappings.Add("SALDO_ADELANTO", "SALDO_ADELANTO")
            tableMapping.ColumnMappings.Add("DESCRIPCION_TIPO_FORMA_EMISION", "DESCRIPCION_TIPO_FORMA_EMISION")
            tableMapping.ColumnMappings.Add("DESCRIPCION_TIPO_DOCUMENTO", "DESCRIPCION_TIPO_DOCUMENTO")
            tableMapping.ColumnMappings.Add("CARACTER_ANULADO", "CARACTER_ANULADO")
            tableMapping.ColumnMappings.Add("MONTO_FACTURAS", "MONTO_FACTURAS")
            tableMapping.ColumnMappings.Add("MONTO_PAGO_A_CUENTA", "MONTO_PAGO_A_CUENTA")
            tableMapping.ColumnMappings.Add("MONTO_IMPUTACIONES_PAGOS_A_CUENTA", "MONTO_IMPUTACIONES_PAGOS_A_CUENTA")
            tableMapping.ColumnMappings.Add("MONTO_OTROS", "MONTO_OTROS")
            tableMapping.ColumnMappings.Add("MONTO_TOTAL", "MONTO_TOTAL")
            tableMapping.ColumnMappings.Add("MONTO_PAGO_A_CUENTA_IMPUTADO", "MONTO_PAGO_A_CUENTA_IMPUTADO")
            tableMapping.ColumnMappings.Add("DESCRIPCION_CAJA", "DESCRIPCION_CAJA")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.GALBERIX.My.MySettings.Default.GTConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT ORDENES_PAGO.*,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      LTRIM(Str(ISNULL(ORDENES_PAGO.NUMERO_PROVEEDOR, 0)))" & _ 
                " + ORDENES_PAGO.NOMBRE + TIPOS_DOCUMENTO.DESCRIPCION + ISNULL(ORDENES_PAGO.NUMERO"& _ 
                "_DOCUMENTO, '') + ORDENES_PAGO.DESCRIPCION + RIGHT('00000' + LTRIM(STR(ORDENES_"& _ 
                "PAGO.NUMERO1)), 5) + RIGHT('00000000' + LTRIM(STR(ORDENES_PAGO.NUMERO2)), 8)"& _ 
                " AS TEXTO_BUSCAR, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      TABLA_PROVEEDORES.NOMBRE AS NOMBRE_PROVEEDOR, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      IMPORTE_PAGO_A_CUENTA - IMPORTE_PAG"& _ 
                "O_A_CUENTA_IMPUTADO AS SALDO_ADELANTO, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      TIPOS_FORMA_EMISION_ORDEN_PAGO.DESCRIPCION AS "& _ 
                "DESCRIPCION_TIPO_FORMA_EMISION, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      Case WHEN ANU"& _ 
                "LADO = 1 THEN '√' ELSE '' END AS CARACTER_ANULADO, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      Case WHEN ANULADO = 0 THEN IMPORTE_FACTURAS EL"& _ 
                "SE 0 END AS MONTO_FACTURAS, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      Case WHEN ANULADO = 0 THEN IMPORTE_PAGO_A_CUENTA ELSE 0 END"& _ 
                " AS MONTO_PAGO_A_CUENTA, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      Case WHEN ANULADO = 0 THEN IMPORTE_IMPUTACIONES_PAGOS_A_CUE"& _ 
                "NTA ELSE 0 END AS MONTO_IMPUTACIONES_PAGOS_A_CUENTA, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      Case WHEN ANULADO = 0 THEN IMP"& _ 
                "ORTE_OTROS ELSE 0 END AS MONTO_OTROS, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      Case WHEN ANULADO = 0 THEN IMPORTE_TOTAL ELSE 0"& _ 
                " END AS MONTO_TOTAL, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      Case WHEN ANULADO = 0 THEN IMPORTE_PAGO_A_CUENTA_IMPUTADO ELS"& _ 
                "E 0 END AS MONTO_PAGO_A_CUENTA_IMPUTADO, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      LTRIM(STR(TABLA_CAJAS.NUMERO)) + ' - ' + TABLA_CA"& _ 
                "JAS.DESCRIPCION AS DESCRIPCION_CAJA "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      FROM ORDENES_PAGO "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      LEFT JOIN TABLA_PROV"& _ 
                "EEDORES ON TABLA_PROVEEDORES.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT And TABLA"& _ 
                "_PROVEEDORES.NUMERO = ORDENES_PAGO.NUMERO_PROVEEDOR "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVI"& _ 
                "NCIA.CODIGO = ORDENES_PAGO.CODIGO_PROVINCIA "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_"& _ 
                "DOCUMENTO.TIPO = ORDENES_PAGO.TIPO_DOCUMENTO "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      LEFT JOIN TIPOS_FORMA_EMISION_ORDEN_PAGO"& _ 
                " ON TIPOS_FORMA_EMISION_ORDEN_PAGO.TIPO = ORDENES_PAGO.TIPO_FORMA_EMISION "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      LEFT JOIN TABLA_CAJAS"& _ 
                " ON TABLA_CAJAS.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT And TABLA_CAJAS.NUMERO"& _ 
                " = ORDENES_PAGO.NUMERO_CAJA"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DataSetMovimientos_tesoreria_ordenes_pago_imprimir.ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGODataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As DataSetMovimientos_tesoreria_ordenes_pago_imprimir.ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGODataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As DataSetMovimientos_tesoreria_ordenes_pago_imprimir.ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGODataTable = New DataSetMovimientos_tesoreria_ordenes_pago_imprimir.ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGODataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace
