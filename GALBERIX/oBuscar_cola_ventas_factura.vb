''' <summary>
''' Searches queued sales invoices in a loop of two dialogs. The first dialog collects filters. The
''' query joins the invoice subquery with the lookup tables and is limited to the current
''' REGISTRO_CUIT, the dialog's SQL_WHERE and the optional filter. Matching rows go to a second
''' dialog for the user to pick one. A pick stores NUMERO_LOCAL and REGISTRO in the shared fields
''' for the caller to read. Cancelling the filter dialog sets REGISTRO to 0.
''' </summary>
Public Class oBuscar_cola_ventas_factura

    Public Shared NUMERO_LOCAL As Byte
    Public Shared REGISTRO As Integer

    Public Shared Sub Buscar(Optional ByVal filtro As String = Nothing)

        ' Makes the appended condition always true, so the WHERE clause stays valid when no filter
        ' is passed.
        If filtro Is Nothing Then filtro = "1 = 1"
        ' Despite its name, this ends the loop: it is set both when a row is chosen and when the
        ' filter dialog is cancelled.
        Dim cancelado As Boolean = False
        With frmBuscar_cola_ventas_factura1
            Do
                .txtNumero_cliente.Focus()
                .ShowDialog()
                If .CANCELADO = False Then
                    Using Cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
                        Cn.Open()

                        ' INNER joins drop invoices with no matching voucher type or VAT
                        ' condition. LEFT joins keep invoices with no province or sale condition,
                        ' leaving those names null.
                        Dim sql As String = "SELECT TOP 1000 
                                       COLA_VENTAS_FACTURAS.*, 
                                       TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, 
                                       TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, 
                                       TIPOS_PROVINCIA.NOMBRE AS NOMBRE_JURISDICCION, 
                                       TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA 
                                       FROM (" & Fenix_Datos_GT.oVENTAS_FACTURAS.get_SQL & ") AS COLA_VENTAS_FACTURAS 
                                       INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COLA_VENTAS_FACTURAS.TIPO_COMPROBANTE 
                                       INNER JOIN TIPOS_CONDICION_IVA_CLIENTES ON TIPOS_CONDICION_IVA_CLIENTES.TIPO = COLA_VENTAS_FACTURAS.CONDICION_IVA 
                                       LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = COLA_VENTAS_FACTURAS.CODIGO_PROVINCIA 
                                       LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = COLA_VENTAS_FACTURAS.CONDICION_VENTA 
                                       WHERE 
                                       REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND " & frmBuscar_cola_ventas_factura1.SQL_WHERE & " AND " & filtro

                        Using DT As New DataTable
                            Using DA As New SqlClient.SqlDataAdapter(sql, Cn)
                                DA.Fill(DT)
                                If DT.Rows.Count > 0 Then
                                    With frmBuscar_cola_ventas_factura2
                                        Dim bs As New BindingSource
                                        bs.DataSource = DT
                                        ' Sorting happens on the bound view after the rows are
                                        ' fetched: by date, then first number, voucher type and
                                        ' second number.
                                        bs.Sort = "FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

                                        ' The grid must already define its own columns, because
                                        ' none are generated from the table.
                                        .dg.AutoGenerateColumns = False
                                        .dg.DataSource = bs

                                        ' Exactly 1000 rows means the TOP 1000 cap was probably
                                        ' reached, so some matches are not shown.
                                        If DT.Rows.Count = 1000 Then
                                            Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("Muchos registros....
Se mostraran 1000 registors")
                                        End If


                                        .ShowDialog()

                                        ' If the result dialog is cancelled, the loop reopens the
                                        ' filter dialog so the user can refine the search.
                                        If .CANCELADO = False Then
                                            NUMERO_LOCAL = .NUMERO_LOCAL
                                            REGISTRO = .REGISTRO
                                            cancelado = True
                                        End If

                                        .Dispose()
                                    End With

                                Else
                                    ' After this message the loop repeats and shows the filter
                                    ' dialog again.
                                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No se encontraron registros.", "BUSCAR > MOVIMIENTOS > COMPROBANTES DE VENTA")
                                End If

                            End Using
                        End Using

                    End Using
                Else
                    cancelado = True
                    ' A REGISTRO of 0 tells the caller nothing was chosen. NUMERO_LOCAL keeps its
                    ' previous value.
                    REGISTRO = 0
                End If

            Loop Until cancelado = True
            ' The filter dialog is disposed only once the loop ends, so its filters stay in place
            ' across retries.
            .Dispose()
        End With

    End Sub

End Class
