' Upgrades to version 1038 by renaming the last-register columns of PUNTOS_VENTAS_CIERRES_Z and
' TABLA_PUNTOS_VENTA to ANTERIOR_ULTIMO_REGISTRO and ULTIMO_REGISTRO. The closures table also gets
' two indexes on REGISTRO_CUIT plus each renamed column, and the points-of-sale table loses its
' two columns ending in 1001. Each block is gated by SELECT_VERSION and closed with
' oGT_TABLAS.UPDATE, before the global version is written.
Imports Fenix_Datos_GT

Module VERSION1038
    Public Sub ActualizaVersionBase1038(ByVal trs As SqlClient.SqlTransaction)
        Dim VERSION As Integer = 1038
        Dim FECHA_VERSION As DateTime = #7/9/2018#
        Dim DESCRIPCION__VERSION As String = "Elimina campo % alicuota exentos."

        If oGT_TABLAS.SELECT_VERSION(trs, "PUNTOS_VENTAS_CIERRES_Z") < VERSION Then
            ' SP_RENAME takes the old name qualified as 'table.column' but only the bare new name.
            ' It fails if the old column is absent or the new name is already taken.
            Using command As New SqlClient.SqlCommand("EXEC SP_RENAME 'PUNTOS_VENTAS_CIERRES_Z.ANTERIOR_REGISTRO_ULTIMO_TIQUE_CF','ANTERIOR_ULTIMO_REGISTRO'", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using
            Using command As New SqlClient.SqlCommand("EXEC SP_RENAME 'PUNTOS_VENTAS_CIERRES_Z.REGISTRO_ULTIMO_TIQUE_CF','ULTIMO_REGISTRO'", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using
            ' The indexes use the new column names, so they must come after both renames. CREATE
            ' INDEX fails if an index with that name already exists on the table.
            Using command As New SqlClient.SqlCommand("CREATE INDEX IX_PUNTOS_VENTAS_CIERRES_Z_ANTERIOR_ULTIMO_REGISTRO ON PUNTOS_VENTAS_CIERRES_Z (REGISTRO_CUIT, ANTERIOR_ULTIMO_REGISTRO)", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using
            Using command As New SqlClient.SqlCommand("CREATE INDEX IX_PUNTOS_VENTAS_CIERRES_Z_ULTIMO_REGISTRO ON PUNTOS_VENTAS_CIERRES_Z (REGISTRO_CUIT, ULTIMO_REGISTRO)", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "PUNTOS_VENTAS_CIERRES_Z", VERSION, FECHA_VERSION)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_PUNTOS_VENTA") < VERSION Then
            Using command As New SqlClient.SqlCommand("EXEC SP_RENAME 'TABLA_PUNTOS_VENTA.ANTERIOR_REGISTRO_ULTIMO_TIQUE_CF','ANTERIOR_ULTIMO_REGISTRO'", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using
            Using command As New SqlClient.SqlCommand("EXEC SP_RENAME 'TABLA_PUNTOS_VENTA.REGISTRO_ULTIMO_TIQUE_CF','ULTIMO_REGISTRO'", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using
            ' These two drops do not depend on the renames above. Either one throws if its column
            ' is missing.
            Using command As New SqlClient.SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA DROP COLUMN REGISTRO_ULTIMO_TIQUE_1001", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using
            Using command As New SqlClient.SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA DROP COLUMN ANTERIOR_REGISTRO_ULTIMO_TIQUE_1001", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "TABLA_PUNTOS_VENTA", VERSION, FECHA_VERSION)
        End If

        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION__VERSION)
    End Sub

End Module
