Class oBuscarTiposItemStock
    Public Shared TIPO As String = ""
    ''' <summary>Asks which stock type of item <paramref name="codigo"/> is meant; TIPO is "" when cancelled.</summary>
    Public Shared Function Buscar(ByVal codigo As String) As String
        With frmBuscarTiposItemStock
            .PARAMETRO_CODIGO = codigo
            .ShowDialog()
            If Not .CANCELADO Then
                TIPO = .TIPO
            Else
                TIPO = String.Empty
            End If
            ' Disposing the default instance makes the next call create a fresh form.
            .Dispose()
        End With
        Return TIPO
    End Function
End Class
