''' <summary>
''' Moves the database to version 1176 in a transaction it opens and commits on the given
''' connection, changing the currency type column to TINYINT in six tables one after another. None
''' of the steps consults the table registry, so each ALTER runs whenever ACTUALIZAR is called. Only
''' the global version and the history row record that 1176 was applied.
''' </summary>
Public Class oVERSION1176

    ''' <summary>
    ''' Assigned in ACTUALIZAR; each step takes the transaction as a same-named parameter that hides
    ''' this field.
    ''' </summary>
    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1176
    Private Shared fecha_version As Date = #1/9/2021#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction

        ' An ALTER that throws skips the remaining steps and the Commit below.
        ASIENTOS_TESORERIA(trs)
        ASIENTOS_TESORERIA_IMPUTACIONES(trs)
        TABLA_CUENTAS_TESORERIA(trs)
        TABLA_MEDIOS_PAGO(trs)
        RECIBOS_FACTURAS(trs)
        VENTAS_FACTURAS(trs)

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        ' Commits the six column changes together with the version and history rows.
        trs.Commit()

    End Sub

    Private Shared Sub ASIENTOS_TESORERIA(trs As SqlClient.SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA ALTER COLUMN TIPO_MONEDA TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub
    Private Shared Sub ASIENTOS_TESORERIA_IMPUTACIONES(trs As SqlClient.SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_IMPUTACIONES ALTER COLUMN TIPO_MONEDA TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub
    Private Shared Sub TABLA_CUENTAS_TESORERIA(trs As SqlClient.SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUENTAS_TESORERIA ALTER COLUMN TIPO_MONEDA TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub
    Private Shared Sub TABLA_MEDIOS_PAGO(trs As SqlClient.SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_MEDIOS_PAGO ALTER COLUMN TIPO_MONEDA TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub
    Private Shared Sub RECIBOS_FACTURAS(trs As SqlClient.SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE RECIBOS_FACTURAS ALTER COLUMN TIPO_MONEDA TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub
    Private Shared Sub VENTAS_FACTURAS(trs As SqlClient.SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ALTER COLUMN TIPO_MONEDA TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class
