''' <summary>
''' Upgrades the database to version 1194 inside one transaction on the given connection, running
''' three table steps in order before writing the global version and a history row and committing.
''' Each step is gated on oGT_TABLAS.SELECT_VERSION returning a number below 1194 for its table. The
''' first step creates TABLA_MEDIOS_PAGO_CHEQUES_PROPIOS and seeds it from TABLA_MEDIOS_PAGO. The
''' other two add bank columns to the treasury cheque tables and set them to empty strings on
''' existing rows. Any exception leaves Commit unreached.
''' </summary>
Public Class oVERSION1194
    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1194
    Private Shared fecha_version As DateTime = New DateTime(2021, 7, 22)
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)
        trs = cnn.BeginTransaction

        TABLA_MEDIOS_PAGO_CHEQUES_PROPIOS(trs)
        ASIENTOS_TESORERIA_CHEQUES_TERCEROS(trs)
        ASIENTOS_TESORERIA_CHEQUES_PROPIOS(trs)

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
        trs.Commit()
    End Sub

    Private Shared Sub TABLA_MEDIOS_PAGO_CHEQUES_PROPIOS(ByVal trs As SqlClient.SqlTransaction)
        Dim cTabla As String = "TABLA_MEDIOS_PAGO_CHEQUES_PROPIOS"
        Dim version As Integer
        version = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, cTabla)
        If version < numero_version Then
            ' This is called first because the INSERT below writes into this table; it receives
            ' trs, the same transaction the copy runs in.
            Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS.CREATE(trs)

            ' Copies REGISTRO_CUIT and CODIGO from each TABLA_MEDIOS_PAGO row whose
            ' TIPO_MEDIO_PAGO is 5, making one new row per match with bank, branch and account set
            ' to empty strings. If no row matches, the new table stays empty.
            Dim query = "INSERT INTO 
            TABLA_MEDIOS_PAGO_CHEQUES_PROPIOS 
            (
            REGISTRO_CUIT, 
            CODIGO, 
            CODIGO_BANCO, 
            CODIGO_SUCURSAL, 
            NUMERO_CUENTA
            ) 
            SELECT 
            REGISTRO_CUIT, 
            CODIGO, 
            '',
            '',
            '' 
            FROM TABLA_MEDIOS_PAGO 
            WHERE 
            TIPO_MEDIO_PAGO = 5"

            Using cmd As New SqlClient.SqlCommand(query, trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Unlike the other steps, which call UPDATE with this class's numero_version and
            ' fecha_version, this one calls oGT_TABLAS.INSERT with oVERSION's
            ' CONST_VERSION_NUMERO_CODIGO_FUENTE and CONST_VERSION_FECHA_CODIGO_FUENTE.
            Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, cTabla, Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_TERCEROS(ByVal trs As SqlClient.SqlTransaction)
        Dim cTabla As String = "ASIENTOS_TESORERIA_CHEQUES_TERCEROS"
        Dim version As Integer
        version = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, cTabla)
        If version < numero_version Then
            ' The UPDATE that follows replaces the NULL that existing rows receive in this new
            ' column with an empty string.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS ADD CODIGO_BANCO NVARCHAR(10)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_TERCEROS SET CODIGO_BANCO = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, cTabla, numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_PROPIOS(ByVal trs As SqlClient.SqlTransaction)
        Dim cTabla As String = "ASIENTOS_TESORERIA_CHEQUES_PROPIOS"
        Dim version As Integer
        version = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, cTabla)
        If version < numero_version Then
            ' Three columns are added, each followed at once by an UPDATE that sets it to an empty
            ' string on all existing rows, so no existing row keeps a NULL in them. NUMERO_CUENTA
            ' is wider, at NVARCHAR(22).
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS ADD CODIGO_BANCO NVARCHAR(10)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS SET CODIGO_BANCO = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS ADD CODIGO_SUCURSAL NVARCHAR(10)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS SET CODIGO_SUCURSAL = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS ADD NUMERO_CUENTA NVARCHAR(22)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS SET NUMERO_CUENTA = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, cTabla, numero_version, fecha_version)
        End If
    End Sub

End Class
