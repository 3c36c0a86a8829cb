' Adds TIPO_CONCEPTO to purchase order items and reception items, plus CANTIDAD_REMITIDO to the
' order items, and creates COMPRAS_RECEPCION_ORDENES_COMPRA and
' COMPRAS_ORDENES_COMPRA_ITEMS_DESTINOS for version 1075. Each block runs only when its table's
' recorded version is below 1075 and records that version when it finishes, so a table already at
' 1075 is left untouched. Every statement runs on trs, and this sub never commits, so the caller
' decides whether to commit or roll back.
Imports Fenix_Datos_GT

Module VERSION1075

    Public Sub ActualizaVersionBase1075(trs As SqlClient.SqlTransaction)

        Dim cVersionBase As Integer = 1075
        Dim dFechaVersion As Date = #11/1/2018#
        Dim cDetalleVersion As String = ""

        If oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_ORDENES_COMPRA_ITEMS") < cVersionBase Then
            ' Existing rows hold NULL in the new column until the UPDATE that follows. The ALTER
            ' and the UPDATE are sent as separate commands because the UPDATE names a column that
            ' exists only after the ALTER has run.
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("ALTER TABLE COMPRAS_ORDENES_COMPRA_ITEMS ADD TIPO_CONCEPTO TINYINT", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
            ' CByte(2) is concatenated as text, so the statement sent is "SET TIPO_CONCEPTO = 2".
            ' Reception items below get 1 in the same way.
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE COMPRAS_ORDENES_COMPRA_ITEMS SET TIPO_CONCEPTO = " & CByte(2), trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("ALTER TABLE COMPRAS_ORDENES_COMPRA_ITEMS ADD CANTIDAD_REMITIDO REAL", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE COMPRAS_ORDENES_COMPRA_ITEMS SET CANTIDAD_REMITIDO = 0", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "COMPRAS_ORDENES_COMPRA_ITEMS", cVersionBase, dFechaVersion)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_RECEPCION_ORDENES_COMPRA") < cVersionBase Then
            oCOMPRAS_RECEPCION_ORDENES_COMPRA.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "COMPRAS_RECEPCION_ORDENES_COMPRA", cVersionBase, dFechaVersion)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_RECEPCION_ITEMS") < cVersionBase Then
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("ALTER TABLE COMPRAS_RECEPCION_ITEMS ADD TIPO_CONCEPTO TINYINT", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE COMPRAS_RECEPCION_ITEMS SET TIPO_CONCEPTO = " & CByte(1), trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "COMPRAS_RECEPCION_ITEMS", cVersionBase, dFechaVersion)
        End If

        ' The block needs both a low version and no existing table, so CREATE never runs over a
        ' table that is already present.
        If oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_ORDENES_COMPRA_ITEMS_DESTINOS") < cVersionBase AndAlso
                Not oSQLServerManagement.EXISTE_TABLA(trs, "COMPRAS_ORDENES_COMPRA_ITEMS_DESTINOS") Then
            oCOMPRAS_ORDENES_COMPRA_ITEMS_DESTINOS.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "COMPRAS_ORDENES_COMPRA_ITEMS_DESTINOS", cVersionBase, dFechaVersion)
        End If

        '   Actualizo los datos de la versión de la base.
        oVERSION.UPDATE_VERSION(trs, cVersionBase, dFechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, cVersionBase, Application.ProductVersion, dFechaVersion, cDetalleVersion)

    End Sub

End Module
