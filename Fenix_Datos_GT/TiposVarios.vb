' Kinds that the callers reach directly as Fenix_Datos_GT.X; each keeps the values of the
' mTiposGeneral kind it stands for.

Public Enum SignoENUM As Short
    ''' <summary>
    ''' A magnitude multiplied by the member gives the signed amount: 50 * NEGATIVO is -50 and 50 *
    ''' POSITIVO is 50.
    ''' </summary>
    NEGATIVO = -1
    POSITIVO = 1
End Enum

''' <summary>
''' Values borrowed from another enum are fixed when this assembly is compiled and must fit in
''' Short, or the declaration does not compile.
''' </summary>
Public Enum TIPO_COMPROBANTE As Short
    NOTA_DEBITO = TiposComprobanteENUM.NotaDebitoA
    NOTA_CREDITO = TiposComprobanteENUM.NotaCreditoA
End Enum

Public Enum TIPO_DOCUMENTO As Short
    CONSUMIDOR_FINAL = TiposDocumentoENUM.SIN_IDENTIFICAR
End Enum

Public Enum TiposMoneda As Byte
    Peso = TiposMonedaENUM.PESOS
    Dolar = TiposMonedaENUM.DOLARES
End Enum

''' <summary>Whom a weighbridge ticket is bought from.</summary>
Public Enum eTIQUES_BASCULA As Byte
    ''' <summary>
    ''' Through mCONSTANTES.TiposProductor these are 1 and 2, so a TIPO_PRODUCTOR of 2 reads as
    ''' CHACRAS.
    ''' </summary>
    PROVEEDOR = mCONSTANTES.TiposProductor.COMUN
    CHACRAS = mCONSTANTES.TiposProductor.Chacra
End Enum

''' <summary>Producer kind of the weighbridge tickets a supplier's purchase settlement takes: the supplier's own tickets.</summary>
Public Enum ENUM_TIQUES_BASCULA_TIPO_PRODUCTOR As Byte
    ''' <summary>
    ''' Also 1, as are TIPO_PRODUCTOR.PRODUCTOR_PROVEEDOR, eTipoProductor.PROVEEDOR,
    ''' TipoProductor.PRODUCTOR and TIPO_PROVEEDOR.PRODUCTOR, so all of them compare equal once
    ''' converted to Byte.
    ''' </summary>
    PROVEEDOR_LIQUIDACION_COMPRAS = mCONSTANTES.TiposProductor.COMUN
End Enum

Public Enum TIPO_CONTROL_ENTREGA As Byte
    REMITO = TiposControlEntregaFacturaVentaENUM.REMITOS
End Enum

Public Enum VENTA_TIPO_CONTROL_ENTREGA As Byte
    FACTURA = TiposControlEntregaFacturaVentaENUM.ENTREGAN_FACTURA
End Enum

''' <summary>TIPO_INTERNO of sales and purchase vouchers: 1 the fiscal one, 2 the internal purchase kind.</summary>
Public Enum eInternoComprobante As Byte
    FACTURA = 1
    FACTURA_COMPRA = 2
End Enum

Public Enum eTipoInterno As Byte
    ''' <summary>
    ''' FC is 1 through eInternoComprobante.FACTURA, while PedidosClientes is its own literal 3, a
    ''' value that eInternoComprobante does not define.
    ''' </summary>
    FC = eInternoComprobante.FACTURA
    PedidosClientes = 3
End Enum

Public Enum TIPOS_TIPO_COMPROBANTE_INTERNO As Byte
    ''' <summary>
    ''' Also 1, the same value as eTipoInterno.FC.
    ''' </summary>
    FISCAL = eInternoComprobante.FACTURA
End Enum

''' <summary>
''' Any other Byte still converts to eAnulado without error; it just matches neither member.
''' </summary>
Public Enum eAnulado As Byte
    NO = 0
    SI = 1
End Enum

Public Enum eTIPO_ENTREGA_CHEQUE As Byte
    FISICO = 1
End Enum

''' <summary>
''' These codes 1 to 3 are separate from eTIPO_COMPROBANTE's 0 and 4000 and from
''' enumTipoComprobante's 4001 and 4002.
''' </summary>
Public Enum TiposComprobante As Short
    VENTA_REMITO = 1
    VENTA_DEVOLUCION = 2
    OTROS_CREDITOS = 3
