' Drops PRODUCCION_INFORMADA and recreates ORDENES_PRODUCCION, registers a version row for
' PRODUCCION_INFORMADA_ORDENES_PRODUCCION and a new security module, and adds columns to
' TABLA_ITEMS_VENTA, COMPRAS_ORDENES_COMPRA and TABLA_PROVEEDORES. Each block is gated by its
' table's recorded version and records 1077 when done. All work runs on trs, and the sub does not
' commit.
Imports Fenix_Datos_GT

Module VERSION1077

    Public Sub ActualizaVersionBase1077(trs As SqlClient.SqlTransaction)

        Dim cVersionBase As Integer = 1077
        Dim dFechaVersion As Date = #11/8/2018#
        Dim cDetalleVersion As String = ""

        '   Actualizo la tabla PRODUCCION_INFORMADA a fin de renombrarla como ORDENES_PRODUCCION
        '   Esto se hace porque elimina la tabla y luego crea una nueva tabla respetando la nueva configuración para dicha tabla.
        If oGT_TABLAS.SELECT_VERSION(trs, "PRODUCCION_INFORMADA") < cVersionBase Then

            ' ExecuteScalar only runs the DROP, and its return value is discarded. The table's
            ' version row is kept and moved to 1077, so this block is skipped on later runs.
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("DROP TABLE PRODUCCION_INFORMADA", trs.Connection, trs)
                cmmd.ExecuteScalar()
            End Using

            oGT_TABLAS.UPDATE(trs, "PRODUCCION_INFORMADA", cVersionBase, dFechaVersion)

        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "ORDENES_PRODUCCION") < cVersionBase Then

            ' If the table exists, it is dropped and then recreated. If it does not exist, a
            ' version row is inserted first, and the UPDATE after CREATE sets the same version and
            ' date on it. Either way the table ends up freshly created.
            If oSQLServerManagement.EXISTE_TABLA(trs, "ORDENES_PRODUCCION") Then
                Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("DROP TABLE ORDENES_PRODUCCION", trs.Connection, trs)
                    cmmd.ExecuteScalar()
                End Using
            Else
                oGT_TABLAS.INSERT(trs, "ORDENES_PRODUCCION", cVersionBase, dFechaVersion)
            End If

            oORDENES_PRODUCCION.CREATE(trs)
            oGT_TABLAS.UPDATE(trs, "ORDENES_PRODUCCION", cVersionBase, dFechaVersion)
        End If

        ' Only a version row is inserted for this name; this block creates no table.
        If oGT_TABLAS.SELECT_VERSION(trs, "PRODUCCION_INFORMADA_ORDENES_PRODUCCION") < cVersionBase Then
            oGT_TABLAS.INSERT(trs, "PRODUCCION_INFORMADA_ORDENES_PRODUCCION", cVersionBase, dFechaVersion)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS") < cVersionBase Then
            oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "LISTADOS", "PLAN DE REQUERIMIENTO DE PRODUCTOS", True, False, False, False, True)
            oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", cVersionBase, dFechaVersion)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ITEMS_VENTA") < cVersionBase Then
            ' Existing items start at 0 in the new column. Keep the ALTER before the UPDATE, in
            ' its own command, because the UPDATE needs the column.
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD PLANIFICAR_REQUERIMIENTOS BIT", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET PLANIFICAR_REQUERIMIENTOS = 0", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "TABLA_ITEMS_VENTA", cVersionBase, dFechaVersion)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_ORDENES_COMPRA") < cVersionBase Then
            ' Any exception from adding FECHA_VENCIMIENTO is caught and ignored, so the version
            ' still moves to 1077. The column gets no backfill.
            Try
                Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("ALTER TABLE COMPRAS_ORDENES_COMPRA ADD FECHA_VENCIMIENTO DATETIME", trs.Connection, trs)
                    cmmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception

            End Try
            oGT_TABLAS.UPDATE(trs, "COMPRAS_ORDENES_COMPRA", cVersionBase, dFechaVersion)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_PROVEEDORES") < cVersionBase Then
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("ALTER TABLE TABLA_PROVEEDORES ADD CODIGO_IMPUTACION NVARCHAR(14)", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
            ' Existing suppliers get a non-NULL value in the new column, which holds up to 14
            ' characters.
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE TABLA_PROVEEDORES SET CODIGO_IMPUTACION = ''", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "TABLA_PROVEEDORES", cVersionBase, dFechaVersion)
        End If

        '   Actualizo los datos de la versión de la base.
        oVERSION.UPDATE_VERSION(trs, cVersionBase, dFechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, cVersionBase, Application.ProductVersion, dFechaVersion, cDetalleVersion)

    End Sub

End Module
