' Brings the database up to schema version 1041 inside the caller's transaction. It adds a
' CODIGO_ACTIVIDAD column to VENTAS_PRESUPUESTOS_ITEMS, guarded by that table's own recorded
' version so a rerun skips it. It then records 1041 as the global version and appends a history
' entry.
Imports Fenix_Datos_GT

Module VERSION1041

    Public Sub ActualizaVersionBase1041(trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1041
        Dim fecha_version As Date = #7/16/2018#
        Dim comentarios As String = "Elimina campo % alicuota exentos."

        '--------------------------------   
        ' VENTAS_PRESUPUESTOS_ITEMS.CODIGO_ACTIVIDAD
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PRESUPUESTOS_ITEMS") < numero_version Then
            ' Any error from adding CODIGO_ACTIVIDAD is ignored and the version still advances.
            ' There is no UPDATE, so existing items keep NULL.
            Try
                Using oCmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS_ITEMS ADD CODIGO_ACTIVIDAD NVARCHAR(10)", trs.Connection, trs)
                    oCmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                'Nada
            End Try
            oGT_TABLAS.UPDATE(trs, "VENTAS_PRESUPUESTOS_ITEMS", numero_version, fecha_version)
        End If

        ' This runs outside the table guard, so it executes even when the table was already at
        ' 1041.
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module
