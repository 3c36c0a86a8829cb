' Upgrades four item tables to version 1035. ENVIANDO_FE_ITEMS and BORRADOR_VENTAS_FACTURAS_ITEMS
' gain PRECIO_TABLA_ITEMS seeded from PRECIO, as version 1031 did for VENTAS_FACTURAS_ITEMS.
' VENTAS_FACTURAS_ITEMS and PUNTOS_VENTAS_TIQUES_ITEMS get TIPO_UNIDAD_MEDIDA set to 98 where it
' is empty. Each block is gated by SELECT_VERSION and closed by oGT_TABLAS.UPDATE, and the global
' version is written last.
Imports Fenix_Datos_GT

Module VERSION1035
    Public Sub ActualizaVersionBase1035(ByVal trs As SqlClient.SqlTransaction)
        Dim VERSION As Integer = 1035
        Dim FECHA_VERSION As DateTime = #6/25/2018#
        Dim DESCRIPCION__VERSION As String = "Campo número de unidad de negocion en recibos."

        If oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_FE_ITEMS") < VERSION Then
            'Agregado
            Using command As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_ITEMS ADD PRECIO_TABLA_ITEMS MONEY", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using

            'Agregado
            Using command As New SqlClient.SqlCommand("UPDATE ENVIANDO_FE_ITEMS SET PRECIO_TABLA_ITEMS = PRECIO", trs.Connection, trs)
                ' Copies each row's own PRECIO, so a NULL PRECIO gives a NULL table price.
                command.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ENVIANDO_FE_ITEMS", VERSION, FECHA_VERSION)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "BORRADOR_VENTAS_FACTURAS_ITEMS") < VERSION Then
            'Agregado
            Using command As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_ITEMS ADD PRECIO_TABLA_ITEMS MONEY", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using

            'Agregado
            Using command As New SqlClient.SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS_ITEMS SET PRECIO_TABLA_ITEMS = PRECIO", trs.Connection, trs)
                ' Same seeding as above, applied to the draft invoice lines.
                command.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "BORRADOR_VENTAS_FACTURAS_ITEMS", VERSION, FECHA_VERSION)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS_ITEMS") < VERSION Then
            'Agregado
            Using command As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET TIPO_UNIDAD_MEDIDA = 98 WHERE TIPO_UNIDAD_MEDIDA IS NULL", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS_ITEMS", VERSION, FECHA_VERSION)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "PUNTOS_VENTAS_TIQUES_ITEMS") < VERSION Then
            'Agregado
            Using command As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_TIQUES_ITEMS ADD TIPO_UNIDAD_MEDIDA SMALLINT", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using

            'Agregado
            Using command As New SqlClient.SqlCommand("UPDATE PUNTOS_VENTAS_TIQUES_ITEMS SET TIPO_UNIDAD_MEDIDA = 98 WHERE TIPO_UNIDAD_MEDIDA IS NULL", trs.Connection, trs)
                ' The column was added just above, so every row is NULL at this point and all rows
                ' receive 98.
                command.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "PUNTOS_VENTAS_TIQUES_ITEMS", VERSION, FECHA_VERSION)
        End If

        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION__VERSION)
    End Sub

End Module
