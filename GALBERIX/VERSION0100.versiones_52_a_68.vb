' Upgrades the database schema and reference data for a range of numbered versions, one public
' method per version. Each method runs its statements on the caller's transaction and then records
' its version number through oVERSION.UPDATE_VERSION and INSERT_HISTORIAL_VERSION. Some methods
' depend on the state left by others: version 52 reads
' TABLA_ITEMS_VENTA.DESCRIPCION_UNIDAD_MEDIDA, which version 55 renames to UNIDAD_MEDIDA, so 52
' has to run before 55. Statements run in the order written, and any exception leaves the version
' bookkeeping at the end of that method unexecuted.
Imports Fenix_Datos_GT

Partial Public Module VERSION0100

    ''' <summary>
    ''' Creates the oASIENTOS_TESORERIA_TARJETAS_CREDITO table. Then, for VENTAS_CIERRES_Z and
    ''' VENTAS_CIERRES_X alike, it adds NUMERO1, renames the old NUMERO column to NUMERO2 and sets
    ''' NUMERO1 to 1 on every existing row.
    ''' </summary>
    Public Sub ActualizaVersionBase68(ByVal trs As SqlClient.SqlTransaction)
        Dim loVersion As Integer = 68
        Dim loFechaVersion = #5/20/2015#
        Dim loComentario As String = ""

        Call oASIENTOS_TESORERIA_TARJETAS_CREDITO.CREATE(trs)

        ' Every command gets both trs.Connection and trs. ADO.NET refuses to run a command on a
        ' connection with an open local transaction unless that transaction is assigned to the
        ' command.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_CIERRES_Z ADD NUMERO1 SMALLINT", trs.Connection, _
                                              trs)
            cmd.ExecuteNonQuery()
        End Using

        ' sp_rename keeps the column's data, so existing NUMERO values survive as NUMERO2. Only
        ' NUMERO1 is new and starts out NULL.
        Using cmd As New SqlClient.SqlCommand("EXEC sp_rename 'VENTAS_CIERRES_Z.NUMERO', 'NUMERO2', 'COLUMN'", trs.Connection, _
                                              trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Runs as a separate command from the ALTER that adds NUMERO1. SQL Server compiles each
        ' batch as a whole, so an UPDATE naming the column in the same batch as its ADD would fail
        ' to compile.
        Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_CIERRES_Z SET NUMERO1 = 1", trs.Connection, _
                                              trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_CIERRES_X ADD NUMERO1 SMALLINT", trs.Connection, _
                                              trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("EXEC sp_rename 'VENTAS_CIERRES_X.NUMERO', 'NUMERO2', 'COLUMN'", trs.Connection, _
                                              trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_CIERRES_X SET NUMERO1 = 1", trs.Connection, _
                                              trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Version bookkeeping comes last, so the stored version only moves forward once every
        ' earlier statement in the method has run without throwing. The same date value goes into
        ' both calls.
        Call oVERSION.UPDATE_VERSION(trs, loVersion, loFechaVersion)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, loVersion, Application.ProductVersion, loFechaVersion, loComentario)
    End Sub
    ''' <summary>
    ''' Zeroes the non-taxed and exempt amounts on purchase invoices with LETRA 'C', both on the
    ''' header and on each of its items.
    ''' </summary>
    Public Sub ActualizaVersionBase67(ByVal trs As SqlClient.SqlTransaction)
        Dim loVersion As Integer = 67
        Dim loFechaVersion = #5/20/2015#
        Dim loComentario As String = ""

        Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS SET IMPORTE_NO_GRAVADO = 0, IMPORTE_EXENTO = 0 WHERE LETRA = 'C'", trs.Connection, _
                                              trs)
            cmd.ExecuteNonQuery()
        End Using

        ' The correlated EXISTS matches each item to its header on REGISTRO_CUIT and REGISTRO.
        ' Items whose header has any other letter, or no header at all, are left unchanged.
        Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS_ITEMS SET IMPORTE_NO_GRAVADO = 0, IMPORTE_EXENTO = 0 WHERE EXISTS (SELECT * FROM COMPRAS_FACTURAS WHERE LETRA = 'C' AND REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO)", trs.Connection, _
                                              trs)
            cmd.ExecuteNonQuery()
        End Using

        Call oVERSION.UPDATE_VERSION(trs, loVersion, loFechaVersion)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, loVersion, Application.ProductVersion, loFechaVersion, loComentario)
    End Sub
    ''' <summary>
    ''' Changes TIPOS_COMPROBANTE.DESCRIPCION to NVARCHAR(80). This is narrower than the
    ''' NVARCHAR(100) set by version 62, and SQL Server rejects the ALTER if any stored description
    ''' is longer than 80 characters.
    ''' </summary>
    Public Sub ActualizaVersionBase65(ByVal trs As SqlClient.SqlTransaction)
        Dim loVersion As Integer = 65
        Dim loFechaVersion = #5/28/2015#
        Dim loComentario As String = ""

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TIPOS_COMPROBANTE ALTER COLUMN DESCRIPCION NVARCHAR(80)", trs.Connection, _
                                              trs)
            cmd.ExecuteNonQuery()
        End Using


        Call oVERSION.UPDATE_VERSION(trs, loVersion, loFechaVersion)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, loVersion, Application.ProductVersion, loFechaVersion, loComentario)
    End Sub
    ''' <summary>
    ''' Adds discount percentage and amount columns to clients, sales invoices, electronic-invoice
    ''' queue tables and draft invoices, and initialises each one to 0. It also adds three activity
    ''' percentage columns and replaces the card-entries queue table with a debit-card one.
    ''' </summary>
    Public Sub ActualizaVersionBase63(ByVal trs As SqlClient.SqlTransaction)
        Dim loVersion As Integer = 63
        Dim loFechaVersion = #5/28/2015#
        Dim loComentario As String = ""

        ' New columns are added nullable with no default. The matching UPDATE that follows each
        ' ADD turns NULL into 0 on existing rows, and it must stay in its own command, after the
        ' ADD.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CLIENTES ADD PORCENTAJE_DESCUENTO REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_CLIENTES SET PORCENTAJE_DESCUENTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD PORCENTAJE_DESCUENTO REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD IMPORTE_DESCUENTO MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Header tables get both PORCENTAJE_DESCUENTO and IMPORTE_DESCUENTO. The _ITEMS tables get
        ' only IMPORTE_DESCUENTO, and the same pattern repeats for VENTAS_FACTURAS, ENVIANDO_FE
        ' and BORRADOR_VENTAS_FACTURAS.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD IMPORTE_DESCUENTO MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS SET PORCENTAJE_DESCUENTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS SET IMPORTE_DESCUENTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET IMPORTE_DESCUENTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE ADD PORCENTAJE_DESCUENTO REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE ADD IMPORTE_DESCUENTO MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_ITEMS ADD IMPORTE_DESCUENTO MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE ENVIANDO_FE SET PORCENTAJE_DESCUENTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE ENVIANDO_FE SET IMPORTE_DESCUENTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE ENVIANDO_FE_ITEMS SET IMPORTE_DESCUENTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using


        Using cmd As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS ADD PORCENTAJE_DESCUENTO REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS ADD IMPORTE_DESCUENTO MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_ITEMS ADD IMPORTE_DESCUENTO MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS SET PORCENTAJE_DESCUENTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS SET IMPORTE_DESCUENTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS_ITEMS SET IMPORTE_DESCUENTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ACTIVIDADES ADD PORCENTAJE_IIBB_INSCRIPTO REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ACTIVIDADES ADD PORCENTAJE_IIBB_EXENTO REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ACTIVIDADES ADD PORCENTAJE_IIBB_CF REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Every existing activity row receives the same constants: 3 for PORCENTAJE_IIBB_INSCRIPTO
        ' and 3.9 for the EXENTO and CF columns. These UPDATEs have no WHERE clause, so no row is
        ' left NULL.
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_ACTIVIDADES SET PORCENTAJE_IIBB_INSCRIPTO = 3", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_ACTIVIDADES SET PORCENTAJE_IIBB_EXENTO = 3.9", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_ACTIVIDADES SET PORCENTAJE_IIBB_CF = 3.9", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Dropping ENVIANDO_ASIENTOS_TESORERIA_TARJETAS discards its rows. The table created next
        ' by oENVIANDO_ASIENTOS_TESORERIA_TARJETAS_DEBITO starts out empty.
        Using cmd As New SqlClient.SqlCommand("DROP TABLE ENVIANDO_ASIENTOS_TESORERIA_TARJETAS", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Call oENVIANDO_ASIENTOS_TESORERIA_TARJETAS_DEBITO.CREATE(trs)

        Call oVERSION.UPDATE_VERSION(trs, loVersion, loFechaVersion)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, loVersion, Application.ProductVersion, loFechaVersion, loComentario)
    End Sub
    ''' <summary>
    ''' Adds a margin column to price lists and a cost price column to sale items, set to 0. It
    ''' widens two TIPOS_COMPROBANTE text columns, swaps one bit column for another, and then calls
    ''' oTIPOS_COMPROBANTE.INICIALIZA.
    ''' </summary>
    Public Sub ActualizaVersionBase62(ByVal trs As SqlClient.SqlTransaction)
        Dim loVersion As Integer = 62
        Dim loFechaVersion = #5/28/2015#
        Dim loComentario As String = ""

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_LISTAS_PRECIOS ADD PORCENTAJE_MARGEN REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD PRECIO_COSTO MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET PRECIO_COSTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Widening an NVARCHAR column keeps existing values. DESCRIPCION and LEYENDA both end up
        ' as NVARCHAR(100).
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TIPOS_COMPROBANTE ALTER COLUMN DESCRIPCION NVARCHAR(100)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TIPOS_COMPROBANTE ALTER COLUMN LEYENDA NVARCHAR(100)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' The new ADMITE_FACTURA_PREIMPRESO column is added before ADMITE_COMPROBANTE_PREIMPRESO
        ' is dropped. This method copies no values from the old column into the new one, so the
        ' new column starts NULL on existing rows.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TIPOS_COMPROBANTE ADD ADMITE_FACTURA_PREIMPRESO BIT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TIPOS_COMPROBANTE DROP COLUMN ADMITE_COMPROBANTE_PREIMPRESO", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Runs after all the column changes, so INICIALIZA sees the final TIPOS_COMPROBANTE shape,
        ' with ADMITE_FACTURA_PREIMPRESO present and the old column gone.
        Call oTIPOS_COMPROBANTE.INICIALIZA(trs)

        Call oVERSION.UPDATE_VERSION(trs, loVersion, loFechaVersion)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, loVersion, Application.ProductVersion, loFechaVersion, loComentario)
    End Sub
    ''' <summary>
    ''' Makes no schema change. It only runs oTIPOS_CONTROL_FACTURACION_REMITO.INICIALIZA and then
    ''' records the version.
    ''' </summary>
    Public Sub ActualizaVersionBase61(ByVal trs As SqlClient.SqlTransaction)
        Dim loVersion As Integer = 61
        Dim loFechaVersion = #5/28/2015#
        Dim loComentario As String = ""

        Call oTIPOS_CONTROL_FACTURACION_REMITO.INICIALIZA(trs)

        Call oVERSION.UPDATE_VERSION(trs, loVersion, loFechaVersion)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, loVersion, Application.ProductVersion, loFechaVersion, loComentario)
    End Sub
    ''' <summary>
    ''' Adds a nullable NVARCHAR(255) column to TABLA_CUITS. Existing rows keep NULL, since no
    ''' UPDATE follows.
    ''' </summary>
    Public Sub ActualizaVersionBase60(ByVal trs As SqlClient.SqlTransaction)
        Dim loVersion As Integer = 60
        Dim loFechaVersion = #5/28/2015#
        Dim loComentario As String = ""


        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD MAIL_ESTUDIO_CONTABLE NVARCHAR(255)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using


        Call oVERSION.UPDATE_VERSION(trs, loVersion, loFechaVersion)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, loVersion, Application.ProductVersion, loFechaVersion, loComentario)
    End Sub
    ''' <summary>
    ''' Rebuilds the TABLA_ACTIVIDADES primary key over (REGISTRO_CUIT, CODIGO) under the constraint
    ''' name PK_TABLA_ACTIVIDADES.
    ''' </summary>
    Public Sub ActualizaVersionBase59(ByVal trs As SqlClient.SqlTransaction)
        Dim loVersion As Integer = 59
        Dim loFechaVersion = #5/28/2015#
        Dim loComentario As String = ""


        ' The old key must be dropped first, because SQL Server does not allow ALTER COLUMN on a
        ' column that belongs to a PRIMARY KEY constraint.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ACTIVIDADES DROP CONSTRAINT TABLA_ACTIVIDADESPrimaryKey", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' A primary key column must be NOT NULL. This ALTER fails if any row still has
        ' REGISTRO_CUIT NULL, and adding the key fails if any (REGISTRO_CUIT, CODIGO) pair is
        ' duplicated.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ACTIVIDADES ALTER COLUMN REGISTRO_CUIT INT NOT NULL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ACTIVIDADES ADD CONSTRAINT PK_TABLA_ACTIVIDADES PRIMARY KEY CLUSTERED (REGISTRO_CUIT, CODIGO)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using


        Call oVERSION.UPDATE_VERSION(trs, loVersion, loFechaVersion)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, loVersion, Application.ProductVersion, loFechaVersion, loComentario)
    End Sub
    ''' <summary>
    ''' Drops TABLA_CONCEPTOS_GASTOS through mDB.DROP_TABLE and recreates it through
    ''' oTABLA_CONCEPTOS_GASTOS.CREATE. Rows present before the drop are not carried into the new
    ''' table.
    ''' </summary>
    Public Sub ActualizaVersionBase57(ByVal trs As SqlClient.SqlTransaction)
        Dim loVersion As Integer = 57
        Dim loFechaVersion = #5/28/2015#
        Dim loComentario As String = ""


        Call mDB.DROP_TABLE(trs, "TABLA_CONCEPTOS_GASTOS")
        Call oTABLA_CONCEPTOS_GASTOS.CREATE(trs)


        Call oVERSION.UPDATE_VERSION(trs, loVersion, loFechaVersion)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, loVersion, Application.ProductVersion, loFechaVersion, loComentario)
    End Sub
    ''' <summary>
    ''' Adds an NVARCHAR(8) LLAVE column to the VERSION table through the mDB.ALTER_TABLE_ADD_COLUMN
    ''' helper instead of an inline SQL string.
    ''' </summary>
    Public Sub ActualizaVersionBase56(ByVal trs As SqlClient.SqlTransaction)
        Dim loVersion As Integer = 56
        Dim loFechaVersion = #5/28/2015#
        Dim loComentario As String = ""


        Call mDB.ALTER_TABLE_ADD_COLUMN(trs, "VERSION", "LLAVE", "NVARCHAR(8)")

        Call oVERSION.UPDATE_VERSION(trs, loVersion, loFechaVersion)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, loVersion, Application.ProductVersion, loFechaVersion, loComentario)
    End Sub
    ''' <summary>
    ''' Renames TABLA_ITEMS_VENTA.DESCRIPCION_UNIDAD_MEDIDA to UNIDAD_MEDIDA. Version 52 copies that
    ''' column by its old name, so 52 has to run before this rename.
    ''' </summary>
    Public Sub ActualizaVersionBase55(ByVal trs As SqlClient.SqlTransaction)
        Dim loVersion As Integer = 55
        Dim loFechaVersion = #5/28/2015#
        Dim loComentario As String = ""


        Call mDB.ALTER_TABLE_RENAME_COLUMN(trs, "TABLA_ITEMS_VENTA", "DESCRIPCION_UNIDAD_MEDIDA", "UNIDAD_MEDIDA")

        Call oVERSION.UPDATE_VERSION(trs, loVersion, loFechaVersion)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, loVersion, Application.ProductVersion, loFechaVersion, loComentario)
    End Sub
    ''' <summary>
    ''' Drops a group of sales, draft, electronic-invoice and treasury tables. It then recreates a
    ''' set of tables through their CREATE methods and adds two columns.
    ''' </summary>
    Public Sub ActualizaVersionBase53(ByVal trs As SqlClient.SqlTransaction)
        Dim loVersion As Integer = 53
        Dim loFechaVersion = #5/28/2015#
        Dim loComentario As String = ""

        ' All drops happen before any CREATE, so no recreated table clashes with an existing one
        ' of the same name. ENVIANDO_FE, ENVIANDO_FE_ITEMS and RECHAZADOS_FE_ITEMS are dropped
        ' here but not recreated by this method.
        Call mDB.DROP_TABLE(trs, "VENTAS_FACTURAS")
        Call mDB.DROP_TABLE(trs, "VENTAS_FACTURAS_ITEMS")
        Call mDB.DROP_TABLE(trs, "VENTAS_REMITOS")
        Call mDB.DROP_TABLE(trs, "VENTAS_REMITOS_ITEMS")
        Call mDB.DROP_TABLE(trs, "BORRADOR_VENTAS_FACTURAS")
        Call mDB.DROP_TABLE(trs, "BORRADOR_VENTAS_FACTURAS_ITEMS")
        Call mDB.DROP_TABLE(trs, "ENVIANDO_FE")
        Call mDB.DROP_TABLE(trs, "TIPOS_CONTROL_ENTREGA_FACTURA")
        Call mDB.DROP_TABLE(trs, "TIPOS_CONTROL_FACTURACION_REMITO")
        Call mDB.DROP_TABLE(trs, "ENVIANDO_FE_ITEMS")
        Call mDB.DROP_TABLE(trs, "RECHAZADOS_FE_ITEMS")
        Call mDB.DROP_TABLE(trs, "ASIENTOS_TESORERIA_IMPUTACIONES")
        Call mDB.DROP_TABLE(trs, "ENVIANDO_ASIENTOS_TESORERIA_IMPUTACIONES")

        ' Recreated tables start empty. VENTAS_FACTURAS_REMITOS and TIPOS_ACTUALIZACION_STOCK are
        ' created without a matching drop, so they must not already exist.
        Call oVENTAS_FACTURAS.CREATE(trs)
        Call oVENTAS_FACTURAS_ITEMS.CREATE(trs)
        Call oVENTAS_FACTURAS_REMITOS.CREATE(trs)
        Call oVENTAS_REMITOS.CREATE(trs)
        Call oVENTAS_REMITOS_ITEMS.CREATE(trs)
        Call oBORRADOR_VENTAS_FACTURAS.CREATE(trs)
        Call oBORRADOR_VENTAS_FACTURAS_ITEMS.CREATE(trs)
        Call oTIPOS_CONTROL_ENTREGA_FACTURA.CREATE(trs)
        Call oTIPOS_CONTROL_FACTURACION_REMITO.CREATE(trs)
        Call oASIENTOS_TESORERIA_IMPUTACIONES.CREATE(trs)
        Call oENVIANDO_ASIENTOS_TESORERIA_IMPUTACIONES.CREATE(trs)


        Call oTIPOS_ACTUALIZACION_STOCK.CREATE(trs)

        ' Each new column is added nullable and is not filled by this method.
        Call mDB.ALTER_TABLE_ADD_COLUMN(trs, "TABLA_CUITS", "TIPO_ACTUALIZACION_STOCK", "TINYINT")
        Call mDB.ALTER_TABLE_ADD_COLUMN(trs, "TABLA_ITEMS_VENTA_PRECIOS", "FECHA", "DATE")

        Call oVERSION.UPDATE_VERSION(trs, loVersion, loFechaVersion)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, loVersion, Application.ProductVersion, loFechaVersion, loComentario)

    End Sub

    ''' <summary>
    ''' Replaces the purchase-remito tables with purchase-reception tables and recreates purchase
    ''' items and stock transactions. It adds purchase-unit columns to sale items, reinitialises
    ''' security modules and resets which users are protected.
    ''' </summary>
    Public Sub ActualizaVersionBase52(ByVal trs As SqlClient.SqlTransaction)
        Dim loVersion As Integer = 52
        Dim loFechaVersion = #5/28/2015#
        Dim loComentario As String = ""

        ' The five dropped tables lose all their rows. COMPRAS_REMITOS_* has no recreation here,
        ' while COMPRAS_RECEPCION, COMPRAS_RECEPCION_ITEMS and TIPOS_COMPROBANTE_RECEPCION are
        ' created new.
        Call mDB.DROP_TABLE(trs, "COMPRAS_FACTURAS_ITEMS")

        Call mDB.DROP_TABLE(trs, "TRANSACCIONES_STOCK")

        Call mDB.DROP_TABLE(trs, "COMPRAS_REMITOS")

        Call mDB.DROP_TABLE(trs, "COMPRAS_REMITOS_ITEMS")

        Call mDB.DROP_TABLE(trs, "COMPRAS_REMITOS_FACTURAS")

        Call oCOMPRAS_FACTURAS_ITEMS.CREATE(trs)
        Call oTRANSACCIONES_STOCK.CREATE(trs)
        Call oCOMPRAS_RECEPCION.CREATE(trs)
        Call oCOMPRAS_RECEPCION_ITEMS.CREATE(trs)
        Call oTIPOS_COMPROBANTE_RECEPCION.CREATE(trs)

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD UNIDAD_MEDIDA_COMPRA NVARCHAR(30)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD COEFICIENTE_UNIDAD_MEDIDA REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Seeds the purchase unit with each item's existing unit description. It must run while
        ' the source column still has the name DESCRIPCION_UNIDAD_MEDIDA, before version 55
        ' renames it.
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET UNIDAD_MEDIDA_COMPRA = DESCRIPCION_UNIDAD_MEDIDA", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Every existing item gets a COEFICIENTE_UNIDAD_MEDIDA of 1 instead of being left NULL.
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET COEFICIENTE_UNIDAD_MEDIDA = 1", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Call oSEGURIDAD_MODULOS.INICIALIZA(trs)

        ' Clears PROTEGIDO on every user first, then sets it only for SUPERVISOR. Reversing the
        ' two steps would leave no user protected.
        Using cmd As New SqlClient.SqlCommand("UPDATE SEGURIDAD_USUARIOS SET PROTEGIDO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Call oSEGURIDAD_USUARIOS.UPDATE_SEGURIDAD_USUARIOS_PROTEGIDO(trs, "SUPERVISOR", True)

        Call oVERSION.UPDATE_VERSION(trs, loVersion, loFechaVersion)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, loVersion, Application.ProductVersion, loFechaVersion, loComentario)
    End Sub

End Module
