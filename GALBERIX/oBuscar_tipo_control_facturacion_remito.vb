' Opens the billing-of-delivery-note control type dialog preset to _tipo and waits for it. It
' returns the choice and also stores it in the shared tipo, which keeps the last result.
Imports Fenix_Datos_GT

Class oBuscar_tipo_control_facturacion_remito

    Public Shared tipo As mTiposGeneral.TiposControlFacturacionRemitoENUM

    Public Shared Function Buscar(Optional ByVal _tipo As mTiposGeneral.TiposControlFacturacionRemitoENUM = mTiposGeneral.TiposControlFacturacionRemitoENUM.SIN_DEFINIR, Optional admitir_el_tipo_preguntar As Boolean = True) As mTiposGeneral.TiposControlFacturacionRemitoENUM
        With frmBuscar_tipo_control_facturacion_remito
            .TIPO_CONTROL_FACTURACION_REMITO = _tipo
            .ShowDialog()

            If Not .CANCELADO Then
                tipo = .TIPO_CONTROL_FACTURACION_REMITO
            Else
                ' Cancelling yields SIN_DEFINIR, the same value as the default _tipo.
                tipo = mTiposGeneral.TiposControlFacturacionRemitoENUM.SIN_DEFINIR
            End If

            .Dispose()
        End With

        ' Brings this application's process back to the foreground after the dialog closes.
        AppActivate(GLOBAL_CURRENT_PROCESS_ID)

        Return tipo
    End Function

End Class
