''' <summary>
''' Picks a department with frmBuscar_tabla_departamentos_items; its CODIGO is returned and kept in
''' shared CODIGO, 0 when cancelled.
''' </summary>
Class oBuscar_tabla_departamentos
    Public Shared CODIGO As Short
    Public Shared Function Buscar() As Short
        With frmBuscar_tabla_departamentos_items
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
