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
    Public Class ASIENTOS_TESORERIATableAdapter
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
            tableMapping.DataSetTable = "ASIENTOS_TESORERIA"
            tableMapping.ColumnMappings.Add("REGISTRO_CUIT", "REGISTRO_CUIT")
            tableMapping.ColumnMappings.Add("REGISTRO", "REGISTRO")
            tableMapping.ColumnMappings.Add("FECHA", "FECHA")
            tableMapping.ColumnMappings.Add("TIPO_MOVIMIENTO", "TIPO_MOVIMIENTO")
            tableMapping.ColumnMappings.Add("REGISTRO_MOVIMIENTO", "REGISTRO_MOVIMIENTO")
            tableMapping.ColumnMappings.Add("COMPROBANTE_TIPO", "COMPROBANTE_TIPO")
            tableMapping.ColumnMappings.Add("COMPROBANTE_LETRA", "COMPROBANTE_LETRA")
            tableMapping.ColumnMappings.Add("COMPROBANTE_NUMERO1", "COMPROBANTE_NUMERO1")
            tableMapping.ColumnMappings.Add("COMPROBANTE_NUMERO2", "COMPROBANTE_NUMERO2")
            tableMapping.ColumnMappings.Add("NUMERO_CLIENTE", "NUMERO_CLIENTE")
            tableMapping.ColumnMappings.Add("NUMERO_PROVEEDOR", "NUMERO_PROVEEDOR")
            tableMapping.ColumnMappings.Add("TIPO_DOCUMENTO", "TIPO_DOCUMENTO")
            tableMapping.ColumnMappings.Add("NUMERO_DOCUMENTO", "NUMERO_DOCUMENTO")
            tableMapping.ColumnMappings.Add("NOMBRE", "NOMBRE")
            tableMapping.ColumnMappings.Add("DESCRIPCION", "DESCRIPCION")
            tableMapping.ColumnMappings.Add("IMPORTE_TOTAL", "IMPORTE_TOTAL")
            tableMapping.ColumnMappings.Add("NUMERO_CAJA", "NUMERO_CAJA")
            tableMapping.ColumnMappings.Add("NUMERO_CIERRE_CAJA", "NUMERO_CIERRE_CAJA")
            tableMapping.ColumnMappings.Add("ANULADO", "ANULADO")
            tableMapping.ColumnMappings.Add("F_ALTA", "F_ALTA")
            tableMapping.ColumnMappings.Add("F_MODI", "F_MODI")
            tableMapping.ColumnMappings.Add("USUARIO", "USUARIO")
            tableMapping.ColumnMappings.Add("NUMERO_LOCAL", "NUMERO_LOCAL")
            tableMapping.ColumnMappings.Add("FLAG_ARCHIVAR", "FLAG_ARCHIVAR")
            tableMapping.ColumnMappings.Add("NUMERO_TRANSMISION", "NUMERO_TRANSMISION")
            tableMapping.ColumnMappings.Add("TIPO_COMPROBANTE", "TIPO_COMPROBANTE")
            tableMapping.ColumnMappings.Add("NUMERO_LOCAL_MOVIMIENTO", "NUMERO_LOCAL_MOVIMIENTO")
            tableMapping.ColumnMappings.Add("TIPO_MONEDA", "TIPO_MONEDA")
            tableMapping.ColumnMappings.Add("COTIZACION_MONEDA", "COTIZACION_MONEDA")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[ASIENTOS_TESORERIA] WHERE (([REGISTRO_CUIT] = @Original_REGIST"& _ 
                "RO_CUIT) AND ([REGISTRO] = @Original_REGISTRO) AND ((@IsNull_FECHA = 1 AND [FEC"& _ 
                "HA] IS NULL) OR ([FECHA] = @Original_FECHA)) AND ((@IsNull_TIPO_MOVIMIENTO = 1 A"& _ 
                "ND [TIPO_MOVIMIENTO] IS NULL) OR ([TIPO_MOVIMIENTO] = @Original_TIPO_MOVIMIENTO)"& _ 
                ") AND ((@IsNull_REGISTRO_MOVIMIENTO = 1 AND [REGISTRO_MOVIMIENTO] IS NULL) OR (["& _ 
                "REGISTRO_MOVIMIENTO] = @Original_REGISTRO_MOVIMIENTO)) AND ((@IsNull_COMPROBANTE"& _ 
                "_TIPO = 1 AND [COMPROBANTE_TIPO] IS NULL) OR ([COMPROBANTE_TIPO] = @Original_COM"& _ 
                "PROBANTE_TIPO)) AND ((@IsNull_COMPROBANTE_LETRA = 1 AND [COMPROBANTE_LETRA] IS N"& _ 
                "ULL) OR ([COMPROBANTE_LETRA] = @Original_COMPROBANTE_LETRA)) AND ((@IsNull_COMPR"& _ 
                "OBANTE_NUMERO1 = 1 AND [COMPROBANTE_NUMERO1] IS NULL) OR ([COMPROBANTE_NUMERO1] "& _ 
                "= @Original_COMPROBANTE_NUMERO1)) AND ((@IsNull_COMPROBANTE_NUMERO2 = 1 AND [COM"& _ 
                "PROBANTE_NUMERO2] IS NULL) OR ([COMPROBANTE_NUMERO2] = @Original_COMPROBANTE_NUM"& _ 
                "ERO2)) AND ((@IsNull_NUMERO_CLIENTE = 1 AND [NUMERO_CLIENTE] IS NULL) OR ([NUMERO"& _ 
                "_CLIENTE] = @Original_NUMERO_CLIENTE)) AND ((@IsNull_NUMERO_PROVEEDOR = 1 AND [N"& _ 
                "UMERO_PROVEEDOR] IS NULL) OR ([NUMERO_PROVEEDOR] = @Original_NUMERO_PROVEEDOR)) "& _ 
                "AND ((@IsNull_TIPO_DOCUMENTO = 1 AND [TIPO_DOCUMENTO] IS NULL) OR ([TIPO_DOCUMENT"& _ 
                "O] = @Original_TIPO_DOCUMENTO)) AND ((@IsNull_NUMERO_DOCUMENTO = 1 AND [NUMERO_D"& _ 
                "OCUMENTO] IS NULL) OR ([NUMERO_DOCUMENTO] = @Original_NUMERO_DOCUMENTO)) AND ((@"& _ 
                "IsNull_NOMBRE = 1 AND [NOMBRE] IS NULL) OR ([NOMBRE] = @Original_NOMBRE)) AND (("& _ 
                "@IsNull_DESCRIPCION = 1 AND [DESCRIPCION] IS NULL) OR ([DESCRIPCION] = @Original"& _ 
                "_DESCRIPCION)) AND ((@IsNull_IMPORTE_TOTAL = 1 AND [IMPORTE_TOTAL] IS NULL) OR (["& _ 
                "IMPORTE_TOTAL] = @Original_IMPORTE_TOTAL)) AND ((@IsNull_NUMERO_CAJA = 1 AND [NUM"& _ 
                "ERO_CAJA] IS NULL) OR ([NUMERO_CAJA] = @Original_NUMERO_CAJA)) AND ((@IsNull_NUM"& _ 
                "ERO_CIERRE_CAJA = 1 AND [NUMERO_CIERRE_CAJA] IS NULL) OR ([NUMERO_CIERRE_CAJA] ="& _ 
                " @Original_NUMERO_CIERRE_CAJA)) AND ((@IsNull_ANULADO = 1 AND [ANULADO] IS NULL)"& _ 
                " OR ([ANULADO] = @Original_ANULADO)) AND ((@IsNull_F_ALTA = 1 AND [F_ALTA] IS NU"& _ 
                "LL) OR ([F_ALTA] = @Original_F_ALTA)) AND ((@IsNull_F_MODI = 1 AND [F_MODI] IS N"& _ 
                "ULL) OR ([F_MODI] = @Original_F_MODI)) AND ((@IsNull_USUARIO = 1 AND [USUARIO] IS"& _ 
                " NULL) OR ([USUARIO] = @Original_USUARIO)) AND ([NUMERO_LOCAL] = @Original_NUMERO"& _ 
                "_LOCAL) AND ((@IsNull_FLAG_ARCHIVAR = 1 AND [FLAG_ARCHIVAR] IS NULL) OR ([FLAG_A"& _ 
                "RCHIVAR] = @Original_FLAG_ARCHIVAR)) AND ((@IsNull_NUMERO_TRANSMISION = 1 AND [N"& _ 
                "UMERO_TRANSMISION] IS NULL) OR ([NUMERO_TRANSMISION] = @Original_NUMERO_TRANSMIS"& _ 
                "ION)) AND ((@IsNull_TIPO_COMPROBANTE = 1 AND [TIPO_COMPROBANTE] IS NULL) OR ([TI"& _ 
                "PO_COMPROBANTE] = @Original_TIPO_COMPROBANTE)) AND ((@IsNull_NUMERO_LOCAL_MOVIM"& _ 
                "IENTO = 1 AND [NUMERO_LOCAL_MOVIMIENTO] IS NULL) OR ([NUMERO_LOCAL_MOVIMIENTO] ="& _ 
                " @Original_NUMERO_LOCAL_MOVIMIENTO)) AND ((@IsNull_TIPO_MONEDA = 1 AND [TIPO_MON"& _ 
                "EDA] IS NULL) OR ([TIPO_MONEDA] = @Original_TIPO_MONEDA)) AND ((@IsNull_COTIZACI"& _ 
                "ON_MONEDA = 1 AND [COTIZACION_MONEDA] IS NULL) OR ([COTIZACION_MONEDA] = @Origin"& _ 
                "al_COTIZACION_MONEDA)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_REGISTRO_CUIT", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "REGISTRO_CUIT", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_REGISTRO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "REGISTRO", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FECHA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FECHA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FECHA", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FECHA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TIPO_MOVIMIENTO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_MOVIMIENTO", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TIPO_MOVIMIENTO", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_MOVIMIENTO", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_REGISTRO_MOVIMIENTO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "REGISTRO_MOVIMIENTO", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_REGISTRO_MOVIMIENTO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "REGISTRO_MOVIMIENTO", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_COMPROBANTE_TIPO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_TIPO", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_COMPROBANTE_TIPO", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_TIPO", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_COMPROBANTE_LETRA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_LETRA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_COMPROBANTE_LETRA", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_LETRA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_COMPROBANTE_NUMERO1", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_NUMERO1", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_COMPROBANTE_NUMERO1", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_NUMERO1", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_COMPROBANTE_NUMERO2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_NUMERO2", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_COMPROBANTE_NUMERO2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_NUMERO2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NUMERO_CLIENTE", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_CLIENTE", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NUMERO_CLIENTE", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_CLIENTE", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NUMERO_PROVEEDOR", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_PROVEEDOR", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NUMERO_PROVEEDOR", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_PROVEEDOR", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TIPO_DOCUMENTO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_DOCUMENTO", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TIPO_DOCUMENTO", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_DOCUMENTO", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NUMERO_DOCUMENTO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_DOCUMENTO", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NUMERO_DOCUMENTO", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_DOCUMENTO", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NOMBRE", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NOMBRE", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NOMBRE", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NOMBRE", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_DESCRIPCION", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DESCRIPCION", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DESCRIPCION", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DESCRIPCION", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_IMPORTE_TOTAL", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IMPORTE_TOTAL", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IMPORTE_TOTAL", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IMPORTE_TOTAL", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NUMERO_CAJA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_CAJA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NUMERO_CAJA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_CAJA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NUMERO_CIERRE_CAJA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_CIERRE_CAJA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NUMERO_CIERRE_CAJA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_CIERRE_CAJA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ANULADO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ANULADO", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ANULADO", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ANULADO", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_F_ALTA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "F_ALTA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_F_ALTA", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "F_ALTA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_F_MODI", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "F_MODI", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_F_MODI", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "F_MODI", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_USUARIO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "USUARIO", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_USUARIO", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "USUARIO", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NUMERO_LOCAL", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_LOCAL", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FLAG_ARCHIVAR", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FLAG_ARCHIVAR", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FLAG_ARCHIVAR", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FLAG_ARCHIVAR", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NUMERO_TRANSMISION", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_TRANSMISION", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NUMERO_TRANSMISION", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_TRANSMISION", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TIPO_COMPROBANTE", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_COMPROBANTE", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TIPO_COMPROBANTE", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_COMPROBANTE", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NUMERO_LOCAL_MOVIMIENTO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_LOCAL_MOVIMIENTO", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NUMERO_LOCAL_MOVIMIENTO", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_LOCAL_MOVIMIENTO", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TIPO_MONEDA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_MONEDA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TIPO_MONEDA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_MONEDA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_COTIZACION_MONEDA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COTIZACION_MONEDA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_COTIZACION_MONEDA", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COTIZACION_MONEDA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[ASIENTOS_TESORERIA] ([REGISTRO_CUIT], [REGISTRO], [FECHA], [TIP"& _ 
                "O_MOVIMIENTO], [REGISTRO_MOVIMIENTO], [COMPROBANTE_TIPO], [COMPROBANTE_LETRA], ["& _ 
                "COMPROBANTE_NUMERO1], [COMPROBANTE_NUMERO2], [NUMERO_CLIENTE], [NUMERO_PROVEEDOR"& _ 
                "], [TIPO_DOCUMENTO], [NUMERO_DOCUMENTO], [NOMBRE], [DESCRIPCION], [IMPORTE_TOTAL]"& _ 
                ", [NUMERO_CAJA], [NUMERO_CIERRE_CAJA], [ANULADO], [F_ALTA], [F_MODI], [USUARIO],"& _ 
                " [NUMERO_LOCAL], [FLAG_ARCHIVAR], [NUMERO_TRANSMISION], [TIPO_COMPROBANTE], [NUME"& _ 
                "RO_LOCAL_MOVIMIENTO], [TIPO_MONEDA], [COTIZACION_MONEDA]) VALUES (@REGISTRO_CUIT"& _ 
                ", @REGISTRO, @FECHA, @TIPO_MOVIMIENTO, @REGISTRO_MOVIMIENTO, @COMPROBANTE_TIPO, "& _ 
                "@COMPROBANTE_LETRA, @COMPROBANTE_NUMERO1, @COMPROBANTE_NUMERO2, @NUMERO_CLIENTE,"& _ 
                " @NUMERO_PROVEEDOR"
            Me._adapter.InsertCommand.CommandText = (Me._adapter.InsertCommand.CommandText & ", @TIPO_DOCUMENTO, @NUMERO_DOCUMENTO, @NOMBRE, @DESCRIPCION, @IMPORTE_TOTAL, @NU"& _ 
                "MERO_CAJA, @NUMERO_CIERRE_CAJA, @ANULADO, @F_ALTA, @F_MODI, @USUARIO, @NUMERO_LO"& _ 
                "CAL, @FLAG_ARCHIVAR, @NUMERO_TRANSMISION, @TIPO_COMPROBANTE, @NUMERO_LOCAL_MOVIM"& _ 
                "IENTO, @TIPO_MONEDA, @COTIZACION_MONEDA);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT REGIST"& _ 
                "RO_CUIT, REGISTRO, FECHA, TIPO_MOVIMIENTO, REGISTRO_MOVIMIENTO, COMPROBANTE_TIPO"& _ 
                ", COMPROBANTE_LETRA, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NUMERO_CLIENTE, NU"& _ 
                "MERO_PROVEEDOR, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, DESCRIPCION, IMPORTE_TO"& _ 
                "TAL, NUMERO_CAJA, NUMERO_CIERRE_CAJA, ANULADO, F_ALTA, F_MODI, USUARIO, NUMERO_LO"& _ 
                "CAL, FLAG_ARCHIVAR, NUMERO_TRANSMISION, TIPO_COMPROBANTE, NUMERO_LOCAL_MOVIMIENT"& _ 
                "O, TIPO_MONEDA, COTIZACION_MONEDA FROM ASIENTOS_TESORERIA WHERE (NUMERO_LOCAL = @"& _ 
                "NUMERO_LOCAL) AND (REGISTRO = @REGISTRO) AND (REGISTRO_CUIT = @REGISTRO_CUIT)")
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@REGISTRO_CUIT", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "REGISTRO_CUIT", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@REGISTRO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "REGISTRO", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FECHA", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FECHA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TIPO_MOVIMIENTO", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_MOVIMIENTO", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@REGISTRO_MOVIMIENTO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "REGISTRO_MOVIMIENTO", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@COMPROBANTE_TIPO", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_TIPO", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@COMPROBANTE_LETRA", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_LETRA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@COMPROBANTE_NUMERO1", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_NUMERO1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@COMPROBANTE_NUMERO2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_NUMERO2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NUMERO_CLIENTE", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_CLIENTE", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NUMERO_PROVEEDOR", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_PROVEEDOR", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TIPO_DOCUMENTO", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_DOCUMENTO", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NUMERO_DOCUMENTO", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_DOCUMENTO", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NOMBRE", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NOMBRE", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DESCRIPCION", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DESCRIPCION", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IMPORTE_TOTAL", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IMPORTE_TOTAL", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NUMERO_CAJA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_CAJA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NUMERO_CIERRE_CAJA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_CIERRE_CAJA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ANULADO", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ANULADO", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@F_ALTA", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "F_ALTA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@F_MODI", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "F_MODI", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@USUARIO", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "USUARIO", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NUMERO_LOCAL", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_LOCAL", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FLAG_ARCHIVAR", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FLAG_ARCHIVAR", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NUMERO_TRANSMISION", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_TRANSMISION", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TIPO_COMPROBANTE", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_COMPROBANTE", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NUMERO_LOCAL_MOVIMIENTO", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_LOCAL_MOVIMIENTO", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TIPO_MONEDA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_MONEDA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@COTIZACION_MONEDA", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COTIZACION_MONEDA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[ASIENTOS_TESORERIA] SET [REGISTRO_CUIT] = @REGISTRO_CUIT, [REGISTRO"& _ 
                "] = @REGISTRO, [FECHA] = @FECHA, [TIPO_MOVIMIENTO] = @TIPO_MOVIMIENTO, [REGISTRO"& _ 
                "_MOVIMIENTO] = @REGISTRO_MOVIMIENTO, [COMPROBANTE_TIPO] = @COMPROBANTE_TIPO, [CO"& _ 
                "MPROBANTE_LETRA] = @COMPROBANTE_LETRA, [COMPROBANTE_NUMERO1] = @COMPROBANTE_NUME"& _ 
                "RO1, [COMPROBANTE_NUMERO2] = @COMPROBANTE_NUMERO2, [NUMERO_CLIENTE] = @NUMERO_CL"& _ 
                "IENTE, [NUMERO_PROVEEDOR] = @NUMERO_PROVEEDOR, [TIPO_DOCUMENTO] = @TIPO_DOCUMENT"& _ 
                "O, [NUMERO_DOCUMENTO] = @NUMERO_DOCUMENTO, [NOMBRE] = @NOMBRE, [DESCRIPCION] = @D"& _ 
                "ESCRIPCION, [IMPORTE_TOTAL] = @IMPORTE_TOTAL, [NUMERO_CAJA] = @NUMERO_CAJA, [NUME"& _ 
                "RO_CIERRE_CAJA] = @NUMERO_CIERRE_CAJA, [ANULADO] = @ANULADO, [F_ALTA] = @F_ALTA, "& _ 
                "[F_MODI] = @F_MODI, [USUARIO] = @USUARIO, [NUMERO_LOCAL] = @NUMERO_LOCAL, [FLAG_A"& _ 
                "RCHIVAR] = @FLAG_ARCHIVAR, [NUMERO_TRANSMISION] = @NUMERO_TRANSMISION, [TIPO_COMP"& _ 
                "ROBANTE] = @TIPO_COMPROBANTE, [NUMERO_LOCAL_MOVIMIENTO] = @NUMERO_LOCAL_MOVIMIEN"& _ 
                "TO, [TIPO_MONEDA] = @TIPO_MONEDA, [COTIZACION_MONEDA] = @COTIZACION_MONEDA WHERE "& _ 
                "(([REGISTRO_CUIT] = @Original_REGISTRO_CUIT) AND ([REGISTRO] = @Original_REGISTRO"& _ 
                ") AND ((@IsNull_FECHA = 1 AND [FECHA] IS NULL) OR ([FECHA] = @Original_FECHA)) AN"& _ 
                "D ((@IsNull_TIPO_MOVIMIENTO = 1 AND [TIPO_MOVIMIENTO] IS NULL) OR ([TIPO_MOVIMIEN"& _ 
                "TO] = @Original_TIPO_MOVIMIENTO)) AND ((@IsNull_REGISTRO_MOVIMIENTO = 1 AND [REG"& _ 
                "ISTRO_MOVIMIENTO] IS NULL) OR ([REGISTRO_MOVIMIENTO] = @Original_REGISTRO_MOVIMI"& _ 
                "ENTO)) AND ((@IsNull_COMPROBANTE_TIPO = 1 AND [COMPROBANTE_TIPO] IS NULL) OR (["& _ 
                "COMPROBANTE_TIPO] = @Original_COMPROBANTE_TIPO)) AND ((@IsNull_COMPROBANTE_LETRA"& _ 
                " = 1 AND [COMPROBANTE_LETRA] IS NULL) OR ([COMPROBANTE_LETRA] = @Original_COMPRO"& _ 
                "BANTE_LETRA)) AND ((@IsNull_COMPROBANTE_NUMERO1 = 1 AND [COMPROBANTE_NUMERO1] IS"& _ 
                " NULL) OR ([COMPROBANTE_NUMERO1] = @Original_COMPROBANTE_NUMERO1)) AND ((@IsNull"& _ 
                "_COMPROBANTE_NUMERO2 = 1 AND [COMPROBANTE_NUMERO2] IS NULL) OR ([COMPROBANTE_NUM"& _ 
                "ERO2] = @Original_COMPROBANTE_NUMERO2)) AND ((@IsNull_NUMERO_CLIENTE = 1 AND [NU"& _ 
                "MERO_CLIENTE] IS NULL) OR ([NUMERO_CLIENTE] = @Original_NUMERO_CLIENTE)) AND (("& _ 
                "@IsNull_NUMERO_PROVEEDOR = 1 AND [NUMERO_PROVEEDOR] IS NULL) OR ([NUMERO_PROVEEDO"& _ 
                "R] = @Original_NUMERO_PROVEEDOR)) AND ((@IsNull_TIPO_DOCUMENTO = 1 AND [TIPO_DOCU"& _ 
                "MENTO] IS NULL) OR ([TIPO_DOCUMENTO] = @Original_TIPO_DOCUMENTO)) AND ((@IsNull_N"& _ 
                "UMERO_DOCUMENTO = 1 AND [NUMERO_DOCUMENTO] IS NULL) OR ([NUMERO_DOCUMENTO] = @Ori"& _ 
                "ginal_NUMERO_DOCUMENTO)) AND ((@IsNull_NOMBRE = 1 AND [NOMBRE] IS NULL) OR ([NOMB"& _ 
                "RE] = @Original_NOMBRE)) AND ((@IsNull_DESCRIPCION = 1 AND [DESCRIPCION] IS NULL"& _ 
                ") OR ([DESCRIPCION] = @Original_DESCRIPCION)) AND ((@IsNull_IMPORTE_TOTAL = 1 AN"& _ 
                "D [IMPORTE_TOTAL] IS NULL) OR ([IMPORTE_TOTAL] = @Original_IMPORTE_TOTAL)) AND ("& _ 
                "(@IsNull_NUMERO_CAJA = 1 AND [NUMERO_CAJA] IS NULL) OR ([NUMERO_CAJA] = @Origina"& _ 
                "l_NUMERO_CAJA)) AND ((@IsNull_NUMERO_CIERRE_CAJA = 1 AND [NUMERO_CIERRE_CAJA] IS"& _ 
                " NULL) OR ([NUMERO_CIERRE_CAJA] = @Original_NUMERO_CIERRE_CAJA)) AND ((@IsNull_A"& _ 
                "NULADO = 1 AND [ANULADO] IS NULL) OR ([ANULADO] = @Original_ANULADO)) AND ((@IsNu"& _ 
                "ll_F_ALTA = 1 AND [F_ALTA] IS NULL) OR ([F_ALTA] = @Original_F_ALTA)) AND ((@IsN"& _ 
                "ull_F_MODI = 1 AND [F_MODI] IS NULL) OR ([F_MODI] = @Original_F_MODI)) AND ((@IsN"& _ 
                "ull_USUARIO = 1 AND [USUARIO] IS NULL) OR ([USUARIO] = @Original_USUARIO)) AND (["& _ 
                "NUMERO_LOCAL] = @Original_NUMERO_LOCAL) AND ((@IsNull_FLAG_ARCHIVAR = 1 AND [FLAG"& _ 
                "_ARCHIVAR] IS NULL) OR ([FLAG_ARCHIVAR] = @Original_FLAG_ARCHIVAR)) AND ((@IsNull"& _ 
                "_NUMERO_TRANSMISION = 1 AND [NUMERO_TRANSMISION] IS NULL) OR ([NUMERO_TRANSMISIO"& _ 
                "N] = @Original_NUMERO_TRANSMISION)) AND ((@IsNull_TIPO_COMPROBANTE = 1 AND [TIPO"& _ 
                "_COMPROBANTE] IS NULL) OR ([TIPO_COMPROBANTE] = @Original_TIPO_COMPROBANTE)) AND"& _ 
                " ((@IsNull_NUMERO_LOCAL_MOVIMIENTO = 1 AND [NUMERO_LOCAL_MOVIMIENTO] IS NULL) OR "& _ 
                "([NUMERO_LOCAL_MOVIMIENTO] = @Original_NUMERO_LOCAL_MOVIMIENTO)) AND ((@IsNull_TI"& _ 
                "PO_MONEDA = 1 AND [TIPO_MONEDA] IS NULL) OR ([TIPO_MONEDA] = @Original_TIPO_MONED"& _ 
                "A)) AND ((@IsNull_COTIZACION_MONEDA = 1 AND [COTIZACION_MONEDA] IS NULL) OR ([COT"& _ 
                "IZACION_MONEDA] = @Original_COTIZACION_MONEDA)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT REGISTRO_CUIT, R"& _ 
                "EGISTRO, FECHA, TIPO_MOVIMIENTO, REGISTRO_MOVIMIENTO, COMPROBANTE_TIPO, COMPROBAN"& _ 
                "TE_LETRA, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NUMERO_CLIENTE, NUMERO_PROVEE"& _ 
                "DOR, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, DESCRIPCION, IMPORTE_TOTAL, NUMERO"& _ 
                "_CAJA, NUMERO_CIERRE_CAJA, ANULADO, F_ALTA, F_MODI, USUARIO, NUMERO_LOCAL, FLAG_A"& _ 
                "RCHIVAR, NUMERO_TRANSMISION, TIPO_COMPROBANTE, NUMERO_LOCAL_MOVIMIENTO, TIPO_MONE"& _ 
                "DA, COTIZACION_MONEDA FROM ASIENTOS_TESORERIA WHERE (NUMERO_LOCAL = @NUMERO_LOCAL"& _ 
                ") AND (REGISTRO = @REGISTRO) AND (REGISTRO_CUIT = @REGISTRO_CUIT)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@REGISTRO_CUIT", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "REGISTRO_CUIT", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@REGISTRO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "REGISTRO", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FECHA", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FECHA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TIPO_MOVIMIENTO", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_MOVIMIENTO", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@REGISTRO_MOVIMIENTO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "REGISTRO_MOVIMIENTO", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@COMPROBANTE_TIPO", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_TIPO", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@COMPROBANTE_LETRA", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_LETRA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@COMPROBANTE_NUMERO1", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_NUMERO1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@COMPROBANTE_NUMERO2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_NUMERO2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NUMERO_CLIENTE", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_CLIENTE", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NUMERO_PROVEEDOR", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_PROVEEDOR", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TIPO_DOCUMENTO", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_DOCUMENTO", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NUMERO_DOCUMENTO", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_DOCUMENTO", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NOMBRE", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NOMBRE", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DESCRIPCION", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DESCRIPCION", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IMPORTE_TOTAL", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IMPORTE_TOTAL", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NUMERO_CAJA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_CAJA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NUMERO_CIERRE_CAJA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_CIERRE_CAJA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ANULADO", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ANULADO", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@F_ALTA", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "F_ALTA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@F_MODI", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "F_MODI", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@USUARIO", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "USUARIO", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NUMERO_LOCAL", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_LOCAL", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FLAG_ARCHIVAR", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FLAG_ARCHIVAR", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NUMERO_TRANSMISION", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_TRANSMISION", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TIPO_COMPROBANTE", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_COMPROBANTE", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NUMERO_LOCAL_MOVIMIENTO", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_LOCAL_MOVIMIENTO", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TIPO_MONEDA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_MONEDA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@COTIZACION_MONEDA", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COTIZACION_MONEDA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_REGISTRO_CUIT", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "REGISTRO_CUIT", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_REGISTRO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "REGISTRO", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FECHA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FECHA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FECHA", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FECHA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TIPO_MOVIMIENTO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_MOVIMIENTO", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TIPO_MOVIMIENTO", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_MOVIMIENTO", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_REGISTRO_MOVIMIENTO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "REGISTRO_MOVIMIENTO", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_REGISTRO_MOVIMIENTO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "REGISTRO_MOVIMIENTO", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_COMPROBANTE_TIPO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_TIPO", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_COMPROBANTE_TIPO", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_TIPO", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_COMPROBANTE_LETRA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_LETRA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_COMPROBANTE_LETRA", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_LETRA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_COMPROBANTE_NUMERO1", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_NUMERO1", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_COMPROBANTE_NUMERO1", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_NUMERO1", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_COMPROBANTE_NUMERO2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_NUMERO2", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_COMPROBANTE_NUMERO2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COMPROBANTE_NUMERO2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NUMERO_CLIENTE", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_CLIENTE", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NUMERO_CLIENTE", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_CLIENTE", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NUMERO_PROVEEDOR", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_PROVEEDOR", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NUMERO_PROVEEDOR", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_PROVEEDOR", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TIPO_DOCUMENTO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_DOCUMENTO", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TIPO_DOCUMENTO", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_DOCUMENTO", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NUMERO_DOCUMENTO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_DOCUMENTO", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NUMERO_DOCUMENTO", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_DOCUMENTO", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NOMBRE", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NOMBRE", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NOMBRE", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NOMBRE", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_DESCRIPCION", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DESCRIPCION", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DESCRIPCION", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DESCRIPCION", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_IMPORTE_TOTAL", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IMPORTE_TOTAL", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IMPORTE_TOTAL", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IMPORTE_TOTAL", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NUMERO_CAJA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_CAJA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NUMERO_CAJA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_CAJA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NUMERO_CIERRE_CAJA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_CIERRE_CAJA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NUMERO_CIERRE_CAJA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_CIERRE_CAJA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ANULADO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ANULADO", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ANULADO", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ANULADO", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_F_ALTA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "F_ALTA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_F_ALTA", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "F_ALTA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_F_MODI", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "F_MODI", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_F_MODI", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "F_MODI", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_USUARIO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "USUARIO", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_USUARIO", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "USUARIO", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NUMERO_LOCAL", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_LOCAL", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FLAG_ARCHIVAR", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FLAG_ARCHIVAR", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FLAG_ARCHIVAR", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FLAG_ARCHIVAR", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NUMERO_TRANSMISION", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_TRANSMISION", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NUMERO_TRANSMISION", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_TRANSMISION", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TIPO_COMPROBANTE", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_COMPROBANTE", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TIPO_COMPROBANTE", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_COMPROBANTE", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NUMERO_LOCAL_MOVIMIENTO", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_LOCAL_MOVIMIENTO", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NUMERO_LOCAL_MOVIMIENTO", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NUMERO_LOCAL_MOVIMIENTO", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TIPO_MONEDA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_MONEDA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TIPO_MONEDA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TIPO_MONEDA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_COTIZACION_MONEDA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COTIZACION_MONEDA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_COTIZACION_MONEDA", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "COTIZACION_MONEDA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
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
            Me._commandCollection(0).CommandText = "SELECT REGISTRO_CUIT, REGISTRO, FECHA, TIPO_MOVIMIENTO, REGISTRO_MOVIMIENTO, COMP"& _ 
                "ROBANTE_TIPO, COMPROBANTE_LETRA, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NUMER"& _ 
                "O_CLIENTE, NUMERO_PROVEEDOR, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, DESCRIPCIO"& _ 
                "N, IMPORTE_TOTAL, NUMERO_CAJA, NUMERO_CIERRE_CAJA, ANULADO, F_ALTA, F_MODI, USUAR"& _ 
                "IO, NUMERO_LOCAL, FLAG_ARCHIVAR, NUMERO_TRANSMISION, TIPO_COMPROBANTE, NUMERO_LOC"& _ 
                "AL_MOVIMIENTO, TIPO_MONEDA, COTIZACION_MONEDA FROM dbo.ASIENTOS_TESORERIA"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DataSetMovimientos_tesoreria_ordenes_pago_imprimir.ASIENTOS_TESORERIADataTable) As Integer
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
        Public Overloads Overridable Function GetData() As DataSetMovimientos_tesoreria_ordenes_pago_imprimir.ASIENTOS_TESORERIADataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As DataSetMovimientos_tesoreria_ordenes_pago_imprimir.ASIENTOS_TESORERIADataTable = New DataSetMovimientos_tesoreria_ordenes_pago_imprimir.ASIENTOS_TESORERIADataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As DataSetMovimientos_tesoreria_ordenes_pago_imprimir.ASIENTOS_TESORERIADataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As DataSetMovimientos_tesoreria_ordenes_pago_imprimir) As Integer
            Return Me.Adapter.Update(dataSet, "ASIENTOS_TESORERIA")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_REGISTRO_CUIT As Integer, ByVal Original_REGISTRO As Integer, ByVal Original_FECHA As Global.System.Nullable(Of Date), ByVal Original_TIPO_MOVIMIENTO As Global.System.Nullable(Of Byte), ByVal Original_REGISTRO_MOVIMIENTO As Global.System.Nullable(Of Integer), ByVal Original_COMPROBANTE_TIPO As String, ByVal Original_COMPROBANTE_LETRA As String, ByVal Original_COMPROBANTE_NUMERO1 As Global.System.Nullable(Of Integer), ByVal Original_COMPROBANTE_NUMERO2 As Global.System.Nullable(Of Integer), ByVal Original_NUMERO_CLIENTE As Global.System.Nullable(Of Integer), ByVal Original_NUMERO_PROVEEDOR As Global.System.Nullable(Of Integer), ByVal Original_TIPO_DOCUMENTO As Global.System.Nullable(Of Short), ByVal Original_NUMERO_DOCUMENTO As String, ByVal Original_NOMBRE As String, ByVal Original_DESCRIPCION As String, ByVal Original_IMPORTE_TOTAL As Global.System.Nullable(Of Decimal), ByVal Original_NUMERO_CAJA As Global.System.Nullable(Of Short), ByVal Original_NUMERO_CIERRE_CAJA As Global.System.Nullable(Of Integer), ByVal Original_ANULADO As Global.System.Nullable(Of Boolean), ByVal Original_F_ALTA As Global.System.Nullable(Of Date), ByVal Original_F_MODI As Global.System.Nullable(Of Date), ByVal Original_USUARIO As String, ByVal Original_NUMERO_LOCAL As Byte, ByVal Original_FLAG_ARCHIVAR As Global.System.Nullable(Of Boolean), ByVal Original_NUMERO_TRANSMISION As Global.System.Nullable(Of Integer), ByVal Original_TIPO_COMPROBANTE As Global.System.Nullable(Of Short), ByVal Original_NUMERO_LOCAL_MOVIMIENTO As Global.System.Nullable(Of Byte), ByVal Original_TIPO_MONEDA As Global.System.Nullable(Of Short), ByVal Original_COTIZACION_MONEDA As Global.System.Nullable(Of Decimal)) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_REGISTRO_CUIT,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_REGISTRO,Integer)
            If (Original_FECHA.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_FECHA.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Original_TIPO_MOVIMIENTO.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_TIPO_MOVIMIENTO.Value,Byte)
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Original_REGISTRO_MOVIMIENTO.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_REGISTRO_MOVIMIENTO.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (Original_COMPROBANTE_TIPO Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_COMPROBANTE_TIPO,String)
            End If
            If (Original_COMPROBANTE_LETRA Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_COMPROBANTE_LETRA,String)
            End If
            If (Original_COMPROBANTE_NUMERO1.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_COMPROBANTE_NUMERO1.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Original_COMPROBANTE_NUMERO2.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_COMPROBANTE_NUMERO2.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Original_NUMERO_CLIENTE.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_NUMERO_CLIENTE.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Original_NUMERO_PROVEEDOR.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_NUMERO_PROVEEDOR.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (Original_TIPO_DOCUMENTO.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_TIPO_DOCUMENTO.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Original_NUMERO_DOCUMENTO Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_NUMERO_DOCUMENTO,String)
            End If
            If (Original_NOMBRE Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_NOMBRE,String)
            End If
            If (Original_DESCRIPCION Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(Original_DESCRIPCION,String)
            End If
            If (Original_IMPORTE_TOTAL.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(Original_IMPORTE_TOTAL.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Original_NUMERO_CAJA.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(Original_NUMERO_CAJA.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (Original_NUMERO_CIERRE_CAJA.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(Original_NUMERO_CIERRE_CAJA.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (Original_ANULADO.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(Original_ANULADO.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (Original_F_ALTA.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(Original_F_ALTA.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (Original_F_MODI.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(39).Value = CType(Original_F_MODI.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (Original_USUARIO Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(40).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(40).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(41).Value = CType(Original_USUARIO,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(42).Value = CType(Original_NUMERO_LOCAL,Byte)
            If (Original_FLAG_ARCHIVAR.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(43).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(44).Value = CType(Original_FLAG_ARCHIVAR.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(43).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (Original_NUMERO_TRANSMISION.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(45).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(46).Value = CType(Original_NUMERO_TRANSMISION.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(45).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (Original_TIPO_COMPROBANTE.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(47).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(48).Value = CType(Original_TIPO_COMPROBANTE.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(47).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (Original_NUMERO_LOCAL_MOVIMIENTO.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(49).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(50).Value = CType(Original_NUMERO_LOCAL_MOVIMIENTO.Value,Byte)
            Else
                Me.Adapter.DeleteCommand.Parameters(49).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (Original_TIPO_MONEDA.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(51).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(52).Value = CType(Original_TIPO_MONEDA.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(51).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            If (Original_COTIZACION_MONEDA.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(53).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(54).Value = CType(Original_COTIZACION_MONEDA.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(53).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal REGISTRO_CUIT As Integer, ByVal REGISTRO As Integer, ByVal FECHA As Global.System.Nullable(Of Date), ByVal TIPO_MOVIMIENTO As Global.System.Nullable(Of Byte), ByVal REGISTRO_MOVIMIENTO As Global.System.Nullable(Of Integer), ByVal COMPROBANTE_TIPO As String, ByVal COMPROBANTE_LETRA As String, ByVal COMPROBANTE_NUMERO1 As Global.System.Nullable(Of Integer), ByVal COMPROBANTE_NUMERO2 As Global.System.Nullable(Of Integer), ByVal NUMERO_CLIENTE As Global.System.Nullable(Of Integer), ByVal NUMERO_PROVEEDOR As Global.System.Nullable(Of Integer), ByVal TIPO_DOCUMENTO As Global.System.Nullable(Of Short), ByVal NUMERO_DOCUMENTO As String, ByVal NOMBRE As String, ByVal DESCRIPCION As String, ByVal IMPORTE_TOTAL As Global.System.Nullable(Of Decimal), ByVal NUMERO_CAJA As Global.System.Nullable(Of Short), ByVal NUMERO_CIERRE_CAJA As Global.System.Nullable(Of Integer), ByVal ANULADO As Global.System.Nullable(Of Boolean), ByVal F_ALTA As Global.System.Nullable(Of Date), ByVal F_MODI As Global.System.Nullable(Of Date), ByVal USUARIO As String, ByVal NUMERO_LOCAL As Byte, ByVal FLAG_ARCHIVAR As Global.System.Nullable(Of Boolean), ByVal NUMERO_TRANSMISION As Global.System.Nullable(Of Integer), ByVal TIPO_COMPROBANTE As Global.System.Nullable(Of Short), ByVal NUMERO_LOCAL_MOVIMIENTO As Global.System.Nullable(Of Byte), ByVal TIPO_MONEDA As Global.System.Nullable(Of Short), ByVal COTIZACION_MONEDA As Global.System.Nullable(Of Decimal)) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(REGISTRO_CUIT,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(REGISTRO,Integer)
            If (FECHA.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(FECHA.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (TIPO_MOVIMIENTO.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(TIPO_MOVIMIENTO.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (REGISTRO_MOVIMIENTO.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(REGISTRO_MOVIMIENTO.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (COMPROBANTE_TIPO Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(COMPROBANTE_TIPO,String)
            End If
            If (COMPROBANTE_LETRA Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(COMPROBANTE_LETRA,String)
            End If
            If (COMPROBANTE_NUMERO1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(COMPROBANTE_NUMERO1.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (COMPROBANTE_NUMERO2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(COMPROBANTE_NUMERO2.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (NUMERO_CLIENTE.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(NUMERO_CLIENTE.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (NUMERO_PROVEEDOR.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(NUMERO_PROVEEDOR.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (TIPO_DOCUMENTO.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(TIPO_DOCUMENTO.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (NUMERO_DOCUMENTO Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(NUMERO_DOCUMENTO,String)
            End If
            If (NOMBRE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(NOMBRE,String)
            End If
            If (DESCRIPCION Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(DESCRIPCION,String)
            End If
            If (IMPORTE_TOTAL.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(IMPORTE_TOTAL.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (NUMERO_CAJA.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(NUMERO_CAJA.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (NUMERO_CIERRE_CAJA.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(NUMERO_CIERRE_CAJA.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (ANULADO.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(ANULADO.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (F_ALTA.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(F_ALTA.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (F_MODI.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(F_MODI.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (USUARIO Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(USUARIO,String)
            End If
            Me.Adapter.InsertCommand.Parameters(22).Value = CType(NUMERO_LOCAL,Byte)
            If (FLAG_ARCHIVAR.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(FLAG_ARCHIVAR.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (NUMERO_TRANSMISION.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(NUMERO_TRANSMISION.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (TIPO_COMPROBANTE.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(TIPO_COMPROBANTE.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (NUMERO_LOCAL_MOVIMIENTO.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(NUMERO_LOCAL_MOVIMIENTO.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (TIPO_MONEDA.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(TIPO_MONEDA.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (COTIZACION_MONEDA.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(COTIZACION_MONEDA.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal REGISTRO_CUIT As Integer, ByVal REGISTRO As Integer, ByVal FECHA As Global.System.Nullable(Of Date), ByVal TIPO_MOVIMIENTO As Global.System.Nullable(Of Byte), ByVal REGISTRO_MOVIMIENTO As Global.System.Nullable(Of Integer), ByVal COMPROBANTE_TIPO As String, ByVal COMPROBANTE_LETRA As String, ByVal COMPROBANTE_NUMERO1 As Global.System.Nullable(Of Integer), ByVal COMPROBANTE_NUMERO2 As Global.System.Nullable(Of Integer), ByVal NUMERO_CLIENTE As Global.System.Nullable(Of Integer), ByVal NUMERO_PROVEEDOR As Global.System.Nullable(Of Integer), ByVal TIPO_DOCUMENTO As Global.System.Nullable(Of Short), ByVal NUMERO_DOCUMENTO As String, ByVal NOMBRE As String, ByVal DESCRIPCION As String, ByVal IMPORTE_TOTAL As Global.System.Nullable(Of Decimal), ByVal NUMERO_CAJA As Global.System.Nullable(Of Short), ByVal NUMERO_CIERRE_CAJA As Global.System.Nullable(Of Integer), ByVal ANULADO As Global.System.Nullable(Of Boolean), ByVal F_ALTA As Global.System.Nullable(Of Date), ByVal F_MODI As Global.System.Nullable(Of Date), ByVal USUARIO As String, ByVal NUMERO_LOCAL As Byte, ByVal FLAG_ARCHIVAR As Global.System.Nullable(Of Boolean), ByVal NUMERO_TRANSMISION As Global.System.Nullable(Of Integer), ByVal TIPO_COMPROBANTE As Global.System.Nullable(Of Short), ByVal NUMERO_LOCAL_MOVIMIENTO As Global.System.Nullable(Of Byte), ByVal TIPO_MONEDA As Global.System.Nullable(Of Short), ByVal COTIZACION_MONEDA As Global.System.Nullable(Of Decimal), ByVal Original_REGISTRO_CUIT As Integer, ByVal Original_REGISTRO As Integer, ByVal Original_FECHA As Global.System.Nullable(Of Date), ByVal Original_TIPO_MOVIMIENTO As Global.System.Nullable(Of Byte), ByVal Original_REGISTRO_MOVIMIENTO As Global.System.Nullable(Of Integer), ByVal Original_COMPROBANTE_TIPO As String, ByVal Original_COMPROBANTE_LETRA As String, ByVal Original_COMPROBANTE_NUMERO1 As Global.System.Nullable(Of Integer), ByVal Original_COMPROBANTE_NUMERO2 As Global.System.Nullable(Of Integer), ByVal Original_NUMERO_CLIENTE As Global.System.Nullable(Of Integer), ByVal Original_NUMERO_PROVEEDOR As Global.System.Nullable(Of Integer), ByVal Original_TIPO_DOCUMENTO As Global.System.Nullable(Of Short), ByVal Original_NUMERO_DOCUMENTO As String, ByVal Original_NOMBRE As String, ByVal Original_DESCRIPCION As String, ByVal Original_IMPORTE_TOTAL As Global.System.Nullable(Of Decimal), ByVal Original_NUMERO_CAJA As Global.System.Nullable(Of Short), ByVal Original_NUMERO_CIERRE_CAJA As Global.System.Nullable(Of Integer), ByVal Original_ANULADO As Global.System.Nullable(Of Boolean), ByVal Original_F_ALTA As Global.System.Nullable(Of Date), ByVal Original_F_MODI As Global.System.Nullable(Of Date), ByVal Original_USUARIO As String, ByVal Original_NUMERO_LOCAL As Byte, ByVal Original_FLAG_ARCHIVAR As Global.System.Nullable(Of Boolean), ByVal Original_NUMERO_TRANSMISION As Global.System.Nullable(Of Integer), ByVal Original_TIPO_COMPROBANTE As Global.System.Nullable(Of Short), ByVal Original_NUMERO_LOCAL_MOVIMIENTO As Global.System.Nullable(Of Byte), ByVal Original_TIPO_MONEDA As Global.System.Nullable(Of Short), ByVal Original_COTIZACION_MONEDA As Global.System.Nullable(Of Decimal)) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(REGISTRO_CUIT,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(REGISTRO,Integer)
            If (FECHA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(FECHA.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (TIPO_MOVIMIENTO.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(TIPO_MOVIMIENTO.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (REGISTRO_MOVIMIENTO.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(REGISTRO_MOVIMIENTO.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (COMPROBANTE_TIPO Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(COMPROBANTE_TIPO,String)
            End If
            If (COMPROBANTE_LETRA Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(COMPROBANTE_LETRA,String)
            End If
            If (COMPROBANTE_NUMERO1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(COMPROBANTE_NUMERO1.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (COMPROBANTE_NUMERO2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(COMPROBANTE_NUMERO2.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (NUMERO_CLIENTE.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(NUMERO_CLIENTE.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (NUMERO_PROVEEDOR.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(NUMERO_PROVEEDOR.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (TIPO_DOCUMENTO.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(TIPO_DOCUMENTO.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (NUMERO_DOCUMENTO Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(NUMERO_DOCUMENTO,String)
            End If
            If (NOMBRE Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(NOMBRE,String)
            End If
            If (DESCRIPCION Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(DESCRIPCION,String)
            End If
            If (IMPORTE_TOTAL.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(IMPORTE_TOTAL.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (NUMERO_CAJA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(NUMERO_CAJA.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (NUMERO_CIERRE_CAJA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(NUMERO_CIERRE_CAJA.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (ANULADO.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(ANULADO.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (F_ALTA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(F_ALTA.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (F_MODI.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(F_MODI.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (USUARIO Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(USUARIO,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(NUMERO_LOCAL,Byte)
            If (FLAG_ARCHIVAR.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(FLAG_ARCHIVAR.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (NUMERO_TRANSMISION.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(NUMERO_TRANSMISION.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (TIPO_COMPROBANTE.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(TIPO_COMPROBANTE.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (NUMERO_LOCAL_MOVIMIENTO.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(NUMERO_LOCAL_MOVIMIENTO.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (TIPO_MONEDA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(TIPO_MONEDA.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (COTIZACION_MONEDA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(COTIZACION_MONEDA.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_REGISTRO_CUIT,Integer)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_REGISTRO,Integer)
            If (Original_FECHA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_FECHA.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Original_TIPO_MOVIMIENTO.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_TIPO_MOVIMIENTO.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (Original_REGISTRO_MOVIMIENTO.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_REGISTRO_MOVIMIENTO.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (Original_COMPROBANTE_TIPO Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_COMPROBANTE_TIPO,String)
            End If
            If (Original_COMPROBANTE_LETRA Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_COMPROBANTE_LETRA,String)
            End If
            If (Original_COMPROBANTE_NUMERO1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Original_COMPROBANTE_NUMERO1.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (Original_COMPROBANTE_NUMERO2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Original_COMPROBANTE_NUMERO2.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (Original_NUMERO_CLIENTE.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Original_NUMERO_CLIENTE.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (Original_NUMERO_PROVEEDOR.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Original_NUMERO_PROVEEDOR.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (Original_TIPO_DOCUMENTO.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_TIPO_DOCUMENTO.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (Original_NUMERO_DOCUMENTO Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Original_NUMERO_DOCUMENTO,String)
            End If
            If (Original_NOMBRE Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Original_NOMBRE,String)
            End If
            If (Original_DESCRIPCION Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(Original_DESCRIPCION,String)
            End If
            If (Original_IMPORTE_TOTAL.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(Original_IMPORTE_TOTAL.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (Original_NUMERO_CAJA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Original_NUMERO_CAJA.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(60).Value = Global.System.DBNull.Value
            End If
            If (Original_NUMERO_CIERRE_CAJA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(Original_NUMERO_CIERRE_CAJA.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(62).Value = Global.System.DBNull.Value
            End If
            If (Original_ANULADO.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(Original_ANULADO.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(64).Value = Global.System.DBNull.Value
            End If
            If (Original_F_ALTA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(Original_F_ALTA.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(66).Value = Global.System.DBNull.Value
            End If
            If (Original_F_MODI.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(Original_F_MODI.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            If (Original_USUARIO Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(70).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(Original_USUARIO,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Original_NUMERO_LOCAL,Byte)
            If (Original_FLAG_ARCHIVAR.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Original_FLAG_ARCHIVAR.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            End If
            If (Original_NUMERO_TRANSMISION.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_NUMERO_TRANSMISION.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            End If
            If (Original_TIPO_COMPROBANTE.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Original_TIPO_COMPROBANTE.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = Global.System.DBNull.Value
            End If
            If (Original_NUMERO_LOCAL_MOVIMIENTO.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_NUMERO_LOCAL_MOVIMIENTO.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            End If
            If (Original_TIPO_MONEDA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Original_TIPO_MONEDA.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            End If
            If (Original_COTIZACION_MONEDA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(Original_COTIZACION_MONEDA.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal FECHA As Global.System.Nullable(Of Date), ByVal TIPO_MOVIMIENTO As Global.System.Nullable(Of Byte), ByVal REGISTRO_MOVIMIENTO As Global.System.Nullable(Of Integer), ByVal COMPROBANTE_TIPO As String, ByVal COMPROBANTE_LETRA As String, ByVal COMPROBANTE_NUMERO1 As Global.System.Nullable(Of Integer), ByVal COMPROBANTE_NUMERO2 As Global.System.Nullable(Of Integer), ByVal NUMERO_CLIENTE As Global.System.Nullable(Of Integer), ByVal NUMERO_PROVEEDOR As Global.System.Nullable(Of Integer), ByVal TIPO_DOCUMENTO As Global.System.Nullable(Of Short), ByVal NUMERO_DOCUMENTO As String, ByVal NOMBRE As String, ByVal DESCRIPCION As String, ByVal IMPORTE_TOTAL As Global.System.Nullable(Of Decimal), ByVal NUMERO_CAJA As Global.System.Nullable(Of Short), ByVal NUMERO_CIERRE_CAJA As Global.System.Nullable(Of Integer), ByVal ANULADO As Global.System.Nullable(Of Boolean), ByVal F_ALTA As Global.System.Nullable(Of Date), ByVal F_MODI As Global.System.Nullable(Of Date), ByVal USUARIO As String, ByVal FLAG_ARCHIVAR As Global.System.Nullable(Of Boolean), ByVal NUMERO_TRANSMISION As Global.System.Nullable(Of Integer), ByVal TIPO_COMPROBANTE As Global.System.Nullable(Of Short), ByVal NUMERO_LOCAL_MOVIMIENTO As Global.System.Nullable(Of Byte), ByVal TIPO_MONEDA As Global.System.Nullable(Of Short), ByVal COTIZACION_MONEDA As Global.System.Nullable(Of Decimal), ByVal Original_REGISTRO_CUIT As Integer, ByVal Original_REGISTRO As Integer, ByVal Original_FECHA As Global.System.Nullable(Of Date), ByVal Original_TIPO_MOVIMIENTO As Global.System.Nullable(Of Byte), ByVal Original_REGISTRO_MOVIMIENTO As Global.System.Nullable(Of Integer), ByVal Original_COMPROBANTE_TIPO As String, ByVal Original_COMPROBANTE_LETRA As String, ByVal Original_COMPROBANTE_NUMERO1 As Global.System.Nullable(Of Integer), ByVal Original_COMPROBANTE_NUMERO2 As Global.System.Nullable(Of Integer), ByVal Original_NUMERO_CLIENTE As Global.System.Nullable(Of Integer), ByVal Original_NUMERO_PROVEEDOR As Global.System.Nullable(Of Integer), ByVal Original_TIPO_DOCUMENTO As Global.System.Nullable(Of Short), ByVal Original_NUMERO_DOCUMENTO As String, ByVal Original_NOMBRE As String, ByVal Original_DESCRIPCION As String, ByVal Original_IMPORTE_TOTAL As Global.System.Nullable(Of Decimal), ByVal Original_NUMERO_CAJA As Global.System.Nullable(Of Short), ByVal Original_NUMERO_CIERRE_CAJA As Global.System.Nullable(Of Integer), ByVal Original_ANULADO As Global.System.Nullable(Of Boolean), ByVal Original_F_ALTA As Global.System.Nullable(Of Date), ByVal Original_F_MODI As Global.System.Nullable(Of Date), ByVal Original_USUARIO As String, ByVal Original_NUMERO_LOCAL As Byte, ByVal Original_FLAG_ARCHIVAR As Global.System.Nullable(Of Boolean), ByVal Original_NUMERO_TRANSMISION As Global.System.Nullable(Of Integer), ByVal Original_TIPO_COMPROBANTE As Global.System.Nullable(Of Short), ByVal Original_NUMERO_LOCAL_MOVIMIENTO As Global.System.Nullable(Of Byte), ByVal Original_TIPO_MONEDA As Global.System.Nullable(Of Short), ByVal Original_COTIZACION_MONEDA As Global.System.Nullable(Of Decimal)) As Integer
            Return Me.Update(Original_REGISTRO_CUIT, Original_REGISTRO, FECHA, TIPO_MOVIMIENTO, REGISTRO_MOVIMIENTO, COMPROBANTE_TIPO, COMPROBANTE_LETRA, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NUMERO_CLIENTE, NUMERO_PROVEEDOR, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, DESCRIPCION, IMPORTE_TOTAL, NUMERO_CAJA, NUMERO_CIERRE_CAJA, ANULADO, F_ALTA, F_MODI, USUARIO, Original_NUMERO_LOCAL, FLAG_ARCHIVAR, NUMERO_TRANSMISION, TIPO_COMPROBANTE, NUMERO_LOCAL_MOVIMIENTO, TIPO_MONEDA, COTIZACION_MONEDA, Original_REGISTRO_CUIT, Original_REGISTRO, Original_FECHA, Original_TIPO_MOVIMIENTO, Original_REGISTRO_MOVIMIENTO, Original_COMPROBANTE_TIPO, Original_COMPROBANTE_LETRA, Original_COMPROBANTE_NUMERO1, Original_COMPROBANTE_NUMERO2, Original_NUMERO_CLIENTE, Original_NUMERO_PROVEEDOR, Original_TIPO_DOCUMENTO, Original_NUMERO_DOCUMENTO, Original_NOMBRE, Original_DESCRIPCION, Original_IMPORTE_TOTAL, Original_NUMERO_CAJA, Original_NUMERO_CIERRE_CAJA, Original_ANULADO, Original_F_ALTA, Original_F_MODI, Original_USUARIO, Original_NUMERO_LOCAL, Original_FLAG_ARCHIVAR, Original_NUMERO_TRANSMISION, Original_TIPO_COMPROBANTE, Original_NUMERO_LOCAL_MOVIMIENTO, Original_TIPO_MONEDA, Original_COTIZACION_MONEDA)
        End Function
    End Class
    
End Namespace
