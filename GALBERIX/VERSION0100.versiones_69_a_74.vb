' Upgrade steps that move the SQL Server database schema from version 68 up to 74, one public Sub
' per target version. Each Sub gets an open SqlTransaction and runs all its work on trs.Connection
' inside that transaction: raw ALTER/UPDATE/DROP commands, plus CREATE, INSERT and INICIALIZA
' calls on module-level table objects. A recurring pattern adds a nullable column and then
' backfills existing rows with a separate UPDATE. Each Sub ends by writing its number through
' oVERSION, so the version mark commits or rolls back together with the changes. No step checks
' whether an object already exists, so each must run once and in ascending order; for example,
' version 70 drops a column that version 69 adds.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Partial Module VERSION0100

#Region "VERSIONES"

#Region "74"

    ''' <summary>
    ''' Schema step for version 74: accounting imputation tables and codes, cash registers and their
    ''' closings, and sales quotes, plus the security modules that expose them.
    ''' </summary>
    Public Sub ActualizaVersionBase74(ByVal trs As SqlTransaction)

        Dim numeroVersion As Integer = 74
        ' Every step in this module builds its date from this same tick count, so all six record
        ' an identical date in both the version row and the history row.
        Dim fechaVersion As DateTime = New DateTime(635676768000000000)
        Dim descripcion As String = ""

        ' Table creation is delegated to the table objects, which receive the same transaction and
        ' are undone with everything else if the caller rolls back.
        oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.CREATE(trs)
        oTABLA_IMPUTACIONES_CONTABLES_RECIBOS.CREATE(trs)
        oTABLA_IMPUTACIONES_CONTABLES_VENTAS.CREATE(trs)
        oTABLA_IMPUTACIONES_CONTABLES_ORDENES_PAGO.CREATE(trs)
        oTABLA_CUENTAS_CONTABLES.CREATE(trs)

        ' The treasury transaction type table is dropped outright, with its rows, before the
        ' imputation type tables below are created.
        Using cmd As New SqlCommand("DROP TABLE TIPOS_TRANSACCION_TESORERIA", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' These four calls create the type tables for the sales, purchases, payment orders and
        ' receipts imputation codes.
        oTIPOS_IMPUTACION_CONTABLE_VENTAS.CREATE(trs)
        oTIPOS_IMPUTACION_CONTABLE_COMPRAS.CREATE(trs)
        oTIPOS_IMPUTACION_CONTABLE_ORDENES_PAGO.CREATE(trs)
        oTIPOS_IMPUTACION_CONTABLE_RECIBOS.CREATE(trs)

        ' Every CODIGO_IMPUTACION column added in this step uses the same NVARCHAR(14) width. None
        ' is backfilled, so existing rows keep NULL.
        Using cmd As New SqlCommand("ALTER TABLE TABLA_FAMILIAS_ITEMS ADD CODIGO_IMPUTACION_VENTAS NVARCHAR(14)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE TABLA_FAMILIAS_ITEMS ADD CODIGO_IMPUTACION_COMPRAS NVARCHAR(14)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE TABLA_CONCEPTOS_GASTOS ADD CODIGO_IMPUTACION NVARCHAR(14)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE TABLA_CUENTAS_TESORERIA ADD CODIGO_IMPUTACION NVARCHAR(14)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE RECIBOS ADD CODIGO_IMPUTACION NVARCHAR(14)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE ORDENES_PAGO ADD CODIGO_IMPUTACION NVARCHAR(14)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE TRANSACCIONES_TESORERIA ADD CODIGO_IMPUTACION NVARCHAR(14)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Widening to NVARCHAR(80) keeps the stored values.
        Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA ALTER COLUMN COMPROBANTE_TIPO NVARCHAR(80)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE VENTAS_REMITOS ALTER COLUMN NUMERO_VENDEDOR INT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Registers the imputation screen in the security module table under GESTION / ARCHIVOS.
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "ARCHIVOS", "IMPUTACIONES CONTABLES", True, True, True, True, False)

        ' The column is added nullable with no default, so existing sellers start as NULL until
        ' the UPDATE below runs.
        Using cmd As New SqlCommand("ALTER TABLE TABLA_VENDEDORES ADD ACTIVO BIT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' This runs as a separate command after the ALTER. SQL Server compiles a batch before
        ' running it and would not see a column added in that same batch. Every existing seller
        ' becomes active (1).
        Using cmd As New SqlCommand("UPDATE TABLA_VENDEDORES SET ACTIVO = 1", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' The cash register and cash closing tables must exist before the treasury entries below
        ' get their register number and closing reference.
        oTABLA_CAJAS.CREATE(trs)
        oCIERRES_CAJA.CREATE(trs)

        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "ARCHIVOS", "CUENTAS CONTABLES", True, True, True, True, False)
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "LISTADOS", "CONCEPTOS VENDIDOS POR CLIENTE", True, False, False, False, True)
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "LISTADOS", "CONCEPTOS COMPRADOS POR PROVEEDOR", True, False, False, False, True)
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "ARCHIVOS", "CAJAS", True, True, True, True, False)
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "MOVIMIENTOS", "TURNOS DE CAJA", True, True, True, True, False)
        ' The column is added first, then indexed together with REGISTRO_CUIT, then backfilled.
        ' Each statement is its own command, so the index build sees the new column.
        Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA ADD NUMERO_CAJA SMALLINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("CREATE INDEX IX_NUMERO_CAJA ON ASIENTOS_TESORERIA (REGISTRO_CUIT, NUMERO_CAJA)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Every existing treasury entry is assigned to register 1, so the new index has no NULL
        ' register numbers for old rows.
        Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA SET NUMERO_CAJA = 1", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' No backfill here, so existing entries keep NULL as their closing reference.
        Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA ADD REGISTRO_CIERRE_CAJA INT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Payment method types are initialized at this point, after the cash tables exist.
        oTIPOS_MEDIO_PAGO.INICIALIZA(trs)

        ' Header, items and taxes tables for sales quotes. The quote counter and validity-days
        ' columns below depend on them.
        oVENTAS_PRESUPUESTOS.CREATE(trs)
        oVENTAS_PRESUPUESTOS_ITEMS.CREATE(trs)
        oVENTAS_PRESUPUESTOS_IMPUESTOS.CREATE(trs)

        ' Each point of sale gets a quote counter, and the next line starts it at 0 for every
        ' existing row.
        Using cmd As New SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD NUMERO_PRESUPUESTO INT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE TABLA_PUNTOS_VENTA SET NUMERO_PRESUPUESTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Validity days per CUIT row start at 0 for every existing row.
        Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD DIAS_VIGENCIA_PRESUPUESTO SMALLINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE TABLA_CUITS SET DIAS_VIGENCIA_PRESUPUESTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' This link from an invoice to a quote is left NULL for existing invoices.
        Using cmd As New SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD REGISTRO_PRESUPUESTO INT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using


        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "ARCHIVOS", "CLASES DE ITEMS", True, True, True, True, False)

        ' Deleting before inserting means the FAMILIA DE ITEMS row ends up with exactly the flags
        ' passed on the next line, whatever it held before.
        oSEGURIDAD_MODULOS.DELETE(trs, "GESTION", "ARCHIVOS", "FAMILIA DE ITEMS")
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "ARCHIVOS", "FAMILIA DE ITEMS", True, True, True, True, False)

        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "MOVIMIENTOS", "PRESUPUESTOS DE VENTA", True, True, True, True, True)

        ' The version number is written only after every preceding step has run without throwing,
        ' and inside the same transaction.
        oVERSION.UPDATE_VERSION(trs, numeroVersion, fechaVersion)

        ' Stores the running application's ProductVersion next to the schema number and date,
        ' giving a per-upgrade history entry.
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numeroVersion, Application.ProductVersion, fechaVersion, descripcion)

    End Sub

