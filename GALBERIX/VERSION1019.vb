''' <summary>
''' Upgrades the database to schema version 1019 inside the caller's transaction by dropping the
''' three quote tables, recreating them and then recording the new version and its history entry.
''' </summary>
Module VERSION1019

    Public Sub ActualizaVersionBase1019(ByVal trs As SqlClient.SqlTransaction)

        ' The same number and date go to both version calls so the current version and the history
        ' row match.
        Dim numero_version As Integer = 1019
        Dim fecha_version As New Date(2018, 4, 24)
        Dim comentarios As String = "Nuevo módulo de emisión de Vales de créidito."

        ' Rebuilds all three quote tables, now including VENTAS_PRESUPUESTOS_IMPUESTOS. Each must
        ' already exist because the drops are unguarded. All three come back empty.
        Using cmd As New SqlClient.SqlCommand("DROP TABLE VENTAS_PRESUPUESTOS", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("DROP TABLE VENTAS_PRESUPUESTOS_ITEMS", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("DROP TABLE VENTAS_PRESUPUESTOS_IMPUESTOS", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        oVENTAS_PRESUPUESTOS.CREATE(trs)
        oVENTAS_PRESUPUESTOS_ITEMS.CREATE(trs)
        oVENTAS_PRESUPUESTOS_IMPUESTOS.CREATE(trs)

        ' Runs only if every drop and create above completed without throwing.
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        ' Stores the running application's version next to the schema version.
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module
