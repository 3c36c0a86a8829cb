''' <summary>
''' Draft vouchers (BORRADOR_VENTAS_FACTURAS): vouchers prepared in bulk (from billing lists) with the
''' columns of VENTAS_FACTURAS, kept in this local database until they are issued through
''' oVENTAS_FACTURAS / oCOLA_VENTAS_FACTURAS.INSERT_FROM_BORRADOR_VENTAS_FACTURAS.
''' </summary>
Public Class oBORRADOR_VENTAS_FACTURAS

    ''' <summary>
    ''' Key for the document helpers below (VALOR_DOCUMENTO, ASIGNA_DOCUMENTO) and the last table
    ''' cleared in DELETE.
    ''' </summary>
    Public Const TABLE_NAME As String = "BORRADOR_VENTAS_FACTURAS"

    Public Enum Campos
        NUMERO_CBU
    End Enum

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The draft table shares oVENTAS_FACTURAS.COLUMNAS with the voucher and queue tables. The
        ' CONSTRAINT clause follows the list directly, so that list has to end with its own
        ' separator. The key is the company, local and register, the same as COLA_VENTAS_FACTURAS.
        EJECUTAR_VENTAS(trs, "CREATE TABLE BORRADOR_VENTAS_FACTURAS (" & oVENTAS_FACTURAS.COLUMNAS & " CONSTRAINT PK_BORRADOR_VENTAS_FACTURAS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO))")
    End Sub

    ''' <summary>
    ''' Saves a draft of this local database with its lines, taxes and order links, in a transaction
    ''' of its own, and returns its register. Unset numbers (MinValue) are stored as NULL;
    ''' importe_saldo is not stored (the balance is total less paid less other credits).
    ''' </summary>
    Public Shared Function INSERT(ByVal fecha As Date, ByVal tipo_regimen As Integer, ByVal tipo_forma_emision As Integer, ByVal tipo_comprobante As Short, ByVal numero_cliente As Integer, ByVal condicion_iva As Integer,
                                  ByVal tipo_documento As Integer, ByVal numero_documento As String, ByVal nombre As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String,
                                  ByVal localidad As String, ByVal cp As String, ByVal codigo_provincia As Integer, ByVal condicion_venta As Integer, ByVal tipo_concepto As Integer, ByVal fecha_desde As Date,
                                  ByVal fecha_hasta As Date, ByVal fecha_vence As Date, ByVal porcentaje_descuento As Decimal, ByVal importe_descuento As Decimal, ByVal importe_gravado As Decimal, ByVal importe_exento As Decimal,
                                  ByVal importe_no_gravado As Decimal, ByVal importe_iva As Decimal, ByVal importe_impuestos_internos As Decimal, ByVal importe_impuesto_iclygn As Decimal, ByVal importe_impuesto_th As Decimal,
                                  ByVal importe_percepcion_iva_no_categorizado As Decimal, ByVal importe_percepcion_iva As Decimal, ByVal importe_percepcion_iibb As Decimal, ByVal importe_percepcion_municipal As Decimal,
                                  ByVal importe_tasa_forestal As Decimal, ByVal importe_otros_tributos As Decimal, ByVal importe_total As Decimal, ByVal importe_contado As Decimal, ByVal redondeo_contable As Decimal,
                                  ByVal descripcion As String, ByVal numero_vendedor As Integer, ByVal tipo_control_entrega As Integer, ByVal numero_almacen As Integer, ByVal importe_saldo As Decimal,
                                  ByVal numero_caja As Integer, ByVal numero_unidad_negocio As Integer, ByVal numero_establecimiento As Integer, ByVal tipo_moneda As Integer, ByVal cotizacion_moneda As Decimal,
                                  ByVal dataset_factura As DataSetVENTAS_FACTURAS) As Integer
        ' A new connection and transaction of its own, not a caller's, so a draft can't be saved
        ' as part of a wider transaction. If INSERTAR throws, Commit is skipped and disposing the
        ' uncommitted SqlTransaction rolls the whole draft back.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using trs As SqlClient.SqlTransaction = cn.BeginTransaction
                ' The "BORRADOR_" prefix sends the rows to the draft tables. Arguments go in the
                ' same order as in oCOLA_VENTAS_FACTURAS.INSERT. A draft has no letter, point of
                ' sale or number yet (""/0/0/0), and pais is "". It also has no fiscal rounding,
                ' CAEI, amount paid, other credits or closing number. Invoice, budget and
                ' first-copy links stay MinValue, state and electronic event are 1, and no
                ' treasury dataset or IVA retention is passed. Store and register numbers equal to
                ' Short.MinValue (-32768) become 0; any other value, e.g. 3, goes through
                ' unchanged.
                Dim registro As Integer = oVENTAS_FACTURAS.INSERTAR("BORRADOR_", trs, tipo_regimen, tipo_forma_emision, fecha, tipo_comprobante, "", 0, 0, 0, numero_cliente, condicion_iva, tipo_documento,
                                                                    numero_documento, nombre, calle, numero_casa, piso, dpto, localidad, cp, codigo_provincia, "", condicion_venta, tipo_concepto,
                                                                    fecha_desde, fecha_hasta, fecha_vence, porcentaje_descuento, importe_descuento, importe_gravado, importe_exento, importe_no_gravado,
                                                                    importe_iva, importe_impuestos_internos, importe_impuesto_iclygn, importe_impuesto_th, importe_percepcion_iva_no_categorizado,
                                                                    importe_percepcion_iva, importe_percepcion_iibb, importe_percepcion_municipal, importe_tasa_forestal, importe_otros_tributos,
                                                                    importe_total, importe_contado, redondeo_contable, 0D, descripcion, numero_vendedor, tipo_control_entrega,
                                                                    If(numero_almacen = Short.MinValue, 0, numero_almacen), "", Nothing, 0D, 0D, If(numero_caja = Short.MinValue, 0, numero_caja), 0,
                                                                    Integer.MinValue, Integer.MinValue, Integer.MinValue, 1, 1, Integer.MinValue, numero_unidad_negocio, numero_establecimiento,
                                                                    tipo_moneda, cotizacion_moneda, 0, False, dataset_factura, Nothing, Nothing, Nothing, Nothing, "")
                ' Commit only after every row of the draft is written; the register is returned
                ' only on success.
                trs.Commit()
                Return registro
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Counts the client's drafts of the company across every local. Unlike the queue, drafts carry
    ''' no BORRADO filter, so every stored draft counts until DELETE removes it.
    ''' </summary>
    Public Shared Function EXISTE_CLIENTE(ByVal numero_cliente As Integer) As Boolean
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM BORRADOR_VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CLIENTE = @NUMERO", Nothing, "@NUMERO", numero_cliente)) > 0
    End Function

    ''' <summary>
    ''' Takes the local explicitly, unlike SELECT_TIPO_COMPROBANTE. When the helper returns Nothing
    ''' the result is 0 cast to the enum.
    ''' </summary>
    Public Shared Function SELECT_CONDICION_IVA(ByVal numero_local As Integer, ByVal registro As Integer) As mTiposGeneral.TiposCondicionIVAClientesENUM
        Dim o As Object = VALOR_DOCUMENTO(TABLE_NAME, "CONDICION_IVA", numero_local, registro)
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    ''' <summary>Voucher type of a draft of this local database.</summary>
    Public Shared Function SELECT_TIPO_COMPROBANTE(ByVal registro As Integer) As Short
        Dim o As Object = VALOR_DOCUMENTO(TABLE_NAME, "TIPO_COMPROBANTE", P_NUMERO_LOCAL, registro)
        Return If(o Is Nothing, 0S, CShort(o))
    End Function

    ''' <summary>
    ''' Runs in the caller's transaction, unlike INSERT and DELETE. It reaches only drafts of this
    ''' local database.
    ''' </summary>
    Public Shared Sub UPDATE_FECHA(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal fecha As Date)
        ASIGNA_DOCUMENTO(trs, TABLE_NAME, "FECHA", P_NUMERO_LOCAL, registro, fecha)
    End Sub

    ''' <summary>Deletes a draft of this local database with its lines, taxes and order links, in a transaction of its own.</summary>
    Public Shared Sub DELETE(ByVal registro As Integer)
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using trs As SqlClient.SqlTransaction = cn.BeginTransaction
                ' Child tables are cleared before the header so no lines, taxes or order links are
                ' left pointing to a missing draft. Each table, the header included, is touched
                ' only if EXISTE_TABLA finds it, so a database without one of the child tables
                ' still deletes the rest.
                For Each tabla As String In {"BORRADOR_VENTAS_FACTURAS_ITEMS", "BORRADOR_VENTAS_FACTURAS_IMPUESTOS", "BORRADOR_VENTAS_FACTURAS_PEDIDOS", TABLE_NAME}
                    If oVENTAS_FACTURAS.EXISTE_TABLA(trs, tabla) Then BORRAR_FILAS(trs, tabla, P_NUMERO_LOCAL, registro)
                Next
                ' Everything found is deleted together; an exception before this line leaves every
                ' table as it was.
                trs.Commit()
            End Using
        End Using
    End Sub
End Class
