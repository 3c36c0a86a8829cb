' Upgrades the database to version 1474 in one transaction. Each table step runs its initializer
' only when that table's recorded version is below 1474, then stamps the table with 1474. The
' global version and history row follow, and the commit comes last, so it is never reached if any
' step throws.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1474

    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1474
    Private Shared fecha_version As New Date(2025, 3, 3)
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)

        trs = cnn.BeginTransaction

        SEGURIDAD_MODULOS(trs)
        TIPOS_ACTUALIZACION_STOCK(trs)

        'ACTUALIZAR GT_VERSION
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, System.Windows.Forms.Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub SEGURIDAD_MODULOS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS") < numero_version Then
            ' The modules and actions that the screens check and the database lacks, granted to SUPERVISORES.
            oSEGURIDAD_MODULOS.INICIALIZA(trs)
            ' Stamping the table makes a later run of this upgrade skip INICIALIZA.
            oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub TIPOS_ACTUALIZACION_STOCK(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_ACTUALIZACION_STOCK") < numero_version Then
            ' Runs inside trs, like every other step here, so it commits with them.
            oTIPOS_ACTUALIZACION_STOCK.INICIALIZA(trs)
            oGT_TABLAS.UPDATE(trs, "TIPOS_ACTUALIZACION_STOCK", numero_version, fecha_version)
        End If
    End Sub

End Class
