' Upgrades the database to version 1456 in one transaction. When the table's recorded version is
' below 1456, it widens DESCRIPCION_MEDIO_PAGO in ASIENTOS_TESORERIA_IMPUTACIONES to 80 characters
' and records 1456 for the table. It then stamps the global version, adds a history row and
' commits.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1456

    Private Shared trs As SqlTransaction
    Private Shared numero_version As Int32 = 1456
    Private Shared fecha_version As Date = #4/25/2023#
    Private Shared comentarios As String = ""


    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction

        ASIENTOS_TESORERIA_IMPUTACIONES(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub


    Private Shared Sub ASIENTOS_TESORERIA_IMPUTACIONES(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_IMPUTACIONES") < numero_version Then


            Using oCMD As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_IMPUTACIONES ALTER COLUMN DESCRIPCION_MEDIO_PAGO NVARCHAR(80)", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            ' Recorded inside the same transaction as the ALTER, so the change and its marker are
            ' committed together.
            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_IMPUTACIONES", numero_version, fecha_version)
        End If
    End Sub

End Class
