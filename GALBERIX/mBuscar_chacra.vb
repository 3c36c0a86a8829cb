Module mBuscar_chacra
    ''' <summary>The chosen farm's (chacra) NUMERO; 0 when cancelled.</summary>
    Public Function BuscarChacra() As Integer
        Dim numero As Integer = 0
        With frmBuscar_chacra
            .ShowDialog()
            If Not .CANCELADO Then numero = .NUMERO
            ' Disposing the default instance makes the next call create a fresh form.
            .Dispose()
        End With
        Return numero
    End Function
End Module
