' Upgrades a SQL Server database one schema version at a time, with one public routine per version
' number; each takes an open SqlTransaction and runs every statement and helper call inside it.
' Each routine applies its table, index, procedure and security-menu changes first, then stores
' its version number and date through oVERSION.UPDATE_VERSION and appends a history row carrying
' the running application's product version. The routines build on each other: 707 indexes the
' CODIGO_VIEJO column that 703 adds. They must therefore run in ascending version order, each on a
' base at the previous version, because a plain ALTER TABLE ADD fails when the column already
' exists.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient

Partial Public Module VERSION0100

    ''' <summary>
    ''' Adds the "CAMBIAR CODIGO DE ITEM" entry under GESTION/HERRAMIENTAS to the security modules;
    ''' the five Boolean flags are passed through unchanged to oSEGURIDAD_MODULOS.INSERT.
    ''' </summary>
    Public Sub ActualizaVersionBase708(ByVal trs As SqlTransaction)

        Const NUMERO_VERSION As Integer = 708
        Const FECHA_VERSION As Date = #01/31/2018#
        Const MOVIMIENTO As String = ""

        'SEGURIDAD_MODULOS
        Fenix_Datos_GT.oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "HERRAMIENTAS", "CAMBIAR CODIGO DE ITEM", True, True, True, True, True)

        'VERSION
        oVERSION.UPDATE_VERSION(trs, NUMERO_VERSION, FECHA_VERSION)

        ' HISTORIAL_DE_VERSIONES
        oVERSION.INSERT_HISTORIAL_VERSION(trs, NUMERO_VERSION, System.Windows.Forms.Application.ProductVersion, FECHA_VERSION, MOVIMIENTO)

    End Sub

    ''' <summary>
    ''' Indexes the CODIGO_VIEJO column that version 703 creates, so 703 must already have run;
    ''' rerunning this fails because the index name would already exist.
    ''' </summary>
    Public Sub ActualizaVersionBase707(ByVal trs As SqlTransaction)

        Const NUMERO_VERSION As Integer = 707
        Const FECHA_VERSION As Date = #01/31/2018#
        Const MOVIMIENTO As String = ""

        ' TABLA_ITEMS_VENTA
        Using cmd As New SqlCommand("CREATE INDEX IX_TABLA_ITEMS_VENTA_CODIGO_VIEJO ON " & _
                                    "TABLA_ITEMS_VENTA (CODIGO_VIEJO)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'VERSION
        oVERSION.UPDATE_VERSION(trs, NUMERO_VERSION, FECHA_VERSION)

        ' HISTORIAL_DE_VERSIONES
        oVERSION.INSERT_HISTORIAL_VERSION(trs, NUMERO_VERSION, System.Windows.Forms.Application.ProductVersion, FECHA_VERSION, MOVIMIENTO)

    End Sub

    ''' <summary>
    ''' Creates the production-orders structures, retires PRODUCCION_INFORMADA and registers the
    ''' matching menu entry, all in the caller's transaction.
    ''' </summary>
    Public Sub ActualizaVersionBase706(ByVal trs As SqlTransaction)

        Const NUMERO_VERSION As Integer = 706
        Const FECHA_VERSION As Date = #01/31/2018#
        Const MOVIMIENTO As String = ""

        ' ORDENES_PRODUCCION
        oORDENES_PRODUCCION.CREATE(trs)

        ' PRODUCCION_INFORMADA
        If oSQLServerManagement.OBJECT_ID(trs, "PRODUCCION_INFORMADA") IsNot Nothing Then
            ' The drop runs only when the OBJECT_ID helper returns something other than Nothing,
            ' so a base that never had this table passes through without error.
            Using cmd As New SqlCommand("DROP TABLE PRODUCCION_INFORMADA", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        End If

        'SEGURIDAD_MODULOS
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "MOVIMIENTOS", "ORDENES DE PRODUCCION", True, True, True, True, True)

        'VERSION
        oVERSION.UPDATE_VERSION(trs, NUMERO_VERSION, FECHA_VERSION)

        ' HISTORIAL_DE_VERSIONES
        oVERSION.INSERT_HISTORIAL_VERSION(trs, NUMERO_VERSION, System.Windows.Forms.Application.ProductVersion, FECHA_VERSION, MOVIMIENTO)

    End Sub

    ''' <summary>
    ''' Changes the GESTION/ARCHIVOS entry through UPDATE_MODULO using the two captions given, then
    ''' calls the INICIALIZA helper for the producer-type table before stamping the version.
    ''' </summary>
    Public Sub ActualizaVersionBase705(ByVal trs As SqlTransaction)

        Const NUMERO_VERSION As Integer = 705
        Const FECHA_VERSION As Date = #01/31/2018#
        Const MOVIMIENTO As String = ""

        oSEGURIDAD_MODULOS.UPDATE_MODULO(trs, "GESTION", "ARCHIVOS", "MEDIOS DE PAGO DE VENTA", "MEDIOS DE PAGO")

        oTIPOS_PRODUCTOR_MATERIA_PRIMA.INICIALIZA(trs)

        'VERSION
        oVERSION.UPDATE_VERSION(trs, NUMERO_VERSION, FECHA_VERSION)

        ' HISTORIAL_DE_VERSIONES
        oVERSION.INSERT_HISTORIAL_VERSION(trs, NUMERO_VERSION, System.Windows.Forms.Application.ProductVersion, FECHA_VERSION, MOVIMIENTO)

    End Sub

    ''' <summary>
    ''' Adds three item-code settings to TABLA_CUITS and fills each with 0 for every existing row,
    ''' so old rows read 0 instead of NULL.
    ''' </summary>
    Public Sub ActualizaVersionBase704(ByVal trs As SqlTransaction)

        Const NUMERO_VERSION As Integer = 704
        Const FECHA_VERSION As Date = #01/31/2018#
        Const MOVIMIENTO As String = ""

        ' TABLA_CUITS
        Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD CODIGO_ITEM_NUMERICO BIT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Each UPDATE runs as its own command after its ADD, because SQL Server compiles a whole
        ' batch first and would reject an UPDATE naming a column added in that same batch.
        Using cmd As New SqlCommand("UPDATE TABLA_CUITS SET CODIGO_ITEM_NUMERICO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD LONGITUD_CODIGO_ITEM_NUMERICO TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE TABLA_CUITS SET LONGITUD_CODIGO_ITEM_NUMERICO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD CODIGO_ITEM_AUTOMATICO BIT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE TABLA_CUITS SET CODIGO_ITEM_AUTOMATICO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'VERSION
        oVERSION.UPDATE_VERSION(trs, NUMERO_VERSION, FECHA_VERSION)

        ' HISTORIAL_DE_VERSIONES
        oVERSION.INSERT_HISTORIAL_VERSION(trs, NUMERO_VERSION, System.Windows.Forms.Application.ProductVersion, FECHA_VERSION, MOVIMIENTO)

    End Sub

    ''' <summary>
    ''' Widens ASIENTOS_STOCK.FECHA to DATETIME, adds CODIGO_VIEJO to TABLA_ITEMS_VENTA, then adds
    ''' and backfills the seller number on stock entries and registers two listing menus.
    ''' </summary>
    Public Sub ActualizaVersionBase703(ByVal trs As SqlTransaction)

        Const NUMERO_VERSION As Integer = 703
        Const FECHA_VERSION As Date = #01/31/2018#
        Const MOVIMIENTO As String = ""

        ' ASIENTOS_STOCK
        Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_STOCK ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' TABLA_ITEMS_VENTA
        Using cmd As New SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD CODIGO_VIEJO NVARCHAR(12)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' ASIENTOS_STOCK
        Try
            ' Any exception from this ADD is swallowed, as the existing comment explains, so the
            ' backfill below still runs where the column is already present.
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_STOCK ADD NUMERO_VENDEDOR INT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            ' No hago nada, porque la versión 721 de la base de produccion de un cliente ya tiene estas columnas con estos nombres
            ' y no las debo volver a crear
        End Try
        ' Correlated subquery on the three key columns: a row of TIPO_MOVIMIENTO 1 with
        ' REGISTRO_CUIT 5, NUMERO_LOCAL 2 and REGISTRO_MOVIMIENTO 340 takes NUMERO_VENDEDOR from
        ' the VENTAS_FACTURAS row keyed 5, 2, 340. With no match it gets NULL; with more than one
        ' match the statement raises an error.
        Using cmd As New SqlCommand("UPDATE ASIENTOS_STOCK SET NUMERO_VENDEDOR = (SELECT NUMERO_VENDEDOR FROM VENTAS_FACTURAS WHERE VENTAS_FACTURAS.REGISTRO_CUIT = ASIENTOS_STOCK.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = ASIENTOS_STOCK.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = ASIENTOS_STOCK.REGISTRO_MOVIMIENTO) WHERE TIPO_MOVIMIENTO = 1", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Same mapping for TIPO_MOVIMIENTO 3, read from VENTAS_REMITOS; rows of any other type
        ' keep whatever NUMERO_VENDEDOR they had.
        Using cmd As New SqlCommand("UPDATE ASIENTOS_STOCK SET NUMERO_VENDEDOR = (SELECT NUMERO_VENDEDOR FROM VENTAS_REMITOS WHERE VENTAS_REMITOS.REGISTRO_CUIT = ASIENTOS_STOCK.REGISTRO_CUIT AND VENTAS_REMITOS.NUMERO_LOCAL = ASIENTOS_STOCK.NUMERO_LOCAL AND VENTAS_REMITOS.REGISTRO = ASIENTOS_STOCK.REGISTRO_MOVIMIENTO) WHERE TIPO_MOVIMIENTO = 3", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Menús de Seguridad
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "LISTADOS", "LISTADO DE MOVIMIENTOS DE STOCK POR ITEMS", True, False, False, False, True)
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "LISTADOS", "LISTADO DE REMITOS POR ITEMS DE VENTA", False, False, False, False, True)

        'VERSION
        oVERSION.UPDATE_VERSION(trs, NUMERO_VERSION, FECHA_VERSION)

        ' HISTORIAL_DE_VERSIONES
        oVERSION.INSERT_HISTORIAL_VERSION(trs, NUMERO_VERSION, System.Windows.Forms.Application.ProductVersion, FECHA_VERSION, MOVIMIENTO)

    End Sub

    ''' <summary>
    ''' Adds two DATETIME columns to TABLA_ACTIVIDADES, left NULL on existing rows, and creates a
    ''' pair of procedures that set or read the purchase price on invoice lines for one item over a
    ''' date range.
    ''' </summary>
    Public Sub ActualizaVersionBase702(ByVal trs As SqlTransaction)

        Const NUMERO_VERSION As Integer = 702
        Const FECHA_VERSION As Date = #01/31/2018#
        Const MOVIMIENTO As String = ""

        Dim commandText As String

        ' TABLA_ACTIVIDADES
        Using cmd As New SqlCommand("ALTER TABLE TABLA_ACTIVIDADES ADD F_ALTA DATETIME", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE TABLA_ACTIVIDADES ADD F_MODI DATETIME", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' PROCEDIMIENTOS ALMACENADOS
        commandText = "CREATE PROCEDURE UPDATE_VENTAS_FACTURAS_ITEMS_PRECIO_COMPRA @REGISTRO_CUIT INT, @CODIGO NVARCHAR(MAX), @FECHA_DESDE DATE, @FECHA_HASTA DATE, " & _
                      "@PRECIO_COSTO MONEY AS BEGIN " & _
                      "UPDATE VENTAS_FACTURAS_ITEMS " & _
                      "SET VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA = @PRECIO_COSTO " & _
                      "FROM VENTAS_FACTURAS_ITEMS  " & _
                      "INNER JOIN VENTAS_FACTURAS ON  VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT " & _
                      "AND VENTAS_FACTURAS_ITEMS.REGISTRO = VENTAS_FACTURAS.REGISTRO " & _
                      "WHERE VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS_ITEMS.CODIGO = @CODIGO " & _
                      "AND CAST(VENTAS_FACTURAS.FECHA AS DATE) >= @FECHA_DESDE AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= @FECHA_HASTA " & _
                      "END"
        ' CREATE PROCEDURE must be the only statement in its batch, so each procedure gets its own
        ' command. Casting FECHA to DATE makes both bounds whole-day inclusive: an invoice stamped
        ' 18:30 on the @FECHA_HASTA day still matches.
        Using cmd As New SqlCommand(commandText, trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Uses the same join and WHERE clause as the update procedure, so it returns exactly the
        ' invoice lines that procedure would change for the same arguments.
        commandText = "CREATE PROCEDURE SELECT_VENTAS_FACTURAS_ITEMS_PRECIO_COMPRA @REGISTRO_CUIT INT, @CODIGO NVARCHAR(MAX), @FECHA_DESDE DATE, @FECHA_HASTA DATE " & _
                       "AS BEGIN " & _
                       "SELECT VENTAS_FACTURAS_ITEMS.* " & _
                       "FROM VENTAS_FACTURAS_ITEMS  " & _
                       "INNER JOIN VENTAS_FACTURAS ON  VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT " & _
                       "AND VENTAS_FACTURAS_ITEMS.REGISTRO = VENTAS_FACTURAS.REGISTRO " & _
                       "WHERE VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS_ITEMS.CODIGO = @CODIGO " & _
                       "AND CAST(VENTAS_FACTURAS.FECHA AS DATE) >= @FECHA_DESDE AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= @FECHA_HASTA " & _
                       "END"
        Using cmd As New SqlCommand(commandText, trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'VERSION
        oVERSION.UPDATE_VERSION(trs, NUMERO_VERSION, FECHA_VERSION)

        ' HISTORIAL_DE_VERSIONES
        oVERSION.INSERT_HISTORIAL_VERSION(trs, NUMERO_VERSION, System.Windows.Forms.Application.ProductVersion, FECHA_VERSION, MOVIMIENTO)

    End Sub

    ''' <summary>
    ''' Adds a store number and lot number to TIQUES_BASCULA, left NULL on existing rows, plus two
    ''' replenishment columns on TABLA_ITEMS_VENTA, then runs the stock-movement-type initializer.
    ''' </summary>
    Public Sub ActualizaVersionBase701(ByVal trs As SqlTransaction)

        Const NUMERO_VERSION As Integer = 701
        Const FECHA_VERSION As Date = #01/31/2018#
        Const MOVIMIENTO As String = ""

        ' TIQUES_BASCULA
        Using cmd As New SqlCommand("ALTER TABLE TIQUES_BASCULA ADD NUMERO_ALMACEN SMALLINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE TIQUES_BASCULA ADD NUMERO_LOTE NVARCHAR(12)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' TABLA_ITEMS_VENTA
        Using cmd As New SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD LOTE_PEDIDO REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Existing items get a LOTE_PEDIDO of 1 and, below, a TIEMPO_REPOSICION of 0. Each fill
        ' runs after its ADD in a separate batch, for the same compile-time reason as in version
        ' 704.
        Using cmd As New SqlCommand("UPDATE TABLA_ITEMS_VENTA SET LOTE_PEDIDO = 1", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' TABLA_ITEMS_VENTA
        Using cmd As New SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD TIEMPO_REPOSICION REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE TABLA_ITEMS_VENTA SET TIEMPO_REPOSICION = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' TIPOS_MOVIMIENTO_STOCK
        oTIPOS_MOVIMIENTO_STOCK.INICIALIZA(trs)

        'VERSION
        oVERSION.UPDATE_VERSION(trs, NUMERO_VERSION, FECHA_VERSION)

        ' HISTORIAL_DE_VERSIONES
        oVERSION.INSERT_HISTORIAL_VERSION(trs, NUMERO_VERSION, System.Windows.Forms.Application.ProductVersion, FECHA_VERSION, MOVIMIENTO)

    End Sub

    ''' <summary>
    ''' Changes VENTAS_REMITOS.FECHA and PUNTOS_VENTAS_TIQUES.FECHA to DATETIME. SQL Server refuses
    ''' to alter a column that an index depends on, so the date index must be dropped first.
    ''' </summary>
    Public Sub ActualizaVersionBase601(ByVal trs As SqlTransaction)

        Const NUMERO_VERSION As Integer = 601
        Const FECHA_VERSION As Date = #01/04/2018#
        Const MOVIMIENTO As String = ""

        ' VENTAS_REMITOS
        If oSQLServerManagement.INDICES_EXISTE(trs, "VENTAS_REMITOS", "IX_VENTAS_REMITOS_FECHA") Then
            ' The index may exist under either of two names; the IX_ name is checked first and the
            ' bare FECHA name only when it is absent. If neither exists, nothing is dropped.
            Using cmd As New SqlCommand("DROP INDEX VENTAS_REMITOS.IX_VENTAS_REMITOS_FECHA", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Else
            If oSQLServerManagement.INDICES_EXISTE(trs, "VENTAS_REMITOS", "FECHA") Then
                Using cmd As New SqlCommand("DROP INDEX VENTAS_REMITOS.FECHA", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If
        End If
        ' This alteration succeeds only because the dependent index was removed just above;
        ' reordering these steps would make it fail.
        Using cmd As New SqlCommand("ALTER TABLE VENTAS_REMITOS ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' The index is rebuilt under the IX_ name whichever name it had before, so later checks
        ' find it under that name.
        Using cmd As New SqlCommand("CREATE INDEX IX_VENTAS_REMITOS_FECHA ON VENTAS_REMITOS (FECHA)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' PUNTOS_VENTAS_TIQUES
        Using cmd As New SqlCommand("ALTER TABLE PUNTOS_VENTAS_TIQUES ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
            ' No index handling here, so this assumes no index depends on
            ' PUNTOS_VENTAS_TIQUES.FECHA; if one does, the statement fails and the whole
            ' transaction with it.
            cmd.ExecuteNonQuery()
        End Using

        'VERSION
        oVERSION.UPDATE_VERSION(trs, NUMERO_VERSION, FECHA_VERSION)

        ' HISTORIAL_DE_VERSIONES
        oVERSION.INSERT_HISTORIAL_VERSION(trs, NUMERO_VERSION, System.Windows.Forms.Application.ProductVersion, FECHA_VERSION, MOVIMIENTO)

    End Sub

End Module
