' Asks for a sales voucher type through a modal dialog and returns it, or SIN_DEFINIR if the
' dialog is cancelled. The shared TIPO_COMPROBANTE keeps the last result.
Imports Fenix_Datos_GT

Class oMovimientos_ventas_facturas_dialogo_tipo_comprobante

    Public Shared TIPO_COMPROBANTE As mTiposGeneral.TiposComprobanteENUM


    Public Shared Function Buscar() As mTiposGeneral.TiposComprobanteENUM

        With frmMovimientos_ventas_facturas_dialogo_tipo_comprobante_facturacion
            .ShowDialog()

            If Not .cancelado Then
                TIPO_COMPROBANTE = .TIPO_COMPROBANTE
            Else
                TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.SIN_DEFINIR
            End If

            ' The form is disposed only after its result has been copied out.
            .Dispose()
        End With

        AppActivate(GLOBAL_CURRENT_PROCESS_ID)

        Return TIPO_COMPROBANTE
    End Function

End Class
