Option Strict Off
Option Explicit On

Partial Public Class DataSetMovimientos_recibos_imprimir
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TABLA_CUITSRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property LICENCIA_SERIAL() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.LICENCIA_SERIALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LICENCIA_SERIAL' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.LICENCIA_SERIALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property PREFIJO_CODIGO_PESABLES() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.PREFIJO_CODIGO_PESABLESColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PREFIJO_CODIGO_PESABLES' de la tabla 'TABLA_CUITS' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.PREFIJO_CODIGO_PESABLESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property LONGITUD_CODIGO_PESABLES() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.LONGITUD_CODIGO_PESABLESColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LONGITUD_CODIGO_PESABLES' de la tabla 'TABLA_CUITS' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.LONGITUD_CODIGO_PESABLESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DIAS_VIGENCIA_PRESUPUESTO() As Short
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.DIAS_VIGENCIA_PRESUPUESTOColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DIAS_VIGENCIA_PRESUPUESTO' de la tabla 'TABLA_CUITS' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.DIAS_VIGENCIA_PRESUPUESTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property F_ALTA() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.F_ALTAColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F_ALTA' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.F_ALTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property F_MODI() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.F_MODIColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'F_MODI' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.F_MODIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property USUARIO() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.USUARIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'USUARIO' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.USUARIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DOMICILIO2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.DOMICILIO2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DOMICILIO2' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.DOMICILIO2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property HABILITA_REGISTRO_COSTOS() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.HABILITA_REGISTRO_COSTOSColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'HABILITA_REGISTRO_COSTOS' de la tabla 'TABLA_CUITS' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.HABILITA_REGISTRO_COSTOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CODIGO_CUENTA_COSTOS() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.CODIGO_CUENTA_COSTOSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_CUENTA_COSTOS' de la tabla 'TABLA_CUITS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.CODIGO_CUENTA_COSTOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_OPERADOR_INYM() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.NUMERO_OPERADOR_INYMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_OPERADOR_INYM' de la tabla 'TABLA_CUITS' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.NUMERO_OPERADOR_INYMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPRIMIR_CONSTANCIA_VENTA_CTACTE() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.IMPRIMIR_CONSTANCIA_VENTA_CTACTEColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPRIMIR_CONSTANCIA_VENTA_CTACTE' de la tabla 'TABLA_CUIT"& _ 
                            "S' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.IMPRIMIR_CONSTANCIA_VENTA_CTACTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CODIGO_LISTA_PRECIOS_TIQUES() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.CODIGO_LISTA_PRECIOS_TIQUESColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_LISTA_PRECIOS_TIQUES' de la tabla 'TABLA_CUITS' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.CODIGO_LISTA_PRECIOS_TIQUESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property AJUSTAR_TOTAL_FACTURAS_A() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.AJUSTAR_TOTAL_FACTURAS_AColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'AJUSTAR_TOTAL_FACTURAS_A' de la tabla 'TABLA_CUITS' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.AJUSTAR_TOTAL_FACTURAS_AColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CODIGO_LISTA_PRECIOS_FACTURAS_A() As Single
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.CODIGO_LISTA_PRECIOS_FACTURAS_AColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_LISTA_PRECIOS_FACTURAS_A' de la tabla 'TABLA_CUITS"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.CODIGO_LISTA_PRECIOS_FACTURAS_AColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CODIGO_LISTA_PRECIOS_FACTURAS_B() As Single
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.CODIGO_LISTA_PRECIOS_FACTURAS_BColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_LISTA_PRECIOS_FACTURAS_B' de la tabla 'TABLA_CUITS"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.CODIGO_LISTA_PRECIOS_FACTURAS_BColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property LEYENDA_VENTA_CUENTA_CORRIENTE() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.LEYENDA_VENTA_CUENTA_CORRIENTEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LEYENDA_VENTA_CUENTA_CORRIENTE' de la tabla 'TABLA_CUITS' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.LEYENDA_VENTA_CUENTA_CORRIENTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA' de la tabla 'TAB"& _ 
                            "LA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property VENTA_CUENTA_CORRIENTE_LIMITADA() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.VENTA_CUENTA_CORRIENTE_LIMITADAColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VENTA_CUENTA_CORRIENTE_LIMITADA' de la tabla 'TABLA_CUITS"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.VENTA_CUENTA_CORRIENTE_LIMITADAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DECIMALES_PRECIO_VENTA_DESATENDIDO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.DECIMALES_PRECIO_VENTA_DESATENDIDOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DECIMALES_PRECIO_VENTA_DESATENDIDO' de la tabla 'TABLA_CUIT"& _ 
                            "S' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.DECIMALES_PRECIO_VENTA_DESATENDIDOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CODIGO_ITEM_NUMERICO() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.CODIGO_ITEM_NUMERICOColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_ITEM_NUMERICO' de la tabla 'TABLA_CUITS' es DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.CODIGO_ITEM_NUMERICOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property LONGITUD_CODIGO_ITEM_NUMERICO() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.LONGITUD_CODIGO_ITEM_NUMERICOColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LONGITUD_CODIGO_ITEM_NUMERICO' de la tabla 'TABLA_CUITS' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.LONGITUD_CODIGO_ITEM_NUMERICOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CODIGO_ITEM_AUTOMATICO() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.CODIGO_ITEM_AUTOMATICOColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_ITEM_AUTOMATICO' de la tabla 'TABLA_CUITS' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.CODIGO_ITEM_AUTOMATICOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property LOGOTIPO() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.LOGOTIPOColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LOGOTIPO' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.LOGOTIPOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.TIPO_CONTROL_FACTURACION_RECEPCION_COMPRAColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA' de la tabla 'TA"& _ 
                            "BLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.TIPO_CONTROL_FACTURACION_RECEPCION_COMPRAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.SOLICITAR_DESTINO_COSTO_FACTURA_COMPRAColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA' de la tabla 'TABL"& _ 
                            "A_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.SOLICITAR_DESTINO_COSTO_FACTURA_COMPRAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IVA_DECRETO_567_2019() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.IVA_DECRETO_567_2019Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IVA_DECRETO_567_2019' de la tabla 'TABLA_CUITS' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.IVA_DECRETO_567_2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TIPO_FORMATO_LIBRO_IVA() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.TIPO_FORMATO_LIBRO_IVAColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_FORMATO_LIBRO_IVA' de la tabla 'TABLA_CUITS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.TIPO_FORMATO_LIBRO_IVAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_CBU() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.NUMERO_CBUColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CBU' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.NUMERO_CBUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ALIAS_CBU() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.ALIAS_CBUColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ALIAS_CBU' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.ALIAS_CBUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TIPO_INGRESOS_BRUTOS() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.TIPO_INGRESOS_BRUTOSColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_INGRESOS_BRUTOS' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.TIPO_INGRESOS_BRUTOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_RETENCION_AFIP() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.NUMERO_RETENCION_AFIPColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_RETENCION_AFIP' de la tabla 'TABLA_CUITS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.NUMERO_RETENCION_AFIPColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
