' Upgrades the SQL Server schema through database versions 800, 801 and 802, one method per
' version, each running its statements on the connection of the transaction it receives. Each
' method applies its DDL and data updates first and only then calls oVERSION.UPDATE_VERSION and
' INSERT_HISTORIAL_VERSION, so an exception from an unguarded statement leaves the method before
' the new version is recorded. Steps wrapped in an empty Try/Catch may fail without stopping the
' method, and later statements in the same Try are then skipped. Each column is added and filled
' by separate commands, so the later statement already sees the new column.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT

Public Module VERSION0800
    Public Sub ActualizaVersionBase802(ByVal trs As SqlClient.SqlTransaction)
        'Actualiza la versión
        Dim nVersion As Integer = 802
        Dim dVersion As Date = #1/7/2017#
        Dim bVersion_Modelado_Diferente As String = ""

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        Using cmd As New SqlCommand("CREATE INDEX IX_COMPRAS_FACTURAS_ITEMS ON COMPRAS_FACTURAS_ITEMS (CODIGO)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' This index and the one above have no existence check, so if either already exists CREATE
        ' INDEX raises an error that leaves the method before the version is recorded.
        Using cmd As New SqlCommand("CREATE INDEX IX_VENTAS_FACTURAS_ITEMS ON VENTAS_FACTURAS_ITEMS (CODIGO)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Unlike the two indexes above, this one is created only when INDICES_EXISTE reports it
        ' absent, so an existing index does not stop the method.
        If Not oSQLServerManagement.INDICES_EXISTE(trs, "PUNTOS_VENTAS_TIQUES_ITEMS", "IX_PUNTOS_VENTAS_TIQUES_ITEMS") Then
            Using cmd As New SqlCommand("CREATE INDEX IX_PUNTOS_VENTAS_TIQUES_ITEMS ON PUNTOS_VENTAS_TIQUES_ITEMS (CODIGO)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        End If
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        'Actualiza la versión
        oVERSION.UPDATE_VERSION(trs, nVersion, dVersion)
        ' Records nVersion with the running application's ProductVersion and the description
        ' string, after UPDATE_VERSION and on the same transaction.
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nVersion, Application.ProductVersion, dVersion, bVersion_Modelado_Diferente)

    End Sub
    Public Sub ActualizaVersionBase801(ByVal trs As SqlClient.SqlTransaction)
        'Actualiza la versión
        Dim nVersion As Integer = 801
        Dim dVersion As Date = #1/7/2017#
        Dim bVersion_Modelado_Diferente As String = ""

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Using cmd As New SqlCommand("ALTER TABLE VENTAS_REMITOS_FACTURAS DROP CONSTRAINT PK_VENTAS_REMITOS_FACTURAS", trs.Connection, trs)
            ' The primary key is dropped first because a table holds only one, and it is rebuilt
            ' below with NUMERO_LOCAL_FACTURA added to the key.
            cmd.ExecuteNonQuery()
        End Using
        ' NOT NULL with DEFAULT 0 fills every existing row with 0, which lets the column join the
        ' primary key. If the ADD fails, for example because the column exists, the error is
        ' swallowed and the key is still rebuilt.
        Try
            Using cmd As New SqlCommand("ALTER TABLE VENTAS_REMITOS_FACTURAS ADD NUMERO_LOCAL_FACTURA TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try

        ' Every existing row holds 0 in the new column, so the rebuilt key is unique exactly where
        ' the previous key columns were.
        Using cmd As New SqlCommand("ALTER TABLE VENTAS_REMITOS_FACTURAS ADD CONSTRAINT PK_VENTAS_REMITOS_FACTURAS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA, RENGLON_FACTURA)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Both activity codes are nullable, so existing rows get NULL.
        Using cmd As New SqlCommand("ALTER TABLE TABLA_ACTIVIDADES ADD CODIGO_AFIP NVARCHAR(20)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE TABLA_ACTIVIDADES ADD CODIGO_DGR NVARCHAR(20)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Same drop, add and rebuild sequence as VENTAS_REMITOS_FACTURAS, but this ADD has no Try,
        ' so an existing column stops the method.
        Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_FE_FACTURAS DROP CONSTRAINT PK_ENVIANDO_FE_FACTURAS", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_FE_FACTURAS ADD NUMERO_LOCAL_FACTURA TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_FE_FACTURAS ADD CONSTRAINT PK_ENVIANDO_FE_FACTURAS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO, NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA, RENGLON_FACTURA)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Nullable INT and kept out of any key, unlike the TINYINT NOT NULL columns above.
        Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_FE ADD NUMERO_LOCAL_FACTURA INT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        'Actualiza la versión
        oVERSION.UPDATE_VERSION(trs, nVersion, dVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nVersion, Application.ProductVersion, dVersion, bVersion_Modelado_Diferente)

    End Sub
    Public Sub ActualizaVersionBase800(ByVal trs As SqlClient.SqlTransaction)
        'Actualiza la versión
        Dim nVersion As Integer = 800
        Dim dVersion As Date = #2/23/2018#
        Dim bVersion_Modelado_Diferente As String = ""

        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Try
            ' If the ADD fails, the UPDATE in the same Try is skipped as well, and existing rows
            ' keep their NUMERO_ALMACEN. Otherwise every row gets 1.
            Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_FE ADD NUMERO_ALMACEN SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("UPDATE ENVIANDO_FE SET NUMERO_ALMACEN = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try

        oTIPOS_ACTIVIDAD.CREATE(trs)

        Try
            ' REGISTRO_MOVIMIENTO is added but not filled here, so existing rows keep NULL. Only
            ' TIPO_MOVIMIENTO is back-filled below.
            Using cmd As New SqlCommand("ALTER TABLE DIARIO_TESORERIA ADD TIPO_MOVIMIENTO TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("ALTER TABLE DIARIO_TESORERIA ADD REGISTRO_MOVIMIENTO INT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' The correlated subquery leaves TIPO_MOVIMIENTO NULL where no ASIENTOS_TESORERIA row
            ' matches. If more than one row matches, TOP 1 has no ORDER BY, so any one of their
            ' values may be taken. Rows whose COMPROBANTE_TIPO is the excluded text or NULL are not
            ' touched.
            Using cmd As New SqlCommand("UPDATE DIARIO_TESORERIA SET TIPO_MOVIMIENTO = (SELECT TOP 1 TIPO_MOVIMIENTO FROM ASIENTOS_TESORERIA WHERE REGISTRO_CUIT = DIARIO_TESORERIA.REGISTRO_CUIT AND COMPROBANTE_TIPO = DIARIO_TESORERIA.COMPROBANTE_TIPO AND COMPROBANTE_LETRA = DIARIO_TESORERIA.COMPROBANTE_LETRA AND COMPROBANTE_NUMERO1 = DIARIO_TESORERIA.COMPROBANTE_NUMERO1 AND COMPROBANTE_NUMERO2 = DIARIO_TESORERIA.COMPROBANTE_NUMERO2) WHERE COMPROBANTE_TIPO <> 'OTRAS OPERACIONES CON CAJA Y BANCOS'", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try
        ' No guard: if either column already exists, the error propagates and the version is not
        ' recorded.
        Using cmd As New SqlCommand("ALTER TABLE TABLA_FAMILIAS_ITEMS ADD CODIGO_ACTIVIDAD1 NVARCHAR(10)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("ALTER TABLE TABLA_FAMILIAS_ITEMS ADD CODIGO_ACTIVIDAD2 NVARCHAR(10)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Each family takes the activity code of one of its items. With no ORDER BY, any matching
        ' item may be chosen, and a family with no items gets NULL. For example, a family whose
        ' items carry X and Y ends with X or Y.
        Using cmd As New SqlCommand("UPDATE TABLA_FAMILIAS_ITEMS SET CODIGO_ACTIVIDAD1 = (SELECT TOP 1 CODIGO_ACTIVIDAD FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT AND CODIGO_FAMILIA = TABLA_FAMILIAS_ITEMS.CODIGO)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand("UPDATE TABLA_FAMILIAS_ITEMS SET CODIGO_ACTIVIDAD2 = CODIGO_ACTIVIDAD1", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' The column is dropped only after the copy above, because that UPDATE reads it.
        Using cmd As New SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA DROP COLUMN CODIGO_ACTIVIDAD", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Try
            Using cmd As New SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ADD TIPO_ACTIVIDAD TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try
        ' This runs outside the Try, so every row is set to 1 whether the column was just added or
        ' already existed. CStr(CByte(1)) gives "1", so the statement ends "= 1".
        Using cmd As New SqlCommand("UPDATE PUNTOS_VENTAS_CIERRES_Z SET TIPO_ACTIVIDAD = " & CStr(CByte(1)), trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        'Actualiza la versión
        oVERSION.UPDATE_VERSION(trs, nVersion, dVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, nVersion, Application.ProductVersion, dVersion, bVersion_Modelado_Diferente)

    End Sub
End Module
