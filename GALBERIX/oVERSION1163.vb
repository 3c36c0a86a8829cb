' Upgrades the database to version 1163 in one transaction by dropping TABLA_CLASES_ITEMS when
' present and removing its registry entry. It then records the global version and history before
' the commit.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class oVERSION1163
    Private Shared trs As SqlTransaction
    Const numero_version = 1163
    Const fecha_version = #11/10/2020#
    Const comentarios = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)

        trs = cnn.BeginTransaction()

        'CONTROL DE VERSIONES POR TABLAS

        TABLA_CLASES_ITEMS(trs)



        'hasta acá

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub TABLA_CLASES_ITEMS(ByVal trs As SqlTransaction)
        ' When the table is absent nothing runs, so repeating the upgrade is harmless.
        If oGT_TABLAS.EXISTE(trs, "TABLA_CLASES_ITEMS") Then
            Using cmd As New SqlCommand("DROP TABLE TABLA_CLASES_ITEMS", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.DELETE(trs, "TABLA_CLASES_ITEMS")
        End If
    End Sub


End Class
