''' <summary>
''' Shows frmBuscar_items_gastos modally; CODIGO is read before Dispose, and only when the dialog
''' was not cancelled.
''' </summary>
Module mBuscar_items_gastos
    ''' <summary>The chosen expense concept's CODIGO; "" when cancelled.</summary>
    Public Function BuscarConceptoGasto() As String
        Dim codigo As String = ""
        With frmBuscar_items_gastos
            .ShowDialog()
            If Not .CANCELADO Then codigo = .CODIGO
            .Dispose()
        End With
        Return codigo
    End Function
End Module
