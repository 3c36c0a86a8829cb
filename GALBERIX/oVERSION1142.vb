' Upgrades the database to version 1142 in one transaction. It re-initializes TIPOS_PORCENTAJE_IVA
' when that table's stored version is below 1142, then records the global version and history
' before committing.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class oVERSION1142
    Private Shared trs As SqlTransaction
    Const numero_version = 1142
    Const fecha_version = #8/3/2020#
    Const comentarios = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)

        trs = cnn.BeginTransaction()

        'CONTROL DE VERSIONES POR TABLAS

        TIPOS_PORCENTAJE_IVA(trs)

        'hasta acá

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub TIPOS_PORCENTAJE_IVA(ByVal trs As SqlTransaction)
        ' A stored version of 1141 runs the step; 1142 or higher skips it.
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_PORCENTAJE_IVA") < numero_version Then

            oTIPOS_PORCENTAJE_IVA.INICIALIZA(trs)
            oGT_TABLAS.UPDATE(trs, "TIPOS_PORCENTAJE_IVA", numero_version, fecha_version)

        End If
    End Sub
End Class
