''' <summary>
''' Opens the tax search form as a modal dialog, preselecting the last CODIGO, then returns the
''' chosen code, or 0 if cancelled.
''' </summary>
Public Class oBuscar_tabla_impuestos_ventas
    Public Shared CODIGO As Short
    Public Shared Function Buscar() As Short
        With frmBuscar_tabla_impuestos_ventas
            .PARAMETRO_CODIGO = CODIGO
            .ShowDialog()
            If Not .CANCELADO Then CODIGO = .PARAMETRO_CODIGO Else CODIGO = 0
            .Dispose()
        End With
        AppActivate(GLOBAL_CURRENT_PROCESS_ID)
        Return CODIGO
    End Function
End Class
