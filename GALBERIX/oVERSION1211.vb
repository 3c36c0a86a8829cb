' Upgrades the database to 1211 by reloading the fiscal printer types and then stamping the global
' version and history. ACTUALIZAR opens a transaction on the given connection, keeps it in the
' shared trs field, and commits only after every step succeeds.
Imports Fenix_Datos_GT

Public Class oVERSION1211
    ' ************************************************************
    ' INSERT de tipos de impresoras fiscales en sinc y de base de datos
    ' ************************************************************

    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1211
    Private Shared fecha_version As Date = #11/24/2021#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction()

        TIPOS_IMPRESORA_FISCAL(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub
    Private Shared Sub TIPOS_IMPRESORA_FISCAL(trs As SqlClient.SqlTransaction)

        ' Table-level gate. A table stamped 1205 is reloaded and then stamped 1211, while one
        ' already at 1211 is skipped, so repeated calls do not reinitialize it.
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_IMPRESORA_FISCAL") < numero_version Then
            oTIPOS_IMPRESORA_FISCAL.INICIALIZA(trs)
            oGT_TABLAS.UPDATE(trs, "TIPOS_IMPRESORA_FISCAL", numero_version, fecha_version)
        End If

    End Sub

End Class
