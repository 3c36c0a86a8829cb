''' <summary>
''' Queue of electronic vouchers waiting for their authorisation (COLA_VENTAS_FACTURAS): the voucher
''' as it will be issued, with the columns of VENTAS_FACTURAS plus ESTADO. Once authorised it is
''' copied to VENTAS_FACTURAS (oVENTAS_FACTURAS.INSERT_FROM_COLA_VENTAS_FACTURAS) and the queue row
''' is marked BORRADO with the state it ended in; a discarded one is marked the same way.
''' </summary>
Public Class oCOLA_VENTAS_FACTURAS

    Public Const TABLE_NAME As String = "COLA_VENTAS_FACTURAS"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The queue adds only ESTADO to the shared column list, which must end with its own
        ' separator for the text to parse. The key matches the draft and voucher tables, so a row
        ' keeps its local and register shape across them.
        EJECUTAR_VENTAS(trs, "CREATE TABLE COLA_VENTAS_FACTURAS (" & oVENTAS_FACTURAS.COLUMNAS & " ESTADO TINYINT, CONSTRAINT PK_COLA_VENTAS_FACTURAS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO))")
    End Sub

    ''' <summary>Queued vouchers with their own columns and the descriptions of their codes (state, document, IVA and sale conditions, province, concept, seller); callers add WHERE on COLA_VENTAS_FACTURAS columns.</summary>
    Public Shared ReadOnly Property SQL As String
        Get
            ' LEFT JOIN so a voucher of a type missing from TIPOS_COMPROBANTE still lists, with
            ' NULL descriptions. MONTO_TASA_FORESTAL is the amount times the type's sign, with a
            ' NULL sign read as 1 and a NULL amount as 0: sign -1 and 150 give -150. TEXTO_BUSCAR
            ' pads NUMERO1 to 5 and NUMERO2 to 8 digits after LTRIM(STR()) drops STR's leading
            ' spaces: 3 and 1234 give "00003-00001234", then the name and document, each NULL read
            ' as "".
            Return "SELECT COLA_VENTAS_FACTURAS.*, TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, TIPOS_COMPROBANTE.DESCRIPCION_CORTA AS DESCRIPCION_CORTA_TIPO_COMPROBANTE, " &
                   "(SELECT TIPOS_ESTADO_COLA.DESCRIPCION FROM TIPOS_ESTADO_COLA WHERE TIPOS_ESTADO_COLA.TIPO = COLA_VENTAS_FACTURAS.ESTADO) AS DESCRIPCION_TIPO_ESTADO_COLA, " &
                   "(SELECT TIPOS_DOCUMENTO.DESCRIPCION FROM TIPOS_DOCUMENTO WHERE TIPOS_DOCUMENTO.TIPO = COLA_VENTAS_FACTURAS.TIPO_DOCUMENTO) AS DESCRIPCION_TIPO_DOCUMENTO, " &
                   "(SELECT TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES WHERE TIPOS_CONDICION_IVA_CLIENTES.TIPO = COLA_VENTAS_FACTURAS.CONDICION_IVA) AS DESCRIPCION_CONDICION_IVA, " &
                   "(SELECT TIPOS_CONDICION_VENTA.DESCRIPCION FROM TIPOS_CONDICION_VENTA WHERE TIPOS_CONDICION_VENTA.TIPO = COLA_VENTAS_FACTURAS.CONDICION_VENTA) AS DESCRIPCION_CONDICION_VENTA, " &
                   "(SELECT TIPOS_PROVINCIA.NOMBRE FROM TIPOS_PROVINCIA WHERE TIPOS_PROVINCIA.CODIGO = COLA_VENTAS_FACTURAS.CODIGO_PROVINCIA) AS NOMBRE_PROVINCIA, " &
                   "ISNULL(TIPOS_COMPROBANTE.SIGNO, 1) * ISNULL(COLA_VENTAS_FACTURAS.IMPORTE_TASA_FORESTAL, 0) AS MONTO_TASA_FORESTAL, " &
                   "(SELECT TIPOS_CONCEPTO_FE.DESCRIPCION FROM TIPOS_CONCEPTO_FE WHERE TIPOS_CONCEPTO_FE.TIPO = COLA_VENTAS_FACTURAS.TIPO_CONCEPTO_FE) AS DESCRIPCION_TIPO_CONCEPTO_FE, " &
                   "(SELECT TABLA_VENDEDORES.NOMBRE FROM TABLA_VENDEDORES WHERE TABLA_VENDEDORES.REGISTRO_CUIT = COLA_VENTAS_FACTURAS.REGISTRO_CUIT AND TABLA_VENDEDORES.NUMERO = COLA_VENTAS_FACTURAS.NUMERO_VENDEDOR) AS NOMBRE_VENDEDOR, " &
                   "RIGHT('00000' + LTRIM(STR(COLA_VENTAS_FACTURAS.NUMERO1)), 5) + '-' + RIGHT('00000000' + LTRIM(STR(COLA_VENTAS_FACTURAS.NUMERO2)), 8) + ' ' + ISNULL(COLA_VENTAS_FACTURAS.NOMBRE, '') + ' ' + ISNULL(COLA_VENTAS_FACTURAS.NUMERO_DOCUMENTO, '') AS TEXTO_BUSCAR " &
                   "FROM COLA_VENTAS_FACTURAS LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COLA_VENTAS_FACTURAS.TIPO_COMPROBANTE"
        End Get
    End Property

    ''' <summary>
    ''' Queues a voucher with its lines, taxes and links, in the shape of oVENTAS_FACTURAS.INSERT; returns its
    ''' register in the queue. The payments of dataset_tesoreria, with the IVA retention, are queued as its
    ''' entry in COLA_ASIENTOS_TESORERIA (movement TABLA_COLA_FACTURAS), which the voucher takes when issued.
    ''' </summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal tipo_regimen As Integer, ByVal tipo_forma_emision As Integer, ByVal fecha As Date, ByVal tipo_comprobante As Short, ByVal letra As String,
                                  ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal numero2_hasta As Integer, ByVal numero_cliente As Integer, ByVal condicion_iva As Integer, ByVal tipo_documento As Integer,
                                  ByVal numero_documento As String, ByVal nombre As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String, ByVal localidad As String,
                                  ByVal cp As String, ByVal codigo_provincia As Integer, ByVal pais As String, ByVal condicion_venta As Integer, ByVal tipo_concepto As Integer,
                                  Optional ByVal fecha_desde As Date = Nothing, Optional ByVal fecha_hasta As Date = Nothing, Optional ByVal fecha_vence As Date = Nothing, Optional ByVal porcentaje_descuento As Decimal = 0,
                                  Optional ByVal importe_descuento As Decimal = 0, Optional ByVal importe_gravado As Decimal = 0, Optional ByVal importe_exento As Decimal = 0, Optional ByVal importe_no_gravado As Decimal = 0,
                                  Optional ByVal importe_iva As Decimal = 0, Optional ByVal importe_impuestos_internos As Decimal = 0, Optional ByVal importe_impuesto_iclygn As Decimal = 0, Optional ByVal importe_impuesto_th As Decimal = 0,
                                  Optional ByVal importe_percepcion_iva_no_categorizado As Decimal = 0, Optional ByVal importe_percepcion_iva As Decimal = 0, Optional ByVal importe_percepcion_iibb As Decimal = 0,
                                  Optional ByVal importe_percepcion_municipal As Decimal = 0, Optional ByVal importe_tasa_forestal As Decimal = 0, Optional ByVal importe_otros_tributos As Decimal = 0,
                                  Optional ByVal importe_total As Decimal = 0, Optional ByVal importe_contado As Decimal = 0, Optional ByVal redondeo_contable As Decimal = 0, Optional ByVal redondeo_fiscal As Decimal = 0,
                                  Optional ByVal descripcion As String = "", Optional ByVal numero_vendedor As Integer = Integer.MinValue, Optional ByVal tipo_control_entrega As Integer = 0, Optional ByVal numero_almacen As Integer = 0,
                                  Optional ByVal numero_caei As String = "", Optional ByVal fecha_vence_caei As Date = Nothing, Optional ByVal importe_pagado As Decimal = 0, Optional ByVal importe_otros_creditos As Decimal = 0,
                                  Optional ByVal numero_caja As Integer = 0, Optional ByVal numero_cierre_caja As Integer = 0, Optional ByVal numero_local_factura As Integer = Integer.MinValue,
                                  Optional ByVal registro_factura As Integer = Integer.MinValue, Optional ByVal registro_presupuesto As Integer = Integer.MinValue, Optional ByVal codigo_estado As Integer = 1,
                                  Optional ByVal tipo_evento_electronico As Integer = 1, Optional ByVal registro_primer_ejemplar As Integer = Integer.MinValue, Optional ByVal numero_unidad_negocio As Integer = 0,
                                  Optional ByVal numero_establecimiento As Integer = 0, Optional ByVal tipo_moneda As Integer = 1, Optional ByVal cotizacion_moneda As Decimal = 1,
                                  Optional ByVal tipo_cobranza_factura_credito As Integer = 0, Optional ByVal incobrable As Boolean = False, Optional ByVal dataset_factura As DataSetVENTAS_FACTURAS = Nothing,
                                  Optional ByVal dataset_otro As DataSet = Nothing, Optional ByVal dataset_tesoreria As DataSet = Nothing, Optional ByVal retencion_iva As mTiposGeneral.TRetencionSufridaIVA = Nothing,
                                  Optional ByVal otro As Object = Nothing, Optional ByVal version As String = "") As Integer
        ' The "COLA_" prefix makes INSERTAR write the queue row and its child rows in the caller's
        ' transaction. Committing or rolling back is left to the caller.
        Dim registro As Integer = oVENTAS_FACTURAS.INSERTAR("COLA_", trs, tipo_regimen, tipo_forma_emision, fecha, tipo_comprobante, letra, numero1, numero2, numero2_hasta, numero_cliente, condicion_iva, tipo_documento, numero_documento, nombre, calle, numero_casa, piso, dpto, localidad, cp, codigo_provincia, pais, condicion_venta, tipo_concepto, fecha_desde, fecha_hasta, fecha_vence, porcentaje_descuento, importe_descuento, importe_gravado, importe_exento, importe_no_gravado, importe_iva, importe_impuestos_internos, importe_impuesto_iclygn, importe_impuesto_th, importe_percepcion_iva_no_categorizado, importe_percepcion_iva, importe_percepcion_iibb, importe_percepcion_municipal, importe_tasa_forestal, importe_otros_tributos, importe_total, importe_contado, redondeo_contable, redondeo_fiscal, descripcion, numero_vendedor, tipo_control_entrega, numero_almacen, numero_caei, fecha_vence_caei, importe_pagado, importe_otros_creditos, numero_caja, numero_cierre_caja, numero_local_factura, registro_factura, registro_presupuesto, codigo_estado, tipo_evento_electronico, registro_primer_ejemplar, numero_unidad_negocio, numero_establecimiento, tipo_moneda, cotizacion_moneda, tipo_cobranza_factura_credito, incobrable, dataset_factura, dataset_otro, dataset_tesoreria, retencion_iva, otro, version)
        ' Any DataSet other than DataSetASIENTOS_TESORERIA, or Nothing, yields no queued entry.
        Dim tesoreria = TryCast(dataset_tesoreria, DataSetASIENTOS_TESORERIA)
        ' An entry is queued only when there is at least one line; zero lines skip the three steps
        ' below.
        If tesoreria IsNot Nothing AndAlso tesoreria.ASIENTOS_TESORERIA_IMPUTACIONES.Count > 0 Then
            ' The entry is first built through the regular treasury insert, tagged as movement
            ' TABLA_COLA_FACTURAS of the queue register just created and of this local.
            ' tipo_documento, tipo_moneda and numero_caja must fit in a Short or CShort throws
            ' OverflowException.
            Dim asiento As Integer = oASIENTOS_TESORERIA.INSERT(trs, mTiposGeneral.TiposMovimientosTesoreriaENUM.TABLA_COLA_FACTURAS, CByte(P_NUMERO_LOCAL), registro, tipo_comprobante, fecha, oTIPOS_COMPROBANTE.SELECT_DESCRIPCION_CORTA(tipo_comprobante), letra, numero1, numero2, numero_cliente, Integer.MinValue, CShort(tipo_documento), numero_documento, nombre, descripcion, importe_pagado, CShort(tipo_moneda), cotizacion_moneda, CShort(numero_caja), numero_cierre_caja, tesoreria, retencion_iva)
            ' Copies the entry just written from the regular tables (prefix "") to the COLA_
            ' tables, keeping this local on both sides and the same movement link.
            oVENTAS_FACTURAS.COPIAR_ASIENTO(trs, "", "COLA_", P_NUMERO_LOCAL, asiento, P_NUMERO_LOCAL, mTiposGeneral.TiposMovimientosTesoreriaENUM.TABLA_COLA_FACTURAS, registro)
            ' Removes the regular entry once copied, so after this call the entry exists only in
            ' the queue tables. Dropping this step would leave a live entry for a voucher not yet
            ' issued.
            oASIENTOS_TESORERIA.DELETE(trs, CByte(P_NUMERO_LOCAL), asiento)
        End If
        Return registro
    End Function

    ''' <summary>Queues a draft as voucher numero_comprobante of point of sale punto_venta (see oVENTAS_FACTURAS.INSERT_FROM_BORRADOR_VENTAS_FACTURAS); returns its register in the queue.</summary>
    Public Shared Function INSERT_FROM_BORRADOR_VENTAS_FACTURAS(ByVal registro_borrador As Integer, ByVal punto_venta As Integer, ByVal numero_comprobante As Integer, ByVal tipo_actividad As mTiposGeneral.TiposActividadENUM) As Integer
        ' Only the "COLA_" prefix is chosen here; finding the draft, numbering and writing are
        ' done by EMITIR_BORRADOR.
        Return oVENTAS_FACTURAS.EMITIR_BORRADOR("COLA_", registro_borrador, punto_venta, numero_comprobante, tipo_actividad)
    End Function

    ''' <summary>
    ''' Reads one column of a queued row by key; the readers below treat Nothing as the row or value
    ''' being absent.
    ''' </summary>
    Private Shared Function V(ByVal columna As String, ByVal numero_local As Integer, ByVal registro As Integer) As Object
        Return VALOR_DOCUMENTO(TABLE_NAME, columna, numero_local, registro)
    End Function

    ''' <summary>Queued vouchers still waiting (not marked BORRADO), of the company; of one way of issuing when tipo_forma_emision is given.</summary>
    Public Shared Function SELECT_CANTIDAD_PENDIENTES(Optional ByVal tipo_forma_emision As Integer = 0) As Integer
        ' A NULL BORRADO counts as still waiting, and a NULL HOJA as 1, so only rows with HOJA 1
        ' or NULL count. With tipo_forma_emision 0 the filter is left out of the text and @FORMA
        ' is passed unused. Rows are counted across every local of the company.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM COLA_VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND ISNULL(BORRADO, 0) = 0 AND ISNULL(HOJA, 1) = 1" &
                                   If(tipo_forma_emision = 0, "", " AND TIPO_FORMA_EMISION = @FORMA"), Nothing, "@FORMA", tipo_forma_emision))
    End Function

    ''' <summary>True when a voucher of that type and number is waiting in the queue.</summary>
    Public Shared Function EXISTE(ByVal tipo_comprobante As Integer, ByVal numero1 As Integer, ByVal numero2 As Integer) As Boolean
        ' Rows marked BORRADO are left out, so a number whose voucher was issued or discarded no
        ' longer blocks queuing it again.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM COLA_VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_COMPROBANTE = @TIPO AND NUMERO1 = @NUMERO1 AND NUMERO2 = @NUMERO2 AND ISNULL(BORRADO, 0) = 0", Nothing,
                                   "@TIPO", tipo_comprobante, "@NUMERO1", numero1, "@NUMERO2", numero2)) > 0
    End Function

    Public Shared Function EXISTE_CLIENTE(ByVal numero_cliente As Integer) As Boolean
        ' Same BORRADO rule: a client with only issued or discarded queue rows gives False.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM COLA_VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CLIENTE = @NUMERO AND ISNULL(BORRADO, 0) = 0", Nothing, "@NUMERO", numero_cliente)) > 0
    End Function

    Public Shared Function SELECT_BORRADO(ByVal numero_local As Integer, ByVal registro As Integer) As Boolean
        Dim o As Object = V("BORRADO", numero_local, registro)
        ' AndAlso stops before CBool when the value is Nothing, giving False.
        Return o IsNot Nothing AndAlso CBool(o)
    End Function

    Public Shared Function SELECT_FLAG_ARCHIVAR(ByVal numero_local As Integer, ByVal registro As Integer) As Boolean
        Dim o As Object = V("FLAG_ARCHIVAR", numero_local, registro)
        ' Same rule as SELECT_BORRADO: Nothing reads as False.
        Return o IsNot Nothing AndAlso CBool(o)
    End Function

    Public Shared Function SELECT_FECHA(ByVal numero_local As Integer, ByVal registro As Integer) As Date
        Dim o As Object = V("FECHA", numero_local, registro)
        ' A missing row gives the Date default, year 1, not an exception.
        Return If(o Is Nothing, Nothing, CDate(o))
    End Function

    Public Shared Function SELECT_NUMERO1(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Dim o As Object = V("NUMERO1", numero_local, registro)
        ' 0 when there is no such row; the same holds for NUMERO2 and the voucher type below.
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    Public Shared Function SELECT_NUMERO2(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Dim o As Object = V("NUMERO2", numero_local, registro)
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    Public Shared Function SELECT_TIPO_COMPROBANTE(ByVal numero_local As Integer, ByVal registro As Integer) As Short
        Dim o As Object = V("TIPO_COMPROBANTE", numero_local, registro)
        Return If(o Is Nothing, 0S, CShort(o))
    End Function

    ''' <summary>Takes the voucher out of the queue, recording the state it ended in.</summary>
    Public Shared Sub UPDATE_BORRADO_TRUE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal estado As mTiposGeneral.TiposEstadoColaENUM)
        ' The row stays in the table with its key, so by-key readers still find it, while EXISTE,
        ' EXISTE_CLIENTE and SELECT_CANTIDAD_PENDIENTES skip it. F_BORR takes this machine's
        ' clock, and estado is stored in a TINYINT, so its value must be 0 to 255.
        EJECUTAR_VENTAS(trs, "UPDATE COLA_VENTAS_FACTURAS SET BORRADO = 1, F_BORR = @F, ESTADO = @ESTADO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                        "@F", Date.Now, "@ESTADO", CInt(estado), "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub

    ''' <summary>Puts the voucher back in the queue with the given state.</summary>
    Public Shared Sub UPDATE_BORRADO_FALSE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal estado As mTiposGeneral.TiposEstadoColaENUM)
        ' Clearing F_BORR keeps a time only while the row is marked, and the row counts again as
        ' waiting in the queue queries.
        EJECUTAR_VENTAS(trs, "UPDATE COLA_VENTAS_FACTURAS SET BORRADO = 0, F_BORR = NULL, ESTADO = @ESTADO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                        "@ESTADO", CInt(estado), "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub
End Class
