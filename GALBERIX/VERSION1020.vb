''' <summary>
''' Version 1020 step: drops and recreates VENTAS_PRESUPUESTOS, VENTAS_PRESUPUESTOS_ITEMS and
''' VENTAS_PRESUPUESTOS_IMPUESTOS through their CREATE helpers. It then adds USUARIO and F_MODI to
''' PUNTOS_VENTAS_TIQUES before recording the version.
''' </summary>
Module VERSION1020

    Public Sub ActualizaVersionBase1020(ByVal trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1020
        Dim fecha_version As New Date(2018, 5, 8)
        Dim comentarios As String = "Nuevo módulo de emisión de Vales de créidito."

        ' Unguarded drops: all three tables must exist, and their rows are discarded before the
        ' CREATE calls below rebuild them.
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

        ' All three statements share one Try. If adding USUARIO throws, neither the blank-fill nor
        ' F_MODI is applied and the error is ignored. When F_MODI is added, existing rows hold
        ' NULL in it.
        Try
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_TIQUES ADD USUARIO NVARCHAR(30)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE PUNTOS_VENTAS_TIQUES SET USUARIO = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_TIQUES ADD F_MODI DATETIME", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module
