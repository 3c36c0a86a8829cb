''' <summary>
''' Picks a bank with frmBuscar_tabla_bancos; its CODIGO is returned and kept in shared CODIGO, 0
''' when cancelled.
''' </summary>
Class oBuscar_tabla_bancos
    Public Shared CODIGO As Integer
    Public Shared Function Buscar() As Integer
        With frmBuscar_tabla_bancos
            .ShowDialog()
            If Not .CANCELADO Then
                CODIGO = .CODIGO
            Else
                CODIGO = 0
            End If
            .Dispose()
        End With
        Return CODIGO
    End Function
End Class
