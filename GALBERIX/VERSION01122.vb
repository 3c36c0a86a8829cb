''' <summary>
''' Adds an ANULADO flag to VALES_COMPRA for database version 1122, sets it to 0 on every existing
''' row, then records the version and history.
''' </summary>
Module VERSION01122

    Private numero_version As Integer = 1122
    Private fecha_version As Date = #10/31/2019#
    Private comentarios As String = ""

    '11095 version
    Public Sub ACTUALIZAR1122(ByVal trs As SqlClient.SqlTransaction)

        VALES_COMPRA(trs)

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

    ''11095 version
    Private Sub VALES_COMPRA(ByVal trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "VALES_COMPRA") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE VALES_COMPRA ADD ANULADO BIT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Runs as its own command after the ALTER so the new column exists when this batch
            ' compiles. Without it, existing rows would hold NULL rather than 0.
            Using cmd As New SqlClient.SqlCommand("UPDATE VALES_COMPRA SET ANULADO = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "VALES_COMPRA", numero_version, fecha_version)
        End If
    End Sub
    'Fin 11095 version

End Module
