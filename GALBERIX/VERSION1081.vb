' Adds an ACTIVO column to TABLA_ITEMS_VENTA when that table's recorded version is below 1081. It
' then records that version, the base version and a history row.
Imports Fenix_Datos_GT

Module VERSION1081

    Public Sub ActualizaVersionBase1081(trs As SqlClient.SqlTransaction)

        Dim cVersionBase As Integer = 1081
        Dim dFechaVersion As Date = #11/28/2018#
        Dim cDetalleVersion As String = ""

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ITEMS_VENTA") < cVersionBase Then
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD ACTIVO BIT", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
            ' Every existing item is set to 1, so no row keeps NULL after the ALTER. This UPDATE
            ' has to follow the ALTER as a separate command.
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET ACTIVO = 1", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "TABLA_ITEMS_VENTA", cVersionBase, dFechaVersion)
        End If

        '   Actualizo los datos de la versión de la base.
        oVERSION.UPDATE_VERSION(trs, cVersionBase, dFechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, cVersionBase, Application.ProductVersion, dFechaVersion, cDetalleVersion)

    End Sub

End Module
