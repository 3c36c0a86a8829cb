' Lookup tables TIPOS_*: their table, fixed rows and the members the program reads.

''' <summary>TIPOS_ACTIVIDAD (one row per value of TiposActividadENUM).</summary>
Public Class oTIPOS_ACTIVIDAD

    ''' <summary>
    ''' CREATE calls CREATE_TABLA before INICIALIZA and gives both the same transaction trs. The
    ''' rows are therefore written into the table just made, and they are kept or rolled back
    ''' together with it. Swapping the two calls would try to fill a table that does not exist yet.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_ACTIVIDAD")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' INICIALIZA is private, so the only caller is CREATE. Once the table exists, nothing in this
    ''' class writes the TiposActividadENUM rows again.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        ' The enum's type is passed, not a list of values. The rows come from whatever members
        ' TiposActividadENUM has when INICIALIZA_ENUM reads the type.
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_ACTIVIDAD", GetType(TiposActividadENUM))
    End Sub

    ''' <summary>
    ''' Reads the COMENTARIOS column of the row keyed by tipo. Because tipo is an Integer, a caller
    ''' holding a TiposActividadENUM value passes it converted, for example CInt(value).
    ''' </summary>
    Public Shared Function SELECT_COMENTARIOS(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_ACTIVIDAD", "COMENTARIOS", tipo)
    End Function

End Class

''' <summary>TIPOS_ACTUALIZACION_PRECIOS_COMPRA (one row per value of TiposActualizacionPrecioCompraENUM).</summary>
Public Class oTIPOS_ACTUALIZACION_PRECIOS_COMPRA

    ''' <summary>
    ''' Same order as every seeded table here: first the table, then its rows, both on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_ACTUALIZACION_PRECIOS_COMPRA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, like the TIPOS_ACTIVIDAD one. The rows for TiposActualizacionPrecioCompraENUM are
    ''' written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_ACTUALIZACION_PRECIOS_COMPRA", GetType(TiposActualizacionPrecioCompraENUM))
    End Sub

    ''' <summary>
    ''' The table name and column are string literals. They must match what CREATE_TABLA made, or
    ''' TEXTO will look in the wrong place.
    ''' </summary>
    Public Shared Function SELECT_COMENTARIOS(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_ACTUALIZACION_PRECIOS_COMPRA", "COMENTARIOS", tipo)
    End Function

End Class

''' <summary>TIPOS_ACTUALIZACION_PRECIOS_VENTA (one row per value of TiposActualizacionPrecioVentaENUM).</summary>
Public Class oTIPOS_ACTUALIZACION_PRECIOS_VENTA

    ''' <summary>
    ''' CREATE must run once, on a transaction that is still open. If the CREATE TABLE fails,
    ''' INICIALIZA never runs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_ACTUALIZACION_PRECIOS_VENTA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' This INICIALIZA is public, unlike the private ones in this file. Other code can run it with
    ''' its own transaction after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_ACTUALIZACION_PRECIOS_VENTA", GetType(TiposActualizacionPrecioVentaENUM))
    End Sub

    ''' <summary>
    ''' Reads the DESCRIPCION column of the row keyed by tipo. SELECT_COMENTARIOS below uses the
    ''' same key and helper and differs only in the column name.
    ''' </summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_ACTUALIZACION_PRECIOS_VENTA", "DESCRIPCION", tipo)
    End Function

    ''' <summary>
    ''' Returns the COMENTARIOS text for the same key that SELECT_DESCRIPCION reads. Both methods
    ''' need the same tipo to describe one row.
    ''' </summary>
    Public Shared Function SELECT_COMENTARIOS(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_ACTUALIZACION_PRECIOS_VENTA", "COMENTARIOS", tipo)
    End Function

End Class

''' <summary>TIPOS_ACTUALIZACION_STOCK (one row per value of TiposActualizacionStockENUM).</summary>
Public Class oTIPOS_ACTUALIZACION_STOCK

    ''' <summary>
    ''' The table comes first, then the TiposActualizacionStockENUM rows. No reader method is
    ''' declared here, so other code reads this table directly.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_ACTUALIZACION_STOCK")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it again after the table has been created.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_ACTUALIZACION_STOCK", GetType(TiposActualizacionStockENUM))
    End Sub

End Class

''' <summary>TIPOS_ADUANA (rows added by the program).</summary>
Public Class oTIPOS_ADUANA

    ''' <summary>
    ''' The class has no INICIALIZA. After CREATE, TIPOS_ADUANA is empty until other code writes
    ''' rows into it.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_ADUANA")
    End Sub

End Class

''' <summary>TIPOS_ALTA_CIERRE_Z (one row per value of TiposAltaCierreZ).</summary>
Public Class oTIPOS_ALTA_CIERRE_Z

    ''' <summary>
    ''' Table, then rows, on the same trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_ALTA_CIERRE_Z")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' The rows come from TiposAltaCierreZ. Its members set the keys, and INICIALIZA_ENUM reads
    ''' them from the type.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_ALTA_CIERRE_Z", GetType(TiposAltaCierreZ))
    End Sub

End Class

''' <summary>TIPOS_CENTRO_COSTO: the kinds of cost centre that the cost report offers (1 operation, 2 production).</summary>
Public Class oTIPOS_CENTRO_COSTO

    ''' <summary>
    ''' CREATE fills this table through its own INICIALIZA, not through INICIALIZA_ENUM. Its rows
    ''' are therefore the two written there, not the members of TiposCentroCostoENUM.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_CENTRO_COSTO")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' The rows are written one call at a time with fixed descriptions. Only keys 1 and 2 are
    ''' seeded, whatever other members TiposCentroCostoENUM has, and the enum's member names do not
    ''' become the descriptions.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        ' Existing centres become Parcial (1) in VERSION1066; the report's combo lists "1 - Costos de operación"
        ' and "2 - Costos de producción".
        mTablasTipos.INSERTAR_SI_FALTA(trs, "TIPOS_CENTRO_COSTO", TiposCentroCostoENUM.Parcial, "Costos de operación", "")
        ' The key here is the literal 2, while the first row takes TiposCentroCostoENUM.Parcial.
        ' Renumbering the enum would move the first key but not this one, and the report's combo
        ' expects 2. Both rows pass an empty last argument, which the INSERT methods in this file
        ' call comentarios.
        mTablasTipos.INSERTAR_SI_FALTA(trs, "TIPOS_CENTRO_COSTO", 2, "Costos de producción", "")
    End Sub

End Class

''' <summary>TIPOS_CLAUSULA_CHEQUE (one row per value of TiposClausulaChequeENUM).</summary>
Public Class oTIPOS_CLAUSULA_CHEQUE

    ''' <summary>
    ''' Creates TIPOS_CLAUSULA_CHEQUE, then seeds it from TiposClausulaChequeENUM on the same trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_CLAUSULA_CHEQUE")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the rows are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_CLAUSULA_CHEQUE", GetType(TiposClausulaChequeENUM))
    End Sub

End Class

''' <summary>TIPOS_CODIGO_BARRA (one row per value of TiposCodigoBarraENUM).</summary>
Public Class oTIPOS_CODIGO_BARRA

    ''' <summary>
    ''' Table, then rows. Both steps use trs, so they commit together.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_CODIGO_BARRA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_CODIGO_BARRA", GetType(TiposCodigoBarraENUM))
    End Sub

End Class

''' <summary>TIPOS_COMPRACION_CANTIDAD_FACTURA (rows added by the program).</summary>
Public Class oTIPOS_COMPRACION_CANTIDAD_FACTURA

    ''' <summary>
    ''' Only the table is made. TIPOS_COMPRACION_CANTIDAD_FACTURA starts empty because no INICIALIZA
    ''' exists to fill it.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_COMPRACION_CANTIDAD_FACTURA")
    End Sub

End Class

''' <summary>TIPOS_COMPROBANTE_RECEPCION (one row per value of TiposComprobanteRecepcionEnum).</summary>
Public Class oTIPOS_COMPROBANTE_RECEPCION

    ''' <summary>
    ''' Creates TIPOS_COMPROBANTE_RECEPCION, then seeds it from TiposComprobanteRecepcionEnum.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_COMPROBANTE_RECEPCION")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' The enum ends in "Enum" rather than "ENUM"; the name must be spelled exactly as the type is
    ''' declared.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_COMPROBANTE_RECEPCION", GetType(TiposComprobanteRecepcionEnum))
    End Sub

    ''' <summary>
    ''' Reads the DESCRIPCION column for key tipo. The key is the integer value of a
    ''' TiposComprobanteRecepcionEnum member.
    ''' </summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_COMPROBANTE_RECEPCION", "DESCRIPCION", tipo)
    End Function

End Class

''' <summary>TIPOS_CONCEPTO_COMPRA (one row per value of TiposConceptoCompraENUM).</summary>
Public Class oTIPOS_CONCEPTO_COMPRA

    ''' <summary>
    ''' Table, then rows, both on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_CONCEPTO_COMPRA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_CONCEPTO_COMPRA", GetType(TiposConceptoCompraENUM))
    End Sub

    ''' <summary>
    ''' Reads the DESCRIPCION column of TIPOS_CONCEPTO_COMPRA for key tipo.
    ''' </summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_CONCEPTO_COMPRA", "DESCRIPCION", tipo)
    End Function

End Class

''' <summary>TIPOS_CONCEPTO_COSTO (one row per value of TiposConceptoCostoENUM).</summary>
Public Class oTIPOS_CONCEPTO_COSTO

    ''' <summary>
    ''' Creates TIPOS_CONCEPTO_COSTO, then seeds it from TiposConceptoCostoENUM. No reader method is
    ''' declared here.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_CONCEPTO_COSTO")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_CONCEPTO_COSTO", GetType(TiposConceptoCostoENUM))
    End Sub

End Class

''' <summary>TIPOS_CONCEPTO_FE (one row per value of TiposConceptoFacturaVentaENUM).</summary>
Public Class oTIPOS_CONCEPTO_FE

    ''' <summary>
    ''' CREATE makes the table, then writes the TiposConceptoFacturaVentaENUM rows into it.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The third argument is left out, so CREATE_TABLA uses its default there, and "INT" fills
        ' the fourth. Only this table and TIPOS_CONDICION_VENTA pass that argument; every other
        ' call in this file takes the default, so these two are built differently in whatever that
        ' argument sets.
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_CONCEPTO_FE", , "INT")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' The table is named CONCEPTO_FE but its rows come from TiposConceptoFacturaVentaENUM. Adding
    ''' a member there adds a row here the next time this runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_CONCEPTO_FE", GetType(TiposConceptoFacturaVentaENUM))
    End Sub

    ''' <summary>
    ''' Reads the DESCRIPCION column of TIPOS_CONCEPTO_FE for key tipo.
    ''' </summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_CONCEPTO_FE", "DESCRIPCION", tipo)
    End Function

End Class

''' <summary>TIPOS_CONDICION_IIBB_CLIENTES (one row per value of TiposCondicionIIBBClientesEnum).</summary>
Public Class oTIPOS_CONDICION_IIBB_CLIENTES

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_CONDICION_IIBB_CLIENTES")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_CONDICION_IIBB_CLIENTES", GetType(TiposCondicionIIBBClientesEnum))
    End Sub

End Class

''' <summary>TIPOS_CONDICION_VENTA (one row per value of TiposCondicionVentaENUM).</summary>
Public Class oTIPOS_CONDICION_VENTA

    ''' <summary>
    ''' Built like TIPOS_CONCEPTO_FE: the same skipped third argument and "INT" as the fourth.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The empty slot keeps CREATE_TABLA's default for the third parameter. Removing the comma
        ' would move "INT" into that slot.
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_CONDICION_VENTA", , "INT")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the rows from TiposCondicionVentaENUM are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_CONDICION_VENTA", GetType(TiposCondicionVentaENUM))
    End Sub

    ''' <summary>
    ''' Reads the DESCRIPCION column of TIPOS_CONDICION_VENTA for key tipo.
    ''' </summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_CONDICION_VENTA", "DESCRIPCION", tipo)
    End Function

End Class

''' <summary>TIPOS_CONTROL_ENTREGA_FACTURA (one row per value of TiposControlEntregaFacturaVentaENUM).</summary>
Public Class oTIPOS_CONTROL_ENTREGA_FACTURA

    ''' <summary>
    ''' Creates TIPOS_CONTROL_ENTREGA_FACTURA, then seeds it from the sales-side enum.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_CONTROL_ENTREGA_FACTURA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, yet the class also has a public INSERT below. That INSERT is how rows are added
    ''' after CREATE.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_CONTROL_ENTREGA_FACTURA", GetType(TiposControlEntregaFacturaVentaENUM))
    End Sub

    ''' <summary>
    ''' Reads the COMENTARIOS column for key tipo.
    ''' </summary>
    Public Shared Function SELECT_COMENTARIOS(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_CONTROL_ENTREGA_FACTURA", "COMENTARIOS", tipo)
    End Function

    ''' <summary>
    ''' Adds one row with the given key, description and comments through INSERTAR_SI_FALTA, the
    ''' same helper TIPOS_CENTRO_COSTO uses. tipo is an Integer, so the key does not have to be a
    ''' member of the enum.
    ''' </summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal tipo As Integer, ByVal descripcion As String, ByVal comentarios As String)
        mTablasTipos.INSERTAR_SI_FALTA(trs, "TIPOS_CONTROL_ENTREGA_FACTURA", tipo, descripcion, comentarios)
    End Sub

End Class

''' <summary>TIPOS_CONTROL_ENTREGA_FACTURA_COMPRA (one row per value of TiposControlEntregaFacturaCompraENUM).</summary>
Public Class oTIPOS_CONTROL_ENTREGA_FACTURA_COMPRA

    ''' <summary>
    ''' Table, then rows, on trs. This class is the purchase-side twin of
    ''' TIPOS_CONTROL_ENTREGA_FACTURA.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_CONTROL_ENTREGA_FACTURA_COMPRA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists. The twin's INICIALIZA is
    ''' private, and the twin has an INSERT that this class lacks.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_CONTROL_ENTREGA_FACTURA_COMPRA", GetType(TiposControlEntregaFacturaCompraENUM))
    End Sub

    ''' <summary>
    ''' Reads the COMENTARIOS column for key tipo.
    ''' </summary>
    Public Shared Function SELECT_COMENTARIOS(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_CONTROL_ENTREGA_FACTURA_COMPRA", "COMENTARIOS", tipo)
    End Function

End Class

''' <summary>TIPOS_CONTROL_FACTURACION_REMITO (one row per value of TiposControlFacturacionRemitoENUM).</summary>
Public Class oTIPOS_CONTROL_FACTURACION_REMITO

    ''' <summary>
    ''' Creates TIPOS_CONTROL_FACTURACION_REMITO, then seeds it from
    ''' TiposControlFacturacionRemitoENUM.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_CONTROL_FACTURACION_REMITO")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_CONTROL_FACTURACION_REMITO", GetType(TiposControlFacturacionRemitoENUM))
    End Sub

End Class

''' <summary>TIPOS_CONTROL_FACTURACION_TIQUES_BASCULA (rows added by the program).</summary>
Public Class oTIPOS_CONTROL_FACTURACION_TIQUES_BASCULA

    ''' <summary>
    ''' Only the table is made. No rows are written at CREATE.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_CONTROL_FACTURACION_TIQUES_BASCULA")
    End Sub

End Class

''' <summary>TIPOS_COSECHADOR (one row per value of TiposCosechadorENUM).</summary>
Public Class oTIPOS_COSECHADOR

    ''' <summary>
    ''' Table, then the TiposCosechadorENUM rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_COSECHADOR")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the rows are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_COSECHADOR", GetType(TiposCosechadorENUM))
    End Sub

End Class

''' <summary>TIPOS_COSTO_CUADRILLERO (rows added by the program).</summary>
Public Class oTIPOS_COSTO_CUADRILLERO

    ''' <summary>
    ''' Only the table; TIPOS_COSTO_CUADRILLERO starts empty.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_COSTO_CUADRILLERO")
    End Sub

End Class

''' <summary>TIPOS_CREDITO_FISCAL_IVA (one row per value of TiposCreditoFiscalENUM).</summary>
Public Class oTIPOS_CREDITO_FISCAL_IVA

    ''' <summary>
    ''' Creates TIPOS_CREDITO_FISCAL_IVA, then seeds it from TiposCreditoFiscalENUM.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_CREDITO_FISCAL_IVA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the rows are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_CREDITO_FISCAL_IVA", GetType(TiposCreditoFiscalENUM))
    End Sub

    ''' <summary>
    ''' Reads the same DESCRIPCION column as the SELECT_DESCRIPCION methods of the other classes,
    ''' under a longer name. Callers of this class must use this name.
    ''' </summary>
    Public Shared Function SELECT_TIPO_CREDITO_FISCAL_IVA_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_CREDITO_FISCAL_IVA", "DESCRIPCION", tipo)
    End Function

End Class

''' <summary>TIPOS_CUENTA_CORRIENTE (one row per value of TiposCuentaCorrienteENUM).</summary>
Public Class oTIPOS_CUENTA_CORRIENTE

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_CUENTA_CORRIENTE")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the rows are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_CUENTA_CORRIENTE", GetType(TiposCuentaCorrienteENUM))
    End Sub

