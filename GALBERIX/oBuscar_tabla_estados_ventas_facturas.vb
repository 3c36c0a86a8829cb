''' <summary>
''' Shows the frmBuscar_tabla_estados_ventas_facturas dialog modally, copies its chosen code into a
''' shared field, disposes the form and returns that code.
''' </summary>
Friend Class oBuscar_tabla_estados_ventas_facturas
    ''' <summary>
    ''' Shared, so every caller sees the last result, which stays set after Buscar returns.
    ''' </summary>
    Public Shared CODIGO As Short
    Public Shared Function Buscar() As Short
        With frmBuscar_tabla_estados_ventas_facturas
            .ShowDialog()
            If .CANCELADO = False Then
                CODIGO = .CODIGO
            Else
                ' 0 means cancelled to callers. CODIGO is read before Dispose below.
                CODIGO = 0
            End If
            .Dispose()
        End With

#If Not _MyType = "Console" Then
        AppActivate(Module1.GLOBAL_CURRENT_PROCESS_ID)
#End If

        Return CODIGO
    End Function
End Class
