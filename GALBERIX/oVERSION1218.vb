' Version 1218 runs three gated steps in a fixed order inside one transaction: SQL Server
' connection fields for each local, reloading of barcode types, and two new fields on invoice
' drafts. Each step checks and stamps its own table, so a step already at 1218 is skipped. The
' global stamp and the commit come only after all three succeed.
Imports Fenix_Datos_GT

Public Class oVERSION1218
    ' ************************************************************
    ' Actualización de códigos de barra con prefijos alfanuméricos y prefijos por defecto para códigos de barra longitud variable
    ' ************************************************************

    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1218
    Private Shared fecha_version As Date = #1/11/2022#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction()

        TABLA_LOCALES(trs)
        TIPOS_CODIGO_BARRA(trs)
        BORRADOR_VENTAS_FACTURAS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    ''' <summary>
    ''' Public, unlike the other steps, so it can be called from outside the class. It is still
    ''' gated by the TIPOS_CODIGO_BARRA stamp and uses whatever transaction it receives.
    ''' </summary>
    Public Shared Sub TIPOS_CODIGO_BARRA(trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_CODIGO_BARRA") < numero_version Then
            oTIPOS_CODIGO_BARRA.INICIALIZA(trs)
            oGT_TABLAS.UPDATE(trs, "TIPOS_CODIGO_BARRA", numero_version, fecha_version)
        End If

    End Sub

    Private Shared Sub BORRADOR_VENTAS_FACTURAS(trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "BORRADOR_VENTAS_FACTURAS") < numero_version Then
            ' Both columns are nullable TINYINT, so existing drafts hold NULL for emission form
            ' and billing regime.
            Using cmd = New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS ADD TIPO_FORMA_EMISION TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd = New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS ADD TIPO_REGIMEN_FACTURACION TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "BORRADOR_VENTAS_FACTURAS", numero_version, fecha_version)
        End If

    End Sub

    Private Shared Sub TABLA_LOCALES(trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_LOCALES") < numero_version Then
            ' Server, instance, database name, login and password for each local are stored as
            ' unbounded text columns, one ALTER per column. All six ALTERs must succeed before the
            ' table is stamped.
            Using cmd = New SqlClient.SqlCommand("ALTER TABLE TABLA_LOCALES ADD SERVIDOR_SQLSERVER NVARCHAR(MAX)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd = New SqlClient.SqlCommand("ALTER TABLE TABLA_LOCALES ADD INSTANCIA_SQLSERVER NVARCHAR(MAX)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd = New SqlClient.SqlCommand("ALTER TABLE TABLA_LOCALES ADD NOMBRE_BASE_DATOS_SQLSERVER NVARCHAR(MAX)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd = New SqlClient.SqlCommand("ALTER TABLE TABLA_LOCALES ADD LOGIN_NAME_SQLSERVER NVARCHAR(MAX)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd = New SqlClient.SqlCommand("ALTER TABLE TABLA_LOCALES ADD PASSWORD_SQLSERVER NVARCHAR(MAX)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Existing locals get NULL here until something writes an update date.
            Using cmd = New SqlClient.SqlCommand("ALTER TABLE TABLA_LOCALES ADD FECHA_ACTUALIZACION_TABLAS DATETIME", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_LOCALES", numero_version, fecha_version)
        End If

    End Sub

End Class
