''' <summary>
''' Upgrades the database to version 1192 inside one transaction opened on the given connection.
''' Each of the two table steps compares the number oGT_TABLAS.SELECT_VERSION returns for its table
''' with numero_version, runs its SQL only when that number is lower, and then records 1192 for the
''' table. After both steps, ACTUALIZAR writes the global version and a history row and commits. An
''' exception at any point means Commit is never reached.
''' </summary>
Public Class oVERSION1192
    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1192
    Private Shared fecha_version As DateTime = New DateTime(2021, 7, 7)
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)
        trs = cnn.BeginTransaction

        TABLA_MEDIOS_PAGO_RETENCION_IIBB(trs)
        ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB(trs)

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
        trs.Commit()
    End Sub

    Private Shared Sub TABLA_MEDIOS_PAGO_RETENCION_IIBB(ByVal trs As SqlClient.SqlTransaction)
        Dim cTabla As String = "TABLA_MEDIOS_PAGO_RETENCION_IIBB"
        Dim version As Integer
        version = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, cTabla)
        If version < numero_version Then
            ' A column added without a default holds NULL on existing rows, which is why the
            ' UPDATE below sets every row to '13'.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_MEDIOS_PAGO_RETENCION_IIBB ADD CODIGO_REGIMEN NVARCHAR(10)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_MEDIOS_PAGO_RETENCION_IIBB SET CODIGO_REGIMEN = '13'", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, cTabla, numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB(ByVal trs As SqlClient.SqlTransaction)
        Dim cTabla As String = "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB"
        Dim version As Integer
        version = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, cTabla)
        If version < numero_version Then
            ' No column is added here: the UPDATE sets CODIGO_REGIMEN to '13' on every row of the
            ' table before its version is recorded.
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB SET CODIGO_REGIMEN = '13'", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, cTabla, numero_version, fecha_version)
        End If
    End Sub
End Class
