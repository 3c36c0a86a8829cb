' Schema upgrade step 1322 rebuilds four order-related tables in one transaction by dropping each
' and recreating it through its data-layer CREATE routine. It then records the database version
' and a history entry, and commits. Each table is handled only when its recorded version in the
' table registry is below 1322. Rebuilt tables are registered with the source-code version
' constants rather than with 1322, so the registry matches the schema the CREATE routines produce.
Imports Fenix_Datos_GT.oVERSION
Imports System.Data.SqlClient

Public Class oVERSION1322
    Private Shared trs As SqlTransaction
    Shared numero_version As Integer = 1322
    Shared fecha_version As Date = New Date(2022, 11, 18)
    Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)
        ' The transaction is kept in the shared field and passed to every step, so all drops,
        ' creates and registry writes commit together at the end.
        trs = cnn.BeginTransaction

        Call DM_REPARTOS_PEDIDOS(trs)
        Call VENTAS_FACTURAS_PEDIDOS(trs)
        Call BORRADOR_VENTAS_FACTURAS_PEDIDOS(trs)
        Call COLA_VENTAS_FACTURAS_PEDIDOS(trs)

        UPDATE_VERSION(trs, numero_version, fecha_version)
        INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
        trs.Commit()
    End Sub

    Private Shared Sub DM_REPARTOS_PEDIDOS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "DM_REPARTOS_PEDIDOS") < numero_version Then
            ' The drop runs only when the table exists, so a database without it still gets the
            ' table created.
            If Fenix_Datos_GT.oSQLServerManagement.EXISTE_TABLA(trs, "DM_REPARTOS_PEDIDOS") Then
                Using cmd As New SqlCommand("DROP TABLE DM_REPARTOS_PEDIDOS", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If
            Fenix_Datos_GT.oDM_REPARTOS_PEDIDOS.CREATE(trs)
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "DM_REPARTOS_PEDIDOS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub VENTAS_FACTURAS_PEDIDOS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS_PEDIDOS") < numero_version Then
            ' Unlike the previous step, this drop has no existence check, so the table must
            ' already exist whenever the version gate passes.
            Using cmd As New SqlCommand("DROP TABLE VENTAS_FACTURAS_PEDIDOS", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Fenix_Datos_GT.oVENTAS_FACTURAS_PEDIDOS.CREATE(trs)
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS_PEDIDOS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub BORRADOR_VENTAS_FACTURAS_PEDIDOS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "BORRADOR_VENTAS_FACTURAS_PEDIDOS") < numero_version Then
            If Fenix_Datos_GT.oSQLServerManagement.EXISTE_TABLA(trs, "BORRADOR_VENTAS_FACTURAS_PEDIDOS") Then
                Using cmd As New SqlCommand("DROP TABLE BORRADOR_VENTAS_FACTURAS_PEDIDOS", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
                ' The registry entry is deleted together with the table, so the INSERT below adds
                ' the one entry for the recreated table on both paths.
                Fenix_Datos_GT.oGT_TABLAS.DELETE(trs, "BORRADOR_VENTAS_FACTURAS_PEDIDOS")
            End If

            Fenix_Datos_GT.oBORRADOR_VENTAS_FACTURAS_PEDIDOS.CREATE(trs)
            Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "BORRADOR_VENTAS_FACTURAS_PEDIDOS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub COLA_VENTAS_FACTURAS_PEDIDOS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COLA_VENTAS_FACTURAS_PEDIDOS") < numero_version Then
            Using cmd As New SqlCommand("DROP TABLE COLA_VENTAS_FACTURAS_PEDIDOS", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS_PEDIDOS.CREATE(trs)
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "COLA_VENTAS_FACTURAS_PEDIDOS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

End Class
