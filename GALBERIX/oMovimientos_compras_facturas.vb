''' <summary>
''' Creates a new purchase voucher and returns the ID of the saved record, or 0 when the user
''' cancels or a requirement is not met. It first asks the user which kind of voucher to record,
''' then opens the entry form for that kind. For "COMPROBANTE_A" and "COMPROBANTE_BC" it also asks
''' for a delivery-control type and, when that type is PRODUCTOS, works out a warehouse number
''' before opening the form. The two liquidation kinds instead need a purchase-liquidation point of
''' sale set in the local company configuration. Every form is shown modally and disposed right
''' after its CANCELADO flag and result are read.
''' </summary>
Public Class oMovimientos_compras_facturas
    Public Shared Function Nuevo() As Integer
        Dim lID As Integer
        Dim lIDTipoComprobante As String = ""
        Dim lCancel As Boolean

        With frmMovimientos_compras_facturas_dialogo_tipo_comprador
            .ShowDialog()

            If Not .CANCELADO Then
                lCancel = False

                ' The chosen kind is copied out before Dispose runs below, so it is still readable
                ' after the form is gone.
                lIDTipoComprobante = .PARAMETRO_TIPO_COMPROBANTE

            Else
                lCancel = True
            End If

            .Dispose()
        End With

        ' If the first dialog is cancelled, the function returns 0 before any lookup or form is
        ' opened.
        If lCancel Then
            Nuevo = 0
            Exit Function
        End If


        ' A kind that matches none of the four strings runs no branch, so lID keeps its default of
        ' 0 and 0 is returned.
        If lIDTipoComprobante = "COMPROBANTE_A" Then
            ' The search starts from SIN_DEFINIR. If TIPO is still SIN_DEFINIR afterwards, no
            ' delivery-control type was chosen and the function returns 0.
            oBuscar_tipo_control_entrega_factura_compra.Buscar(Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaCompraENUM.SIN_DEFINIR)
            If oBuscar_tipo_control_entrega_factura_compra.TIPO = Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaCompraENUM.SIN_DEFINIR Then
                Return 0
            End If

            Dim lTipoControlEntrega As Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaCompraENUM = oBuscar_tipo_control_entrega_factura_compra.TIPO
            Dim lNumeroAlmacen As Int16

            Select Case lTipoControlEntrega

                Case Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaCompraENUM.PRODUCTOS

                    ' Int16.MinValue marks an unset warehouse. A configured number is used
                    ' directly. If the value is -32768, the user is told to pick a warehouse, and
                    ' a picker result of 0 aborts with 0.
                    If ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_ALMACEN <> Int16.MinValue Then
                        lNumeroAlmacen = ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_ALMACEN
                    Else
                        Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("A continuación seleccione el almacén donde se destinan los productos.", "MOVIMIENTOS > COMPRAS > COMPROBANTES B > Grabar")
                        oBuscar_numero_almacen.Buscar(Int16.MinValue)
                        If oBuscar_numero_almacen.NUMERO = 0 Then Return 0
                        lNumeroAlmacen = oBuscar_numero_almacen.NUMERO
                    End If

                Case Else

                    ' Control types other than PRODUCTOS pass Int16.MinValue to the form, the same
                    ' marker used for an unset warehouse.
                    lNumeroAlmacen = Int16.MinValue

            End Select

            With frmMovimientos_compras_facturas_A
                .PARAMETRO_TIPO_CONTROL_ENTREGA = lTipoControlEntrega
                .PARAMETRO_NUMERO_ALMACEN = lNumeroAlmacen

                .ShowDialog()

                ' PARAMETRO_REGISTRO is read only when the form was not cancelled. On cancel lID
                ' stays 0, and 0 is what the function returns.
                If Not .CANCELADO Then
                    lID = .PARAMETRO_REGISTRO
                    lCancel = False
                Else
                    lCancel = True
                End If

                .Dispose()
            End With

        ElseIf lIDTipoComprobante = "COMPROBANTE_BC" Then
            ' Same delivery-control and warehouse steps as the COMPROBANTE_A branch, but the
            ' values are passed to the CB form instead.
            oBuscar_tipo_control_entrega_factura_compra.Buscar(Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaCompraENUM.SIN_DEFINIR)
            If oBuscar_tipo_control_entrega_factura_compra.TIPO = Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaCompraENUM.SIN_DEFINIR Then
                Return 0
            End If

            Dim lTipoControlEntrega As Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaCompraENUM = oBuscar_tipo_control_entrega_factura_compra.TIPO
            Dim lNumeroAlmacen As Int16

            Select Case lTipoControlEntrega

                Case Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaCompraENUM.PRODUCTOS

                    If ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_ALMACEN <> Int16.MinValue Then
                        lNumeroAlmacen = ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_ALMACEN
                    Else
                        Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("A continuación seleccione el almacén donde se destinan los productos.", "MOVIMIENTOS > COMPRAS > COMPROBANTES B > Grabar")
                        oBuscar_numero_almacen.Buscar(Int16.MinValue)
                        If oBuscar_numero_almacen.NUMERO = 0 Then Return 0
                        lNumeroAlmacen = oBuscar_numero_almacen.NUMERO
                    End If

                Case Else

                    lNumeroAlmacen = Int16.MinValue

            End Select

            With frmMovimientos_compras_facturas_CB
                .PARAMETRO_TIPO_CONTROL_ENTREGA = lTipoControlEntrega
                .PARAMETRO_NUMERO_ALMACEN = lNumeroAlmacen

                .ShowDialog()

                If Not .CANCELADO Then
                    lID = .PARAMETRO_REGISTRO
                    lCancel = False
                Else
                    lCancel = True
                End If

                .Dispose()
            End With

        ElseIf lIDTipoComprobante = "LIQUIDACION_A" Then

            ' Integer.MinValue means the purchase-liquidation point of sale is not set. The user
            ' gets an error telling them to update the parameters, and 0 is returned without
            ' opening the form.
            If ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_LIQUIDACION_COMPRA = Integer.MinValue Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No ha definido el punto de venta para liquidaciones de compra.", "MOVIMIENTOS > COMPRAS > Comprobantes", "Ingrese a los parámetros y actualice.", Nothing)
                Return 0
            End If

            With frmMovimientos_compras_liquidacionA_grabar
                .ShowDialog()

                If Not .CANCELADO Then
                    lID = .PARAMETRO_REGISTRO
                    lCancel = False
                Else
                    lCancel = True
                End If

                .Dispose()
            End With

        ElseIf lIDTipoComprobante = "LIQUIDACION_B" Then

            ' Same point-of-sale check as for LIQUIDACION_A, done before the B liquidation form
            ' opens.
            If ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_LIQUIDACION_COMPRA = Integer.MinValue Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No ha definido el punto de venta para liquidaciones de compra.", "MOVIMIENTOS > COMPRAS > Comprobantes", "Ingrese a los parámetros y actualice.", Nothing)
                Return 0
            End If

            With frmMovimientos_compras_liquidacionB_grabar
                .ShowDialog()

                If Not .CANCELADO Then
                    lID = .PARAMETRO_REGISTRO
                    lCancel = False
                Else
                    lCancel = True
                End If

                .Dispose()
            End With

        End If

        ' lID holds a record ID only when an entry form closed without cancelling. Every other
        ' path ends with 0.
        Return lID

    End Function

End Class
