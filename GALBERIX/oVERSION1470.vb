' Upgrade step 1470 follows the same shape as the other steps. One transaction covers a
' SEGURIDAD_MODULOS insert for a LISTADOS entry and the version records, with Commit as the final
' call.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1470

    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1470
    Private Shared fecha_version As New Date(2024, 9, 5)
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)

        trs = cnn.BeginTransaction

        SEGURIDAD_MODULOS(trs)

        'ACTUALIZAR GT_VERSION
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, System.Windows.Forms.Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub SEGURIDAD_MODULOS(ByVal trs As SqlTransaction)

        ' Gate on the reported SEGURIDAD_MODULOS version: a reported 1468, for example, is below
        ' 1470, so the insert runs and UPDATE is passed 1470.
        If oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS") < numero_version Then

            oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "LISTADOS", "LISTADO DE STOCK VALORIZADO", True, False, False, False, True)

            oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", numero_version, fecha_version)

        End If

    End Sub

End Class