End Class

''' <summary>TIPOS_CUENTA_TESORERIA (one row per value of TiposCuentaTesoreriaENUM).</summary>
Public Class oTIPOS_CUENTA_TESORERIA

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_CUENTA_TESORERIA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the TiposCuentaTesoreriaENUM rows are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_CUENTA_TESORERIA", GetType(TiposCuentaTesoreriaENUM))
    End Sub

End Class

''' <summary>TIPOS_DESTINATARIO_REMITO (one row per value of TiposDestinatarioRemitosVentaENUM).</summary>
Public Class oTIPOS_DESTINATARIO_REMITO

    ''' <summary>
    ''' Creates TIPOS_DESTINATARIO_REMITO, then seeds it.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_DESTINATARIO_REMITO")
        INICIALIZA(trs)
    End Sub

    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        ' The rows come from TiposDestinatarioRemitosVentaENUM, whose name has a plural Remitos
        ' while the table's does not.
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_DESTINATARIO_REMITO", GetType(TiposDestinatarioRemitosVentaENUM))
    End Sub

End Class

''' <summary>TIPOS_DESTINO_PROVISION_INTERNA (rows added by the program).</summary>
Public Class oTIPOS_DESTINO_PROVISION_INTERNA

    ''' <summary>
    ''' Only the table; no rows at CREATE.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_DESTINO_PROVISION_INTERNA")
    End Sub

End Class

''' <summary>TIPOS_DESTINO_TIQUE_BASCULA (one row per value of TiposDestinoTiqueBasculaENUM).</summary>
Public Class oTIPOS_DESTINO_TIQUE_BASCULA

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_DESTINO_TIQUE_BASCULA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the rows are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_DESTINO_TIQUE_BASCULA", GetType(TiposDestinoTiqueBasculaENUM))
    End Sub

