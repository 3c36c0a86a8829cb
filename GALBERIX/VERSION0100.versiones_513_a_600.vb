' Upgrades the database schema and data one numbered version at a time (513, 514, 515 and 600),
' each public Sub working inside a transaction that the caller supplies and that no Sub here
' commits or rolls back. Each Sub runs its DDL and DML as separate SqlCommands bound to
' trs.Connection and trs. It then stores its version number through oVERSION.UPDATE_VERSION and
' adds a history row through INSERT_HISTORIAL_VERSION. The Subs share no state beyond that
' transaction. Most column additions have no existence check, so a Sub expects to run once against
' a database that is not yet at its version. Version 600 does the most work: it adds item columns,
' copies the materia prima tables into the sales-item tables with a '0-' code prefix, re-points
' the codes that refer to them, drops the old tables, and retypes date columns around their
' indexes.
Imports Fenix_Datos_GT
Imports GALBERIX.VERSION0100
Partial Public Module VERSION0100

    ''' <summary>
    ''' Moves the database to version 600 in a fixed order. New tables and columns come first, then
    ''' the INSERT ... SELECT copies that read them, then the drops of the source tables, then the
    ''' code rewrites and date retyping. Reordering any of these breaks a later statement that
    ''' depends on an earlier one.
    ''' </summary>
    Public Sub ActualizaVersionBase600(ByVal trs As SqlClient.SqlTransaction)

        ' This number is what UPDATE_VERSION and INSERT_HISTORIAL_VERSION record once every
        ' statement below has succeeded.
        Dim nNumeroVersion As Integer = 600
        Dim dFechaVersion As DateTime = New Date(2017, 12, 6)
        ' The description is empty, so the history row written at the end carries no text for this
        ' version.
        Dim sDescripcionVersion As String = ""

        ' These new tables have to exist before the INSERT ... SELECT statements further down fill
        ' TABLA_ITEMS_VENTA_CUADRILLEROS and TABLA_ITEMS_VENTA_PROVEEDORES.
        oTABLA_ITEMS_VENTA_CUADRILLEROS.CREATE(trs)
        oTABLA_ITEMS_VENTA_PROVEEDORES.CREATE(trs)
        oTIPOS_ACTUALIZACION_PRECIOS_COMPRA.CREATE(trs)

        ' These initialisations run in the same transaction, so any failure in them is undone
        ' together with the rest of the upgrade when the caller rolls back.
        oTIPOS_ACTUALIZACION_PRECIOS_VENTA.INICIALIZA(trs)
        oTIPOS_IMPUTACION_CONTABLE_COMPRAS.INICIALIZA(trs)
        oTIPOS_CONCEPTO_COMPRA.INICIALIZA(trs)

        oTIPOS_ITEM_REMITO_VENTA.INICIALIZA(trs)

        ' Each ALTER ... ADD runs as its own command and is followed by a separate UPDATE. The new
        ' column is therefore already part of the table when the default value is written to every
        ' existing row.
        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD DECIMALES_PRECIO_VENTA_DESATENDIDO DECIMAL", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET DECIMALES_PRECIO_VENTA_DESATENDIDO = 2", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' Existing NULL purchase and cost prices become 0, so every row has a number in these
        ' columns before the migrated rows are added.
        Using trsSQLCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET PRECIO_COMPRA = 0 WHERE PRECIO_COMPRA IS NULL", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET PRECIO_COSTO = 0 WHERE PRECIO_COSTO IS NULL", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD TIPO_ACTUALIZACION_PRECIO_COMPRA TINYINT", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' CByte(1) concatenated with & becomes the text "1". Every existing item therefore gets
        ' TIPO_ACTUALIZACION_PRECIO_COMPRA = 1.
        Using trsSQLCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET TIPO_ACTUALIZACION_PRECIO_COMPRA = " & CByte(1), trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD COMPRA_GENERA_ASIENTO_COSTO BIT", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET COMPRA_GENERA_ASIENTO_COSTO = 0", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' Any exception from this drop is caught and discarded, so the upgrade carries on whether
        ' or not the column could be removed.
        Try
            Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS_ITEMS DROP COLUMN TIPO_ITEM", trs.Connection, trs)
                trsSQLCommand.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try

        ' The column is dropped only when oSQLServerManagement.OBJECT_ID returns something other
        ' than DBNull.Value for the qualified name. When it returns DBNull.Value, the statement is
        ' skipped.
        If oSQLServerManagement.OBJECT_ID(trs, "COMPRAS_RECEPCION_ITEMS.TIPO_ITEM") IsNot DBNull.Value Then
            Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_RECEPCION_ITEMS DROP COLUMN TIPO_ITEM", trs.Connection, trs)
                trsSQLCommand.ExecuteNonQuery()
            End Using
        End If

        If oSQLServerManagement.OBJECT_ID(trs, "ASIENTOS_STOCK_ITEMS.TIPO_ITEM") IsNot DBNull.Value Then
            Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_STOCK_ITEMS DROP COLUMN TIPO_ITEM", trs.Connection, trs)
                trsSQLCommand.ExecuteNonQuery()
            End Using
        End If

        ' Every item already in TABLA_ITEMS_VENTA becomes ITEM_VENTA = 1 and ITEM_MATERIA_PRIMA =
        ' 0. The rows copied in below get the opposite values, 0 and 1, and that pair is what sets
        ' them apart.
        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD ITEM_VENTA BIT", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET ITEM_VENTA = 1", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD ITEM_MATERIA_PRIMA BIT", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET ITEM_MATERIA_PRIMA = 0", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD TIPO_CREDITO_FISCAL_IVA TINYINT", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET TIPO_CREDITO_FISCAL_IVA = " & CByte(1), trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD TIPO_LIQUIDACION TINYINT", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' Existing items get TIPO_LIQUIDACION 2 and TIPO_CREDITO_FISCAL_IVA 1. Migrated rows
        ' instead take both values from their own TABLA_MATERIA_PRIMA columns.
        Using trsSQLCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET TIPO_LIQUIDACION = " & CByte(2), trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD MANTENER_CTACTE_CUADRILLERO TINYINT", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET MANTENER_CTACTE_CUADRILLERO = 0", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Dim sSQLTexto As String

        ' Builds one TABLA_ITEMS_VENTA row per TABLA_MATERIA_PRIMA row. PRECIO fills both
        ' PRECIO_COSTO and PRECIO_COMPRA, FECHA_PRECIO becomes FECHA_COSTO, and UNIDAD_MEDIDA
        ' fills both unit columns with coefficient 1. TIPO_ITEM, COMPRA_GENERA_ASIENTO_COSTO and
        ' ITEM_MATERIA_PRIMA are set to 1 and ITEM_VENTA to 0. For example, source CODIGO '17'
        ' with PRECIO 10 becomes CODIGO '0-17' with both prices at 10.
        sSQLTexto = "INSERT INTO TABLA_ITEMS_VENTA " &
                    "([REGISTRO_CUIT] " &
                    ",[CODIGO] " &
                    ",[DESCRIPCION] " &
                    ",[MARCA] " &
                    ",[DESCRIPCION_TIQUE] " &
                    ",[TIPO_UNIDAD_MEDIDA] " &
                    ",[UNIDAD_MEDIDA] " &
                    ",[UNIDAD_MEDIDA_COMPRA] " &
                    ",[COEFICIENTE_UNIDAD_MEDIDA] " &
                    ",[TIPO_PORCENTAJE_IVA] " &
                    ",[CODIGO_ACTIVIDAD] " &
                    ",[CODIGO_FAMILIA] " &
                    ",[CODIGO_BARRAS] " &
                    ",[TIPO_CONTROL_STOCK] " &
                    ",[TIPO_ITEM] " &
                    ",[PRECIO_COSTO] " &
                    ",[F_ALTA] " &
                    ",[F_MODI] " &
                    ",[USUARIO] " &
                    ",[TIPO_CODIGO_BARRA] " &
                    ",[CODIGO_DEPARTAMENTO] " &
                    ",[ACTUALIZA_BALANZAS] " &
                    ",[PRECIO_COMPRA] " &
                    ",[PORCENTAJE_COSTO] " &
                    ",[REGISTRO_CUENTA_COSTO] " &
                    ",[PORCENTAJE_IMPUESTO_INTERNO] " &
                    ",[IMPUESTO_ICLYGN] " &
                    ",[IMPUESTO_TH] " &
                    ",[FECHA_COSTO] " &
                    ",[TIPO_IMPRESION_TIQUE] " &
                    ",[DESCRIPCION_COMPLEMENTARIA] " &
                    ",[IMPUESTO_INTERNO_FIJO] " &
                    ",[STOCK_POR_LOTE] " &
                    ",[CODIGO_COMPRA] " &
                    ",[COMPRA_GENERA_ASIENTO_COSTO] " &
                    ",[ITEM_VENTA] " &
                    ",[ITEM_MATERIA_PRIMA] " &
                    ",[TIPO_CREDITO_FISCAL_IVA] " &
                    ",[TIPO_LIQUIDACION] " &
                    ",[MANTENER_CTACTE_CUADRILLERO]) " &
                    "SELECT REGISTRO_CUIT " &
                    ",'0-' + CODIGO " &
                    ",DESCRIPCION " &
                    ",'' " &
                    ",'' " &
                    ",0 " &
                    ",UNIDAD_MEDIDA " &
                    ",UNIDAD_MEDIDA " &
                    ",1 " &
                    ",TIPO_PORCENTAJE_IVA " &
                    ",NULL " &
                    ",NULL " &
                    ",'' " &
                    ",TIPO_CONTROL_STOCK " &
                    ",1 " &
                    ",PRECIO " &
                    ",F_ALTA " &
                    ",F_MODI " &
                    ",USUARIO " &
                    ",NULL " &
                    ",NULL " &
                    ",0 " &
                    ",PRECIO " &
                    ",0 " &
                    ",REGISTRO_CUENTA_COSTO " &
                    ",0 " &
                    ",0 " &
                    ",0 " &
                    ",FECHA_PRECIO " &
                    ",1 " &
                    ",'' " &
                    ",0 " &
                    ",0 " &
                    ",'' " &
                    ",1 " &
                    ",0 " &
                    ",1 " &
                    ",TIPO_CREDITO_FISCAL_IVA " &
                    ",TIPO_LIQUIDACION " &
                    ",MANTENER_CTACTE_CUADRILLERO " &
                    "FROM TABLA_MATERIA_PRIMA"

        ' This has to run after all the ADD COLUMN statements above, because the INSERT names
        ' those new columns.
        Using trsSQLCommand As New SqlClient.SqlCommand(sSQLTexto, trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' The per-cuadrillero costs are copied with the same '0-' prefix, so each copied row's
        ' CODIGO matches the item created by the previous INSERT.
        sSQLTexto = "INSERT INTO TABLA_ITEMS_VENTA_CUADRILLEROS " &
                    "([REGISTRO_CUIT] " &
                    ",[CODIGO] " &
                    ",[NUMERO_PROVEEDOR] " &
                    ",[NUMERO_CUADRILLERO] " &
                    ",[COSTO] " &
                    ",[FECHA_COSTO] " &
                    ",[FECHA_VENCE_COSTO] " &
                    ",[F_ALTA] " &
                    ",[F_MODI] " &
                    ",[USUARIO]) " &
                    "SELECT REGISTRO_CUIT " &
                    ",'0-' + CODIGO " &
                    ",NUMERO_PROVEEDOR " &
                    ",NUMERO_CUADRILLERO," &
                    "COSTO " &
                    ",FECHA_COSTO " &
                    ",FECHA_VENCE_COSTO " &
                    ",F_ALTA " &
                    ",F_MODI " &
                    ",USUARIO " &
                    "FROM TABLA_MATERIA_PRIMA_CUADRILLEROS"

        Using trsSQLCommand As New SqlClient.SqlCommand(sSQLTexto, trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' Supplier prices are copied the same way, keeping CODIGO in step with the migrated item
        ' codes.
        sSQLTexto = "INSERT INTO TABLA_ITEMS_VENTA_PROVEEDORES " &
                    "([REGISTRO_CUIT] " &
                    ",[CODIGO] " &
                    ",[NUMERO_PROVEEDOR] " &
                    ",[PRECIO] " &
                    ",[FECHA_PRECIO] " &
                    ",[F_ALTA] " &
                    ",[F_MODI] " &
                    ",[USUARIO]) " &
                    "SELECT REGISTRO_CUIT " &
                    ",'0-' + CODIGO " &
                    ",NUMERO_PROVEEDOR " &
                    ",PRECIO " &
                    ",FECHA_PRECIO " &
                    ",F_ALTA " &
                    ",F_MODI " &
                    ",USUARIO " &
                    "FROM TABLA_MATERIA_PRIMA_PROVEEDORES"

        Using trsSQLCommand As New SqlClient.SqlCommand(sSQLTexto, trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' The source tables are dropped only after all three copies have read them, and
        ' TABLA_MATERIA_PRIMA goes last, after the two tables copied alongside it. Once this runs,
        ' the old rows exist only in the new tables, inside this transaction.
        Using trsSQLCommand As New SqlClient.SqlCommand("DROP TABLE TABLA_MATERIA_PRIMA_CUADRILLEROS", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("DROP TABLE TABLA_MATERIA_PRIMA_PROVEEDORES", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("DROP TABLE TABLA_MATERIA_PRIMA", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' Only purchase invoice lines with TIPO_CONCEPTO 3 get the prefix; lines with any other
        ' concept keep their codes. A code '17' becomes '0-17', matching the migrated item.
        Using trsSQLCommand As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS_ITEMS SET CODIGO = '0-' + CODIGO WHERE TIPO_CONCEPTO = " & 3, trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' Every ticket row is re-prefixed, with no filter. A NULL CODIGO_MATERIA_PRIMA stays NULL,
        ' because '0-' + NULL yields NULL under SQL Server's default null concatenation.
        Using trsSQLCommand As New SqlClient.SqlCommand("UPDATE TIQUES_BASCULA_BRUTO SET CODIGO_MATERIA_PRIMA = '0-' + CODIGO_MATERIA_PRIMA", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("UPDATE TIQUES_BASCULA SET CODIGO_MATERIA_PRIMA = '0-' + CODIGO_MATERIA_PRIMA", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' These date columns are retyped to DATETIME with no index drop in front of them, unlike
        ' the index-guarded retypes that follow.
        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TIQUES_BASCULA ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TIQUES_BASCULA_BRUTO ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TIQUES_BASCULA ALTER COLUMN FECHA_PRECIO_MATERIA_PRIMA DATETIME", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' An index that depends on FECHA_CONTABLE is dropped before the column is altered. Of the
        ' two names checked, only the first one found is dropped. If neither exists, the alter
        ' goes ahead with nothing removed.
        If oSQLServerManagement.INDICES_EXISTE(trs, "COMPRAS_FACTURAS", "IX_COMPRAS_FACTURAS_FECHA_CONTABLE") Then
            Using trsSQLCommand As New SqlClient.SqlCommand("DROP INDEX COMPRAS_FACTURAS.IX_COMPRAS_FACTURAS_FECHA_CONTABLE", trs.Connection, trs)
                trsSQLCommand.ExecuteNonQuery()
            End Using
        ElseIf oSQLServerManagement.INDICES_EXISTE(trs, "COMPRAS_FACTURAS", "FECHA_CONTABLE") Then
            Using trsSQLCommand As New SqlClient.SqlCommand("DROP INDEX COMPRAS_FACTURAS.FECHA_CONTABLE", trs.Connection, trs)
                trsSQLCommand.ExecuteNonQuery()
            End Using
        End If

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS ALTER COLUMN FECHA_CONTABLE DATETIME", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' After the retype, the index is recreated under the IX_ name. A later run of this check
        ' would therefore find it under its first branch.
        Using trsSQLCommand As New SqlClient.SqlCommand("CREATE INDEX IX_COMPRAS_FACTURAS_FECHA_CONTABLE ON COMPRAS_FACTURAS (FECHA_CONTABLE)", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' Same drop-alter-recreate pattern as for COMPRAS_FACTURAS, here for
        ' COMPRAS_RECEPCION.FECHA.
        If oSQLServerManagement.INDICES_EXISTE(trs, "COMPRAS_RECEPCION", "IX_COMPRAS_RECEPCION_FECHA") Then
            Using trsSQLCommand As New SqlClient.SqlCommand("DROP INDEX COMPRAS_RECEPCION.IX_COMPRAS_RECEPCION_FECHA", trs.Connection, trs)
                trsSQLCommand.ExecuteNonQuery()
            End Using
        ElseIf oSQLServerManagement.INDICES_EXISTE(trs, "COMPRAS_RECEPCION", "FECHA") Then
            Using trsSQLCommand As New SqlClient.SqlCommand("DROP INDEX COMPRAS_RECEPCION.FECHA", trs.Connection, trs)
                trsSQLCommand.ExecuteNonQuery()
            End Using
        End If

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_RECEPCION ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("CREATE INDEX IX_COMPRAS_RECEPCION_FECHA ON COMPRAS_RECEPCION (FECHA)", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' Same pattern for VENTAS_PEDIDOS.FECHA. The index recreated below is named IX_FECHA.
        If oSQLServerManagement.INDICES_EXISTE(trs, "VENTAS_PEDIDOS", "IX_VENTAS_PEDIDOS_FECHA") Then
            Using trsSQLCommand As New SqlClient.SqlCommand("DROP INDEX VENTAS_PEDIDOS.IX_VENTAS_PEDIDOS_FECHA", trs.Connection, trs)
                trsSQLCommand.ExecuteNonQuery()
            End Using
        ElseIf oSQLServerManagement.INDICES_EXISTE(trs, "VENTAS_PEDIDOS", "FECHA") Then
            Using trsSQLCommand As New SqlClient.SqlCommand("DROP INDEX VENTAS_PEDIDOS.FECHA", trs.Connection, trs)
                trsSQLCommand.ExecuteNonQuery()
            End Using
        End If

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_PEDIDOS ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("CREATE INDEX IX_FECHA ON VENTAS_PEDIDOS (FECHA)", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' FECHA_ANULADO is retyped with no index handling around it.
        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_PEDIDOS ALTER COLUMN FECHA_ANULADO DATETIME", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' Same pattern for VENTAS_PRESUPUESTOS.FECHA. The second name checked here is
        ' VENTAS_PRESUPUESTOS_FECHA rather than a bare FECHA.
        If oSQLServerManagement.INDICES_EXISTE(trs, "VENTAS_PRESUPUESTOS", "IX_VENTAS_PRESUPUESTOS_FECHA") Then
            Using trsSQLCommand As New SqlClient.SqlCommand("DROP INDEX VENTAS_PRESUPUESTOS.IX_VENTAS_PRESUPUESTOS_FECHA", trs.Connection, trs)
                trsSQLCommand.ExecuteNonQuery()
            End Using
        ElseIf oSQLServerManagement.INDICES_EXISTE(trs, "VENTAS_PRESUPUESTOS", "VENTAS_PRESUPUESTOS_FECHA") Then
            Using trsSQLCommand As New SqlClient.SqlCommand("DROP INDEX VENTAS_PRESUPUESTOS.VENTAS_PRESUPUESTOS_FECHA", trs.Connection, trs)
                trsSQLCommand.ExecuteNonQuery()
            End Using
        End If

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("CREATE INDEX IX_VENTAS_PRESUPUESTOS_FECHA ON VENTAS_PRESUPUESTOS (FECHA)", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS ALTER COLUMN FECHA_MAIL DATETIME", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' The version is written only after every statement has succeeded. Any exception above
        ' skips both calls and propagates to the caller with the transaction still open. The
        ' history row takes Application.ProductVersion from the running program.
        oVERSION.UPDATE_VERSION(trs, nNumeroVersion, dFechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nNumeroVersion, Application.ProductVersion, dFechaVersion, sDescripcionVersion)

    End Sub

    ''' <summary>
    ''' Adds the audit columns F_ALTA, F_MODI and USUARIO to several lookup tables. No UPDATE fills
    ''' them, so existing rows keep NULL in all three.
    ''' </summary>
    Public Sub ActualizaVersionBase515(ByVal trs As SqlClient.SqlTransaction)

        Dim nNumeroVersion As Integer = 515
        Dim dFechaVersion As DateTime = New Date(2017, 12, 6)
        Dim sDescripcionVersion As String = ""

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_CENTROS_COSTO ADD F_ALTA DATETIME", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_CENTROS_COSTO ADD F_MODI DATETIME", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_CENTROS_COSTO ADD USUARIO NVARCHAR(30)", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUENTAS_COSTOS ADD F_ALTA DATETIME", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUENTAS_COSTOS ADD F_MODI DATETIME", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUENTAS_COSTOS ADD USUARIO NVARCHAR(30)", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' The three TABLA_ALMACENES additions share one Try. If one fails, the ones after it in
        ' the block are skipped, and the exception is discarded without reaching the caller.
        Try
            Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ALMACENES ADD F_ALTA DATETIME", trs.Connection, trs)
                trsSQLCommand.ExecuteNonQuery()
            End Using

            Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ALMACENES ADD F_MODI DATETIME", trs.Connection, trs)
                trsSQLCommand.ExecuteNonQuery()
            End Using

            Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ALMACENES ADD USUARIO NVARCHAR(30)", trs.Connection, trs)
                trsSQLCommand.ExecuteNonQuery()
            End Using

        Catch ex As Exception

        End Try

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_LISTAS_PRECIOS ADD F_ALTA DATETIME", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_LISTAS_PRECIOS ADD F_MODI DATETIME", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_LISTAS_PRECIOS ADD USUARIO NVARCHAR(30)", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_FAMILIAS_ITEMS ADD F_ALTA DATETIME", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_FAMILIAS_ITEMS ADD F_MODI DATETIME", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_FAMILIAS_ITEMS ADD USUARIO NVARCHAR(30)", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' These calls come after the column changes and run inside the same transaction.
        oTICKET_PERSONA_A4.CREATE(trs)

        oTIPOS_COMPROBANTE.INICIALIZA(trs)

        ' Same version bookkeeping as in the 600 upgrade, recording 515.
        oVERSION.UPDATE_VERSION(trs, nNumeroVersion, dFechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nNumeroVersion, Application.ProductVersion, dFechaVersion, sDescripcionVersion)

    End Sub

    ''' <summary>
    ''' Changes TABLA_ACTIVIDADES.DESCRIPCION to NVARCHAR(255). Stored text longer than 255
    ''' characters would make the ALTER fail, and the exception reaches the caller.
    ''' </summary>
    Public Sub ActualizaVersionBase514(ByVal trs As SqlClient.SqlTransaction)

        Dim nNumeroVersion As Integer = 514
        Dim dFechaVersion As DateTime = New Date(2017, 12, 6)
        Dim sDescripcionVersion As String = ""

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ACTIVIDADES ALTER COLUMN DESCRIPCION NVARCHAR(255)", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        oVERSION.UPDATE_VERSION(trs, nNumeroVersion, dFechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nNumeroVersion, Application.ProductVersion, dFechaVersion, sDescripcionVersion)

    End Sub

    ''' <summary>
    ''' Adds a per-CUIT flag and a per-client credit amount. Each is set to 0 for all existing rows
    ''' by its own UPDATE after the ADD.
    ''' </summary>
    Public Sub ActualizaVersionBase513(ByVal trs As SqlClient.SqlTransaction)

        Dim nNumeroVersion As Integer = 513
        Dim dFechaVersion As DateTime = New Date(2017, 12, 6)
        Dim sDescripcionVersion As String = ""

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD VENTA_CUENTA_CORRIENTE_LIMITADA BIT", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET VENTA_CUENTA_CORRIENTE_LIMITADA = 0", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_CLIENTES ADD IMPORTE_CREDITO MONEY", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        Using trsSQLCommand As New SqlClient.SqlCommand("UPDATE TABLA_CLIENTES SET IMPORTE_CREDITO = 0", trs.Connection, trs)
            trsSQLCommand.ExecuteNonQuery()
        End Using

        ' Records 513 and its history row once both column pairs are in place.
        oVERSION.UPDATE_VERSION(trs, nNumeroVersion, dFechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nNumeroVersion, Application.ProductVersion, dFechaVersion, sDescripcionVersion)

    End Sub

End Module
