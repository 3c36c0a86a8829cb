' Upgrades the database to version 1316 in one transaction. It adds a TERMINAL column to
' VENTAS_FACTURAS and to COLA_VENTAS_FACTURAS, then records the version and a history row through
' oVERSION before committing. Each table is gated on its own recorded version, so a table already
' at 1316 or above is skipped while the other is still altered.
Imports Fenix_Datos_GT

Public Class oVERSION1316
    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1316
    Private Shared fecha_version As Date = #11/3/2022#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(cnn As SqlClient.SqlConnection)
        ' Both table steps run before the version records, so the global version advances only
        ' after each table has been handled inside the same transaction.
        trs = cnn.BeginTransaction
        Call VENTAS_FACTURAS(trs)
        Call COLA_VENTAS_FACTURAS(trs)
        Call oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
        trs.Commit()
    End Sub

    Private Shared Sub VENTAS_FACTURAS(trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < numero_version Then
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD TERMINAL NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' Recording 1316 for this table keeps the ALTER from running again, which SQL Server
            ' would reject because the column would already exist.
            Call oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub COLA_VENTAS_FACTURAS(trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS") < numero_version Then
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE COLA_VENTAS_FACTURAS ADD TERMINAL NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Call oGT_TABLAS.UPDATE(trs, "COLA_VENTAS_FACTURAS", numero_version, fecha_version)
        End If
    End Sub

End Class
