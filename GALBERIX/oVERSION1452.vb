' Brings the database to version 1452 in one transaction on the caller's connection. It creates
' one table when that table's recorded version is below 1452, then stamps the global version,
' writes a history row with the running application's version, and commits.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1452

    Private Shared trs As SqlTransaction
    Private Shared numero_version As Int32 = 1452
    Private Shared fecha_version As Date = #2/2/2023#
    Private Shared comentarios As String = ""


    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction

        TIPOS_FORMATO_IMPRESION_RECIBO_X(trs)


        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub


    Private Shared Sub TIPOS_FORMATO_IMPRESION_RECIBO_X(ByVal trs As SqlClient.SqlTransaction)
        ' Runs only while the table's recorded version is below 1452, so a repeated run skips the
        ' creation.
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_FORMATO_IMPRESION_RECIBO_X") < numero_version Then

            oTIPOS_FORMATO_IMPRESION_RECIBO_X.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "TIPOS_FORMATO_IMPRESION_RECIBO_X", numero_version, fecha_version)

        End If
    End Sub


End Class
