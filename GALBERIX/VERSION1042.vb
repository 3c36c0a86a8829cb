' Adds a TINYINT column to VENTAS_REMITOS_ITEMS, fills it from NUMERO_LOCAL for every existing
' row, and then stamps the table and the global version as 1042.
Imports Fenix_Datos_GT

Module VERSION1042

    Public Sub ActualizaVersionBase1042(trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1042
        Dim fecha_version As Date = #7/17/2018#
        Dim comentarios As String = "Elimina campo % alicuota exentos."

        '--------------------------------   
        ' VENTAS_REMITOS_ITEMS.NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_REMITOS_ITEMS") < numero_version Then
            Using oCmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS_ITEMS ADD NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS TINYINT", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            ' This runs as a separate command after the ALTER, so the new column exists when the
            ' UPDATE is compiled. Each NUMERO_LOCAL value must fit TINYINT's 0 to 255 range, or
            ' the UPDATE fails.
            Using oCmd As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS_ITEMS SET NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS = NUMERO_LOCAL", trs.Connection, trs)
                oCmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "VENTAS_REMITOS_ITEMS", numero_version, fecha_version)
        End If

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module
