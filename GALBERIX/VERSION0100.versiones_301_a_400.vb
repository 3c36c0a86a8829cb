' Applies database schema upgrades for versions 301 to 400, one Sub per version, each working only
' through the SqlTransaction it receives. Every Sub sends its SQL on trs.Connection enlisted in
' trs, then records its version number and date with oVERSION.UPDATE_VERSION and adds a history
' row with INSERT_HISTORIAL_VERSION, inside the same transaction. None of them commits or rolls
' back, so the caller decides whether the schema changes and the version stamp persist together.
' Apart from the guarded block in the 304 step, an exception from any statement propagates before
' the version stamp is written.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient
Partial Public Module VERSION0100

    ''' <summary>
    ''' Brings six pairs of sales tables to version 400. Item tables gain IMPUESTO_INTERNO_FIJO, get
    ''' INTERNO1/INTERNO2 renamed to ICLYGN/TH, and gain MONEY amount columns. Header tables gain
    ''' REAL total columns. Each new column is zero-filled.
    ''' </summary>
    Public Sub ActualizaVersionBase400(trs As SqlTransaction)

        ' These three values are passed only to the two version calls at the end of the Sub; the
        ' SQL above them does not use them.
        Dim numero_version As Integer
        Dim version_fecha_actual As DateTime
        Dim notas_version As String

        ' VB date literals are always month/day/year, so #1/7/2017# is January 7, 2017, not July
        ' 1.
        numero_version = 400
        version_fecha_actual = #1/7/2017#
        notas_version = ""

        ' ADD and the following UPDATE must be separate commands. SQL Server compiles a batch as a
        ' whole and would reject the new column name in the same batch. The UPDATE sets existing
        ' rows, which the ADD leaves NULL, to 0.
        Using cmd As New SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD IMPUESTO_INTERNO_FIJO REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE TABLA_ITEMS_VENTA SET IMPUESTO_INTERNO_FIJO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' The dropped column's values are not copied anywhere first, so its data is lost when this
        ' runs.
        Using cmd As New SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA DROP COLUMN IMPUESTOS_COMBUSTIBLES", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' sp_rename takes 'table.column' as the old name and only the bare new name. The column
        ' keeps its data and type. If the source column does not exist, the call raises an error
        ' and aborts the Sub before the version stamp.
        Using cmd As New SqlCommand("EXEC SP_RENAME 'TABLA_ITEMS_VENTA.IMPORTE_IMPUESTO_INTERNO1','IMPUESTO_ICLYGN'", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("EXEC SP_RENAME 'TABLA_ITEMS_VENTA.IMPORTE_IMPUESTO_INTERNO2','IMPUESTO_TH'", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' In this step the header-table totals are added as REAL, while the matching item-table
        ' amounts further down are added as MONEY.
        Using cmd As New SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD IMPORTE_IMPUESTO_ICLYGN REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE VENTAS_FACTURAS SET IMPORTE_IMPUESTO_ICLYGN = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD IMPORTE_IMPUESTO_TH REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE VENTAS_FACTURAS SET IMPORTE_IMPUESTO_TH = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' The item-table sequence is fixed-tax column, two renames, then two amount columns, each
        ' zero-filled. It repeats unchanged for every item table below, so a change to one table
        ' usually needs the same change in the others.
        Using cmd As New SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD IMPUESTO_INTERNO_FIJO REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET IMPUESTO_INTERNO_FIJO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("EXEC SP_RENAME 'VENTAS_FACTURAS_ITEMS.IMPORTE_IMPUESTO_INTERNO1','IMPUESTO_ICLYGN'", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("EXEC SP_RENAME 'VENTAS_FACTURAS_ITEMS.IMPORTE_IMPUESTO_INTERNO2','IMPUESTO_TH'", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD IMPORTE_IMPUESTO_ICLYGN MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET IMPORTE_IMPUESTO_ICLYGN = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD IMPORTE_IMPUESTO_TH MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET IMPORTE_IMPUESTO_TH = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' The BORRADOR_ tables receive exactly the same columns as VENTAS_FACTURAS and its items,
        ' keeping both table sets the same shape.
        Using cmd As New SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS ADD IMPORTE_IMPUESTO_ICLYGN REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS SET IMPORTE_IMPUESTO_ICLYGN = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS ADD IMPORTE_IMPUESTO_TH REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS SET IMPORTE_IMPUESTO_TH = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_ITEMS ADD IMPUESTO_INTERNO_FIJO REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS_ITEMS SET IMPUESTO_INTERNO_FIJO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("EXEC SP_RENAME 'BORRADOR_VENTAS_FACTURAS_ITEMS.IMPORTE_IMPUESTO_INTERNO1','IMPUESTO_ICLYGN'", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("EXEC SP_RENAME 'BORRADOR_VENTAS_FACTURAS_ITEMS.IMPORTE_IMPUESTO_INTERNO2','IMPUESTO_TH'", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_ITEMS ADD IMPORTE_IMPUESTO_ICLYGN MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS_ITEMS SET IMPORTE_IMPUESTO_ICLYGN = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_ITEMS ADD IMPORTE_IMPUESTO_TH MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS_ITEMS SET IMPORTE_IMPUESTO_TH = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' ENVIANDO_FE and RECHAZADOS_FE, together with their _ITEMS tables, get the same header
        ' and item changes as the invoice tables.
        Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_FE ADD IMPORTE_IMPUESTO_ICLYGN REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE ENVIANDO_FE SET IMPORTE_IMPUESTO_ICLYGN = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_FE ADD IMPORTE_IMPUESTO_TH REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE ENVIANDO_FE SET IMPORTE_IMPUESTO_TH = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_FE_ITEMS ADD IMPUESTO_INTERNO_FIJO REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE ENVIANDO_FE_ITEMS SET IMPUESTO_INTERNO_FIJO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("EXEC SP_RENAME 'ENVIANDO_FE_ITEMS.IMPORTE_IMPUESTO_INTERNO1','IMPUESTO_ICLYGN'", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("EXEC SP_RENAME 'ENVIANDO_FE_ITEMS.IMPORTE_IMPUESTO_INTERNO2','IMPUESTO_TH'", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_FE_ITEMS ADD IMPORTE_IMPUESTO_ICLYGN MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE ENVIANDO_FE_ITEMS SET IMPORTE_IMPUESTO_ICLYGN = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_FE_ITEMS ADD IMPORTE_IMPUESTO_TH MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE ENVIANDO_FE_ITEMS SET IMPORTE_IMPUESTO_TH = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE RECHAZADOS_FE ADD IMPORTE_IMPUESTO_ICLYGN REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE RECHAZADOS_FE SET IMPORTE_IMPUESTO_ICLYGN = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE RECHAZADOS_FE ADD IMPORTE_IMPUESTO_TH REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE RECHAZADOS_FE SET IMPORTE_IMPUESTO_TH = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE RECHAZADOS_FE_ITEMS ADD IMPUESTO_INTERNO_FIJO REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE RECHAZADOS_FE_ITEMS SET IMPUESTO_INTERNO_FIJO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("EXEC SP_RENAME 'RECHAZADOS_FE_ITEMS.IMPORTE_IMPUESTO_INTERNO1','IMPUESTO_ICLYGN'", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("EXEC SP_RENAME 'RECHAZADOS_FE_ITEMS.IMPORTE_IMPUESTO_INTERNO2','IMPUESTO_TH'", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE RECHAZADOS_FE_ITEMS ADD IMPORTE_IMPUESTO_ICLYGN MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE RECHAZADOS_FE_ITEMS SET IMPORTE_IMPUESTO_ICLYGN = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE RECHAZADOS_FE_ITEMS ADD IMPORTE_IMPUESTO_TH MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE RECHAZADOS_FE_ITEMS SET IMPORTE_IMPUESTO_TH = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Quote tables get the same header and item treatment, which completes the six table pairs
        ' for this version.
        Using cmd As New SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS ADD IMPORTE_IMPUESTO_ICLYGN REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE VENTAS_PRESUPUESTOS SET IMPORTE_IMPUESTO_ICLYGN = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS ADD IMPORTE_IMPUESTO_TH REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE VENTAS_PRESUPUESTOS SET IMPORTE_IMPUESTO_TH = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS_ITEMS ADD IMPUESTO_INTERNO_FIJO REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE VENTAS_PRESUPUESTOS_ITEMS SET IMPUESTO_INTERNO_FIJO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("EXEC SP_RENAME 'VENTAS_PRESUPUESTOS_ITEMS.IMPORTE_IMPUESTO_INTERNO1','IMPUESTO_ICLYGN'", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("EXEC SP_RENAME 'VENTAS_PRESUPUESTOS_ITEMS.IMPORTE_IMPUESTO_INTERNO2','IMPUESTO_TH'", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS_ITEMS ADD IMPORTE_IMPUESTO_ICLYGN MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE VENTAS_PRESUPUESTOS_ITEMS SET IMPORTE_IMPUESTO_ICLYGN = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS_ITEMS ADD IMPORTE_IMPUESTO_TH MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE VENTAS_PRESUPUESTOS_ITEMS SET IMPORTE_IMPUESTO_TH = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'FIN
        oVERSION.UPDATE_VERSION(trs, numero_version, version_fecha_actual)
        ' The history row stores the running application's ProductVersion next to the database
        ' version number and notes, in the same transaction as the UPDATE_VERSION call above.
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, version_fecha_actual, notas_version)

    End Sub

    ''' <summary>
    ''' Version 305 adds one MONEY column to purchase invoices and zero-fills it, using the same
    ''' add-then-update pattern as the other steps.
    ''' </summary>
    Public Sub ActualizaVersionBase305(trs As SqlTransaction)

        Dim numero_version As Integer
        Dim version_fecha_actual As DateTime
        Dim notas_version As String

        numero_version = 305
        version_fecha_actual = #1/7/2017#
        notas_version = ""

        ' Existing purchase invoices get NULL here and are set to 0 by the next command, which has
        ' to run separately so the new column name compiles.
        Using cmd As New SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD IMPORTE_OTROS_TRIBUTOS MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE COMPRAS_FACTURAS SET IMPORTE_OTROS_TRIBUTOS = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'FIN
        oVERSION.UPDATE_VERSION(trs, numero_version, version_fecha_actual)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, version_fecha_actual, notas_version)


    End Sub

    ''' <summary>
    ''' Version 304 adds a closing counter to TABLA_CAJAS. Unlike the other steps, its SQL sits
    ''' inside a Try.
    ''' </summary>
    Public Sub ActualizaVersionBase304(trs As SqlTransaction)

        Dim numero_version As Integer
        Dim version_fecha_actual As DateTime
        Dim notas_version As String

        numero_version = 304
        version_fecha_actual = #1/7/2017#
        notas_version = ""

        ' The empty Catch discards any exception from these two commands. For example, if
        ' NUMERO_CIERRE already exists, the ALTER fails, the UPDATE is skipped, and the Sub still
        ' stamps version 304.
        Try
            Using cmd As New SqlCommand("ALTER TABLE TABLA_CAJAS ADD NUMERO_CIERRE INT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' Every existing cash register row starts with closing number 1.
            Using cmd As New SqlCommand("UPDATE TABLA_CAJAS SET NUMERO_CIERRE = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try

        'FIN
        oVERSION.UPDATE_VERSION(trs, numero_version, version_fecha_actual)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, version_fecha_actual, notas_version)


    End Sub

    ''' <summary>
    ''' Version 303 runs no SQL of its own. It delegates to oTIPOS_IMPRESORA_FISCAL.INICIALIZA
    ''' within the same transaction and uses its own date, September 15, 2017.
    ''' </summary>
    Public Sub ActualizaVersionBase303(trs As SqlTransaction)

        Dim numero_version As Integer
        Dim version_fecha_actual As DateTime
        Dim notas_version As String

        numero_version = 303
        version_fecha_actual = #9/15/2017#
        notas_version = ""

        oTIPOS_IMPRESORA_FISCAL.INICIALIZA(trs)

        'FIN
        oVERSION.UPDATE_VERSION(trs, numero_version, version_fecha_actual)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, version_fecha_actual, notas_version)

    End Sub

    ''' <summary>
    ''' Version 302 rebuilds CIERRES_CAJA. It moves the old table aside as X, creates the new table
    ''' through oCIERRES_CAJA.CREATE, copies the rows across, and drops X. It also adds a security
    ''' module entry first.
    ''' </summary>
    Public Sub ActualizaVersionBase302(trs As SqlTransaction)

        Dim numero_version As Integer
        Dim version_fecha_actual As DateTime
        Dim notas_version As String

        numero_version = 302
        version_fecha_actual = #1/7/2017#
        notas_version = ""

        ' The module row is inserted before the table rebuild, so a failure in the rebuild still
        ' leaves this insert inside the uncommitted transaction, for the caller to handle.
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "ARCHIVOS", "LOCALES", True, True, True, True, False)

        ' Renaming a table does not rename its constraints, and constraint names must be unique
        ' within a schema. Dropping PK_CIERRES_CAJA first frees that name in case the newly
        ' created table uses it.
        Using cmd As New SqlCommand("ALTER TABLE CIERRES_CAJA DROP CONSTRAINT PK_CIERRES_CAJA", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' X is a scratch name. The rename fails if a table called X already exists, which stops
        ' the Sub before CREATE.
        Using cmd As New SqlCommand("EXEC SP_RENAME 'CIERRES_CAJA','X'", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' CREATE must run after the rename, because the name CIERRES_CAJA is only free at this
        ' point.
        oCIERRES_CAJA.CREATE(trs)

        ' The copy sets NUMERO_LOCAL to 0 and FLAG_ARCHIVAR to 0, and reuses REGISTRO as
        ' NUMERO_CIERRE. For example, an old row with REGISTRO 15 becomes closing 15 of local 0,
        ' with REGISTRO still 15.
        Using cmd As New SqlCommand("INSERT INTO CIERRES_CAJA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, NUMERO_CAJA, NUMERO_CIERRE, HORA_CIERRE, FLAG_ARCHIVAR, F_ALTA, F_MODI, USUARIO) SELECT REGISTRO_CUIT, 0, REGISTRO, NUMERO_CAJA, REGISTRO, HORA_CIERRE, 0, F_ALTA, F_MODI, USUARIO FROM X", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' X is dropped only after the INSERT has succeeded. If the copy throws, this line is never
        ' reached.
        Using cmd As New SqlCommand("DROP TABLE X", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'FIN
        oVERSION.UPDATE_VERSION(trs, numero_version, version_fecha_actual)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, version_fecha_actual, notas_version)

    End Sub

    ''' <summary>
    ''' Version 301 adds NUMERO_CAJA as TINYINT, which holds 0 to 255, to TABLA_PERFILES_VENTAS. No
    ''' UPDATE follows, so existing profiles keep NULL in it.
    ''' </summary>
    Public Sub ActualizaVersionBase301(trs As SqlTransaction)

        Dim numero_version As Integer
        Dim version_fecha_actual As DateTime
        Dim notas_version As String

        numero_version = 301
        version_fecha_actual = #1/7/2017#
        notas_version = "Nuevo campo IMPUESTO_COMBUSTIBLES_LIQUIDDOS, IMPUESTOS_NAFTA e IMPUESTO_GASOIL."

        Using cmd As New SqlCommand("ALTER TABLE TABLA_PERFILES_VENTAS ADD NUMERO_CAJA TINYINT", trs.Connection, trs)
            ' ExecuteScalar runs the ALTER like ExecuteNonQuery would. The statement returns no
            ' rows, and the returned value is ignored.
            cmd.ExecuteScalar()
        End Using

        'FIN
        oVERSION.UPDATE_VERSION(trs, numero_version, version_fecha_actual)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, version_fecha_actual, notas_version)

    End Sub

End Module
