''' <summary>
''' Opens the item search for one price list as a dialog, then returns the chosen code, or an empty
''' string if cancelled, and reactivates the current process.
''' </summary>
Friend Class oBuscar_items_venta_con_precio
    Public Shared CODIGO As String
    Public Shared Function Facil(ByVal codigo_lista_precios As Integer) As String
        With frmBuscar_items_venta_con_precio
            .PARAMETRO_CODIGO_LISTA_PRECIOS = codigo_lista_precios
            .CANCELADO = True
            .ShowDialog()
            If .CANCELADO = False Then CODIGO = .CODIGO Else CODIGO = ""
            .Dispose()
        End With

        AppActivate(GLOBAL_CURRENT_PROCESS_ID)

        Return CODIGO
    End Function
End Class
