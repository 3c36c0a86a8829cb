''' <summary>
''' Shows the carrier lookup form modally, returns its NUMERO or 0 if cancelled, then disposes it
''' and reactivates the process.
''' </summary>
Friend Class oBuscar_tabla_transportista
    Public Shared NUMERO As Integer
    Public Shared Function Buscar() As Integer
        With frmBuscar_tabla_transportista
            .ShowDialog()
            If Not .CANCELADO Then
                NUMERO = .NUMERO
            Else
                NUMERO = 0
            End If
            .Dispose()
        End With
        AppActivate(GLOBAL_CURRENT_PROCESS_ID)
        Return NUMERO
    End Function
End Class
