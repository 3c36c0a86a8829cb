''' <summary>
''' Options of the point-of-sale touch menu (frmPV_Movimientos_punto_venta_menu). The value of each
''' option is the position of its item in the menu's list, which the menu casts to this type.
''' </summary>
Public Module mPV_Movimientos_puntos_venta_menu
    Public Enum PV_TiposOpcionMenuENUM
        Cancelar = -1
        TipoComprobante = 0
        DatosCliente = 1
        PorcentajeDescuento = 2
        PorcentajeRecargo = 3
        ListaPrecios = 4
        BuscarItemVenta = 5
        PorcentajeBonificacion = 6
        Cantidad = 7
        Precio = 8
        CerrarComprobanteContado = 9
        CerrarComprobanteCtaCte = 10
        ImprimirComprobante = 11
        MailComprobante = 12
        CancelarComprobante = 13
        ConsolaPrecios = 14
        ImprimirFiscal = 15
    End Enum
End Module
