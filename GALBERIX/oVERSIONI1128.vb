''' <summary>
''' Moves the database to version 1128 inside the caller's transaction. It adds one permission entry
''' and reshapes the IIBB retention tables, for both the posted and the pending copies. Each step
''' runs only while its registry version is below 1128 and writes 1128 there when done.
''' ACTUALIZAR1128 stamps the global version and history only after all three steps return.
''' </summary>
Public Module oVERSIONI1128

    Private numero_version As Integer = 1128
    Private fecha_version As Date = #3/1/2020#
    Private comentarios As String = ""

    ''' <summary>
    ''' The steps run in a fixed order within one transaction. An exception in any of them skips
    ''' both version calls below.
    ''' </summary>
    Public Sub ACTUALIZAR1128(ByVal trs As SqlClient.SqlTransaction)

        SEGURIDAD_MODULOS(trs)

        ASIENTOS_TESORERIA_RETENCION_IIBB(trs)
        ENVIANDO_ASIENTOS_TESORERIA_RETENCION_IIBB(trs)

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

    Private Sub SEGURIDAD_MODULOS(ByVal trs As SqlClient.SqlTransaction)

        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, Fenix_Datos_GT.oSEGURIDAD_MODULOS.TABLE_NAME) < numero_version Then
            ' Adds the "INGRESOS BRUTOS CONVENIO MULTILATERAL" entry under GESTION/LISTADOS with
            ' the flag pattern True, False, False, False, True.
            Fenix_Datos_GT.oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "LISTADOS", "INGRESOS BRUTOS CONVENIO MULTILATERAL", True, False, False, False, True)
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, Fenix_Datos_GT.oSEGURIDAD_MODULOS.TABLE_NAME, numero_version, fecha_version)
        End If

    End Sub

    Private Sub ASIENTOS_TESORERIA_RETENCION_IIBB(ByVal trs As SqlClient.SqlTransaction)

        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, Fenix_Datos_GT.oASIENTOS_TESORERIA_RETENCION_IIBB.TABLE_NAME) < numero_version Then

            ' Converting FECHA to DATETIME fails the whole transaction if any stored value cannot
            ' be converted.
            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_IIBB ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            ' SQL Server rejects this ALTER if any stored NUMERO_SUCURSAL is longer than five
            ' characters.
            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_IIBB ALTER COLUMN NUMERO_SUCURSAL NVARCHAR(5)", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            ' The column is added in its own command so that the following UPDATE, compiled
            ' separately, can reference it.
            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_IIBB ADD RENGLON_IMPUTACION SMALLINT", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            'Conocemos el renglón de imputación de la retención.
            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_IIBB SET RENGLON_IMPUTACION = (SELECT MIN(RENGLON) FROM ASIENTOS_TESORERIA_IMPUTACIONES WHERE REGISTRO_CUIT = ASIENTOS_TESORERIA_RETENCION_IIBB.REGISTRO_CUIT AND REGISTRO = ASIENTOS_TESORERIA_RETENCION_IIBB.REGISTRO AND TIPO_MEDIO_PAGO = 8)", trs.Connection, trs)
                ' Rows with no matching imputation get NULL. More than one match for the same
                ' REGISTRO_CUIT and REGISTRO takes the lowest RENGLON.
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            ' Written after the backfill, so a rerun does not repeat these ALTERs.
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, Fenix_Datos_GT.oASIENTOS_TESORERIA_RETENCION_IIBB.TABLE_NAME, numero_version, fecha_version)

        End If

    End Sub

    Private Sub ENVIANDO_ASIENTOS_TESORERIA_RETENCION_IIBB(ByVal trs As SqlClient.SqlTransaction)

        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, Fenix_Datos_GT.oENVIANDO_ASIENTOS_TESORERIA_RETENCION_IIBB.TABLE_NAME) < numero_version Then

            ' Receives the same NUMERO_SUCURSAL width and RENGLON_IMPUTACION column as the posted
            ' table, but its FECHA is left alone and its rows are not backfilled, so
            ' RENGLON_IMPUTACION stays NULL.
            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_ASIENTOS_TESORERIA_RETENCION_IIBB ALTER COLUMN NUMERO_SUCURSAL NVARCHAR(5)", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_ASIENTOS_TESORERIA_RETENCION_IIBB ADD RENGLON_IMPUTACION SMALLINT", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, Fenix_Datos_GT.oENVIANDO_ASIENTOS_TESORERIA_RETENCION_IIBB.TABLE_NAME, numero_version, fecha_version)

        End If

    End Sub

End Module
