''' <summary>
''' Kinds and codes that the program stores in its tables and compares in its code. Where a
''' name has several spellings in the callers they share one value.
''' </summary>
Partial Public Module mTiposGeneral

    ''' <summary>
    ''' Holds only the current-account sale condition, at 2. TiposCondicionVentaENUM gives
    ''' CUENTA_CORRIENTE and CTACTE the same number, so a value cast from one of these enums to the
    ''' other through Integer keeps its meaning. Types declared in a standard module can be named
    ''' without the module prefix, so code refers to this type as CondicionVentaENUM.
    ''' </summary>
    Public Enum CondicionVentaENUM
        Cuenta_corriente = 2
    End Enum

    ''' <summary>
    ''' CtaCte is also 2. A sale condition read as one of these enums can be cast to another without
    ''' remapping, but only while every one of them keeps 2 for the current account.
    ''' </summary>
    Public Enum CondicionVentaFacturaENUM
        CtaCte = 2
    End Enum

    ''' <summary>
    ''' Two states: 1 reconciled, 2 pending. The numbering is separate from
    ''' TiposEstadoConciliacionENUM, where 1 is NO_INGRESADO and 2 is NO_CONCILIADO. A 1 read from a
    ''' column therefore means different things depending on which of the two enums the caller casts
    ''' it to.
    ''' </summary>
    Public Enum ESTADOS_CONCILIACIONENUM
        CONCILIADO = 1
        PENDIENTE_DE_CONCILIAR = 2
    End Enum

    Public Enum KeyPressedENUM
        ''' <summary>
        ''' The date-like names all have separate values: Fecha 4, SOLO_FECHA 10, FECHAS 23,
        ''' VB_FECHA_DDMMYYYY 80, [DATE] 87, _FECHA_CORTA 104, TipoFecha 109, SoloFechas 111,
        ''' txtFechas 115, esFECHA 167, DATE_FORMAT 181, FechaConCalendario 183. A test against
        ''' Fecha alone does not catch any of the others.
        ''' </summary>
        Fecha = 4
        Numeros = 5
        SoloNumeros = 6
        Numerico = 7
        Documento = 8
        Numericos = 9
        ''' <summary>
        ''' Unsigned is in the integer group at 2. SOLO_ENTEROS_Y_MAS_Y_MENOS and
        ''' SOLO_NUMEROS_ENTEROS_NO_NEGATIVO share the same 2, so the value cannot separate signed
        ''' integer input from unsigned.
        ''' </summary>
        Unsigned = 2
        Importe = 1
        Entero = 2
        NUMEROS_ENTEROS = 2
        SOLO_FECHA = 10
        DECIMALES = 1
        SOLO_NUMEROS = 11
        ''' <summary>
        ''' The brackets are needed only to declare a keyword as a member name. After the dot,
        ''' callers write KeyPressedENUM.Integer in the same way that System.Enum is written.
        ''' [String], [Short], [DATE] and [Decimal] follow the same rule.
        ''' </summary>
        [INTEGER] = 2
        NUMERO_ENTERO = 2
        TODOS = 0
        Numerico_float = 1
        Enteros = 2
        NUMERO = 12
        Alfanumerico_sin_comillas = 13
        TODO = 14
        blnAceptarTodo = 15
        Letras = 16
        numerico_con_punto = 17
        COMBOBOX = 18
        Normal = 19
        LetrasNumerosYEspacio = 20
        SoloNumeros_y_BARRA_INVERTIDA = 21
        AlfaNumerico = 22
        FECHAS = 23
        Texto = 24
        SOLO_NUMERO = 25
        ''' <summary>
        ''' Starts the uppercase group at 3. CharUpperOrNumber, MAYUSCULAS_Y_NUMEROS_GUION,
        ''' EnterComoTecla_TAB_EnMayusculas, SaltaMayuscula and the other uppercase spellings reuse
        ''' it, so whatever a reader of 3 does applies to all of them. LETRAS_MAY, at 110, is not in
        ''' the group.
        ''' </summary>
        Mayusculas = 3
        lista = 26
        SoloLetras = 27
        Otros = 28
        ImportesYPorcentajes = 1
        Int = 2
        SoloLetrasNumerosSignosPuntuacion = 29
        NUMEROS_CON_GUIONES = 30
        Letters_Numbers_Others_dot = 31
        Cualquiera = 32
        soloLetrasNumeros = 33
        [String] = 34
        Letra = 35
        FORMATO_NUMERO = 36
        NormalNoMayusculas = 37
        Decimal2 = 1
        NumeroDecimal = 1
        NumerosEnteros = 2
        Numero_autoincremental = 38
        ''' <summary>
        ''' The wording resembles NUMEROS_CON_GUIONES, but the value does not. This name is 2, the
        ''' plain integer filter, while NUMEROS_CON_GUIONES has 30 of its own.
        ''' NumerosEnterosConGuion is also 2.
        ''' </summary>
        ENTERO_CON_GUIONES = 2
        NADA = 39
        CARACTERES_DOMICILIO = 40
        SOLONROS = 41
        SoloNumerosEnterosAfip = 2
        LimpiarListBox = 42
        SoloTexto = 43
        MAYUSCULA = 3
        Codigo = 44
        TodoSinFiltro = 45
        Combos = 46
        KeyPressedEnumInt = 47
        _Numerico = 48
        Numero_entero_sn = 2
        NOTAS = 49
        number = 50
        ALFANUMERICOS = 51
        Letras_y_Numeros = 52
        SOLO_NUMEROS_BARRA = 53
        Pesos = 1
        NumericoEntero = 2
        Numero_entero_positivos = 2
        KeyPressENUM_EnteroSinSigno = 2
        Numeric = 54
        Numeric_symbols = 55
        Solo_mayusculas = 3
        NumeroSinComa = 56
        blnAceptarNumerosYcomas = 57
        SOLO_LETRA = 58
        Numero_completo = 59
        Solo_numeros_y_letras = 60
        texto_libre = 61
        KeyPress_Numerico = 62
        POSITIVO_DECIMALES_2 = 1
        EsNumerico = 63
        EsDecimal = 1
        cNumeros = 64
        TipoDecimal = 1
        ''' <summary>
        ''' REALES_NEGATIVOS and DECIMAL_NEGATIVO share 1 with POSITIVO_DECIMALES_2,
        ''' Decimal_positivo and Numero_decimal_positivo. Sign handling therefore cannot be chosen
        ''' from this value alone.
        ''' </summary>
        REALES_NEGATIVOS = 1
        DECIMAL_NEGATIVO = 1
        Combo = 65
        Numericos_ = 66
        ENTEROS_POSITIVOS = 2
        TIPO_NUMERICO_ENTERO = 2
        LISTA_COMBO = 67
        DIGITOS = 2
        ALFANUMERICOS_Y_MAS = 68
        Cantidad = 1
        Porcentaje = 1
        SIN_COMILLA_SIMPLE = 69
        SOLO_NUMEROS_LETRAS = 70
        KeyPress_NumerosEnteros = 2
        KeyPress_Alfanumericos = 71
        CON_PUNTO = 72
        NumerosYPuntoYGuion = 73
        Decimal_positivo = 1
        DECIMAL_MAS_SIGNO_MENOS = 1
        ALFABETICO = 74
        NoAlfanumerico = 75
        Listas = 76
        Ninguno = 77
        NUMEROS_DECIMALES = 1
        Numero_entero_positivos_1 = 2
        cb_no = 78
        CharUpperOrNumber = 3
        Vetor = 79
        VB_FECHA_DDMMYYYY = 80
        NUMERICO_ENTERO = 2
        TEXTO_CALCULADORA = 81
        DESCRIPCIONES = 82
        DESACTIVADO = 83
        [Short] = 2
        SOLO_NUMEROS_ENTEROS_NO_NEGATIVO = 2
        LETRAS_NO_MAYUSCULAS_Y_NUMEROS = 84
        IsLetterOrDigitOrLeftRightOrBackOrDelete = 85
        IsLetter = 86
        [DATE] = 87
        solo_numeros_enteros = 2
        SoloNumerosBarras = 88
        numberALFANUMERICO = 89
        SingleENUM = 1
        SOLO_NUMEROS_SIN_PUNTOS = 90
        LETRAS_NUMEROS_GUION = 91
        [Decimal] = 1
        _Num = 92
        NumerosConPuntos = 93
        SOLO_NUMEROS_LETRAS_Y_SIGNOS_DE_SNTENCIA = 94
        Solo_Letras_y_Numeros = 95
        MAYUS = 3
        char_sp_number = 96
        TEXTOSINCOMILLAS = 97
        MEMO = 98
        GENERAL = 99
        CaracteresDocumentos = 100
        PUNTO_SEPARADOR_MILES_LETRAS_NUMEROS = 101
        DecimalCmb = 1
        eMayusculas = 3
        No_validar_nada = 102
        ''' <summary>
        ''' EntreroyFecha is 2, the integer filter, not one of the date filters listed above.
        ''' </summary>
        EntreroyFecha = 2
        NumericoConPuntoDecimal = 1
        ENTER_POR_TAB = 103
        _FECHA_CORTA = 104
        NumerosPositivos = 105
        FECHA_set0000tabfocus = 106
        TEXTO_MAYUSCULAS = 3
        ENTERO_POSITIVO = 2
        esSTRING = 107
        EnterComoTecla_TAB_EnMayusculas = 3
        soloCadenaCaracteres = 108
        TipoFecha = 109
        LETRAS_MAY = 110
        SoloFechas = 111
        NumericoPuro = 112
        TodosCaracteres = 113
        EsEntero = 2
        EsTexto = 114
        txtFechas = 115
        DESCRIPCION_STRING = 116
        IMPORTE_SIN_DECIMALES = 2
        Price = 1
        MAYUSCULAS_Y_NUMEROS_GUION = 3
        LETRAS_MINUSCULAS_ESPACIOS = 117
        SoloNumerosEnterito = 2
        Text = 118
        LLAMADA_EVENTO_KEYPRESS = 119
        ''' <summary>
        ''' Differs from Numeros (5) only by the accented letter. VB treats the two as different
        ''' identifiers, so the caller's exact spelling picks either 5 or 120.
        ''' </summary>
        Números = 120
        PERMITE_SOLO_LETRAS_NUMEROS = 121
        KeyPress_Decimal = 1
        COMPLETO = 122
        _MAYUSCULAS = 3
        SOLO_ENTEROS = 2
        CUALQUIER_CARACTER_SALVO_INTRO = 123
        SOLO_ENTEROS_Y_MAS_Y_MENOS = 2
        CODIGOS = 124
        NOUTF = 125
        IsDigit = 2
        SoloNumerosReales = 1
        IMPORTES = 1
        TODO_MAYUSCULA = 3
        TAB_ENTER_ESC_DECIMAL_NUMERO = 1
        NOMBRE = 126
        TipoNumero = 127
        SOLO_NUMERO_ENTERO = 2
        FOR_FIND = 128
        TipoCadena = 129
        PermitirCualquierCaracter = 130
        NUMEROS_TELEFONO = 131
        CLAVES = 132
        SOLO_NUMEROS_Y_DECIMAL = 1
        ALFANUMERIC = 133
        SoloTeclado_sin_doblecomillas = 134
        _Num_EntNeg = 135
        SoloEnteros = 2
        _Solo_numeros = 136
        DISPLAY_CARACTERES = 137
        _Alfabetico = 138
        PERIODO = 139
        NumerosEnterosConGuion = 2
        LetrasNumerosSinEspeciales = 140
        SIN_KEY_PRESS = 141
        NumericosConDecimales = 1
        SOLO_LETRAS = 142
        AlfaNumerico_Y_simbolos = 143
        TIPO_ALFANUMERICO = 144
        ModuloCodigos = 145
        NumeroAndLetras = 146
        TipoCampo_Importe = 1
        TipoCampo_Nombre = 147
        VALIDA_CON_PROPIEDADES = 148
        NumerosDosDecimales = 1
        numerosycaracteresespeciales = 149
        SQL = 150
        INTxt = 2
        eSoloLetrasNumeros = 151
        eSoloNumeros = 152
        SIN_ESPACIOS = 153
        SOLO_NUMEROS_Y_PUNTO = 154
        cmbSoloTextosSinEspacios = 155
        MultilineTextBoxLetras = 156
        Numero_sin_punto = 157
        Caracteres_alfanumericos = 158
        KeyPress_Boton = 159
        AceptaTodo = 160
        NumerosLetras = 161
        SinFiltro = 162
        Numeros_Letras_oControles = 163
        NumerosPuntuacion = 164
        ENTERO_NO = 2
        Alfa = 165
        CodigoAlfaNum = 166
        esFECHA = 167
        Libre = 168
        Numeros_enteros_sin_punto_decimal = 2
        Letras_Numeros_no_espacios = 169
        PORCENTAJE_DESCUENTO = 1
        ENTER = 170
        SOLODIGITOS = 2
        ENTERcomoTAB = 171
        Currency = 1
        JustNumbersAndBars = 172
        Numero_decimal_positivo = 1
        PUNTO = 173
        SoloNumerosSeparadores = 174
        KEYPRESS_CADENA_ALFANUMERICO_CON_ESPACIOS = 175
        LetrasNumerosPuntuacion = 176
        cb_si = 177
        EnterosPositivos = 2
        cbo = 178
        NuevoItem = 179
        SaltaMayuscula = 3
        KEYPRESS_SOLO_LETRAS_NUMEROS_PUNTO_GUION = 180
        DATE_FORMAT = 181
        Numeros_Letras_Otros_Simbolos = 182
        FechaConCalendario = 183
        SinEnter_ConDecimal_ConComas = 1
        Numerosypuntos = 184
        SoloLetrasYNumeros = 185
        NORMAL_NO_VALIDAR = 0
        ''' <summary>
        ''' Reuses 13, the value of Alfanumerico_sin_comillas, instead of taking a new number. Since
        ''' 186 is the highest value, a new filter meant to stand apart from every existing one
        ''' needs 187 or above.
        ''' </summary>
        TodoMenosComillas = 13
        CodigoPostal = 186
    End Enum

    ''' <summary>
    ''' Point-of-sale function-key actions numbered 1 to 18, with one name per value. The key-named
    ''' members 14 to 18 are separate from COMANDO_CANTIDAD, COMANDO_PRECIO, COBRAR, PUERTO_FISCAL
    ''' and LISTA_PRECIOS, so a test against one of them never matches its counterpart.
    ''' </summary>
    Public Enum TeclasFuncionPuntoVentaENUM
        PUERTO_FISCAL = 1
        ADMINISTRADOR = 2
        COMANDO_CANTIDAD = 3
        COMANDO_PRECIO = 4
        COBRAR = 5
        SOLO_ESCANEO = 6
        LISTA_PRECIOS = 7
        APERTURA_CAJON = 8
        REGISTRO_DE_ITEM = 9
        CANTIDAD_DE_COMPROMISO = 10
        PRECIO_DE_COMPROMISO = 11
        GRABAR_IMPRIMIR = 12
        BUSQUEDA_DE_CODIGO = 13
        TeclaF3Cantidad = 14
        TeclaF4Precio = 15
        TeclaF5Cerrardeventa = 16
        TeclaF1Puertovirtual = 17
        TeclaF7Listadeprecios = 18
    End Enum

    ''' <summary>
    ''' IVA conditions, one name per value. Where TiposCondicionIVAClientesENUM also has a name, the
    ''' numbers agree (1, 3, 4, 5, 6 and 7), so those values can move between the two enums by cast.
    ''' 16 is Eventual here, NO_INFORMADO in the clients enum and Obligado_IVA_Rentido in
    ''' TiposCondicionIva.
    ''' </summary>
    Public Enum TipoCondicionIvaENUM
        Consumidor_Final = 5
        Eventual = 16
        Eventual_Social = 17
        Monotributo = 6
        Monotributo_Social = 13
        No_Categorizado = 7
        No_Responsable = 3
        Responsable_Exento = 4
        Responsable_Inscripto = 1
    End Enum

    ''' <summary>
    ''' NINGUNO is the only member, and at 0 it is also the value of any unassigned variable of this
    ''' type.
    ''' </summary>
    Public Enum TipoCondicionVentaGeneralENUM
        NINGUNO = 0
    End Enum

    ''' <summary>
    ''' Has only the member 1. An unassigned variable of this type holds 0, which matches no member.
    ''' </summary>
    Public Enum TipoControlEntregaItemFacturadoENUM
        Valor2 = 1
    End Enum

    ''' <summary>
    ''' Producto is 1 here but 2 in TiposItemsVentaENUM, where 1 is _NORMAL. A cast between the two
    ''' enums does not keep the meaning.
    ''' </summary>
    Public Enum TipoItemVentaENUM
        Producto = 1
    End Enum

    ''' <summary>
    ''' SIN_DEFINIR and Ninguno are both 0, the default value. BLANCOS, Seleccione, Nulo and
    ''' _NO_DEFINIDO_ are separate non-zero values, so a test for no activity against 0 does not
    ''' catch any of them.
    ''' </summary>
    Public Enum TiposActividadENUM
        BLANCOS = 1
        Seleccione = 2
        SIN_DEFINIR = 0
        Nulo = 3
        Ninguno = 0
        _NO_DEFINIDO_ = 4
        COMERCIALIZACION = 5
        VENTAS = 6
    End Enum

    ''' <summary>
    ''' Four purchase-price update modes, 1 to 4, one name each. 0, the default, is not a mode.
    ''' </summary>
    Public Enum TiposActualizacionPrecioCompraENUM
        INFORMADO_1 = 1
        COPIAR_COSTO = 2
        DESATENDIDO = 3
        INTERACTIVO = 4
    End Enum

    ''' <summary>
    ''' Destantedido equals Desatendido at 6. Manual and Inteactivo equal INTERACTIVO at 10, so
    ''' manual entry and interactive update cannot be told apart by value. 4, 5 and 7 have no name,
    ''' so a stored 5 casts to a value that matches no member.
    ''' </summary>
    Public Enum TiposActualizacionPrecioVentaENUM
        CALCULA_POR_PORCENTAJE_UTILIDAD_1 = 1
        PrecioEditable = 2
        PorcentajeMargen = 3
        Desatendido = 6
        Destantedido = 6
        INTERACTIVO = 10
        Manual = 10
        Inteactivo = 10
        ExcelImportacionLista = 8
        importacion_desde_excel_del_proveedor = 9
    End Enum

    ''' <summary>
    ''' NINGUNO, at 0, is the default. 1 and 2 are the explicit yes and no, so code that needs a
    ''' decision must handle 0 separately from NO_ACTUALIZA_STOCK.
    ''' </summary>
    Public Enum TiposActualizacionStockENUM
        NINGUNO = 0
        ACTUALIZA_STOCK = 1
        NO_ACTUALIZA_STOCK = 2
    End Enum

    Public Enum TiposAltaCierreZ
        Manual = 1
        ManualRemitoInterno = 2
    End Enum

    ''' <summary>
    ''' Two sets of names for the same entry kinds. The sales names are 1, the purchase names 2 and
    ''' the tax names 3. The values 12 to 16 are shared by the TIPO_ASIENTO_ names and the plural
    ''' names (ORDENES_PAGO, RECIBOS, VENTAS_CONTADO, TRANSACCIONES_TESORERIA,
    ''' VALES_COMPRA_EMITIDOS). 4 to 11 have no name.
    ''' </summary>
    Public Enum TiposAsientosENUM
        FACTURAS_VENTAS = 1
        FACTURAS_COMPRAS = 2
        IMPUESTOS_DEVENGADOS = 3
        TIPO_ASIENTO_VENTA = 1
        TIPO_ASIENTO_INGRESO_VENTA_CONTADO = 14
        TIPO_ASIENTO_COBRO_CLIENTE = 13
        TIPO_ASIENTO_COMPRA = 2
        TIPO_ASIENTO_PAGO_PROVEEDOR = 12
        TIPO_ASIENTO_ASIENTO_TESORERIA = 15
        TIPO_ASIENTO_VALE_COMPRA_EMITIDO = 16
        TIPO_ASIENTO_IMPUESTOS = 3
        ORDENES_PAGO = 12
        RECIBOS = 13
        VENTAS_CONTADO = 14
        TRANSACCIONES_TESORERIA = 15
        VALES_COMPRA_EMITIDOS = 16
    End Enum

    ''' <summary>
    ''' Only the zero member, which is also the default of an unassigned variable.
    ''' </summary>
    Public Enum TiposCalculoMonedaExtranjera
        NINGUNO = 0
    End Enum

    ''' <summary>
    ''' NINGUNO, at 0, is the default. Parcial is the only other value.
    ''' </summary>
    Public Enum TiposCentroCostoENUM
        NINGUNO = 0
        Parcial = 1
    End Enum

    Public Enum TiposClausulaChequeENUM
        SIN_INFORMAR = 1
    End Enum

    ''' <summary>
    ''' Six collection states numbered 1 to 6. 0, the default of an unassigned variable, is not one
    ''' of them, so [Enum].IsDefined returns False for an unset value.
    ''' </summary>
    Public Enum TiposCobranzaFacturaCreditoENUM
        PENDIENTE = 1
        CONTADO = 2
        SINCOBRANZA = 3
        CANCELA_MISMO_PERIODO = 4
        EnEfectivo = 5
        SIN_TARJETA_CREDITO = 6
    End Enum

    ''' <summary>
    ''' Bar-code kinds by family. 3 holds the normal EAN-13, GTIN-13 and scanner names. 15 holds the
    ''' PLU and weighable names. 17 holds the price-embedded names. 2, 6, 16, 18, 19, 21 and 24
    ''' stand alone. Both 15 and 17 have names that speak of weighable codes, but they are distinct
    ''' values, so a test for one does not match the other.
    ''' </summary>
    Public Enum TiposCodigoBarraENUM
        PLU = 15
        Unidades = 2
        NORMAL13 = 3
        ITEMS_NORMAL = 3
        NORMAL_ESCANER = 3
        BARRAS_PRODUCTOS = 6
        GTIN_13 = 3
        EAN13_codigo_pesable = 15
        BARRAS_PESABLES = 15
        EAN13 = 3
        Normal = 3
        PLU_Pesables = 15
        PesablesPesos = 15
        CODIGO_PLU = 15
        pesable = 15
        EAN13_codigo_interno = 16
        ''' <summary>
        ''' The two PRECIO members differ: this one is 17, while TiposCodigoPesablesENUM.PRECIO is
        ''' 1. A value cast from one enum to the other loses its meaning.
        ''' </summary>
        PRECIO = 17
        _INTERNO = 18
        CODE_39 = 19
        PESABLE_POR_PRECIO = 17
        CODIGO_BARRA_EANCODE_13_PESO_PRECIO_ENTEROS_Y_DECIMALES_7 = 21
        PESABLES_IMPORTE_CON_COMA = 17
        CODIGO_EAN13 = 3
        sin_codigo_barra = 24
        Barras_Pesables_con_Precio = 17
    End Enum

    ''' <summary>
    ''' Not the same type as TiposCodigoBarraENUM, which has no final s. There the EAN-13 names are
    ''' 3; here EAN is 1.
    ''' </summary>
    Public Enum TiposCodigoBarrasENUM
        EAN = 1
    End Enum

    Public Enum TiposCodigoDocumentoENUM
        CUIT = 1
    End Enum

    Public Enum TiposCodigoPesablesENUM
        PRECIO = 1
    End Enum

    ''' <summary>
    ''' Voucher types. Below 1000, many spellings share a number: 5 and 6 for the A and B invoices,
    ''' 7 to 18 for notes and receipts, 24 to 35 for the electronic ones, 38 to 48 for the tiques,
    ''' and 108 to 114 for the credit invoices. 1001 is the internal voucher. 3000 to 3044 give one
    ''' name each to kinds with a number of their own. Short.MinValue marks an unset type. Every
    ''' value fits in a Short.
    ''' </summary>
    Public Enum TiposComprobanteENUM
        _1001_COMPROBANTE_INTERNO_COMPRAS_SIMPLIFICADAS = 1001
        FACTURA_B = 6
        TIQUE = 38
        COMPROBANTE_1001 = 1001
        TiqueFacturaB = 40
        FACTURA_A_ = 5
        FacturaA = 5
        TiqueFacturaA = 39
        TICKET_FACTURA_A_ = 39
        ''' <summary>
        ''' Not a letter-specific tique invoice. TIQUE_FACTURA_A, _B and _C are 39, 40 and 41, and
        ''' FACTURACION_CLASE_TIQUE_FACTURA is 3044, so none of these names compares equal to this
        ''' one.
        ''' </summary>
        TIQUE_FACTURA = 3000
        TIQUE_FACTURA_A = 39
        FacturaElectronicaB = 27
        FacturaElectronicaC = 30
        FACTURA_CREDITO_VENTA_CREDITO_FISCAL_C = 3001
        FACTURA_C = 1
        FACTURA_CREDITO_ELETRONICA_FCE_C = 114
        TICKET_FACTURA_B = 40
        NOTA_DEBITO_B = 8
        Fiscal_39_clic_factura_tique = 3002
        Fiscal_28_e_ticket_factura_B = 3003
        Fiscal_31_ticket_factura_M = 3004
        CBTE_TIQUE_NO_FISCAL = 3005
        CBTE_FACTURA_TIQUE_FISCAL = 3006
        CBTE_NOTA_DE_CREDITO_TIQUE_FISCAL = 3007
        FacturaB = 6
        NotaCreditoA = 10
        NotaCreditoB = 11
        ComprobanteX = 96
        FACTURAS_DE_CREDITO_ELEC_A = 108
        FACTURAS_DE_CREDITO_ELEC_B = 111
        FACTURAS_DE_CREDITO_ELEC_C = 114
        FACTURA_A = 5
        PRESUPUESTO_A = 3008
        FACTURA_CREDITO_A_ELECTRONICA = 108
        FACTURA_FISCAL_CHEQUES = 3009
        FACTURA_CREDITO_VENTA_CREDITO_FISCAL_A = 3010
        FACTURA_CREDITO_VENTA_CREDITO_FISCAL_B = 3011
        Remito = 91
        CierreZ = 3012
        RemitoInterno = 3013
        CompTicket = 38
        CompFacturaA = 5
        CompFacturaB = 6
        CompFacturaC = 1
        CompRCA = 3014
        CompTicketRendir = 3015
        ''' <summary>
        ''' None and Ninguno are 0, the default of an unassigned variable. SIN_DEFINIR and
        ''' NO_ASIGNADO are Short.MinValue, which is -32768. Code that tests for an unset type must
        ''' check both values, because a fresh variable holds 0, not -32768.
        ''' </summary>
        None = 0
        ''' <summary>
        ''' Short.MinValue widens here to the Integer -32768. CShort converts it back without loss,
        ''' so the value can be stored in a Short column and read back unchanged.
        ''' </summary>
        SIN_DEFINIR = Short.MinValue
        FacturaAElectronica = 24
        FACTURA_CREDITO_ELETRONICA_FCE_A = 108
        FACTURA_CREDITO_ELETRONICA_FCE_B = 111
        NOTA_DEBITO_FACTURA_CREDITO_A = 109
        NOTA_DEBITO_FACTURA_CREDITO_B = 112
        NOTA_DEBITO_FACTURA_CREDITO_M = 3016
        RESUMEN_DE_DATOS = 3017
        SIN_COMPROBANTE_AFIP = 3018
        TIQUE_CONSUMIDOR_FINAL = 38
        TIQUE_FACTURA_B = 40
        comprobante_de_venta51 = 3019
        Ticket = 38
        FACTURA_B_CATEGORIA_MONOTRIBUTO = 3020
        NOTA_DE_DEBITO_FACTURA_B_CATEGORIA_MONOTRIBUTO = 3021
        CLIENTE = 3022
        RECIBO_X = 19
        Factura_M = 13
        Factura_electronica_M = 33
        Factura_electronica_A = 24
        Factura_electronica_B = 27
        Nota_de_credito_A = 10
        Nota_de_credito_B = 11
        Nota_de_credito_M = 15
        Nota_de_credito_electronico_M = 35
        Nota_de_credito_electronico_A = 26
        Nota_de_credito_electronico_B = 29
        Nota_de_debito_A = 7
        Nota_de_debito_B = 8
        Nota_de_debito_M = 14
        Nota_de_debito_electronica_M = 34
        Nota_de_debito_electronica_A = 25
        Nota_de_debito_electronica_B = 28
        FACTURAS_VENTAS_A = 5
        FACTURAS_VENTAS_B = 6
        Comprobante1001 = 1001
        Fiscal_amarillo_tique_01_en_B = 3023
        Ninguno = 0
        Comprobante_X = 96
        FacturaC = 1
        FacturaM = 13
        NotaDebitoA = 7
        NotaDebitoB = 8
        NotaDebitoC = 9
        NotaDebitoM = 14
        NotaCreditoC = 12
        NotaCreditoM = 15
        TiqueFacturaC = 41
        TiqueNotaDebitoA = 46
        TiqueNotaDebitoB = 47
        TiqueNotaDebitoC = 48
        TiqueNotaCreditoA = 43
        TiqueNotaCreditoB = 44
        TiqueNotaCreditoC = 45
        ReciboA = 16
        ReciboB = 17
        ReciboC = 18
        NotaCredito_A = 10
        NotaCredito_B = 11
        NotaCredito_C = 12
        NotaDebito_A = 7
        NotaDebito_B = 8
        NotaDebito_C = 9
        Remito_M = 95
        OrdenDePedido = 3024
        OrdenDeEntrega = 3025
        Recibo_A = 16
        Recibo_B = 17
        ReciboAnulacion_A = 3026
        ReciboAnulacion_B = 3027
        ReciboDeFacturaAnulada_X = 3028
        Remito_X = 92
        Remito_A = 93
        Remito_B = 94
        PreTique = 3029
        Presupuesto = 3030
        ValeDeTarjeta_X = 3031
        ValeEntrega = 3032
        Acuse_X = 3033
        ReciboDeSenia_X = 3034
        ''' <summary>
        ''' The WS names add no new numbers. FacturaWSA and FacturaWSB equal the electronic A and B
        ''' invoices (24 and 27), and NCWSA and NCWSB equal the electronic credit notes (26 and 29).
        ''' </summary>
        FacturaWSA = 24
        FacturaWSB = 27
        NCWSA = 26
        NCWSB = 29
        Nota_Debito_A = 7
        Tique_C = 41
        Ticket_nota_debito_A = 46
        Ticket_nota_debito_B = 47
        Nota_Credito_A = 10
        Nota_Credito_B = 11
        Ticket_nota_credito_A = 43
        Ticket_nota_credito_B = 44
        FacturasA = 5
        FacturasB = 6
        FacturasC = 1
        FacturasBonificacionA = 3035
        FacturasBonificacionB = 3036
        FacturasBonificacionTiqueA = 3037
        FacturasBonificacionTiqueB = 3038
        FacturasBonificacionTiqueC = 3039
        NotaCreditoBonificacionA = 3040
        NotaCreditoBonificacionB = 3041
        NotaDebitoBonificacionA = 3042
        NotaDebitoBonificacionB = 3043
        TiqueA = 39
        TiqueB = 40
        TiqueC = 41
        TiqueA_NC = 43
        TiqueB_NC = 44
        TiqueC_NC = 45
        NOTA_DEBITO_C = 9
        NOTA_DEBITO_M = 14
        NOTA_CREDITO_C = 12
        NOTA_CREDITO_M = 15
        TIQUE_FACTURA_C = 41
        TIQUE_ND_A = 46
        TIQUE_ND_B = 47
        TIQUE_ND_C = 48
        TIQUE_NC_A = 43
        TIQUE_NC_B = 44
        TIQUE_NC_C = 45
        RECIBO_C = 18
        NO_ASIGNADO = Short.MinValue
        FACTURACION_CLASE_A_FACTURA = 5
        FACTURACION_CLASE_B_FACTURA = 6
        FACTURACION_CLASE_C_FACTURA = 1
        FACTURACION_CLASE_TIQUE_FACTURA = 3044
        Ticket_Factura_A = 39
    End Enum

    ''' <summary>
    ''' Its single member is 1. An unassigned value is 0 and matches nothing here.
    ''' </summary>
    Public Enum TiposComprobanteRecepcionEnum
        Factura = 1
    End Enum

    ' The program records neither as a purchase voucher, so no TIPOS_COMPROBANTE type holds these values.
    Public Enum TiposComprobantesComprasENUM
        NOTAS_DE_CREDITO_POR_COMNTAB = -1
        AJUSTES_DE_STOCKS = -2
    End Enum

    ''' <summary>
    ''' One member, 1. It is not a voucher-type code from TiposComprobanteENUM, where 1 is the C
    ''' invoice.
    ''' </summary>
    Public Enum TiposComprobantesVentasENUM
        NOTAS_CREDITO_POR_DIFERENCIA_DE_PRECIOS_B = 1
    End Enum

    ''' <summary>
    ''' CONCEPTO_GASTOS and CONCEPTO_DE_GASTO share 7, while Gastos is a separate value, 5. A test
    ''' against one of these expense names therefore does not match the other group.
    ''' </summary>
    Public Enum TiposConceptoCompraENUM
        MATERIA_PRIMA = 1
        Compra = 2
        Recepcion = 3
        COMPRA_ITEMS = 4
        Gastos = 5
        INSUMO = 6
        CONCEPTO_GASTOS = 7
        ITEM_DE_VENTA = 8
        CONCEPTO_DE_GASTO = 7
    End Enum

    ''' <summary>
    ''' Gastos is 1 here and 5 in TiposConceptoCompraENUM, so a cast between these enums changes the
    ''' meaning.
    ''' </summary>
    Public Enum TiposConceptoCostoENUM
        Gastos = 1
        Sin_concepto = 2
    End Enum

    ''' <summary>
    ''' Same words, different numbers. CONCEPTO_GASTO is 1 here and 2 in TiposConceptosCompraENUM.
    ''' MATERIA_PRIMA is 2 here and 1 in TiposConceptoCompraENUM.
    ''' </summary>
    Public Enum TiposConceptoENUM
        CONCEPTO_GASTO = 1
        MATERIA_PRIMA = 2
    End Enum

    ''' <summary>
    ''' 1 gathers every products-only name. 2 is services, 3 is products plus services, and 0,
    ''' NO_DEFINIDO, is also the default.
    ''' </summary>
    Public Enum TiposConceptoFacturaVentaENUM
        PRODUCTOS = 1
        solamente_productos = 1
        NO_DEFINIDO = 0
        Productos_Destinados_Venta = 1
        ITEMS_VARIOS = 1
        Bienes = 1
        ServiciosServiciosAdheridos = 2
        ProductosServiciosServiciosAdheridos = 3
        PRODUCTO = 1
    End Enum

    ''' <summary>
    ''' ITEM_CON_CODIGO is 1, CONCEPTO_GASTO 2 and MERCADERIA 3. These do not line up with the other
    ''' concept enums above.
    ''' </summary>
    Public Enum TiposConceptosCompraENUM
        ITEM_CON_CODIGO = 1
        CONCEPTO_GASTO = 2
        MERCADERIA = 3
    End Enum

    ''' <summary>
    ''' CONSUMIDOR_FINAL is 1 in this IIBB enum but 5 in the IVA condition enums, so the two kinds
    ''' of condition cannot be cast into each other.
    ''' </summary>
    Public Enum TiposCondicionIIBBClientesEnum
        CONSUMIDOR_FINAL = 1
    End Enum

    ''' <summary>
    ''' 1 registered, 2 any other IIBB condition. 0 is unassigned.
    ''' </summary>
    Public Enum TiposCondicionIibbENUM
        Inscripto = 1
        Otros = 2
    End Enum

    ''' <summary>
    ''' INSCRIPTO and Obligado_IVA_Responsable_Inscripto are both 1, and EXENTO is 4, as in the
    ''' clients enum. 16 here is Obligado_IVA_Rentido.
    ''' </summary>
    Public Enum TiposCondicionIva
        Obligado_IVA_Responsable_Inscripto = 1
        Obligado_IVA_Rentido = 16
        INSCRIPTO = 1
        EXENTO = 4
    End Enum

    Public Enum TiposCondicionIvaAFIPEnum
        ResponsableInscripto = 1
    End Enum

    ''' <summary>
    ''' Customer IVA conditions, with many spellings per number. 1 holds the registered names, 2 the
    ''' not-registered names, 4 the exempt names (including EXCENTO and NO_RESPONSABLE_EXENTO), 5
    ''' final consumer, 6 the monotributo names (including Promocional, AFIP_RS and
    ''' AUTOMONOTRIBUTO), 7 the uncategorised names and 15 not reached. 3, 8, 9, 10 and 16 have one
    ''' name each.
    ''' </summary>
    Public Enum TiposCondicionIVAClientesENUM
        CONSUMIDOR_FINAL = 5
        RESPONSABLE_INSCRIPTO = 1
        Inscripto = 1
        Monotributo = 6
        Monotributista = 6
        IVA_NO_ALCANZADO = 15
        ConsumidorFinal = 5
        ClienteExteriorExportacion = 9
        EXENTO = 4
        RESPONSABLE_DE_INSCRIPCION = 2
        No_categorizado = 7
        IVA_No_Inscripto = 2
        IVA_Liberado = 10
        No_Alcanzado = 15
        Exento_IVA = 4
        Resp_No_Categ = 7
        RESPONSABLE_INSCRIPTO_A = 1
        NO_INFORMADO = 16
        NRINoResponsable = 2
        MonotributistaCategoriaB = 6
        Promocional = 6
        REspInscripto = 1
        RESPONSABLE_MONOTRIBUTO = 6
        NO_RESPONSABLE = 3
        NO_RESPONSABLE_EXENTO = 4
        RESPONSABLE_NOINSCRIPTO = 2
        EXCENTO = 4
        CREDITO_FISCAL_COMPROBANTES_A_SUJETO_NO_CATEGORIZADO = 7
        PROVEEDOR_DEL_EXTERIOR = 8
        NO_CATEGORIZADOS = 7
        AFIP_RS = 6
        AUTOMONOTRIBUTO = 6
        TIPO_1_Responsable_Inscripto = 1
    End Enum

    ''' <summary>
    ''' The company's own condition. Every registered spelling is 1, and the other values are 5, 6,
    ''' 15 and 17. The numbers match the clients enum for 1, 5, 6 and 15; 17 has no name in the
    ''' clients enum.
    ''' </summary>
    Public Enum TiposCondicionIVAEmpresasENUM
        RESPONSABLE_INSCRIPTO = 1
        RESPONSABLE_INCRIPTO_1 = 1
        ResponsableInscripto = 1
        IVA_INSCRIPTO = 1
        IVA_NO_ALCANZADO = 15
        Inscripto = 1
        ResponsableGeneral = 1
        Inscripta = 1
        IVA_NO_DISCRIMINADO = 17
        CONSUMIDOR_FINAL = 5
        INSCRIPTO_IVA = 1
        InscriptoRespInscPrimera = 1
        MONOTRIBUTISTA = 6
    End Enum

    ''' <summary>
    ''' RESP_INSCR is 1, the same number as the registered names of the clients and companies enums.
    ''' </summary>
    Public Enum TiposCondicionIvaENUM
        RESP_INSCR = 1
    End Enum

    ''' <summary>
    ''' Its three members use the same numbers as the clients enum: 1, 5 and 6.
    ''' </summary>
    Public Enum TiposCondicionIvaReceptorENUM
        CONSUMIDOR_FINAL = 5
        RESPONSABLE_INSCRIPTO = 1
        MONOTRIBUTISTA = 6
    End Enum

    ''' <summary>
    ''' 0, INDEFINIDO, is also the default. 1 holds the cash names, 2 the current-account names and
    ''' 3 the credit and instalment names. CONDICION_VENTA_CREDITO and Cuotas share 3 with CREDITO.
    ''' </summary>
    Public Enum TiposCondicionVentaENUM
        CONTADO = 1
        CUENTA_CORRIENTE = 2
        CuentaCorriente = 2
        CorrienteDeCuenta = 2
        De_contado = 1
        Efectivo = 1
        INDEFINIDO = 0
        con_saldo_en_cuenta_corriente = 2
        CREDITO = 3
        Cuotas = 3
        _Contado_ = 1
        CTACTE = 2
        CONDICION_VENTA_CREDITO = 3
    End Enum

    ''' <summary>
    ''' Twelve values from 0 to 11. The only alias is RECEPCION_COMPRAS, which shares 8 with
    ''' RecepcionCompra. PorIngresoDeRecepcion (4), PorRecepcion (7) and RECEPCION (10) are
    ''' distinct, so each must be tested on its own.
    ''' </summary>
    Public Enum TiposControlEntregaFacturaCompraENUM
        SIN_DEFINIR = 0
        Liquidacion_sin_control_de_entresas_y_remitos = 1
        ENTREGA_COMPLETA = 2
        PRODUCTOS = 3
        PorIngresoDeRecepcion = 4
        FACTURA = 5
        POR_ENTREGA_DE_COMPRAS = 6
        PorRecepcion = 7
        RecepcionCompra = 8
        Remito_de_proveedor = 9
        RECEPCION = 10
        RECEPCION_COMPRAS = 8
        CompraIndependiente = 11
    End Enum

    ''' <summary>
    ''' SIN_ESPECIFICAR and Ninguno are both 0. Every other name, from 1 to 12, has its own value.
    ''' </summary>
    Public Enum TiposControlEntregaFacturaVentaENUM
        SI = 1
        ENTREGAN_FACTURA = 2
        REMITOS = 3
        EntregasParciales = 4
        SIN_ESPECIFICAR = 0
        TIENDA = 5
        ConRemito = 6
        CONTROL_DE_STOCK_EN_ALMACEN = 7
        Ninguno = 0
        Balanza = 8
        ENTREGA_REMITOS = 9
        SIN_CONTROL_REMITO = 10
        TIPO_CONTROL_ENTREGA_DESCONOCIDO = 11
        ENTREGA_SIN_CONTROL = 12
    End Enum

    ''' <summary>
    ''' PREGUNTAR, SIN_DEFINIR, CANCELADO and NO_DEFINIDO all equal 0, so a stored 0 cannot show a
    ''' cancelled note apart from an undefined one. A_FACTURAR is the only non-zero value.
    ''' </summary>
    Public Enum TiposControlFacturacionRemitoENUM
        PREGUNTAR = 0
        SIN_DEFINIR = 0
        CANCELADO = 0
        NO_DEFINIDO = 0
        A_FACTURAR = 1
    End Enum

    ''' <summary>
    ''' Values 1 to 21. SinConversion shares 11 with SIN_CONVERSION, and MonedaLocal shares 5 with
    ''' MONEDA_LOCAL. A_PESOS (7), DOLARES_ESTADOUNIDENSES_A_PESOS (20) and Pesos (21) stay
    ''' separate.
    ''' </summary>
    Public Enum TiposConversionMonetariaENUM
        DOLARES_COMO_DOLARES = 1
        TODAS_LAS_MONEDAS = 2
        TIPO_AL_DOLAR = 3
        ConversionLocal = 4
        MONEDA_LOCAL = 5
        OPERATIVA_EN_GESTION = 6
        A_PESOS = 7
        PORCION_CONVERTIDA_Y_NO_CONVERTIDA = 8
        Articulos = 9
        SinConversionDeFecha = 10
        SIN_CONVERSION = 11
        CotizacionDelDia = 12
        DEFECTO = 13
        COTIZACION_ORIGEN = 14
        DOLARES = 15
        IMPORTE_ORIGINAL = 16
        MonedaPrincipal = 17
        RealDesdeCorte = 18
        desdeLaBaseAPeso = 19
        SinConversion = 11
        DOLARES_ESTADOUNIDENSES_A_PESOS = 20
        MonedaLocal = 5
        Pesos = 21
    End Enum

    Public Enum TiposCosechadorENUM
        Cuadrillero = 1
        Maquinas = 2
    End Enum

    Public Enum TiposCreditoFiscalENUM
        GASTO_CASS_1 = 1
    End Enum

    ''' <summary>
    ''' ILIMITADA 1, LIMITE 2. An unset 0 is neither.
    ''' </summary>
    Public Enum TiposCuentaCorrienteENUM
        ILIMITADA = 1
        LIMITE = 2
    End Enum

    ''' <summary>
    ''' 1 is both BANCO and CHEQUE_PROPIO. 2 is CAJA_Y_BANCOS and both third-party cheque names. 3
    ''' is only RETENCION_SUFRIDA_IIBB, and 5, 6 and 11 have no name.
    ''' </summary>
    Public Enum TiposCuentaTesoreriaENUM
        BANCO = 1
        CHEQUE_PROPIO = 1
        RETENCION_SUFRIDA_IIBB = 3
        CajaLocal = 4
        CAJA_Y_BANCOS = 2
        CHEQUES_DE_TERCEROS = 2
        A_DECANTAR = 7
        CAJA_DE_AHORRO = 8
        CUENTA_CORRIENTE = 9
        OPCIONES = 10
        Cartera_de_cheques = 2
        RETENCIONES_PRACTICADAS_IVA = 12
        Efectivo = 13
    End Enum

    ''' <summary>
    ''' 1 holds the customer names, 2 the warehouse and deposit names (REMITOS_VENTAS_PARA_ALMACEN
    ''' too), 3 the internal, branch, private and own-use names, 4 foreign, 9 others and 0 not
    ''' defined.
    ''' </summary>
    Public Enum TiposDestinatarioRemitosVentaENUM
        CLIENTE = 1
        ALMACEN = 2
        INTERNA = 3
        EXTERIOR = 4
        REMITOS_VENTAS_PARA_ALMACEN = 2
        Cliente_eventual = 1
        Deposito = 2
        Sucursal = 3
        Otros = 9
        No_definido = 0
        Particular = 3
        ConsumoInterno = 3
    End Enum

    Public Enum TiposDestinoTiqueBasculaENUM
        ALMACEN = 1
    End Enum

    Public Enum TiposDeterminacionEnum
        Automática = 1
    End Enum

    ''' <summary>
    ''' Each member copies a number from another enum when the code compiles. Renumbering a source
    ''' member therefore renumbers the member here with it.
    ''' </summary>
    Public Enum TiposDeterminacionImpuestoENUM
        ''' <summary>
        ''' Takes 2 from PORCENTAJE_SOBRE_BASE_IMPONIBLE.
        ''' </summary>
        DeterminacionPercenpcion = TiposTipoDeterminacionImpuestosENUM.PORCENTAJE_SOBRE_BASE_IMPONIBLE
        ''' <summary>
        ''' Takes 1 from IMPORTE_FIJO.
        ''' </summary>
        DeterminacionPorTipoValor = TiposTipoDeterminacionImpuestosENUM.IMPORTE_FIJO
        ''' <summary>
        ''' Takes 4 from TiposImpuestosDeterminacionENUM.TablaImpuestosVentas, which is the same 4
        ''' the TIPO_DETERMINACION summary assigns to a TABLA_IMPUESTOS_VENTAS tax.
        ''' </summary>
        CODIGO_INTERNO_SISTEMA = TiposImpuestosDeterminacionENUM.TablaImpuestosVentas
    End Enum

    ''' <summary>
    ''' 99 gathers every unidentified or unclassified name, Consumidor_final included.
    ''' DNI_CONSUMIDOR_FINAL is 4, like DNI, and CuitDNI is 1, like CUIT.
    ''' </summary>
    Public Enum TiposDocumentoENUM
        CUIT = 1
        SIN_IDENTIFICAR = 99
        CUIL = 2
        Sin_Tipo_de_Documento = 99
        SIN_CALIFICAR = 99
        DNI = 4
        DNI_CONSUMIDOR_FINAL = 4
        Consumidor_final = 99
        DU = 4
        SIN_CALIFICADOR = 99
        OTROS_DOCUMENTOS = 5
        NO_DEFINIDO = 99
        Documento_nacional_de_identidad = 4
        DESCONOCIDO = 99
        SinCalificador = 99
        CuitDNI = 1
    End Enum

    ''' <summary>
    ''' Agrees with TiposDocumentoENUM on 1 and 99. 6 is ClaveUnicaEstableProvisoria here, but in
    ''' TiposDocumentosClientesENUM 6 is CI.
    ''' </summary>
    Public Enum TiposDocumentoIdentidadENUM
        ClaveUnicaTributaria = 1
        CUIT = 1
        SIN_IDENTIFICAR = 99
        ClaveUnicaEstableProvisoria = 6
        NoIdentificado = 99
    End Enum

    Public Enum TiposDocumentosCliente
        FACTURA_CONSUMIDOR_FINAL_SIN_IDENTIFICAR = 99
    End Enum

    ''' <summary>
    ''' 0, NINGUNO, and 10, NULOS, are both no-document values. 99, the unidentified code in the
    ''' other document enums, has no name here, so a 99 cast into this type matches no member.
    ''' </summary>
    Public Enum TiposDocumentosClientesENUM
        DNI = 4
        CUIT = 1
        CI = 6
        CUIL = 2
        LC = 7
        LE = 8
        PASAPORTE = 9
        NINGUNO = 0
        NULOS = 10
    End Enum

    ''' <summary>
    ''' Only the zero member, which an unassigned variable also holds.
    ''' </summary>
    Public Enum TiposDocumento_CUIT_CUIL_CDI_OtroDocumento
        NINGUNO = 0
    End Enum

    ''' <summary>
    ''' Queue states 1 to 15, one name each. 0, the default, is none of them.
    ''' </summary>
    Public Enum TiposEstadoColaENUM
        CANCELADO_POR_ERROR_IF = 1
        ROLLBACK_CANCELADO = 2
        PROCESADO_Y_FINALIZADO = 3
        Procesado = 4
        DESCARTADO = 5
        ORIGINAL = 6
        RECHAZADO = 7
        IMPACTADO = 8
        OK = 9
        CONFIRMADO = 10
        TIQUE_CERRADO = 11
        DDJJIVA_ERROR_INTERNO = 12
        DDJJIVA_RECHAZADAS = 13
        DDJJIVA_VALIDADAS = 14
        descartado_sin_imprimir = 15
    End Enum

    Public Enum TiposEstadoConciliacion
        ''' <summary>
        ''' Takes 2 from TiposEstadoConciliacionENUM.NO_CONCILIADO. It also equals
        ''' ESTADOS_CONCILIACIONENUM.PENDIENTE_DE_CONCILIAR, but only by number, so renumbering
        ''' either source breaks that match.
        ''' </summary>
        NO_CONCILIADO = TiposEstadoConciliacionENUM.NO_CONCILIADO
    End Enum

    Public Enum TiposEstadoConciliacionENUM
        NO_INGRESADO = 1
        NO_CONCILIADO = 2
    End Enum

    ''' <summary>
    ''' CONCILIADO is 1, as in ESTADOS_CONCILIACIONENUM.
    ''' </summary>
    Public Enum TiposEstadoFacturasCreditoENUM
        CONCILIADO = 1
    End Enum

    ''' <summary>The point-of-sale screen's state: no voucher open (0, under the names it is set and read with) or one open (1).</summary>
    Public Enum TiposEstadoPuntoVentaENUM
        NO_CREADO = 0
        LIBRE = 0
        RECEPCION = 0
        INICIO = 0
        Punto_de_venta_libre = 0
        Fiscal_cerrado = 0
        AbiertoPenditeComprobante = 1
        Tique_Abierto = 1
        EN_CREACION = 1
        INICIAL_COMPROBANTE_FISCAL = 1
    End Enum

    Public Enum TiposEstadosComprobanteENUM
        Activo = 1
    End Enum

    Public Enum TiposEventosElectronicosENUM
        Ninguno = 0
    End Enum

    ''' <summary>
    ''' Modificación contains an accented letter, and callers must use that exact spelling.
    ''' </summary>
    Public Enum TiposEventosUsuarioENUM
        Modificación = 1
        Consulta = 2
        Comentarios = 3
        Actualizaciones_tablas = 4
    End Enum

    ''' <summary>
    ''' TABLA_PUNTOS_VENTA.TIPO_FORMA_EMISION_FACTURA and VENTAS_FACTURAS.TIPO_FORMA_EMISION. The code names
    ''' one form under several names: Nuevo refuses 1 (manual roll), checks the two fiscal forms, the
    ''' electronic one and 4 (pre-printed); the invoice screens pair the two fiscal names, show the Windows
    ''' print for 4 and "Solicitar CAE" for 5; RG 3685 leaves out 5 and marks 3 as controlador fiscal; the
    ''' type 1001 vouchers go out as 6 (no fiscal). The first name of each value describes it in
    ''' TIPOS_FORMA_EMISION_FACTURAS.
    ''' </summary>
    Public Enum TiposFormaEmisionFacturaENUM
        MANUAL = 1
        FACTURA_MANUAL = 1
        Manual_terminal = 1
        IMPRESORA_FISCAL_MANUAL = 1
        ''' <summary>
        ''' Despite its wording this name is 1, the same value as MANUAL.
        ''' </summary>
        Electronica_a_consumidores_finales_con_monotributo_sin_item_stock = 1
        Fiscal = 2
        FACTURADORA_FISCAL = 2
        IMPRESORA_FISCAL_ONLINE = 2
        ''' <summary>
        ''' Shares 2 with the fiscal names, so a reader of this value cannot separate it from them.
        ''' </summary>
        IMPRESORA_WINDOWS_CODIGO_BARRA = 2
        Factura_impresa_RG_1415 = 2
        CONTROLADOR_FISCAL = 3
        ImpresoraTiqueFiscal = 3
        Impresora_Fiscal = 3
        IF_IMPRESORA_FISCAL = 3
        IMPRESORA_FISCAL_COMANDOS_FISCALES = 3
        FACTURADORA_FISCAL_MANUAL = 3
        TIQUE_FACTURA_A = 3
        Internet_RG_1702 = 3
        TIQUE = 3
        FISCAL_TIQUE = 3
        Ticket = 3
        FacturaTiquet = 3
        TIPO_TIQUE_COPIA = 3
        Preimpresa = 4
        Preimp = 4
        FormularioPreimpreso = 4
        IMPRESORA_WINDOWS_PREIMPRESO = 4
        IMPRESORA_PC = 4
        IMPRESORA_HASAR_DNFH = 4
        FACTURA_ELECTRONICA = 5
        FACTURACION_ELECTRONICA = 5
        Factura_Electrónica = 5
        FacturacionElectronicaWSFE = 5
        ELECTRONICA = 5
        ElectronicaTradicional = 5
        PUNTO_DE_VENTA = 5
        MANUSCRITO_SOLICITA_CAE = 5
        FORMA_EMISION_FE = 5
        FACTURA_ELECTRONICA_SIN_CONMUTACION_POR_SERVICIO_WEB = 5
        FORMA_EMISION_NO_FISCAL = 6
        FacturaManualNoFiscal = 6
        COMPROBANTE_X = 6
        ''' <summary>
        ''' 17 and 27 lie outside the 1-to-6 range of the other forms, so a check over 1 to 6 leaves
        ''' both out.
        ''' </summary>
        LibrePreimpresoTicketTicketFacturaA = 17
        Manual_Anterior_23Dic2019_Liquidador = 27
    End Enum

    ''' <summary>
    ''' ORDENES_PAGO.TIPO_FORMA_EMISION. The harvest-crew order has three names: the kind dialog
    ''' returns CUADRILLA, the orders screen opens the crew form on CUADRILLEROS, and that form saves
    ''' SERVICIO_DE_COSECHA_AGRICOLA, which the printout again reads as CUADRILLEROS.
    ''' </summary>
    Public Enum TiposFormaEmisionOrdenPagoENUM
        PROVEEDORES = 1
        EMISION_OFF_LINE = 2
        SERVICIO_DE_COSECHA_AGRICOLA = 3
        CUADRILLA = 3
        CUADRILLEROS = 3
    End Enum

    Public Enum TiposFormaEmisionReciboXENUM
        NINGUNO = 0
    End Enum

    ''' <summary>
    ''' The station's TIPO_FORMA_EMISION_REMITOS_X / _R as the remito parameter screens save them (1 talonario
    ''' manual, 2 impresora fiscal, 3 Windows con hoja preimpresa, 4 Windows con hoja lisa, Short.MinValue no
    ''' definido), handed to the remito screen as its form of issue.
    ''' </summary>
    Public Enum TiposFormaEmisionRemitosENUM
        MANUAL = 1
        FECHA_Y_NUMERO_MANUAL = 1
        COMPUTARIZADO_FISCAL = 2
        TALONARIO_PREIMPRESO_EN_IMPRESORA_FISCAL = 2
        COMPUTARIZADO_PREIMPRESO = 3
        TALONARIO_PREIMPRESO_EN_IMPRESORA_PREIMPRESA = 3
        TALONARIO_PREIMPRESO_EN_IMPRESORA_HOJA_LISA = 4
        ELECTRONICO_AFIP = 5
        NO_DEFINIDO = Short.MinValue
    End Enum

    ''' <summary>
    ''' Label formats 1 to 5, one name each. An unset value of 0 matches none of them.
    ''' </summary>
    Public Enum TiposFormatoImpresionEtiquetasENUM
        Etiquetas_30x58mm_4X1_Item_Venta_Sin_Codigo_0_Descuentos_6cm_Semimatriz = 1
        Etiquetas_58x40mm_3X1_Item_Venta_Sin_Codigo_0_Descuentos_8cm_Semimatriz = 2
        Etiquetas_58x60mm_2X1_Item_Venta_Sin_Codigo_0_Descuentos_12cm_Grande = 3
        Etiquetas_30x58mm_4X1_Item_Venta_Solo_0_Descuentos_6cm_Semimatriz = 4
        Columnas4 = 5
    End Enum

    ''' <summary>How electronic invoices are printed (the local setting FORMATO_IMPRESION_FACTURA_ELECTRONICA, 1 by default).</summary>
    Public Enum TiposFormatoImpresionFEENUM As Byte
        CRYSTAL_REPORT = 1
        PRINTER_ROLLO = 2
    End Enum

    ''' <summary>
    ''' Two naming sets over the same five numbers. The Crystal A4 names are 1 and 3;
    ''' CRYSTAL_VERTICAL_A4_HORIZONTAL is 3, the same as Crystal_ECONOMICO_A4_sin_membrete. The
    ''' printer-object A4 names are 2, and the 32-column roll is 4 with letterhead and 5 without.
    ''' </summary>
    Public Enum TiposFormatoImpresionFacturasX
        CRYSTAL_VERTICAL_A4 = 1
        CRYSTAL_VERTICAL_A4_HORIZONTAL = 3
        INTERMEC_PRINTER_OBJECT_ECO_VERTICAL_A4_TIQU_COMPLETO = 2
        INTERMEC_PRINTER_OBJECT_TIQUE_32_COLUMNAS = 4
        INTERMEC_PRINTER_OBJECT_TIQUE_32_COLUMNAS_SIN_MEMBRETE_COMERCIAL = 5
        Crystal_NORMAL_A4 = 1
        Crystal_ECONOMICO_A4_sin_membrete = 3
        PrinterObjetc_ECONOMICO_A4 = 2
        Punteo_ROLLO_ANCHO_con_membrete = 4
        Punteo_ROLLO_ANCHO_sin_membrete = 5
    End Enum

    ''' <summary>
    ''' Four IVA sales book layouts, 1 to 4, one name each.
    ''' </summary>
    Public Enum TiposFormatoLibroIVAEnum
        IvaVentasFormato1 = 1
        IvaVentasFormato2 = 2
        IvaVentasFormato3 = 3
        IvaVentasFormato4 = 4
    End Enum

    ''' <summary>
    ''' Several naming schemes share 1, 2 and 3, and 8 gathers five more names; only GRANDE_1 holds
    ''' 9. A stored 3 therefore reads as SIN_IMPRIMIR and as PRECIO_NETO_IMPORTE_TOTAL alike, and a
    ''' Select Case that lists both names reaches only the first of them.
    ''' </summary>
    Public Enum TiposImpresionTiqueItemVentaENUM
        Impresion_tique_5C = 8
        GRANDE_1 = 9
        TIQUE_NORMAL_CODIGO = 1
        CantidadTiempo = 8
        Descripcion_Precio_Unitario_Cantidad = 1
        Descripcion_TipoItem_InformacionComplementaria_Cantidad_CantidadxPrecioUnitario_PrecioUnitario = 2
        Descripcion_TipoItem_InformacionComplementari_Cantidad_1_ImporteTotal = 3
        IMPRESION_MANEJA_DECIMALES_CANTIDAD_PRECIO = 8
        DEFECTO = 1
        UNIDADES_LARGAS = 2
        PRECIO_NETO_IMPORTE_TOTAL = 3
        CODIGO_INTERNO_O_DE_BARRA = 1
        DESCRIPCION_AGREGADA_A_LA_DESCRIPCION_ITEM = 2
        SIN_IMPRIMIR = 3
        PorFechaPrecioCantidad = 1
        DescripcionesDivididas = 2
        CantidadesDivididas = 3
        Importe = 8
        DN = 8
    End Enum

    Public Enum TiposImpuestoDFiscalENUM
        NO_GRAVADO_NI_EXENTO = 1
    End Enum

    Public Enum TiposImpuestoFacturasVentasENUM
        NoGravado = 1
    End Enum

    Public Enum TiposImpuestosDeterminacionENUM
        TablaImpuestosVentas = 4
    End Enum

    ''' <summary>
    ''' The perception names share the tax's own number. 1 holds IVA and its perception, 2 the IIBB
    ''' names, 3 the municipal names, 4 the internal-tax names, 5 the other-tribute names, 6 the
    ''' national names and 10 the fixed internal tax. The retentions at 12 to 14 stand alone, as do
    ''' 8, 9, 11 and 15 to 21. 7 has no name.
    ''' </summary>
    Public Enum TiposImpuestosENUM
        IVA = 1
        OTROS = 5
        Percepcion_Impuesto_Interno_Fijo = 10
        AjusteDeRedondeoDeDecimalesParaCadaPrecio = 11
        IMPUESTOS_INTERNOS = 4
        OTRAS_PERCEPCIONES = 5
        ImpuestoInternos = 4
        INTERNO = 4
        PercepcionIva = 1
        ImpuestosInternos = 4
        OtrosImpuestosNacionales = 6
        RetencionIVA = 12
        RetencionIIBB = 13
        RetencionGanancias = 14
        IIBB = 2
        ''' <summary>
        ''' Equals IVA, so a row typed with this name cannot be told apart from an IVA row by its
        ''' value.
        ''' </summary>
        IMPUESTOS_PERCEP_RETEN = 1
        IMPUESTOS_PERCEP_IIBB = 2
        IMPUESTOS_MUNICIPALES = 3
        IMPUESTOS_OTROS = 5
        PercepcionIIBB = 2
        OtrosImpuestosMunicipales = 3
        OtrasPercepciones = 5
        OtrosTributos = 5
        PERCEPCION_IVA = 1
        PERCEPCION_IIBB = 2
        Percepcion_Nacionales = 6
        Percepcion_IIBB_CABA = 2
        Percepcion_PRO_RETI = 15
        Percepcion_OtroImpuesto = 5
        PERCEPCION_INGRESOS_BRUTOS = 2
        PERCEPCION_LOCAL = 2
        Percepcion_Impuesto_Interno_Porcentual = 4
        Percepcion_Impuesto_IVA = 1
        Percepcion_Municipales = 3
        Percepcion_Otros = 5
        OtrosTributosIVAValor = 5
        TASA_FORESTAL = 16
        IMPUESTO_A_NO_GRAVADO = 17
        IMPUESTO_A_EXENTO = 18
        IMPUESTO_A_PERCEPCION_IB = 19
        IMPUESTO_A_INTERES = 20
        MUNICIPAL = 3
        PERCEPCION_MUNICIPAL = 3
        INTERNOS_FIJOS = 10
        ICL = 8
        TH = 9
        PERCEPCION_ING_BRUTOS = 2
        IVA_NO_DEFINIDO = 1
        OTROS_TRIBUTOS = 5
        LUZ_ALUMBRADO_PUBLICO = 21
        INTERNOS = 4
        NACIONAL = 6
        OTRO_TRIBUTO = 5
        Percepcion_iibb_locaes = 2
        Impuestos_municipal = 3
    End Enum

    ''' <summary>
    ''' Posting slots 1 to 13, one name each, except OtrosTributos, which shares 12 with
    ''' OTROS_TRIBUTOS. The numbering does not follow TiposImpuestosENUM: PERCEPCION_IVA is 5 here
    ''' but 1 there.
    ''' </summary>
    Public Enum TiposImputacionContableComprasENUM
        IVA = 1
        PROVEEDORES = 2
        COMPRAS = 3
        IMPUESTOS_INTERNOS = 4
        PERCEPCION_IVA = 5
        PERCEPCION_NACIONAL = 6
        PERCEPCION_IIBB = 7
        PERCEPCION_MUNICIPAL = 8
        PAGO_A_CUENTA_IVA = 9
        GASTOS = 10
        IVA_NO_COMPUTABLE = 11
        OTROS_TRIBUTOS = 12
        OtrosTributos = 12
        OTROS_AJUSTES = 13
    End Enum

    ''' <summary>
    ''' PROVEEDORES and PAGO_A_CUENTA swap numbers between this enum and the receipts enum. Here 1
    ''' is on account and 2 is suppliers; there 1 is suppliers and 2 is on account. A value moved
    ''' between the two by cast changes meaning.
    ''' </summary>
    Public Enum TiposImputacionContableOrdenesPagoENUM
        PAGO_A_CUENTA = 1
        PROVEEDORES = 2
    End Enum

    Public Enum TiposImputacionContableRecibosENUM
        PROVEEDORES = 1
        PAGO_A_CUENTA = 2
        PAGOS_A_CUENTA_PENDIENTES_A_IMPUTAR = 3
        RECIBO_CON_IMPUTACION = 4
    End Enum

    Public Enum TiposImputacionContableValesCompraENUM
        VALES_COMPRA_EMITIDO = 1
    End Enum

    ''' <summary>
    ''' Fourteen posting slots, 1 to 14, one name each. IVA is 4 here, not 1 as in
    ''' TiposImpuestosENUM and the purchase posting enum.
    ''' </summary>
    Public Enum TiposImputacionContableVentasENUM
        CLIENTES = 1
        IMPUESTO_ICLYGN = 2
        TH = 3
        IVA = 4
        VENTAS = 5
        DESCUENTOS = 6
        PERCEPCION_IVA_NO_CATEGORIZADO = 7
        PER_RET_IVA_CATEGORIZADO = 8
        PERCEPCION_INGRESOS_BRUTOS = 9
        PERCEPCION_MUNICIPAL = 10
        IMPUESTOS_INTERNOS = 11
        TASA_FORESTAL = 12
        TIPOS_COMPROBANTES_VENTAS_A_B_C = 13
        MODIFICACION_SUCURSAL_DESTINO_REMITO = 14
    End Enum

    Public Enum TiposImputacionFacturaCompraENUM
        IMPUTACON_RECEPCION = 1
        SIN_IMPUTACION = 2
    End Enum

    Public Enum TiposInternosFacturaVentaENUM
        Fiscal = 1
    End Enum

    ''' <summary>
    ''' PRODUCTO is 2 here, while TipoItemVentaENUM.Producto is 1, which is the value _NORMAL holds
    ''' here.
    ''' </summary>
    Public Enum TiposItemsVentaENUM
        _NORMAL = 1
        PRODUCTO = 2
        PESABLE_1 = 3
    End Enum

    Public Enum TiposLiquidacionMateriaPrimaENUM
        _FACTURA_PROVEEDOR = 1
        NO_0 = 2
        PAGO_SIN_CUENTA = 3
        compra_directa_cuadrillero = 4
    End Enum

    Public Enum TiposLugarTituloFacturaENUM
        ROTULO_ANTES_CAMPO_EN_CUERPO = 1
        ROTULO_EN_CUERPO_CAMPO_EN_CUERPO = 2
    End Enum

    ''' <summary>
    ''' Many spellings share a number. 1 holds the cash-in-pesos names, 2 debit card, 3 credit card,
    ''' 4 third-party cheques and 5 own cheques. 6 holds every bank transfer, deposit, debit and
    ''' credit name, 24 several practised retentions and SUSS, 29 the cheques-in-portfolio names, 99
    ''' the other-values names, and 0 means unspecified. Choose a member by its number:
    ''' Cheques_de_terceros is 29, not 4, and RETENCION_PRACTICADA_SUSS is 51, not 24.
    ''' </summary>
    Public Enum TiposMedioPagoENUM
        Efectivo = 1
        CHEQUES_PROPIOS = 5
        VINCULACION_ARCHIVOS_IIBB_PRACTICADAS = 30
        VINCULACION_ARCHIVOS_IVA_VENTAS = 31
        VINCULACION_ARCHIVOS_GANANCIAS_PRACTICADAS = 32
        CHEQUES_PROPIOS_PAGOS = 5
        Partidas_bancarias = 6
        TRANSFERENCIA = 6
        DEBITO_BANCARIO = 6
        Tarjeta_de_Debito = 2
        Tarjeta_de_Credito = 3
        Otros_valores = 99
        Cheques_recibidos = 4
        Cheques_propios_pagaderos_ente_local = 5
        Retención_sufrida_IVA = 7
        Retención_sufrida_II_BB = 8
        Retención_practicada_GANANCIAS = 22
        Retención_practicada_OTROS_IMPUESTOS = 24
        Retención_sufrida_OTROS_IMPUESTOS = 10
        INT_VALE_D_COMPRA = 27
        _RetencionGanancias = 9
        CHEQUE_PROPIO = 5
        RETENCIONES_PRACTICADAS_IIBB = 21
        CHEQUES_PROPIOS_COBRADOS = 25
        CHEQUES_PROPIOS_ANULADOS = 26
        TarjetaDebito = 2
        TarjetaCredito = 3
        Cheque = 5
        CreditoBancario = 6
        ValeCompra = 27
        OtrosValores = 99
        Mercadopago = 33
        ''' <summary>
        ''' Shares 8 with Retención_sufrida_II_BB.
        ''' </summary>
        _Percepcion_IIBB = 8
        CREDITO_BANCARIO = 6
        INGRESO_CHEQUES_EN_CARTERA = 29
        CHEQUES_TERCEROS = 4
        CHEQUES_TERCEROS_PASADOS = 28
        TRANSFERENCIA_BANCARIA_TIEMPO_REAL = 6
        CHEQUES_PROPIOS_EN_CARTERA = 29
        _ChequeTerceros = 4
        _ChequePropio = 5
        _DebitoAutomatico = 34
        _TarjetaCredito = 3
        _TransferenciaBancaria = 6
        _DepositoBancario = 6
        _Retencion_Basada_En_Base_de_Datos = 35
        EFECTIVO_PESOS = 1
        RETENCIONES_PRACTICADAS_SUFRIDAS = 24
        CHEQUE_TERCEROS = 4
        CUENTA_CORRIENTE = 36
        DEPÓSITO_BANCARIO = 6
        RETENCIONES_PRACTICADAS_GANANCIAS_SIRE = 22
        RETCI_IMP_GANANCIAS_PRACTICADAS = 22
        RETCI_IMP_VARIOS = 24
        RETENCIONES_PRACTICADAS_IVA_SIRE = 20
        SUSS = 24
        Partida_Bancaria = 6
        Transferencia_Banco = 6
        Deposito_Banco = 6
        Retención_Practicada_IIBB = 21
        Retención_Practicada_Otros = 24
        Otras_Retenciones_Sufridas = 10
        Retención_Practicada_IVA = 20
        Retención_Practicada_Seguro_Social = 24
        DESCUENTO_DE_CHEQUES_EN_CARTERA = 29
        VALES_Y_BONOS = 37
        MUTUAL = 38
        CHEQUES_DIFERIDOS_TICKETS_O_TARJETAS = 39
        FONDO_FIJO_CAJA_CHICA = 40
        CUENTA_CORRIENTE_EN_DOLARES = 41
        TRANSFERENCIAS_BANCARIAS = 6
        CUENTA_CORRIENTE_EN_PESOS = 42
        CUENTA_CORRIENTE_EN_EUROS = 43
        CUENTA_CORRIENTE_EN_REALES = 44
        OPCIONES = 45
        OTROS = 99
        SIN_ESPECIFICAR = 0
        NOTA_CREDITO = 46
        NOTA_DEBITO = 47
        RETENCION_IVA = 7
        RETENCION_GANANCIAS = 9
        Cheques_de_terceros = 29
        ''' <summary>
        ''' Cash in dollars has its own value, 48, not 1, so a test for cash against Efectivo does
        ''' not include it.
        ''' </summary>
        EFECTIVO_DOLARES = 48
        EMPRESA_ACREEDORA = 49
        CHEQUE_TERCERO = 4
        MONEDA_LOCAL = 1
        TRANSFERENCIA_SALIENTE = 6
        DEPOSITO_EN_FEBAN = 6
        RETENCION_PRACTICADA_GANANCIAS = 22
        RETENCION_PRACTICADA_IIBB = 21
        RETENCION_PRACTICADA_IMPUESTOS_MUNICIPALES = 23
        RETENCION_PRACTICADA_OTRAS_RETENCIONES = 50
        RETENCION_PRACTICADA_IVA = 20
        RETENCION_PRACTICADA_SUSS = 51
    End Enum

    Public Enum TiposMediosPagoCuentas
        Efectivo = 1
    End Enum

    ''' <summary>
    ''' 1 holds every local-currency name, 2 dollars, 0 Ninguno and SIN_ESPECIFICAR (also the
    ''' default), and 99 all local currencies.
    ''' </summary>
    Public Enum TiposMonedaENUM
        PESOS = 1
        MONEDA_LOCAL_TODAS = 99
        DOLARES = 2
        MonedaLocal = 1
        PESOS_ARGENTINOS = 1
        Ninguno = 0
        MONEDA_LOCAL = 1
        _PesosArgentinos = 1
        ARGENTINA_PESOS = 1
        SIN_ESPECIFICAR = 0
        PesoArgentino = 1
    End Enum

    Public Enum TiposMovimientosAsientosCostosConceptosENUM
        Preasiento = 1
        CargoLocal = 2
        Factura_compras = 3
        Remito_consumo_producto = 4
        ''' <summary>Cost of goods sold, from the lines of the sales invoices of a point of sale and month.</summary>
        Factura_ventas = 5
    End Enum

    Public Enum TiposMovimientosAsientosCostosDestinosENUM
        Manuales = 1
        ''' <summary>Distributed from the purchase invoice that brought the cost (REGISTRO_MOVIMIENTO = COMPRAS_FACTURAS.REGISTRO).</summary>
        Factura_compras = 2
        ''' <summary>Distributed from a consumption delivery note (NUMERO_LOCAL_MOVIMIENTO / REGISTRO_MOVIMIENTO = the VENTAS_REMITOS key).</summary>
        Remito_venta = 3
    End Enum

    ''' <summary>
    ''' Each member copies a number from TiposMovimientosTesoreriaENUM, so the two enums stay
    ''' aligned when that one changes.
    ''' </summary>
    Public Enum TiposMovimientosCuentasTesoreriaENUM
        ''' <summary>
        ''' 1 from Ventas.
        ''' </summary>
        VENTAS = TiposMovimientosTesoreriaENUM.Ventas
        ''' <summary>
        ''' 4 from ORDENES_PAGO.
        ''' </summary>
        ORDENES_PAGO = TiposMovimientosTesoreriaENUM.ORDENES_PAGO
        ''' <summary>
        ''' 2 from RECIBOS.
        ''' </summary>
        RECIBOS = TiposMovimientosTesoreriaENUM.RECIBOS
        ''' <summary>
        ''' 8 from INGRESO_EGRESO_CAJA.
        ''' </summary>
        TRANSACCIONES_TESORERIA = TiposMovimientosTesoreriaENUM.INGRESO_EGRESO_CAJA
    End Enum

    Public Enum TiposMovimientosStockENUM
        STOCK_INICIAL = 2
    End Enum

    ''' <summary>
    ''' 1 gathers every sales and sales-invoice name, 2 the receipt and collection names, and 4 the
    ''' payment-order names. 5 to 13 have one name each, and 3 has none. ORDENES_PAGO_EN_TESORERIA,
    ''' at 6, is not the payment-order value 4.
    ''' </summary>
    Public Enum TiposMovimientosTesoreriaENUM
        ORDENES_PAGO = 4
        RECIBOS = 2
        Ventas = 1
        FacturasVenta = 1
        Traspaso_cheque = 7
        ORDENES_PAGO_EN_TESORERIA = 6
        INGRESO_VALORES = 5
        Venta_facturas = 1
        RECIBO = 2
        VENTAS_FACTURAS = 1
        VentasFacturas = 1
        Venta = 1
        MOVIMIENTO_FACTURA_VENTAS = 1
        FacturaVenta = 1
        FACTURA_VENTA = 1
        ORDENES_DE_PAGO = 4
        Factura = 1
        Pago_a_proveedor = 4
        Recibo_venta = 2
        INGRESO_EGRESO_CAJA = 8
        CobranzaCliente = 2
        Compensacion__Orden_Pago = 9
        NOTAS_PERCIBIDO = 10
        TABLA_COLA_FACTURAS = 11
        COBRANZA = 2
        IVG = 12
        _ImporteCobroOrdenPago = 13
        Pagos = 4
        VentasContado = 1
        OrdenPago = 4
        FacturasVentas = 1
        ORDEN_PAGO = 4
    End Enum

    ''' <summary>
    ''' ASIENTOS_STOCK.TIPO_MOVIMIENTO: the document that moved the stock. 1 a sales invoice and 3 a
    ''' delivery note (the codes VERSION0100 reads the seller by), 6 a point-of-sale ticket (also in
    ''' VENTAS_FACTURAS); a stock transaction is TiposMovimientosStockENUM.STOCK_INICIAL (2).
    ''' </summary>
    Public Enum TiposMovimientoStockENUM
        VENTAS_REMITO = 3
        TICKET_BASCULA_DESCARGA = 8
        TIPO_VENTAS_FACTURAS = 1
        TIPO_COMPRAS_FACTURAS = 4
        TIPO_COMPRAS_RECEPCION = 5
        TICKET_BASCULA = 7
    End Enum

    Public Enum TiposOperacionFiscalENUM
        NINGUNO = 0
    End Enum

    Public Enum TiposOperadorINYM
        MOLINERO_FRACCIONADOR = 1
    End Enum

    Public Enum TiposPercepcionImpuestosENUM
        FACTURA_DE_CREDITO = 5
    End Enum

    Public Enum TiposPersonaEnum
        Juridica = 1
    End Enum

    Public Enum TiposPorcentajeIvaAFIPENUM
        NINGUNO = 0
    End Enum

    ''' <summary>
    ''' These are rate codes, not rates. IVA_21 is 2, IVA_10_5 1, IVA_27 3, IVA_5 4, exempt 5, not
    ''' taxed 6, and the zero-rate names 0. Multiplying a base by a member's value never gives the
    ''' tax: a base of 100 with IVA_21 gives 200, not 21. The remaining names have their own codes
    ''' up to 33, and 28 has no name.
    ''' </summary>
    Public Enum TiposPorcentajeIvaENUM
        RNI_EXIMIDO_0_PORCIENTO = 7
        Exento = 5
        PorcentajeIVA0 = 0
        Indeterminado = 11
        NoGravado = 6
        IVA_21 = 2
        IVA_27 = 3
        IVA_EXENTO = 5
        IVA_NO_GRAVADO = 6
        NO_GRAVADO = 6
        Iva27 = 3
        Iva21 = 2
        Cero = 0
        GENERAL = 2
        REDUCIDO = 12
        SUPERREDUCIDO = 13
        SUPERREDUCIDO_ESPECIAL_5 = 4
        No_Gravado_o_No_Alcanzado_Art_7_Sec5_RG_9240 = 6
        Entre_0_y_27 = 14
        IVA_105 = 1
        EXENTA = 5
        GRAVADA_21 = 2
        GRAVADA_10_5 = 1
        GRAVADA_27 = 3
        GRAVADA_5 = 4
        Iva10 = 1
        VEINTIUNO = 2
        DIEZ_Y_MEDIO = 1
        VEINTISIETE = 3
        Diez = 1
        IND = 15
        DiezCinco = 1
        ClasificablePorcentaje = 16
        IVA_10_5 = 1
        Iva_025 = 17
        Iva_05 = 18
        Tasa_21 = 2
        SIN_IVA_0 = 0
        Monotributo = 19
        Iva5 = 4
        Iva10_5 = 1
        p_0000 = 0
        NoExiste = 20
        SUPERREDUCIDO_ESPECIAL_05 = 21
        IVA_0 = 0
        PORC_IVA_10_5 = 1
        PORC_IVA_21 = 2
        PORC_IVA_27 = 3
        PORC_IVA_5 = 4
        PORC_IVA_EXENTO = 5
        PORC_IVA_NO_GRAVADO = 6
        Grabado10 = 1
        Grabado21 = 2
        Grabado271 = 3
        ALIC4 = 22
        IVA_GRABADO_21 = 2
        IVA_GRABADO_17 = 10
        IVA_GRABADO_10_5 = 1
        IVA_GRABADO_27 = 3
        IVA_5 = 4
        IVA_2_5 = 8
        Excento = 5
        TASA_CERO_0 = 0
        TASA_DOSYMEDIO_2_5 = 8
        TASA_CINCO_5 = 4
        TASA_DIEZYMEDIO_10_5 = 1
        TASA_VEINTIUNO_21 = 2
        TASA_VEINTISIETE_27 = 3
        PORCENTAJE_IVA_21 = 2
        PORCENTAJE_IVA_10 = 1
        PORCENTAJE_IVA_27 = 3
        PORCENTAJE_IVA_5_MONOTRIBUTISTAS = 4
        PORCENTAJE_IVA_0_EXENTO = 5
        PORCENTAJE_IVA_0_NO_GRAVADO = 6
        PORCENTAJE_IVA_NINGUNO = 23
        PARCIALMENTE_EXENTO = 5
        NO_ALCANZADO = 9
        _27 = 3
        _21 = 2
        _10_5 = 1
        _5 = 4
        _0_EXENTO = 5
        _NO_GRAVADO = 6
        _NO_CATEGORIZADO = 24
        DIEZ_PUNTO_CINCO = 1
        CINCO = 4
        Iva0 = 0
        PERCEPCION = 25
        SIN_INFORMAR = 26
        _COMPROBANTE_INTERNO = 27
        NO_GRAVADA = 6
        IVA105 = 1
        IVA025 = 17
        IVA05 = 18
        IVA_10 = 1
        SIN_IVA = 0
        ''' <summary>
        ''' Poseido0 equals 3, the value of IVA_27, and Poseido2 equals 2, the value of IVA_21.
        ''' </summary>
        Poseido0 = 3
        Poseido2 = 2
        Poseido5 = 4
        Poseido10_5 = 1
        Consumidor_final = 23
        IvaInscriptoGravado = 29
        IvaInscriptoGravadoRG4692 = 30
        IvaInscriptoGravadoRG244719 = 31
        IvaInscriptoGravadoRG2021 = 2
        IvaInscriptoExento = 5
        IvaInscriptoNoGravado = 6
        NoCorresponde = 32
        Tasa_Inscripto_21 = 2
        Tasa_Inscripto_27 = 3
        Tasa_Inscripto_105 = 1
        Tasa_Inscripto_0 = 0
        Tasa_Inscripto_Exento = 5
        Tasa_Inscripto_No_gravado = 6
        No_discrimina = 33
    End Enum

    ''' <summary>
    ''' TASA_0 is 0, the same number as IVA_0 and the other zero names of TiposPorcentajeIvaENUM.
    ''' </summary>
    Public Enum TiposPorcentajesIVAENUM
        TASA_0 = 0
    End Enum

    ''' <summary>
    ''' Eleven modes, 1 to 11. PrecioNeto shares 8 with PRECIO_NETO and PrecioFinal shares 7 with
    ''' PRECIO_FINAL, while NETO (4) and FINAL (5) are separate values.
    ''' </summary>
    Public Enum TiposPrecioManualVentaENUM
        SIMPLE = 1
        SIN_IVA = 2
        CON_AUTOCOMPLETADO = 3
        NETO = 4
        FINAL = 5
        NO_MANEJA = 6
        PRECIO_FINAL = 7
        PRECIO_NETO = 8
        SI_CON_IMPUESTOS = 9
        SI_SIN_IMPUESTOS = 10
        PrecioNeto = 8
        PrecioFinal = 7
        PrecioPrincipMasFinal = 11
    End Enum

    Public Enum TiposProcedenciaTiqueBasculaENUM
        ALMACEN = 1
    End Enum

    Public Enum TiposRegimen
        Sufrido = 1
    End Enum

    ''' <summary>
    ''' RG_2904_V2 shares 6 with Automatica_Online, and RG_4668 shares 7 with Automatica_Offline.
    ''' FACTURA_ELECTRONICA (1) and FE (2) are different values, and 4 and 5 have no name.
    ''' </summary>
    Public Enum TiposRegimenFacturacionENUM
        FACTURA_ELECTRONICA = 1
        NO_DEFINIDO = 0
        FE = 2
        GENERAL = 3
        Automatica_Online = 6
        Automatica_Offline = 7
        RG_2904_V2 = 6
        RG_4668 = 7
        REGIMEN_NORMAL = 8
        REGIMEN_FACTURACION_COM_A = 9
        REGIMEN_FACTURACION_NO_FISCAL = 10
        Controladora_fiscal_HASAR_SMH_PR_10_TEF = 11
        Preimpreso = 12
        Fiscal = 13
        DNF = 14
    End Enum

    Public Enum TiposRegimenIngresosBrutosENUM
        IngresosBrutosMisiones = 1
        IngresosBrutosConvenioMultilateral = 2
    End Enum

    ''' <summary>
    ''' Six kinds of delivery note, 1 to 6, one name each. 0, the default, is none of them.
    ''' </summary>
    Public Enum TiposRemitoVentaENUM
        R_remito_trazabilidad = 1
        R = 2
        NoValorizado = 3
        REMITO_MERCADERIA_CUENTA_ORDEN_DE_TERCEROS = 4
        X = 5
        REMITO_CLASICO = 6
    End Enum

    ''' <summary>
    ''' IIBB 1, IVA 2, GANANCIAS 3. TiposImpuestosENUM gives the same taxes other numbers (IVA 1,
    ''' IIBB 2, RetencionGanancias 14), so a cast between the two enums does not keep the meaning.
    ''' </summary>
    Public Enum TiposRetencionOrdenesPagoENUM
        IIBB = 1
        IVA = 2
        GANANCIAS = 3
    End Enum

    Public Enum TiposSignoComprobanteENUM
        POSITIVO = 1
    End Enum

    ''' <summary>
    ''' Four page sizes, 1 to 4, one name each. Media_hoja_A4_horizontal and FORMATO_MEDIA_HOJA_A4
    ''' are different values.
    ''' </summary>
    Public Enum TiposTamanoRemitosHojaLisaENUM
        Hoja_A4_completa = 1
        Media_hoja_A4_horizontal = 2
        FORMATO_MEDIA_HOJA_A4 = 3
        FORMATO_HOJA_COMPLETA_HABITUAL = 4
    End Enum

    Public Enum TiposTipoActualizacionPrecioVenta
        ACTUALIZACION_MANUAL = 1
    End Enum

    Public Enum TiposTipoAltaPrecioVenta
        MANUAL = 1
    End Enum

    Public Enum TiposTipoConceptoItemComprasENUM
        PRODUCTOS = 1
    End Enum

    Public Enum TiposTipoDatoCodigoPesablesENUM
        IMPORTE_TOTAL_DE_VENTA_YA_CONTIENE_LOS_IVAS = 1
    End Enum

    Public Enum TiposTipoDestinatarioRemitos
        CLIENTE = 1
    End Enum

    ''' <summary>
    ''' TIPO_DETERMINACION of a tax row (VENTAS_FACTURAS_IMPUESTOS and its twins): 1 the calculated
    ''' row of internal taxes (a fixed amount), 2 a perception as a percentage of a taxable base,
    ''' 4 a tax of TABLA_IMPUESTOS_VENTAS (by its CODIGO), 5 a row copied from the credited invoice.
    ''' </summary>
    Public Enum TiposTipoDeterminacionImpuestosENUM
        IMPORTE_FIJO = 1
        PORCENTAJE_SOBRE_BASE_IMPONIBLE = 2
    End Enum

    Public Enum TiposTipoDocumentoClientesENUM
        SIN_IDENTIFICAR = 99
    End Enum

    Public Enum TiposTipoImputacionENUM
        OrdenCompra = 1
    End Enum

    Public Enum TiposTipoInternoENUM
        Factura = 1
    End Enum

    ''' <summary>The tax authority's tribute codes, as TIPOS_IMPUESTO.TIPO_TRIBUTO_AFIP sends them (4 internal taxes, 6 and 7 IVA and IIBB perceptions, 99 others ...).</summary>
    Public Enum TiposTributoAfipENUM
        IMPUESTOS_NACIONALES = 1
        IMPUESTOS_PROVINCIALES = 2
        IMPUESTOS_MUNICIPALES = 3
        IMPUESTOS_INTERNOS = 4
        INGRESOS_BRUTOS = 5
        PERCEPCION_IVA = 6
        PERCEPCION_IIBB = 7
        PERCEPCION_MUNICIPALES = 8
        OTRAS_PERCEPCIONES = 9
        RETENCIONES_IVA = 10
        RETENCIONES_GANANCIAS = 11
        RETENCIONES_SUSS = 12
        PERCEPCION_IVA_NO_CATEGORIZADO = 13
        OTROS = 99
    End Enum

    ''' <summary>
    ''' 1 holds the three names that validate with the service. 0 holds five names, among them
    ''' NO_VALIDAR and ConsultarSiempre, so a stored 0 does not say whether to skip validation or to
    ''' ask. An unset field is 0 too.
    ''' </summary>
    Public Enum TiposValidacionDOCUMENTOS_AFIP
        VALIDAR_AFIP = 1
        AFIP = 1
        CONSULTANDO_A_LA_AFIP = 1
        PEDIR_AL_OPERADOR_EN_EL_MOMENTO_DE_VALIDAR = 0
        NO_DETERMINADO = 0
        NO_VALIDAR = 0
        ConsultarSiempre = 0
        CONSULTAR = 0
    End Enum

    ''' <summary>
    ''' NINGUNO and No_definido are both 0, the default of an unassigned variable.
    ''' </summary>
    Public Enum TiposWebServicesEnum
        NINGUNO = 0
        No_definido = 0
    End Enum

    Public Enum TIPO_AGRUPACION_INTERNA
        only_VENTA = 1
    End Enum

    ''' <summary>Internal (1001) vouchers not yet assigned a fiscal type.</summary>
    Public Const TIPO_COMPROBANTE_1001_SIN_DETERMINAR As Short = 1001

    ''' <summary>Module key that opens the tax-code functions in frmBuscar.</summary>
    Public Const CONST_FUNCIONES_IMPUESTOS As String = "FUNCIONES_IMPUESTOS"

End Module
