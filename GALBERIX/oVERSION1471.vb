' Upgrade step 1471 widens the DESCRIPCION column of VENTAS_FACTURAS_ERRORES and records the new
' version. All of it runs in one transaction opened on the passed open connection, committed only
' after the version calls return.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class oVERSION1471

    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1471
    Private Shared fecha_version As New Date(2025, 2, 7)
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)

        trs = cnn.BeginTransaction

        VENTAS_FACTURAS_ERRORES(trs)

        'ACTUALIZAR GT_VERSION
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, System.Windows.Forms.Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub VENTAS_FACTURAS_ERRORES(ByVal trs As SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS_ERRORES") < numero_version Then

            Dim sql As String = "ALTER TABLE VENTAS_FACTURAS_ERRORES ALTER COLUMN DESCRIPCION NVARCHAR(MAX)"

            ' The command must carry trs, because SqlClient rejects a command on a connection with
            ' a pending local transaction unless its Transaction is set. SQL Server also rolls the
            ' ALTER back along with the transaction.
            Using cmd As New SqlCommand(sql, trs.Connection, trs)

                cmd.ExecuteNonQuery()

            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS_ERRORES", numero_version, fecha_version)

        End If

    End Sub

End Class
