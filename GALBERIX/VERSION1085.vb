' Adds NUMERO_CAJA and NUMERO_CIERRE_CAJA to TRANSACCIONES_TESORERIA when that table's recorded
' version is below 1085.
Imports Fenix_Datos_GT

Module VERSION1085

    Public Sub ActualizaVersionBase1085(trs As SqlClient.SqlTransaction)

        Dim cVersionBase As Integer = 1085
        Dim dFechaVersion As Date = #2/5/2019#
        Dim cDetalleVersion As String = "Nuevo campo de número de caja y cierre de caja para TRANSACCIONES_TESORERIA."

        If oGT_TABLAS.SELECT_VERSION(trs, "TRANSACCIONES_TESORERIA") < cVersionBase Then

            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("ALTER TABLE TRANSACCIONES_TESORERIA ADD NUMERO_CAJA SMALLINT", trs.Connection, trs)
                ' ExecuteScalar is used only to run the statement; no result is read from it.
                cmmd.ExecuteScalar()
            End Using

            ' Existing transactions are assigned cash box 1. NUMERO_CIERRE_CAJA, added next, gets
            ' no backfill and stays NULL.
            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE TRANSACCIONES_TESORERIA SET NUMERO_CAJA = 1", trs.Connection, trs)
                cmmd.ExecuteScalar()
            End Using

            Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("ALTER TABLE TRANSACCIONES_TESORERIA ADD NUMERO_CIERRE_CAJA INT", trs.Connection, trs)
                cmmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TRANSACCIONES_TESORERIA", cVersionBase, dFechaVersion)

        End If

        ' This runs whether or not the block above did, so the base version and history row are
        ' stamped on every call.
        oVERSION.UPDATE_VERSION(trs, cVersionBase, dFechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, cVersionBase, Application.ProductVersion, dFechaVersion, cDetalleVersion)

    End Sub

End Module
