' Creates the TIPOS_COBRANZA_FACTURA_CREDITO table and widens TABLA_MEDIOS_PAGO.DESCRIPCION to
' NVARCHAR(80). It adds a TIPO_COBRANZA_FACTURA_CREDITO TINYINT column to VENTAS_FACTURAS and
' ENVIANDO_FE and drops ENVIANDO_FE.NUMERO_CBU, all in one transaction. Each step runs only while
' its table's recorded version is below 1185. The database version and history entry are written
' last, just before the commit.
Imports Fenix_Datos_GT

Public Class oVERSION1185

    Private Shared trs As SqlClient.SqlTransaction

    Private Shared numero_version As Integer = 1185
    Private Shared fecha_version As Date = #4/20/2021#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction

        TABLA_MEDIOS_PAGO(trs)
        ' The new table is created before the TINYINT columns that carry its name are added to
        ' VENTAS_FACTURAS and ENVIANDO_FE.
        TIPOS_COBRANZA_FACTURA_CREDITO(trs)

        VENTAS_FACTURAS(trs)
        ENVIANDO_FE(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    ''' <summary>
    ''' For a table created here, the version entry goes through oGT_TABLAS.INSERT rather than the
    ''' UPDATE that the altered tables use.
    ''' </summary>
    Private Shared Sub TIPOS_COBRANZA_FACTURA_CREDITO(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_COBRANZA_FACTURA_CREDITO") < numero_version Then
            oTIPOS_COBRANZA_FACTURA_CREDITO.CREATE(trs)
            oGT_TABLAS.INSERT(trs, "TIPOS_COBRANZA_FACTURA_CREDITO", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub VENTAS_FACTURAS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD TIPO_COBRANZA_FACTURA_CREDITO TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS", numero_version, fecha_version)

        End If
    End Sub


    Private Shared Sub ENVIANDO_FE(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_FE") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE ADD TIPO_COBRANZA_FACTURA_CREDITO TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' This runs as its own command after the ADD. Dropping NUMERO_CBU discards its value
            ' in every existing row, and a failure here throws before Commit, so neither change in
            ' this step is committed.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE DROP COLUMN NUMERO_CBU", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ENVIANDO_FE", numero_version, fecha_version)

        End If
    End Sub

    Private Shared Sub TABLA_MEDIOS_PAGO(ByVal trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_MEDIOS_PAGO") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_MEDIOS_PAGO ALTER COLUMN DESCRIPCION NVARCHAR(80)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_MEDIOS_PAGO", numero_version, fecha_version)

        End If
    End Sub

End Class
