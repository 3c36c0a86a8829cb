' Sets the barcode settings for weighable items on every CUIT for version 1219. ACTUALIZAR opens a
' transaction, runs the gated update, stamps the global version and history, and commits.
Imports Fenix_Datos_GT

Public Class oVERSION1219
    ' ************************************************************
    ' Longitud básico de códigos de barras por CUIT
    ' ************************************************************

    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1219
    Private Shared fecha_version As Date = #1/14/2022#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction()

        TABLA_CUITS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub TABLA_CUITS(trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then
            Using cmd = New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET LONGITUD_CODIGO_PESABLES = 5", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Length 5 is applied to every row through a parameter, with no WHERE clause.
            Using cmd = New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET LONGITUD_CODIGO_PESABLES = @LONGITUD_CODIGO_PESABLES", trs.Connection, trs)
                cmd.Parameters.AddWithValue("@LONGITUD_CODIGO_PESABLES", 5)
                cmd.ExecuteNonQuery()
            End Using

            ' The prefix is sent as the string "20". AddWithValue therefore types it as NVARCHAR,
            ' and it is stored as text rather than as a number.
            Using cmd = New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET PREFIJO_CODIGO_PESABLES = @PREFIJO_CODIGO_PESABLES", trs.Connection, trs)
                cmd.Parameters.AddWithValue("@PREFIJO_CODIGO_PESABLES", "20")
                cmd.ExecuteNonQuery()
            End Using

            ' Stamps TABLA_CUITS only after both values are set, so an interrupted run repeats the
            ' whole step.
            oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)

        End If

    End Sub

End Class
