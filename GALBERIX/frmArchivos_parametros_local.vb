''' <summary>
''' Shows a tree of local parameter settings and opens one editing dialog per setting. On load the
''' tree is expanded and MostrarIconos paints each child of the root node with image 1 or image 2,
''' depending on values read from ZenlaNix.oConfiguracionLocal and
''' ZenlaNix.oConfiguracionLocalEmpresa. A double-click opens the dialog chosen by the node's Name,
''' but only if the Fenix_Seguridad_SQLServer_GT permission check passes. When that dialog closes,
''' the icons are repainted so the edit shows at once. If flag_reiniciar is True when this form
''' closes, the user is told and the whole application ends.
''' </summary>
Public Class frmArchivos_parametros_local
    ''' <summary>
    ''' Public so that code outside this class can raise it. This class only reads it, in the
    ''' FormClosing handler, where True ends the application instead of just closing the form.
    ''' </summary>
    Public flag_reiniciar As Boolean = False ''Agrego el 30-7-2020 para cuando realizo modificaciones en el archivo de parametros local. Ejemplo. Modif en el listview
    ''' <summary>
    ''' Icons are painted here, before the user can act, so the tree matches the stored
    ''' configuration before the first double-click.
    ''' </summary>
    Private Sub frmArchivosParametros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tv.ExpandAll()
        MostrarIconos()
        ' After ExpandAll the view can be left scrolled away from the top, so EnsureVisible brings
        ' the root node back into view.
        tv.Nodes(0).EnsureVisible()
    End Sub

    ''' <summary>
    ''' Handles double-clicks on any node, including the root and grouping nodes. A Name that
    ''' matches no Case opens nothing but still reaches the icon refresh below.
    ''' </summary>
    Private Sub tv_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tv.NodeMouseDoubleClick
        ' The user in Fenix_Datos_GT.mDB.USUARIO needs modify rights on the GESTION / ARCHIVOS /
        ' PARAMETROS entry. When the check returns False the handler ends silently, with no dialog
        ' and no message.
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.MODIFICAR(Fenix_Datos_GT.mDB.USUARIO, _
                                                             "GESTION", _
                                                             "ARCHIVOS", _
                                                             "PARAMETROS") Then
            ' Dispatch is by the node's Name key, not its Text. Renaming a node's key breaks both
            ' its Case here and its lookup in MostrarIconos.
            Select Case e.Node.Name
                Case "NodoProxy"
                    ' Each case uses the VB default form instance. ShowDialog blocks until the
                    ' dialog closes, and Dispose releases it. The next access to the same default
                    ' instance then creates a new form object rather than reusing the closed one.
                    ' Every case below repeats this pattern.
                    With frmArchivos_parametros_local_servidor_proxy
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoImpresoraFiscal"
                    With frmArchivos_parametros_local_impresora_fiscal1
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoPuntoVentaRemitosR"
                    With frmArchivos_parametros_local_punto_venta_remitosR
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoPuntoVentaRemitosX"
                    With frmArchivos_parametros_local_punto_venta_remitosX
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoPuntoVentaRecibosX"
                    With frmArchivos_parametros_local_punto_venta_recibosX
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoPuntoVentaPresupuestos"
                    With frmArchivos_parametros_local_punto_venta_presupuestos
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoPuntoVentaOrdenesPago"
                    With frmArchivos_parametros_local_punto_venta_ordenes_pago
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoPuntoVentaLiquidacionesCompra"
                    With frmArchivos_parametros_local_punto_venta_liquidacion_compra
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoPuntoVentaFacturacionListas"
                    With frmArchivos_parametros_local_punto_venta_factura_listas
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoPuntoVentaPedidos"
                    With frmArchivos_parametros_local_punto_venta_pedidos
                        .ShowDialog()
                        .Dispose()
                    End With
                    MostrarIconos()
                Case "NodoPuntoVentaOrdenesCompra"
                    With frmArchivos_parametros_local_punto_venta_orden_compra
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoComprobantes"
                    With frmArchivos_parametros_local_comprobantes
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoTipoPrecioVentaManual"
                    With frmArchivos_parametros_local_tipo_precio_venta_manual
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoTipoValidacionDocumentosAFIP"
                    With frmArchivos_parametros_local_tipo_validar_cuit_padron_afip
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoNumeroAlmacenVentas"
                    With frmArchivos_parametros_local_numero_almacen
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoNumeroCaja"
                    With frmArchivos_parametros_local_numero_caja
                        .ShowDialog()
                        .Dispose()
                    End With
                ' From this case on, only NodoLocalFacturacionTipoActividad, NodoPuntoVentasOtros
                ' and NodoLocalImpresoraFacturas have a branch in MostrarIconos. The icons of the
                ' other nodes opened below are never repainted by this form.
                Case "NodoAdvertenciasStock"
                    With frmArchivos_parametros_local_advertencias_stock
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoOpcionesVisuales"
                    With frmArchivos_parametros_local_opciones_visuales
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoAlertaPrecioVencido"
                    With frmArchivos_parametros_local_alertas_precios_vencidos
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoLongitudPLU"
                    ' The node NodoLongitudPLU opens
                    ' frmArchivos_parametros_longitud_codigo_pesables, a name outside the
                    ' frmArchivos_parametros_local_ series. Search for it by that exact name.
                    With frmArchivos_parametros_longitud_codigo_pesables
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoLocalVenderConEscaner"
                    With frmArchivos_parametros_local_vender_con_escaner
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoLocales"
                    With frmArchivos_parametros_locales
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoLocalFacturacionTipoActividad"
                    With frmArchivos_parametros_local_tipo_actividad
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoLocalFacturacionLeerSaldoCadaVenta"
                    With frmArchivos_parametros_local_leer_saldo_cuenta_corriente_en_cada_venta
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoLocalFacturacionFormatoImpresionFE"
                    With frmArchivos_parametros_local_formato_factura_electronica
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoLocalFacturacionFormatoImpresionFacturasX"
                    With frmArchivos_parametros_local_formato_facturas_x
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoLocalFacturacionTipoConceptoFacturaVenta"
                    With frmArchivos_parametros_local_tipo_concepto_facturas_venta
                        .ShowDialog()
                        .Dispose()
                    End With
                Case "NodoLocalTesoreriaFormatoRecibosX"
                    With frmArchivos_parametros_local_formato_impresion_recibos_x
                        .ShowDialog()
                        .Dispose()

                    End With
                Case "NodoPantallaInicio"
                    With frmArchivos_parametros_local_pantalla_inicio
                        .ShowDialog()
                        .Dispose()

                    End With
                Case "NodoPedirObservacionesRemitosR"
                    With frmArchivos_parametros_local_pedir_observaciones_remitos_r
                        .ShowDialog()
                        .Dispose()

                    End With
                Case "NodoPuntoVentasOtros"
                    ' NodoPuntoVentasOtros is the only case that opens a form with the frmPV_
                    ' prefix. Its icon follows PUNTO_VENTA_OTROS in MostrarIconos.
                    With frmPV_Archivos_parametros_punto_venta_comprobantes1001
                        .ShowDialog()
                        .Dispose()

                    End With
                Case "NodoLocalImpresoraFacturas"
                    With frmArchivos_parametros_local_impresora_factura_electronica
                        .ShowDialog()
                        .Dispose()

                    End With
                Case "NodoLocalRutaLogoComprobantes"
                    With frmArchivos_parametros_local_ruta_logo_comprobantes
                        .ShowDialog()
                        .Dispose()
                    End With
            End Select

            ' Runs after whichever dialog closed, so a value saved in that dialog shows as a
            ' changed icon right away. It also runs when no Case matched, and then only repaints
            ' from the current configuration.
            MostrarIconos()

        End If
    End Sub

    ''' <summary>
    ''' Fires both for the Salir button and for the window's close box, because cmdSalir only calls
    ''' Close.
    ''' </summary>
    Private Sub frmArchivosParametros_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ''Si debo reiniciar el programa porque modifique los parametros. Agrego el 30-7-2020
        If flag_reiniciar Then
            ' Ending the process is how changes that need a restart are applied. The message tells
            ' the user the changes take effect the next time the application is opened.
            Dim mensaje As String = "Ha hecho modificaciones en los parámetros. Los cambios tendrán efecto la próxima vez que abra la aplicación." + vbNewLine + vbNewLine + "Haga click en Aceptar para cerrarla."
            ' After OK, the VB End statement stops the whole process at once. Later closing steps
            ' and any other open forms get no normal shutdown.
            MessageBox.Show(mensaje, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ''Cierro la aplicacion.
            End
        End If
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each branch sets ImageIndex and SelectedImageIndex to the same value, so a node's image does
    ''' not change when it is selected. Every key looked up must exist as a direct child of
    ''' tv.Nodes(0): Nodes(key) returns Nothing for an unknown key, and setting a property on
    ''' Nothing throws. Numeric settings count as set when they differ from their type's MinValue,
    ''' strings when they are not empty, and the list when it has items. Example: NUMERO_CAJA = 3
    ''' differs from -32768 and gets image 1, while NUMERO_CAJA = Short.MinValue gets image 2.
    ''' </summary>
    Private Sub MostrarIconos()
        ''Proxy
        If ZenlaNix.oConfiguracionLocal.PROXY_URI <> "" Then
            tv.Nodes(0).Nodes("NodoProxy").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoProxy").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoProxy").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoProxy").SelectedImageIndex = 2
        End If
        ''Impresora fiscal
        If ZenlaNix.oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL <> Short.MinValue Then
            tv.Nodes(0).Nodes("NodoImpresoraFiscal").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoImpresoraFiscal").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoImpresoraFiscal").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoImpresoraFiscal").SelectedImageIndex = 2
        End If

        ' An empty TIPOS_COMPROBANTES_VENTA list gives image 2. One or more entries give image 1,
        ' whatever those entries hold.
        If ZenlaNix.oConfiguracionLocalEmpresa.TIPOS_COMPROBANTES_VENTA.Count <> 0 Then
            tv.Nodes(0).Nodes("NodoComprobantes").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoComprobantes").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoComprobantes").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoComprobantes").SelectedImageIndex = 2
        End If

        ''Punto de venta Remitos X
        If ZenlaNix.oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_X <> Short.MinValue Then
            tv.Nodes(0).Nodes("NodoPuntoVentaRemitosX").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoPuntoVentaRemitosX").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoPuntoVentaRemitosX").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoPuntoVentaRemitosX").SelectedImageIndex = 2
        End If

        ''Punto de venta Remitos R
        If ZenlaNix.oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_R <> Short.MinValue Then
            tv.Nodes(0).Nodes("NodoPuntoVentaRemitosR").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoPuntoVentaRemitosR").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoPuntoVentaRemitosR").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoPuntoVentaRemitosR").SelectedImageIndex = 2
        End If
        ''Punto de venta Recibos X
        If ZenlaNix.oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_RECIBOS_X <> Short.MinValue Then
            tv.Nodes(0).Nodes("NodoPuntoVentaRecibosX").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoPuntoVentaRecibosX").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoPuntoVentaRecibosX").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoPuntoVentaRecibosX").SelectedImageIndex = 2
        End If
        ''Punto de venta presupuestos
        If ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_PRESUPUESTOS <> Integer.MinValue Then
            tv.Nodes(0).Nodes("NodoPuntoVentaPresupuestos").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoPuntoVentaPresupuestos").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoPuntoVentaPresupuestos").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoPuntoVentaPresupuestos").SelectedImageIndex = 2
        End If
        ''Punto de venta para ordenes de pago
        If ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_ORDENES_PAGO <> Integer.MinValue Then
            tv.Nodes(0).Nodes("NodoPuntoVentaOrdenesPago").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoPuntoVentaOrdenesPago").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoPuntoVentaOrdenesPago").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoPuntoVentaOrdenesPago").SelectedImageIndex = 2
        End If
        ''Punto de venta para liquidaciones de compra
        If ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_LIQUIDACION_COMPRA <> Integer.MinValue Then
            tv.Nodes(0).Nodes("NodoPuntoVentaLiquidacionesCompra").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoPuntoVentaLiquidacionesCompra").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoPuntoVentaLiquidacionesCompra").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoPuntoVentaLiquidacionesCompra").SelectedImageIndex = 2
        End If
        ''Punto de venta para Nro almacen
        If ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_ALMACEN <> Short.MinValue Then
            tv.Nodes(0).Nodes("NodoNumeroAlmacenVentas").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoNumeroAlmacenVentas").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoNumeroAlmacenVentas").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoNumeroAlmacenVentas").SelectedImageIndex = 2
        End If

        ''Punto de venta para facturas por lista
        If ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS <> Integer.MinValue Then
            tv.Nodes(0).Nodes("NodoPuntoVentaFacturacionListas").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoPuntoVentaFacturacionListas").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoPuntoVentaFacturacionListas").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoPuntoVentaFacturacionListas").SelectedImageIndex = 2
        End If

        ' These two nodes always get image 1 and no configuration value is read for them, so their
        ' icon never shows image 2.
        tv.Nodes(0).Nodes("NodoTipoPrecioVentaManual").ImageIndex = 1
        tv.Nodes(0).Nodes("NodoTipoPrecioVentaManual").SelectedImageIndex = 1

        tv.Nodes(0).Nodes("NodoTipoValidacionDocumentosAFIP").ImageIndex = 1
        tv.Nodes(0).Nodes("NodoTipoValidacionDocumentosAFIP").SelectedImageIndex = 1

        ''Numero de caja
        If ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_CAJA <> Short.MinValue Then
            tv.Nodes(0).Nodes("NodoNumeroCaja").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoNumeroCaja").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoNumeroCaja").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoNumeroCaja").SelectedImageIndex = 2
        End If

        ''Tipo de puntos de venta
        ''----------------------------

        ''Punto de venta para pedidos
        If ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_PEDIDOS <> Integer.MinValue Then
            tv.Nodes(0).Nodes("NodoPuntoVentaPedidos").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoPuntoVentaPedidos").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoPuntoVentaPedidos").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoPuntoVentaPedidos").SelectedImageIndex = 2
        End If
        ''Punto de venta para ordenes de compra
        If ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_ORDEN_COMPRA <> Integer.MinValue Then
            tv.Nodes(0).Nodes("NodoPuntoVentaOrdenesCompra").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoPuntoVentaOrdenesCompra").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoPuntoVentaOrdenesCompra").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoPuntoVentaOrdenesCompra").SelectedImageIndex = 2
        End If

        ''Tipo de Actividad
        If ZenlaNix.oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD <> Fenix_Datos_GT.mTiposGeneral.TiposActividadENUM._NO_DEFINIDO_ Then
            tv.Nodes(0).Nodes("NodoLocalFacturacionTipoActividad").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoLocalFacturacionTipoActividad").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoLocalFacturacionTipoActividad").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoLocalFacturacionTipoActividad").SelectedImageIndex = 2
        End If


        ''Tipo de puntos de venta
        ''----------------------------
        ''Punto de venta para otros
        If ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_OTROS <> Integer.MinValue Then
            tv.Nodes(0).Nodes("NodoPuntoVentasOtros").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoPuntoVentasOtros").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoPuntoVentasOtros").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoPuntoVentasOtros").SelectedImageIndex = 2
        End If

        ''--------------------------
        ''Impresoras
        If ZenlaNix.oConfiguracionLocalEmpresa.IMPRESORA_FACTURAS_ELECTRONICAS <> "" Then
            tv.Nodes(0).Nodes("NodoLocalImpresoraFacturas").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoLocalImpresoraFacturas").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoLocalImpresoraFacturas").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoLocalImpresoraFacturas").SelectedImageIndex = 2
        End If

    End Sub
End Class
