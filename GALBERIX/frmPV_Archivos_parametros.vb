''' <summary>
''' Shows a tree of parameter entries for the point of sale, where double-clicking an entry opens
''' that entry's settings dialog. On load and after each dialog closes, MostrarIconos sets icons on
''' three entries to show whether the matching setting has a value in the ZenlaNix configuration
''' objects. When the window closes with flag_reiniciar set, it tells the user that the changes
''' apply on the next start, then ends the whole application.
''' </summary>
Public Class frmPV_Archivos_parametros

    ''' <summary>
    ''' Only read when the form closes: True makes the close end the whole program instead of only
    ''' this window.
    ''' </summary>
    Public flag_reiniciar As Boolean = False


    Private Sub frmArchivosParametros_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Nodes are expanded before EnsureVisible scrolls to NodoTablaParametros, and
        ' MostrarIconos needs the nodes it looks up by key to be in the tree.
        tv.ExpandAll()
        Call MostrarIconos()
        tv.Nodes("NodoTablaParametros").EnsureVisible()
    End Sub

    Private Sub tv_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tv.NodeMouseDoubleClick
        ' Nodes are matched by their Name key, not their text. A name that has no case here opens
        ' nothing, but the icons are still refreshed below.
        Select Case e.Node.Name
            Case "NodoParametrosConexionServidorCentral"
                ' Each form is used through its default instance. ShowDialog blocks until the user
                ' closes it, and Dispose means the next double-click gets a new instance with
                ' freshly loaded fields.
                With frmPV_Archivos_parametros_servidor
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoPuntoVentaTique"
                With frmPV_Archivos_parametros_punto_venta_tique
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoImagenLogoPuntoVenta"
                With frmPV_Archivos_parametros_logopv
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoCodigoMedioPagoAbreviado"
                With frmPV_Archivos_parametros_codigo_medio_pago_abreviado
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoTipoComprobanteInicialPuntoVenta"
                With frmPV_Archivos_parametros_tipo_comprobante_inicial
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoOpcionesInicio"
                With frmPV_Archivos_parametros_opciones_inicio
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoImpresoraCajaConsumidorFinal"
                With frmPV_Archivos_parametros_impresora_caja_consumidor_final
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoImprimirAutomaticamenteComprobante1001"
                With frmPV_Archivos_parametros_impresion_automatica_comprobante_1001
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoImprimirAutomaticamenteFacturaElectronicaCajaConsumidorFinal"
                With frmPV_Archivos_parametros_impresion_automatica_factura_electronica
                    .ShowDialog()
                    .Dispose()
                End With
            ' Opens the same dialog as NodoPuntoVentaTique, so the two nodes edit the same
            ' settings.
            Case "NodoPuntoVentaCajaTiques"
                With frmPV_Archivos_parametros_punto_venta_tique
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoPuntoVentasOtros"
                With frmPV_Archivos_parametros_punto_venta_comprobantes1001
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoPuntoVentaCajaFacturaElectronica"
                With frmPV_Archivos_parametros_punto_facturas_electronicas
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoLocalFacturacionFormatoImpresionFECajaCF"
                With frmPV_Archivos_parametros_formato_factura_electronica
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoLocalFacturacionFormatoImpresionFacturaX"
                With frmPV_Archivos_parametros_formato_otros_comprobantes_X
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoEImpresionInstantanea"
                With frmPV_Archivos_parametros_impresion_impresora_fiscal_instantanea
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoBotonPuntoVenta"
                With frmPV_Archivos_parametros_impresion_boton_punto_venta
                    .ShowDialog()
                    .Dispose()
                End With
        End Select
        ' A dialog may have changed the logo path, payment code or initial voucher type, so the
        ' icons are recomputed after any double-click.
        Call MostrarIconos()

    End Sub

    Private Sub frmArchivosParametros_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The End statement stops the process at once. Code after it, and any other form's closing
        ' handlers, do not run, and the close cannot be cancelled.
        If flag_reiniciar Then
            MessageBox.Show("Ha hecho modificaciones en los parámetros. Los cambios tendrán efecto la próxima vez que abra la aplicación." & vbCrLf & vbCrLf & "Haga click en Aceptar para cerrarla.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End
        End If
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        ' Close raises FormClosing, so the restart check above also runs for this button.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each of the three checks uses image index 1 when the setting has a value and 2 when it does
    ''' not. For example, PATH_LOGO_PV = "" gives index 2. The nodes are found by key under the
    ''' first root node, and a missing key gives Nothing, which fails on the property set.
    ''' </summary>
    Private Sub MostrarIconos()
        If ZenlaNix.oConfiguracionLocal.PATH_LOGO_PV <> "" Then
            tv.Nodes(0).Nodes("NodoImagenLogoPuntoVenta").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoImagenLogoPuntoVenta").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoImagenLogoPuntoVenta").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoImagenLogoPuntoVenta").SelectedImageIndex = 2
        End If
        ' Short.MinValue marks a payment code that is not set, so 0 still counts as set here.
        If ZenlaNix.oConfiguracionLocalEmpresa.CODIGO_MEDIO_PAGO_ABREVIADO <> Short.MinValue Then
            tv.Nodes(0).Nodes("NodoCodigoMedioPagoAbreviado").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoCodigoMedioPagoAbreviado").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoCodigoMedioPagoAbreviado").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoCodigoMedioPagoAbreviado").SelectedImageIndex = 2
        End If
        ' For the initial voucher type, zero is the value treated as not set.
        If ZenlaNix.oConfiguracionLocalEmpresa.TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA <> 0 Then
            tv.Nodes(0).Nodes("NodoTipoComprobanteInicialPuntoVenta").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoTipoComprobanteInicialPuntoVenta").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoTipoComprobanteInicialPuntoVenta").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoTipoComprobanteInicialPuntoVenta").SelectedImageIndex = 2
        End If
    End Sub
End Class