End Class

''' <summary>TIPOS_ESTADO_ASIENTO_COSTO (rows added by the program).</summary>
Public Class oTIPOS_ESTADO_ASIENTO_COSTO

    ''' <summary>
    ''' Only the table; TIPOS_ESTADO_ASIENTO_COSTO starts empty.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_ESTADO_ASIENTO_COSTO")
    End Sub

End Class

''' <summary>TIPOS_ESTADO_COLA (one row per value of TiposEstadoColaENUM).</summary>
Public Class oTIPOS_ESTADO_COLA

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_ESTADO_COLA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_ESTADO_COLA", GetType(TiposEstadoColaENUM))
    End Sub

End Class

''' <summary>TIPOS_ESTADO_CONCILIACION (one row per value of TiposEstadoConciliacionENUM).</summary>
Public Class oTIPOS_ESTADO_CONCILIACION

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_ESTADO_CONCILIACION")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the rows are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_ESTADO_CONCILIACION", GetType(TiposEstadoConciliacionENUM))
    End Sub

End Class

''' <summary>TIPOS_ESTADO_FACTURA_CREDITO (one row per value of TiposEstadoFacturasCreditoENUM).</summary>
Public Class oTIPOS_ESTADO_FACTURA_CREDITO

    ''' <summary>
    ''' Holds the table name for other code. CREATE and INICIALIZA below repeat the literal instead
    ''' of using this constant, so renaming the table means changing all three.
    ''' </summary>
    Public Const TABLE_NAME As String = "TIPOS_ESTADO_FACTURA_CREDITO"

    ''' <summary>
    ''' Table, then the TiposEstadoFacturasCreditoENUM rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_ESTADO_FACTURA_CREDITO")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_ESTADO_FACTURA_CREDITO", GetType(TiposEstadoFacturasCreditoENUM))
    End Sub

