' Brings a database to version 1426 in one transaction on the caller's connection. The
' SEGURIDAD_MODULOS step registers a COLA DE FACTURAS module under GESTION/HERRAMIENTAS. Then the
' global version and a history row are written and committed.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1426

    Private Shared trs As SqlTransaction
    Private Shared numero_version As Int32 = 1426
    Private Shared fecha_version As Date = #12/29/2022#
    Private Shared comentarios As String = ""


    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction

        SEGURIDAD_MODULOS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()
    End Sub

    Private Shared Sub SEGURIDAD_MODULOS(ByVal trs As SqlClient.SqlTransaction)
        ' A table already at 1426 or later skips the whole step. The version records in ACTUALIZAR
        ' are written either way.
        If oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS") < numero_version Then

            ' Checked first, so a module already present is not inserted again. SEGURIDAD_MODULOS
            ' is still raised to 1426 either way.
            If Not oSEGURIDAD_MODULOS.EXISTE("GESTION", "HERRAMIENTAS", "COLA DE FACTURAS") Then
                ' The flags are four True values and a final False. 1458 passes a different set
                ' for its module.
                oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "HERRAMIENTAS", "COLA DE FACTURAS", True, True, True, True, False)
            End If

            oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", numero_version, fecha_version)
        End If
    End Sub


End Class
