' Describes a fiscal document (its buyer, document type, addresses and copy count) and defines the
' command set used to drive a fiscal printer. Callers load the buyer data either through the
' properties or all at once through DatosComprobante. Both paths write the same public fields, and
' LetraComprobante later reads the stored document type. Almost every command and response member
' is Overridable and returns a fixed default: False, True, 0, Int32.MinValue, an empty string or a
' type default. Any real printer behaviour therefore has to come from a derived class that
' overrides these members.
Imports Fenix_Datos_GT.mTiposGeneral

Public Class ClassFiscal

#Region "Declaraciones"
   ''' <summary>
   ''' Holds the document type that LetraComprobante maps to a letter. It is public, so it can be
   ''' set directly, through tipo_comprobante, or through DatosComprobante.
   ''' </summary>
   Public _tipo_comprobante As TiposComprobanteENUM

   Public _nombre As String
   ''' <summary>
   ''' Kept as a raw Int16 code. This class neither validates nor interprets it, and simply passes
   ''' it through.
   ''' </summary>
   Public _tipo_documento As Int16
   Public _numero_documento As String
   ''' <summary>
   ''' Backs the condicion_iva property, whose name differs from this field's name.
   ''' </summary>
   Public _condicion_iva_comprador As Int16
   Public _direccion1 As String
   Public _direccion2 As String
   Public _direccion3 As String
   ''' <summary>
   ''' Backs the copias property. DatosComprobante does not touch it, so a copy count stays in place
   ''' from one document to the next until it is set again.
   ''' </summary>
   Public _copias As Integer
   ''' <summary>
   ''' Has no property wrapper. It can be read or written only through this public field.
   ''' </summary>
   Public _paginas As Integer

