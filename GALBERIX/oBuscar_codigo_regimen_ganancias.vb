Class oBuscar_codigo_regimen_ganancias
    Public Shared CODIGO As Integer
    ''' <summary>True when a regime was chosen; its code is then in CODIGO.</summary>
    Public Shared Function Buscar(ByVal codigo_predeterminado As Integer) As Boolean
        Dim elegido As Boolean
        With frmBuscar_codigo_regimen_ganancias
            .PARAMETRO_CODIGO_REGIMEN = codigo_predeterminado
            .ShowDialog()
            elegido = Not .CANCELADO
            If elegido Then CODIGO = .PARAMETRO_CODIGO_REGIMEN
            ' Disposing the default instance makes the next call create a fresh form.
            .Dispose()
        End With
        Return elegido
    End Function
End Class
