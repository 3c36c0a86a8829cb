''' <summary>
''' Shows frmBuscarCuadrillero modally, takes its NUMERO only if the dialog was not cancelled, and
''' disposes the form before returning.
''' </summary>
Module mBuscarCuadrillero
    ''' <summary>The chosen crew contractor's NUMERO; 0 when cancelled.</summary>
    Public Function BuscarCuadrillero() As Integer
        Dim numero As Integer = 0
        With frmBuscarCuadrillero
            .ShowDialog()
            If Not .CANCELADO Then numero = .NUMERO
            .Dispose()
        End With
        Return numero
    End Function
End Module
