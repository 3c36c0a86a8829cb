''' <summary>
''' Picks a warehouse number with frmBuscar_numero_almacen, returned and kept in shared NUMERO, 0
''' when cancelled.
''' </summary>
Class oBuscar_numero_almacen
    Public Shared NUMERO As Short
    Public Shared Function Buscar(Optional ByVal numero_predeterminado As Short = Short.MinValue) As Short
        With frmBuscar_numero_almacen
            ' Preloads the form's NUMERO; it gets Short.MinValue when the caller gives none.
            .NUMERO = numero_predeterminado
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
