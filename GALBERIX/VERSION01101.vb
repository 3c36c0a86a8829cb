''' <summary>
''' Brings the database to version 1101 inside the caller's transaction trs. It adds a USUARIO
''' column to ASIENTOS_TESORERIA_VALES_COMPRA, then writes 1101 to the version table and appends a
''' history row.
''' </summary>
Module VERSION01101

    Dim numero_version As Int32 = 1101
    Dim fecha_version As Date = #06/02/2019#
    Dim comentarios As String = "Nueva tabla de motivos para la percepción RG 44/2018."

    Public Sub ACTUALIZAR1101(ByVal trs As SqlClient.SqlTransaction)

        '/// ACTUALIZO ASIENTOS_TESORERIA_VALES_COMPRA 
        ASIENTOS_TESORERIA_VALES_COMPRA(trs)

        '/// ACTUALIZAR TABLA VERSION 
        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    End Sub

    Private Sub ASIENTOS_TESORERIA_VALES_COMPRA(ByVal trs As SqlClient.SqlTransaction)
        Dim NRegistros As Int32 = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_VALES_COMPRA")
        ' A table already at 1101 or higher skips the ALTER, which SQL Server would reject for a
        ' column that already exists; the version and history calls in ACTUALIZAR1101 still run
        ' either way.
        If NRegistros < numero_version Then
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_VALES_COMPRA ADD USUARIO NVARCHAR(30)", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_VALES_COMPRA", numero_version, fecha_version)

        End If
    End Sub

End Module
