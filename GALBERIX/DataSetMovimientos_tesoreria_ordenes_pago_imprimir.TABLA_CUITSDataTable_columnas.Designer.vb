Option Strict Off
Option Explicit On

Partial Public Class DataSetMovimientos_tesoreria_ordenes_pago_imprimir
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class TABLA_CUITSDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_CUITSRow)
        
        Private columnREGISTRO As Global.System.Data.DataColumn
        
        Private columnNOMBRE As Global.System.Data.DataColumn
        
        Private columnCONDICION_IVA As Global.System.Data.DataColumn
        
        Private columnCUIT As Global.System.Data.DataColumn
        
        Private columnNUMERO_INSCRIPCION_RPC As Global.System.Data.DataColumn
        
        Private columnNUMERO_INGRESOS_BRUTOS As Global.System.Data.DataColumn
        
        Private columnTIPO_INGRESOS_BRUTOS As Global.System.Data.DataColumn
        
        Private columnFECHA_INICIO_ACTIVIDAD As Global.System.Data.DataColumn
        
        Private columnACTIVIDAD As Global.System.Data.DataColumn
        
        Private columnDOMICILIO As Global.System.Data.DataColumn
        
        Private columnDOMICILIO2 As Global.System.Data.DataColumn
        
        Private columnCALLE As Global.System.Data.DataColumn
        
        Private columnNUMERO_CASA As Global.System.Data.DataColumn
        
        Private columnPISO As Global.System.Data.DataColumn
        
        Private columnDPTO As Global.System.Data.DataColumn
        
        Private columnSECTOR As Global.System.Data.DataColumn
        
        Private columnTORRE As Global.System.Data.DataColumn
        
        Private columnMANZANA As Global.System.Data.DataColumn
        
        Private columnLOCALIDAD As Global.System.Data.DataColumn
        
        Private columnCP As Global.System.Data.DataColumn
        
        Private columnCODIGO_PROVINCIA As Global.System.Data.DataColumn
        
        Private columnTIPO_PERSONA As Global.System.Data.DataColumn
        
        Private columnLEYENDA_FACTURA1 As Global.System.Data.DataColumn
        
        Private columnLEYENDA_FACTURA2 As Global.System.Data.DataColumn
        
        Private columnLEYENDA_CONTACTO1 As Global.System.Data.DataColumn
        
        Private columnLEYENDA_CONTACTO2 As Global.System.Data.DataColumn
        
        Private columnLEYENDA_OTROS1 As Global.System.Data.DataColumn
        
        Private columnDECIMALES_CANTIDAD As Global.System.Data.DataColumn
        
        Private columnDECIMALES_PRECIO As Global.System.Data.DataColumn
        
        Private columnFE_TIPO_WEBSERVICE As Global.System.Data.DataColumn
        
        Private columnFE_MAIL_SMTP_MAIL As Global.System.Data.DataColumn
        
        Private columnFE_MAIL_SMTP_USER_NAME As Global.System.Data.DataColumn
        
        Private columnFE_MAIL_SMTP_PASSWORD As Global.System.Data.DataColumn
        
        Private columnFE_MAIL_SMTP_HOST As Global.System.Data.DataColumn
        
        Private columnFE_MAIL_SMTP_PORT As Global.System.Data.DataColumn
        
        Private columnFE_MAIL_SMTP_ENABLE_SSL As Global.System.Data.DataColumn
        
        Private columnFE_MAIL_SMTP_MENSAJE_SUBJECT As Global.System.Data.DataColumn
        
        Private columnFE_MAIL_SMTP_MENSAJE_BODY As Global.System.Data.DataColumn
        
        Private columnFE_PASSWORD_CERTIFICADO_X509 As Global.System.Data.DataColumn
        
        Private columnFE_CERTIFICADO_X509 As Global.System.Data.DataColumn
        
        Private columnFE_TRIPLICADO As Global.System.Data.DataColumn
        
        Private columnFE_FECHA_COMPROBANTES As Global.System.Data.DataColumn
        
        Private columnFE_FECHA_FECHA_COMPROBANTES As Global.System.Data.DataColumn
        
        Private columnLONGITUD_DESCRIPCION_ITEM As Global.System.Data.DataColumn
        
        Private columnFORMATO_COMPROBANTES_A As Global.System.Data.DataColumn
        
        Private columnFORMATO_COMPROBANTES_B As Global.System.Data.DataColumn
        
        Private columnFORMATO_COMPROBANTES_C As Global.System.Data.DataColumn
        
        Private columnFORMATO_REMITOS_R As Global.System.Data.DataColumn
        
        Private columnFORMATO_REMITOS_X As Global.System.Data.DataColumn
        
        Private columnTIPO_CONTROL_FACTURACION_REMITOS As Global.System.Data.DataColumn
        
        Private columnTIPO_CONTROL_FACTURACION_RECEPCION_COMPRA As Global.System.Data.DataColumn
        
        Private columnMAIL_ESTUDIO_CONTABLE As Global.System.Data.DataColumn
        
        Private columnPEDIR_DATOS_TRANSPORTE_REMITOS_VENTA As Global.System.Data.DataColumn
        
        Private columnLICENCIA_SERIAL As Global.System.Data.DataColumn
        
        Private columnPREFIJO_CODIGO_PESABLES As Global.System.Data.DataColumn
        
        Private columnLONGITUD_CODIGO_PESABLES As Global.System.Data.DataColumn
        
        Private columnDIAS_VIGENCIA_PRESUPUESTO As Global.System.Data.DataColumn
        
        Private columnNUMERO_OPERADOR_INYM As Global.System.Data.DataColumn
        
        Private columnCODIGO_ITEM_HOJA_VERDE As Global.System.Data.DataColumn
        
        Private columnCODIGO_LISTA_PRECIOS_TIQUES As Global.System.Data.DataColumn
        
        Private columnCODIGO_LISTA_PRECIOS_FACTURAS_A As Global.System.Data.DataColumn
        
        Private columnCODIGO_LISTA_PRECIOS_FACTURAS_B As Global.System.Data.DataColumn
        
        Private columnLEYENDA_VENTA_CUENTA_CORRIENTE As Global.System.Data.DataColumn
        
        Private columnAJUSTAR_TOTAL_FACTURAS_A As Global.System.Data.DataColumn
        
        Private columnIMPRIMIR_CONSTANCIA_VENTA_CTACTE As Global.System.Data.DataColumn
        
        Private columnHABILITA_REGISTRO_COSTOS As Global.System.Data.DataColumn
        
        Private columnREGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA As Global.System.Data.DataColumn
        
        Private columnSOLICITAR_DESTINO_COSTO_FACTURA_COMPRA As Global.System.Data.DataColumn
        
        Private columnVENTA_CUENTA_CORRIENTE_LIMITADA As Global.System.Data.DataColumn
        
        Private columnDECIMALES_PRECIO_VENTA_DESATENDIDO As Global.System.Data.DataColumn
        
        Private columnCODIGO_ITEM_NUMERICO As Global.System.Data.DataColumn
        
        Private columnLONGITUD_CODIGO_ITEM_NUMERICO As Global.System.Data.DataColumn
        
        Private columnCODIGO_ITEM_AUTOMATICO As Global.System.Data.DataColumn
        
        Private columnIVA_DECRETO_567_2019 As Global.System.Data.DataColumn
        
        Private columnTIPO_FORMATO_LIBRO_IVA As Global.System.Data.DataColumn
        
        Private columnLOGOTIPO As Global.System.Data.DataColumn
        
        Private columnNUMERO_CBU As Global.System.Data.DataColumn
        
        Private columnALIAS_CBU As Global.System.Data.DataColumn
        
        Private columnNUMERO_RETENCION_AFIP As Global.System.Data.DataColumn
        
        Private columnFIRMA_DIGITAL_RECIBOS As Global.System.Data.DataColumn
        
        Private columnSEGURIDAD_PASSWORD_OBLIGATORIO As Global.System.Data.DataColumn
        
        Private columnFECHA_CONTABLE As Global.System.Data.DataColumn
        
        Private columnCOPIAS_TIQUES_BASCULA As Global.System.Data.DataColumn
        
        Private columnACTIVO As Global.System.Data.DataColumn
        
        Private columnF_ALTA As Global.System.Data.DataColumn
        
        Private columnF_MODI As Global.System.Data.DataColumn
        
        Private columnUSUARIO As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Function AddTABLA_CUITSRow( _
                    ByVal REGISTRO As Integer,  _
                    ByVal NOMBRE As String,  _
                    ByVal CONDICION_IVA As Byte,  _
                    ByVal CUIT As String,  _
                    ByVal NUMERO_INSCRIPCION_RPC As String,  _
                    ByVal NUMERO_INGRESOS_BRUTOS As String,  _
                    ByVal TIPO_INGRESOS_BRUTOS As Byte,  _
                    ByVal FECHA_INICIO_ACTIVIDAD As Date,  _
                    ByVal ACTIVIDAD As String,  _
                    ByVal DOMICILIO As String,  _
                    ByVal DOMICILIO2 As String,  _
                    ByVal CALLE As String,  _
                    ByVal NUMERO_CASA As String,  _
                    ByVal PISO As String,  _
                    ByVal DPTO As String,  _
                    ByVal SECTOR As String,  _
                    ByVal TORRE As String,  _
                    ByVal MANZANA As String,  _
                    ByVal LOCALIDAD As String,  _
                    ByVal CP As String,  _
                    ByVal CODIGO_PROVINCIA As Short,  _
                    ByVal TIPO_PERSONA As Byte,  _
                    ByVal LEYENDA_FACTURA1 As String,  _
                    ByVal LEYENDA_FACTURA2 As String,  _
                    ByVal LEYENDA_CONTACTO1 As String,  _
                    ByVal LEYENDA_CONTACTO2 As String,  _
                    ByVal LEYENDA_OTROS1 As String,  _
                    ByVal DECIMALES_CANTIDAD As Byte,  _
                    ByVal DECIMALES_PRECIO As Byte,  _
                    ByVal FE_TIPO_WEBSERVICE As Byte,  _
                    ByVal FE_MAIL_SMTP_MAIL As String,  _
                    ByVal FE_MAIL_SMTP_USER_NAME As String,  _
                    ByVal FE_MAIL_SMTP_PASSWORD As String,  _
                    ByVal FE_MAIL_SMTP_HOST As String,  _
                    ByVal FE_MAIL_SMTP_PORT As Short,  _
                    ByVal FE_MAIL_SMTP_ENABLE_SSL As Boolean,  _
                    ByVal FE_MAIL_SMTP_MENSAJE_SUBJECT As String,  _
                    ByVal FE_MAIL_SMTP_MENSAJE_BODY As String,  _
                    ByVal FE_PASSWORD_CERTIFICADO_X509 As String,  _
                    ByVal FE_CERTIFICADO_X509() As Byte,  _
                    ByVal FE_TRIPLICADO As Boolean,  _
                    ByVal FE_FECHA_COMPROBANTES As Date,  _
                    ByVal FE_FECHA_FECHA_COMPROBANTES As Date,  _
                    ByVal LONGITUD_DESCRIPCION_ITEM As Short,  _
                    ByVal FORMATO_COMPROBANTES_A As String,  _
                    ByVal FORMATO_COMPROBANTES_B As String,  _
                    ByVal FORMATO_COMPROBANTES_C As String,  _
                    ByVal FORMATO_REMITOS_R As String,  _
                    ByVal FORMATO_REMITOS_X As String,  _
                    ByVal TIPO_CONTROL_FACTURACION_REMITOS As Byte,  _
                    ByVal TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA As Byte,  _
                    ByVal MAIL_ESTUDIO_CONTABLE As String,  _
                    ByVal PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA As Boolean,  _
                    ByVal LICENCIA_SERIAL As String,  _
                    ByVal PREFIJO_CODIGO_PESABLES As String,  _
                    ByVal LONGITUD_CODIGO_PESABLES As Byte,  _
                    ByVal DIAS_VIGENCIA_PRESUPUESTO As Short,  _
                    ByVal NUMERO_OPERADOR_INYM As String,  _
                    ByVal CODIGO_ITEM_HOJA_VERDE As String,  _
                    ByVal CODIGO_LISTA_PRECIOS_TIQUES As Integer,  _
                    ByVal CODIGO_LISTA_PRECIOS_FACTURAS_A As Integer,  _
                    ByVal CODIGO_LISTA_PRECIOS_FACTURAS_B As Integer,  _
                    ByVal LEYENDA_VENTA_CUENTA_CORRIENTE As String,  _
                    ByVal AJUSTAR_TOTAL_FACTURAS_A As Boolean,  _
                    ByVal IMPRIMIR_CONSTANCIA_VENTA_CTACTE As Boolean,  _
                    ByVal HABILITA_REGISTRO_COSTOS As Boolean,  _
                    ByVal REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA As Integer,  _
                    ByVal SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA As Boolean,  _
                    ByVal VENTA_CUENTA_CORRIENTE_LIMITADA As Boolean,  _
                    ByVal DECIMALES_PRECIO_VENTA_DESATENDIDO As Byte,  _
                    ByVal CODIGO_ITEM_NUMERICO As Boolean,  _
                    ByVal LONGITUD_CODIGO_ITEM_NUMERICO As Byte,  _
                    ByVal CODIGO_ITEM_AUTOMATICO As Boolean,  _
                    ByVal IVA_DECRETO_567_2019 As Boolean,  _
                    ByVal TIPO_FORMATO_LIBRO_IVA As Byte,  _
                    ByVal LOGOTIPO() As Byte,  _
                    ByVal NUMERO_CBU As String,  _
                    ByVal ALIAS_CBU As String,  _
                    ByVal NUMERO_RETENCION_AFIP As Integer,  _
                    ByVal FIRMA_DIGITAL_RECIBOS() As Byte,  _
                    ByVal SEGURIDAD_PASSWORD_OBLIGATORIO As Boolean,  _
                    ByVal FECHA_CONTABLE As String,  _
                    ByVal COPIAS_TIQUES_BASCULA As Byte,  _
                    ByVal ACTIVO As Boolean,  _
                    ByVal F_ALTA As Date,  _
                    ByVal F_MODI As Date,  _
                    ByVal USUARIO As String) As TABLA_CUITSRow
            Dim rowTABLA_CUITSRow As TABLA_CUITSRow = CType(Me.NewRow, TABLA_CUITSRow)
            Dim columnValuesArray() As Object = New Object() {REGISTRO, NOMBRE, CONDICION_IVA, CUIT, NUMERO_INSCRIPCION_RPC, NUMERO_INGRESOS_BRUTOS, TIPO_INGRESOS_BRUTOS, FECHA_INICIO_ACTIVIDAD, ACTIVIDAD, DOMICILIO, DOMICILIO2, CALLE, NUMERO_CASA, PISO, DPTO, SECTOR, TORRE, MANZANA, LOCALIDAD, CP, CODIGO_PROVINCIA, TIPO_PERSONA, LEYENDA_FACTURA1, LEYENDA_FACTURA2, LEYENDA_CONTACTO1, LEYENDA_CONTACTO2, LEYENDA_OTROS1, DECIMALES_CANTIDAD, DECIMALES_PRECIO, FE_TIPO_WEBSERVICE, FE_MAIL_SMTP_MAIL, FE_MAIL_SMTP_USER_NAME, FE_MAIL_SMTP_PASSWORD, FE_MAIL_SMTP_HOST, FE_MAIL_SMTP_PORT, FE_MAIL_SMTP_ENABLE_SSL, FE_MAIL_SMTP_MENSAJE_SUBJECT, FE_MAIL_SMTP_MENSAJE_BODY, FE_PASSWORD_CERTIFICADO_X509, FE_CERTIFICADO_X509, FE_TRIPLICADO, FE_FECHA_COMPROBANTES, FE_FECHA_FECHA_COMPROBANTES, LONGITUD_DESCRIPCION_ITEM, FORMATO_COMPROBANTES_A, FORMATO_COMPROBANTES_B, FORMATO_COMPROBANTES_C, FORMATO_REMITOS_R, FORMATO_REMITOS_X, TIPO_CONTROL_FACTURACION_REMITOS, TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA, MAIL_ESTUDIO_CONTABLE, PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA, LICENCIA_SERIAL, PREFIJO_CODIGO_PESABLES, LONGITUD_CODIGO_PESABLES, DIAS_VIGENCIA_PRESUPUESTO, NUMERO_OPERADOR_INYM, CODIGO_ITEM_HOJA_VERDE, CODIGO_LISTA_PRECIOS_TIQUES, CODIGO_LISTA_PRECIOS_FACTURAS_A, CODIGO_LISTA_PRECIOS_FACTURAS_B, LEYENDA_VENTA_CUENTA_CORRIENTE, AJUSTAR_TOTAL_FACTURAS_A, IMPRIMIR_CONSTANCIA_VENTA_CTACTE, HABILITA_REGISTRO_COSTOS, REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA, SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA, VENTA_CUENTA_CORRIENTE_LIMITADA, DECIMALES_PRECIO_VENTA_DESATENDIDO, CODIGO_ITEM_NUMERICO, LONGITUD_CODIGO_ITEM_NUMERICO, CODIGO_ITEM_AUTOMATICO, IVA_DECRETO_567_2019, TIPO_FORMATO_LIBRO_IVA, LOGOTIPO, NUMERO_CBU, ALIAS_CBU, NUMERO_RETENCION_AFIP, FIRMA_DIGITAL_RECIBOS, SEGURIDAD_PASSWORD_OBLIGATORIO, FECHA_CONTABLE, COPIAS_TIQUES_BASCULA, ACTIVO, F_ALTA, F_MODI, USUARIO}
            rowTABLA_CUITSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTABLA_CUITSRow)
            Return rowTABLA_CUITSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function FindByREGISTRO(ByVal REGISTRO As Integer) As TABLA_CUITSRow
            Return CType(Me.Rows.Find(New Object() {REGISTRO}),TABLA_CUITSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_CUITSDataTable = CType(MyBase.Clone, TABLA_CUITSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_CUITSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnCONDICION_IVA = MyBase.Columns("CONDICION_IVA")
            Me.columnCUIT = MyBase.Columns("CUIT")
            Me.columnNUMERO_INSCRIPCION_RPC = MyBase.Columns("NUMERO_INSCRIPCION_RPC")
            Me.columnNUMERO_INGRESOS_BRUTOS = MyBase.Columns("NUMERO_INGRESOS_BRUTOS")
            Me.columnTIPO_INGRESOS_BRUTOS = MyBase.Columns("TIPO_INGRESOS_BRUTOS")
            Me.columnFECHA_INICIO_ACTIVIDAD = MyBase.Columns("FECHA_INICIO_ACTIVIDAD")
            Me.columnACTIVIDAD = MyBase.Columns("ACTIVIDAD")
            Me.columnDOMICILIO = MyBase.Columns("DOMICILIO")
            Me.columnDOMICILIO2 = MyBase.Columns("DOMICILIO2")
            Me.columnCALLE = MyBase.Columns("CALLE")
            Me.columnNUMERO_CASA = MyBase.Columns("NUMERO_CASA")
            Me.columnPISO = MyBase.Columns("PISO")
            Me.columnDPTO = MyBase.Columns("DPTO")
            Me.columnSECTOR = MyBase.Columns("SECTOR")
            Me.columnTORRE = MyBase.Columns("TORRE")
            Me.columnMANZANA = MyBase.Columns("MANZANA")
            Me.columnLOCALIDAD = MyBase.Columns("LOCALIDAD")
            Me.columnCP = MyBase.Columns("CP")
            Me.columnCODIGO_PROVINCIA = MyBase.Columns("CODIGO_PROVINCIA")
            Me.columnTIPO_PERSONA = MyBase.Columns("TIPO_PERSONA")
            Me.columnLEYENDA_FACTURA1 = MyBase.Columns("LEYENDA_FACTURA1")
            Me.columnLEYENDA_FACTURA2 = MyBase.Columns("LEYENDA_FACTURA2")
            Me.columnLEYENDA_CONTACTO1 = MyBase.Columns("LEYENDA_CONTACTO1")
            Me.columnLEYENDA_CONTACTO2 = MyBase.Columns("LEYENDA_CONTACTO2")
            Me.columnLEYENDA_OTROS1 = MyBase.Columns("LEYENDA_OTROS1")
            Me.columnDECIMALES_CANTIDAD = MyBase.Columns("DECIMALES_CANTIDAD")
            Me.columnDECIMALES_PRECIO = MyBase.Columns("DECIMALES_PRECIO")
            Me.columnFE_TIPO_WEBSERVICE = MyBase.Columns("FE_TIPO_WEBSERVICE")
            Me.columnFE_MAIL_SMTP_MAIL = MyBase.Columns("FE_MAIL_SMTP_MAIL")
            Me.columnFE_MAIL_SMTP_USER_NAME = MyBase.Columns("FE_MAIL_SMTP_USER_NAME")
            Me.columnFE_MAIL_SMTP_PASSWORD = MyBase.Columns("FE_MAIL_SMTP_PASSWORD")
            Me.columnFE_MAIL_SMTP_HOST = MyBase.Columns("FE_MAIL_SMTP_HOST")
            Me.columnFE_MAIL_SMTP_PORT = MyBase.Columns("FE_MAIL_SMTP_PORT")
            Me.columnFE_MAIL_SMTP_ENABLE_SSL = MyBase.Columns("FE_MAIL_SMTP_ENABLE_SSL")
            Me.columnFE_MAIL_SMTP_MENSAJE_SUBJECT = MyBase.Columns("FE_MAIL_SMTP_MENSAJE_SUBJECT")
            Me.columnFE_MAIL_SMTP_MENSAJE_BODY = MyBase.Columns("FE_MAIL_SMTP_MENSAJE_BODY")
            Me.columnFE_PASSWORD_CERTIFICADO_X509 = MyBase.Columns("FE_PASSWORD_CERTIFICADO_X509")
            Me.columnFE_CERTIFICADO_X509 = MyBase.Columns("FE_CERTIFICADO_X509")
            Me.columnFE_TRIPLICADO = MyBase.Columns("FE_TRIPLICADO")
            Me.columnFE_FECHA_COMPROBANTES = MyBase.Columns("FE_FECHA_COMPROBANTES")
            Me.columnFE_FECHA_FECHA_COMPROBANTES = MyBase.Columns("FE_FECHA_FECHA_COMPROBANTES")
            Me.columnLONGITUD_DESCRIPCION_ITEM = MyBase.Columns("LONGITUD_DESCRIPCION_ITEM")
            Me.columnFORMATO_COMPROBANTES_A = MyBase.Columns("FORMATO_COMPROBANTES_A")
            Me.columnFORMATO_COMPROBANTES_B = MyBase.Columns("FORMATO_COMPROBANTES_B")
            Me.columnFORMATO_COMPROBANTES_C = MyBase.Columns("FORMATO_COMPROBANTES_C")
            Me.columnFORMATO_REMITOS_R = MyBase.Columns("FORMATO_REMITOS_R")
            Me.columnFORMATO_REMITOS_X = MyBase.Columns("FORMATO_REMITOS_X")
            Me.columnTIPO_CONTROL_FACTURACION_REMITOS = MyBase.Columns("TIPO_CONTROL_FACTURACION_REMITOS")
            Me.columnTIPO_CONTROL_FACTURACION_RECEPCION_COMPRA = MyBase.Columns("TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA")
            Me.columnMAIL_ESTUDIO_CONTABLE = MyBase.Columns("MAIL_ESTUDIO_CONTABLE")
            Me.columnPEDIR_DATOS_TRANSPORTE_REMITOS_VENTA = MyBase.Columns("PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA")
            Me.columnLICENCIA_SERIAL = MyBase.Columns("LICENCIA_SERIAL")
            Me.columnPREFIJO_CODIGO_PESABLES = MyBase.Columns("PREFIJO_CODIGO_PESABLES")
            Me.columnLONGITUD_CODIGO_PESABLES = MyBase.Columns("LONGITUD_CODIGO_PESABLES")
            Me.columnDIAS_VIGENCIA_PRESUPUESTO = MyBase.Columns("DIAS_VIGENCIA_PRESUPUESTO")
            Me.columnNUMERO_OPERADOR_INYM = MyBase.Columns("NUMERO_OPERADOR_INYM")
            Me.columnCODIGO_ITEM_HOJA_VERDE = MyBase.Columns("CODIGO_ITEM_HOJA_VERDE")
            Me.columnCODIGO_LISTA_PRECIOS_TIQUES = MyBase.Columns("CODIGO_LISTA_PRECIOS_TIQUES")
            Me.columnCODIGO_LISTA_PRECIOS_FACTURAS_A = MyBase.Columns("CODIGO_LISTA_PRECIOS_FACTURAS_A")
            Me.columnCODIGO_LISTA_PRECIOS_FACTURAS_B = MyBase.Columns("CODIGO_LISTA_PRECIOS_FACTURAS_B")
            Me.columnLEYENDA_VENTA_CUENTA_CORRIENTE = MyBase.Columns("LEYENDA_VENTA_CUENTA_CORRIENTE")
            Me.columnAJUSTAR_TOTAL_FACTURAS_A = MyBase.Columns("AJUSTAR_TOTAL_FACTURAS_A")
            Me.columnIMPRIMIR_CONSTANCIA_VENTA_CTACTE = MyBase.Columns("IMPRIMIR_CONSTANCIA_VENTA_CTACTE")
            Me.columnHABILITA_REGISTRO_COSTOS = MyBase.Columns("HABILITA_REGISTRO_COSTOS")
            Me.columnREGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA = MyBase.Columns("REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA")
            Me.columnSOLICITAR_DESTINO_COSTO_FACTURA_COMPRA = MyBase.Columns("SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA")
            Me.columnVENTA_CUENTA_CORRIENTE_LIMITADA = MyBase.Columns("VENTA_CUENTA_CORRIENTE_LIMITADA")
            Me.columnDECIMALES_PRECIO_VENTA_DESATENDIDO = MyBase.Columns("DECIMALES_PRECIO_VENTA_DESATENDIDO")
            Me.columnCODIGO_ITEM_NUMERICO = MyBase.Columns("CODIGO_ITEM_NUMERICO")
            Me.columnLONGITUD_CODIGO_ITEM_NUMERICO = MyBase.Columns("LONGITUD_CODIGO_ITEM_NUMERICO")
            Me.columnCODIGO_ITEM_AUTOMATICO = MyBase.Columns("CODIGO_ITEM_AUTOMATICO")
            Me.columnIVA_DECRETO_567_2019 = MyBase.Columns("IVA_DECRETO_567_2019")
            Me.columnTIPO_FORMATO_LIBRO_IVA = MyBase.Columns("TIPO_FORMATO_LIBRO_IVA")
            Me.columnLOGOTIPO = MyBase.Columns("LOGOTIPO")
            Me.columnNUMERO_CBU = MyBase.Columns("NUMERO_CBU")
            Me.columnALIAS_CBU = MyBase.Columns("ALIAS_CBU")
            Me.columnNUMERO_RETENCION_AFIP = MyBase.Columns("NUMERO_RETENCION_AFIP")
            Me.columnFIRMA_DIGITAL_RECIBOS = MyBase.Columns("FIRMA_DIGITAL_RECIBOS")
            Me.columnSEGURIDAD_PASSWORD_OBLIGATORIO = MyBase.Columns("SEGURIDAD_PASSWORD_OBLIGATORIO")
            Me.columnFECHA_CONTABLE = MyBase.Columns("FECHA_CONTABLE")
            Me.columnCOPIAS_TIQUES_BASCULA = MyBase.Columns("COPIAS_TIQUES_BASCULA")
            Me.columnACTIVO = MyBase.Columns("ACTIVO")
            Me.columnF_ALTA = MyBase.Columns("F_ALTA")
            Me.columnF_MODI = MyBase.Columns("F_MODI")
            Me.columnUSUARIO = MyBase.Columns("USUARIO")
        End Sub
        
    End Class
    
End Class
