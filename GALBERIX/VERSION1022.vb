''' <summary>
''' Version 1022 step: adds PRECIO_TABLA_ITEMS to PUNTOS_VENTAS_TIQUES_ITEMS and seeds it from each
''' row's own PRECIO, then records the version.
''' </summary>
Module VERSION1022
    Public Sub ActualizaVersionBase1022(ByVal trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1022
        Dim fecha_version As New Date(2018, 5, 11)
        Dim comentarios As String = "Nuevo campo de precio en tabla de items (precio automático)."

        ' If the ALTER throws, the copy from PRECIO is skipped too. The error is ignored and the
        ' version is still recorded.
        Try
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_TIQUES_ITEMS ADD PRECIO_TABLA_ITEMS MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE PUNTOS_VENTAS_TIQUES_ITEMS SET PRECIO_TABLA_ITEMS = PRECIO", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub
End Module
