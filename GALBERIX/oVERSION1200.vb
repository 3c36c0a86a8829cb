' Creates APP_PREVENTAS and APP_PREVENTAS_ITEMS for version 1200 inside one transaction, then
' records the global version and history before committing. Each helper creates its table and
' inserts a version entry of 1200 only when the stored version is below 1200.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.oGT_TABLAS
Imports Fenix_Datos_GT.oAPP_PREVENTAS
Imports Fenix_Datos_GT.oAPP_PREVENTAS_ITEMS
Imports Fenix_Datos_GT.oTIPOS_MEDIO_PAGO
Imports Fenix_Datos_GT.oVERSION

Public Class oVERSION1200
    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1200
    Private Shared fecha_version As DateTime = #8/23/2021#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction()

        APP_PREVENTAS(trs)
        APP_PREVENTAS_ITEMS(trs)

        UPDATE_VERSION(trs, numero_version, fecha_version)
        INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()
    End Sub

    ''' <summary>
    ''' Public and given the transaction as a parameter, so it can also run inside a transaction
    ''' that another caller opened; a table already at 1200 or above is skipped entirely.
    ''' </summary>
    Public Shared Sub APP_PREVENTAS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "APP_PREVENTAS") < numero_version Then
            Fenix_Datos_GT.oAPP_PREVENTAS.CREATE(trs)
            INSERT(trs, "APP_PREVENTAS", numero_version, fecha_version)
        End If
    End Sub

    Public Shared Sub APP_PREVENTAS_ITEMS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "APP_PREVENTAS_ITEMS") < numero_version Then
            Fenix_Datos_GT.oAPP_PREVENTAS_ITEMS.CREATE(trs)
            INSERT(trs, "APP_PREVENTAS_ITEMS", numero_version, fecha_version)
        End If
    End Sub

End Class
