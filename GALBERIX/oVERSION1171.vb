' Upgrades the database to version 1171 in one transaction. It rewrites one TIPOS_COMPROBANTE
' entry when that table's stored version is below 1171, then records the global version and
' history before committing.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class oVERSION1171
    Private Shared trs As SqlTransaction
    Const numero_version = 1171
    Const fecha_version = #11/9/2020#
    Const comentarios = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)

        trs = cnn.BeginTransaction()

        'CONTROL DE VERSIONES POR TABLAS

        TIPOS_COMPROBANTE(trs)



        'hasta acá

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub
    Private Shared Sub TIPOS_COMPROBANTE(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_COMPROBANTE") < numero_version Then
            ' Overwrites the entry identified by 90 with the fixed description and flag values
            ' passed here. This happens once per database, because the table is then stamped with
            ' 1171.
            oTIPOS_COMPROBANTE.UPDATE(trs, 90, "NOTA DE CREDITO OTROS COMP QUE NO CUMPLEN CON LA RG 1415 Y SUS MODIF", True, True, False, False, "FA", "", "NC", True, -1, 90, True, False, False, False, False)
            oGT_TABLAS.UPDATE(trs, "TIPOS_COMPROBANTE", numero_version, fecha_version)
        End If
    End Sub


End Class
