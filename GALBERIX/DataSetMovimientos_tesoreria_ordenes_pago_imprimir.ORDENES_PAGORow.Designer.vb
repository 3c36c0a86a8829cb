Option Strict Off
Option Explicit On

Partial Public Class DataSetMovimientos_tesoreria_ordenes_pago_imprimir
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ORDENES_PAGORow
        Inherits Global.System.Data.DataRow
        
        Private tableORDENES_PAGO As ORDENES_PAGODataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property PISO() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.PISOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PISO' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.PISOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DPTO() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.DPTOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DPTO' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.DPTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property LOCALIDAD() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.LOCALIDADColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LOCALIDAD' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.LOCALIDADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CP() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.CPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CP' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.CPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CODIGO_PROVINCIA() As Short
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.CODIGO_PROVINCIAColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_PROVINCIA' de la tabla 'ORDENES_PAGO' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.CODIGO_PROVINCIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DESCRIPCION() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.DESCRIPCIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.DESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_FACTURAS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.IMPORTE_FACTURASColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_FACTURAS' de la tabla 'ORDENES_PAGO' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.IMPORTE_FACTURASColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_OTROS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.IMPORTE_OTROSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_OTROS' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.IMPORTE_OTROSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_PAGO_A_CUENTA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.IMPORTE_PAGO_A_CUENTAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PAGO_A_CUENTA' de la tabla 'ORDENES_PAGO' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.IMPORTE_PAGO_A_CUENTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA' de la tabla 'ORD"& _ 
                            "ENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.IMPORTE_TOTALColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.IMPORTE_TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_PAGO_A_CUENTA_IMPUTADO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.IMPORTE_PAGO_A_CUENTA_IMPUTADOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PAGO_A_CUENTA_IMPUTADO' de la tabla 'ORDENES_PA"& _ 
                            "GO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.IMPORTE_PAGO_A_CUENTA_IMPUTADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_RETENCIONES() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.IMPORTE_RETENCIONESColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_RETENCIONES' de la tabla 'ORDENES_PAGO' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.IMPORTE_RETENCIONESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ANULADO() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.ANULADOColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ANULADO' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.ANULADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property F_ALTA() As Date
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.F_ALTAColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F_ALTA' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.F_ALTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property F_MODI() As Date
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.F_MODIColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F_MODI' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.F_MODIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property USUARIO() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.USUARIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'USUARIO' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.USUARIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_CIERRE_CAJA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.NUMERO_CIERRE_CAJAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CIERRE_CAJA' de la tabla 'ORDENES_PAGO' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.NUMERO_CIERRE_CAJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_CAJA() As Short
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.NUMERO_CAJAColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CAJA' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.NUMERO_CAJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FLAG_ARCHIVAR() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.FLAG_ARCHIVARColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FLAG_ARCHIVAR' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.FLAG_ARCHIVARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FECHA_ANULADO() As Date
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.FECHA_ANULADOColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_ANULADO' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.FECHA_ANULADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TIPO_MONEDA() As Short
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.TIPO_MONEDAColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_MONEDA' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.TIPO_MONEDAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property COTIZACION_MONEDA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.COTIZACION_MONEDAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COTIZACION_MONEDA' de la tabla 'ORDENES_PAGO' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.COTIZACION_MONEDAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NOMBRE_PROVINCIA() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.NOMBRE_PROVINCIAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE_PROVINCIA' de la tabla 'ORDENES_PAGO' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.NOMBRE_PROVINCIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TEXTO_BUSCAR() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.TEXTO_BUSCARColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TEXTO_BUSCAR' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.TEXTO_BUSCARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NOMBRE_PROVEEDOR() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.NOMBRE_PROVEEDORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE_PROVEEDOR' de la tabla 'ORDENES_PAGO' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.NOMBRE_PROVEEDORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SALDO_ADELANTO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.SALDO_ADELANTOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SALDO_ADELANTO' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.SALDO_ADELANTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DESCRIPCION_TIPO_FORMA_EMISION() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.DESCRIPCION_TIPO_FORMA_EMISIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_FORMA_EMISION' de la tabla 'ORDENES_PA"& _ 
                            "GO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.DESCRIPCION_TIPO_FORMA_EMISIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DESCRIPCION_TIPO_DOCUMENTO() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.DESCRIPCION_TIPO_DOCUMENTOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_DOCUMENTO' de la tabla 'ORDENES_PAGO' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.DESCRIPCION_TIPO_DOCUMENTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CARACTER_ANULADO() As String
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.CARACTER_ANULADOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CARACTER_ANULADO' de la tabla 'ORDENES_PAGO' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.CARACTER_ANULADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MONTO_FACTURAS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.MONTO_FACTURASColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_FACTURAS' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.MONTO_FACTURASColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MONTO_PAGO_A_CUENTA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.MONTO_PAGO_A_CUENTAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_PAGO_A_CUENTA' de la tabla 'ORDENES_PAGO' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.MONTO_PAGO_A_CUENTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MONTO_IMPUTACIONES_PAGOS_A_CUENTA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.MONTO_IMPUTACIONES_PAGOS_A_CUENTAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_IMPUTACIONES_PAGOS_A_CUENTA' de la tabla 'ORDENE"& _ 
                            "S_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.MONTO_IMPUTACIONES_PAGOS_A_CUENTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MONTO_OTROS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableORDENES_PAGO.MONTO_OTROSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MONTO_OTROS' de la tabla 'ORDENES_PAGO' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableORDENES_PAGO.MONTO_OTROSColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
