''' <summary>
''' Upgrades the database to version 1193 inside one transaction on the given connection. ACTUALIZAR
''' runs three table steps in order, then writes the global version and a history row and commits;
''' an exception in any step leaves Commit unreached. Each step runs only when
''' oGT_TABLAS.SELECT_VERSION returns a number below 1193 for its table. It then adds one nullable
''' column, fills it on all existing rows, and records 1193 for that table through
''' oGT_TABLAS.UPDATE.
''' </summary>
Public Class oVERSION1193
    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1193
    Private Shared fecha_version As DateTime = New DateTime(2021, 7, 9)
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)
        trs = cnn.BeginTransaction

        ASIENTOS_TESORERIA_CHEQUES_TERCEROS(trs)
        ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS_PASADOS(trs)
        COMPRAS_FACTURAS(trs)

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
        trs.Commit()
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_TERCEROS(ByVal trs As SqlClient.SqlTransaction)
        Dim cTabla As String = "ASIENTOS_TESORERIA_CHEQUES_TERCEROS"
        Dim version As Integer
        version = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, cTabla)
        If version < numero_version Then
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS ADD TIPO_CLAUSULA TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' CByte(0) is concatenated into the text, so the statement sent is SET TIPO_CLAUSULA =
            ' 0. Without this UPDATE, existing rows would keep the NULL the new column starts
            ' with.
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_TERCEROS SET TIPO_CLAUSULA = " & CByte(0), trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, cTabla, numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS_PASADOS(ByVal trs As SqlClient.SqlTransaction)
        ' The table name here ends in a single _PASADOS, and that name is used both for the
        ' version lookup and for the SQL below.
        Dim cTabla As String = "ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS"
        Dim version As Integer
        version = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, cTabla)
        If version < numero_version Then
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS ADD TIPO_CLAUSULA TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS SET TIPO_CLAUSULA = " & CByte(0), trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, cTabla, numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub COMPRAS_FACTURAS(ByVal trs As SqlClient.SqlTransaction)
        Dim cTabla As String = "COMPRAS_FACTURAS"
        Dim version As Integer
        version = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, cTabla)
        If version < numero_version Then
            ' The new BIT column starts as NULL on existing rows; the next UPDATE turns all of
            ' them to 1 before the table's version is recorded.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD INCLUIR_SF160 BIT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS SET INCLUIR_SF160 = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, cTabla, numero_version, fecha_version)
        End If
    End Sub

End Class
