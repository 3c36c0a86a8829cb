' Opens frmBuscar_tipo_control_entrega_factura_compra modally with _tipo as the initial
' TIPO_CONTROL_ENTREGA. It returns the value the form leaves there, or the enum's zero value when
' cancelado is set, and disposes the form afterwards.
Imports Fenix_Datos_GT.mTiposGeneral
Class oBuscar_tipo_control_entrega_factura_compra
    Public Shared TIPO As TiposControlEntregaFacturaCompraENUM

    Public Shared Function Buscar(ByVal _tipo As TiposControlEntregaFacturaCompraENUM) As TiposControlEntregaFacturaCompraENUM
        With frmBuscar_tipo_control_entrega_factura_compra
            .TIPO_CONTROL_ENTREGA = _tipo
            .ShowDialog()
            If .cancelado = False Then
                TIPO = .TIPO_CONTROL_ENTREGA
            Else
                TIPO = 0
            End If
            .Dispose()
        End With
        Return TIPO
    End Function
End Class
