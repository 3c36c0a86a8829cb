Imports ZenlaNix

''' <summary>
''' The fiscal printer driver of this station. GetObjectImpresoraFiscal builds the driver that the
''' station's settings name (oConfiguracionLocalEmpresa: printer type, technology, port, speed,
''' address, text lengths); the screens keep it in oDriverImpresoraFiscal while they print.
''' </summary>
Public Module mDriverIF

    ''' <summary>
    ''' Printer type codes (TIPO of TIPOS_IMPRESORA_FISCAL, saved as TIPO_IMPRESORA_FISCAL) by
    ''' brand: 100 to 199 HASAR (the first-generation model is the code less 100), 200 to 299
    ''' HASAR second generation by its OCX, 300 to 399 EPSON.
    ''' </summary>
    Public Const TIPO_IMPRESORA_FISCAL_HASAR_DESDE As Short = 100
    Public Const TIPO_IMPRESORA_FISCAL_HASAR_2G_OCX_DESDE As Short = 200
    Public Const TIPO_IMPRESORA_FISCAL_EPSON_DESDE As Short = 300
    Public Const TIPO_IMPRESORA_FISCAL_HASTA As Short = 399

    ''' <summary>
    ''' TECNOLOGIA_IMPRESORA_FISCAL: 1 the old technology (serial OCX), 2 the new one.
    ''' </summary>
    Public Const TECNOLOGIA_IMPRESORA_FISCAL_VIEJA As Byte = 1
    Public Const TECNOLOGIA_IMPRESORA_FISCAL_NUEVA As Byte = 2

    Public oDriverImpresoraFiscal As ClassFiscal

    ''' <summary>
    ''' A new driver for the station's printer, not yet started (the caller runs Comenzar).
    ''' Throws when no printer is configured or its type is none of the known ones.
    ''' </summary>
    Public Function GetObjectImpresoraFiscal() As ClassFiscal
        Dim tipo As Short = oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL
        If tipo = Short.MinValue Then
            Throw New InvalidOperationException("No se ha configurado la impresora fiscal de este puesto.")
        End If
        If tipo < TIPO_IMPRESORA_FISCAL_HASAR_DESDE OrElse tipo > TIPO_IMPRESORA_FISCAL_HASTA Then
            Throw New InvalidOperationException("Tipo de impresora fiscal " & tipo.ToString & " desconocido.")
        End If

        Dim tecnologia As Byte = oConfiguracionLocalEmpresa.TECNOLOGIA_IMPRESORA_FISCAL
        Dim puerto As Short = oConfiguracionLocalEmpresa.PUERTO_IMPRESORA_FISCAL
        Dim velocidad As Integer = oConfiguracionLocalEmpresa.VELOCIDAD_IMPRESORA_FISCAL
        Dim longitud_pago As Short = oConfiguracionLocalEmpresa.LONGITUD_MEDIO_PAGO_IMPRESORA_FISCAL
        Dim longitud_domicilio As Short = oConfiguracionLocalEmpresa.LONGITUD_DOMICILIO
        Dim longitud_encabezado As Short = oConfiguracionLocalEmpresa.LONGITUD_ENCABEZADO
        Dim longitud_pie As Short = oConfiguracionLocalEmpresa.LONGITUD_PIE
        Dim fiscalizada As Boolean = oConfiguracionLocalEmpresa.IMPRESORA_FISCALIZADA
        Dim ip As String = oConfiguracionLocalEmpresa.IP_IMPRESORA_FISCAL
        Dim puerto_tcp As Integer = oConfiguracionLocalEmpresa.PUERTO_TCP_IMPRESORA_FISCAL
        Dim path_log As String = CarpetaLog()

        If tipo < TIPO_IMPRESORA_FISCAL_HASAR_2G_OCX_DESDE Then
            If tecnologia = TECNOLOGIA_IMPRESORA_FISCAL_NUEVA Then
                Return New ClassHASAR_NT_DLL(ip, puerto_tcp, velocidad, longitud_pago, longitud_domicilio, longitud_encabezado, longitud_pie, fiscalizada, path_log)
            End If
            Return New ClassHasar(CType(tipo - TIPO_IMPRESORA_FISCAL_HASAR_DESDE, FiscalPrinterLib.ModelosDeImpresoras), puerto, velocidad, longitud_pago, longitud_domicilio, longitud_encabezado, longitud_pie, fiscalizada, path_log)
        End If

        If tipo < TIPO_IMPRESORA_FISCAL_EPSON_DESDE Then
            Return New ClassHASAR_NT_OCX(ip, puerto_tcp, velocidad, longitud_pago, longitud_domicilio, longitud_encabezado, longitud_pie, fiscalizada, path_log)
        End If

        If tecnologia = TECNOLOGIA_IMPRESORA_FISCAL_NUEVA Then
            Return New oEpson_NT(puerto.ToString, velocidad, NOMBRE_ARCHIVO_DIALOGOS_FISCAL_LOG <> "", longitud_pago, longitud_domicilio, longitud_encabezado, longitud_pie, fiscalizada, path_log)
        End If
        Dim condicion_iva_empresa As TIPOS.TiposIFCondicionIvaEmpresasEnum = CType(Fenix_Datos_GT.oTABLA_CUITS.SELECT_CONDICION_IVA(Fenix_Datos_GT.mDB.REGISTRO_CUIT), TIPOS.TiposIFCondicionIvaEmpresasEnum)
        Return New ClassEpson(condicion_iva_empresa, puerto, longitud_pago, longitud_domicilio, longitud_encabezado, longitud_pie, fiscalizada)
    End Function

    ''' <summary>
    ''' The drivers write their own logs beside the fiscal dialog log; without one, in the temp
    ''' folder.
    ''' </summary>
    Private Function CarpetaLog() As String
        If NOMBRE_ARCHIVO_DIALOGOS_FISCAL_LOG <> "" Then
            Dim carpeta As String = IO.Path.GetDirectoryName(NOMBRE_ARCHIVO_DIALOGOS_FISCAL_LOG.Replace("\"c, IO.Path.DirectorySeparatorChar))
            If Not String.IsNullOrEmpty(carpeta) Then Return carpeta
        End If
        Return IO.Path.GetTempPath().TrimEnd(IO.Path.DirectorySeparatorChar)
    End Function

End Module
