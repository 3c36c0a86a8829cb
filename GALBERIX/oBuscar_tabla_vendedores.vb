''' <summary>
''' Opens the seller picker with a default number and the activo and inactivos flags, keeps the
''' confirmed seller number in the shared NUMERO (0 on cancel), disposes the form, reactivates this
''' process and returns NUMERO.
''' </summary>
Friend Class oBuscar_tabla_vendedores

    Public Shared NUMERO As Integer

    Public Shared Function Buscar(ByVal numero_predeterminado As Integer, ByVal activo As Boolean, ByVal inactivos As Boolean) As Integer
        With frmBuscar_tabla_vendedores
            .NUMERO_VENDEDOR = numero_predeterminado
            .PARAMETRO_ACTIVO = activo
            .PARAMETRO_INACTIVO = inactivos
            .ShowDialog()
            If Not .CANCELADO Then
                NUMERO = .NUMERO_VENDEDOR
            Else
                NUMERO = 0
            End If
            .Dispose()
        End With
        AppActivate(GLOBAL_CURRENT_PROCESS_ID)
        Return NUMERO
    End Function

End Class
