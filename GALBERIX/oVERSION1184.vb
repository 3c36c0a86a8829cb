' Adds a VER NVARCHAR(20) column to VENTAS_FACTURAS, RECIBOS and ORDENES_PAGO inside one
' transaction opened on the caller's connection. It then records version 1184 for the database and
' in the version history, and commits. Each table step compares that table's recorded version with
' numero_version, so only tables still below 1184 are altered.
Imports Fenix_Datos_GT

Public Class oVERSION1184

    Private Shared trs As SqlClient.SqlTransaction

    Private Shared numero_version As Integer = 1184
    Private Shared fecha_version As Date = #4/16/2021#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)

        ' Every command below is enlisted in this transaction, so nothing is committed unless all
        ' three table steps and both version calls return without throwing.
        trs = cnn.BeginTransaction

        VENTAS_FACTURAS(trs)
        RECIBOS(trs)
        ORDENES_PAGO(trs)


        ' The version marks come after the table steps, so the database is marked 1184 only in the
        ' same commit as the schema changes.
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub VENTAS_FACTURAS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD VER NVARCHAR(20)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS", numero_version, fecha_version)

        End If
    End Sub

    Private Shared Sub RECIBOS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "RECIBOS") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE RECIBOS ADD VER NVARCHAR(20)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "RECIBOS", numero_version, fecha_version)

        End If
    End Sub

    Private Shared Sub ORDENES_PAGO(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ORDENES_PAGO") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ORDENES_PAGO ADD VER NVARCHAR(20)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ORDENES_PAGO", numero_version, fecha_version)

        End If
    End Sub


End Class
