''' <summary>
''' Version 1017 step: rebuilds VENTAS_PRESUPUESTOS and VENTAS_PRESUPUESTOS_ITEMS by dropping them
''' and calling their CREATE helpers, then records the version.
''' </summary>
Module VERSION1017

    Public Sub ActualizaVersionBase1017(ByVal trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1017
        Dim fecha_version As New Date(2018, 4, 24)
        Dim comentarios As String = "Nuevo módulo de emisión de Vales de créidito."

        ' Both drops are unguarded, so both tables must exist before this step or ExecuteNonQuery
        ' throws; existing rows are discarded.
        Using cmd As New SqlClient.SqlCommand("DROP TABLE VENTAS_PRESUPUESTOS", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("DROP TABLE VENTAS_PRESUPUESTOS_ITEMS", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        oVENTAS_PRESUPUESTOS.CREATE(trs)
        oVENTAS_PRESUPUESTOS_ITEMS.CREATE(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module
