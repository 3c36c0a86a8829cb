' Schema upgrade step 1321 runs in one transaction opened on the given connection. It adds a
' TIPO_BORRADO column to TABLA_CUITS and fills every row with a value, then records the database
' version and a history entry before committing.
Imports Fenix_Datos_GT.oVERSION
Imports System.Data.SqlClient

Public Class oVERSION1321
    Private Shared trs As SqlTransaction
    Shared numero_version As Integer = 1321
    Shared fecha_version As Date = New Date(2022, 11, 17)
    Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)
        trs = cnn.BeginTransaction
        Call TABLA_CUITS(trs)

        UPDATE_VERSION(trs, numero_version, fecha_version)
        INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
        trs.Commit()
    End Sub

    Private Shared Sub TABLA_CUITS(ByVal trs As SqlTransaction)
        ' The per-table version gate skips this change once TABLA_CUITS is registered at 1321 or
        ' later, so rerunning the step does not add the column twice.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then

            Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD TIPO_BORRADO TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Every existing row is stamped with the TipoBorrado.CUIT value.
            Using cmd As New SqlCommand("UPDATE TABLA_CUITS SET TIPO_BORRADO = " & GALBERIX.oTABLAS_CUITS.TipoBorrado.CUIT & "", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)
        End If
    End Sub
End Class
