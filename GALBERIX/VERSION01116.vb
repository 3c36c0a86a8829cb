''' <summary>
''' Reshapes three tables for database version 1116 within the caller's transaction. It drops a
''' column from VENTAS_FACTURAS_IMPUESTOS, adds three columns to BORRADOR_VENTAS_FACTURAS_IMPUESTOS
''' and adds one to TRANSACCIONES_TESORERIA. The database version and history are recorded last.
''' Each step runs only when its table's stored version is below numero_version and stamps the table
''' afterwards, so a repeat call skips it.
''' </summary>
Module VERSION01116

    Private numero_version As Integer = 1116
    Private fecha_version As Date = #8/15/2019#
    Private comentarios As String = ""

    '11069 version
    Public Sub ACTUALIZAR1116(ByVal trs As SqlClient.SqlTransaction)
        VENTAS_FACTURAS_IMPUESTOS(trs)
        BORRADOR_VENTAS_FACTURAS_IMPUESTOS(trs)
        TRANSACCIONES_TESORERIA(trs)
        'Fin 11069 version

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    End Sub

    '11069 version
    Private Sub TRANSACCIONES_TESORERIA(ByVal trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TRANSACCIONES_TESORERIA") < numero_version Then
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TRANSACCIONES_TESORERIA ADD NOMBRE_COMPROBANTE NVARCHAR(80)", trs.Connection, trs)
                ' ExecuteScalar returns Nothing for a statement without a result set; only the
                ' schema change matters here.
                cmd.ExecuteScalar()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TRANSACCIONES_TESORERIA", numero_version, fecha_version)

        End If
    End Sub

    '11069 version
    Private Sub VENTAS_FACTURAS_IMPUESTOS(ByVal trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS_IMPUESTOS") < numero_version Then
            ' Any data in CODIGO_MOTIVO is lost. The drop fails if the column is absent or still
            ' referenced, for example by a constraint or index, and the stamp below is then not
            ' reached.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_IMPUESTOS DROP COLUMN CODIGO_MOTIVO", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS_IMPUESTOS", numero_version, fecha_version)


        End If
    End Sub

    '11069 version
    Private Sub BORRADOR_VENTAS_FACTURAS_IMPUESTOS(ByVal trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "BORRADOR_VENTAS_FACTURAS_IMPUESTOS") < numero_version Then

            ' There are three separate ALTERs. If one throws, the later ones and the stamp are
            ' skipped, while columns already added remain pending in the transaction.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_IMPUESTOS ADD TIPO_DETERMINACION TINYINT", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_IMPUESTOS ADD PORCENTAJE_IVA REAL", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_IMPUESTOS ADD CODIGO_PERCEPCION_IIBB_MISIONES SMALLINT", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using


            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "BORRADOR_VENTAS_FACTURAS_IMPUESTOS", numero_version, fecha_version)

        End If

    End Sub

    'Fin 11069 version

End Module
