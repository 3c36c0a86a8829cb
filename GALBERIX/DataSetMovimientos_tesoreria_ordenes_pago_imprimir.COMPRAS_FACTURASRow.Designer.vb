Option Strict Off
Option Explicit On

Partial Public Class DataSetMovimientos_tesoreria_ordenes_pago_imprimir
    Inherits Global.System.Data.DataSet
    
    Partial Public Class COMPRAS_FACTURASRow
        Inherits Global.System.Data.DataRow
        
        Private tableCOMPRAS_FACTURAS As COMPRAS_FACTURASDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_PAGO_A_CUENTA_IVA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_PAGO_A_CUENTA_IVAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PAGO_A_CUENTA_IVA' de la tabla 'COMPRAS_FACTURAS' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_PAGO_A_CUENTA_IVAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_IMPUESTOS_INTERNOS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_IMPUESTOS_INTERNOSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IMPUESTOS_INTERNOS' de la tabla 'COMPRAS_FACTURAS' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_IMPUESTOS_INTERNOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_TOTALColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CODIGO_REGIMEN_PERCEPCION_IVA() As Short
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.CODIGO_REGIMEN_PERCEPCION_IVAColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_REGIMEN_PERCEPCION_IVA' de la tabla 'COMPRAS_FACTURAS'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.CODIGO_REGIMEN_PERCEPCION_IVAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DESCRIPCION() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.DESCRIPCIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.DESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TIPO_CONTROL_ENTREGA() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.TIPO_CONTROL_ENTREGAColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CONTROL_ENTREGA' de la tabla 'COMPRAS_FACTURAS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.TIPO_CONTROL_ENTREGAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CODIGO_ADUANA() As Short
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.CODIGO_ADUANAColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_ADUANA' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.CODIGO_ADUANAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CODIGO_DESTINACION() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.CODIGO_DESTINACIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_DESTINACION' de la tabla 'COMPRAS_FACTURAS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.CODIGO_DESTINACIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_DESPACHO() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.NUMERO_DESPACHOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DESPACHO' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.NUMERO_DESPACHOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_PAGADO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_PAGADOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PAGADO' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_PAGADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_CAEI() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.NUMERO_CAEIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CAEI' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.NUMERO_CAEIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FECHA_VENCE_CAEI() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.FECHA_VENCE_CAEIColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_VENCE_CAEI' de la tabla 'COMPRAS_FACTURAS' es DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.FECHA_VENCE_CAEIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FE_CODIGO_CFNC08() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.FE_CODIGO_CFNC08Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_CODIGO_CFNC08' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.FE_CODIGO_CFNC08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FE_CODIGO_CFNC09() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.FE_CODIGO_CFNC09Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_CODIGO_CFNC09' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.FE_CODIGO_CFNC09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FE_CODIGO_CFNC10() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.FE_CODIGO_CFNC10Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_CODIGO_CFNC10' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.FE_CODIGO_CFNC10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ANULADO() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.ANULADOColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ANULADO' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.ANULADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FECHA_ANULADO() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.FECHA_ANULADOColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_ANULADO' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.FECHA_ANULADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property F_ALTA() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.F_ALTAColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F_ALTA' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.F_ALTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property F_MODI() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.F_MODIColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F_MODI' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.F_MODIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property USUARIO() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.USUARIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'USUARIO' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.USUARIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CUIT_CORREDOR() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.CUIT_CORREDORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CUIT_CORREDOR' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.CUIT_CORREDORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DENOMINACION_CORREDOR() As String
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.DENOMINACION_CORREDORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DENOMINACION_CORREDOR' de la tabla 'COMPRAS_FACTURAS' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.DENOMINACION_CORREDORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_IVA_COMISION() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_IVA_COMISIONColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IVA_COMISION' de la tabla 'COMPRAS_FACTURAS' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_IVA_COMISIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SOLICITAR_REINTEGRO_IVA() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.SOLICITAR_REINTEGRO_IVAColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SOLICITAR_REINTEGRO_IVA' de la tabla 'COMPRAS_FACTURAS' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.SOLICITAR_REINTEGRO_IVAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FECHA_VENCE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.FECHA_VENCEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_VENCE' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.FECHA_VENCEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FLAG_ARCHIVAR() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.FLAG_ARCHIVARColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FLAG_ARCHIVAR' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.FLAG_ARCHIVARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_OTROS_TRIBUTOS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_OTROS_TRIBUTOSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_OTROS_TRIBUTOS' de la tabla 'COMPRAS_FACTURAS' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_OTROS_TRIBUTOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_IMPUESTO_ICLYGN() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_IMPUESTO_ICLYGNColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IMPUESTO_ICLYGN' de la tabla 'COMPRAS_FACTURAS' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_IMPUESTO_ICLYGNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_IMPUESTO_TH() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_IMPUESTO_THColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IMPUESTO_TH' de la tabla 'COMPRAS_FACTURAS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_IMPUESTO_THColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_ALMACEN() As Short
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.NUMERO_ALMACENColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_ALMACEN' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.NUMERO_ALMACENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TIPO_INTERNO() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.TIPO_INTERNOColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_INTERNO' de la tabla 'COMPRAS_FACTURAS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.TIPO_INTERNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_OTROS_CREDITOS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_OTROS_CREDITOSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_OTROS_CREDITOS' de la tabla 'COMPRAS_FACTURAS' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableCOMPRAS_FACTURAS.IMPORTE_OTROS_CREDITOSColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
