' Fills in missing values in ASIENTOS_TESORERIA_CHEQUES_PROPIOS for version 1196, inside one
' transaction that is committed after the global version and history entry are written. The five
' UPDATE statements run only while the table's stored version is below 1196, and the table is then
' stamped with 1196.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.oGT_TABLAS
Imports Fenix_Datos_GT.oVERSION

Public Class oVERSION1196
    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1196
    Private Shared fecha_version As DateTime = #7/27/2021#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction()

        ASIENTOS_TESORERIA_CHEQUES_PROPIOS(trs)

        UPDATE_VERSION(trs, numero_version, fecha_version)
        INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_PROPIOS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS") < numero_version Then
            ' The pieces join to SET TIPO_ENTREGA = 1 WHERE TIPO_ENTREGA IS NULL, so rows that
            ' already hold a value keep it.
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS " & "SET TIPO_ENTREGA = " & 1 & " " & "WHERE TIPO_ENTREGA IS NULL", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' The four DEPOSITO_ columns follow the same rule: only NULLs become an empty string,
            ' so running the statements again changes no further rows.
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS " & "SET DEPOSITO_CODIGO_BANCO = '' " & "WHERE DEPOSITO_CODIGO_BANCO IS NULL", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS " & "SET DEPOSITO_NOMBRE_BANCO = '' " & "WHERE DEPOSITO_NOMBRE_BANCO IS NULL", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS " & "SET DEPOSITO_CODIGO_SUCURSAL = '' " & "WHERE DEPOSITO_CODIGO_SUCURSAL IS NULL", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS " & "SET DEPOSITO_NUMERO_CUENTA = '' " & "WHERE DEPOSITO_NUMERO_CUENTA IS NULL", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS", numero_version, fecha_version)
        End If
    End Sub

End Class