#End Region

   ''' <summary>
   ''' Each property below simply gets or sets its public backing field, so writing the field
   ''' directly has the same effect as using the property.
   ''' </summary>
   Property tipo_comprobante() As TiposComprobanteENUM
      Get
         Return _tipo_comprobante
      End Get
      Set(ByVal value As TiposComprobanteENUM)
         _tipo_comprobante = value
      End Set
   End Property
   Property Nombre() As String
      Get
         Return _nombre
      End Get
      Set(ByVal value As String)
         _nombre = value
      End Set
   End Property
   Property tipo_documento() As Int16
      Get
         Return _tipo_documento
      End Get
      Set(ByVal value As Int16)
         _tipo_documento = value
      End Set
   End Property
   ''' <summary>
   ''' Overridable, so a derived class can change how the number is stored. DatosComprobante assigns
   ''' _numero_documento directly, however, and so bypasses any overridden setter.
   ''' </summary>
   Overridable Property numero_documento() As String
      Get
         Return _numero_documento
      End Get
      Set(ByVal value As String)
         _numero_documento = value
      End Set
   End Property
   Property condicion_iva() As Int16
      Get
         Return _condicion_iva_comprador
      End Get
      Set(ByVal value As Int16)
         _condicion_iva_comprador = value
      End Set
   End Property
   Property direccion1() As String
      Get
         Return _direccion1
      End Get
      Set(ByVal value As String)
         _direccion1 = value
      End Set
   End Property
   Property direccion2() As String
      Get
         Return _direccion2
      End Get
      Set(ByVal value As String)
         _direccion2 = value
      End Set
   End Property
   Property direccion3() As String
      Get
         Return _direccion3
      End Get
      Set(ByVal value As String)
         _direccion3 = value
      End Set
   End Property

   ''' <summary>
   ''' The base returns 0 as the point-of-sale number.
   ''' </summary>
   Overridable Function NumeroPuntoDeVenta() As Integer
      Return 0
   End Function

   ''' <summary>
   ''' Overridable, unlike most of the buyer properties. A derived class may change how copies are
   ''' stored or limited.
   ''' </summary>
   Overridable Property copias() As Integer
      Get
         Return _copias
      End Get
      Set(ByVal value As Integer)
         _copias = value
      End Set
   End Property

   ''' <summary>
   ''' The base reports False, meaning that no command has succeeded.
   ''' </summary>
   Overridable Function comando_ok() As Boolean
      Return False
   End Function

   ''' <summary>
   ''' Maps the stored document type to its letter: A, B or C. Invoices, credit notes, debit notes,
   ''' bonus variants and tickets with the same suffix share the same letter. For example,
   ''' NotaCreditoB and TiqueB_NC both give "B", and FacturasBonificacionTiqueC gives "C".
   ''' </summary>
   Function LetraComprobante() As String
      Dim letra As String = ""
      ' There is no Case Else. Any type not listed below, including a type that was never set,
      ' leaves letra as the empty string.
      Select Case _tipo_comprobante

         Case TiposComprobanteENUM.FacturasA
            letra = "A"
         Case TiposComprobanteENUM.FacturasB
            letra = "B"
         Case TiposComprobanteENUM.FacturasC
            letra = "C"
         Case TiposComprobanteENUM.NotaCreditoA
            letra = "A"
         Case TiposComprobanteENUM.NotaCreditoB
            letra = "B"
         Case TiposComprobanteENUM.NotaCreditoC
            letra = "C"
         Case TiposComprobanteENUM.NotaDebitoA
            letra = "A"
         Case TiposComprobanteENUM.NotaDebitoB
            letra = "B"
         Case TiposComprobanteENUM.NotaDebitoC
            letra = "C"
         ' ReciboC is the only receipt type mapped here, and it gives "C".
         Case TiposComprobanteENUM.ReciboC
            letra = "C"

         ' The bonus cases cover A and B for invoices, credit notes and debit notes. For ticket
         ' bonuses they also cover C.
         Case TiposComprobanteENUM.FacturasBonificacionA
            letra = "A"
         Case TiposComprobanteENUM.FacturasBonificacionB
            letra = "B"
         Case TiposComprobanteENUM.FacturasBonificacionTiqueA
            letra = "A"
         Case TiposComprobanteENUM.FacturasBonificacionTiqueB
            letra = "B"
         Case TiposComprobanteENUM.FacturasBonificacionTiqueC
            letra = "C"
         Case TiposComprobanteENUM.NotaCreditoBonificacionA
            letra = "A"
         Case TiposComprobanteENUM.NotaCreditoBonificacionB
            letra = "B"
         Case TiposComprobanteENUM.NotaDebitoBonificacionA
            letra = "A"
         Case TiposComprobanteENUM.NotaDebitoBonificacionB
            letra = "B"

         ' Plain ticket types map by their suffix letter, just like invoices.
         Case TiposComprobanteENUM.TiqueA
            letra = "A"
         Case TiposComprobanteENUM.TiqueB
            letra = "B"
         Case TiposComprobanteENUM.TiqueC
            letra = "C"

         ' Ticket credit notes (the _NC suffix) follow the same letter rule as the other ticket
         ' types.
         Case TiposComprobanteENUM.TiqueA_NC
            letra = "A"
         Case TiposComprobanteENUM.TiqueB_NC
            letra = "B"
         Case TiposComprobanteENUM.TiqueC_NC
            letra = "C"

      End Select

      Return letra
   End Function

   ''' <summary>
   ''' These printer length limits and the fiscalised flag are Friend fields, so only code in the
   ''' same assembly can set them. Until then they keep their defaults of 0 and False.
   ''' </summary>
   Friend parametro_longitud_medio_pago As Int16
   Friend parametro_longitud_domicilio As Int16
   Friend parametro_longitud_encabezado As Int16
   Friend parametro_longitud_pie As Int16
   Friend parametro_fiscalizada As Boolean

   ''' <summary>
   ''' The base sends nothing. DescripcionEstado below returns an empty string for the same reason.
   ''' </summary>
   Overridable Sub EnviarSolicitudDeEstado()
   End Sub
   Overridable Function DescripcionEstado() As String
      Return ""
   End Function
   ''' <summary>
   ''' Comenzar and Finalizar do nothing in the base class. They are hooks for a derived class to
   ''' wrap a session.
   ''' </summary>
   Overridable Sub Comenzar()

   End Sub
   Overridable Sub Finalizar()

   End Sub
   ''' <summary>
   ''' Overwrites all eight buyer and type fields in a single call, so LetraComprobante reflects the
   ''' new type immediately afterwards. _copias and _paginas are left untouched. Because the fields
   ''' are assigned directly, overridden property setters such as numero_documento are not run.
   ''' </summary>
   Overridable Sub DatosComprobante(ByVal Nombre As String, _
                                   ByVal tipo_documento As Int16, _
                                   ByVal numero_documento As String, _
                                   ByVal condicion_iva As Int16, _
                                   ByVal direccion1 As String, _
                                   ByVal direccion2 As String, _
                                   ByVal direccion3 As String, _
                                   ByVal tipo_comprobante As TiposComprobanteENUM)
      _nombre = Nombre
      _tipo_documento = tipo_documento
      _numero_documento = numero_documento
      _condicion_iva_comprador = condicion_iva
      _direccion1 = direccion1
      _direccion2 = direccion2
      _direccion3 = direccion3
      _tipo_comprobante = tipo_comprobante
   End Sub

#Region "Comandos"

   ''' <summary>
   ''' In this region each Boolean command returns False by default, which a caller testing the
   ''' result sees as a failed command. A few members return True instead; those are noted where
   ''' they appear.
   ''' </summary>
   Overridable Function EnviarAbrirTique() As Boolean
      Return False
   End Function
   Overridable Sub EnviarObtenerFecha()

   End Sub
   ''' <summary>
   ''' The base ignores both remito references and the invoice reference, and returns False.
   ''' </summary>
   Overridable Function EnviarAbrirComprobanteFiscal(ByVal Remito1 As String, _
                                                    ByVal Remito2 As String, _
                                                    ByVal Factura As String) As Boolean
      Return False
   End Function
   ''' <summary>
   ''' Opening a credit-note DNFH fails by default, while closing one, in
   ''' EnviarCerrarDNFHNotaCredito, succeeds by default.
   ''' </summary>
   Overridable Function EnviarAbrirDNFHNotaCredito(ByVal documento_referencia As String) As Boolean
      Return False
   End Function
   Overridable Function EnviarAbrirDNF() As Boolean
      Return False
   End Function
   Overridable Function EnviarTextoNoFiscal(ByVal Texto As String) As Boolean
      Return False
   End Function
   Overridable Function EnviarCerrarDNF() As Boolean
      Return False
   End Function
   ''' <summary>
   ''' Returns True by default, unlike the matching open call above.
   ''' </summary>
   Overridable Function EnviarCerrarDNFHNotaCredito() As Boolean
      Return True
   End Function
   Overridable Sub EnviarCancelarDNFH()

   End Sub
   ''' <summary>
   ''' The read, write and delete calls for the fixed-data slots below are all no-ops in the base.
   ''' They keep nothing, so EnviarLeerDatosFijo cannot return what EnviarPonerDatosFijo stored.
   ''' </summary>
   Overridable Sub EnviarLeerDatosFijo(ByVal numero As Int32)

   End Sub
   Overridable Sub EnviarPonerDatosFijo(ByVal numero As Int32,
                                        ByVal texto As String)

   End Sub
   Overridable Sub EnviarBorrarDatosfijos(ByVal numero As Int32)

   End Sub
   Overridable Function EnviarImprimirDescripcionComplementaria(ByVal descripcion As String) As Boolean
      Return False
   End Function
   ''' <summary>
   ''' The three extra lines are optional and default to empty strings. A caller can pass just the
   ''' item data.
   ''' </summary>
   Overridable Function EnviarImprimirRenglonFactura(ByVal descripcion As String, _
                                                    ByVal cantidad As Decimal, _
                                                    ByVal precio As Decimal, _
                                                    ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM, _
                                                    ByVal porcentaje_iva As Decimal, _
                                                    ByVal porcentaje_impuesto_interno As Decimal, _
                                                    ByVal impuesto_interno As Decimal, _
                                                    ByVal codigo_producto As String, _
                                                    Optional ByVal lineaExtra1 As String = "", _
                                                    Optional ByVal lineaExtra2 As String = "", _
                                                    Optional ByVal lineaExtra3 As String = "") As Boolean
      Return False
   End Function
   ''' <summary>
   ''' Has the same signature as EnviarImprimirRenglonFactura, with the ticket variant split out so
   ''' that a derived class can format each document kind separately.
   ''' </summary>
   Overridable Function EnviarImprimirRenglonTique(ByVal descripcion As String, _
                                                   ByVal cantidad As Decimal, _
                                                   ByVal precio As Decimal, _
                                                   ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM, _
                                                   ByVal porcentaje_iva As Decimal, _
                                                   ByVal porcentaje_impuesto_interno As Decimal,
                                                   ByVal impuesto_interno As Decimal, _
                                                   ByVal codigo_producto As String,
                                                   Optional ByVal linea_extra1 As String = "",
                                                   Optional ByVal linea_extra2 As String = "",
                                                   Optional ByVal linea_extra3 As String = "") As Boolean
      Return False
   End Function
   ''' <summary>
   ''' Item returns take no extra lines. Apart from that, they carry the same item data as the sale
   ''' lines.
   ''' </summary>
   Overridable Function EnviarImprimirDevolucionItemFactura(ByVal descripcion As String, _
                                                            ByVal cantidad As Decimal, _
                                                            ByVal precio As Decimal, _
                                                            ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM, _
                                                            ByVal porcentaje_iva As Decimal, _
                                                            ByVal porcentaje_impuesto_interno As Decimal, _
                                                            ByVal impuesto_interno As Decimal, _
                                                            ByVal codigo_producto As String) As Boolean
      Return False
   End Function
   Overridable Function EnviarImprimirDevolucionItemTique(ByVal descripcion As String, _
                                                            ByVal cantidad As Decimal, _
                                                            ByVal precio As Decimal, _
                                                            ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM, _
                                                            ByVal porcentaje_iva As Decimal, _
                                                            ByVal porcentaje_impuesto_interno As Decimal, _
                                                            ByVal impuesto_interno As Decimal, _
                                                            ByVal codigo_producto As String) As Boolean
      Return False
   End Function
   ''' <summary>
   ''' Bonus lines take no impuesto_interno amount, only its percentage. This differs from the sale
   ''' and return lines.
   ''' </summary>
   Overridable Function EnviarImprimirBonificacionItemTique(ByVal descripcion As String, _
                                                           ByVal cantidad As Decimal, _
                                                           ByVal precio As Decimal, _
                                                           ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM, _
                                                           ByVal porcentaje_iva As Decimal, _
                                                           ByVal porcentaje_impuesto_interno As Decimal,
                                                           ByVal codigo_producto As String) As Boolean
      Return False
   End Function
   Overridable Function EnviarImprimirBonificacionItemFactura(ByVal descripcion As String, _
                                                          ByVal cantidad As Decimal, _
                                                          ByVal precio As Decimal, _
                                                          ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM, _
                                                          ByVal porcentaje_iva As Decimal, _
                                                          ByVal porcentaje_impuesto_interno As Decimal,
                                                          ByVal codigo_producto As String) As Boolean
      Return False
   End Function


   ''' <summary>
   ''' The base reports that no transport section is needed. If a caller opens and closes one
   ''' anyway, both calls report success.
   ''' </summary>
   Overridable Function RequiereTransporte() As Boolean
      Return False
   End Function
   Overridable Function EnviarTransporteAbrir() As Boolean
      Return True
   End Function
   Overridable Function EnviarTransporteCerrar() As Boolean
      Return True
   End Function
   ''' <summary>
   ''' Payment and general-discount lines return False by default, for invoices and for tickets
   ''' alike.
   ''' </summary>
   Overridable Function EnviarImprimirPagoFactura(ByVal descripcion As String, _
                                                 ByVal monto As Decimal) As Boolean
      Return False
   End Function
   Overridable Function EnviarImprimirPagoTique(ByVal descripcion As String, _
                                                ByVal monto As Decimal) As Boolean
      Return False
   End Function
   Overridable Function EnviarDescuentoGeneralFactura(ByVal descripcion As String, _
                                                     ByVal monto As Decimal) As Boolean
      Return False
   End Function
   Overridable Function EnviarDescuentoGeneralTique(ByVal descripcion As String,
                                                    ByVal monto As Decimal) As Boolean
      Return False
   End Function
   ''' <summary>
   ''' The subtotal commands fail by default. The matching Respuesta_Subtotal functions then return
   ''' 0.
   ''' </summary>
   Overridable Function EnviarSubtotalFactura() As Boolean
      Return False
   End Function
   Overridable Function EnviarSubtotalTique() As Boolean
      Return False
   End Function
   Overridable Sub EnviarConsultarVigenciaCertificados()

   End Sub
   ''' <summary>
   ''' Assigning Nothing to a Decimal gives 0D, so every Decimal response below returns zero.
   ''' </summary>
   Overridable Function Respuesta_SubtotalComprobanteFiscal_total_factura() As Decimal
      Dim retorno As Decimal = Nothing
      Return retorno
   End Function
   Overridable Function Respuesta_SubtotalComprobanteFiscal_total_iva() As Decimal
      Dim retorno As Decimal = Nothing
      Return retorno
   End Function
   ''' <summary>
   ''' The Z- and X-closing counters and last-number responses below all return 0 in the base class.
   ''' </summary>
   Overridable Function Respuesta_CierreX_Numero() As Int32
      Return 0
   End Function
   Overridable Function RespuestaCierreZ_Numero() As Int32
      Return 0
   End Function
   Overridable Function Respuesta_CierreZ_Ultimo_numero_df_bc() As Int32
      Return 0
   End Function
   Overridable Function Respuesta_CierreZ_Ultimo_numero_df_a() As Int32
      Return 0
   End Function
   Overridable Function Respuesta_CierreZ_Ultimo_numero_nc_bc() As Int32
      Return 0
   End Function
   Overridable Function Respuesta_CierreZ_Ultimo_numero_nc_a() As Int32
      Return 0
   End Function
   Overridable Function Respuesta_CierreZ_Cantidad_df_bc() As Int32
      Return 0
   End Function
   Overridable Function Respuesta_CierreZ_Cantidad_df() As Int32
      Return 0
   End Function
   Overridable Function Respuesta_CierreZ_Cantidad_nc() As Int32
      Return 0
   End Function
   Overridable Function Respuesta_CierreZ_Cantidad_df_a() As Int32
      Return 0
   End Function
   Overridable Function Respuesta_CierreZ_Cantidad_nc_bc() As Int32
      Return 0
   End Function
   Overridable Function Respuesta_CierreZ_Cantidad_nc_a() As Int32
      Return 0
   End Function
   Overridable Function Respuesta_CierreZ_Cantidad_dnfh() As Int32
      Return 0
   End Function
   Overridable Function Respuesta_CierreZ_Cantidad_df_emitidos() As Int32
      Return 0
   End Function
   Overridable Function Respuesta_CierreZ_Cantidad_df_cancelados() As Int32
      Return 0
   End Function
   ''' <summary>
   ''' The Z-closing amounts for fiscal documents (df) and credit notes (nc) are likewise zero by
   ''' default.
   ''' </summary>
   Overridable Function Respuesta_CierreZ_Importe_total_facturado_df() As Decimal
      Dim retorno As Decimal = Nothing
      Return retorno
   End Function
   Overridable Function Respuesta_CierreZ_Importe_total_iva_df() As Decimal
      Dim retorno As Decimal = Nothing
      Return retorno
   End Function
   Overridable Function Respuesta_CierreZ_Importe_total_impuestos_internos_df() As Decimal
      Dim retorno As Decimal = Nothing
      Return retorno
   End Function
   Overridable Function Respuesta_CierreZ_Importe_total_tributos_df() As Decimal
      Dim retorno As Decimal = Nothing
      Return retorno
   End Function
   Overridable Function Respuesta_CierreZ_Importe_total_tributos_nc() As Decimal
      Dim retorno As Decimal = Nothing
      Return retorno
   End Function
   Overridable Function Respuesta_CierreZ_Importe_total_percepciones_df() As Decimal
      Dim retorno As Decimal = Nothing
      Return retorno
   End Function
   Overridable Function Respuesta_CierreZ_Importe_total_facturado_nc() As Decimal
      Dim retorno As Decimal = Nothing
      Return retorno
   End Function
   Overridable Function Respuesta_CierreZ_Importe_total_iva_nc() As Decimal
      Dim retorno As Decimal = Nothing
      Return retorno
   End Function
   Overridable Function Respuesta_CierreZ_Importe_total_impuestos_internos_nc() As Decimal
      Dim retorno As Decimal = Nothing
      Return retorno
   End Function
   Overridable Function Respuesta_CierreZ_Importe_total_percepciones_nc() As Decimal
      Dim retorno As Decimal = Nothing
      Return retorno
   End Function
   ''' <summary>
   ''' The base provides no authorisation code and returns the empty string.
   ''' </summary>
   Overridable Function Respuesta_CerrarComprobanteFiscal_cai() As String
      Return ""
   End Function
   ''' <summary>
   ''' Nothing for a DateTime gives DateTime.MinValue, so callers can test for that value to detect
   ''' that no expiry was obtained.
   ''' </summary>
   Overridable Function Respuesta_ConsultarVigenciaCertificados() As DateTime
      Return Nothing
   End Function
   ''' <summary>
   ''' tasa_iva is a Single, while base and monto are Decimal, so a caller passing a Decimal rate
   ''' has to convert it.
   ''' </summary>
   Overridable Function EnviarPercepcion(ByVal tipo As TiposImpuestosENUM, ByVal descripcion As String, ByVal base As Decimal, ByVal monto As Decimal, ByVal tasa_iva As Single) As Boolean
      Return False
   End Function
   Overridable Function EnviarCerrarComprobanteFiscal() As Boolean
      Return False
   End Function

   ''' <summary>
   ''' The base provides no error text and returns the empty string.
   ''' </summary>
   Overridable Function MensajeError() As String
      Return ""
   End Function

   ''' <summary>
   ''' The remaining-capacity query and the last-number queries below all return 0 by default.
   ''' </summary>
   Overridable Function EnviarCapacidadRestante() As Integer
      Return 0
   End Function

   Overridable Function EnviarUltimoNumeroComprobanteA() As Integer
      Return 0
   End Function
   Overridable Function EnviarUltimoNumeroNotaCreditoA() As Integer
      Return 0
   End Function
   Overridable Function EnviarUltimoNumeroComprobanteBC() As Integer
      Return 0
   End Function
   Overridable Function EnviarUltimoNumeroNotaCreditoBC() As Integer
      Return 0
   End Function
   ''' <summary>
   ''' The base requests nothing. Respuesta_CerrarComprobanteFiscal_cai remains the empty string.
   ''' </summary>
   Overridable Sub EnviarObtenerCAI()

   End Sub
   ''' <summary>
   ''' The base returns Nothing, which for Date is DateTime.MinValue.
   ''' </summary>
   Overridable Function Respuesta_EnviarObtenerFecha() As Date
      Return Nothing
   End Function
   ''' <summary>
   ''' Opening a remito X succeeds by default, even though the line, cancel and close calls that
   ''' follow do nothing in the base class.
   ''' </summary>
   Overridable Function EnviarAbrirDNFHRemitoX() As Boolean
      Return True
   End Function
   ''' <summary>
   ''' The quantity here is a Double, while the invoice and ticket lines take Decimal quantities.
   ''' </summary>
   Overridable Sub EnviarImprimirRenglonRemitoX(ByVal Descripcion As String, ByVal cantidad As Double)

   End Sub
   Overridable Sub EnviarCancelarRemitoX()

   End Sub
   Overridable Sub EnviarCerrarRemitoX()

   End Sub
   Overridable Function EnviarUltimoNumeroRemitoX() As Integer
      Return 0
   End Function
   ''' <summary>
   ''' The base reports that the last document was not cancelled.
   ''' </summary>
   Overridable Function EnviarUltimoComprobanteFueCancelado() As Boolean
      Return False
   End Function
   ''' <summary>
   ''' The receipt X calls below are no-ops in the base. The number passed to EnviarAbrirReciboX is
   ''' not stored.
   ''' </summary>
   Overridable Sub EnviarAbrirReciboX(ByVal numero As Integer)

   End Sub
   Overridable Sub EnviarImprimirRenglonValoresReciboX(ByVal Descripcion As String, ByVal importe As Decimal)

   End Sub
   Overridable Sub EnviarImprimirRenglonConceptosReciboX(ByVal Descripcion As String, ByVal importe As Decimal)

   End Sub
   Overridable Sub EnviarCancelarReciboX()

   End Sub
   Overridable Sub EnviarCerrarReciboX()

   End Sub
   ''' <summary>
   ''' The base returns 0 as the last receipt X number.
   ''' </summary>
   Overridable Function EnviarUltimoNumeroReciboX() As Integer
      Return 0
   End Function
   Overridable Sub EnviarReimprimirUltimoDocumento()

   End Sub
   ''' <summary>
   ''' Int32.MinValue, rather than 0, is returned here when there is no document number. This keeps
   ''' "no number" distinct from any real counter, which the closing responses above report as 0.
   ''' </summary>
   Overridable Function Respuesta_AbrirComprobanteFiscal_numero_comprobante() As Int32
      Return Int32.MinValue
   End Function
   Overridable Function Respuesta_AbrirDNFH_numero_comprobante() As Int32
      Return Int32.MinValue
   End Function

   Overridable Function Respuesta_CerrarComprobanteFiscal_numero_comprobante() As Int32
      Return Int32.MinValue
   End Function
   ''' <summary>
   ''' The page count defaults to 0. It is not taken from _paginas.
   ''' </summary>
   Overridable Function Respuesta_CerrarComprobanteFiscal_cantidad_paginas() As Int32
      Return 0
   End Function
   ''' <summary>
   ''' The DNFH and remito X close numbers use the same Int32.MinValue value as the other
   ''' document-number responses.
   ''' </summary>
   Overridable Function Respuesta_CerrarDNFH_numero_comprobante() As Int32
      Return Int32.MinValue
   End Function

   Overridable Function Respuesta_CerrarRemitoX_numero_comprobante() As Int32
      Return Int32.MinValue
   End Function

   ''' <summary>
   ''' Cancelling everything and the Z closing both report failure by default. CierreX is a Sub, so
   ''' it gives no result at all.
   ''' </summary>
   Overridable Function CancelarTodo() As Boolean
      Return False
   End Function
   Overridable Function CierreZ() As Boolean
      Return False
   End Function
   Overridable Sub CierreX()

   End Sub
   ''' <summary>
   ''' The class does not implement IDisposable, so this method runs only when it is called
   ''' explicitly, not from a Using block. The base does nothing here.
   ''' </summary>
   Overridable Sub Dispose()

   End Sub
#End Region


End Class
