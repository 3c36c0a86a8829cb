''' <summary>
''' Sets the preselected code, shows the dialog modally, and returns the picked code, or 0 on
''' cancel. The result is also kept in shared CODIGO. The default form instance is then disposed and
''' this process's window is reactivated.
''' </summary>
Friend Class oBuscar_listas_precio_consumidores_finales
    Public Shared CODIGO As Integer

    Public Shared Function Buscar(Optional _codigo_lista_precios As Integer = Integer.MinValue) As Integer
        With GALBERIX.frmBuscar_listas_precios_consumidores_finales
            .PARAMETRO_CODIGO_LISTA_PRECIOS = _codigo_lista_precios

            .ShowDialog()
            If .CANCELADO = False Then
                CODIGO = .PARAMETRO_CODIGO_LISTA_PRECIOS
            Else
                CODIGO = 0
            End If
            .Dispose()
        End With
        AppActivate(GLOBAL_CURRENT_PROCESS_ID)
        Return CODIGO
    End Function
End Class
