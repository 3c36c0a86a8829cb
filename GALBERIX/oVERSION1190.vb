' Upgrades the database to version 1190 inside one transaction opened on the caller's connection,
' which must be open and have no transaction already pending. ACTUALIZAR runs one helper per table
' in a fixed order. Each helper reads its table's stored version and applies the creation,
' initialisation or column changes only when that version is below 1188, records an intermediate
' version, and then stamps the table with 1190. The global version and a history entry are written
' last with the same transaction, and Commit is the final call, so the changes and all version
' marks become permanent together.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.oGT_TABLAS
Imports Fenix_Datos_GT.oASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS
Imports Fenix_Datos_GT.oASIENTOS_TESORERIA_DEPOSITOS_EGRESOS
Imports Fenix_Datos_GT.oTIPOS_MEDIO_PAGO
Imports Fenix_Datos_GT.oTIPOS_CLAUSULA_CHEQUE
Imports Fenix_Datos_GT.oVERSION

Public Class oVERSION1190
    ''' <summary>
    ''' Holds the transaction opened by ACTUALIZAR; the helper subs receive it as a parameter of the
    ''' same name instead of reading this field.
    ''' </summary>
    Private Shared trs As SqlTransaction
    ''' <summary>
    ''' Final version stamped on the database and on each table handled here; the 1188 in the helper
    ''' guards is a separate, lower threshold.
    ''' </summary>
    Private Shared numero_version As Integer = 1190
    Private Shared fecha_version As DateTime = #6/30/2021#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        ' Every command below is built with this transaction, which SqlClient requires for
        ' commands on a connection that has a pending local transaction.
        trs = cnn.BeginTransaction()

        TIPOS_MEDIO_PAGO(trs)
        ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS(trs)
        ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS(trs)
        TABLA_CUITS(trs)
        TIPOS_CLAUSULA_CHEQUE(trs)
        ASIENTOS_TESORERIA_CHEQUES_PROPIOS(trs)
        ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS(trs)
        ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS(trs)

        ' Reached only after all eight table steps return, so the global version moves to 1190
        ' only if none of them threw.
        UPDATE_VERSION(trs, numero_version, fecha_version)
        INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS(ByVal trs As SqlTransaction)
        ' Example: a table stored at 1180 is created, recorded at 1188 and then raised to 1190 by
        ' the line after the If; a table already at 1188 or 1189 goes straight to 1190.
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS") < 1188 Then
            Fenix_Datos_GT.oASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.CREATE(trs)
            ' A freshly created table gets its version entry through INSERT, whereas tables that
            ' already existed are advanced with UPDATE.
            INSERT(trs, "ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS", 1188, fecha_version)
        End If
        UPDATE(trs, "ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS", numero_version, fecha_version)
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS") < 1188 Then
            Fenix_Datos_GT.oASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.CREATE(trs)
            INSERT(trs, "ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS", 1188, fecha_version)
        End If
        UPDATE(trs, "ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS", numero_version, fecha_version)
    End Sub

    Private Shared Sub TIPOS_MEDIO_PAGO(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_MEDIO_PAGO") < 1188 Then
            ' This table is initialised rather than created, so its version entry is advanced with
            ' UPDATE instead of INSERT.
            Fenix_Datos_GT.oTIPOS_MEDIO_PAGO.INICIALIZA(trs)
            UPDATE(trs, "TIPOS_MEDIO_PAGO", 1188, fecha_version)
        End If
        UPDATE(trs, "TIPOS_MEDIO_PAGO", numero_version, fecha_version)
    End Sub

    Private Shared Sub TABLA_CUITS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < 1188 Then
            ' Adds two nullable 12-character columns; existing rows keep NULL in both because no
            ' default or backfill follows.
            Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD CODIGO_ITEM_HOJA_VERDE " & "NVARCHAR(12)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE TABLA_CUITS ADD CODIGO_ITEM_CANCHADA " & "NVARCHAR(12)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            UPDATE(trs, "TABLA_CUITS", 1188, fecha_version)
        End If

        UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)
    End Sub

    Private Shared Sub TIPOS_CLAUSULA_CHEQUE(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_CLAUSULA_CHEQUE") < 1188 Then
            Fenix_Datos_GT.oTIPOS_CLAUSULA_CHEQUE.CREATE(trs)
            INSERT(trs, "TIPOS_CLAUSULA_CHEQUE", 11188, fecha_version)
        End If
        UPDATE(trs, "TIPOS_CLAUSULA_CHEQUE", numero_version, fecha_version)
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_PROPIOS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS") < 1188 Then
            ' The column is added in its own command so that it exists before the next UPDATE
            ' refers to it; existing rows start as NULL.
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS " & "ADD TIPO_CLAUSULA TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' Concatenation turns CByte(0) into the text 0, giving SET TIPO_CLAUSULA = 0, which
            ' replaces the NULLs left by the column addition.
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS " & "SET TIPO_CLAUSULA = " & CByte(0), trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS", 1188, fecha_version)
        End If
        UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS", numero_version, fecha_version)
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS") < 1188 Then
            ' Same TIPO_CLAUSULA addition and zero backfill as in
            ' ASIENTOS_TESORERIA_CHEQUES_PROPIOS, applied to this table.
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS " & "ADD TIPO_CLAUSULA TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS " & "SET TIPO_CLAUSULA = " & CByte(0), trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS", 1188, fecha_version)
        End If
        UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS", numero_version, fecha_version)
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS") < 1188 Then
            ' Third table to receive the TINYINT TIPO_CLAUSULA column, again filled with 0 so that
            ' no existing row keeps NULL.
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS " & "ADD TIPO_CLAUSULA TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS " & "SET TIPO_CLAUSULA = " & CByte(0), trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS", 1188, fecha_version)
        End If
        UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS", numero_version, fecha_version)
    End Sub

End Class
