''' <summary>
''' Applies version 1134's schema and data changes inside a transaction that the caller opens and
''' owns, since ACTUALIZAR never commits. Each step compares the version recorded for its table in
''' the GT_TABLAS registry with 1134 and runs only when the recorded one is lower. It then stamps
''' the table with 1134 in the same transaction, so a rerun skips steps already applied. After the
''' three steps, the database-wide version and a history row are written with the running
''' application's product version.
''' </summary>
Public Class oVERSION1134

    Private Shared numero_version As Integer = 1134
    Private Shared fecha_version As Date = #4/8/2020#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal trs As SqlClient.SqlTransaction)

        ' Steps run in this order, and the version is recorded only after all of them, so a step
        ' that throws stops the database from being marked 1134.
        SEGURIDAD_MODULOS(trs)
        TABLA_ITEMS_VENTA(trs)
        BORRADOR_VENTAS_FACTURAS_ITEMS(trs)

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

    Private Shared Sub SEGURIDAD_MODULOS(trs As SqlClient.SqlTransaction)
        ' Example: a registry value of 1133 gives 1133 < 1134, so the entries are replaced; once
        ' the table is stamped 1134 the test is false and nothing is inserted twice.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS") < numero_version Then
            Fenix_Datos_GT.oSEGURIDAD_MODULOS.DELETE(trs, "GESTION", "MOVIMIENTOS", "PROVISION INTERNA")
            Fenix_Datos_GT.oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "MOVIMIENTOS", "PROVISIONES INTERNAS", True, True, True, True, True)
            Fenix_Datos_GT.oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "MOVIMIENTOS", "PROVISIONES RODADOS", True, True, True, True, True)
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub TABLA_ITEMS_VENTA(trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ITEMS_VENTA") < numero_version Then
            ' The column is added nullable; the following UPDATE, sent as a separate command so
            ' the column already exists when it is compiled, sets existing rows to 0 instead of
            ' NULL.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD PROVISION_GENERA_ASIENTO_COSTO BIT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET PROVISION_GENERA_ASIENTO_COSTO = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TABLA_ITEMS_VENTA", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub BORRADOR_VENTAS_FACTURAS_ITEMS(trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "BORRADOR_VENTAS_FACTURAS_ITEMS") < numero_version Then
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_ITEMS ADD NUMERO_LOTE NVARCHAR(12)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' Existing draft items get an empty lot number rather than NULL.
            Using cmd As New SqlClient.SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS_ITEMS SET NUMERO_LOTE = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "BORRADOR_VENTAS_FACTURAS_ITEMS", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub TIPOS_PROCEDENCIA_TIQUES_BASCULA(trs As SqlClient.SqlTransaction)

        If Fenix_Datos_GT.oGT_TABLAS.EXISTE(trs, "TIPOS_PROCEDENCIA_TIQUES_BASCULA") = False Then
            Fenix_Datos_GT.oTIPOS_PROCEDENCIA_TIQUES_BASCULA.CREATE(trs)
            Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "TIPOS_PROCEDENCIA_TIQUES_BASCULA", numero_version, fecha_version)
        End If

    End Sub

    Private Shared Sub TIQUES_BASCULA_INTERNOS(trs As SqlClient.SqlTransaction)

        If Fenix_Datos_GT.oGT_TABLAS.EXISTE(trs, "TIQUES_BASCULA_INTERNOS") = False Then
            Fenix_Datos_GT.oTIPOS_PROCEDENCIA_TIQUES_BASCULA.CREATE(trs)
            Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "TIQUES_BASCULA_INTERNOS", numero_version, fecha_version)
        End If


    End Sub
End Class
