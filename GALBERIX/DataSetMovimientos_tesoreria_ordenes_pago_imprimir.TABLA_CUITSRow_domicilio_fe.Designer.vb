Option Strict Off
Option Explicit On

Partial Public Class DataSetMovimientos_tesoreria_ordenes_pago_imprimir
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TABLA_CUITSRow
        Inherits Global.System.Data.DataRow
        
        Private tableTABLA_CUITS As TABLA_CUITSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ACTIVIDAD() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.ACTIVIDADColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ACTIVIDAD' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.ACTIVIDADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DOMICILIO() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.DOMICILIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DOMICILIO' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.DOMICILIOColumn) = value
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
        Public Property CALLE() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.CALLEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CALLE' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.CALLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property NUMERO_CASA() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.NUMERO_CASAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_CASA' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.NUMERO_CASAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property PISO() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.PISOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PISO' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.PISOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DPTO() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.DPTOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DPTO' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.DPTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property SECTOR() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.SECTORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SECTOR' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.SECTORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TORRE() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.TORREColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TORRE' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.TORREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property MANZANA() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.MANZANAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MANZANA' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.MANZANAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property LOCALIDAD() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.LOCALIDADColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LOCALIDAD' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.LOCALIDADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CP() As String
            Get
                Try 
                    Return CType(Me(Me.tableTABLA_CUITS.CPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CP' de la tabla 'TABLA_CUITS' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.CPColumn) = value
            End Set
        End Property
        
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LEYENDA_FACTURA1' de la tabla 'TABLA_CUITS' es DBNull.",  _
                            e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LEYENDA_FACTURA2' de la tabla 'TABLA_CUITS' es DBNull.",  _
                            e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DECIMALES_CANTIDAD' de la tabla 'TABLA_CUITS' es DBNull.",  _
                            e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DECIMALES_PRECIO' de la tabla 'TABLA_CUITS' es DBNull.",  _
                            e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_TIPO_WEBSERVICE' de la tabla 'TABLA_CUITS' es DBNull.",  _
                            e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_MAIL_SMTP_MAIL' de la tabla 'TABLA_CUITS' es DBNull.",  _
                            e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_MAIL_SMTP_USER_NAME' de la tabla 'TABLA_CUITS' es DBNull.",  _
                            e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_MAIL_SMTP_PASSWORD' de la tabla 'TABLA_CUITS' es DBNull.",  _
                            e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_MAIL_SMTP_HOST' de la tabla 'TABLA_CUITS' es DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_MAIL_SMTP_PORT' de la tabla 'TABLA_CUITS' es DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_MAIL_SMTP_ENABLE_SSL' de la tabla 'TABLA_CUITS' es DBNu"& _ 
                            "ll.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_MAIL_SMTP_MENSAJE_SUBJECT' de la tabla 'TABLA_CUITS' es"& _ 
                            " DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_MAIL_SMTP_MENSAJE_BODY' de la tabla 'TABLA_CUITS' es DB"& _ 
                            "Null.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_PASSWORD_CERTIFICADO_X509' de la tabla 'TABLA_CUITS' es "& _ 
                            "DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_CERTIFICADO_X509' de la tabla 'TABLA_CUITS' es DBNull.",  _
                            e)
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
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FE_FECHA_COMPROBANTES' de la tabla 'TABLA_CUITS' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTABLA_CUITS.FE_FECHA_COMPROBANTESColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
