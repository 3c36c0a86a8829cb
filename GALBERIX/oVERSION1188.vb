' Brings the schema to version 1188 in one transaction. It sets DESCRIPCION to NVARCHAR(50), or
' NVARCHAR(255) for VENTAS_PRESUPUESTOS_ITEMS, in four tables, and creates
' ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS, ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS and
' TIPOS_CLAUSULA_CHEQUE. It also runs oTIPOS_MEDIO_PAGO.INICIALIZA, adds two item-code columns to
' TABLA_CUITS, and adds TIPO_CLAUSULA, set to 0, to three cheque tables. ACTUALIZAR calls the
' steps in a fixed order, each checking its own table's version against 1188, and then records the
' database version and history and commits.
Imports Fenix_Datos_GT

Public Class oVERSION1188

    ''' <summary>
    ''' ACTUALIZAR stores the open transaction here; the private steps receive it as a parameter of
    ''' the same name, which hides this field inside them.
    ''' </summary>
    Private Shared trs As SqlClient.SqlTransaction

    Private Shared numero_version As Integer = 1188
    Private Shared fecha_version As Date = #6/8/2021#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)

        ' Every step and both version calls share this transaction, so if any of them throws,
        ' Commit is never reached.
        trs = cnn.BeginTransaction

        TABLA_IMPUESTOS_VENTAS(trs)
        VENTAS_FACTURAS_IMPUESTOS(trs)
        VENTAS_PRESUPUESTOS_ITEMS(trs)

        ENVIANDO_FE_IMPUESTOS(trs)

        TIPOS_MEDIO_PAGO(trs)
        ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS(trs)
        ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS(trs)

        TABLA_CUITS(trs)
        ' TIPOS_CLAUSULA_CHEQUE is created before the three cheque tables gain their TIPO_CLAUSULA
        ' column.
        TIPOS_CLAUSULA_CHEQUE(trs)
        ASIENTOS_TESORERIA_CHEQUES_PROPIOS(trs)
        ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS(trs)
        ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS(trs)

        ' The database version and the history entry, including the running program's
        ' Application.ProductVersion, are written only after all twelve table steps.
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub


    ''' <summary>
    ''' A database that ran oVERSION1187 holds 1187 for this table, so 1187 &lt; 1188 and the column
    ''' goes from NVARCHAR(30) to NVARCHAR(50). At 1188 or above, the step does nothing.
    ''' </summary>
    Private Shared Sub TABLA_IMPUESTOS_VENTAS(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_IMPUESTOS_VENTAS") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_IMPUESTOS_VENTAS ALTER COLUMN DESCRIPCION NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_IMPUESTOS_VENTAS", numero_version, fecha_version)

        End If

    End Sub

    Private Shared Sub VENTAS_FACTURAS_IMPUESTOS(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS_IMPUESTOS") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_IMPUESTOS ALTER COLUMN DESCRIPCION NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS_IMPUESTOS", numero_version, fecha_version)

        End If

    End Sub

    ''' <summary>
    ''' Unlike the three DESCRIPCION changes around it, this one sets the column to 255 characters.
    ''' </summary>
    Private Shared Sub VENTAS_PRESUPUESTOS_ITEMS(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PRESUPUESTOS_ITEMS") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS_ITEMS ALTER COLUMN DESCRIPCION NVARCHAR(255)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_PRESUPUESTOS_ITEMS", numero_version, fecha_version)

        End If

    End Sub


    Private Shared Sub ENVIANDO_FE_IMPUESTOS(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_FE_IMPUESTOS") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_IMPUESTOS ALTER COLUMN DESCRIPCION NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ENVIANDO_FE_IMPUESTOS", numero_version, fecha_version)

        End If

    End Sub

    ''' <summary>
    ''' New tables take a CREATE call plus oGT_TABLAS.INSERT for their version entry, whereas
    ''' altered tables use oGT_TABLAS.UPDATE.
    ''' </summary>
    Private Shared Sub ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS") < numero_version Then
            oASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS") < numero_version Then
            oASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS", numero_version, fecha_version)
        End If
    End Sub

    ''' <summary>
    ''' This runs oTIPOS_MEDIO_PAGO.INICIALIZA against an existing table, so its version entry is
    ''' updated, not inserted.
    ''' </summary>
    Private Shared Sub TIPOS_MEDIO_PAGO(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_MEDIO_PAGO") < numero_version Then
            oTIPOS_MEDIO_PAGO.INICIALIZA(trs)
            oGT_TABLAS.UPDATE(trs, "TIPOS_MEDIO_PAGO", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub TABLA_CUITS(ByVal trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then

            ' Existing TABLA_CUITS rows get NULL in both new columns, since this step fills in no
            ' values.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD CODIGO_ITEM_HOJA_VERDE NVARCHAR(12)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD CODIGO_ITEM_CANCHADA NVARCHAR(12)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)

        End If
    End Sub

    Private Shared Sub TIPOS_CLAUSULA_CHEQUE(ByVal trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_CLAUSULA_CHEQUE") < numero_version Then
            Fenix_Datos_GT.oTIPOS_CLAUSULA_CHEQUE.CREATE(trs)
            Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "TIPOS_CLAUSULA_CHEQUE", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_PROPIOS(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS") < numero_version Then

            ' SQL Server fills the new column with NULL for existing rows. The UPDATE that follows
            ' therefore sets every row to 0, and it is issued as a separate command so the column
            ' exists when it compiles.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS ADD TIPO_CLAUSULA TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' The string concatenation turns CByte(0) into "0", giving the statement UPDATE
            ' ASIENTOS_TESORERIA_CHEQUES_PROPIOS SET TIPO_CLAUSULA = 0.
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS SET TIPO_CLAUSULA = " & CByte(0), trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS", numero_version, fecha_version)

        End If

    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS") < numero_version Then

            ' This follows the same two-command pattern as the cheques table: add TIPO_CLAUSULA,
            ' set it to 0 in all rows, then record 1188.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS ADD TIPO_CLAUSULA TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS SET TIPO_CLAUSULA = " & CByte(0), trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS", numero_version, fecha_version)

        End If

    End Sub

    Private Shared Sub ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS") < numero_version Then

            ' This is the third table with the same TIPO_CLAUSULA change. Each of the three is
            ' gated by its own version, so a table already at 1188 is skipped while the others
            ' still run.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS ADD TIPO_CLAUSULA TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS SET TIPO_CLAUSULA = " & CByte(0), trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS", numero_version, fecha_version)

        End If

    End Sub


End Class
