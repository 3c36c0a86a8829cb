Partial Public Class DataSetMovimientos_tesoreria_ordenes_pago_imprimir
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TABLA_CUITSDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_CUITSRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnCONDICION_IVA = New Global.System.Data.DataColumn("CONDICION_IVA", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONDICION_IVA)
            Me.columnCUIT = New Global.System.Data.DataColumn("CUIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCUIT)
            Me.columnNUMERO_INSCRIPCION_RPC = New Global.System.Data.DataColumn("NUMERO_INSCRIPCION_RPC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_INSCRIPCION_RPC)
            Me.columnNUMERO_INGRESOS_BRUTOS = New Global.System.Data.DataColumn("NUMERO_INGRESOS_BRUTOS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_INGRESOS_BRUTOS)
            Me.columnTIPO_INGRESOS_BRUTOS = New Global.System.Data.DataColumn("TIPO_INGRESOS_BRUTOS", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_INGRESOS_BRUTOS)
            Me.columnFECHA_INICIO_ACTIVIDAD = New Global.System.Data.DataColumn("FECHA_INICIO_ACTIVIDAD", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_INICIO_ACTIVIDAD)
            Me.columnACTIVIDAD = New Global.System.Data.DataColumn("ACTIVIDAD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACTIVIDAD)
            Me.columnDOMICILIO = New Global.System.Data.DataColumn("DOMICILIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOMICILIO)
            Me.columnDOMICILIO2 = New Global.System.Data.DataColumn("DOMICILIO2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOMICILIO2)
            Me.columnCALLE = New Global.System.Data.DataColumn("CALLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALLE)
            Me.columnNUMERO_CASA = New Global.System.Data.DataColumn("NUMERO_CASA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CASA)
            Me.columnPISO = New Global.System.Data.DataColumn("PISO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPISO)
            Me.columnDPTO = New Global.System.Data.DataColumn("DPTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPTO)
            Me.columnSECTOR = New Global.System.Data.DataColumn("SECTOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSECTOR)
            Me.columnTORRE = New Global.System.Data.DataColumn("TORRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTORRE)
            Me.columnMANZANA = New Global.System.Data.DataColumn("MANZANA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMANZANA)
            Me.columnLOCALIDAD = New Global.System.Data.DataColumn("LOCALIDAD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOCALIDAD)
            Me.columnCP = New Global.System.Data.DataColumn("CP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCP)
            Me.columnCODIGO_PROVINCIA = New Global.System.Data.DataColumn("CODIGO_PROVINCIA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_PROVINCIA)
            Me.columnTIPO_PERSONA = New Global.System.Data.DataColumn("TIPO_PERSONA", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_PERSONA)
            Me.columnLEYENDA_FACTURA1 = New Global.System.Data.DataColumn("LEYENDA_FACTURA1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLEYENDA_FACTURA1)
            Me.columnLEYENDA_FACTURA2 = New Global.System.Data.DataColumn("LEYENDA_FACTURA2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLEYENDA_FACTURA2)
            Me.columnLEYENDA_CONTACTO1 = New Global.System.Data.DataColumn("LEYENDA_CONTACTO1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLEYENDA_CONTACTO1)
            Me.columnLEYENDA_CONTACTO2 = New Global.System.Data.DataColumn("LEYENDA_CONTACTO2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLEYENDA_CONTACTO2)
            Me.columnLEYENDA_OTROS1 = New Global.System.Data.DataColumn("LEYENDA_OTROS1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLEYENDA_OTROS1)
            Me.columnDECIMALES_CANTIDAD = New Global.System.Data.DataColumn("DECIMALES_CANTIDAD", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDECIMALES_CANTIDAD)
            Me.columnDECIMALES_PRECIO = New Global.System.Data.DataColumn("DECIMALES_PRECIO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDECIMALES_PRECIO)
            Me.columnFE_TIPO_WEBSERVICE = New Global.System.Data.DataColumn("FE_TIPO_WEBSERVICE", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFE_TIPO_WEBSERVICE)
            Me.columnFE_MAIL_SMTP_MAIL = New Global.System.Data.DataColumn("FE_MAIL_SMTP_MAIL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFE_MAIL_SMTP_MAIL)
            Me.columnFE_MAIL_SMTP_USER_NAME = New Global.System.Data.DataColumn("FE_MAIL_SMTP_USER_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFE_MAIL_SMTP_USER_NAME)
            Me.columnFE_MAIL_SMTP_PASSWORD = New Global.System.Data.DataColumn("FE_MAIL_SMTP_PASSWORD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFE_MAIL_SMTP_PASSWORD)
            Me.columnFE_MAIL_SMTP_HOST = New Global.System.Data.DataColumn("FE_MAIL_SMTP_HOST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFE_MAIL_SMTP_HOST)
            Me.columnFE_MAIL_SMTP_PORT = New Global.System.Data.DataColumn("FE_MAIL_SMTP_PORT", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFE_MAIL_SMTP_PORT)
            Me.columnFE_MAIL_SMTP_ENABLE_SSL = New Global.System.Data.DataColumn("FE_MAIL_SMTP_ENABLE_SSL", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFE_MAIL_SMTP_ENABLE_SSL)
            Me.columnFE_MAIL_SMTP_MENSAJE_SUBJECT = New Global.System.Data.DataColumn("FE_MAIL_SMTP_MENSAJE_SUBJECT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFE_MAIL_SMTP_MENSAJE_SUBJECT)
            Me.columnFE_MAIL_SMTP_MENSAJE_BODY = New Global.System.Data.DataColumn("FE_MAIL_SMTP_MENSAJE_BODY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFE_MAIL_SMTP_MENSAJE_BODY)
            Me.columnFE_PASSWORD_CERTIFICADO_X509 = New Global.System.Data.DataColumn("FE_PASSWORD_CERTIFICADO_X509", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFE_PASSWORD_CERTIFICADO_X509)
            Me.columnFE_CERTIFICADO_X509 = New Global.System.Data.DataColumn("FE_CERTIFICADO_X509", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFE_CERTIFICADO_X509)
            Me.columnFE_TRIPLICADO = New Global.System.Data.DataColumn("FE_TRIPLICADO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFE_TRIPLICADO)
            Me.columnFE_FECHA_COMPROBANTES = New Global.System.Data.DataColumn("FE_FECHA_COMPROBANTES", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFE_FECHA_COMPROBANTES)
            Me.columnFE_FECHA_FECHA_COMPROBANTES = New Global.System.Data.DataColumn("FE_FECHA_FECHA_COMPROBANTES", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFE_FECHA_FECHA_COMPROBANTES)
            Me.columnLONGITUD_DESCRIPCION_ITEM = New Global.System.Data.DataColumn("LONGITUD_DESCRIPCION_ITEM", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLONGITUD_DESCRIPCION_ITEM)
            Me.columnFORMATO_COMPROBANTES_A = New Global.System.Data.DataColumn("FORMATO_COMPROBANTES_A", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFORMATO_COMPROBANTES_A)
            Me.columnFORMATO_COMPROBANTES_B = New Global.System.Data.DataColumn("FORMATO_COMPROBANTES_B", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFORMATO_COMPROBANTES_B)
            Me.columnFORMATO_COMPROBANTES_C = New Global.System.Data.DataColumn("FORMATO_COMPROBANTES_C", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFORMATO_COMPROBANTES_C)
            Me.columnFORMATO_REMITOS_R = New Global.System.Data.DataColumn("FORMATO_REMITOS_R", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFORMATO_REMITOS_R)
            Me.columnFORMATO_REMITOS_X = New Global.System.Data.DataColumn("FORMATO_REMITOS_X", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFORMATO_REMITOS_X)
            Me.columnTIPO_CONTROL_FACTURACION_REMITOS = New Global.System.Data.DataColumn("TIPO_CONTROL_FACTURACION_REMITOS", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_CONTROL_FACTURACION_REMITOS)
            Me.columnTIPO_CONTROL_FACTURACION_RECEPCION_COMPRA = New Global.System.Data.DataColumn("TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_CONTROL_FACTURACION_RECEPCION_COMPRA)
            Me.columnMAIL_ESTUDIO_CONTABLE = New Global.System.Data.DataColumn("MAIL_ESTUDIO_CONTABLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAIL_ESTUDIO_CONTABLE)
            Me.columnPEDIR_DATOS_TRANSPORTE_REMITOS_VENTA = New Global.System.Data.DataColumn("PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPEDIR_DATOS_TRANSPORTE_REMITOS_VENTA)
            Me.columnLICENCIA_SERIAL = New Global.System.Data.DataColumn("LICENCIA_SERIAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLICENCIA_SERIAL)
            Me.columnPREFIJO_CODIGO_PESABLES = New Global.System.Data.DataColumn("PREFIJO_CODIGO_PESABLES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPREFIJO_CODIGO_PESABLES)
            Me.columnLONGITUD_CODIGO_PESABLES = New Global.System.Data.DataColumn("LONGITUD_CODIGO_PESABLES", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLONGITUD_CODIGO_PESABLES)
            Me.columnDIAS_VIGENCIA_PRESUPUESTO = New Global.System.Data.DataColumn("DIAS_VIGENCIA_PRESUPUESTO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIAS_VIGENCIA_PRESUPUESTO)
            Me.columnNUMERO_OPERADOR_INYM = New Global.System.Data.DataColumn("NUMERO_OPERADOR_INYM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_OPERADOR_INYM)
            Me.columnCODIGO_ITEM_HOJA_VERDE = New Global.System.Data.DataColumn("CODIGO_ITEM_HOJA_VERDE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_ITEM_HOJA_VERDE)
            Me.columnCODIGO_LISTA_PRECIOS_TIQUES = New Global.System.Data.DataColumn("CODIGO_LISTA_PRECIOS_TIQUES", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_LISTA_PRECIOS_TIQUES)
            Me.columnCODIGO_LISTA_PRECIOS_FACTURAS_A = New Global.System.Data.DataColumn("CODIGO_LISTA_PRECIOS_FACTURAS_A", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_LISTA_PRECIOS_FACTURAS_A)
            Me.columnCODIGO_LISTA_PRECIOS_FACTURAS_B = New Global.System.Data.DataColumn("CODIGO_LISTA_PRECIOS_FACTURAS_B", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_LISTA_PRECIOS_FACTURAS_B)
            Me.columnLEYENDA_VENTA_CUENTA_CORRIENTE = New Global.System.Data.DataColumn("LEYENDA_VENTA_CUENTA_CORRIENTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLEYENDA_VENTA_CUENTA_CORRIENTE)
            Me.columnAJUSTAR_TOTAL_FACTURAS_A = New Global.System.Data.DataColumn("AJUSTAR_TOTAL_FACTURAS_A", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAJUSTAR_TOTAL_FACTURAS_A)
            Me.columnIMPRIMIR_CONSTANCIA_VENTA_CTACTE = New Global.System.Data.DataColumn("IMPRIMIR_CONSTANCIA_VENTA_CTACTE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPRIMIR_CONSTANCIA_VENTA_CTACTE)
            Me.columnHABILITA_REGISTRO_COSTOS = New Global.System.Data.DataColumn("HABILITA_REGISTRO_COSTOS", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHABILITA_REGISTRO_COSTOS)
            Me.columnREGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA = New Global.System.Data.DataColumn("REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA)
            Me.columnSOLICITAR_DESTINO_COSTO_FACTURA_COMPRA = New Global.System.Data.DataColumn("SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSOLICITAR_DESTINO_COSTO_FACTURA_COMPRA)
            Me.columnVENTA_CUENTA_CORRIENTE_LIMITADA = New Global.System.Data.DataColumn("VENTA_CUENTA_CORRIENTE_LIMITADA", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVENTA_CUENTA_CORRIENTE_LIMITADA)
            Me.columnDECIMALES_PRECIO_VENTA_DESATENDIDO = New Global.System.Data.DataColumn("DECIMALES_PRECIO_VENTA_DESATENDIDO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDECIMALES_PRECIO_VENTA_DESATENDIDO)
            Me.columnCODIGO_ITEM_NUMERICO = New Global.System.Data.DataColumn("CODIGO_ITEM_NUMERICO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_ITEM_NUMERICO)
            Me.columnLONGITUD_CODIGO_ITEM_NUMERICO = New Global.System.Data.DataColumn("LONGITUD_CODIGO_ITEM_NUMERICO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLONGITUD_CODIGO_ITEM_NUMERICO)
            Me.columnCODIGO_ITEM_AUTOMATICO = New Global.System.Data.DataColumn("CODIGO_ITEM_AUTOMATICO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_ITEM_AUTOMATICO)
            Me.columnIVA_DECRETO_567_2019 = New Global.System.Data.DataColumn("IVA_DECRETO_567_2019", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIVA_DECRETO_567_2019)
            Me.columnTIPO_FORMATO_LIBRO_IVA = New Global.System.Data.DataColumn("TIPO_FORMATO_LIBRO_IVA", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_FORMATO_LIBRO_IVA)
            Me.columnLOGOTIPO = New Global.System.Data.DataColumn("LOGOTIPO", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOGOTIPO)
            Me.columnNUMERO_CBU = New Global.System.Data.DataColumn("NUMERO_CBU", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_CBU)
            Me.columnALIAS_CBU = New Global.System.Data.DataColumn("ALIAS_CBU", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALIAS_CBU)
            Me.columnNUMERO_RETENCION_AFIP = New Global.System.Data.DataColumn("NUMERO_RETENCION_AFIP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_RETENCION_AFIP)
            Me.columnFIRMA_DIGITAL_RECIBOS = New Global.System.Data.DataColumn("FIRMA_DIGITAL_RECIBOS", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIRMA_DIGITAL_RECIBOS)
            Me.columnSEGURIDAD_PASSWORD_OBLIGATORIO = New Global.System.Data.DataColumn("SEGURIDAD_PASSWORD_OBLIGATORIO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEGURIDAD_PASSWORD_OBLIGATORIO)
            Me.columnFECHA_CONTABLE = New Global.System.Data.DataColumn("FECHA_CONTABLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_CONTABLE)
            Me.columnCOPIAS_TIQUES_BASCULA = New Global.System.Data.DataColumn("COPIAS_TIQUES_BASCULA", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOPIAS_TIQUES_BASCULA)
            Me.columnACTIVO = New Global.System.Data.DataColumn("ACTIVO", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACTIVO)
            Me.columnF_ALTA = New Global.System.Data.DataColumn("F_ALTA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF_ALTA)
            Me.columnF_MODI = New Global.System.Data.DataColumn("F_MODI", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnF_MODI)
            Me.columnUSUARIO = New Global.System.Data.DataColumn("USUARIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSUARIO)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnREGISTRO}, true))
            Me.columnREGISTRO.AllowDBNull = false
            Me.columnREGISTRO.Unique = true
            Me.columnNOMBRE.MaxLength = 80
            Me.columnCUIT.MaxLength = 11
            Me.columnNUMERO_INSCRIPCION_RPC.MaxLength = 13
            Me.columnNUMERO_INGRESOS_BRUTOS.MaxLength = 15
            Me.columnACTIVIDAD.MaxLength = 128
            Me.columnDOMICILIO.MaxLength = 50
            Me.columnDOMICILIO2.MaxLength = 50
            Me.columnCALLE.MaxLength = 50
            Me.columnNUMERO_CASA.MaxLength = 6
            Me.columnPISO.MaxLength = 5
            Me.columnDPTO.MaxLength = 5
            Me.columnSECTOR.MaxLength = 6
            Me.columnTORRE.MaxLength = 5
            Me.columnMANZANA.MaxLength = 5
            Me.columnLOCALIDAD.MaxLength = 50
            Me.columnCP.MaxLength = 6
            Me.columnLEYENDA_FACTURA1.MaxLength = 80
            Me.columnLEYENDA_FACTURA2.MaxLength = 80
            Me.columnLEYENDA_CONTACTO1.MaxLength = 255
            Me.columnLEYENDA_CONTACTO2.MaxLength = 255
            Me.columnLEYENDA_OTROS1.MaxLength = 80
            Me.columnFE_MAIL_SMTP_MAIL.MaxLength = 255
            Me.columnFE_MAIL_SMTP_USER_NAME.MaxLength = 255
            Me.columnFE_MAIL_SMTP_PASSWORD.MaxLength = 30
            Me.columnFE_MAIL_SMTP_HOST.MaxLength = 255
            Me.columnFE_MAIL_SMTP_MENSAJE_SUBJECT.MaxLength = 255
            Me.columnFE_MAIL_SMTP_MENSAJE_BODY.MaxLength = 255
            Me.columnFE_PASSWORD_CERTIFICADO_X509.MaxLength = 30
            Me.columnFORMATO_COMPROBANTES_A.MaxLength = 2147483647
            Me.columnFORMATO_COMPROBANTES_B.MaxLength = 2147483647
            Me.columnFORMATO_COMPROBANTES_C.MaxLength = 2147483647
            Me.columnFORMATO_REMITOS_R.MaxLength = 2147483647
            Me.columnFORMATO_REMITOS_X.MaxLength = 2147483647
            Me.columnMAIL_ESTUDIO_CONTABLE.MaxLength = 255
            Me.columnLICENCIA_SERIAL.MaxLength = 20
            Me.columnPREFIJO_CODIGO_PESABLES.MaxLength = 2
            Me.columnNUMERO_OPERADOR_INYM.MaxLength = 10
            Me.columnCODIGO_ITEM_HOJA_VERDE.MaxLength = 12
            Me.columnLEYENDA_VENTA_CUENTA_CORRIENTE.MaxLength = 50
            Me.columnNUMERO_CBU.MaxLength = 22
            Me.columnALIAS_CBU.MaxLength = 255
            Me.columnFECHA_CONTABLE.MaxLength = 7
            Me.columnUSUARIO.MaxLength = 30
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewTABLA_CUITSRow() As TABLA_CUITSRow
            Return CType(Me.NewRow,TABLA_CUITSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_CUITSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_CUITSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TABLA_CUITSRowChanged(Me, New TABLA_CUITSRowChangeEvent(CType(e.Row,TABLA_CUITSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TABLA_CUITSRowChanging(Me, New TABLA_CUITSRowChangeEvent(CType(e.Row,TABLA_CUITSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TABLA_CUITSRowDeleted(Me, New TABLA_CUITSRowChangeEvent(CType(e.Row,TABLA_CUITSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TABLA_CUITSRowDeleting(Me, New TABLA_CUITSRowChangeEvent(CType(e.Row,TABLA_CUITSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveTABLA_CUITSRow(ByVal row As TABLA_CUITSRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
