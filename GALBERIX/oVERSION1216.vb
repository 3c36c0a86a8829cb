' Widens the description of receipts to 200 characters for version 1216. ACTUALIZAR opens a
' transaction, runs the gated alteration, stamps the global version and history, and commits.
Imports Fenix_Datos_GT

Public Class oVERSION1216
    ' ************************************************************
    ' Campo Descripcion de Recibos ampliado a 200 caracteres
    ' ************************************************************

    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1216
    Private Shared fecha_version As Date = #12/21/2021#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction()

        RECIBOS_FACTURAS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub RECIBOS_FACTURAS(trs As SqlClient.SqlTransaction)

        ' The table stamp keeps the ALTER from being repeated. Once RECIBOS_FACTURAS is at 1216,
        ' later calls only restamp the global version.
        If oGT_TABLAS.SELECT_VERSION(trs, "RECIBOS_FACTURAS") < numero_version Then
            Using cmd = New SqlClient.SqlCommand("ALTER TABLE RECIBOS_FACTURAS ALTER COLUMN DESCRIPCION NVARCHAR(200)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "RECIBOS_FACTURAS", numero_version, fecha_version)
        End If

    End Sub

End Class
