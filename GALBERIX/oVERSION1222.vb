' Upgrades the database to version 1222 in one SQL transaction. It creates the EVENTOS_USUARIO
' table when that table's recorded version is below 1222, then stamps the global version and
' history and commits.
Imports Fenix_Datos_GT

Public Class oVERSION1222

    Private Shared trs As SqlClient.SqlTransaction

    Private Shared numero_version As Integer = 1222
	Private Shared fecha_version As DateTime = #3/21/2022#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction()

        EVENTOS_USUARIO(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub EVENTOS_USUARIO(ByVal trs As SqlClient.SqlTransaction)
        Dim version_actual As Integer = oGT_TABLAS.SELECT_VERSION(trs, "EVENTOS_USUARIO")
        If version_actual < numero_version Then

            ' Registers the new table with oGT_TABLAS.INSERT, using oVERSION's source-code version
            ' constants rather than 1222.
            oEVENTOS_USUARIO.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "EVENTOS_USUARIO", oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)

        End If
    End Sub

End Class
