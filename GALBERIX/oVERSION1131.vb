' Moves the database to version 1131 inside the caller's transaction. It replaces the
' production-report permission entries, adds a flag to sales items, drops two tables and creates
' three new ones. Apart from PRODUCCION_INFORMADA, each step is gated by its table's registry
' version. ACTUALIZAR runs them in order and writes the global version and history row last.
Imports Fenix_Datos_GT

Public Class oVERSION1131

    Private Shared numero_version As Integer = 1131
    Private Shared fecha_version As Date = #3/13/2020#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal trs As SqlClient.SqlTransaction)

        SEGURIDAD_MODULOS(trs)
        TABLA_ITEMS_VENTA(trs)
        PRODUCCION_INFORMADA(trs)
        PRODUCCION_INFORMES_PRODUCCION(trs)
        TIPOS_MOVIMIENTO_STOCK(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

    Private Shared Sub SEGURIDAD_MODULOS(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, oSEGURIDAD_MODULOS.TABLE_NAME) < numero_version Then
            ' Removes the old "PRODUCCION INFORMADA" entry before inserting the two replacement
            ' entries, each with all five flags True.
            oSEGURIDAD_MODULOS.DELETE(trs, "GESTION", "MOVIMIENTOS", "PRODUCCION INFORMADA")
            oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "MOVIMIENTOS", "INFORME DE PRODUCCION", True, True, True, True, True)
            oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "MOVIMIENTOS", "INFORME DE DESPERDICIOS", True, True, True, True, True)
            oGT_TABLAS.UPDATE(trs, oSEGURIDAD_MODULOS.TABLE_NAME, numero_version, fecha_version)
        End If

    End Sub

    Private Shared Sub TABLA_ITEMS_VENTA(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, oTABLA_ITEMS_VENTA.TABLE_NAME) < numero_version Then

            ' ITEM_PRODUCCION is added and then zeroed in a separate command, because SQL Server
            ' would reject a batch that references the column before it exists. Without the
            ' UPDATE, existing items would keep NULL.
            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD ITEM_PRODUCCION BIT", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET ITEM_PRODUCCION = 0", trs.Connection, trs)
                COMANDO_MODIFICAR.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, oTABLA_ITEMS_VENTA.TABLE_NAME, numero_version, fecha_version)

        End If

    End Sub

    Private Shared Sub PRODUCCION_INFORMES_PRODUCCION(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, oPRODUCCION_INFORMES_PRODUCCION.TABLE_NAME) < numero_version Then

            ' A single check on the header table's version covers all three tables, and all three
            ' are created and registered together.
            oPRODUCCION_INFORMES_PRODUCCION.CREATE(trs)
            oPRODUCCION_INFORMES_PRODUCCION_ITEMS.CREATE(trs)
            oPRODUCCION_INFORMES_PRODUCCION_MATERIA_PRIMA.CREATE(trs)

            oGT_TABLAS.INSERT(trs, oPRODUCCION_INFORMES_PRODUCCION.TABLE_NAME, numero_version, fecha_version)
            oGT_TABLAS.INSERT(trs, oPRODUCCION_INFORMES_PRODUCCION_ITEMS.TABLE_NAME, numero_version, fecha_version)
            oGT_TABLAS.INSERT(trs, oPRODUCCION_INFORMES_PRODUCCION_MATERIA_PRIMA.TABLE_NAME, numero_version, fecha_version)


        End If

    End Sub

    ''' <summary>
    ''' Has no version guard. Both tables must exist when this runs, since DROP TABLE fails on a
    ''' missing table and aborts the transaction. The tables are dropped, then the registry row is
    ''' removed.
    ''' </summary>
    Private Shared Sub PRODUCCION_INFORMADA(ByVal trs As SqlClient.SqlTransaction)

        Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("DROP TABLE PRODUCCION_INFORMADA", trs.Connection, trs)
            COMANDO_MODIFICAR.ExecuteNonQuery()
        End Using

        Using COMANDO_MODIFICAR As New SqlClient.SqlCommand("DROP TABLE PRODUCCION_INFORMADA_ORDENES_PRODUCCION", trs.Connection, trs)
            COMANDO_MODIFICAR.ExecuteNonQuery()
        End Using

        oGT_TABLAS.DELETE(trs, "PRODUCCION_INFORMADA")

    End Sub

    Private Shared Sub TIPOS_MOVIMIENTO_STOCK(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, oTIPOS_MOVIMIENTO_STOCK.TABLE_NAME) < numero_version Then
            ' Gated on the registry version like the other steps; INICIALIZA runs before the
            ' registry is touched.
            oTIPOS_MOVIMIENTO_STOCK.INICIALIZA(trs)
            oGT_TABLAS.DELETE(trs, oTIPOS_MOVIMIENTO_STOCK.TABLE_NAME)
        End If

    End Sub

End Class
