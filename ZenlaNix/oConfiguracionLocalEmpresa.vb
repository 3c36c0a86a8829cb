''' <summary>
''' Parámetros de esta estación para una empresa (REGISTRO_CUIT): puntos de venta, caja, almacén,
''' impresoras y formatos. Se guardan en CONFIGURACION_EMPRESA_nnnn.XML en la ruta de datos actual.
''' Un valor que el archivo no tiene vale "sin definir": Short.MinValue / Integer.MinValue en números,
''' False en opciones, "" en textos.
''' </summary>
Public Class oConfiguracionLocalEmpresa

    ''' <summary>
    ''' The single in-memory copy of the company file that every property reads and writes. It is
    ''' Nothing until Init runs, so using any property before Init ends in a NullReferenceException.
    ''' Because it is Shared, the whole process holds one company at a time.
    ''' </summary>
    Private Shared XmlConfiguracion As Xml.XmlDocument
    ''' <summary>
    ''' Only Init sets this. ARCHIVO builds the file name from it, so it has to be assigned before
    ''' ARCHIVO is read.
    ''' </summary>
    Private Shared _REGISTRO_CUIT As Integer

    ''' <summary>
    ''' Skeleton for a company that has no file yet: root CONFIGURACION_EMPRESA, VERSION 1, an empty
    ''' REGISTRO_CUIT and an empty container for TIPOS_COMPROBANTES_VENTA. Every other setting is
    ''' added by Escribir the first time its element is written.
    ''' </summary>
    Private Shared plantilla As String = "<CONFIGURACION_EMPRESA><VERSION>1</VERSION><REGISTRO_CUIT></REGISTRO_CUIT><TIPOS_COMPROBANTES_VENTA></TIPOS_COMPROBANTES_VENTA></CONFIGURACION_EMPRESA>"

    ''' <summary>
    ''' Returns the number passed to the last Init call, or 0 while Init has not run yet.
    ''' </summary>
    Public Shared ReadOnly Property REGISTRO_CUIT() As Integer
        Get
            Return _REGISTRO_CUIT
        End Get
    End Property

    ''' <summary>
    ''' Format pads the number to at least four digits, so 7 gives "CONFIGURACION_EMPRESA_0007.XML"
    ''' and 12345 gives "CONFIGURACION_EMPRESA_12345.XML". The folder is read from
    ''' oConfiguracionPATHs.PATH_ACTUAL on each call, so the path follows whatever that value is at
    ''' the moment of the call.
    ''' </summary>
    Public Shared ReadOnly Property ARCHIVO() As String
        Get
            Return oConfiguracionPATHs.PATH_ACTUAL & "\CONFIGURACION_EMPRESA_" & Format(_REGISTRO_CUIT, "0000") & ".XML"
        End Get
    End Property

    ''' <summary>
    ''' Must run before any other member. Calling it again with another number switches company and
    ''' discards any change not yet saved with Grabar, because the document object is replaced.
    ''' </summary>
    Public Shared Sub Init(ByVal REGISTRO_CUIT As Integer)
        ' Assigned first because ARCHIVO, used right below, is built from it.
        _REGISTRO_CUIT = REGISTRO_CUIT
        XmlConfiguracion = New Xml.XmlDocument
        If IO.File.Exists(ARCHIVO) Then
            ' The file is opened read-only with FileShare.Read and closed by Using right after
            ' Load, so it is not held open afterwards. If the content is not well-formed XML, Load
            ' throws and XmlConfiguracion is left as a document with no root element.
            Using vFileStream As New IO.FileStream(ARCHIVO, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                XmlConfiguracion.Load(vFileStream)
            End Using
        Else
            ' On first use for this number, the template is loaded, the number is stored and the
            ' file is written at once. The next Init with the same number therefore takes the load
            ' branch.
            XmlConfiguracion.LoadXml(plantilla)
            Escribir("REGISTRO_CUIT", REGISTRO_CUIT.ToString)
            Grabar()
        End If
    End Sub

    ''' <summary>
    ''' Setters only change the in-memory document. Nothing reaches disk until this runs, and it
    ''' hands the whole document and the ARCHIVO path to oConfiguracionLocal.SafeSaveXml.
    ''' </summary>
    Public Shared Sub Grabar()
        oConfiguracionLocal.SafeSaveXml(XmlConfiguracion, ARCHIVO)
    End Sub

    ''' <summary>
    ''' nombre is an XPath relative to the root. The text of the first matching element is returned,
    ''' or "" when none matches, and the typed readers treat that "" as not defined.
    ''' </summary>
    Private Shared Function Leer(ByVal nombre As String) As String
        Dim nodo As Xml.XmlNode = XmlConfiguracion.DocumentElement.SelectSingleNode(nombre)
        If nodo Is Nothing Then
            Return ""
        End If
        Return nodo.InnerText
    End Function

    ''' <summary>
    ''' Updates the first matching child of the root or, if there is none, appends a new one at the
    ''' end, so elements appear in the file in the order they were first written. nombre must be a
    ''' plain element name, because it is also passed to CreateElement.
    ''' </summary>
    Private Shared Sub Escribir(ByVal nombre As String, ByVal valor As String)
        Dim nodo As Xml.XmlNode = XmlConfiguracion.DocumentElement.SelectSingleNode(nombre)
        If nodo Is Nothing Then
            ' AppendChild returns the node it appended, so nodo refers to the new element before
            ' its text is set.
            nodo = XmlConfiguracion.DocumentElement.AppendChild(XmlConfiguracion.CreateElement(nombre))
        End If
        nodo.InnerText = valor
    End Sub

    ''' <summary>
    ''' Boolean.TryParse accepts "True" or "False" in any letter case, which matches what
    ''' Boolean.ToString writes. A missing element, "" or other text such as "1" yields defecto.
    ''' </summary>
    Private Shared Function LeerBoolean(ByVal nombre As String, ByVal defecto As Boolean) As Boolean
        Dim valor As Boolean
        If Boolean.TryParse(Leer(nombre), valor) Then
            Return valor
        End If
        Return defecto
    End Function

    ''' <summary>
    ''' Integer.TryParse fails on a missing element, "", non-numeric text or a number beyond the
    ''' Integer range, and defecto is returned in each case. Callers narrow the result to Short or
    ''' Byte themselves.
    ''' </summary>
    Private Shared Function LeerNumero(ByVal nombre As String, ByVal defecto As Integer) As Integer
        Dim valor As Integer
        If Integer.TryParse(Leer(nombre), valor) Then
            Return valor
        End If
        Return defecto
    End Function

    ''' <summary>
    ''' Los comprobantes de venta que emite esta estación, cada uno con su punto de venta.
    ''' </summary>
    Public Shared Property TIPOS_COMPROBANTES_VENTA() As List(Of ClassComprobante)
        Get
            ' The list is rebuilt from the XML on every read, so editing the returned objects does
            ' not change the configuration. The list has to be assigned back through the setter.
            Dim lista As New List(Of ClassComprobante)
            ' Entries come back in document order. If the container is missing, the loop runs zero
            ' times and an empty list is returned.
            For Each nodo As Xml.XmlNode In XmlConfiguracion.DocumentElement.SelectNodes("TIPOS_COMPROBANTES_VENTA/COMPROBANTE")
                Dim oComprobante As New ClassComprobante
                ' Each COMPROBANTE needs both attributes with numeric text. A missing attribute
                ' yields Nothing and a NullReferenceException, non-numeric text a FormatException,
                ' and a TIPO outside the Short range an OverflowException.
                oComprobante.tipo = Short.Parse(nodo.Attributes("TIPO").Value)
                oComprobante.punto_venta = Integer.Parse(nodo.Attributes("PUNTO_VENTA").Value)
                lista.Add(oComprobante)
            Next
            Return lista
        End Get
        Set(ByVal value As List(Of ClassComprobante))
            ' The container is recreated if the file lacks it, so the setter does not depend on
            ' the template having been used.
            Dim nodoLista As Xml.XmlNode = XmlConfiguracion.DocumentElement.SelectSingleNode("TIPOS_COMPROBANTES_VENTA")
            If nodoLista Is Nothing Then
                nodoLista = XmlConfiguracion.DocumentElement.AppendChild(XmlConfiguracion.CreateElement("TIPOS_COMPROBANTES_VENTA"))
            End If
            ' RemoveAll clears the previous entries, and any attributes of the container, so the
            ' list is replaced rather than merged. Assigning an empty list leaves an empty
            ' container, which the getter reads as no entries.
            nodoLista.RemoveAll()
            For Each oComprobante As ClassComprobante In value
                Dim nodo As Xml.XmlElement = XmlConfiguracion.CreateElement("COMPROBANTE")
                ' ToString writes plain decimal text, which the getter's Parse calls read back.
                nodo.SetAttribute("TIPO", oComprobante.tipo.ToString)
                nodo.SetAttribute("PUNTO_VENTA", oComprobante.punto_venta.ToString)
                nodoLista.AppendChild(nodo)
            Next
        End Set
    End Property

    ''' <summary>
    ''' El punto de venta con que esta estación emite el tipo de comprobante; Integer.MinValue si el
    ''' tipo no está habilitado en la estación.
    ''' </summary>
    Public Shared Function PUNTO_VENTA_TIPO_COMPROBANTE(ByVal tipo_comprobante As Integer) As Integer
        ' Reparses the whole list on each call. With entries (tipo 1, punto 3) and (tipo 6, punto
        ' 5), tipo 6 returns 5 and tipo 11 returns Integer.MinValue. If a tipo appears twice, the
        ' first entry in document order wins; the Short tipo is widened to Integer for the
        ' comparison.
        For Each oComprobante As ClassComprobante In TIPOS_COMPROBANTES_VENTA
            If oComprobante.tipo = tipo_comprobante Then
                Return oComprobante.punto_venta
            End If
        Next
        Return Integer.MinValue
    End Function

    Public Shared Property ALERTA_POR_PRECIO_VENCIDO() As Boolean
        Get
            ' Boolean options follow this pattern: an absent element reads as False, and the
            ' setter stores "True" or "False".
            Return LeerBoolean("ALERTA_POR_PRECIO_VENCIDO", False)
        End Get
        Set(ByVal value As Boolean)
            Escribir("ALERTA_POR_PRECIO_VENCIDO", value.ToString)
        End Set
    End Property

    Public Shared Property BOTON_PUNTO_VENTA() As Boolean
        Get
            Return LeerBoolean("BOTON_PUNTO_VENTA", False)
        End Get
        Set(ByVal value As Boolean)
            Escribir("BOTON_PUNTO_VENTA", value.ToString)
        End Set
    End Property

    Public Shared Property IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA() As Boolean
        Get
            Return LeerBoolean("IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA", False)
        End Get
        Set(ByVal value As Boolean)
            Escribir("IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA", value.ToString)
        End Set
    End Property

    Public Shared Property IMPRESORA_FISCALIZADA() As Boolean
        Get
            Return LeerBoolean("IMPRESORA_FISCALIZADA", False)
        End Get
        Set(ByVal value As Boolean)
            Escribir("IMPRESORA_FISCALIZADA", value.ToString)
        End Set
    End Property

    Public Shared Property IMPRIMIR_AUTOMATICAMENTE_FACTURA_ELECTRONICA_CAJA_CONSUMIDOR_FINAL() As Boolean
        Get
            Return LeerBoolean("IMPRIMIR_AUTOMATICAMENTE_FACTURA_ELECTRONICA_CAJA_CONSUMIDOR_FINAL", False)
        End Get
        Set(ByVal value As Boolean)
            Escribir("IMPRIMIR_AUTOMATICAMENTE_FACTURA_ELECTRONICA_CAJA_CONSUMIDOR_FINAL", value.ToString)
        End Set
    End Property

    Public Shared Property IMPRIMIR_DESCRIPCION_CORTA() As Boolean
        Get
            Return LeerBoolean("IMPRIMIR_DESCRIPCION_CORTA", False)
        End Get
        Set(ByVal value As Boolean)
            Escribir("IMPRIMIR_DESCRIPCION_CORTA", value.ToString)
        End Set
    End Property

    ''' <summary>
    ''' The string is used verbatim as the XML tag. Changing it makes values already stored under
    ''' the old tag unreachable, and they then read as False.
    ''' </summary>
    Public Shared Property IMPRIMIR_TIQUES_1001_CONTADO() As Boolean
        Get
            Return LeerBoolean("IMPRIMIR_TIQUES_1001_CONTADO", False)
        End Get
        Set(ByVal value As Boolean)
            Escribir("IMPRIMIR_TIQUES_1001_CONTADO", value.ToString)
        End Set
    End Property

    Public Shared Property IMPRIMIR_TIQUES_OTROS_CUENTA_CORRIENTE() As Boolean
        Get
            Return LeerBoolean("IMPRIMIR_TIQUES_OTROS_CUENTA_CORRIENTE", False)
        End Get
        Set(ByVal value As Boolean)
            Escribir("IMPRIMIR_TIQUES_OTROS_CUENTA_CORRIENTE", value.ToString)
        End Set
    End Property

    Public Shared Property LEER_SALDO_CUENTA_CORRIENTE_EN_CADA_VENTA() As Boolean
        Get
            Return LeerBoolean("LEER_SALDO_CUENTA_CORRIENTE_EN_CADA_VENTA", False)
        End Get
        Set(ByVal value As Boolean)
            Escribir("LEER_SALDO_CUENTA_CORRIENTE_EN_CADA_VENTA", value.ToString)
        End Set
    End Property

    Public Shared Property PEDIR_OBSERVACIONES_REMITOS_R() As Boolean
        Get
            Return LeerBoolean("PEDIR_OBSERVACIONES_REMITOS_R", False)
        End Get
        Set(ByVal value As Boolean)
            Escribir("PEDIR_OBSERVACIONES_REMITOS_R", value.ToString)
        End Set
    End Property

    Public Shared Property PUBLIC_FLAG_COMPROBANTES_1001() As Boolean
        Get
            Return LeerBoolean("PUBLIC_FLAG_COMPROBANTES_1001", False)
        End Get
        Set(ByVal value As Boolean)
            Escribir("PUBLIC_FLAG_COMPROBANTES_1001", value.ToString)
        End Set
    End Property

    Public Shared Property PUBLIC_FLAG_TIPO_INTERNO_2() As Boolean
        Get
            Return LeerBoolean("PUBLIC_FLAG_TIPO_INTERNO_2", False)
        End Get
        Set(ByVal value As Boolean)
            Escribir("PUBLIC_FLAG_TIPO_INTERNO_2", value.ToString)
        End Set
    End Property

    Public Shared Property VENDER_CON_ESCANER() As Boolean
        Get
            Return LeerBoolean("VENDER_CON_ESCANER", False)
        End Get
        Set(ByVal value As Boolean)
            Escribir("VENDER_CON_ESCANER", value.ToString)
        End Set
    End Property

    Public Shared Property IMPRESORA_CAJA_CONSUMIDOR_FINAL() As String
        Get
            ' Text settings are stored and returned unchanged. An absent element reads as "", and
            ' setting "" keeps an empty element instead of removing it.
            Return Leer("IMPRESORA_CAJA_CONSUMIDOR_FINAL")
        End Get
        Set(ByVal value As String)
            Escribir("IMPRESORA_CAJA_CONSUMIDOR_FINAL", value)
        End Set
    End Property

    Public Shared Property IMPRESORA_FACTURAS_ELECTRONICAS() As String
        Get
            Return Leer("IMPRESORA_FACTURAS_ELECTRONICAS")
        End Get
        Set(ByVal value As String)
            Escribir("IMPRESORA_FACTURAS_ELECTRONICAS", value)
        End Set
    End Property

    Public Shared Property IP_IMPRESORA_FISCAL() As String
        Get
            Return Leer("IP_IMPRESORA_FISCAL")
        End Get
        Set(ByVal value As String)
            Escribir("IP_IMPRESORA_FISCAL", value)
        End Set
    End Property

    Public Shared Property PATH_LOGO_COMPROBANTES() As String
        Get
            Return Leer("PATH_LOGO_COMPROBANTES")
        End Get
        Set(ByVal value As String)
            Escribir("PATH_LOGO_COMPROBANTES", value)
        End Set
    End Property

    Public Shared Property PATH_MI_ESTUDIO() As String
        Get
            Return Leer("PATH_MI_ESTUDIO")
        End Get
        Set(ByVal value As String)
            Escribir("PATH_MI_ESTUDIO", value)
        End Set
    End Property

    Public Shared Property CODIGO_MEDIO_PAGO_ABREVIADO() As Short
        Get
            ' Short settings are read through LeerNumero and narrowed with CShort. An absent
            ' element gives Short.MinValue, while a stored number outside -32768 to 32767 makes
            ' CShort throw an OverflowException.
            Return CShort(LeerNumero("CODIGO_MEDIO_PAGO_ABREVIADO", Short.MinValue))
        End Get
        Set(ByVal value As Short)
            Escribir("CODIGO_MEDIO_PAGO_ABREVIADO", value.ToString)
        End Set
    End Property

    Public Shared Property LONGITUD_DOMICILIO() As Short
        Get
            ' No range is checked here, so a stored negative value such as -5 is returned as is.
            Return CShort(LeerNumero("LONGITUD_DOMICILIO", Short.MinValue))
        End Get
        Set(ByVal value As Short)
            Escribir("LONGITUD_DOMICILIO", value.ToString)
        End Set
    End Property

    Public Shared Property LONGITUD_ENCABEZADO() As Short
        Get
            Return CShort(LeerNumero("LONGITUD_ENCABEZADO", Short.MinValue))
        End Get
        Set(ByVal value As Short)
            Escribir("LONGITUD_ENCABEZADO", value.ToString)
        End Set
    End Property

    Public Shared Property LONGITUD_MEDIO_PAGO_IMPRESORA_FISCAL() As Short
        Get
            Return CShort(LeerNumero("LONGITUD_MEDIO_PAGO_IMPRESORA_FISCAL", Short.MinValue))
        End Get
        Set(ByVal value As Short)
            Escribir("LONGITUD_MEDIO_PAGO_IMPRESORA_FISCAL", value.ToString)
        End Set
    End Property

    Public Shared Property LONGITUD_PIE() As Short
        Get
            Return CShort(LeerNumero("LONGITUD_PIE", Short.MinValue))
        End Get
        Set(ByVal value As Short)
            Escribir("LONGITUD_PIE", value.ToString)
        End Set
    End Property

    Public Shared Property NUMERO_ALMACEN() As Short
        Get
            Return CShort(LeerNumero("NUMERO_ALMACEN", Short.MinValue))
        End Get
        Set(ByVal value As Short)
            Escribir("NUMERO_ALMACEN", value.ToString)
        End Set
    End Property

    ''' <summary>
    ''' Writing Short.MinValue stores "-32768", which reads back exactly like an absent element.
    ''' </summary>
    Public Shared Property NUMERO_CAJA() As Short
        Get
            Return CShort(LeerNumero("NUMERO_CAJA", Short.MinValue))
        End Get
        Set(ByVal value As Short)
            Escribir("NUMERO_CAJA", value.ToString)
        End Set
    End Property

    Public Shared Property PUERTO_IMPRESORA_FISCAL() As Short
        Get
            Return CShort(LeerNumero("PUERTO_IMPRESORA_FISCAL", Short.MinValue))
        End Get
        Set(ByVal value As Short)
            Escribir("PUERTO_IMPRESORA_FISCAL", value.ToString)
        End Set
    End Property

    Public Shared Property TIPO_FORMA_EMISION_RECIBOS_X() As Short
        Get
            Return CShort(LeerNumero("TIPO_FORMA_EMISION_RECIBOS_X", Short.MinValue))
        End Get
        Set(ByVal value As Short)
            Escribir("TIPO_FORMA_EMISION_RECIBOS_X", value.ToString)
        End Set
    End Property

    Public Shared Property TIPO_FORMA_EMISION_REMITOS_R() As Short
        Get
            Return CShort(LeerNumero("TIPO_FORMA_EMISION_REMITOS_R", Short.MinValue))
        End Get
        Set(ByVal value As Short)
            Escribir("TIPO_FORMA_EMISION_REMITOS_R", value.ToString)
        End Set
    End Property

    Public Shared Property TIPO_FORMA_EMISION_REMITOS_X() As Short
        Get
            Return CShort(LeerNumero("TIPO_FORMA_EMISION_REMITOS_X", Short.MinValue))
        End Get
        Set(ByVal value As Short)
            Escribir("TIPO_FORMA_EMISION_REMITOS_X", value.ToString)
        End Set
    End Property

    Public Shared Property TIPO_IMPRESORA_FISCAL() As Short
        Get
            Return CShort(LeerNumero("TIPO_IMPRESORA_FISCAL", Short.MinValue))
        End Get
        Set(ByVal value As Short)
            Escribir("TIPO_IMPRESORA_FISCAL", value.ToString)
        End Set
    End Property

    Public Shared Property TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA() As Short
        Get
            ' Unlike the other Short settings, the default here is 0 rather than Short.MinValue,
            ' so an absent element and a stored 0 read the same.
            Return CShort(LeerNumero("TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA", 0))
        End Get
        Set(ByVal value As Short)
            Escribir("TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA", value.ToString)
        End Set
    End Property

    Public Shared Property PUNTO_VENTA_CAJA_FACTURA_ELECTRONICA() As Integer
        Get
            ' Integer points of sale default to Integer.MinValue, the same value
            ' PUNTO_VENTA_TIPO_COMPROBANTE returns for a tipo that is not enabled. No narrowing is
            ' applied, so any Integer stored round-trips.
            Return LeerNumero("PUNTO_VENTA_CAJA_FACTURA_ELECTRONICA", Integer.MinValue)
        End Get
        Set(ByVal value As Integer)
            Escribir("PUNTO_VENTA_CAJA_FACTURA_ELECTRONICA", value.ToString)
        End Set
    End Property

    Public Shared Property PUNTO_VENTA_CAJA_TIQUE() As Integer
        Get
            Return LeerNumero("PUNTO_VENTA_CAJA_TIQUE", Integer.MinValue)
        End Get
        Set(ByVal value As Integer)
            Escribir("PUNTO_VENTA_CAJA_TIQUE", value.ToString)
        End Set
    End Property

    Public Shared Property PUNTO_VENTA_FACTURA_LISTAS() As Integer
        Get
            Return LeerNumero("PUNTO_VENTA_FACTURA_LISTAS", Integer.MinValue)
        End Get
        Set(ByVal value As Integer)
            Escribir("PUNTO_VENTA_FACTURA_LISTAS", value.ToString)
        End Set
    End Property

    Public Shared Property PUNTO_VENTA_LIQUIDACION_COMPRA() As Integer
        Get
            Return LeerNumero("PUNTO_VENTA_LIQUIDACION_COMPRA", Integer.MinValue)
        End Get
        Set(ByVal value As Integer)
            Escribir("PUNTO_VENTA_LIQUIDACION_COMPRA", value.ToString)
        End Set
    End Property

    Public Shared Property PUNTO_VENTA_ORDENES_PAGO() As Integer
        Get
            Return LeerNumero("PUNTO_VENTA_ORDENES_PAGO", Integer.MinValue)
        End Get
        Set(ByVal value As Integer)
            Escribir("PUNTO_VENTA_ORDENES_PAGO", value.ToString)
        End Set
    End Property

    Public Shared Property PUNTO_VENTA_ORDEN_COMPRA() As Integer
        Get
            Return LeerNumero("PUNTO_VENTA_ORDEN_COMPRA", Integer.MinValue)
        End Get
        Set(ByVal value As Integer)
            Escribir("PUNTO_VENTA_ORDEN_COMPRA", value.ToString)
        End Set
    End Property

    Public Shared Property PUNTO_VENTA_OTROS() As Integer
        Get
            Return LeerNumero("PUNTO_VENTA_OTROS", Integer.MinValue)
        End Get
        Set(ByVal value As Integer)
            Escribir("PUNTO_VENTA_OTROS", value.ToString)
        End Set
    End Property

    Public Shared Property PUNTO_VENTA_PEDIDOS() As Integer
        Get
            Return LeerNumero("PUNTO_VENTA_PEDIDOS", Integer.MinValue)
        End Get
        Set(ByVal value As Integer)
            Escribir("PUNTO_VENTA_PEDIDOS", value.ToString)
        End Set
    End Property

    Public Shared Property PUNTO_VENTA_PRESUPUESTOS() As Integer
        Get
            Return LeerNumero("PUNTO_VENTA_PRESUPUESTOS", Integer.MinValue)
        End Get
        Set(ByVal value As Integer)
            Escribir("PUNTO_VENTA_PRESUPUESTOS", value.ToString)
        End Set
    End Property

    Public Shared Property PUNTO_VENTA_RECIBOS_X() As Integer
        Get
            Return LeerNumero("PUNTO_VENTA_RECIBOS_X", Integer.MinValue)
        End Get
        Set(ByVal value As Integer)
            Escribir("PUNTO_VENTA_RECIBOS_X", value.ToString)
        End Set
    End Property

    Public Shared Property PUNTO_VENTA_REMITOS_R() As Integer
        Get
            Return LeerNumero("PUNTO_VENTA_REMITOS_R", Integer.MinValue)
        End Get
        Set(ByVal value As Integer)
            Escribir("PUNTO_VENTA_REMITOS_R", value.ToString)
        End Set
    End Property

    Public Shared Property PUNTO_VENTA_REMITOS_X() As Integer
        Get
            Return LeerNumero("PUNTO_VENTA_REMITOS_X", Integer.MinValue)
        End Get
        Set(ByVal value As Integer)
            Escribir("PUNTO_VENTA_REMITOS_X", value.ToString)
        End Set
    End Property

    Public Shared Property VELOCIDAD_IMPRESORA_FISCAL() As Integer
        Get
            ' Unset reads as Integer.MinValue, unlike the TCP port below, which has a default of
            ' its own.
            Return LeerNumero("VELOCIDAD_IMPRESORA_FISCAL", Integer.MinValue)
        End Get
        Set(ByVal value As Integer)
            Escribir("VELOCIDAD_IMPRESORA_FISCAL", value.ToString)
        End Set
    End Property

    Public Shared Property PUERTO_TCP_IMPRESORA_FISCAL() As Integer
        Get
            ' The default here is 80, so an unset TCP port reads as port 80 rather than as
            ' undefined.
            Return LeerNumero("PUERTO_TCP_IMPRESORA_FISCAL", 80)
        End Get
        Set(ByVal value As Integer)
            Escribir("PUERTO_TCP_IMPRESORA_FISCAL", value.ToString)
        End Set
    End Property

    Public Shared Property IMPRIMIR_LOGO_SOBRE_FACTURA_ELECTRONICA_ROLLO_TERMICO_TAMANIO() As Byte
        Get
            ' Byte settings default to 0. CByte throws an OverflowException for a stored number
            ' below 0 or above 255.
            Return CByte(LeerNumero("IMPRIMIR_LOGO_SOBRE_FACTURA_ELECTRONICA_ROLLO_TERMICO_TAMANIO", 0))
        End Get
        Set(ByVal value As Byte)
            Escribir("IMPRIMIR_LOGO_SOBRE_FACTURA_ELECTRONICA_ROLLO_TERMICO_TAMANIO", value.ToString)
        End Set
    End Property

    Public Shared Property NUMERO_UNIDAD_NEGOCIO() As Byte
        Get
            Return CByte(LeerNumero("NUMERO_UNIDAD_NEGOCIO", 0))
        End Get
        Set(ByVal value As Byte)
            Escribir("NUMERO_UNIDAD_NEGOCIO", value.ToString)
        End Set
    End Property

    Public Shared Property TECNOLOGIA_IMPRESORA_FISCAL() As Byte
        Get
            ' Because 0 is both the default and a value that can be stored, an unset setting
            ' cannot be told apart from a stored 0.
            Return CByte(LeerNumero("TECNOLOGIA_IMPRESORA_FISCAL", 0))
        End Get
        Set(ByVal value As Byte)
            Escribir("TECNOLOGIA_IMPRESORA_FISCAL", value.ToString)
        End Set
    End Property

    Public Shared Property TIPO_ACTIVIDAD() As Byte
        Get
            Return CByte(LeerNumero("TIPO_ACTIVIDAD", 0))
        End Get
        Set(ByVal value As Byte)
            Escribir("TIPO_ACTIVIDAD", value.ToString)
        End Set
    End Property

    Public Shared Property TIPO_AJUSTE_DIFERENCIA_IMPRESORA_FISCAL() As Byte
        Get
            Return CByte(LeerNumero("TIPO_AJUSTE_DIFERENCIA_IMPRESORA_FISCAL", 0))
        End Get
        Set(ByVal value As Byte)
            Escribir("TIPO_AJUSTE_DIFERENCIA_IMPRESORA_FISCAL", value.ToString)
        End Set
    End Property

    Public Shared Property TIPO_CONCEPTO_FACTURA_VENTA() As Byte
        Get
            Return CByte(LeerNumero("TIPO_CONCEPTO_FACTURA_VENTA", 0))
        End Get
        Set(ByVal value As Byte)
            Escribir("TIPO_CONCEPTO_FACTURA_VENTA", value.ToString)
        End Set
    End Property

    Public Shared Property TIPO_PRECIO_VENTA_MANUAL_FACTURA_A() As Byte
        Get
            Return CByte(LeerNumero("TIPO_PRECIO_VENTA_MANUAL_FACTURA_A", 0))
        End Get
        Set(ByVal value As Byte)
            Escribir("TIPO_PRECIO_VENTA_MANUAL_FACTURA_A", value.ToString)
        End Set
    End Property

    Public Shared Property TIPO_PRECIO_VENTA_MANUAL_FACTURA_B() As Byte
        Get
            Return CByte(LeerNumero("TIPO_PRECIO_VENTA_MANUAL_FACTURA_B", 0))
        End Get
        Set(ByVal value As Byte)
            Escribir("TIPO_PRECIO_VENTA_MANUAL_FACTURA_B", value.ToString)
        End Set
    End Property

    Public Shared Property TIPO_TAMANO_REMITO_X_HOJA_LISA() As Byte
        Get
            Return CByte(LeerNumero("TIPO_TAMANO_REMITO_X_HOJA_LISA", 0))
        End Get
        Set(ByVal value As Byte)
            Escribir("TIPO_TAMANO_REMITO_X_HOJA_LISA", value.ToString)
        End Set
    End Property

    Public Shared Property TIPO_VALIDACION_DOCUMENTOS_AFIP() As Short
        Get
            ' Stored as Short, but it defaults to 0 like the Byte settings rather than to
            ' Short.MinValue.
            Return CShort(LeerNumero("TIPO_VALIDACION_DOCUMENTOS_AFIP", 0))
        End Get
        Set(ByVal value As Short)
            Escribir("TIPO_VALIDACION_DOCUMENTOS_AFIP", value.ToString)
        End Set
    End Property

    Public Shared Property FORMATO_IMPRESION_FACTURA_ELECTRONICA() As Byte
        Get
            ' The FORMATO_IMPRESION settings default to 1, so an unset format reads as format 1
            ' rather than 0.
            Return CByte(LeerNumero("FORMATO_IMPRESION_FACTURA_ELECTRONICA", 1))
        End Get
        Set(ByVal value As Byte)
            Escribir("FORMATO_IMPRESION_FACTURA_ELECTRONICA", value.ToString)
        End Set
    End Property

    Public Shared Property FORMATO_IMPRESION_FACTURA_ELECTRONICA_CONSUMIDOR_FINAL() As Byte
        Get
            Return CByte(LeerNumero("FORMATO_IMPRESION_FACTURA_ELECTRONICA_CONSUMIDOR_FINAL", 1))
        End Get
        Set(ByVal value As Byte)
            Escribir("FORMATO_IMPRESION_FACTURA_ELECTRONICA_CONSUMIDOR_FINAL", value.ToString)
        End Set
    End Property

    Public Shared Property FORMATO_IMPRESION_FACTURA_X() As Byte
        Get
            Return CByte(LeerNumero("FORMATO_IMPRESION_FACTURA_X", 1))
        End Get
        Set(ByVal value As Byte)
            Escribir("FORMATO_IMPRESION_FACTURA_X", value.ToString)
        End Set
    End Property

    Public Shared Property FORMATO_IMPRESION_FACTURA_X_CONSUMIDOR_FINAL() As Byte
        Get
            Return CByte(LeerNumero("FORMATO_IMPRESION_FACTURA_X_CONSUMIDOR_FINAL", 1))
        End Get
        Set(ByVal value As Byte)
            Escribir("FORMATO_IMPRESION_FACTURA_X_CONSUMIDOR_FINAL", value.ToString)
        End Set
    End Property

    Public Shared Property FORMATO_IMPRESION_RECIBO_X() As Byte
        Get
            ' Also defaults to 1. As with every setter, the change stays in memory until Grabar is
            ' called.
            Return CByte(LeerNumero("FORMATO_IMPRESION_RECIBO_X", 1))
        End Get
        Set(ByVal value As Byte)
            Escribir("FORMATO_IMPRESION_RECIBO_X", value.ToString)
        End Set
    End Property
End Class
