' Runs a two-step search for sales invoices. A filter dialog collects the criteria, then up to
' 1000 matching rows are read from SQL Server, joined with lookup tables, and shown in a results
' grid. The chosen row's NUMERO_LOCAL and REGISTRO are stored in shared fields for the caller to
' read after Buscar returns. The filter dialog reopens until a row is picked or the filter itself
' is cancelled.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class oBuscar_ventas_factura


    ''' <summary>
    ''' Output of the last Buscar call. REGISTRO is reset to 0 only when the filter dialog is
    ''' cancelled.
    ''' </summary>
    Public Shared NUMERO_LOCAL As Byte, REGISTRO As Integer

    Public Shared Sub Buscar(Optional filtro As String = Nothing)
        ' "1 = 1" is a neutral condition, so the query can always append " AND " & filtro.
        If filtro Is Nothing Then filtro = "1 = 1"

        Dim salir As Boolean = False

        ' The same filter form is reused on every pass and disposed only after the loop ends.
        With frmBuscar_ventas_factura1
            Do
                .txtNumero_cliente.Focus()
                .ShowDialog()
                If Not .CANCELADO Then
                    Using localcn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
                        localcn.Open()

                        ' The inner joins drop invoices with no matching comprobante type or IVA
                        ' condition, while the left joins keep those without a province or sale
                        ' condition. Every WHERE part is concatenated as raw SQL text.
                        Dim SQL As String = "SELECT TOP 1000 
                                       VENTAS_FACTURAS.*, 
                                       TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, 
                                       TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, 
                                       TIPOS_PROVINCIA.NOMBRE AS NOMBRE_JURISDICCION, 
                                       TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA 
                                       FROM (" & oVENTAS_FACTURAS.SQL() & ") AS VENTAS_FACTURAS 
                                       INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE 
                                       INNER JOIN TIPOS_CONDICION_IVA_CLIENTES ON TIPOS_CONDICION_IVA_CLIENTES.TIPO = VENTAS_FACTURAS.CONDICION_IVA 
                                       LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = VENTAS_FACTURAS.CODIGO_PROVINCIA 
                                       LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = VENTAS_FACTURAS.CONDICION_VENTA 
                                       WHERE 
                                       REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & .SQL_WHERE & " AND " & filtro

                        Using DA As New SqlDataAdapter(SQL, localcn)
                            Dim DT As New DataTable
                            DA.Fill(DT)
                            If DT.Rows.Count > 0 Then
                                With frmBuscar_ventas_factura2
                                    Dim BS As New BindingSource
                                    BS.DataSource = DT
                                    ' This sort happens client-side. The query has no ORDER BY, so
                                    ' which 1000 rows TOP returns is not defined by this order.
                                    BS.Sort = "FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"
                                    .dg.AutoGenerateColumns = False
                                    .dg.DataSource = BS
                                    ' Exactly 1000 rows means the TOP cap was reached and some
                                    ' matches may be missing.
                                    If DT.Rows.Count = 1000 Then
                                        oMessageBox.MostrarInformacion("Muchos registros...." & vbCrLf & "Se mostraran 1000 registors")
                                    End If
                                    .ShowDialog()
                                    ' If the results dialog is cancelled, salir stays False and
                                    ' the filter dialog is shown again.
                                    If Not .CANCELADO Then
                                        NUMERO_LOCAL = .NUMERO_LOCAL
                                        REGISTRO = .REGISTRO
                                        salir = True
                                    End If
                                    .Dispose()
                                End With
                            Else
                                ' The loop continues, so the user gets the filter dialog back to
                                ' change the criteria.
                                oMessageBox.MostrarError("No se encontraron registros.", "BUSCAR > MOVIMIENTOS > COMPROBANTES DE VENTA")
                            End If
                        End Using
                    End Using
                Else
                    'Salio sin elegir, son return incorrectos
                    salir = True
                    REGISTRO = 0
                End If
            Loop While Not salir
            .Dispose()
        End With

    End Sub

End Class
