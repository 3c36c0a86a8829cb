' Adds a fifty-character password column to the tax-ID table and stamps both that table and the
' database as version 1271, all in one transaction committed only after every step succeeds.
Imports System.Data.SqlClient

Public Class oVERSION1271
    Private Shared trs As SqlClient.SqlTransaction

    Private Shared numero_version As Integer = 1271
    Private Shared fecha_version As DateTime = #10/6/2022#

    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction
        Call TABLA_CUITS(trs)
        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, System.Windows.Forms.Application.ProductVersion, fecha_version, comentarios)
        trs.Commit()
    End Sub

    Private Shared Sub TABLA_CUITS(ByVal trs As SqlTransaction)
        ' The table's registry version guards this block, so the ALTER runs at most once; without
        ' the UPDATE below, a rerun would try to add the column again.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD CONTRASENA_CAJAS NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)
        End If
    End Sub
End Class
