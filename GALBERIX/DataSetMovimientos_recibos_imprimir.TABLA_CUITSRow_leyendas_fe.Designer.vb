Option Strict Off
Option Explicit On

Partial Public Class DataSetMovimientos_recibos_imprimir
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TABLA_CUITSRow
        Inherits Global.System.Data.DataRow
        
        Private tableTABLA_CUITS As TABLA_CUITSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CODIGO_PROVINCIA() As Short
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.CODIGO_PROVINCIAColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_PROVINCIA' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.CODIGO_PROVINCIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TIPO_PERSONA() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.TIPO_PERSONAColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_PERSONA' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.TIPO_PERSONAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property LEYENDA_FACTURA1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.LEYENDA_FACTURA1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LEYENDA_FACTURA1' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.LEYENDA_FACTURA1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property LEYENDA_FACTURA2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.LEYENDA_FACTURA2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LEYENDA_FACTURA2' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.LEYENDA_FACTURA2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property LEYENDA_CONTACTO1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.LEYENDA_CONTACTO1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LEYENDA_CONTACTO1' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.LEYENDA_CONTACTO1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property LEYENDA_CONTACTO2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.LEYENDA_CONTACTO2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LEYENDA_CONTACTO2' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.LEYENDA_CONTACTO2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property LEYENDA_OTROS1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.LEYENDA_OTROS1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LEYENDA_OTROS1' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.LEYENDA_OTROS1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DECIMALES_CANTIDAD() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.DECIMALES_CANTIDADColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DECIMALES_CANTIDAD' de la tabla 'TABLA_CUITS' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.DECIMALES_CANTIDADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DECIMALES_PRECIO() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.DECIMALES_PRECIOColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DECIMALES_PRECIO' de la tabla 'TABLA_CUITS' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.DECIMALES_PRECIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FE_TIPO_WEBSERVICE() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FE_TIPO_WEBSERVICEColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_TIPO_WEBSERVICE' de la tabla 'TABLA_CUITS' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FE_TIPO_WEBSERVICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FE_MAIL_SMTP_MAIL() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FE_MAIL_SMTP_MAILColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_MAIL_SMTP_MAIL' de la tabla 'TABLA_CUITS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FE_MAIL_SMTP_MAILColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FE_MAIL_SMTP_USER_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FE_MAIL_SMTP_USER_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_MAIL_SMTP_USER_NAME' de la tabla 'TABLA_CUITS' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FE_MAIL_SMTP_USER_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FE_MAIL_SMTP_PASSWORD() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FE_MAIL_SMTP_PASSWORDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_MAIL_SMTP_PASSWORD' de la tabla 'TABLA_CUITS' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FE_MAIL_SMTP_PASSWORDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FE_MAIL_SMTP_HOST() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FE_MAIL_SMTP_HOSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_MAIL_SMTP_HOST' de la tabla 'TABLA_CUITS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FE_MAIL_SMTP_HOSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FE_MAIL_SMTP_PORT() As Short
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FE_MAIL_SMTP_PORTColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_MAIL_SMTP_PORT' de la tabla 'TABLA_CUITS' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FE_MAIL_SMTP_PORTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FE_MAIL_SMTP_ENABLE_SSL() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FE_MAIL_SMTP_ENABLE_SSLColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_MAIL_SMTP_ENABLE_SSL' de la tabla 'TABLA_CUITS' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FE_MAIL_SMTP_ENABLE_SSLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FE_MAIL_SMTP_MENSAJE_SUBJECT() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FE_MAIL_SMTP_MENSAJE_SUBJECTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_MAIL_SMTP_MENSAJE_SUBJECT' de la tabla 'TABLA_CUITS"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FE_MAIL_SMTP_MENSAJE_SUBJECTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FE_MAIL_SMTP_MENSAJE_BODY() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FE_MAIL_SMTP_MENSAJE_BODYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_MAIL_SMTP_MENSAJE_BODY' de la tabla 'TABLA_CUITS' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FE_MAIL_SMTP_MENSAJE_BODYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FE_PASSWORD_CERTIFICADO_X509() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FE_PASSWORD_CERTIFICADO_X509Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_PASSWORD_CERTIFICADO_X509' de la tabla 'TABLA_CUITS"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FE_PASSWORD_CERTIFICADO_X509Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FE_CERTIFICADO_X509() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FE_CERTIFICADO_X509Column),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_CERTIFICADO_X509' de la tabla 'TABLA_CUITS' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FE_CERTIFICADO_X509Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FE_TRIPLICADO() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FE_TRIPLICADOColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_TRIPLICADO' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FE_TRIPLICADOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FE_FECHA_COMPROBANTES() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FE_FECHA_COMPROBANTESColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_FECHA_COMPROBANTES' de la tabla 'TABLA_CUITS' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FE_FECHA_COMPROBANTESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property FE_FECHA_FECHA_COMPROBANTES() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.FE_FECHA_FECHA_COMPROBANTESColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_FECHA_FECHA_COMPROBANTES' de la tabla 'TABLA_CUITS'"& _ 
                            " es DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LONGITUD_DESCRIPCION_ITEM' de la tabla 'TABLA_CUITS' es"& _ 
                            " DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FORMATO_COMPROBANTES_A' de la tabla 'TABLA_CUITS' es D"& _ 
                            "BNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FORMATO_COMPROBANTES_B' de la tabla 'TABLA_CUITS' es D"& _ 
                            "BNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FORMATO_COMPROBANTES_C' de la tabla 'TABLA_CUITS' es D"& _ 
                            "BNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CONTROL_FACTURACION_REMITOS' de la tabla 'TABLA_CU"& _ 
                            "ITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.TIPO_CONTROL_FACTURACION_REMITOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MAIL_ESTUDIO_CONTABLE() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.MAIL_ESTUDIO_CONTABLEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MAIL_ESTUDIO_CONTABLE' de la tabla 'TABLA_CUITS' es DBN"& _ 
                            "ull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA' de la tabla 'TABL"& _ 
                            "A_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.PEDIR_DATOS_TRANSPORTE_REMITOS_VENTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ACTIVO() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.ACTIVOColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ACTIVO' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.ACTIVOColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
