' Upgrade step 1468 runs on an already open connection. One transaction holds the
' SEGURIDAD_MODULOS change and the oVERSION records, and Commit comes last, so nothing commits
' unless every earlier call returns.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1468

    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1468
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

        ' Runs only while SELECT_VERSION reports a value below 1468 for this name; UPDATE is then
        ' passed the same name and 1468 in this transaction.
        If oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS") < numero_version Then

            oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "HERRAMIENTAS", "IMPORTAR DESDE TABLA PROVEEDOR", True, True, True, True, False)

            oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", numero_version, fecha_version)

        End If

    End Sub

End Class
