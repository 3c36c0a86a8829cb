Class oBuscar_centro_costo
    Public Shared CODIGO As String = ""
    Public Shared REGISTRO As Integer
    ''' <summary>The chosen cost centre's CODIGO ("" when cancelled); its REGISTRO is kept in REGISTRO.</summary>
    Public Shared Function Buscar() As String
        With frmBuscar_centro_costo
            .ShowDialog()
            If Not .CANCELADO Then
                CODIGO = .CODIGO
                REGISTRO = .REGISTRO
            Else
                CODIGO = ""
                REGISTRO = 0
            End If
            ' Disposing the default instance makes the next call create a fresh form.
            .Dispose()
        End With
        Return CODIGO
    End Function
End Class