End Class

''' <summary>TIPOS_FORMATO_IMPRESION_FE (rows added by the program).</summary>
Public Class oTIPOS_FORMATO_IMPRESION_FE

    ''' <summary>
    ''' Only the table is made. CREATE does not call INICIALIZA.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_FORMATO_IMPRESION_FE")
    End Sub

    ''' <summary>
    ''' The body is empty, so calling it writes nothing. It lets callers treat this class like the
    ''' seeded ones while the table keeps only the rows other code adds.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
    End Sub

End Class

''' <summary>TIPOS_FORMATO_IMPRESION_RECIBO_X (rows added by the program).</summary>
Public Class oTIPOS_FORMATO_IMPRESION_RECIBO_X

    ''' <summary>
    ''' Only the table; no rows at CREATE.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_FORMATO_IMPRESION_RECIBO_X")
    End Sub

End Class

''' <summary>TIPOS_FORMATO_IMPRESION_VENTAS_X (one row per value of TiposFormatoImpresionFacturasX).</summary>
Public Class oTIPOS_FORMATO_IMPRESION_VENTAS_X

    ''' <summary>
    ''' Creates TIPOS_FORMATO_IMPRESION_VENTAS_X, then seeds it from TiposFormatoImpresionFacturasX.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_FORMATO_IMPRESION_VENTAS_X")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the rows are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_FORMATO_IMPRESION_VENTAS_X", GetType(TiposFormatoImpresionFacturasX))
    End Sub

