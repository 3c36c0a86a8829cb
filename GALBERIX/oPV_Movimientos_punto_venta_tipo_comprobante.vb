''' <summary>
''' Shows the receipt-type dialog modally and returns the chosen type, or 0 when cancelled. It keeps
''' the result in the shared tipo_comprobante and disposes the dialog after reading it.
''' </summary>
Class oPV_Movimientos_punto_venta_tipo_comprobante
    Public Shared tipo_comprobante As Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM

    Shared Function Buscar() As Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM
        With frmPV_Movimientos_punto_venta_tipo_comprobante
            .ShowDialog()
            If Not .cancelado Then tipo_comprobante = .TIPO_COMPROBANTE Else tipo_comprobante = 0
            .Dispose()
        End With
        Return tipo_comprobante
    End Function
End Class
