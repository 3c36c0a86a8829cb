Class oBuscar_punto_venta
    Public Shared NUMERO As Short
    ''' <summary>Picks a point of sale of this shop (mi_numero_local) and/or of the other shops (otros_numero_local); 0 when cancelled.</summary>
    Public Shared Function Buscar(ByVal mi_numero_local As Boolean, Optional ByVal otros_numero_local As Boolean = True, Optional ByVal numero_predeterminado As Short = 0) As Short
        With frmBuscar_punto_venta
            .PARAMETRO_MI_NUMERO_LOCAL = mi_numero_local
            .PARAMETRO_OTROS_NUMERO_LOCAL = otros_numero_local
            .NUMERO = numero_predeterminado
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
