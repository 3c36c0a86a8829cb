Public Module TIPOS

    ''' <summary>
    ''' Values diverge from the company enum after Exento: ExentoExportacion is 6 here but 5 there,
    ''' so casting between the two by number changes the condition.
    ''' </summary>
    Public Enum TiposIFCondicionIVAClientesENUM As Byte

        ResponsableInscripto = 1
        Monotributo = 2
        Exento = 3
        NoResponsable = 4
        ConsumidorFinal = 5
        ExentoExportacion = 6
        ClienteDelExterior = 7
        PequeñoContribuyenteEventual = 8
        PequeñoContribuyenteEventualSocial = 9
        MonotributoSocial = 10
        IvaLiberadoLey19640 = 11
        SujetoNoCategorizado = 12
        ResponsableNoInscripto = 13

    End Enum

    Public Enum TiposIFCondicionIvaEmpresasEnum As Byte
        Inscripto = 1
        Monotributo = 2
        Exento = 3
        NoAlcanzado = 4
        ExentoExportacion = 5
        PequenioEventual = 6
        PequenioEventualSocial = 7
        MonotributoSocial = 8
        IvaLiberadoLey19640 = 9
        ResponsableNoInscripto = 10
        NoResponsable = 11
    End Enum

    ''' <summary>
    ''' Codes skip 11 to 33, then continue with 34, 35 and 99; validate against defined members, not
    ''' a 1-to-n range.
    ''' </summary>
    Public Enum TiposIFDocumentoEnum As Int16
        CUIT = 1 'Codigo Único de Identificación Tributaria
        CUIL = 2 'Código Unico de Identificación Laboral
        DNI = 3
        LE = 4 'Libreta de enrolamiento
        LC = 5 'Libreta cìvica
        CI_EXTRANJERA = 6 'cèdula de identidad expedida por autoridad competente extranjera
        CI_POLICIA_FEDERAL = 7 'cèdula de identidad expedida por autoridad competente de la Policìa Federal
        PASAPORTE = 8
        CERTIFICADO_DE_MIGRACION = 9
        CDI = 10 'Código de identificación
        EN_TRAMITE = 34 'de acuerdo a lo dispuesto por la RG3771
        ACTA_NACIMIENTO = 35 'apllicable si se hace RG 3766
        SIN_IDENTIFICAR = 99 'Sin identificar/Venta global diaria
    End Enum

End Module
