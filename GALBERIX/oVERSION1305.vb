' Upgrades the database to version 1305 inside one transaction. It adds two validity-period
' columns and a remarks column to TABLA_LISTAS_FACTURACION_COMPROBANTES, then records the new
' version and a history entry through oVERSION, and commits. The table step runs only while the
' version returned for that table is below 1305, and it stores 1305 for the table once its changes
' are done.
Imports Fenix_Datos_GT

Public Class oVERSION1305
    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1305
    Private Shared fecha_version As Date = #11/3/2022#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(cnn As SqlClient.SqlConnection)
        ' The transaction is held in the shared field and passed to every step. Nothing is
        ' committed unless the table step and both version records all return first.
        trs = cnn.BeginTransaction
        Call TABLA_LISTAS_FACTURACION_COMPROBANTES(trs)
        Call oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
        trs.Commit()
    End Sub

    Private Shared Sub TABLA_LISTAS_FACTURACION_COMPROBANTES(trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_LISTAS_FACTURACION_COMPROBANTES") < numero_version Then

            ' Seven characters is exactly the width of the 'NN/NNNN' values written into these
            ' columns below.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_LISTAS_FACTURACION_COMPROBANTES ADD VIGENCIA_DESDE NVARCHAR(7)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_LISTAS_FACTURACION_COMPROBANTES ADD VIGENCIA_HASTA NVARCHAR(7)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' These updates must come after the ALTERs because the columns do not exist before
            ' them. Existing rows get the lowest and highest strings of that pattern, '00/0000'
            ' and '99/9999'.
            Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_LISTAS_FACTURACION_COMPROBANTES SET VIGENCIA_DESDE = '00/0000'", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_LISTAS_FACTURACION_COMPROBANTES SET VIGENCIA_HASTA = '99/9999'", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_LISTAS_FACTURACION_COMPROBANTES ADD OBSERVACIONES NVARCHAR(255)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Call oGT_TABLAS.UPDATE(trs, "TABLA_LISTAS_FACTURACION_COMPROBANTES", numero_version, fecha_version)
        End If
    End Sub

End Class
