Option Strict Off
Option Explicit On

Partial Public Class DataSetMovimientos_recibos_imprimir
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSRow
        Inherits Global.System.Data.DataRow
        
        Private tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS As RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_CLIENTE() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.NUMERO_CLIENTEColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CLIENTE' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUE"& _ 
                            "NTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.NUMERO_CLIENTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NOMBRE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.NOMBREColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RE"& _ 
                            "CIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.NOMBREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TIPO_DOCUMENTO() As Short
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.TIPO_DOCUMENTOColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_DOCUMENTO' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_C"& _ 
                            "UENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.TIPO_DOCUMENTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_DOCUMENTO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.NUMERO_DOCUMENTOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_DOCUMENTO' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS"& _ 
                            "_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.NUMERO_DOCUMENTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CALLE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.CALLEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CALLE' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_REC"& _ 
                            "IBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.CALLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_CASA() As String
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.NUMERO_CASAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CASA' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUE"& _ 
                            "NTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.NUMERO_CASAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property PISO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.PISOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PISO' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_REC"& _ 
                            "IBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.PISOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DPTO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.DPTOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DPTO' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_REC"& _ 
                            "IBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.DPTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property LOCALIDAD() As String
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.LOCALIDADColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LOCALIDAD' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUEN"& _ 
                            "TA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.LOCALIDADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.CPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CP' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIB"& _ 
                            "OS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.CPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CODIGO_PROVINCIA() As Short
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.CODIGO_PROVINCIAColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_PROVINCIA' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS"& _ 
                            "_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.CODIGO_PROVINCIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DESCRIPCION() As String
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.DESCRIPCIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_C"& _ 
                            "UENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.DESCRIPCIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_FACTURAS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_FACTURASColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_FACTURAS' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS"& _ 
                            "_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_FACTURASColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_OTROS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_OTROSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_OTROS' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_"& _ 
                            "CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_OTROSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_PAGO_A_CUENTA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_PAGO_A_CUENTAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PAGO_A_CUENTA' de la tabla 'RECIBOS_IMPUTACIONES_P"& _ 
                            "AGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_PAGO_A_CUENTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA' de la tabla 'RECIBOS_"& _ 
                            "IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_TOTALColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_"& _ 
                            "CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_PAGO_A_CUENTA_IMPUTADO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_PAGO_A_CUENTA_IMPUTADOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_PAGO_A_CUENTA_IMPUTADO' de la tabla 'RECIBOS_IMPUT"& _ 
                            "ACIONES_PAGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_PAGO_A_CUENTA_IMPUTADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_RETENCIONES() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_RETENCIONESColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_RETENCIONES' de la tabla 'RECIBOS_IMPUTACIONES_PA"& _ 
                            "GOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_RETENCIONESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_CAJA() As Short
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.NUMERO_CAJAColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CAJA' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CU"& _ 
                            "ENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.NUMERO_CAJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_CIERRE_CAJA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.NUMERO_CIERRE_CAJAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CIERRE_CAJA' de la tabla 'RECIBOS_IMPUTACIONES_PAG"& _ 
                            "OS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.NUMERO_CIERRE_CAJAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ANULADO() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.ANULADOColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ANULADO' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENT"& _ 
                            "A_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.ANULADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property F_ALTA() As Date
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.F_ALTAColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F_ALTA' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA"& _ 
                            "_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.F_ALTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property F_MODI() As Date
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.F_MODIColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F_MODI' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_"& _ 
                            "RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.F_MODIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property USUARIO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.USUARIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'USUARIO' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA"& _ 
                            "_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.USUARIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FLAG_ARCHIVAR() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.FLAG_ARCHIVARColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FLAG_ARCHIVAR' de la tabla 'RECIBOS_IMPUTACIONES_PAGOS_A"& _ 
                            "_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.FLAG_ARCHIVARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPORTE_VALES_COMPRA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_VALES_COMPRAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_VALES_COMPRA' de la tabla 'RECIBOS_IMPUTACIONES_P"& _ 
                            "AGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.IMPORTE_VALES_COMPRAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_UNIDAD_NEGOCIO() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.NUMERO_UNIDAD_NEGOCIOColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_UNIDAD_NEGOCIO' de la tabla 'RECIBOS_IMPUTACIONES_P"& _ 
                            "AGOS_A_CUENTA_RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS.NUMERO_UNIDAD_NEGOCIOColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