#End Region

#Region "73"

    ''' <summary>
    ''' Version 73 only widens the sale item description to NVARCHAR(255), then records the version.
    ''' </summary>
    Public Sub ActualizaVersionBase73(ByVal trs As SqlTransaction)

        Dim numeroVersion As Integer = 73
        Dim fechaVersion As DateTime = New DateTime(635676768000000000)
        Dim descripcion As String = ""

        Using cmd As New SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ALTER COLUMN DESCRIPCION NVARCHAR(255)", trs.Connection, trs)
            ' Any result is discarded. The call matters only for running the ALTER inside the
            ' transaction.
            cmd.ExecuteScalar()
        End Using

        oVERSION.UPDATE_VERSION(trs, numeroVersion, fechaVersion)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numeroVersion, Application.ProductVersion, fechaVersion, descripcion)

    End Sub

#End Region

#Region "72"

    ''' <summary>
    ''' Schema step for version 72: point-of-sale audit dates, cancelled and delivered quantities on
    ''' invoice items, stock update and invoice/delivery-note control types, and the
    ''' invoice-to-invoice table.
    ''' </summary>
    Public Sub ActualizaVersionBase72(ByVal trs As SqlTransaction)

        Dim numeroVersion As Integer = 72
        Dim fechaVersion As DateTime = New DateTime(635676768000000000)
        Dim descripcion As String = ""

        Using cmd As New SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD F_ALTA DATETIME", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD F_MODI DATETIME", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Added nullable and then set to 0 in the next command, so every existing invoice item
        ' starts with nothing cancelled.
        Using cmd As New SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD CANTIDAD_ANULADO FLOAT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET CANTIDAD_ANULADO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD OBSERVACIONES NVARCHAR(255)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE VENTAS_REMITOS_ITEMS ADD OBSERVACIONES NVARCHAR(255)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE VENTAS_FACTURAS ALTER COLUMN DESCRIPCION NVARCHAR(200)", trs.Connection, trs)
            cmd.ExecuteScalar()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE VENTAS_FACTURAS_REMITOS ALTER COLUMN CANTIDAD FLOAT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_FE_REMITOS ALTER COLUMN CANTIDAD FLOAT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' A correlated subquery recomputes CANTIDAD_REMITIDO for each invoice item. It sums the
        ' CANTIDAD of the delivery-note rows that match on REGISTRO_CUIT, REGISTRO and RENGLON,
        ' then rounds to two decimals. For example, rows of 1.25 and 2.333 sum to 3.583, which is
        ' stored as 3.58.
        Using cmd As New SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET CANTIDAD_REMITIDO = ROUND((SELECT SUM(CANTIDAD) FROM VENTAS_FACTURAS_REMITOS WHERE VENTAS_FACTURAS_REMITOS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS_REMITOS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO AND VENTAS_FACTURAS_REMITOS.RENGLON = VENTAS_FACTURAS_ITEMS.RENGLON), 2)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' SUM over no matching rows yields NULL, so items without any delivery note are set to 0
        ' here instead of staying NULL.
        Using cmd As New SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET CANTIDAD_REMITIDO = 0 WHERE CANTIDAD_REMITIDO IS NULL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE VENTAS_REMITOS ADD TIPO_ACTUALIZACION_STOCK TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Concatenating CByte(2) puts the literal 2 into the SQL text, and every existing delivery
        ' note gets that stock update type. The same value is used for purchase invoices below.
        Using cmd As New SqlCommand("UPDATE VENTAS_REMITOS SET TIPO_ACTUALIZACION_STOCK = " & CByte(2), trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD TIPO_ACTUALIZACION_STOCK TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE COMPRAS_FACTURAS SET TIPO_ACTUALIZACION_STOCK = " & CByte(2), trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' The facturation control setting gets a column on the CUIT table, and every existing CUIT
        ' row gets value 1.
        Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD TIPO_CONTROL_FACTURACION_REMITOS TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE TABLA_CUITS SET TIPO_CONTROL_FACTURACION_REMITOS = " & CByte(1), trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' The old per-profile column is dropped without its values being copied; the per-CUIT
        ' value set above is what remains.
        Using cmd As New SqlCommand("ALTER TABLE TABLA_PERFILES_VENTAS DROP COLUMN TIPO_CONTROL_FACTURACION_REMITOS", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        oVENTAS_FACTURAS_FACTURAS.CREATE(trs)


        ' Adds one control entry type, identified by the enum member, with display text "OTRO" and
        ' a fixed description.
        oTIPOS_CONTROL_ENTREGA_FACTURA.INSERT(trs, mTiposGeneral.TiposControlEntregaFacturaVentaENUM.TIPO_CONTROL_ENTREGA_DESCONOCIDO, "OTRO", "No aparece en factura sin remitir ni genera actualizaciones en stock.")

        oTIPOS_CONTROL_FACTURACION_REMITO.INICIALIZA(trs)

        oTIPOS_PORCENTAJE_IVA.INICIALIZA(trs)

        oVERSION.UPDATE_VERSION(trs, numeroVersion, fechaVersion)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numeroVersion, Application.ProductVersion, fechaVersion, descripcion)

    End Sub

#End Region

#Region "71"

    ''' <summary>
    ''' Schema step for version 71: splits the ticket item description length into separate invoice
    ''' and final-consumer settings, and adds a Z closing date per point of sale.
    ''' </summary>
    Public Sub ActualizaVersionBase71(ByVal trs As SqlTransaction)

        Dim numeroVersion As Integer = 71
        Dim fechaVersion As DateTime = New DateTime(635676768000000000)
        Dim descripcion As String = ""

        Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD LONGITUD_DESCRIPCION_ITEM_TIQUE_FACTURA TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD LONGITUD_DESCRIPCION_ITEM_TIQUE_CF TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("UPDATE TABLA_CUITS SET LONGITUD_DESCRIPCION_ITEM_TIQUE_FACTURA = LONGITUD_DESCRIPCION_ITEM_TICKET", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' The final-consumer setting does not inherit the old value; every CUIT row gets a fixed
        ' 20.
        Using cmd As New SqlCommand("UPDATE TABLA_CUITS SET LONGITUD_DESCRIPCION_ITEM_TIQUE_CF = 20", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS DROP COLUMN LONGITUD_DESCRIPCION_ITEM_TICKET", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Added without a backfill, so every existing point of sale starts with no Z closing date.
        Using cmd As New SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD FECHA_CIERREZ DATETIME", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        oVERSION.UPDATE_VERSION(trs, numeroVersion, fechaVersion)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numeroVersion, Application.ProductVersion, fechaVersion, descripcion)

    End Sub

#End Region

#Region "70"

    ''' <summary>
    ''' Schema step for version 70: replaces the weighable-code length column that version 69 added
    ''' with one under a new name.
    ''' </summary>
    Public Sub ActualizaVersionBase70(ByVal trs As SqlTransaction)

        Dim numeroVersion As Integer = 70
        Dim fechaVersion As DateTime = New DateTime(635676768000000000)
        Dim descripcion As String = ""

        ' Drops LOGITUD_CODIGO_PESABLES, created by version 69, along with its values; nothing is
        ' copied to the new column.
        Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS DROP COLUMN LOGITUD_CODIGO_PESABLES", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD LONGITUD_CODIGO_PESABLES TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Every CUIT row gets 6, the same value version 69 wrote into the dropped column.
        Using cmd As New SqlCommand("UPDATE TABLA_CUITS SET LONGITUD_CODIGO_PESABLES = 6", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        oVERSION.UPDATE_VERSION(trs, numeroVersion, fechaVersion)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numeroVersion, Application.ProductVersion, fechaVersion, descripcion)

    End Sub

#End Region

#Region "69"

    ''' <summary>
    ''' Schema step for version 69: internal tax type and amount on sale items and on every invoice
    ''' item table, an invoice number range end, Z closing and document validation type tables, and
    ''' barcode settings for weighable items.
    ''' </summary>
    Public Sub ActualizaVersionBase69(ByVal trs As SqlTransaction)

        Dim numeroVersion As Integer = 69
        Dim fechaVersion As DateTime = New DateTime(635676768000000000)
        Dim descripcion As String = ""

        ' The same pair of columns is added here to TABLA_ITEMS_VENTA and then to four item
        ' tables. Each column is backfilled with 0 in its own command right after it is added.
        Using cmd As New SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD TIPO_IMPUESTO_INTERNO SMALLINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE TABLA_ITEMS_VENTA SET TIPO_IMPUESTO_INTERNO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD IMPUESTO_INTERNO MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE TABLA_ITEMS_VENTA SET IMPUESTO_INTERNO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using


        Using cmd As New SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD TIPO_IMPUESTO_INTERNO SMALLINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET TIPO_IMPUESTO_INTERNO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD IMPUESTO_INTERNO MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET IMPUESTO_INTERNO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_ITEMS ADD TIPO_IMPUESTO_INTERNO SMALLINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS_ITEMS SET TIPO_IMPUESTO_INTERNO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_ITEMS ADD IMPUESTO_INTERNO MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS_ITEMS SET IMPUESTO_INTERNO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using


        Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_FE_ITEMS ADD TIPO_IMPUESTO_INTERNO SMALLINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE ENVIANDO_FE_ITEMS SET TIPO_IMPUESTO_INTERNO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_FE_ITEMS ADD IMPUESTO_INTERNO MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE ENVIANDO_FE_ITEMS SET IMPUESTO_INTERNO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using


        Using cmd As New SqlCommand("ALTER TABLE RECHAZADOS_FE_ITEMS ADD TIPO_IMPUESTO_INTERNO SMALLINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE RECHAZADOS_FE_ITEMS SET TIPO_IMPUESTO_INTERNO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE RECHAZADOS_FE_ITEMS ADD IMPUESTO_INTERNO MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE RECHAZADOS_FE_ITEMS SET IMPUESTO_INTERNO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Paired with the UPDATE below, every existing invoice gets an end number equal to its own
        ' NUMERO2.
        Using cmd As New SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD NUMERO2_HASTA INT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("UPDATE VENTAS_FACTURAS SET NUMERO2_HASTA = NUMERO2", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Both Z closing tables are dropped with their data before the Z closing types table is
        ' created below.
        Using cmd As New SqlCommand("DROP TABLE VENTAS_CIERRESZ", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("DROP TABLE VENTAS_CIERRESZ_IVAS", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        oTIPOS_ALTA_CIERRE_Z.CREATE(trs)

        ' Tax types are initialized after the internal tax columns exist on all item tables.
        oTIPOS_IMPUESTO.INICIALIZA(trs)

        oTIPOS_VALIDACION_DOCUMENTOS_AFIP.CREATE(trs)

        ' The maximum amount for miscellaneous articles is left NULL for every existing sales
        ' profile.
        Using cmd As New SqlCommand("ALTER TABLE TABLA_PERFILES_VENTAS ADD MONTO_MAXIMO_ARTICULOS_VARIOS MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Both weighable barcode settings are added first and backfilled afterwards. Each CUIT row
        ' gets prefix '2' and length 6; version 70 later replaces the length column.
        Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD CONST_PREFIJO_CODIGO_BARRA_PESABLES NVARCHAR(2)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD LOGITUD_CODIGO_PESABLES TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE TABLA_CUITS SET CONST_PREFIJO_CODIGO_BARRA_PESABLES = '2'", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE TABLA_CUITS SET LOGITUD_CODIGO_PESABLES = 6", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        oVERSION.UPDATE_VERSION(trs, numeroVersion, fechaVersion)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numeroVersion, Application.ProductVersion, fechaVersion, descripcion)

    End Sub

#End Region

#End Region

End Module
