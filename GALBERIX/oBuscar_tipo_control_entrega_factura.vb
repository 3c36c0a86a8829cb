' Opens the control-delivery type dialog preset to _tipo and waits for it. It returns the chosen
' type, or 0 if cancelled, and also keeps the result in the shared TIPO.
Imports Fenix_Datos_GT

Class oBuscar_tipo_control_entrega_factura

    Public Shared TIPO As mTiposGeneral.TiposControlEntregaFacturaVentaENUM

    Public Shared Function Buscar(ByVal _tipo As mTiposGeneral.TiposControlEntregaFacturaVentaENUM) As mTiposGeneral.TiposControlEntregaFacturaVentaENUM
        With frmBuscar_tipo_control_entrega_factura
            .TIPO_CONTROL_ENTREGA = _tipo
            .ShowDialog()

            If Not .cancelado Then
                TIPO = .TIPO_CONTROL_ENTREGA
            Else
                TIPO = 0
            End If

            ' After disposal, the next use of the default form instance starts fresh.
            .Dispose()
        End With

        AppActivate(GLOBAL_CURRENT_PROCESS_ID)

        Return TIPO
    End Function

End Class