End Enum

''' <summary>
''' Declared out of value order; [Enum].GetValues lists them by value: VENTA (1), REMITO_SALIDA (3),
''' DEVOLUCION_VENTA (6).
''' </summary>
Public Enum TiposMovimiento As Byte
    VENTA = 1
    DEVOLUCION_VENTA = 6
    REMITO_SALIDA = 3
End Enum

Public Enum TiposDeMovimiento As Byte
    VENTA = TiposMovimientosTesoreriaENUM.Ventas
End Enum

Public Enum TIPO_IMPUTACIONES As Byte
    SIN_IMPUTACION = 0
    ORDEN_COMPRA = 1
    RECEPCION = 2
End Enum

Public Enum ENUM_COMPRAS_RECEPCION_TIPO_CONTROL_FACTURACION As Byte
    ''' <summary>
    ''' Traced through TIPO_IMPUTACIONES.RECEPCION, this is 2.
    ''' </summary>
    IMPUTAR_RECEPCION = TIPO_IMPUTACIONES.RECEPCION
End Enum

Public Enum TIPO_PRODUCTOR As Byte
    PRODUCTOR_PROVEEDOR = mCONSTANTES.TiposProductor.COMUN
    CON_CHACRA = mCONSTANTES.TiposProductor.Chacra
End Enum

Public Enum eTipoProductor As Byte
    PROVEEDOR = mCONSTANTES.TiposProductor.COMUN
End Enum

Public Enum TipoProductor As Byte
    PRODUCTOR = mCONSTANTES.TiposProductor.COMUN
End Enum

Public Enum TIPO_PROVEEDOR As Byte
    PRODUCTOR = mCONSTANTES.TiposProductor.COMUN
End Enum

Public Enum Tipos_forma_emision As Byte
    ''' <summary>
    ''' Through Module2's LIQUIDACION_PRODUCTOR, this is 4.
    ''' </summary>
    PRODUCTOR = Module2.TiposFormaEmisionFacturaCompraENUM.LIQUIDACION_PRODUCTOR
End Enum

Public Enum Tipos_condiciones_venta As Byte
    CONTADO = 1
End Enum

Public Enum eTIPO_COMPROBANTE As Short
    SIN_NUMERO = 0
    ''' <summary>
    ''' SUELDOS is a literal, not a value borrowed from another enum.
    ''' </summary>
    SUELDOS = 4000
End Enum

Public Enum eTIPO_COMPROBANTE_ORIGEN As Short
    EMISION = 1
End Enum

Public Enum eTipoComprobante As Short
    FACTURA_C = TiposComprobanteENUM.FACTURA_C
End Enum

Public Enum enumTipoComprobante As Short
    ''' <summary>
    ''' These sit next to mCONSTANTES.TIPO_COMPROBANTE_TICKET (1001) in the 1000-and-up range.
    ''' </summary>
    PedidoInterno = 4001
    Carta_de_Porte = 4002
End Enum

Public Enum TiposImpuestos As Byte
    IMPUESTO_INTERNO = TiposImpuestosENUM.IMPUESTOS_INTERNOS
    PERCEPCION_IVA = TiposImpuestosENUM.PercepcionIva
End Enum

Public Enum TiposImpuesto As Byte
    PERCEPCION_IIBB = TiposImpuestosENUM.IMPUESTOS_PERCEP_IIBB
    LEYENDA = 30
End Enum

Public Enum enumIvaCondicion As Byte
    FINAL = TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL
    MONOTRIBUTO = TiposCondicionIVAClientesENUM.MONOTRIBUTO
End Enum

Public Enum ETIPO_DE_MONEDAS As Byte
    DOLAR_ESTADOUNIDENSE = TiposMonedaENUM.DOLARES
End Enum

Public Enum TiposMediosPago As Byte
    RETENCION_IIBB_MISIONES = TiposMedioPagoENUM.Retención_sufrida_II_BB
End Enum

Public Enum eTipoItemComprobante As Byte
    GASTO = TiposConceptosCompraENUM.CONCEPTO_GASTO
End Enum

Public Enum TiposImputacionItemCompra As Byte
    Gasto = 1
End Enum

Public Enum TIPO_ITEM As Byte
    BIEN = 1
End Enum

