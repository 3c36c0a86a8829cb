''' <summary>
''' Picks a voucher type with frmBuscarTiposComprobante, returning it and keeping it in shared TIPO;
''' 0 when cancelled.
''' </summary>
Class oBuscarTiposComprobante
    Public Shared TIPO As Short
    Public Shared Function Buscar() As Short
        With frmBuscarTiposComprobante
            .ShowDialog()
            If Not .CANCELADO Then
                TIPO = .TIPO
            Else
                TIPO = 0
            End If
            .Dispose()
        End With
        Return TIPO
    End Function
End Class
