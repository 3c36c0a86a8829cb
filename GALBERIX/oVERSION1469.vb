' Upgrade step 1469 opens a transaction on the given open connection and runs the TIPOS_DOCUMENTO
' step. It then records 1469 through oVERSION with the running application's ProductVersion, and
' commits.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1469

    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1469
    Private Shared fecha_version As New Date(2024, 11, 21)
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)

        trs = cnn.BeginTransaction

        TIPOS_DOCUMENTO(trs)

        'ACTUALIZAR GT_VERSION
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, System.Windows.Forms.Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub TIPOS_DOCUMENTO(ByVal trs As SqlTransaction)

        ' INICIALIZA and the UPDATE to 1469 happen only when the reported version is lower, and
        ' both share the caller's transaction.
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_DOCUMENTO") < numero_version Then

            oTIPOS_DOCUMENTO.INICIALIZA(trs)

            oGT_TABLAS.UPDATE(trs, "TIPOS_DOCUMENTO", numero_version, fecha_version)

        End If


    End Sub

End Class
