' Reworks the sales-order tables, creates a queue-state table, adds a security module entry and
' removes seven ENVIANDO_FE tables, then stamps version 1302. All of it runs in one transaction
' committed at the end. Most steps compare the table's registry version with 1302; the seven
' ENVIANDO_FE steps have no such guard and issue their DROP on every call. The order and item
' tables are dropped and rebuilt, so their existing rows are discarded. If any command throws,
' Commit is never reached.
Imports System.Data.SqlClient

Public Class oVERSION1302
    Private Shared trs As SqlClient.SqlTransaction

    Private Shared numero_version As Integer = 1302
    Private Shared fecha_version As DateTime = #10/26/2022#

    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction
        Call SEGURIDAD_MODULOS(trs)

        Call VENTAS_PEDIDOS(trs)
        Call VENTAS_PEDIDOS_IMPUESTOS(trs)
        Call VENTAS_PEDIDOS_ITEMS(trs)
        Call VENTAS_PEDIDOS_EVENTOS(trs)

        Call TIPOS_ESTADO_COLA(trs)

        ' Each DROP in this group expects its table to exist. If one is absent, the SqlException
        ' propagates and the Commit below is not reached.
        Call ENVIANDO_FE(trs)
        Call ENVIANDO_FE_COMPROBANTES_ASOCIADOS(trs)
        Call ENVIANDO_FE_FACTURAS(trs)
        Call ENVIANDO_FE_IMPUESTOS(trs)
        Call ENVIANDO_FE_ITEMS(trs)
        Call ENVIANDO_FE_PEDIDOS(trs)
        Call ENVIANDO_FE_REMITOS(trs)

        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, System.Windows.Forms.Application.ProductVersion, fecha_version, comentarios)
        trs.Commit()
    End Sub

    Private Shared Sub SEGURIDAD_MODULOS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "SEGURIDAD_MODULOS") < numero_version Then

            ' The existence check before INSERT keeps the module row from being added twice.
            If Not Fenix_Datos_GT.oSEGURIDAD_MODULOS.EXISTE("GESTION", "HERRAMIENTAS", "COLA DE FACTURAS") Then
                Call Fenix_Datos_GT.oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "HERRAMIENTAS", "COLA DE FACTURAS", True, True, True, True, False)
            End If

            ' The registry is stamped even when the module row already existed, so the step is not
            ' retried on later runs.
            Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "SEGURIDAD_MODULOS", numero_version, fecha_version)
        End If
    End Sub

    Private Shared Sub VENTAS_PEDIDOS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PEDIDOS") < numero_version Then
            ' The DROP is unconditional inside the guard, so the table must exist whenever its
            ' registry version is below 1302; all its rows are lost before CREATE rebuilds it.
            Using cmd As New SqlClient.SqlCommand("DROP TABLE VENTAS_PEDIDOS", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Call Fenix_Datos_GT.oVENTAS_PEDIDOS.CREATE(trs)
            ' The table is stamped with the source-code version constants rather than
            ' numero_version, and later guards compare against that value.
            Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "VENTAS_PEDIDOS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub VENTAS_PEDIDOS_IMPUESTOS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PEDIDOS_IMPUESTOS") < numero_version Then
            ' Unlike the neighbouring order steps, no DROP precedes CREATE, so the table is simply
            ' created when its registry version is below 1302.
            Call Fenix_Datos_GT.oVENTAS_PEDIDOS_IMPUESTOS.CREATE(trs)
            Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "VENTAS_PEDIDOS_IMPUESTOS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub VENTAS_PEDIDOS_ITEMS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PEDIDOS_ITEMS") < numero_version Then
            ' Same drop-and-rebuild as VENTAS_PEDIDOS, so existing order items are discarded.
            Using cmd As New SqlClient.SqlCommand("DROP TABLE VENTAS_PEDIDOS_ITEMS", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Call Fenix_Datos_GT.oVENTAS_PEDIDOS_ITEMS.CREATE(trs)
            Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "VENTAS_PEDIDOS_ITEMS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub VENTAS_PEDIDOS_EVENTOS(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PEDIDOS_EVENTOS") < numero_version Then
            ' Here the drop depends on the table physically existing, so the step works whether or
            ' not the events table was ever created.
            If Fenix_Datos_GT.oSQLServerManagement.EXISTE_TABLA(trs, "VENTAS_PEDIDOS_EVENTOS") Then
                Using cmd As New SqlClient.SqlCommand("DROP TABLE VENTAS_PEDIDOS_EVENTOS", trs.Connection, trs)
                    cmd.ExecuteNonQuery()
                End Using
            End If
            Call Fenix_Datos_GT.oVENTAS_PEDIDOS_EVENTOS.CREATE(trs)
            Call Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "VENTAS_PEDIDOS_EVENTOS", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub TIPOS_ESTADO_COLA(ByVal trs As SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_ESTADO_COLA") < numero_version Then
            ' This new table is registered with INSERT, while the order steps above record theirs
            ' with UPDATE.
            Call Fenix_Datos_GT.oTIPOS_ESTADO_COLA.CREATE(trs)
            Call Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "TIPOS_ESTADO_COLA", Fenix_Datos_GT.oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, Fenix_Datos_GT.oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)
        End If
    End Sub

    Private Shared Sub ENVIANDO_FE(ByVal trs As SqlTransaction)
        ' This DROP runs on every call of ACTUALIZAR, outside any version guard.
        Using cmd As New SqlClient.SqlCommand("DROP TABLE ENVIANDO_FE", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Removes the registry row, so the registry stops listing the dropped table.
        Call Fenix_Datos_GT.oGT_TABLAS.DELETE(trs, "ENVIANDO_FE")
    End Sub

    Private Shared Sub ENVIANDO_FE_COMPROBANTES_ASOCIADOS(ByVal trs As SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("DROP TABLE ENVIANDO_FE_COMPROBANTES_ASOCIADOS", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Call Fenix_Datos_GT.oGT_TABLAS.DELETE(trs, "ENVIANDO_FE_COMPROBANTES_ASOCIADOS")
    End Sub

    Private Shared Sub ENVIANDO_FE_FACTURAS(ByVal trs As SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("DROP TABLE ENVIANDO_FE_FACTURAS", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Call Fenix_Datos_GT.oGT_TABLAS.DELETE(trs, "ENVIANDO_FE_FACTURAS")
    End Sub

    Private Shared Sub ENVIANDO_FE_IMPUESTOS(ByVal trs As SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("DROP TABLE ENVIANDO_FE_IMPUESTOS", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Call Fenix_Datos_GT.oGT_TABLAS.DELETE(trs, "ENVIANDO_FE_IMPUESTOS")
    End Sub

    Private Shared Sub ENVIANDO_FE_ITEMS(ByVal trs As SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("DROP TABLE ENVIANDO_FE_ITEMS", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Call Fenix_Datos_GT.oGT_TABLAS.DELETE(trs, "ENVIANDO_FE_ITEMS")
    End Sub

    Private Shared Sub ENVIANDO_FE_PEDIDOS(ByVal trs As SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("DROP TABLE ENVIANDO_FE_PEDIDOS", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Call Fenix_Datos_GT.oGT_TABLAS.DELETE(trs, "ENVIANDO_FE_PEDIDOS")
    End Sub

    Private Shared Sub ENVIANDO_FE_REMITOS(ByVal trs As SqlTransaction)
        ' This is the last removal; after it, ACTUALIZAR stamps version 1302 and commits.
        Using cmd As New SqlClient.SqlCommand("DROP TABLE ENVIANDO_FE_REMITOS", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Call Fenix_Datos_GT.oGT_TABLAS.DELETE(trs, "ENVIANDO_FE_REMITOS")
    End Sub
End Class