End Class

''' <summary>TIPOS_FORMA_EMISION_FACTURA (one row per value of TiposFormaEmisionFacturaENUM).</summary>
Public Class oTIPOS_FORMA_EMISION_FACTURAS

    ''' <summary>
    ''' The class name ends in FACTURAS, but the table it makes and reads is
    ''' TIPOS_FORMA_EMISION_FACTURA.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_FORMA_EMISION_FACTURA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_FORMA_EMISION_FACTURA", GetType(TiposFormaEmisionFacturaENUM))
    End Sub

    ''' <summary>
    ''' Reads DESCRIPCION from TIPOS_FORMA_EMISION_FACTURA, which is the table's name, not the
    ''' class's.
    ''' </summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_FORMA_EMISION_FACTURA", "DESCRIPCION", tipo)
    End Function

End Class

''' <summary>TIPOS_FORMA_EMISION_FACTURA_COMPRA (one row per value of TiposFormaEmisionFacturaCompraENUM).</summary>
Public Class oTIPOS_FORMA_EMISION_FACTURA_COMPRA

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_FORMA_EMISION_FACTURA_COMPRA")
        INICIALIZA(trs)
    End Sub

    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        ' The enum is named through Module2, so the values of Module2's
        ' TiposFormaEmisionFacturaCompraENUM become the rows.
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_FORMA_EMISION_FACTURA_COMPRA", GetType(Module2.TiposFormaEmisionFacturaCompraENUM))
    End Sub

End Class

''' <summary>TIPOS_FORMA_EMISION_ORDEN_PAGO (one row per value of TiposFormaEmisionOrdenPagoENUM).</summary>
Public Class oTIPOS_FORMA_EMISION_ORDEN_PAGO

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_FORMA_EMISION_ORDEN_PAGO")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the rows are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_FORMA_EMISION_ORDEN_PAGO", GetType(TiposFormaEmisionOrdenPagoENUM))
    End Sub

End Class

''' <summary>TIPOS_FORMA_EMISION_PROVISIONES_INTERNAS (rows added by the program).</summary>
Public Class oTIPOS_FORMA_EMISION_PROVISIONES_INTERNAS

    ''' <summary>
    ''' Only the table; no rows at CREATE.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_FORMA_EMISION_PROVISIONES_INTERNAS")
    End Sub

End Class

''' <summary>TIPOS_FORMA_EMISION_PROVISIONES_RODADOS (rows added by the program).</summary>
Public Class oTIPOS_FORMA_EMISION_PROVISIONES_RODADOS

    ''' <summary>
    ''' Only the table; no rows at CREATE.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_FORMA_EMISION_PROVISIONES_RODADOS")
    End Sub

End Class

''' <summary>TIPOS_FORMA_EMISION_RECIBOS (one row per value of TiposFormaEmisionReciboXENUM).</summary>
Public Class oTIPOS_FORMA_EMISION_RECIBOS

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_FORMA_EMISION_RECIBOS")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' The rows come from TiposFormaEmisionReciboXENUM, while the table name says RECIBOS.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_FORMA_EMISION_RECIBOS", GetType(TiposFormaEmisionReciboXENUM))
    End Sub

End Class

''' <summary>TIPOS_FORMA_EMISION_REMITOS (one row per value of TiposFormaEmisionRemitosENUM).</summary>
Public Class oTIPOS_FORMA_EMISION_REMITOS

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_FORMA_EMISION_REMITOS")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_FORMA_EMISION_REMITOS", GetType(TiposFormaEmisionRemitosENUM))
    End Sub

End Class

''' <summary>TIPOS_IMPRESION_TIQUE_ITEM_VENTA (one row per value of TiposImpresionTiqueItemVentaENUM).</summary>
Public Class oTIPOS_IMPRESION_TIQUE_ITEM_VENTA

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_IMPRESION_TIQUE_ITEM_VENTA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the rows are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_IMPRESION_TIQUE_ITEM_VENTA", GetType(TiposImpresionTiqueItemVentaENUM))
    End Sub

End Class

''' <summary>TIPOS_IMPUTACION_CONTABLE_COMPRAS (one row per value of TiposImputacionContableComprasENUM).</summary>
Public Class oTIPOS_IMPUTACION_CONTABLE_COMPRAS

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_IMPUTACION_CONTABLE_COMPRAS")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists. It pairs with INSERT below,
    ''' which adds single keys.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_IMPUTACION_CONTABLE_COMPRAS", GetType(TiposImputacionContableComprasENUM))
    End Sub

    ''' <summary>
    ''' Reads the DESCRIPCION column for key tipo.
    ''' </summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_IMPUTACION_CONTABLE_COMPRAS", "DESCRIPCION", tipo)
    End Function

    ''' <summary>
    ''' Adds one row through INSERTAR_SI_FALTA with a caller-chosen Integer key, description and
    ''' comments. The key does not have to be a member of TiposImputacionContableComprasENUM.
    ''' </summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal tipo As Integer, ByVal descripcion As String, ByVal comentarios As String)
        mTablasTipos.INSERTAR_SI_FALTA(trs, "TIPOS_IMPUTACION_CONTABLE_COMPRAS", tipo, descripcion, comentarios)
    End Sub

