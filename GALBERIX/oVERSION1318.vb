' Upgrades the database to version 1318 in one transaction. It widens the DESCRIPCION column of
' VENTAS_FACTURAS_ERRORES and of COLA_VENTAS_FACTURAS_ERRORES to NVARCHAR(MAX), then records the
' version and a history row through oVERSION and commits. Each table is gated on its own recorded
' version and is marked 1318 after its change.
Imports Fenix_Datos_GT

Public Class oVERSION1318
    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1318
    Private Shared fecha_version As Date = #11/4/2022#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(cnn As SqlClient.SqlConnection)
        ' The two error tables are altered before the global version is written, so the version
        ' moves only once both table steps have run in the transaction.
        trs = cnn.BeginTransaction
        Call VENTAS_FACTURAS_ERRORES(trs)
        Call COLA_VENTAS_FACTURAS_ERRORES(trs)
        Call oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
        trs.Commit()
    End Sub

    Private Shared Sub VENTAS_FACTURAS_ERRORES(trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS_ERRORES") < numero_version Then
            ' Widening to NVARCHAR(MAX) keeps the stored descriptions, since it holds any text a
            ' bounded NVARCHAR column could.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_ERRORES ALTER COLUMN DESCRIPCION NVARCHAR(MAX)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Call oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS_ERRORES", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub COLA_VENTAS_FACTURAS_ERRORES(trs As SqlClient.SqlTransaction)
        ' Both the gate and the recorded version use the COLA_VENTAS_FACTURAS_ERRORES entry,
        ' so this step runs while that entry is below 1318.
        If oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS_ERRORES") < numero_version Then
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE COLA_VENTAS_FACTURAS_ERRORES ALTER COLUMN DESCRIPCION NVARCHAR(MAX)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Call oGT_TABLAS.UPDATE(trs, "COLA_VENTAS_FACTURAS_ERRORES", numero_version, fecha_version)
        End If
    End Sub

End Class
