' Applies schema update 1465 in one transaction: it adds the SEGURIDAD_PASSWORD_OBLIGATORIO flag
' to TABLA_CUITS while that table's recorded version is below 1465, then stamps the table, the
' global version and the history before committing.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1465
    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1465
    Private Shared fecha_version As Date = #11/15/2023#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction

        TABLA_CUITS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()
    End Sub

    Private Shared Sub TABLA_CUITS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then
            ' The column check stops the ADD from failing if the column already exists while the
            ' version stamp is old, and the stamp is updated either way.
            If Not oSQLServerManagement.COLUMNA_EXISTE(trs, "TABLA_CUITS", "SEGURIDAD_PASSWORD_OBLIGATORIO") Then
                Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD SEGURIDAD_PASSWORD_OBLIGATORIO BIT", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
                ' Existing rows get 0, so the new BIT column starts as false rather than NULL.
                Using cmd As New SqlCommand("UPDATE TABLA_CUITS SET SEGURIDAD_PASSWORD_OBLIGATORIO = 0", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If

            oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)
        End If
    End Sub
End Class
