''' <summary>
''' Constants and screen sizes shared by the program. The window and menu sizes are set by Main
''' from the primary monitor before any form opens.
''' </summary>
Public Module mCONSTANTES

    Public _WIDTH_MENU As Integer = 1024
    Public _HEIGHT_MENU As Integer = 648
    Public _WIDTH_VENTANA As Integer = 1024
    Public _HEIGHT_VENTANA As Integer = 638

    Public ReadOnly CONST_COLOR_BACKCOLOR_TOTAL As Color = Color.LightSteelBlue
    Public ReadOnly CONST_COLOR_FORECOLOR_TOTAL As Color = Color.Black

    ''' <summary>
    ''' A condition that is always true: filters start with it so that "... AND " &amp; filter stays
    ''' valid SQL when the user sets no criteria.
    ''' </summary>
    Public Const CONST_FILTRO_NULO As String = "1 = 1"

    Public Const STRING_VACIO As String = ""
    Public Const DECIMAL_CERO As Decimal = 0D
    Public Const NUMERO_UNO As Integer = 1

    ''' <summary>Internal ticket (voucher type 1001), listed only when PUBLIC_FLAG_COMPROBANTES_1001 is set.</summary>
    Public Const TIPO_COMPROBANTE_TICKET As Short = 1001
    ''' <summary>VENTAS_FACTURAS.TIPO_INTERNO of official credit notes, listed only when PUBLIC_FLAG_TIPO_INTERNO_2 is set.</summary>
    Public Const TIPO_INTERNO_2_NOTAS_DE_CREDITO_OFICIALES As Byte = 2

    Public Const CONST_SELECT_TRANSACCIONES_STOCK As String = "SELECT * FROM TRANSACCIONES_STOCK"
    ''' <summary>The drafts of the invoices by list, with the descriptions of their voucher type, VAT condition, document type, province and sale condition.</summary>
    Public Const CONST_SELECT_BORRADOR_VENTAS_FACTURAS As String = "SELECT BORRADOR_VENTAS_FACTURAS.*, " &
        "(SELECT TIPOS_COMPROBANTE.DESCRIPCION FROM TIPOS_COMPROBANTE WHERE TIPOS_COMPROBANTE.TIPO = BORRADOR_VENTAS_FACTURAS.TIPO_COMPROBANTE) AS DESCRIPCION_TIPO_COMPROBANTE, " &
        "(SELECT TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES WHERE TIPOS_CONDICION_IVA_CLIENTES.TIPO = BORRADOR_VENTAS_FACTURAS.CONDICION_IVA) AS DESCRIPCION_CONDICION_IVA, " &
        "(SELECT TIPOS_DOCUMENTO.DESCRIPCION FROM TIPOS_DOCUMENTO WHERE TIPOS_DOCUMENTO.TIPO = BORRADOR_VENTAS_FACTURAS.TIPO_DOCUMENTO) AS DESCRIPCION_TIPO_DOCUMENTO, " &
        "(SELECT TIPOS_PROVINCIA.NOMBRE FROM TIPOS_PROVINCIA WHERE TIPOS_PROVINCIA.CODIGO = BORRADOR_VENTAS_FACTURAS.CODIGO_PROVINCIA) AS NOMBRE_PROVINCIA, " &
        "(SELECT TIPOS_CONDICION_VENTA.DESCRIPCION FROM TIPOS_CONDICION_VENTA WHERE TIPOS_CONDICION_VENTA.TIPO = BORRADOR_VENTAS_FACTURAS.CONDICION_VENTA) AS DESCRIPCION_CONDICION_VENTA FROM BORRADOR_VENTAS_FACTURAS"

    Public Const CONST_DESCRIPCION_IMPUESTOS_INTERNOS As String = "IMPUESTOS INTERNOS"
    Public Const CONST_DESCRIPCION_PERC_NO_CATEGORIZADOS As String = "PERCEPCION IVA NO CATEGORIZADOS"

    ''' <summary>
    ''' Working folder of the program under the user's application data (PDFs to mail and other
    ''' temporary files). It is created when missing.
    ''' </summary>
    Public ReadOnly Property CONST_CARPETA_APPLICATION_DATA As String
        Get
            Dim carpeta As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "GT")
            If Not IO.Directory.Exists(carpeta) Then IO.Directory.CreateDirectory(carpeta)
            Return carpeta
        End Get
    End Property

    ''' <summary>Kind of producer of a weighbridge ticket (TIQUES_BASCULA.TIPO_PRODUCTOR).</summary>
    Public Enum TiposProductor As Byte
        COMUN = 1
        Chacra = 2
    End Enum

End Module
