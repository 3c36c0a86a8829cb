' Applies schema update 1467 in one transaction: it rebuilds the primary key of the
' other-retentions table on REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO and RENGLON_IMPUTACION, then
' stamps the table, the global version and the history and commits. The table step runs only while
' its recorded version is below 1467.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1467
    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1467
    Private Shared fecha_version As Date = #6/11/2024#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction

        ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub
    Private Shared Sub ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS") < numero_version Then


            ' The current key name is looked up instead of being fixed in the code. An empty name
            ' means there is no key, so the drop is skipped, for example after update 1463 removed
            ' it.
            If oSQLServerManagement.CLAVE_PRIMARIA(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS") <> "" Then
                Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS DROP CONSTRAINT " & oSQLServerManagement.CLAVE_PRIMARIA(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS"), trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If
            ' A column must be NOT NULL before it can join a primary key, so this ALTER fails if
            ' any row holds NULL there.
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS ALTER COLUMN RENGLON_IMPUTACION SMALLINT NOT NULL", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' Adding the key fails if two rows share all four columns, for example two rows for
            ' the same imputation line of one entry.
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS ADD CONSTRAINT PK_ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON_IMPUTACION)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS", numero_version, fecha_version)
        End If
    End Sub
End Class
