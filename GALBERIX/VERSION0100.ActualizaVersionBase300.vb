' Upgrades the database schema to version number 300 by running a fixed sequence of SQL statements
' and data-layer calls, every one of them sent on the connection and transaction passed in. Most
' steps follow one of three patterns: add a column and fill it for existing rows; copy a value
' into a new column before dropping the old one; or drop a primary key, add a NUMERO_LOCAL column
' and rebuild the key with it. Many steps depend on earlier ones: a column must exist before it is
' filled, and a constraint name must be freed before it is reused. So the order cannot be
' shuffled. Apart from two column renames whose errors are swallowed, any failing statement throws
' out of the method before the version number and history row are written at the very end.
Partial Public Module VERSION0100

    ''' <summary>
    ''' Expects an open transaction whose Connection is used by every command; nothing here commits
    ''' or rolls back, so that decision stays with the caller. The method must only run on a
    ''' database not yet at this version, because the plain ALTER TABLE ADD statements fail if their
    ''' column already exists and the DROP statements fail if their object is already gone.
    ''' </summary>
    Public Sub ActualizaVersionBase300(ByVal trs As SqlClient.SqlTransaction)

        ' These three values are used only by the last two calls, after every schema step has gone
        ' through; mDetalleVersion is stored as the history text.
        Dim mNuevoNumero As Integer = 300
        Dim mNuevaFecha As Date = #01/07/2017#
        Dim mDetalleVersion As String = "Nuevo campo IMPUESTO_COMBUSTIBLES_LIQUIDDOS, IMPUESTOS_NAFTA e IMPUESTO_GASOIL."

        ' The type tables are handed the same transaction, so their statements run inside it, and
        ' they are initialized before any schema change below.
        Fenix_Datos_GT.oTIPOS_MOVIMIENTO_TESORERIA.INICIALIZA(trs)
        Fenix_Datos_GT.oTIPOS_FORMA_EMISION_FACTURAS.INICIALIZA(trs)
        Fenix_Datos_GT.oTIPOS_MOVIMIENTO_STOCK.INICIALIZA(trs)
        Fenix_Datos_GT.oTIPOS_MOVIMIENTO_ASIENTOS_COSTOS_CONCEPTOS.INICIALIZA(trs)
        Fenix_Datos_GT.oTIPOS_IMPUTACION_CONTABLE_VENTAS.INICIALIZA(trs)

        ' ALTER TABLE ADD without NOT NULL leaves every existing row NULL in the new column. That
        ' is why most ADDs here are followed by a separate UPDATE that gives old rows a value. The
        ' two are separate commands because SQL Server compiles a whole batch before running it,
        ' and it would reject a reference to a column that the same batch creates.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD OBSERVACIONES NVARCHAR(50)", trs.Connection, trs)
            ' ExecuteScalar and ExecuteNonQuery are used interchangeably for these DDL and UPDATE
            ' statements; whatever they return is discarded either way.
            oCommand.ExecuteScalar()
        End Using

        ' Existing points of sale get an empty string rather than NULL in OBSERVACIONES.
        Using oCommand As New SqlClient.SqlCommand("UPDATE TABLA_PUNTOS_VENTA SET OBSERVACIONES = ''", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD CONTADOR_FACTURAS_1001 INT", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' Every existing point of sale starts CONTADOR_FACTURAS_1001 at 0 instead of NULL.
        Using oCommand As New SqlClient.SqlCommand("UPDATE TABLA_PUNTOS_VENTA SET CONTADOR_FACTURAS_1001 = 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD LONGITUD_DESCRIPCION_ITEM_TIQUE TINYINT", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' The _CF length is copied into the new column before the two old length columns are
        ' dropped; dropping first would lose the value. Example: a CUIT row with
        ' LONGITUD_DESCRIPCION_ITEM_TIQUE_CF = 40 ends with LONGITUD_DESCRIPCION_ITEM_TIQUE = 40.
        Using oCommand As New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET LONGITUD_DESCRIPCION_ITEM_TIQUE = LONGITUD_DESCRIPCION_ITEM_TIQUE_CF", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS DROP COLUMN LONGITUD_DESCRIPCION_ITEM_TIQUE_CF", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        ' The _FACTURA length column is dropped without being copied anywhere, so its values are
        ' not carried forward.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS DROP COLUMN LONGITUD_DESCRIPCION_ITEM_TIQUE_FACTURA", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD IMPRIMIR_CONSTANCIA_VENTA_CTACTE BIT", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' Existing CUIT rows start with IMPRIMIR_CONSTANCIA_VENTA_CTACTE off (0).
        Using oCommand As New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET IMPRIMIR_CONSTANCIA_VENTA_CTACTE = 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("EXEC SP_RENAME 'TABLA_CUITS.FACTURAS_COMPRA_CONTABILIZA_COSTOS','HABILITA_REGISTRO_COSTOS'", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' CODIGO_LISTA_PRECIOS_TIQUES gets no UPDATE, so existing CUIT rows hold NULL there.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD CODIGO_LISTA_PRECIOS_TIQUES INT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD AJUSTAR_TOTAL_FACTURAS_A BIT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        ' Existing CUIT rows start with AJUSTAR_TOTAL_FACTURAS_A off (0).
        Using oCommand As New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET AJUSTAR_TOTAL_FACTURAS_A = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        ' Every FLAG_ARCHIVAR column added in this method is followed by an UPDATE to 0, so no
        ' existing row of any of these tables starts flagged.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_COSTOS_CONCEPTOS ADD FLAG_ARCHIVAR BIT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE ASIENTOS_COSTOS_CONCEPTOS SET FLAG_ARCHIVAR = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_COSTOS_DESTINOS ADD FLAG_ARCHIVAR BIT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE ASIENTOS_COSTOS_DESTINOS SET FLAG_ARCHIVAR = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        ' Existing databases may hold the treasury key under either of two names. So the catalog
        ' is asked whether a constraint named PK_ASIENTOS_TESORERIA exists. A count above 0 drops
        ' that name; a count of 0 drops ASIENTOS_TESORERIAPrimaryKey instead. Either way the key
        ' is rebuilt as PK_ASIENTOS_TESORERIA below. If neither name exists, the else branch
        ' throws and the upgrade stops here.
        Using oCommand As New SqlClient.SqlCommand("SELECT COUNT(*) FROM INFORMATION_SCHEMA.CONSTRAINT_TABLE_USAGE WHERE CONSTRAINT_NAME = 'PK_ASIENTOS_TESORERIA'", trs.Connection, trs)
            ' COUNT(*) comes back boxed in an Object; CInt turns it into the Integer tested below.
            Dim mExiste As Integer = CInt(oCommand.ExecuteScalar)
            If mExiste > 0 Then
                Using oCommand2 As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA DROP CONSTRAINT PK_ASIENTOS_TESORERIA", trs.Connection, trs)
                    oCommand2.ExecuteNonQuery()
                End Using
            Else
                Using oCommand2 As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA DROP CONSTRAINT ASIENTOS_TESORERIAPrimaryKey", trs.Connection, trs)
                    oCommand2.ExecuteNonQuery()
                End Using
            End If
        End Using

        ' Adding the column as NOT NULL with DEFAULT 0 fills every existing row with 0 at once, so
        ' no UPDATE is needed. NOT NULL is also required for the column to take part in the
        ' primary key created next.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' The new key reuses the constraint name, so the drop above must come first. All old rows
        ' have NUMERO_LOCAL 0, so the key is unique only if REGISTRO_CUIT plus REGISTRO already
        ' are; two rows with CUIT 3 and REGISTRO 57 would make this ADD fail.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA ADD CONSTRAINT PK_ASIENTOS_TESORERIA PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO)", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' No key is dropped on this table before its key is created below, unlike the check and
        ' withholding tables that follow.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' BANCO and NUMERO_CHEQUE are made NOT NULL because primary key columns cannot be
        ' nullable. This ALTER fails if any existing row holds NULL in them.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS ALTER COLUMN BANCO NVARCHAR(50) NOT NULL", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS ALTER COLUMN NUMERO_CHEQUE NVARCHAR(20) NOT NULL", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' Duplicates in the five key columns make this fail; with NUMERO_LOCAL 0 everywhere, that
        ' means two rows sharing CUIT, REGISTRO, BANCO and NUMERO_CHEQUE.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS ADD CONSTRAINT PK_ASIENTOS_TESORERIA_CHEQUES_PROPIOS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, BANCO, NUMERO_CHEQUE)", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' The same drop, add NUMERO_LOCAL, re-add sequence is repeated for each table down to the
        ' IIBB withholdings. The drop has to come first since each key is recreated under the same
        ' name.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS DROP CONSTRAINT PK_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS ADD CONSTRAINT PK_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, BANCO, NUMERO_CHEQUE)", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' The old key on the COBRADOS table is named ..._DEBITADOS and the rebuilt one is named
        ' ..._COBRADOS; any later step that drops this key by name must use the new name.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS DROP CONSTRAINT PK_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_DEBITADOS", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS ADD CONSTRAINT PK_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, BANCO, NUMERO_CHEQUE)", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_IMPUTACIONES DROP CONSTRAINT PK_ASIENTOS_TESORERIA_IMPUTACIONES", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_IMPUTACIONES ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        ' RENGLON stays the last key column, so lines are clustered by RENGLON within each
        ' REGISTRO_CUIT, NUMERO_LOCAL and REGISTRO.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_IMPUTACIONES ADD CONSTRAINT PK_ASIENTOS_TESORERIA_IMPUTACIONES PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON)", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS DROP CONSTRAINT PK_ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS ADD CONSTRAINT PK_ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO)", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using


        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB DROP CONSTRAINT PK_ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB ADD CONSTRAINT PK_ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO)", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' Unlike the renames on RECIBOS and VENTAS_FACTURAS further down, this one is not wrapped
        ' in Try, so a failure here stops the upgrade.
        Using oCommand As New SqlClient.SqlCommand("EXEC SP_RENAME 'ASIENTOS_TESORERIA.REGISTRO_CIERRES_CAJA','NUMERO_CIERRE_CAJA', 'COLUMN'", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA ADD FLAG_ARCHIVAR BIT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA SET FLAG_ARCHIVAR = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        ' These six treasury detail tables get NUMERO_LOCAL filled with 0, but their keys are left
        ' as they are.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_IIBB ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_IVA ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_TARJETAS_CREDITO ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_TARJETAS_DEBITO ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_IMPUTACIONES ADD TIPO_CAMBIO MONEY", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        ' Existing imputation rows get TIPO_CAMBIO 1 rather than NULL.
        Using oCommand As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_IMPUTACIONES SET TIPO_CAMBIO = 1", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' Each items table below gets the same four-step split of IMPUESTO_INTERNO:
        ' PORCENTAJE_IMPUESTO_INTERNO is set to 0, IMPORTE_IMPUESTO_INTERNO1 takes the old amount,
        ' IMPORTE_IMPUESTO_INTERNO2 is set to 0, and only then is the old column dropped. Example:
        ' an item with IMPUESTO_INTERNO 12.5 ends with 0, 12.5 and 0 in the three new columns.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_ITEMS ADD PORCENTAJE_IMPUESTO_INTERNO REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS_ITEMS SET PORCENTAJE_IMPUESTO_INTERNO = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_ITEMS ADD IMPORTE_IMPUESTO_INTERNO1 REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        ' The copy must run before the DROP COLUMN below; moving that drop earlier loses every
        ' stored amount.
        Using oCommand As New SqlClient.SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS_ITEMS SET IMPORTE_IMPUESTO_INTERNO1 = IMPUESTO_INTERNO", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_ITEMS ADD IMPORTE_IMPUESTO_INTERNO2 REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS_ITEMS SET IMPORTE_IMPUESTO_INTERNO2 = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_ITEMS DROP COLUMN IMPUESTO_INTERNO", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD FLAG_ARCHIVAR BIT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS SET FLAG_ARCHIVAR = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_ORDENES_COMPRA ADD FLAG_ARCHIVAR BIT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE COMPRAS_ORDENES_COMPRA SET FLAG_ARCHIVAR = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_RECEPCION ADD FLAG_ARCHIVAR BIT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE COMPRAS_RECEPCION SET FLAG_ARCHIVAR = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        ' Same four-step split as for BORRADOR_VENTAS_FACTURAS_ITEMS above.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_ITEMS ADD PORCENTAJE_IMPUESTO_INTERNO REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE ENVIANDO_FE_ITEMS SET PORCENTAJE_IMPUESTO_INTERNO = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_ITEMS ADD IMPORTE_IMPUESTO_INTERNO1 REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE ENVIANDO_FE_ITEMS SET IMPORTE_IMPUESTO_INTERNO1 = IMPUESTO_INTERNO", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_ITEMS ADD IMPORTE_IMPUESTO_INTERNO2 REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE ENVIANDO_FE_ITEMS SET IMPORTE_IMPUESTO_INTERNO2 = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_ITEMS DROP COLUMN IMPUESTO_INTERNO", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' DEFAULT 0 on a nullable column only applies to rows inserted later, and existing rows
        ' get NULL. That is why the UPDATE follows.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE GT_MODULOS_HABILITADOS ADD SUPERMERCADOS BIT DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE GT_MODULOS_HABILITADOS SET SUPERMERCADOS = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        ' NUMERO_CIERRE_CAJA is left NULL for existing payment orders, while NUMERO_CAJA is set to
        ' 1 for all of them.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ORDENES_PAGO ADD NUMERO_CIERRE_CAJA INT", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ORDENES_PAGO ADD NUMERO_CAJA SMALLINT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE ORDENES_PAGO SET NUMERO_CAJA = 1", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE ORDENES_PAGO ADD FLAG_ARCHIVAR BIT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE ORDENES_PAGO SET FLAG_ARCHIVAR = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        ' Same four-step split as for BORRADOR_VENTAS_FACTURAS_ITEMS above.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE RECHAZADOS_FE_ITEMS ADD PORCENTAJE_IMPUESTO_INTERNO REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE RECHAZADOS_FE_ITEMS SET PORCENTAJE_IMPUESTO_INTERNO = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE RECHAZADOS_FE_ITEMS ADD IMPORTE_IMPUESTO_INTERNO1 REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE RECHAZADOS_FE_ITEMS SET IMPORTE_IMPUESTO_INTERNO1 = IMPUESTO_INTERNO", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE RECHAZADOS_FE_ITEMS ADD IMPORTE_IMPUESTO_INTERNO2 REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE RECHAZADOS_FE_ITEMS SET IMPORTE_IMPUESTO_INTERNO2 = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE RECHAZADOS_FE_ITEMS DROP COLUMN IMPUESTO_INTERNO", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' A failed rename is caught and ignored, so the upgrade goes on and the column keeps
        ' whatever name it had. This happens, for example, when no column REGISTRO_CIERRE_CAJA
        ' exists on RECIBOS.
        Try
            Using oCommand As New SqlClient.SqlCommand("EXEC SP_RENAME 'RECIBOS.REGISTRO_CIERRE_CAJA','NUMERO_CIERRE_CAJA', 'COLUMN'", trs.Connection, trs)
                oCommand.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try


        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE RECIBOS ADD FLAG_ARCHIVAR BIT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE RECIBOS SET FLAG_ARCHIVAR = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE RECIBOS ADD IMPORTE_TIQUES MONEY", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        ' Existing receipts get IMPORTE_TIQUES 0 rather than NULL.
        Using oCommand As New SqlClient.SqlCommand("UPDATE RECIBOS SET IMPORTE_TIQUES = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE RECIBOS_FACTURAS ADD NUMERO_LOCAL_FACTURA TINYINT", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        ' Every existing row gets 0; unlike NUMERO_LOCAL_FACTURA on VENTAS_FACTURAS below, no row
        ' is left NULL.
        Using oCommand As New SqlClient.SqlCommand("UPDATE RECIBOS_FACTURAS SET NUMERO_LOCAL_FACTURA = 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' RETENER_SIEMPRE is removed from both TABLA_AGENTE_RETENCION tables, and its values are
        ' not copied anywhere first.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_AGENTE_RETENCION_GANANCIAS DROP COLUMN RETENER_SIEMPRE", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_AGENTE_RETENCION_IIBB DROP COLUMN RETENER_SIEMPRE", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        ' The table is created and then initialized on the same transaction. TRANSACCIONES_STOCK
        ' rows are later assigned NUMERO_ALMACEN 1.
        Fenix_Datos_GT.oTABLA_ALMACENES.CREATE(trs)
        Fenix_Datos_GT.oTABLA_ALMACENES.INICIALIZA(trs)

        ' The table must exist before the INSERT below fills it.
        Fenix_Datos_GT.oTABLA_CAJAS_MEDIOS_PAGO.CREATE(trs)
        ' Fills the new table with one row for every pair of a cash register and a payment method
        ' that share a REGISTRO_CUIT. Example: a CUIT with 2 rows in TABLA_CAJAS and 3 in
        ' TABLA_MEDIOS_PAGO gets 6 rows. A CUIT with no cajas or no medios gets none.
        Using oCommand As New SqlClient.SqlCommand("INSERT INTO TABLA_CAJAS_MEDIOS_PAGO (REGISTRO_CUIT, NUMERO, CODIGO) SELECT TABLA_MEDIOS_PAGO.REGISTRO_CUIT, TABLA_CAJAS.NUMERO, TABLA_MEDIOS_PAGO.CODIGO FROM TABLA_CAJAS, TABLA_MEDIOS_PAGO WHERE TABLA_CAJAS.REGISTRO_CUIT = TABLA_MEDIOS_PAGO.REGISTRO_CUIT", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' PAIS gets no UPDATE, so existing clients hold NULL.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_CLIENTES ADD PAIS NVARCHAR(50)", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Fenix_Datos_GT.oTABLA_DEPARTAMENTOS_ITEMS.CREATE(trs)

        Fenix_Datos_GT.oTABLA_IMPUTACIONES_CONTABLES_VENTAS.INSERT(trs, Fenix_Datos_GT.mTiposGeneral.TiposImputacionContableVentasENUM.MODIFICACION_SUCURSAL_DESTINO_REMITO, Nothing)

        ' TIPO_CODIGO_BARRA and CODIGO_DEPARTAMENTO stay NULL for existing items; only
        ' ACTUALIZA_BALANZAS below gets a value.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD TIPO_CODIGO_BARRA TINYINT", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD CODIGO_DEPARTAMENTO SMALLINT", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD ACTUALIZA_BALANZAS BIT", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET ACTUALIZA_BALANZAS = 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        ' This rename is not wrapped in Try, so a missing DESCRIPCION_TICKET column stops the
        ' upgrade.
        Using oCommand As New SqlClient.SqlCommand("EXEC SP_RENAME 'TABLA_ITEMS_VENTA.DESCRIPCION_TICKET','DESCRIPCION_TIQUE', 'COLUMN'", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using


        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA_PRECIOS ADD TIPO_ACTUALIZACION_PRECIO SMALLINT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        ' The enum member is joined to the SQL text with &, which in VB converts it to its numeric
        ' value. The statement therefore carries a number literal, not the member's name.
        Using oCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA_PRECIOS SET TIPO_ACTUALIZACION_PRECIO = " & Fenix_Datos_GT.mTiposGeneral.TiposTipoAltaPrecioVenta.MANUAL, trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        ' PORCENTAJE_DIFERENCIAL, and PORCENTAJE_UTILIDADES further down, get no UPDATE and stay
        ' NULL on existing price rows.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA_PRECIOS ADD PORCENTAJE_DIFERENCIAL REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        ' TIPO_FORMULA_MEDIO_PAGO gets no UPDATE, so existing payment methods hold NULL.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_MEDIOS_PAGO ADD TIPO_FORMULA_MEDIO_PAGO SMALLINT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD PRECIO_COMPRA MONEY", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET PRECIO_COMPRA = 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD PORCENTAJE_COSTO REAL", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET PORCENTAJE_COSTO = 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' STOCK_MINIMO is dropped without its values being copied anywhere.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA DROP COLUMN STOCK_MINIMO", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' REGISTRO_CUENTA_COSTO, and FECHA_COSTO below, are left NULL for existing items.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD REGISTRO_CUENTA_COSTO INT", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' Same four-step IMPUESTO_INTERNO split as for BORRADOR_VENTAS_FACTURAS_ITEMS above,
        ' applied to the item master table.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD PORCENTAJE_IMPUESTO_INTERNO REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET PORCENTAJE_IMPUESTO_INTERNO = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD IMPORTE_IMPUESTO_INTERNO1 REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET IMPORTE_IMPUESTO_INTERNO1 = IMPUESTO_INTERNO", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD IMPORTE_IMPUESTO_INTERNO2 REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET IMPORTE_IMPUESTO_INTERNO2 = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA DROP COLUMN IMPUESTO_INTERNO", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD IMPUESTOS_COMBUSTIBLES BIT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET IMPUESTOS_COMBUSTIBLES = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD FECHA_COSTO DATE", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA_PRECIOS ADD PORCENTAJE_UTILIDADES REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD TIPO_ACTUALIZACION_PRECIOS_VENTA TINYINT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        ' Existing items are set to the ACTUALIZACION_MANUAL member, converted to its number in
        ' the SQL text.
        Using oCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET TIPO_ACTUALIZACION_PRECIOS_VENTA = " & Fenix_Datos_GT.mTiposGeneral.TiposTipoActualizacionPrecioVenta.ACTUALIZACION_MANUAL, trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD TIPO_IMPRESION_TIQUE TINYINT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        ' Existing items are set to TIQUE_NORMAL_CODIGO, concatenated as its numeric value.
        Using oCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET TIPO_IMPRESION_TIQUE = " & Fenix_Datos_GT.mTiposGeneral.TiposImpresionTiqueItemVentaENUM.TIQUE_NORMAL_CODIGO, trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD DESCRIPCION_COMPLEMENTARIA NVARCHAR(50)", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET DESCRIPCION_COMPLEMENTARIA = ''", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        ' Only NULL rows are touched; price lists that already have a DIAS_VIGENCIA keep it.
        Using oCommand As New SqlClient.SqlCommand("UPDATE TABLA_LISTAS_PRECIOS SET DIAS_VIGENCIA = 0 WHERE DIAS_VIGENCIA IS NULL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_MEDIOS_PAGO ADD TIPO_CAMBIO MONEY", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        ' Existing payment methods get TIPO_CAMBIO 1 rather than NULL.
        Using oCommand As New SqlClient.SqlCommand("UPDATE TABLA_MEDIOS_PAGO SET TIPO_CAMBIO = 1", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TABLA_PROVEEDORES ADD PAIS NVARCHAR(50)", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' These tables are created through the data layer and receive the same transaction as the
        ' SQL commands.
        Fenix_Datos_GT.oTECLAS_FUNCION_PUNTO_VENTA.CREATE(trs)

        Fenix_Datos_GT.oTIPOS_ACTUALIZACION_PRECIOS_VENTA.CREATE(trs)

        Fenix_Datos_GT.oTIPOS_ALTA_CIERRE_Z.CREATE(trs)

        Fenix_Datos_GT.oTIPOS_CODIGO_BARRA.CREATE(trs)

        Fenix_Datos_GT.oTIPOS_COMPROBANTE.INICIALIZA(trs)

        Fenix_Datos_GT.oTIPOS_CONCEPTO_COSTO.INICIALIZA(trs)

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TRANSACCIONES_STOCK ADD FLAG_ARCHIVAR BIT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE TRANSACCIONES_STOCK SET FLAG_ARCHIVAR = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TRANSACCIONES_STOCK ADD NUMERO_ALMACEN INT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        ' Every existing stock transaction is assigned NUMERO_ALMACEN 1.
        Using oCommand As New SqlClient.SqlCommand("UPDATE TRANSACCIONES_STOCK SET NUMERO_ALMACEN = 1", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE TRANSACCIONES_TESORERIA ADD FLAG_ARCHIVAR BIT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE TRANSACCIONES_TESORERIA SET FLAG_ARCHIVAR = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD NUMERO_LOCAL_FACTURA TINYINT", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        ' Only rows that reference an invoice get 0. Example: a row whose REGISTRO_FACTURA is NULL
        ' keeps NUMERO_LOCAL_FACTURA NULL.
        Using oCommand As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS SET NUMERO_LOCAL_FACTURA = 0 WHERE NOT REGISTRO_FACTURA IS NULL", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' NUMERO_LOCAL is added to the invoice table and to each detail table before any key is
        ' rebuilt, since the new keys name the column. The COMPROBANTES_ASOCIADOS, ERRORES and
        ' IMPUESTOS tables get the column, but their keys are not touched here.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_ERRORES ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_FACTURAS ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using
        ' Here NUMERO_LOCAL_FACTURA is NOT NULL with DEFAULT 0, unlike on VENTAS_FACTURAS, because
        ' it becomes part of this table's primary key.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_FACTURAS ADD NUMERO_LOCAL_FACTURA TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_IMPUESTOS ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_PEDIDOS ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_REMITOS ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using



        ' All five keys are dropped before any is recreated, and they are recreated under the same
        ' names. Existing rows all hold 0 in NUMERO_LOCAL, so each new key is unique only if its
        ' other columns already are; a duplicate makes the matching ADD CONSTRAINT fail.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS DROP CONSTRAINT PK_VENTAS_FACTURAS", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_FACTURAS DROP CONSTRAINT PK_VENTAS_FACTURAS_FACTURAS", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS DROP CONSTRAINT PK_VENTAS_FACTURAS_ITEMS", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_PEDIDOS DROP CONSTRAINT PK_VENTAS_FACTURAS_PEDIDOS", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_REMITOS DROP CONSTRAINT PK_VENTAS_FACTURAS_REMITOS", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD CONSTRAINT PK_VENTAS_FACTURAS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO)", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' The key now includes the referenced invoice's local and number, so one invoice line can
        ' link the same REGISTRO_FACTURA under different NUMERO_LOCAL_FACTURA values.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_FACTURAS ADD CONSTRAINT PK_VENTAS_FACTURAS_FACTURAS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA, RENGLON_FACTURA)", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD CONSTRAINT PK_VENTAS_FACTURAS_ITEMS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON)", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_PEDIDOS ADD CONSTRAINT PK_VENTAS_FACTURAS_PEDIDOS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, REGISTRO_PEDIDO, RENGLON_PEDIDO)", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_REMITOS ADD CONSTRAINT PK_VENTAS_FACTURAS_REMITOS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, REGISTRO_REMITO, RENGLON_REMITO)", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' As with RECIBOS, a failed rename is caught and ignored, and the upgrade goes on with the
        ' column under its previous name.
        Try
            Using oCommand As New SqlClient.SqlCommand("EXEC SP_RENAME 'VENTAS_FACTURAS.REGISTRO_CIERRE_CAJA','NUMERO_CIERRE_CAJA', 'COLUMN'", trs.Connection, trs)
                oCommand.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try


        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD FLAG_ARCHIVAR BIT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS SET FLAG_ARCHIVAR = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        ' NUMERO_ALMACEN is left NULL on existing invoices, unlike TRANSACCIONES_STOCK, where it
        ' is set to 1.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD NUMERO_ALMACEN INT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        ' Same four-step IMPUESTO_INTERNO split as for BORRADOR_VENTAS_FACTURAS_ITEMS above.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD PORCENTAJE_IMPUESTO_INTERNO REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET PORCENTAJE_IMPUESTO_INTERNO = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD IMPORTE_IMPUESTO_INTERNO1 REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET IMPORTE_IMPUESTO_INTERNO1 = IMPUESTO_INTERNO", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD IMPORTE_IMPUESTO_INTERNO2 REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET IMPORTE_IMPUESTO_INTERNO2 = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS DROP COLUMN IMPUESTO_INTERNO", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' The table and its rows are dropped without being copied first; the statement throws if
        ' the table does not exist.
        Using oCommand As New SqlClient.SqlCommand("DROP TABLE VENTAS_PEDIDOS_FACTURAS", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_PEDIDOS ADD FLAG_ARCHIVAR BIT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE VENTAS_PEDIDOS SET FLAG_ARCHIVAR = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS ADD FLAG_ARCHIVAR BIT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE VENTAS_PRESUPUESTOS SET FLAG_ARCHIVAR = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        ' Same four-step IMPUESTO_INTERNO split as for BORRADOR_VENTAS_FACTURAS_ITEMS above.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS_ITEMS ADD PORCENTAJE_IMPUESTO_INTERNO REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE VENTAS_PRESUPUESTOS_ITEMS SET PORCENTAJE_IMPUESTO_INTERNO = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS_ITEMS ADD IMPORTE_IMPUESTO_INTERNO1 REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE VENTAS_PRESUPUESTOS_ITEMS SET IMPORTE_IMPUESTO_INTERNO1 = IMPUESTO_INTERNO", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS_ITEMS ADD IMPORTE_IMPUESTO_INTERNO2 REAL", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE VENTAS_PRESUPUESTOS_ITEMS SET IMPORTE_IMPUESTO_INTERNO2 = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS_ITEMS DROP COLUMN IMPUESTO_INTERNO", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using


        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD FLAG_ARCHIVAR BIT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        Using oCommand As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET FLAG_ARCHIVAR = 0", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD TIPO_DESTINATARIO TINYINT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using
        ' Existing delivery notes are set to the CLIENTE member, concatenated as its numeric
        ' value.
        Using oCommand As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET TIPO_DESTINATARIO = " & Fenix_Datos_GT.mTiposGeneral.TiposTipoDestinatarioRemitos.CLIENTE, trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        ' REGISTRO_ASIENTOS_COSTOS_CONCEPTOS, and NUMERO_ALMACEN below, are left NULL for existing
        ' rows.
        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS_ITEMS ADD REGISTRO_ASIENTOS_COSTOS_CONCEPTOS INT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using


        Using oCommand As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD NUMERO_ALMACEN INT", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        ' Each PV_TIQUES table is dropped with its rows, and none is copied beforehand; a missing
        ' table makes its DROP throw.
        Using oCommand As New SqlClient.SqlCommand("DROP TABLE PV_TIQUES", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("DROP TABLE PV_TIQUES_ITEMS", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("DROP TABLE PV_TIQUES_PAGOS", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("DROP TABLE PV_TIQUES_PAGOS_CHEQUES", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("DROP TABLE PV_TIQUES_PAGOS_TARJETA_DEBITO", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("DROP TABLE PV_TIQUES_PAGOS_TARJETA_CREDITO", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        Using oCommand As New SqlClient.SqlCommand("DROP TABLE PV_TIQUESZ", trs.Connection, trs)
            oCommand.ExecuteNonQuery()
        End Using

        ' TIPOS_IMPUESTOS_INTERNOS is dropped only after every IMPUESTO_INTERNO column above has
        ' been split and removed.
        Using oCommand As New SqlClient.SqlCommand("DROP TABLE TIPOS_IMPUESTOS_INTERNOS", trs.Connection, trs)
            oCommand.ExecuteScalar()
        End Using

        ' Written last, so the stored version only becomes 300 after every step above has run. The
        ' history row also records Application.ProductVersion, the version of the running build.
        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, mNuevoNumero, mNuevaFecha)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, mNuevoNumero, Application.ProductVersion, mNuevaFecha, mDetalleVersion)

    End Sub

End Module
