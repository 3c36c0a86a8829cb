''' <summary>
''' Shows the picker modally, preset to numero_predeterminado, and returns the chosen number or 0 on
''' cancel. It also keeps the result in NUMERO, then disposes the form.
''' </summary>
Class oBuscar_numero_local
    Public Shared NUMERO As Byte
    Public Shared Function Buscar(Optional ByVal numero_predeterminado As Byte = 0) As Byte
        With frmBuscar_numero_local
            .NUMERO = numero_predeterminado
            .ShowDialog()
            If .CANCELADO = False Then
                NUMERO = .NUMERO
            Else
                NUMERO = 0
            End If
            .Dispose()
        End With
        Return NUMERO
    End Function
End Class