End Class

''' <summary>TIPOS_IMPUTACION_CONTABLE_IMPUESTOS (rows added by the program).</summary>
Public Class oTIPOS_IMPUTACION_CONTABLE_IMPUESTOS

    ''' <summary>
    ''' Only the table; TIPOS_IMPUTACION_CONTABLE_IMPUESTOS starts empty.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_IMPUTACION_CONTABLE_IMPUESTOS")
    End Sub

End Class

''' <summary>TIPOS_IMPUTACION_CONTABLE_ORDENES_PAGO (one row per value of TiposImputacionContableOrdenesPagoENUM).</summary>
Public Class oTIPOS_IMPUTACION_CONTABLE_ORDENES_PAGO

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_IMPUTACION_CONTABLE_ORDENES_PAGO")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_IMPUTACION_CONTABLE_ORDENES_PAGO", GetType(TiposImputacionContableOrdenesPagoENUM))
    End Sub

    ''' <summary>
    ''' Reads the DESCRIPCION column for key tipo.
    ''' </summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_IMPUTACION_CONTABLE_ORDENES_PAGO", "DESCRIPCION", tipo)
    End Function

End Class

''' <summary>TIPOS_IMPUTACION_CONTABLE_RECIBOS (one row per value of TiposImputacionContableRecibosENUM).</summary>
Public Class oTIPOS_IMPUTACION_CONTABLE_RECIBOS

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_IMPUTACION_CONTABLE_RECIBOS")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_IMPUTACION_CONTABLE_RECIBOS", GetType(TiposImputacionContableRecibosENUM))
    End Sub

    ''' <summary>
    ''' Reads the DESCRIPCION column for key tipo.
    ''' </summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_IMPUTACION_CONTABLE_RECIBOS", "DESCRIPCION", tipo)
    End Function

End Class

''' <summary>TIPOS_IMPUTACION_CONTABLE_VALES_COMPRA (one row per value of TiposImputacionContableValesCompraENUM).</summary>
Public Class oTIPOS_IMPUTACION_CONTABLE_VALES_COMPRA

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_IMPUTACION_CONTABLE_VALES_COMPRA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the rows are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_IMPUTACION_CONTABLE_VALES_COMPRA", GetType(TiposImputacionContableValesCompraENUM))
    End Sub

    ''' <summary>
    ''' Reads the DESCRIPCION column for key tipo.
    ''' </summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_IMPUTACION_CONTABLE_VALES_COMPRA", "DESCRIPCION", tipo)
    End Function

End Class

''' <summary>TIPOS_IMPUTACION_CONTABLE_VENTAS (one row per value of TiposImputacionContableVentasENUM).</summary>
Public Class oTIPOS_IMPUTACION_CONTABLE_VENTAS

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_IMPUTACION_CONTABLE_VENTAS")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_IMPUTACION_CONTABLE_VENTAS", GetType(TiposImputacionContableVentasENUM))
    End Sub

    ''' <summary>
    ''' Reads the DESCRIPCION column for key tipo.
    ''' </summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_IMPUTACION_CONTABLE_VENTAS", "DESCRIPCION", tipo)
    End Function

End Class

''' <summary>TIPOS_IMPUTACION_ITEM_COMPRA (one row per value of TiposImputacionFacturaCompraENUM).</summary>
Public Class oTIPOS_IMPUTACION_ITEM_COMPRA

    ''' <summary>
    ''' Creates TIPOS_IMPUTACION_ITEM_COMPRA, then seeds it.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_IMPUTACION_ITEM_COMPRA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' The rows come from TiposImputacionFacturaCompraENUM; the table is named for the item, the
    ''' enum for the invoice.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_IMPUTACION_ITEM_COMPRA", GetType(TiposImputacionFacturaCompraENUM))
    End Sub

End Class

''' <summary>TIPOS_INGRESOS_BRUTOS (one row per value of TiposRegimenIngresosBrutosENUM).</summary>
Public Class oTIPOS_INGRESOS_BRUTOS

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_INGRESOS_BRUTOS")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' The rows come from TiposRegimenIngresosBrutosENUM. The method is private, so they are
    ''' written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_INGRESOS_BRUTOS", GetType(TiposRegimenIngresosBrutosENUM))
    End Sub

End Class

''' <summary>TIPOS_ITEM_REMITO_VENTA (rows added by the program).</summary>
Public Class oTIPOS_ITEM_REMITO_VENTA

    ''' <summary>
    ''' Only the table is made. The INICIALIZA below is not called here.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_ITEM_REMITO_VENTA")
    End Sub

    ''' <summary>
    ''' The body is empty, so calling it writes nothing. The table holds only the rows other code
    ''' adds.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
    End Sub

End Class

''' <summary>TIPOS_ITEM_VENTA (one row per value of TiposItemsVentaENUM).</summary>
Public Class oTIPOS_ITEM_VENTA

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_ITEM_VENTA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the TiposItemsVentaENUM rows are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_ITEM_VENTA", GetType(TiposItemsVentaENUM))
    End Sub

End Class

