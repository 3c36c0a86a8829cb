''' <summary>
''' Brings the database to version 1113 inside the caller's SQL transaction. ACTUALIZAR1113 runs
''' three per-table steps and only then records the new database version and a history row. Each
''' step changes its table only when SELECT_VERSION returns a stored version below numero_version.
''' It then stamps the table with this version, so a repeat call skips it.
''' </summary>
Module VERSION01113

    ''' <summary>
    ''' Serves both as the threshold each table's stored version is compared with and as the value
    ''' written back for it.
    ''' </summary>
    Dim numero_version As Integer = 1113
    Dim fecha_version As Date = #7/18/2019#
    Dim comentarios As String = "Campo nuevo en TABLA_ALMACENES ......."

    '10931 version
    Public Sub ACTUALIZAR1113(ByVal trs As SqlClient.SqlTransaction)
        TIPOS_COMPROBANTE(trs)
        TABLA_ALMACENES(trs)
        RECHAZADO_FE(trs)
        'Fin 10931 version

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    End Sub

    '10931 version
    Private Sub TABLA_ALMACENES(ByVal trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ALMACENES") < numero_version Then
            ' Runs as its own command because SQL Server compiles a whole batch first, so an
            ' UPDATE naming the new column in the same batch would fail.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ALMACENES ADD CONTROL_STOCK BIT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_ALMACENES SET CONTROL_STOCK = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TABLA_ALMACENES", numero_version, fecha_version)
        End If
    End Sub

    '11087 version.
    Private Sub RECHAZADO_FE(ByVal trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "RECHAZADOS_FE") < numero_version Then

            Try
                Using cmd As New SqlClient.SqlCommand("ALTER TABLE RECHAZADOS_FE ADD NUMERO_LOCAL_FACTURA TINYINT", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception

            End Try

        End If
        Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "RECHAZADOS_FE", numero_version, fecha_version)
    End Sub

    Private Sub TIPOS_COMPROBANTE(ByVal trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_COMPROBANTE") < numero_version Then
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TIPOS_COMPROBANTE", numero_version, fecha_version)
        End If
    End Sub

End Module
