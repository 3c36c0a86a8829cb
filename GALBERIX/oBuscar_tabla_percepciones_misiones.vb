''' <summary>
''' Opens the percepciones search form as a modal dialog and returns its chosen code, or 0 if
''' cancelled; CODIGO is not passed in first.
''' </summary>
Public Class oBuscar_tabla_percepciones_misiones
    Public Shared CODIGO As Short
    Public Shared Function Buscar() As Short
        With frmBuscar_tabla_percepciones_misiones
            .ShowDialog()
            If Not .CANCELADO Then CODIGO = .PARAMETRO_CODIGO Else CODIGO = 0
            .Dispose()
        End With
        AppActivate(GLOBAL_CURRENT_PROCESS_ID)
        Return CODIGO
    End Function
End Class
