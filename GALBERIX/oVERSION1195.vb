' Upgrades the database to version 1195 in one transaction by adding text columns to two tables
' and filling them in. Unlike the 1190 step, each helper compares the table's stored version
' directly with 1195 and stamps the table only inside that If, so a table already at 1195 or later
' is left untouched. Each new column is added and then filled with an empty string by separate
' commands, which leaves no NULLs in existing rows. The global version and history entry are
' written after both helpers, just before Commit.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.oGT_TABLAS
Imports Fenix_Datos_GT.oVERSION

Public Class oVERSION1195
    Private Shared trs As SqlTransaction
    Private Shared numero_version As Integer = 1195
    Private Shared fecha_version As DateTime = #7/26/2021#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction()

        ASIENTOS_TESORERIA_CHEQUES_TERCEROS(trs)
        ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS(trs)

        UPDATE_VERSION(trs, numero_version, fecha_version)
        INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_TERCEROS(trs As SqlTransaction)
        ' Example: a stored version of 1190 passes the guard and both columns are added; a stored
        ' version of 1195 fails it, and nothing in this sub runs.
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_TERCEROS") < numero_version Then
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS " & "ADD CODIGO_SUCURSAL NVARCHAR(10)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' A separate command is needed because the column must exist before an UPDATE can
            ' reference it; this replaces NULL in every existing row.
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_TERCEROS " & "SET CODIGO_SUCURSAL = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' NUMERO_CUENTA is wider (22 characters) than CODIGO_SUCURSAL (10) and follows the
            ' same add-then-fill pattern.
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS " & "ADD NUMERO_CUENTA NVARCHAR(22)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_TERCEROS " & "SET NUMERO_CUENTA = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_TERCEROS", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS(trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS") < numero_version Then
            ' This table receives three columns, including CODIGO_BANCO, which the other table
            ' does not get; each pair of commands adds one column and then fills it.
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS " & "ADD CODIGO_BANCO NVARCHAR(10)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS " & "SET CODIGO_BANCO = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS " & "ADD CODIGO_SUCURSAL NVARCHAR(10)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS " & "SET CODIGO_SUCURSAL = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS " & "ADD NUMERO_CUENTA NVARCHAR(22)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS " & "SET NUMERO_CUENTA = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' Stamped only after all six commands succeed; if one throws, the exception leaves the
            ' sub before this line and Commit is never reached.
            UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS", numero_version, fecha_version)
        End If
    End Sub

End Class