Public Enum TIPO_CONCEPTO As Byte
    GASTOS = 1
End Enum

Public Enum TIPOS_CONCEPTO_COMPRA As Byte
    INSUMO = 1
End Enum

Public Enum eTipoConceptoReceptor As Byte
    Materia_Prima = 1
End Enum

Public Enum eTipoItem As Byte
    Items_Libre_Formato = 1
End Enum

Public Enum eTipoTiqueBascula As Byte
    FACTURACION = 1
End Enum

Public Enum eTipoPrecioTiqueBascula As Byte
    AL_CIERRE = 1
End Enum

Public Enum eTipoCompraTiqueBascula As Byte
    COMPRA_GRUPO_CUADRILLERO = 1
End Enum

Public Enum TiposCostoCuadrillero As Byte
    TONELADA_COSECHADA = 1
End Enum

Public Enum TIPO_COSECHADOR As Byte
    PRESTADOR_SERVICIO = 1
End Enum

Public Enum TiposDeComprobante As Byte
    PROVEEDOR_ = 1
End Enum

Public Enum TiposNUMERO_LOCALVAR As Short
    ''' <summary>
    ''' The only negative value in these Short kinds.
    ''' </summary>
    _Todas_las_bases_de_datos_ = -1
End Enum

Public Enum TiposDeterminaciones_CuentasCorrientes As Byte
    COMBOS_MANUALES_TABLA_IMPUESTOS_VENTAS = TiposImpuestosDeterminacionENUM.TablaImpuestosVentas
End Enum

Public Enum TiposDeterminacionImpuestos As Byte
    Impuestos_liquidos = 1
End Enum

''' <summary>EAN code of a unit of measure in a weighed barcode.</summary>
Public Enum TiposUnidadMedidaEANCODE As Byte
    ''' <summary>
    ''' Only one unit code is named; other codes convert to this enum without matching a member.
    ''' </summary>
    KILOGRAMO_7 = 7
End Enum

Public Enum TiposFormaEmisionRemito As Byte
    FormaEmisionEstandar = 1
End Enum

Public Enum TiposEstadoAsientoCosto As Byte
    AsientoAsociado = 1
End Enum

''' <summary>IVA rates (TIPO_PORCENTAJE_IVA) under the names the VAT books use.</summary>
Public Enum IVA_TIPO As Byte
    ''' <summary>
    ''' IVA_TIPO and enumTipoPorcentajeIva share the 10.5, 21 and 27 values, so those members
    ''' convert across the two enums unchanged; they differ only in Exento versus PorcentajeIVA0.
    ''' </summary>
    EXENTO = TiposPorcentajeIvaENUM.Exento
    DIEZ_COMA_CINCO = TiposPorcentajeIvaENUM.IVA_105
    VEINTI_UNO = TiposPorcentajeIvaENUM.IVA_21
    VEINTI_SIETE = TiposPorcentajeIvaENUM.IVA_27
End Enum

Public Enum enumTipoPorcentajeIva As Byte
    PORCENTAJE_IVA_0 = TiposPorcentajeIvaENUM.PorcentajeIVA0
    PORCENTAJE_IVA_105 = TiposPorcentajeIvaENUM.IVA_105
    PORCENTAJE_IVA_21 = TiposPorcentajeIvaENUM.IVA_21
    PORCENTAJE_IVA_27 = TiposPorcentajeIvaENUM.IVA_27
End Enum

''' <summary>IVA condition of the company and of suppliers (TIPOS_CONDICION_IVA_EMPRESA.TIPO).</summary>
Public Enum TIPOS_CONDICION_IVA_EMPRESA As Byte
    CONSUMIDOR_FINAL = TiposCondicionIVAEmpresasENUM.CONSUMIDOR_FINAL
End Enum

''' <summary>Kind of producer in the weighbridge-ticket listings (TIQUES_BASCULA.TIPO_PRODUCTOR).</summary>
Public Enum ListadoTiposProductores As Byte
    ''' <summary>
    ''' Through mCONSTANTES.TiposProductor this is 2, the same value as eTIQUES_BASCULA.CHACRAS and
    ''' TIPO_PRODUCTOR.CON_CHACRA.
    ''' </summary>
    Chacra = mCONSTANTES.TiposProductor.Chacra
End Enum
