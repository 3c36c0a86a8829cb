''' <summary>
''' Shows the point-of-sale menu dialog modally and returns its choice, or Cancelar if cancelled. It
''' keeps the result in the shared eleccion and disposes the form afterwards.
''' </summary>
Class oPV_Movimientos_punto_venta_menu
    Public Shared eleccion As mPV_Movimientos_puntos_venta_menu.PV_TiposOpcionMenuENUM

    Shared Function Buscar() As mPV_Movimientos_puntos_venta_menu.PV_TiposOpcionMenuENUM
        With frmPV_Movimientos_punto_venta_menu
            .ShowDialog()
            If Not .CANCELADO Then eleccion = .ELECCION Else eleccion = mPV_Movimientos_puntos_venta_menu.PV_TiposOpcionMenuENUM.Cancelar
            .Dispose()
        End With
        Return eleccion
    End Function
End Class
