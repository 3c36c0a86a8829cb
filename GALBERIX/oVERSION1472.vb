' Upgrade step 1472 adds DECIMALES_CODIGOS_PESABLES to TABLA_CUITS, fills it, then records the
' version. Everything runs in one transaction committed at the end of ACTUALIZAR.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1472

    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1472
    Private Shared fecha_version As New Date(2025, 7, 11)
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)

        trs = cnn.BeginTransaction

        TABLA_CUITS(trs)

        'ACTUALIZAR GT_VERSION
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, System.Windows.Forms.Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub TABLA_CUITS(ByVal trs As SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then

            ' TINYINT holds 0 to 255, and with no default every existing row gets NULL until the
            ' next statement.
            Dim sql As String = "ALTER TABLE TABLA_CUITS ADD DECIMALES_CODIGOS_PESABLES TINYINT"

            Using cmd As New SqlCommand(sql, trs.Connection, trs)

                cmd.ExecuteNonQuery()

            End Using

            ' Sent as its own command after the ALTER, so the new column exists when this
            ' statement is compiled; it sets 2 on every row present at this point.
            sql = "UPDATE TABLA_CUITS SET DECIMALES_CODIGOS_PESABLES = 2"

            Using cmd As New SqlCommand(sql, trs.Connection, trs)

                cmd.ExecuteNonQuery()

            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)

        End If

    End Sub

End Class