''' <summary>TIPOS_LIQUIDACION_MATERIA_PRIMA (one row per value of TiposLiquidacionMateriaPrimaENUM).</summary>
Public Class oTIPOS_LIQUIDACION_MATERIA_PRIMA

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_LIQUIDACION_MATERIA_PRIMA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the rows are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_LIQUIDACION_MATERIA_PRIMA", GetType(TiposLiquidacionMateriaPrimaENUM))
    End Sub

End Class

''' <summary>TIPOS_MEDIO_PAGO (one row per value of TiposMedioPagoENUM).</summary>
Public Class oTIPOS_MEDIO_PAGO

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_MEDIO_PAGO")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_MEDIO_PAGO", GetType(TiposMedioPagoENUM))
    End Sub

    ''' <summary>
    ''' Reads the DESCRIPCION column of TIPOS_MEDIO_PAGO for key tipo.
    ''' </summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_MEDIO_PAGO", "DESCRIPCION", tipo)
    End Function

End Class

''' <summary>TIPOS_MOVIMIENTO_ASIENTOS_COSTOS_CONCEPTOS (one row per value of TiposMovimientosAsientosCostosConceptosENUM).</summary>
Public Class oTIPOS_MOVIMIENTO_ASIENTOS_COSTOS_CONCEPTOS

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_MOVIMIENTO_ASIENTOS_COSTOS_CONCEPTOS")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_MOVIMIENTO_ASIENTOS_COSTOS_CONCEPTOS", GetType(TiposMovimientosAsientosCostosConceptosENUM))
    End Sub

    ''' <summary>
    ''' Reads the DESCRIPCION column for key tipo.
    ''' </summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_MOVIMIENTO_ASIENTOS_COSTOS_CONCEPTOS", "DESCRIPCION", tipo)
    End Function

End Class

''' <summary>TIPOS_MOVIMIENTO_ASIENTOS_COSTOS_DESTINOS (one row per value of TiposMovimientosAsientosCostosDestinosENUM).</summary>
Public Class oTIPOS_MOVIMIENTO_ASIENTOS_COSTOS_DESTINOS

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_MOVIMIENTO_ASIENTOS_COSTOS_DESTINOS")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_MOVIMIENTO_ASIENTOS_COSTOS_DESTINOS", GetType(TiposMovimientosAsientosCostosDestinosENUM))
    End Sub

End Class

''' <summary>TIPOS_MOVIMIENTO_STOCK (one row per value of TiposMovimientoStockENUM, plus the stock transaction).</summary>
Public Class oTIPOS_MOVIMIENTO_STOCK

    ''' <summary>
    ''' Holds the table name for other code. CREATE and INICIALIZA repeat the literal, so a rename
    ''' must change the constant and every literal.
    ''' </summary>
    Public Const TABLE_NAME As String = "TIPOS_MOVIMIENTO_STOCK"

    ''' <summary>
    ''' Table first, then the rows of both enums from INICIALIZA, all on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_MOVIMIENTO_STOCK")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Two enums share one table, and the key column is the only thing that tells their rows apart.
    ''' If TiposMovimientoStockENUM and TiposMovimientosStockENUM share a numeric value, both calls
    ''' produce that key, and what happens then rests on INICIALIZA_ENUM.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        ' Runs first, so any key the two enums share is first met with TiposMovimientoStockENUM's
        ' member.
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_MOVIMIENTO_STOCK", GetType(TiposMovimientoStockENUM))
        ' TiposMovimientosStockENUM, with the extra "s", is a separate type from the one above.
        ' Its values go into the same table.
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_MOVIMIENTO_STOCK", GetType(TiposMovimientosStockENUM))
    End Sub

End Class

''' <summary>TIPOS_MOVIMIENTO_TESORERIA (one row per value of TiposMovimientosTesoreriaENUM).</summary>
Public Class oTIPOS_MOVIMIENTO_TESORERIA

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_MOVIMIENTO_TESORERIA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_MOVIMIENTO_TESORERIA", GetType(TiposMovimientosTesoreriaENUM))
    End Sub

End Class

''' <summary>TIPOS_OPERADOR_INYM (one row per value of TiposOperadorINYM).</summary>
Public Class oTIPOS_OPERADOR_INYM

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_OPERADOR_INYM")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists. It pairs with INSERT below.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_OPERADOR_INYM", GetType(TiposOperadorINYM))
    End Sub

    ''' <summary>
    ''' Adds one row through INSERTAR_SI_FALTA with a caller-chosen Integer key, description and
    ''' comments. The key does not have to be a TiposOperadorINYM member.
    ''' </summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal tipo As Integer, ByVal descripcion As String, ByVal comentarios As String)
        mTablasTipos.INSERTAR_SI_FALTA(trs, "TIPOS_OPERADOR_INYM", tipo, descripcion, comentarios)
    End Sub

End Class

''' <summary>TIPOS_PERSONA (one row per value of TiposPersonaEnum).</summary>
Public Class oTIPOS_PERSONA

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_PERSONA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the TiposPersonaEnum rows are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_PERSONA", GetType(TiposPersonaEnum))
    End Sub

End Class

