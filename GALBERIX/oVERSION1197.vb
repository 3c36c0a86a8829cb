' Upgrades the database to version 1197 inside one SQL transaction. It creates a stock item type
' table, adds a TIPO_ITEM_STOCK text column to eleven item tables across sales, purchases and
' stock entries, drops TABLA_ITEMS_VENTA_OPCIONES and rewrites one voucher type row. Each step
' reads the version recorded for its own table through oGT_TABLAS and acts only when that table is
' behind, then records the new version, so a rerun skips tables already migrated. ACTUALIZAR runs
' the steps in a fixed order, then stamps the global version and history, and calls Commit last,
' so nothing is committed unless every step runs without an exception.
Imports Fenix_Datos_GT
Public Class oVERSION1197

    ''' <summary>
    ''' Holds the transaction opened by ACTUALIZAR. Each step method takes its own trs parameter,
    ''' which hides this field inside that method, so only ACTUALIZAR reads the field.
    ''' </summary>
    Private Shared trs As SqlClient.SqlTransaction

    ''' <summary>
    ''' Target version that each step compares against its table's recorded version, and that most
    ''' steps write back afterwards. A table already recorded at 1197 or higher is left untouched.
    ''' </summary>
    Private Shared numero_version As Integer = 1197
    Private Shared fecha_version As DateTime = #10/12/2021#
    Private Shared comentarios As String = ""

    ''' <summary>
    ''' BeginTransaction needs cnn to be open already. The global version update and history insert
    ''' come after all table steps, so a failing step throws before the database is marked as 1197.
    ''' </summary>
    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction()

        TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK(trs)

        VENTAS_FACTURAS_ITEMS(trs)
        VENTAS_REMITOS_ITEMS(trs)
        VENTAS_PRESUPUESTOS_ITEMS(trs)
        VENTAS_PEDIDOS_ITEMS(trs)
        BORRADOR_VENTAS_FACTURAS_ITEMS(trs)
        ENVIANDO_FE_ITEMS(trs)
        TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS(trs)
        RECHAZADOS_FE_ITEMS(trs)

        COMPRAS_FACTURAS_ITEMS(trs)
        COMPRAS_RECEPCION_ITEMS(trs)

        ASIENTOS_STOCK_ITEMS(trs)

        TABLA_ITEMS_VENTA_OPCIONES(trs)
        
        TIPOS_COMPROBANTE(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    ''' <summary>
    ''' Registers the new table with oGT_TABLAS.INSERT, unlike the column steps, which call UPDATE.
    ''' It stores oVERSION's source-code version constants instead of numero_version and
    ''' fecha_version.
    ''' </summary>
    Public Shared Sub TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK(ByVal trs As SqlClient.SqlTransaction)
        Dim version_actual As Integer = oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK")
        If version_actual < numero_version Then

            oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)

        End If
    End Sub

    ''' <summary>
    ''' This is the pattern for every column step below. The guard keeps ALTER TABLE ADD from
    ''' running a second time; adding a column that already exists throws, and ACTUALIZAR would then
    ''' stop before Commit.
    ''' </summary>
    Public Shared Sub VENTAS_FACTURAS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        Dim version_actual As Integer = oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS_ITEMS")
        If version_actual < numero_version Then

            ' The column is added as nullable with no default, so existing rows get NULL. ALTER
            ' and UPDATE are separate commands because SQL Server compiles a whole batch first and
            ' would reject a reference to a column added in that same batch.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD TIPO_ITEM_STOCK NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Backfills every existing row with an empty string so no row keeps NULL.
            ' CommandTimeout is in seconds, and the long value allows for large tables, since this
            ' statement touches every row.
            Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET TIPO_ITEM_STOCK = ''", trs.Connection, trs)
                cmd.CommandTimeout = 10000
                cmd.ExecuteNonQuery()
            End Using

            ' Records 1197 for this table, so a rerun sees it as done and later versions' guards
            ' compare against 1197.
            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS_ITEMS", numero_version, fecha_version)

        End If
    End Sub

    Public Shared Sub COMPRAS_FACTURAS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        Dim version_actual As Integer = oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS_ITEMS")
        If version_actual < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS_ITEMS ADD TIPO_ITEM_STOCK NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' No CommandTimeout is set here, as in COMPRAS_RECEPCION_ITEMS and
            ' ASIENTOS_STOCK_ITEMS. This full-table update therefore runs under SqlCommand's
            ' default timeout of 30 seconds.
            Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS_ITEMS SET TIPO_ITEM_STOCK = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "COMPRAS_FACTURAS_ITEMS", numero_version, fecha_version)

        End If
    End Sub


    Public Shared Sub VENTAS_REMITOS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        Dim version_actual As Integer = oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_REMITOS_ITEMS")
        If version_actual < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS_ITEMS ADD TIPO_ITEM_STOCK NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS_ITEMS SET TIPO_ITEM_STOCK = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_REMITOS_ITEMS", numero_version, fecha_version)

        End If
    End Sub

    Public Shared Sub VENTAS_PRESUPUESTOS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        Dim version_actual As Integer = oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PRESUPUESTOS_ITEMS")
        If version_actual < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS_ITEMS ADD TIPO_ITEM_STOCK NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_PRESUPUESTOS_ITEMS SET TIPO_ITEM_STOCK = ''", trs.Connection, trs)
                cmd.CommandTimeout = 10000
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_PRESUPUESTOS_ITEMS", numero_version, fecha_version)

        End If
    End Sub

    Public Shared Sub BORRADOR_VENTAS_FACTURAS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        Dim version_actual As Integer = oGT_TABLAS.SELECT_VERSION(trs, "BORRADOR_VENTAS_FACTURAS_ITEMS")
        If version_actual < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_ITEMS ADD TIPO_ITEM_STOCK NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS_ITEMS SET TIPO_ITEM_STOCK = ''", trs.Connection, trs)
                cmd.CommandTimeout = 10000
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "BORRADOR_VENTAS_FACTURAS_ITEMS", numero_version, fecha_version)

        End If
    End Sub

    Public Shared Sub ENVIANDO_FE_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        Dim version_actual As Integer = oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_FE_ITEMS")
        If version_actual < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_ITEMS ADD TIPO_ITEM_STOCK NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE ENVIANDO_FE_ITEMS SET TIPO_ITEM_STOCK = ''", trs.Connection, trs)
                cmd.CommandTimeout = 10000
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ENVIANDO_FE_ITEMS", numero_version, fecha_version)

        End If
    End Sub

    Public Shared Sub VENTAS_PEDIDOS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        Dim version_actual As Integer = oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PEDIDOS_ITEMS")
        If version_actual < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_PEDIDOS_ITEMS ADD TIPO_ITEM_STOCK NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_PEDIDOS_ITEMS SET TIPO_ITEM_STOCK = ''", trs.Connection, trs)
                cmd.CommandTimeout = 10000
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_PEDIDOS_ITEMS", numero_version, fecha_version)

        End If
    End Sub

    Public Shared Sub TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        Dim version_actual As Integer = oGT_TABLAS.SELECT_VERSION(trs, "TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS")
        If version_actual < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS ADD TIPO_ITEM_STOCK NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS SET TIPO_ITEM_STOCK = ''", trs.Connection, trs)
                cmd.CommandTimeout = 10000
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS", numero_version, fecha_version)

        End If
    End Sub

    Public Shared Sub RECHAZADOS_FE_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        Dim version_actual As Integer = oGT_TABLAS.SELECT_VERSION(trs, "RECHAZADOS_FE_ITEMS")
        If version_actual < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE RECHAZADOS_FE_ITEMS ADD TIPO_ITEM_STOCK NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE RECHAZADOS_FE_ITEMS SET TIPO_ITEM_STOCK = ''", trs.Connection, trs)
                cmd.CommandTimeout = 10000
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "RECHAZADOS_FE_ITEMS", numero_version, fecha_version)

        End If
    End Sub

    Public Shared Sub COMPRAS_RECEPCION_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        Dim version_actual As Integer = oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_RECEPCION_ITEMS")
        If version_actual < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_RECEPCION_ITEMS ADD TIPO_ITEM_STOCK NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_RECEPCION_ITEMS SET TIPO_ITEM_STOCK = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "COMPRAS_RECEPCION_ITEMS", numero_version, fecha_version)

        End If
    End Sub

    Public Shared Sub ASIENTOS_STOCK_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        Dim version_actual As Integer = oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_STOCK_ITEMS")
        If version_actual < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_STOCK_ITEMS ADD TIPO_ITEM_STOCK NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_STOCK_ITEMS SET TIPO_ITEM_STOCK = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ASIENTOS_STOCK_ITEMS", numero_version, fecha_version)

        End If
    End Sub

    Public Shared Sub TABLA_ITEMS_VENTA_OPCIONES(ByVal trs As SqlClient.SqlTransaction)
        Dim version_actual As Integer = oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ITEMS_VENTA_OPCIONES")
        ' Unlike the other steps, this one runs whenever any nonzero version is recorded for the
        ' table, not only when that version is below 1197.
        If version_actual <> 0 Then

            ' DROP runs before the registry DELETE, so the table's oGT_TABLAS entry is removed
            ' only after the drop has succeeded.
            Using cmd As New SqlClient.SqlCommand("DROP TABLE TABLA_ITEMS_VENTA_OPCIONES", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.DELETE(trs, "TABLA_ITEMS_VENTA_OPCIONES")

        End If
    End Sub

    ''' <summary>
    ''' Rewrites voucher type 91 through oTIPOS_COMPROBANTE.UPDATE with a full set of positional
    ''' arguments. The TIPOS_COMPROBANTE version is shared with later upgrades: recording 1197 here
    ''' still lets oVERSION1210's step run, because 1197 &lt; 1210.
    ''' </summary>
    Private Shared Sub TIPOS_COMPROBANTE(ByVal trs As SqlClient.SqlTransaction)
        Dim version_actual As Integer = oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_COMPROBANTE")
        If version_actual < numero_version Then

            oTIPOS_COMPROBANTE.UPDATE(trs, 91, "OTROS COMP QUE NO CUMPLEN CON LA R G 1415 Y SUS MODIF", True, True, True, True, "FA", " ", "OT C", True, 1, 99, False, False, False, False, True)
            oGT_TABLAS.UPDATE(trs, "TIPOS_COMPROBANTE", numero_version, fecha_version)

        End If
    End Sub


End Class
