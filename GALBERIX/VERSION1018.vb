''' <summary>
''' Version 1018 step: creates TABLA_ITEMS_VENTA_BULTOS, adds CODIGO_LISTA_PRECIOS to
''' PUNTOS_VENTAS_TIQUES_ITEMS and a BULTO bit to TABLA_ITEMS_VENTA and seven item tables, and sets
''' every new BULTO to 0. It also adds TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA to TABLA_CUITS and
''' CODIGO_BARRAS to COMPRAS_RECEPCION_ITEMS. Some ALTER/UPDATE pairs sit in empty Try blocks and
''' tolerate failure. Any other failure propagates, and version 1018 is then not recorded.
''' </summary>
Module VERSION1018

    Public Sub ActualizaVersionBase1018(ByVal trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1018
        Dim fecha_version As New Date(2018, 4, 24)
        Dim comentarios As String = "Nuevo módulo de emisión de Vales de créidito."


        oTABLA_ITEMS_VENTA_BULTOS.CREATE(trs)

        ' Any exception from this ALTER is ignored, but the two UPDATEs below are unguarded and
        ' need CODIGO_LISTA_PRECIOS to exist.
        Try
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_TIQUES_ITEMS ADD CODIGO_LISTA_PRECIOS INT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try

        ' Backfill per NUMERO_LOCAL: rows with 1 get 3 and rows with 2 get 2. Rows for any other
        ' NUMERO_LOCAL keep NULL.
        Using cmd As New SqlClient.SqlCommand("UPDATE PUNTOS_VENTAS_TIQUES_ITEMS SET CODIGO_LISTA_PRECIOS = 3 WHERE NUMERO_LOCAL = 1", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE PUNTOS_VENTAS_TIQUES_ITEMS SET CODIGO_LISTA_PRECIOS = 2 WHERE NUMERO_LOCAL = 2", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using


        ' Unguarded: if BULTO already exists on TABLA_ITEMS_VENTA, the ALTER throws and the whole
        ' step stops here.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD BULTO BIT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' ADD without a default leaves existing rows NULL, so they are set to 0 explicitly. This
        ' ALTER-then-zero pattern repeats for each item table below.
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_ITEMS_VENTA SET BULTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' ALTER and UPDATE share one Try, so if the ALTER throws the UPDATE is skipped too and the
        ' error is ignored.
        Try
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_TIQUES_ITEMS ADD BULTO BIT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE PUNTOS_VENTAS_TIQUES_ITEMS SET BULTO = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try

        ' VENTAS_FACTURAS_ITEMS, VENTAS_REMITOS_ITEMS, ENVIANDO_FE_ITEMS, COMPRAS_FACTURAS_ITEMS
        ' and BORRADOR_VENTAS_FACTURAS_ITEMS are altered without a guard, so each must still lack
        ' BULTO.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD BULTO BIT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET BULTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS_ITEMS ADD BULTO BIT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS_ITEMS SET BULTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_ITEMS ADD BULTO BIT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("UPDATE ENVIANDO_FE_ITEMS SET BULTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS_ITEMS ADD BULTO BIT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS_ITEMS SET BULTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Tolerated like PUNTOS_VENTAS_TIQUES_ITEMS: a failed ALTER also skips the zero-fill.
        Try
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_RECEPCION_ITEMS ADD BULTO BIT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_RECEPCION_ITEMS SET BULTO = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_ITEMS ADD BULTO BIT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS_ITEMS SET BULTO = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' TINYINT control type, initialised to 0 for every TABLA_CUITS row; the 0 is concatenated
        ' into the SQL text, giving '... = 0'.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA = " & 0, trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Existing reception items get an empty string rather than NULL. If the ALTER fails, the
        ' fill is skipped with it.
        Try
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_RECEPCION_ITEMS ADD CODIGO_BARRAS NVARCHAR(30)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_RECEPCION_ITEMS SET CODIGO_BARRAS = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try


        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module