''' <summary>TIPOS_PRECIO_MATERIA_PRIMA (one row per value of eTipoPrecioTiqueBascula).</summary>
Public Class oTIPOS_PRECIO_MATERIA_PRIMA

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_PRECIO_MATERIA_PRIMA")
        INICIALIZA(trs)
    End Sub

    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        ' The rows come from eTipoPrecioTiqueBascula, an enum named for scale tickets. Adding a
        ' member there adds a row to TIPOS_PRECIO_MATERIA_PRIMA when this runs.
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_PRECIO_MATERIA_PRIMA", GetType(eTipoPrecioTiqueBascula))
    End Sub

End Class

''' <summary>TIPOS_PROCEDENCIA_TIQUES_BASCULA (one row per value of TiposProcedenciaTiqueBasculaENUM).</summary>
Public Class oTIPOS_PROCEDENCIA_TIQUES_BASCULA

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_PROCEDENCIA_TIQUES_BASCULA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_PROCEDENCIA_TIQUES_BASCULA", GetType(TiposProcedenciaTiqueBasculaENUM))
    End Sub

End Class

''' <summary>TIPOS_PRODUCTOR_MATERIA_PRIMA (one row per value of TiposProductorMateriaPrimaENUM).</summary>
Public Class oTIPOS_PRODUCTOR_MATERIA_PRIMA

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_PRODUCTOR_MATERIA_PRIMA")
        INICIALIZA(trs)
    End Sub

    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        ' The enum is named through Module2, so the values of Module2's
        ' TiposProductorMateriaPrimaENUM become the rows.
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_PRODUCTOR_MATERIA_PRIMA", GetType(Module2.TiposProductorMateriaPrimaENUM))
    End Sub

End Class

''' <summary>TIPOS_PROVEEDOR_PROVISION_INTERNA_RODADOS (rows added by the program).</summary>
Public Class oTIPOS_PROVEEDOR_PROVISION_INTERNA_RODADOS

    ''' <summary>
    ''' Only the table; no rows at CREATE.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_PROVEEDOR_PROVISION_INTERNA_RODADOS")
    End Sub

End Class

''' <summary>TIPOS_REGIMEN_FACTURACION (one row per value of TiposRegimenFacturacionENUM).</summary>
Public Class oTIPOS_REGIMEN_FACTURACION

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_REGIMEN_FACTURACION")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Public, so other code can run it after the table already exists.
    ''' </summary>
    Public Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_REGIMEN_FACTURACION", GetType(TiposRegimenFacturacionENUM))
    End Sub

End Class

''' <summary>TIPOS_REMITO_VENTA (one row per value of TiposRemitoVentaENUM).</summary>
Public Class oTIPOS_REMITO_VENTA

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_REMITO_VENTA")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the TiposRemitoVentaENUM rows are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_REMITO_VENTA", GetType(TiposRemitoVentaENUM))
    End Sub

    ''' <summary>
    ''' Reads the DESCRIPCION column of TIPOS_REMITO_VENTA for key tipo.
    ''' </summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal tipo As Integer) As String
        Return mTablasTipos.TEXTO("TIPOS_REMITO_VENTA", "DESCRIPCION", tipo)
    End Function

End Class

''' <summary>TIPOS_RENGLON_ORDENES_COMPRA (rows added by the program).</summary>
Public Class oTIPOS_RENGLON_ORDENES_COMPRA

    ''' <summary>
    ''' Only the table; TIPOS_RENGLON_ORDENES_COMPRA starts empty.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_RENGLON_ORDENES_COMPRA")
    End Sub

End Class

''' <summary>TIPOS_RETENCION_ORDENES_PAGO (one row per value of TiposRetencionOrdenesPagoENUM).</summary>
Public Class oTIPOS_RETENCION_ORDENES_PAGO

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_RETENCION_ORDENES_PAGO")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the rows are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_RETENCION_ORDENES_PAGO", GetType(TiposRetencionOrdenesPagoENUM))
    End Sub

End Class

''' <summary>TIPOS_TIQUE_BASCULA_FINAL (rows added by the program).</summary>
Public Class oTIPOS_TIQUE_BASCULA_FINAL

    ''' <summary>
    ''' Only the table; no rows at CREATE.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_TIQUE_BASCULA_FINAL")
    End Sub

End Class

''' <summary>TIPOS_TRIBUTO_AFIP (one row per value of TiposTributoAfipENUM).</summary>
Public Class oTIPOS_TRIBUTO_AFIP

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_TRIBUTO_AFIP")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the TiposTributoAfipENUM rows are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_TRIBUTO_AFIP", GetType(TiposTributoAfipENUM))
    End Sub

End Class

''' <summary>TIPOS_VALIDACION_DOCUMENTOS_AFIP (one row per value of TiposValidacionDOCUMENTOS_AFIP).</summary>
Public Class oTIPOS_VALIDACION_DOCUMENTOS_AFIP

    ''' <summary>
    ''' Table, then rows, on trs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_VALIDACION_DOCUMENTOS_AFIP")
        INICIALIZA(trs)
    End Sub

    ''' <summary>
    ''' Private, so the TiposValidacionDOCUMENTOS_AFIP rows are written only when CREATE runs.
    ''' </summary>
    Private Shared Sub INICIALIZA(ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.INICIALIZA_ENUM(trs, "TIPOS_VALIDACION_DOCUMENTOS_AFIP", GetType(TiposValidacionDOCUMENTOS_AFIP))
    End Sub

End Class

''' <summary>TIPOS_VALOR_TESORERIA (rows added by the program).</summary>
Public Class oTIPOS_VALOR_TESORERIA

    ''' <summary>
    ''' Only the table; TIPOS_VALOR_TESORERIA starts empty until other code writes rows into it.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mTablasTipos.CREATE_TABLA(trs, "TIPOS_VALOR_TESORERIA")
    End Sub

End Class
