''' <summary>
''' Picks an accounting account through frmBuscar_cuenta_contable, returning its CODIGO and keeping
''' it in shared CODIGO, read before Dispose.
''' </summary>
Class oBuscar_cuenta_contable
    Public Shared CODIGO As String
    Public Shared Function Buscar() As String
        With frmBuscar_cuenta_contable
            .ShowDialog()
            If Not .CANCELADO Then
                CODIGO = .CODIGO
            Else
                ' A cancel returns "".
                CODIGO = ""
            End If
            .Dispose()
        End With
        Return CODIGO
    End Function
End Class
