Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1454

    Private Shared trs As SqlTransaction
    Private Shared numero_version As Int32 = 1454
    Private Shared fecha_version As Date = #2/3/2022#
    Private Shared comentarios As String = ""


    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction

        TIPOS_ESTADO_COLA(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub TIPOS_ESTADO_COLA(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_ESTADO_COLA") < numero_version Then

            oTIPOS_ESTADO_COLA.INICIALIZA(trs)

            ' Recording 1454 for the table makes later runs skip the initialisation.
            oGT_TABLAS.UPDATE(trs, "TIPOS_ESTADO_COLA", numero_version, fecha_version)
        End If
    End Sub

End Class
