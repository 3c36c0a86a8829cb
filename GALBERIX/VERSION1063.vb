' Upgrades the database to version 1063 inside a transaction supplied by the caller. Each table
' step runs only when that table's recorded version is below 1063, and then stamps the table, so a
' second run skips tables already done. Purchase invoices and their items gain a computable VAT
' column, and sales invoice items with no unit-of-measure type get one from their catalog item.
' The global version and a history row are always written last, whether or not any table step ran.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Module VERSION1063

    Public Sub ActualizaVersionBase1063(ByVal trs As SqlTransaction)

        Dim Version As Integer = 1063
        Dim FechaVersion As Date = #8/31/2018#
        Dim Descripcion As String = "Nuevo campo Importe de iva computable para IVA compras."

        If oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS") < Version Then
            'tablas transaccionales y maestros.
            Using Command As New SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD IMPORTE_IVA_COMPUTABLE MONEY", trs.Connection, trs)
                ' The column is added in its own command, so it already exists when the next
                ' UPDATE is compiled.
                Command.ExecuteNonQuery()
            End Using

            ' Existing invoices start with computable VAT equal to their full VAT. For example,
            ' VAT 210 gives computable 210.
            Using Command As New SqlCommand("UPDATE COMPRAS_FACTURAS SET IMPORTE_IVA_COMPUTABLE = IMPORTE_IVA", trs.Connection, trs)
                Command.ExecuteNonQuery()
            End Using

            ' The table is stamped only after its commands have succeeded.
            oGT_TABLAS.UPDATE(trs, "COMPRAS_FACTURAS", Version, FechaVersion)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS_ITEMS") < Version Then
            'tablas transaccionales y maestros.
            Using Command As New SqlCommand("ALTER TABLE COMPRAS_FACTURAS_ITEMS ADD IMPORTE_IVA_COMPUTABLE MONEY", trs.Connection, trs)
                Command.ExecuteNonQuery()
            End Using

            ' Seeded the same way as the header, so existing item totals keep matching their
            ' invoice.
            Using Command As New SqlCommand("UPDATE COMPRAS_FACTURAS_ITEMS SET IMPORTE_IVA_COMPUTABLE = IMPORTE_IVA", trs.Connection, trs)
                Command.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "COMPRAS_FACTURAS_ITEMS", Version, FechaVersion)
        End If

        ' No column is added here; this step only fills in existing data.
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS_ITEMS") < Version Then
            'tablas transaccionales y maestros.

            Using Command As New SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET TIPO_UNIDAD_MEDIDA = (SELECT TIPO_UNIDAD_MEDIDA FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO) WHERE TIPO_UNIDAD_MEDIDA IS NULL", trs.Connection, trs)
                ' Rows that already have a type are not touched. An item with no catalog match
                ' stays NULL, and more than one match for a CUIT and code makes the statement
                ' fail.
                Command.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS_ITEMS", Version, FechaVersion)
        End If


        'siempre al final
        oVERSION.UPDATE_VERSION(trs, Version, FechaVersion)
        ' The history row records the running application's version next to the schema version.
        oVERSION.INSERT_HISTORIAL_VERSION(trs, Version, Application.ProductVersion, FechaVersion, Descripcion)

    End Sub

End Module
