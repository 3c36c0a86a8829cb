' Database schema upgrades, one class per numbered version, each with a shared ACTUALIZAR entry
' point that opens a transaction on the given connection, runs that version's per-table steps in a
' fixed order, then records the database version and a history row before committing. Each table
' step reads that table's recorded version through oGT_TABLAS.SELECT_VERSION and acts only when it
' is below the step's threshold. After changing the table, the step writes a new tracking entry,
' so running the same upgrade again skips that table. Schema changes, tracking rows and the
' version record all travel on one SqlTransaction, and they are committed together only when every
' step has returned without throwing.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1263
    ''' <summary>
    ''' Holds the transaction opened by ACTUALIZAR; the private steps receive it as a parameter
    ''' whose name shadows this field.
    ''' </summary>
    Shared trs As SqlTransaction
  ''' <summary>
  ''' Threshold for the table steps and the value written as their new version. Example: a table
  ''' recorded at 1262 is below 1263, so its step runs and stores 1263; a table already at 1263 is
  ''' skipped.
  ''' </summary>
  Private Shared numero_version As Int32 = 1263
  Private Shared fecha_version As DateTime = #9/21/2022#
Private Shared comentarios As String = ""

    ''' <summary>
    ''' The connection must already be open. Any exception from a step leaves this method before
    ''' Commit, so nothing in the transaction is committed here.
    ''' </summary>
    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
    trs = cnn.BeginTransaction()
    TABLA_CONSTANTES(trs)
    TABLA_CLIENTES(trs)
        VENTAS_PRESUPUESTOS(trs)
        VENTAS_PRESUPUESTOS_ITEMS(trs)
        ' Runs after all table steps and inside the same transaction, so the global version
        ' advances only together with the schema changes.
        Call oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        ' Stores the running program's product version alongside the database version number in
        ' the history.
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    trs.Commit()
  End Sub
  Private Shared Sub TABLA_CONSTANTES(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CONSTANTES") < numero_version Then
      ' The COLUMNA_EXISTE checks let the ADD and DROP statements succeed even when the column
      ' state already matches, for example after a partial earlier run that never recorded the
      ' table version.
      If Not oSQLServerManagement.COLUMNA_EXISTE(trs, "TABLA_CONSTANTES", "IMPORTE_MAXIMO_EFECTIVO") Then 
        Using cmd As SqlCommand = New SqlCommand("ALTER TABLE TABLA_CONSTANTES ADD IMPORTE_MAXIMO_EFECTIVO MONEY", trs.Connection, Trs)
          cmd.ExecuteNonQuery()
        End Using
      End If

      If Not oSQLServerManagement.COLUMNA_EXISTE(trs, "TABLA_CONSTANTES", "IMPORTE_MAXIMO_TARJETA") Then 
        Using cmd As SqlCommand = New SqlCommand("ALTER TABLE TABLA_CONSTANTES ADD IMPORTE_MAXIMO_TARJETA MONEY", trs.Connection, Trs)
          cmd.ExecuteNonQuery()
        End Using
      End If

      If oSQLServerManagement.COLUMNA_EXISTE(trs, "TABLA_CONSTANTES", "IMPORTE_MAXIMO_PUNTO_VENTA_MINORISTA") Then 
        Using cmd As SqlCommand = New SqlCommand("ALTER TABLE TABLA_CONSTANTES DROP COLUMN IMPORTE_MAXIMO_PUNTO_VENTA_MINORISTA", trs.Connection, Trs)
          cmd.ExecuteNonQuery()
        End Using
      End If

      ' These setters run after the column changes above, so the writes to the efectivo and
      ' tarjeta amounts find their new columns. Each time the step runs, they overwrite whatever
      ' amounts were stored before.
      Call oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_TIQUE(trs, 21500)
      Call oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_TIQUE_FACTURA_B(trs, 999999)
      Call oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_TIQUE_FACTURA_A(trs, 999999)
      Call oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_EFECTIVO(trs, 21500)
      Call oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_TARJETA(trs, 43010)
      Call oTABLA_CONSTANTES.UPDATE_IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA(trs, 999999)
      ' Records the new table version so later runs skip this block.
      Call oGT_TABLAS.UPDATE(trs, "TABLA_CONSTANTES", numero_version, fecha_version)
    End If
  End Sub
Private Shared Sub TABLA_CLIENTES(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CLIENTES") < numero_version Then
      ' These ADDs have no COLUMNA_EXISTE check, so they rely only on the version gate; an ADD on
      ' a column that already exists throws, and the whole upgrade is left uncommitted.
      Using cmd As SqlCommand = New SqlCommand("ALTER TABLE TABLA_CLIENTES ADD CONTACTO NVARCHAR(50)", trs.Connection, Trs)
        cmd.ExecuteNonQuery()
      End Using
      Using cmd As SqlCommand = New SqlCommand("ALTER TABLE TABLA_CLIENTES ADD NOMBRE_GRUPO1 NVARCHAR(50)", trs.Connection, Trs)
        cmd.ExecuteNonQuery()
      End Using
      ' Existing rows get NULL in a newly added column; this backfills an empty string. It runs as
      ' a separate command after the ADD has executed, so the new column can be resolved.
      Using cmd As SqlCommand = New SqlCommand("UPDATE TABLA_CLIENTES SET CONTACTO = ''", trs.Connection, Trs)
        cmd.ExecuteNonQuery()
      End Using
      Using cmd As SqlCommand = New SqlCommand("UPDATE TABLA_CLIENTES SET NOMBRE_GRUPO1 = ''", trs.Connection, Trs)
        cmd.ExecuteNonQuery()
      End Using
      Call oGT_TABLAS.UPDATE(trs, "TABLA_CLIENTES", numero_version, fecha_version)
    End If
  End Sub
  Private Shared Sub VENTAS_PRESUPUESTOS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PRESUPUESTOS_ITEMS") < numero_version Then
      ' Changes the DESCRIPCION column to NVARCHAR(255); the existing text is kept as long as it
      ' fits the new length.
      Using cmd As SqlCommand = New SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS_ITEMS ALTER COLUMN DESCRIPCION NVARCHAR(255)", trs.Connection, Trs)
        cmd.ExecuteNonQuery()
      End Using
      Call oGT_TABLAS.UPDATE(trs, "VENTAS_PRESUPUESTOS_ITEMS", numero_version, fecha_version)
    End If
  End Sub
	Private Shared Sub VENTAS_PRESUPUESTOS(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PRESUPUESTOS") < numero_version Then
      Using cmd As SqlCommand = New SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS ALTER COLUMN DESCRIPCION NVARCHAR(255)", trs.Connection, Trs)
        cmd.ExecuteNonQuery()
      End Using
      Call oGT_TABLAS.UPDATE(trs, "VENTAS_PRESUPUESTOS", numero_version, fecha_version)
    End If
  End Sub

End Class
''' <summary>
''' Version 1262 replaces several delivery and app tables by dropping and recreating them, which
''' discards any rows they held.
''' </summary>
Public Class oVERSION1262
    Shared trs As SqlTransaction
  Private Shared numero_version As Int32 = 1262
  Private Shared fecha_version As DateTime = #9/21/2022#
Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
    trs = cnn.BeginTransaction()		
        DM_TABLA_RUTAS(trs)
        DM_TABLA_LOCALES_REPARTO(trs)
        DM_TABLA_DISPOSITIVOS(trs)
        APP_PREVENTAS(trs)
        Call oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    trs.Commit()
  End Sub
  ''' <summary>
  ''' Drops DM_TABLA_CIRCUITOS, a different table, if it exists, then creates DM_TABLA_RUTAS. The
  ''' old table's tracking entry is deleted, and the new table's entry is stamped with the
  ''' source-code version constants rather than numero_version.
  ''' </summary>
  Private Shared Sub DM_TABLA_RUTAS(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "DM_TABLA_RUTAS") < numero_version Then
      If oSQLServerManagement.EXISTE_TABLA(trs, "DM_TABLA_CIRCUITOS") Then
        Using cmd As SqlCommand = New SqlCommand("DROP TABLE DM_TABLA_CIRCUITOS", trs.Connection, trs)
          cmd.ExecuteNonQuery()
        End Using
      End If
      Call oDM_TABLA_RUTAS.CREATE(trs)
      Call oGT_TABLAS.DELETE(trs, "DM_TABLA_CIRCUITOS")
      Call oGT_TABLAS.INSERT(trs, "DM_TABLA_RUTAS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
    End If
  End Sub
  Private Shared Sub DM_TABLA_LOCALES_REPARTO(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "DM_TABLA_LOCALES_REPARTO") < numero_version Then
      ' Drops and recreates the same table, so its data does not survive. Deleting the tracking
      ' entry before inserting it leaves a single fresh entry for the table.
      If oSQLServerManagement.EXISTE_TABLA(trs, "DM_TABLA_LOCALES_REPARTO") Then
        Using cmd As SqlCommand = New SqlCommand("DROP TABLE DM_TABLA_LOCALES_REPARTO", trs.Connection, trs)
          cmd.ExecuteNonQuery()
        End Using
      End If
      Call oDM_TABLA_LOCALES_REPARTO.CREATE(trs)
      Call oGT_TABLAS.DELETE(trs, "DM_TABLA_LOCALES_REPARTO")
      Call oGT_TABLAS.INSERT(trs, "DM_TABLA_LOCALES_REPARTO", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
    End If
  End Sub
  Private Shared Sub DM_TABLA_DISPOSITIVOS(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "DM_TABLA_DISPOSITIVOS") < numero_version Then
      If oSQLServerManagement.EXISTE_TABLA(trs, "DM_TABLA_DISPOSITIVOS") Then
        Using cmd As SqlCommand = New SqlCommand("DROP TABLE DM_TABLA_DISPOSITIVOS", trs.Connection, Trs)
          cmd.ExecuteNonQuery()
        End Using
      End If
      Call oDM_TABLA_DISPOSITIVOS.CREATE(trs)
      Call oGT_TABLAS.DELETE(trs, "DM_TABLA_DISPOSITIVOS")
      Call oGT_TABLAS.INSERT(trs, "DM_TABLA_DISPOSITIVOS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
    End If
  End Sub
  Public Shared Sub APP_PREVENTAS(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "APP_PREVENTAS") < numero_version Then
      ' Both the older APP_PEDIDOS table and any existing APP_PREVENTAS are removed before
      ' APP_PREVENTAS is created, and the tracking entries for both names are cleared before the
      ' new one is inserted.
      If oSQLServerManagement.EXISTE_TABLA(trs, "APP_PEDIDOS") Then
        Using cmd As SqlCommand = New SqlCommand("DROP TABLE APP_PEDIDOS", trs.Connection, trs)
          cmd.ExecuteNonQuery()
        End Using
      End If
      If oSQLServerManagement.EXISTE_TABLA(trs, "APP_PREVENTAS") Then
        Using cmd As SqlCommand = New SqlCommand("DROP TABLE APP_PREVENTAS", trs.Connection, trs)
          cmd.ExecuteNonQuery()
        End Using
      End If
      Call oAPP_PREVENTAS.CREATE(trs)
      Call oGT_TABLAS.DELETE(trs, "APP_PEDIDOS")
      Call oGT_TABLAS.DELETE(trs, "APP_PREVENTAS")
      Call oGT_TABLAS.INSERT(trs, "APP_PREVENTAS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
    End If
  End Sub
  ''' <summary>
  ''' Same drop, recreate and retrack pattern as APP_PREVENTAS, applied to APP_PREVENTAS_ITEMS and
  ''' APP_PEDIDOS_ITEMS.
  ''' </summary>
  Public Shared Sub APP_PREVENTAS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "APP_PREVENTAS_ITEMS") < numero_version Then
      If oSQLServerManagement.EXISTE_TABLA(trs, "APP_PREVENTAS_ITEMS") Then
        Using cmd As SqlCommand = New SqlCommand("DROP TABLE APP_PREVENTAS_ITEMS", trs.Connection, trs)
          cmd.ExecuteNonQuery()
        End Using
      End If
      If oSQLServerManagement.EXISTE_TABLA(trs, "APP_PEDIDOS_ITEMS") Then
        Using cmd As SqlCommand = New SqlCommand("DROP TABLE APP_PEDIDOS_ITEMS", trs.Connection, trs)
          cmd.ExecuteNonQuery()
        End Using
      End If
      Call oAPP_PREVENTAS_ITEMS.CREATE(trs)
      Call oGT_TABLAS.DELETE(trs, "APP_PEDIDOS_ITEMS")
      Call oGT_TABLAS.DELETE(trs, "APP_PREVENTAS_ITEMS")
      Call oGT_TABLAS.INSERT(trs, "APP_PREVENTAS_ITEMS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
    End If
  End Sub
End Class
Public Class oVERSION1261
  Shared trs As SqlTransaction
  Private Shared numero_version As Int32 = 1261
  Private Shared fecha_version As DateTime = #8/31/2022#
  Private Shared comentarios As String = ""

  Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
    trs = cnn.BeginTransaction()
    ASIENTOS_TESORERIA_IMPUTACIONES(trs)
    Call oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
    Call oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    trs.Commit()
  End Sub
  Private Shared Sub ASIENTOS_TESORERIA_IMPUTACIONES(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_IMPUTACIONES") < numero_version Then
      ' Adds a composite index with REGISTRO_CUIT first, so it serves lookups that filter on
      ' REGISTRO_CUIT alone or on REGISTRO_CUIT together with CODIGO_CUENTA.
      Using cmd As SqlCommand = New SqlCommand("CREATE INDEX ASIENTOS_TESORERIA_IMPUTACIONES_REGISTRO_CUIT_CODIGO_CUENTA ON ASIENTOS_TESORERIA_IMPUTACIONES (REGISTRO_CUIT, CODIGO_CUENTA)", trs.Connection, trs)
        cmd.ExecuteNonQuery()
      End Using
      Call oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_IMPUTACIONES", numero_version, fecha_version)
    End If
  End Sub
End Class
Public Class oVERSION1252
  Shared trs As SqlTransaction
  Private Shared numero_version As Int32 = 1252
  Private Shared fecha_version As DateTime = #4/8/2022#
  Private Shared comentarios As String = ""

  Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
    trs = cnn.BeginTransaction()
    TABLA_CUITS(trs) 
    Call oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
    Call oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    trs.Commit()
  End Sub
  Private Shared Sub TABLA_CUITS(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then
      Using cmd As SqlClient.SqlCommand = New SqlCommand("ALTER TABLE TABLA_CUITS ADD TIPO_DATO_CODIGO_PESABLES TINYINT", trs.Connection, trs)
        cmd.ExecuteNonQuery()
      End Using
      ' CStr(CByte(1)) yields "1", so the statement becomes SET TIPO_DATO_CODIGO_PESABLES = 1 with
      ' no WHERE clause, applied to every existing row.
      Using cmd As SqlClient.SqlCommand = New SqlCommand("UPDATE TABLA_CUITS SET TIPO_DATO_CODIGO_PESABLES = " & CStr(CByte(1)), trs.Connection, trs)
        cmd.ExecuteNonQuery()
      End Using
      Call oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)
    End If
  End Sub
End Class
Public Class oVERSION1239
  Shared trs As SqlTransaction
  Private Shared numero_version As Int32 = 1239
  Private Shared fecha_version As DateTime = #6/1/2022#
  Private Shared comentarios As String = ""

  Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
    trs = cnn.BeginTransaction()
    ORDNES_PAGO_FACTURAS(trs)
    Call oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
    Call oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    trs.Commit()
  End Sub
  Private Shared Sub ORDNES_PAGO_FACTURAS(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "ORDENES_PAGO_FACTURAS") < numero_version Then
      ' Sets DESCRIPCION to NVARCHAR(200). The gate and the tracking entry both use the table name
      ' ORDENES_PAGO_FACTURAS.
      Using cmd As SqlClient.SqlCommand = New SqlCommand("ALTER TABLE ORDENES_PAGO_FACTURAS ALTER COLUMN DESCRIPCION NVARCHAR(200)", trs.Connection, trs)
        cmd.ExecuteNonQuery()
      End Using
      Call oGT_TABLAS.UPDATE(trs, "ORDENES_PAGO_FACTURAS", numero_version, fecha_version)
    End If
  End Sub

End Class
Public Class oVERSION1238
  Shared trs As SqlTransaction
  Private Shared numero_version As Int32 = 1238
  Private Shared fecha_version As DateTime = #6/1/2022#
  Private Shared comentarios As String = ""

  Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
    trs = cnn.BeginTransaction()
    ' Calls the steps in this order within one transaction; each step checks only its own table's
    ' recorded version.
    DM_TABLA_DISPOSITIVOS(trs)
    DM_TABLA_RUTAS(trs)
    DM_TABLA_LOCALES_REPARTO(trs)
    VENTAS_PEDIDOS(trs)
    VENTAS_PEDIDOS_ITEMS(trs)
    BORRADOR_VENTAS_FACTURAS_PEDIDOS(trs)
    Call oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
    Call oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    trs.Commit()
  End Sub
  ''' <summary>
  ''' Creates the table without checking whether it exists, then inserts a tracking entry stamped
  ''' with the source-code version constants.
  ''' </summary>
  Private Shared Sub DM_TABLA_RUTAS(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "DM_TABLA_RUTAS") < numero_version Then
      Call oDM_TABLA_RUTAS.CREATE(trs)
      Call oGT_TABLAS.INSERT(trs, "DM_TABLA_RUTAS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
    End If
  End Sub
  Private Shared Sub DM_TABLA_DISPOSITIVOS(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "DM_TABLA_DISPOSITIVOS") < numero_version Then
      Call oDM_TABLA_DISPOSITIVOS.CREATE(trs)
      Call oGT_TABLAS.INSERT(trs, "DM_TABLA_DISPOSITIVOS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
    End If
  End Sub
  Private Shared Sub DM_TABLA_LOCALES_REPARTO(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "DM_TABLA_LOCALES_REPARTO") < numero_version Then
      Call oDM_TABLA_LOCALES_REPARTO.CREATE(trs)
      ' Writes the tracking entry through UPDATE, using the source-code version constants.
      Call oGT_TABLAS.UPDATE(trs, "DM_TABLA_LOCALES_REPARTO", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
    End If
  End Sub
  Private Shared Sub VENTAS_PEDIDOS(ByVal trs As SqlClient.SqlTransaction)
    ' Gated on the literal 1227 rather than numero_version, but the entry written afterwards is
    ' numero_version. Example: a table recorded at 1226 runs the ADDs and is stored as 1238; one
    ' recorded at 1227 skips them and stays at 1227.
    If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PEDIDOS") < 1227 Then
      ' Any error from an ADD is discarded, for example when the column already exists, so the
      ' remaining ADDs still run and the version is still recorded.
      Try
        Using cmd As SqlCommand = New SqlCommand("ALTER TABLE VENTAS_PEDIDOS ADD NUMERO_LOCAL_REPARTO INTEGER", trs.Connection, trs)
          cmd.ExecuteNonQuery()
        End Using
      Catch ex As Exception
      End Try
      ' Each ADD has its own Try. If NUMERO_DISPOSITIVO cannot be added, NUMERO_PREVENTA is still
      ' attempted.
      Try
        Using cmd As SqlCommand = New SqlCommand("ALTER TABLE VENTAS_PEDIDOS ADD NUMERO_DISPOSITIVO INTEGER", trs.Connection, trs)
          cmd.ExecuteNonQuery()
        End Using
      Catch ex As Exception
      End Try
      Try
        Using cmd As SqlCommand = New SqlCommand("ALTER TABLE VENTAS_PEDIDOS ADD NUMERO_PREVENTA BIGINT", trs.Connection, trs)
          cmd.ExecuteNonQuery()
        End Using
      Catch ex As Exception
      End Try
      Try
        Using cmd As SqlCommand = New SqlCommand("ALTER TABLE VENTAS_PEDIDOS ADD ESTADO_REPARTO TINYINT", trs.Connection, trs)
          cmd.ExecuteNonQuery()
        End Using
      Catch ex As Exception
      End Try
      Call oGT_TABLAS.UPDATE(trs, "VENTAS_PEDIDOS", numero_version, fecha_version)
    End If
  End Sub
  Private Shared Sub VENTAS_PEDIDOS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PEDIDOS_ITEMS") < numero_version Then
      ' One Try wraps both statements: if the ADD fails, the backfill is skipped too, existing
      ' values stay unchanged, and the version is still recorded below.
      Try
        Using cmd As SqlCommand = New SqlCommand("ALTER TABLE VENTAS_PEDIDOS_ITEMS ADD TIPO_ITEM_STOCK NVARCHAR(50)", trs.Connection, trs)
          cmd.ExecuteNonQuery()
        End Using
        Using cmd As SqlCommand = New SqlCommand("UPDATE VENTAS_PEDIDOS_ITEMS SET TIPO_ITEM_STOCK = ''", trs.Connection, trs)
          cmd.ExecuteNonQuery()
        End Using
      Catch ex As Exception
      End Try
      Call oGT_TABLAS.UPDATE(trs, "VENTAS_PEDIDOS_ITEMS", numero_version, fecha_version)
    End If
  End Sub
  Private Shared Sub BORRADOR_VENTAS_FACTURAS_PEDIDOS(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "BORRADOR_VENTAS_FACTURAS_PEDIDOS") < numero_version Then
      ' Creates the draft table for the first time and inserts its tracking entry; it has no drop
      ' step, unlike the later 1262 rebuilds.
      Call oBORRADOR_VENTAS_FACTURAS_PEDIDOS.CREATE(trs)
      Call oGT_TABLAS.INSERT(trs, "BORRADOR_VENTAS_FACTURAS_PEDIDOS", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
    End If
  End Sub
End Class
Public Class oVERSION1227
  Shared trs As SqlTransaction
  Private Shared numero_version As Int32 = 1227
  Private Shared fecha_version As DateTime = #6/1/2022#
  Private Shared comentarios As String = ""

  Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
    trs = cnn.BeginTransaction()
    TABLA_CLIENTES(trs)
    Call oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
    Call oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    trs.Commit()
  End Sub
  Private Shared Sub TABLA_CLIENTES(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CLIENTES") < numero_version Then
      Using cmd As SqlClient.SqlCommand = New SqlCommand("ALTER TABLE TABLA_CLIENTES ADD PORCENTAJE_RECARGO_CTACTE REAL", trs.Connection, trs)
        cmd.ExecuteNonQuery()
      End Using
      ' Backfills 0 for existing rows, which would otherwise hold NULL in the new REAL column.
      Using cmd As SqlClient.SqlCommand = New SqlCommand("UPDATE TABLA_CLIENTES SET PORCENTAJE_RECARGO_CTACTE = 0", trs.Connection, trs)
        cmd.ExecuteNonQuery()
      End Using
      Call oGT_TABLAS.UPDATE(trs, "TABLA_CLIENTES", numero_version, fecha_version)
    End If
  End Sub
End Class
Public Class oVERSION1226
  Shared trs As SqlTransaction
  Private Shared numero_version As Int32 = 1226
  Private Shared fecha_version As DateTime = #5/20/2022#
  Private Shared comentarios As String = ""

  Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
    trs = cnn.BeginTransaction()
    TABLA_CUITS(trs)
    Call oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
    Call oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    trs.Commit()
  End Sub
  Private Shared Sub TABLA_CUITS(ByVal trs As SqlClient.SqlTransaction)
    If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then
      ' Adds an INT column without a backfill, so existing rows hold NULL until something writes a
      ' value.
      Using cmd As SqlClient.SqlCommand = New SqlCommand("ALTER TABLE TABLA_CUITS ADD CODIGO_LISTA_PRECIOS_DISTRIBUIDORA INT", trs.Connection, trs)
        cmd.ExecuteNonQuery()
      End Using
      Call oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)
    End If
  End Sub
End Class
