' Upgrades VENTAS_FACTURAS_ITEMS to version 1031 by adding PRECIO_TABLA_ITEMS and seeding it from
' each line's own PRECIO. It then records the version for the table and globally.
Imports Fenix_Datos_GT

Module VERSION1031
    Public Sub ActualizaVersionBase1031(ByVal trs As SqlClient.SqlTransaction)
        Dim VERSION As Integer = 1031
        Dim FECHA_VERSION As DateTime = #6/9/2018#
        Dim DESCRIPCION__VERSION As String = "Campo número de unidad de negocion en recibos."

        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS_ITEMS") < VERSION Then
            'Agregado
            Using command As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD PRECIO_TABLA_ITEMS MONEY", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using

            'Agregado
            Using command As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET PRECIO_TABLA_ITEMS = PRECIO", trs.Connection, trs)
                ' Every existing line gets its current price as the table price. For example, a
                ' line with PRECIO 150 gets 150, and a NULL PRECIO stays NULL.
                command.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS_ITEMS", VERSION, FECHA_VERSION)
        End If

        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION__VERSION)
    End Sub

End Module
