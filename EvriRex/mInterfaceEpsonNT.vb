' Forwards each printer call unchanged to InterfazEpson from EpsonFiscalInterface, so argument
' order, lengths and result codes are the library's own. oToolsEPSON stores each returned code in
' RETORNO_COMANDO. When that code is nonzero, it hands the code back through
' ConsultarDescripcionDeError to build the logged text. oToolsEPSON.AbrirPuerto calls
' ConfigurarPuerto and ConfigurarVelocidad before Conectar, and Desconectar closes the link.
' Functions taking a StringBuilder and a largo return their text through that buffer, which the
' caller allocates and sizes.
Imports EpsonFiscalInterface

''' <summary>
''' The functions of the Epson second-generation fiscal library that oEpson_NT and oToolsEPSON call.
''' Each one hands the call to the library's interface and returns its result code (0 = accepted).
''' </summary>
Friend Module mInterfaceEpsonNT

    Public Function ConfigurarPuerto(puerto As String) As Integer
        Return InterfazEpson.ConfigurarPuerto(puerto)
    End Function

    Public Function ConfigurarVelocidad(velocidad As Integer) As Integer
        Return InterfazEpson.ConfigurarVelocidad(velocidad)
    End Function

    Public Function Conectar() As Integer
        Return InterfazEpson.Conectar()
    End Function

    Public Function Desconectar() As Integer
        Return InterfazEpson.Desconectar()
    End Function

    Public Function ComenzarLog(activar As Boolean) As Integer
        Return InterfazEpson.ComenzarLog(activar)
    End Function

    Public Function DetenerLog() As Integer
        Return InterfazEpson.DetenerLog()
    End Function

    Public Function ObtenerEstadoFiscal() As Integer
        Return InterfazEpson.ObtenerEstadoFiscal()
    End Function

    Public Function ObtenerEstadoImpresora() As Integer
        Return InterfazEpson.ObtenerEstadoImpresora()
    End Function

    ''' <summary>
    ''' Only estado is passed by reference, so it is the one value the caller gets back; id goes in
    ''' by value. oToolsEPSON.ConsultarEstado qualifies this call with the module name because its
    ''' own method has the same name.
    ''' </summary>
    Public Function ConsultarEstado(id As Integer, ByRef estado As Integer) As Integer
        Return InterfazEpson.ConsultarEstado(id, estado)
    End Function

    ''' <summary>
    ''' oToolsEPSON.DescripcionError passes a buffer of capacity 500 with largo 500 and ignores this
    ''' function's own result code.
    ''' </summary>
    Public Function ConsultarDescripcionDeError(codigo As Integer, respuesta As System.Text.StringBuilder, largo As Integer) As Integer
        Return InterfazEpson.ConsultarDescripcionDeError(codigo, respuesta, largo)
    End Function

    Public Function ConsultarNumeroPuntoDeVenta(respuesta As System.Text.StringBuilder, largo As Integer) As Integer
        Return InterfazEpson.ConsultarNumeroPuntoDeVenta(respuesta, largo)
    End Function

    Public Function ConsultarFechaHora(respuesta As System.Text.StringBuilder, largo As Integer) As Integer
        Return InterfazEpson.ConsultarFechaHora(respuesta, largo)
    End Function

    Public Function ConsultarCola(numero As Integer, respuesta As System.Text.StringBuilder, largo As Integer) As Integer
        Return InterfazEpson.ConsultarCola(numero, respuesta, largo)
    End Function

    Public Function EstablecerCola(numero As Integer, texto As String) As Integer
        Return InterfazEpson.EstablecerCola(numero, texto)
    End Function

    Public Function CargarDatosCliente(nombre As String, nombre2 As String, domicilio1 As String, domicilio2 As String, domicilio3 As String, tipo_documento As Integer, numero_documento As String, responsabilidad_iva As Integer) As Integer
        Return InterfazEpson.CargarDatosCliente(nombre, nombre2, domicilio1, domicilio2, domicilio3, tipo_documento, numero_documento, responsabilidad_iva)
    End Function

    Public Function AbrirComprobante(tipo As Integer) As Integer
        Return InterfazEpson.AbrirComprobante(tipo)
    End Function

    Public Function ImprimirItem(condicion As Integer, descripcion As String, cantidad As String, precio As String, id_iva As Integer, modo_impuesto_interno As Integer, impuesto_interno As String, unidad As Integer, codigo As String, codigo_interno As String, unidad_medida As Integer) As Integer
        Return InterfazEpson.ImprimirItem(condicion, descripcion, cantidad, precio, id_iva, modo_impuesto_interno, impuesto_interno, unidad, codigo, codigo_interno, unidad_medida)
    End Function

    Public Function Cancelar() As Integer
        Return InterfazEpson.Cancelar()
    End Function

    ''' <summary>
    ''' oToolsEPSON passes largo 20 with a buffer of capacity 200. It copies the text to
    ''' STRING_RESPUESTA only when the code is 0.
    ''' </summary>
    Public Function ConsultarFechaPrimerJornadaPendiente(respuesta As System.Text.StringBuilder, largo As Integer) As Integer
        Return InterfazEpson.ConsultarFechaPrimerJornadaPendiente(respuesta, largo)
    End Function

    ''' <summary>
    ''' oToolsEPSON tries to create the carpeta folder before this call, ignoring any failure, and
    ''' calls it qualified because of its own same-named method.
    ''' </summary>
    Public Function DescargarPeriodoPendiente(carpeta As String) As Integer
        Return InterfazEpson.DescargarPeriodoPendiente(carpeta)
    End Function

    ''' <summary>
    ''' oToolsEPSON.ConfirmarDescargas builds fecha as dd/MM/yy in the invariant culture, so a date
    ''' such as 5 March 2024 arrives as "05/03/24".
    ''' </summary>
    Public Function ConfimarDescarga(fecha As String) As Integer
        Return InterfazEpson.ConfimarDescarga(fecha)
    End Function

End Module
