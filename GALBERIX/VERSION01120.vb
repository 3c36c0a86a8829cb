''' <summary>
''' Brings the database to version 1120 by running INICIALIZA for TIPOS_IMPUESTO and widening
''' PUNTOS_VENTAS_CIERRES_Z, then records the version and a history row. INICIALIZA works inside the
''' same transaction. PUNTOS_VENTAS_CIERRES_Z gains fourteen columns, two INT and twelve MONEY, with
''' one ALTER each. Both steps are skipped for a table whose stored version is already 1120 or more.
''' </summary>
Module VERSION01120

    Private numero_version As Integer = 1120
    Private fecha_version As Date = #9/28/2019#
    Private comentarios As String = ""

    '11092 version
    Public Sub ACTUALIZAR1120(ByVal trs As SqlClient.SqlTransaction)
        TIPOS_IMPUESTO(trs)
        PUNTOS_VENTAS_CIERRES_Z(trs)
        'Fin 11092 version

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    End Sub

    '11092 version
    Private Sub TIPOS_IMPUESTO(ByVal trs As SqlClient.SqlTransaction)
        ' INICIALIZA runs only while the stored version is below 1120, so whatever it writes is
        ' not repeated on later updates.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_IMPUESTO") < numero_version Then
            Fenix_Datos_GT.oTIPOS_IMPUESTO.INICIALIZA(trs)
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TIPOS_IMPUESTO", numero_version, fecha_version)
        End If
    End Sub
    'Fin 11092 version

    '11093 version
    Private Sub PUNTOS_VENTAS_CIERRES_Z(ByVal trs As SqlClient.SqlTransaction)
        ' Columns are added one statement at a time. If any ALTER throws, the remaining ones and
        ' the stamp at the end are skipped, so the table keeps its old stored version.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "PUNTOS_VENTAS_CIERRES_Z") < numero_version Then

            ' Existing rows get NULL in every new column, since none is NOT NULL or has a default;
            ' code reading older rows must allow for that.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ADD CANTIDAD_DF INT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ADD CANTIDAD_NC INT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' The DF and NC columns mirror each other. Each MONEY column added for DF has a
            ' matching NC one, for example IMPORTE_TOTAL_IVA_DF_S and IMPORTE_TOTAL_IVA_NC_S.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ADD IMPORTE_TOTAL_FACTURADO_DF_S MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ADD IMPORTE_TOTAL_IVA_DF_S MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ADD IMPORTE_TOTAL_IMPUESTOS_INTERNOS_DF_S MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ADD IMPORTE_TOTAL_PERCEPCIONES_DF_S MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ADD IMPORTE_TOTAL_FACTURADO_NC_S MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ADD IMPORTE_TOTAL_IVA_NC_S MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ADD IMPORTE_TOTAL_IMPUESTOS_INTERNOS_NC_S MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ADD IMPORTE_TOTAL_PERCEPCIONES_NC_S MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' The TRIBUTOS columns come both with and without the _S suffix, four columns in all.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ADD IMPORTE_TOTAL_TRIBUTOS_DF MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ADD IMPORTE_TOTAL_TRIBUTOS_NC MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ADD IMPORTE_TOTAL_TRIBUTOS_DF_S MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_CIERRES_Z ADD IMPORTE_TOTAL_TRIBUTOS_NC_S MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Reached only after all fourteen ALTERs succeed.
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "PUNTOS_VENTAS_CIERRES_Z", numero_version, fecha_version)
        End If
    End Sub
    'Fin 11093 version

End Module
