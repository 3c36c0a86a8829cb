' Upgrades the database to version 1317 by seeding the CONTADOR_FACTURAS_1001 counter in
' TABLA_PUNTOS_VENTA from existing invoices. For each point-of-sale row it finds the highest
' NUMERO2 among VENTAS_FACTURAS rows that have the same REGISTRO_CUIT, a NUMERO1 equal to the
' row's NUMERO, and the FacturaA comprobante type. It then writes that number into the row's
' counter. All reads and writes share one transaction, which is committed after the version and
' history records are written.
Imports Fenix_Datos_GT

Public Class oVERSION1317
    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1317
    Private Shared fecha_version As Date = #11/4/2022#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(cnn As SqlClient.SqlConnection)
        trs = cnn.BeginTransaction
        Call TABLA_PUNTOS_VENTA(trs)
        Call oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
        trs.Commit()
    End Sub

    Private Shared Sub TABLA_PUNTOS_VENTA(trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_PUNTOS_VENTA") < numero_version Then

            Dim dt_puntos_venta As New DataTable
            Using da As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_PUNTOS_VENTA", trs.Connection)
                ' SqlClient requires a command on a connection with a pending local transaction to
                ' be enlisted in it, so the adapter's select is given the transaction before Fill.
                da.SelectCommand.Transaction = trs
                da.Fill(dt_puntos_venta)

                For i As Integer = 0 To dt_puntos_venta.Rows.Count - 1
                    Dim numero As Integer = dt_puntos_venta.Rows(i).Item("NUMERO")

                    Dim cantidad As Integer

                    ' ISNULL turns the MAX over no matching invoices into 0, so a point of sale
                    ' without FacturaA invoices gets a counter of 0. With NUMERO2 values 3, 17 and
                    ' 8, the counter becomes 17.
                    Using cmd_select As New SqlClient.SqlCommand("SELECT ISNULL(MAX(NUMERO2), 0) FROM VENTAS_FACTURAS " &
                                                                 "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO1 = @NUMERO1 AND TIPO_COMPROBANTE = @TIPO_COMPROBANTE", trs.Connection, trs)

                        cmd_select.Parameters.AddWithValue("@REGISTRO_CUIT", dt_puntos_venta.Rows(i).Item("REGISTRO_CUIT"))
                        cmd_select.Parameters.AddWithValue("@NUMERO1", numero)
                        cmd_select.Parameters.AddWithValue("@TIPO_COMPROBANTE", mTiposGeneral.TiposComprobanteENUM.FacturaA)

                        Dim dr_select As SqlClient.SqlDataReader = cmd_select.ExecuteReader
                        If dr_select.Read Then
                            cantidad = dr_select(0)
                        Else
                            cantidad = 0
                        End If
                        dr_select.Close()
                    End Using

                    ' The row is matched on REGISTRO_CUIT plus NUMERO, the same pair the lookup
                    ' filtered on, so each point of sale receives its own maximum.
                    Using cmd_update As New SqlClient.SqlCommand("UPDATE TABLA_PUNTOS_VENTA SET " &
                                                                     "CONTADOR_FACTURAS_1001 = @CONTADOR_FACTURAS_1001 " &
                                                                     "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs.Connection, trs)
                        cmd_update.Parameters.AddWithValue("@REGISTRO_CUIT", dt_puntos_venta.Rows(i).Item("REGISTRO_CUIT"))
                        cmd_update.Parameters.AddWithValue("@NUMERO", dt_puntos_venta.Rows(i).Item("NUMERO"))

                        cmd_update.Parameters.AddWithValue("@CONTADOR_FACTURAS_1001", cantidad)

                        cmd_update.ExecuteNonQuery()
                    End Using
                Next
            End Using

            Call oGT_TABLAS.UPDATE(trs, "TABLA_PUNTOS_VENTA", numero_version, fecha_version)
        End If
    End Sub

End Class
