' Applies schema upgrade 1462 on the given connection inside one transaction. The table step runs
' first, and only if that table's recorded version is below 1462. The global version and a history
' row are written after it, and Commit comes last, so none of the work is committed until every
' step has run.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1462
    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1462
    Private Shared fecha_version As Date = #9/20/2023#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        ' BeginTransaction needs cnn to be open; the transaction is kept in the shared field and
        ' also passed explicitly to each step.
        trs = cnn.BeginTransaction

        ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        ' Application.ProductVersion stores the running build's version in the history row beside
        ' the schema number.
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA(ByVal trs As SqlTransaction)
        ' Skipped once the table is at this version.
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA") < numero_version Then
            ' If current values are longer than 12 characters, this fails and the version is never
            ' committed.
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA ALTER COLUMN NUMERO_CERTIFICADO NVARCHAR(12)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' Stamping the table with 1462 after the ALTER makes any later run skip the ALTER.
            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA", numero_version, fecha_version)
        End If
    End Sub
End Class
