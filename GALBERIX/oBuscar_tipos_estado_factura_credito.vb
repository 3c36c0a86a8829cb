' Opens the credit-invoice status dialog preloaded with _tipo. It returns the chosen status, or
' Nothing (the enum's zero) when cancelled, and keeps the result in the shared TIPO.
Option Strict On
Option Explicit On


Imports Fenix_Datos_GT


Class oBuscar_tipos_estado_factura_credito

    Public Shared TIPO As mTiposGeneral.TiposEstadoFacturasCreditoENUM

    Public Shared Function Buscar(Optional _tipo As mTiposGeneral.TiposEstadoFacturasCreditoENUM = Nothing) As mTiposGeneral.TiposEstadoFacturasCreditoENUM
        With frmBuscar_tipo_estado_factura_credito
            .PARAMETRO_TIPO_ESTADO_FACTURA_CREDITO = _tipo

            'muestra el formulario
            .ShowDialog()
            If (.CANCELADO = False) Then
                TIPO = .PARAMETRO_TIPO_ESTADO_FACTURA_CREDITO
            Else
                TIPO = Nothing
            End If
            ' Disposing the default form instance makes the next call build a fresh form.
            .Dispose()
        End With

        AppActivate(GLOBAL_CURRENT_PROCESS_ID)

        Return TIPO
    End Function
End Class
