Option Strict Off
Option Explicit On

Partial Public Class DataSetMovimientos_tesoreria_ordenes_pago_imprimir
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TABLA_CUITSRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FE_FECHA_FECHA_COMPROBANTES() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FE_FECHA_FECHA_COMPROBANTESColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_FECHA_FECHA_COMPROBANTES' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FE_FECHA_FECHA_COMPROBANTESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property LONGITUD_DESCRIPCION_ITEM() As Short
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.LONGITUD_DESCRIPCION_ITEMColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LONGITUD_DESCRIPCION_ITEM' de la tabla 'TABLA_CUITS' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.LONGITUD_DESCRIPCION_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FORMATO_COMPROBANTES_A() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FORMATO_COMPROBANTES_AColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FORMATO_COMPROBANTES_A' de la tabla 'TABLA_CUITS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FORMATO_COMPROBANTES_AColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FORMATO_COMPROBANTES_B() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FORMATO_COMPROBANTES_BColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FORMATO_COMPROBANTES_B' de la tabla 'TABLA_CUITS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FORMATO_COMPROBANTES_BColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FORMATO_COMPROBANTES_C() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FORMATO_COMPROBANTES_CColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FORMATO_COMPROBANTES_C' de la tabla 'TABLA_CUITS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FORMATO_COMPROBANTES_CColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FORMATO_REMITOS_R() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FORMATO_REMITOS_RColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FORMATO_REMITOS_R' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FORMATO_REMITOS_RColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FORMATO_REMITOS_X() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FORMATO_REMITOS_XColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FORMATO_REMITOS_X' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FORMATO_REMITOS_XColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TIPO_CONTROL_FACTURACION_REMITOS() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.TIPO_CONTROL_FACTURACION_REMITOSColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CONTROL_FACTURACION_REMITOS' de la tabla 'TABLA_CUITS"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.TIPO_CONTROL_FACTURACION_REMITOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.TIPO_CONTROL_FACTURACION_RECEPCION_COMPRAColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA' de la tabla 'T"& _ 
                            "ABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.TIPO_CONTROL_FACTURACION_RECEPCION_COMPRAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MAIL_ESTUDIO_CONTABLE() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.MAIL_ESTUDIO_CONTABLEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MAIL_ESTUDIO_CONTABLE' de la tabla 'TABLA_CUITS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.MAIL_ESTUDIO_CONTABLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.PEDIR_DATOS_TRANSPORTE_REMITOS_VENTAColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA' de la tabla 'TABLA_CU"& _ 
                            "ITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.PEDIR_DATOS_TRANSPORTE_REMITOS_VENTAColumn) = value
            End Set
        End Property
        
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PREFIJO_CODIGO_PESABLES' de la tabla 'TABLA_CUITS' es DBNul"& _ 
                            "l.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LONGITUD_CODIGO_PESABLES' de la tabla 'TABLA_CUITS' es DBN"& _ 
                            "ull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DIAS_VIGENCIA_PRESUPUESTO' de la tabla 'TABLA_CUITS' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.DIAS_VIGENCIA_PRESUPUESTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_OPERADOR_INYM() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.NUMERO_OPERADOR_INYMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_OPERADOR_INYM' de la tabla 'TABLA_CUITS' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.NUMERO_OPERADOR_INYMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CODIGO_ITEM_HOJA_VERDE() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.CODIGO_ITEM_HOJA_VERDEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_ITEM_HOJA_VERDE' de la tabla 'TABLA_CUITS' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.CODIGO_ITEM_HOJA_VERDEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CODIGO_LISTA_PRECIOS_TIQUES() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.CODIGO_LISTA_PRECIOS_TIQUESColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_LISTA_PRECIOS_TIQUES' de la tabla 'TABLA_CUITS' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.CODIGO_LISTA_PRECIOS_TIQUESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CODIGO_LISTA_PRECIOS_FACTURAS_A() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.CODIGO_LISTA_PRECIOS_FACTURAS_AColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_LISTA_PRECIOS_FACTURAS_A' de la tabla 'TABLA_CUITS'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.CODIGO_LISTA_PRECIOS_FACTURAS_AColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CODIGO_LISTA_PRECIOS_FACTURAS_B() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.CODIGO_LISTA_PRECIOS_FACTURAS_BColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_LISTA_PRECIOS_FACTURAS_B' de la tabla 'TABLA_CUITS'"& _ 
                            " es DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LEYENDA_VENTA_CUENTA_CORRIENTE' de la tabla 'TABLA_CUITS' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.LEYENDA_VENTA_CUENTA_CORRIENTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property AJUSTAR_TOTAL_FACTURAS_A() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.AJUSTAR_TOTAL_FACTURAS_AColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'AJUSTAR_TOTAL_FACTURAS_A' de la tabla 'TABLA_CUITS' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.AJUSTAR_TOTAL_FACTURAS_AColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property IMPRIMIR_CONSTANCIA_VENTA_CTACTE() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.IMPRIMIR_CONSTANCIA_VENTA_CTACTEColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPRIMIR_CONSTANCIA_VENTA_CTACTE' de la tabla 'TABLA_CUITS"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.IMPRIMIR_CONSTANCIA_VENTA_CTACTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property HABILITA_REGISTRO_COSTOS() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.HABILITA_REGISTRO_COSTOSColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'HABILITA_REGISTRO_COSTOS' de la tabla 'TABLA_CUITS' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.HABILITA_REGISTRO_COSTOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA' de la tabla 'TABL"& _ 
                            "A_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.SOLICITAR_DESTINO_COSTO_FACTURA_COMPRAColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA' de la tabla 'TABLA_"& _ 
                            "CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.SOLICITAR_DESTINO_COSTO_FACTURA_COMPRAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property VENTA_CUENTA_CORRIENTE_LIMITADA() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.VENTA_CUENTA_CORRIENTE_LIMITADAColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VENTA_CUENTA_CORRIENTE_LIMITADA' de la tabla 'TABLA_CUITS' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.VENTA_CUENTA_CORRIENTE_LIMITADAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DECIMALES_PRECIO_VENTA_DESATENDIDO() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.DECIMALES_PRECIO_VENTA_DESATENDIDOColumn),Byte)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LONGITUD_CODIGO_ITEM_NUMERICO' de la tabla 'TABLA_CUITS' es "& _ 
                            "DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_ITEM_AUTOMATICO' de la tabla 'TABLA_CUITS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.CODIGO_ITEM_AUTOMATICOColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
