''' <summary>
''' Brings the database to version 1191 in one transaction: it creates the banks table, removes
''' TIPOS_BANCOS when present, and adds a delivery-type column plus four deposit-account columns to
''' four cheque entry tables. Every table step compares that table's stored version in oGT_TABLAS
''' with numero_version and, after altering, writes numero_version back so the step is not repeated
''' on a later run. The steps share the transaction held in trs, and the global version and history
''' record are written only after all of them, right before Commit makes everything durable
''' together.
''' </summary>
Public Class oVERSION1191

    ''' <summary>
    ''' Holds the transaction ACTUALIZAR opens; the private steps receive it as a parameter of the
    ''' same name, which shadows this field inside them.
    ''' </summary>
    Shared trs As SqlClient.SqlTransaction
    ''' <summary>
    ''' Serves twice: as the threshold each table's stored version is compared with, and as the
    ''' value written back for the tables and for the global version.
    ''' </summary>
    Shared numero_version As Integer = 1191
    Shared fecha_version As Date = New Date(2021, 6, 25, 0, 0, 0)
    Shared comentarios As String = ""

    ''' <summary>
    ''' The connection must already be open, since BeginTransaction is called on it directly, and it
    ''' may not have another transaction pending.
    ''' </summary>
    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)
        trs = cnn.BeginTransaction
        ' TABLA_BANCOS runs first, so the banks table exists and TIPOS_BANCOS is gone before the
        ' cheque tables receive their bank deposit columns.
        TABLA_BANCOS(trs)
        ASIENTOS_TESORERIA_CHEQUES_PROPIOS(trs)
        ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS(trs)
        ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS(trs)
        ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS(trs)
        ' These two calls come after every table step, so the global version only advances once
        ' all table changes above have run without an exception.
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
        ' Commit is the single point where the DDL and data changes become permanent; an exception
        ' in any earlier step leaves it unreached.
        trs.Commit()
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_PROPIOS(ByVal trs As SqlClient.SqlTransaction)
        ' A stored version below 1191, for example 1190, runs the block; once the UPDATE at the
        ' end records 1191, later calls skip it.
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS") < numero_version Then
            ' The ALTER runs as its own command so the following UPDATE is compiled after the
            ' column exists; putting both in one batch would fail to resolve TIPO_ENTREGA.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS ADD TIPO_ENTREGA TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' The enum member is concatenated into the SQL text, so its numeric value becomes a
            ' literal and every existing row is marked with that delivery type.
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS SET TIPO_ENTREGA = " & eTIPO_ENTREGA_CHEQUE.FISICO, trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' The four deposit columns are sized 10, 10, 50 and 22 characters; values written to
            ' them later must fit those lengths.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS ADD DEPOSITO_CODIGO_BANCO NVARCHAR(10)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS ADD DEPOSITO_CODIGO_SUCURSAL NVARCHAR(10)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS ADD DEPOSITO_NOMBRE_BANCO NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS ADD DEPOSITO_NUMERO_CUENTA NVARCHAR(22)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS SET TIPO_ENTREGA = " & eTIPO_ENTREGA_CHEQUE.FISICO, trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' Existing rows get an empty string instead of the NULL the ALTER leaves, so old
            ' cheques hold text in these columns like new ones.
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS SET DEPOSITO_CODIGO_BANCO = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS SET DEPOSITO_CODIGO_SUCURSAL = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS SET DEPOSITO_NOMBRE_BANCO = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS SET DEPOSITO_NUMERO_CUENTA = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Recording numero_version here is what makes the version check above fail on the next
            ' run.
            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS", numero_version, fecha_version)
        End If
    End Sub
    ''' <summary>
    ''' Applies the same column additions and defaults as the method above to this table under its
    ''' own version key, so each table is upgraded independently.
    ''' </summary>
    Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS") < numero_version Then
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS ADD TIPO_ENTREGA TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS SET TIPO_ENTREGA = " & eTIPO_ENTREGA_CHEQUE.FISICO, trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' Column names and sizes match the other cheque tables exactly.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS ADD DEPOSITO_CODIGO_BANCO NVARCHAR(10)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS ADD DEPOSITO_CODIGO_SUCURSAL NVARCHAR(10)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS ADD DEPOSITO_NOMBRE_BANCO NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS ADD DEPOSITO_NUMERO_CUENTA NVARCHAR(22)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS SET TIPO_ENTREGA = " & eTIPO_ENTREGA_CHEQUE.FISICO, trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS SET DEPOSITO_CODIGO_BANCO = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS SET DEPOSITO_CODIGO_SUCURSAL = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS SET DEPOSITO_NOMBRE_BANCO = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS SET DEPOSITO_NUMERO_CUENTA = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS", numero_version, fecha_version)
        End If
    End Sub
    ''' <summary>
    ''' Same sequence again under this table's own key, so a run where this table is already at 1191
    ''' still upgrades the others.
    ''' </summary>
    Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS") < numero_version Then
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS ADD TIPO_ENTREGA TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS SET TIPO_ENTREGA = " & eTIPO_ENTREGA_CHEQUE.FISICO, trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS ADD DEPOSITO_CODIGO_BANCO NVARCHAR(10)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS ADD DEPOSITO_CODIGO_SUCURSAL NVARCHAR(10)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS ADD DEPOSITO_NOMBRE_BANCO NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS ADD DEPOSITO_NUMERO_CUENTA NVARCHAR(22)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS SET TIPO_ENTREGA = " & eTIPO_ENTREGA_CHEQUE.FISICO, trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS SET DEPOSITO_CODIGO_BANCO = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS SET DEPOSITO_CODIGO_SUCURSAL = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS SET DEPOSITO_NOMBRE_BANCO = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS SET DEPOSITO_NUMERO_CUENTA = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS", numero_version, fecha_version)
        End If
    End Sub

    ''' <summary>
    ''' Differs from the three methods above in order: all five columns are added first and only
    ''' then filled, and TIPO_ENTREGA is set once.
    ''' </summary>
    Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS") < numero_version Then
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS ADD TIPO_ENTREGA TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS ADD DEPOSITO_CODIGO_BANCO NVARCHAR(10)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS ADD DEPOSITO_CODIGO_SUCURSAL NVARCHAR(10)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS ADD DEPOSITO_NOMBRE_BANCO NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS ADD DEPOSITO_NUMERO_CUENTA NVARCHAR(22)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Every row present in this table at upgrade time gets the FISICO delivery type.
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS SET TIPO_ENTREGA = " & eTIPO_ENTREGA_CHEQUE.FISICO, trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' Empty strings replace NULL in the four deposit columns for all rows present at
            ' upgrade time.
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS SET DEPOSITO_CODIGO_BANCO = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS SET DEPOSITO_CODIGO_SUCURSAL = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS SET DEPOSITO_NOMBRE_BANCO = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS SET DEPOSITO_NUMERO_CUENTA = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS", numero_version, fecha_version)
        End If
    End Sub
    ''' <summary>
    ''' Creates the banks table under the version gate, then drops TIPOS_BANCOS under a separate
    ''' existence check.
    ''' </summary>
    Private Shared Sub TABLA_BANCOS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_BANCOS") < numero_version Then
            ' The new table gets its tracking row through INSERT, while the altered cheque tables
            ' above go through UPDATE.
            oTABLA_BANCOS.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "TABLA_BANCOS", numero_version, fecha_version)
        End If
        ' This check sits outside the version gate, so the drop is attempted on any run where
        ' TIPOS_BANCOS still exists, even when TABLA_BANCOS is already at 1191.
        If oGT_TABLAS.EXISTE(trs, "TIPOS_BANCOS") Then
            ' The DROP runs inside trs, so it is undone along with everything else if the
            ' transaction never commits.
            Using cmd As New SqlClient.SqlCommand("DROP TABLE TIPOS_BANCOS", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        End If
    End Sub

End Class
