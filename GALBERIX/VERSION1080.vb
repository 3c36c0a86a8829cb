' Sets IMPORTE_IVA_COMPUTABLE from IMPORTE_IVA on purchase invoice items that fall on or after a
' fixed F_ALTA cutoff, carry VAT and have a zero computable amount. It then recomputes each
' affected invoice's header total. Unlike the other version steps it has no per-table version
' guard, so these updates run on every call. Matching items are read into a DataTable first and
' updated afterwards, all on trs.
Imports Fenix_Datos_GT

Module VERSION1080

    Public Sub ActualizaVersionBase1080(trs As SqlClient.SqlTransaction)

        Dim cVersionBase As Integer = 1080
        Dim dFechaVersion As Date = #11/20/2018#
        Dim cDetalleVersion As String = ""

        Using dtsFacturas As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("SELECT * FROM COMPRAS_FACTURAS_ITEMS " &
                                                                                     "INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT " &
                                                                                     "AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO " &
                                                                                     "WHERE COMPRAS_FACTURAS.F_ALTA >= '20181018' AND COMPRAS_FACTURAS_ITEMS.IMPORTE_IVA <> 0 " &
                                                                                     "AND COMPRAS_FACTURAS_ITEMS.IMPORTE_IVA_COMPUTABLE = 0", trs.Connection)
            ' The adapter's select command must be enlisted in trs explicitly, because SqlClient
            ' rejects commands on a connection with a pending local transaction unless they carry
            ' that transaction.
            dtsFacturas.SelectCommand.Transaction = trs

            Dim dtbFacturasItems As DataTable = New DataTable()
            dtsFacturas.Fill(dtbFacturasItems)

            For Each dRowFactura As DataRow In dtbFacturasItems.Rows

                ' For example, an item with IMPORTE_IVA 21 and IMPORTE_IVA_COMPUTABLE 0 is set to
                ' 21. The row is identified by REGISTRO_CUIT, REGISTRO and RENGLON.
                Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS_ITEMS SET IMPORTE_IVA_COMPUTABLE = IMPORTE_IVA " &
                                                                              "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON", trs.Connection, trs)

                    cmmd.Parameters.AddWithValue("@REGISTRO_CUIT", dRowFactura("REGISTRO_CUIT"))
                    cmmd.Parameters.AddWithValue("@REGISTRO", dRowFactura("REGISTRO"))
                    cmmd.Parameters.AddWithValue("@RENGLON", dRowFactura("RENGLON"))
                    cmmd.ExecuteNonQuery()

                End Using

                ' The header total sums all items of the invoice, not just the ones changed here:
                ' with items at 21 and 10.5 it becomes 31.5. An invoice with several matching
                ' items is recomputed once per item and ends with the same total.
                Using cmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS SET IMPORTE_IVA_COMPUTABLE = (SELECT SUM(IMPORTE_IVA_COMPUTABLE) FROM COMPRAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND REGISTRO = COMPRAS_FACTURAS.REGISTRO) " &
                                                                              "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", trs.Connection, trs)

                    cmmd.Parameters.AddWithValue("@REGISTRO_CUIT", dRowFactura("REGISTRO_CUIT"))
                    cmmd.Parameters.AddWithValue("@REGISTRO", dRowFactura("REGISTRO"))
                    cmmd.ExecuteNonQuery()

                End Using

            Next

        End Using

        '   Actualizo los datos de la versión de la base.
        oVERSION.UPDATE_VERSION(trs, cVersionBase, dFechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, cVersionBase, Application.ProductVersion, dFechaVersion, cDetalleVersion)

    End Sub

End Module
