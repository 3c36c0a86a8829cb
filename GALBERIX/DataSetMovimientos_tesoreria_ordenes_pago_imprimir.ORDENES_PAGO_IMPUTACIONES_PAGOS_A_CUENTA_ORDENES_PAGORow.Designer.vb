Option Strict Off
Option Explicit On

Partial Public Class DataSetMovimientos_tesoreria_ordenes_pago_imprimir
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGORow
        Inherits Global.System.Data.DataRow
        
        Private tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO As ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGODataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_PAGO_A_CUENTA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.IMPORTE_PAGO_A_CUENTAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PAGO_A_CUENTA' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAG"& _ 
                            "OS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.IMPORTE_PAGO_A_CUENTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA' de la tabla 'ORDENES_PAGO_IMPUT"& _ 
                            "ACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.IMPORTE_TOTALColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA"& _ 
                            "_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.IMPORTE_TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_PAGO_A_CUENTA_IMPUTADO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.IMPORTE_PAGO_A_CUENTA_IMPUTADOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PAGO_A_CUENTA_IMPUTADO' de la tabla 'ORDENES_PAGO_IMPUTACIO"& _ 
                            "NES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.IMPORTE_PAGO_A_CUENTA_IMPUTADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_RETENCIONES() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.IMPORTE_RETENCIONESColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_RETENCIONES' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS"& _ 
                            "_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.IMPORTE_RETENCIONESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ANULADO() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.ANULADOColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ANULADO' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORD"& _ 
                            "ENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.ANULADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property F_ALTA() As Date
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.F_ALTAColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F_ALTA' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDEN"& _ 
                            "ES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.F_ALTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property F_MODI() As Date
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.F_MODIColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F_MODI' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDEN"& _ 
                            "ES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.F_MODIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property USUARIO() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.USUARIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'USUARIO' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDE"& _ 
                            "NES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.USUARIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_CIERRE_CAJA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NUMERO_CIERRE_CAJAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CIERRE_CAJA' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A"& _ 
                            "_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NUMERO_CIERRE_CAJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_CAJA() As Short
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NUMERO_CAJAColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CAJA' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA"& _ 
                            "_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NUMERO_CAJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FLAG_ARCHIVAR() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.FLAG_ARCHIVARColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FLAG_ARCHIVAR' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA"& _ 
                            "_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.FLAG_ARCHIVARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FECHA_ANULADO() As Date
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.FECHA_ANULADOColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_ANULADO' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUEN"& _ 
                            "TA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.FECHA_ANULADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TIPO_MONEDA() As Short
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.TIPO_MONEDAColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_MONEDA' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_O"& _ 
                            "RDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.TIPO_MONEDAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property COTIZACION_MONEDA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.COTIZACION_MONEDAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COTIZACION_MONEDA' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_"& _ 
                            "CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.COTIZACION_MONEDAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NOMBRE_PROVINCIA() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NOMBRE_PROVINCIAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE_PROVINCIA' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CU"& _ 
                            "ENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NOMBRE_PROVINCIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TEXTO_BUSCAR() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.TEXTO_BUSCARColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TEXTO_BUSCAR' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_"& _ 
                            "ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.TEXTO_BUSCARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NOMBRE_PROVEEDOR() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NOMBRE_PROVEEDORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE_PROVEEDOR' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_"& _ 
                            "CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.NOMBRE_PROVEEDORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SALDO_ADELANTO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.SALDO_ADELANTOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SALDO_ADELANTO' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUE"& _ 
                            "NTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.SALDO_ADELANTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DESCRIPCION_TIPO_FORMA_EMISION() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.DESCRIPCION_TIPO_FORMA_EMISIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_FORMA_EMISION' de la tabla 'ORDENES_PAGO_IMPUTACIO"& _ 
                            "NES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.DESCRIPCION_TIPO_FORMA_EMISIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DESCRIPCION_TIPO_DOCUMENTO() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.DESCRIPCION_TIPO_DOCUMENTOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_DOCUMENTO' de la tabla 'ORDENES_PAGO_IMPUTACIONES"& _ 
                            "_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.DESCRIPCION_TIPO_DOCUMENTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CARACTER_ANULADO() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.CARACTER_ANULADOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CARACTER_ANULADO' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_C"& _ 
                            "UENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.CARACTER_ANULADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MONTO_FACTURAS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.MONTO_FACTURASColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_FACTURAS' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUEN"& _ 
                            "TA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.MONTO_FACTURASColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MONTO_PAGO_A_CUENTA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.MONTO_PAGO_A_CUENTAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_PAGO_A_CUENTA' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGO"& _ 
                            "S_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.MONTO_PAGO_A_CUENTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MONTO_IMPUTACIONES_PAGOS_A_CUENTA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.MONTO_IMPUTACIONES_PAGOS_A_CUENTAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_IMPUTACIONES_PAGOS_A_CUENTA' de la tabla 'ORDENES_PAGO_IMPU"& _ 
                            "TACIONES_PAGOS_A_CUENTA_ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.MONTO_IMPUTACIONES_PAGOS_A_CUENTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MONTO_OTROS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.MONTO_OTROSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_OTROS' de la tabla 'ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_"& _ 
                            "ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO.MONTO_OTROSColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
