''' <summary>
''' Picks a supplier with frmBuscar_proveedor; its NUMERO is returned and kept in shared NUMERO, 0
''' when cancelled.
''' </summary>
Class oBuscar_proveedor
    Public Shared NUMERO As Integer
    Public Shared Function Buscar() As Integer
        With frmBuscar_proveedor
            .ShowDialog()
            If Not .CANCELADO Then
                NUMERO = .NUMERO
            Else
                NUMERO = 0
            End If
            .Dispose()
        End With
        Return NUMERO
    End Function
End Class
