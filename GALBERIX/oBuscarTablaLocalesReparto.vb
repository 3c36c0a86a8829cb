Class oBuscarTablaLocalesReparto
    Public Shared NUMERO As Short
    ''' <summary>Picks one of the delivery places of customer <paramref name="numero_cliente"/>; 0 when cancelled.</summary>
    Public Shared Function Buscar(ByVal numero_cliente As Integer) As Short
        With frmBuscarTablaLocalesReparto
            .PARAMETRO_NUMERO_CLIENTE = numero_cliente
            .ShowDialog()
            If Not .CANCELADO Then
                NUMERO = .NUMERO
            Else
                NUMERO = 0
            End If
            ' Disposing the default instance makes the next call create a fresh form.
            .Dispose()
        End With
        Return NUMERO
    End Function
End Class
