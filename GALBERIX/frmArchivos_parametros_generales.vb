' Shows a tree of configuration settings. Double-clicking a node opens a modal dialog for that
' setting, after a permission check. Each node's icon shows whether its parameter has a value
' stored for the current CUIT record. Load expands the tree and paints the icons, and every
' double-click repaints them once its dialog closes, so the tree reflects what the dialog saved.
' Closing the form with flag_reiniciar raised shows a notice and ends the whole application rather
' than just this window.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Seguridad_SQLServer_GT.oSeguridad
Imports Fenix_Mensajes_Pantalla.oMessageBox

Public Class frmArchivos_parametros_generales
    ''' <summary>
    ''' Read only in FormClosing within this class. When True, closing this form stops the entire
    ''' process. The notice shown there says parameter changes apply the next time the application
    ''' starts.
    ''' </summary>
    Public flag_reiniciar As Boolean = False

#Region "load, doubleclick y cerrar formulario"

    ''' <summary>
    ''' Expands the tree before painting icons, then scrolls the global node into view.
    ''' EnsureVisible expands its parents and scrolls to it, but it does not change tv.SelectedNode.
    ''' </summary>
    Private Sub frmArchivosParametros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Expands every node first, so the full set of parameters and their icons is visible when
        ' the form opens.
        tv.ExpandAll()
        ' Paints the initial status icons. MostrarIconos looks up nodes by name from tv.Nodes(0).
        ' If a designer key it uses is renamed, the lookup yields Nothing and Load throws here.
        MostrarIconos()
        ' seleccionar el nodo general
        tv.Nodes("NodoGlobal").EnsureVisible()
    End Sub

    ''' <summary>
    ''' Routes a double-clicked node to its settings dialog by matching the node's Name key, not its
    ''' text. Keys with no Case, such as category nodes, open nothing but still reach the icon
    ''' refresh at the end. Every dialog is shown modally, so this handler waits until the user
    ''' closes it.
    ''' </summary>
    Private Sub tv_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tv.NodeMouseDoubleClick
        ' The permission check runs before the node key is examined. A user without modify rights
        ' on GESTION > ARCHIVOS > PARAMETROS gets no dialog for any node, and the icon refresh
        ' after the Select is skipped too.
        If Not MODIFICAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "PARAMETROS") Then
            Exit Sub
        End If
        Select Case e.Node.Name
            Case "NodoImprimirVentasCuentaCorriente"
                ' The form names here act as default instances. ShowDialog blocks until the dialog
                ' closes. Dispose then discards that instance, so the next double-click builds a
                ' fresh dialog that reloads its values instead of showing what was left on screen.
                With frmArchivos_parametros_ventas_cuenta_corriente
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoAjustarFacturasTipoA"
                With frmArchivos_parametros_ajustar_facturas_tipo_A
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoCodigoListaPreciosTiques"
                With frmArchivos_parametros_lista_precios_tiques
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoCodigoListaPreciosFacturasB"
                With frmArchivos_parametros_lista_precios_facturas_B
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoCodigoListaPreciosFacturasA"
                With frmArchivos_parametros_lista_precios_facturas_A
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoCertificadoDigital"
                ' The certificate dialog's result feeds the NodoCertificadoDigital icon, which
                ' MostrarIconos colors by whether a certificate object is returned for the current
                ' CUIT.
                With frmArchivos_parametros_importar_certificadoX509
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoWebServices"
                With frmArchivos_parametros_tipo_web_service
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoLongitudDescripcionItems"
                With frmArchivos_parametros_longitud_descripcion_items
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoTriplicaComprobantes"
                With frmArchivos_parametros_triplica_facturas
                    .ShowDialog()
                    .Dispose()
                End With

            Case "NodoDecimales"
                With frmArchivos_parametros_decimales
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoSmtp"
                With frmArchivos_parametros_servidorSMTP
                    .ShowDialog()
                    .Dispose()
                End With

            Case "NodoContabilizaCostos"
                With frmArchivos_parametros_habilita_registro_costos
                    .ShowDialog()
                    .Dispose()
                End With

            Case "NodoCuentaCostoMercaderiaVendida"
                With frmArchivos_parametros_costos_registro_cuenta_costo_mercaderia_vendida
                    .ShowDialog()
                    .Dispose()
                End With

            Case "NodoPuntosVenta"
                With frmArchivos_parametros_puntos_venta
                    .ShowDialog()
                    .Dispose()
                End With

            Case "NodoPerfilesVentas"
                With frmArchivos_parametros_perfiles_ventas1
                    .ShowDialog()
                    .Dispose()
                End With

            ' One dialog serves five nodes. PARAMETRO_TIPO must be set before ShowDialog so the
            ' dialog knows which template it edits. For example, NodoFormatoFacturaB passes
            ' "FACTURA_B". Because the instance is disposed afterwards, a value set by one node
            ' never carries over to another.
            Case "NodoFormatoFacturaA"
                With frmArchivos_formato_preimpreso
                    .PARAMETRO_TIPO = "FACTURA_A"
                    .ShowDialog()
                    .Dispose()
                End With

                ' Refreshes icons right after the template dialog. The call after End Select runs
                ' as well, so the format nodes are recomputed twice per double-click with the same
                ' result.
                MostrarIconos()
            Case "NodoFormatoFacturaB"
                With frmArchivos_formato_preimpreso
                    .PARAMETRO_TIPO = "FACTURA_B"
                    .ShowDialog()
                    .Dispose()
                End With
                MostrarIconos()
            Case "NodoFormatoFacturaC"
                With frmArchivos_formato_preimpreso
                    .PARAMETRO_TIPO = "FACTURA_C"
                    .ShowDialog()
                    .Dispose()
                End With
                MostrarIconos()
            Case "NodoFormatoRemitosR"
                With frmArchivos_formato_preimpreso
                    .PARAMETRO_TIPO = "REMITO_R"
                    .ShowDialog()
                    .Dispose()
                End With
                MostrarIconos()
            Case "NodoFormatoRemitosX"
                With frmArchivos_formato_preimpreso
                    .PARAMETRO_TIPO = "REMITO_X"
                    .ShowDialog()
                    .Dispose()
                End With
                MostrarIconos()
            ' The presupuesto validity dialog is followed by its own refresh, which is likewise
            ' repeated after End Select.
            Case "NodoDiasVigenciaPresupuesto"
                With frmArchivos_parametros_dias_vigencia_presupuesto
                    .ShowDialog()
                    .Dispose()
                End With
                MostrarIconos()

            ' Opens the supervisor password dialog. No icon in MostrarIconos depends on this
            ' setting.
            Case "NodoContraseniaSupervisorCajas"
                With frmArchivos_parametros_globales_contrasena_supervisor_cajas
                    .ShowDialog()
                    .Dispose()
                End With

            ' The NodoFechaFacturaFE icon turns to index 1 once a date other than Date.MinValue is
            ' stored.
            Case "NodoFechaFacturaFE"
                With frmArchivos_prarametros_cambiar_fecha_fe
                    .ShowDialog()
                    .Dispose()
                End With

            Case "NodoLeyendaVentaCuentaCorriente"
                With frmArchivos_parametros_ventas_leyenda_cuenta_corriente
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoFormulasTributos"
                With frmArchivos_parametros_impuestos_ventas
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoTipoControlFacturacionRemitos"
                With frmArchivos_parametros_tipo_control_facturacion_remitos
                    .ShowDialog()
                    .Dispose()
                End With

            Case "NodoTipoControlFacturacionRecepcionCompra"
                With frmArchivos_parametros_tipo_control_facturacion_recepcion_compra
                    .ShowDialog()
                    .Dispose()
                End With

            Case "NodoDatosTransporteRemitoVenta"
                With frmArchivos_parametros_pedir_datos_transportista_remitos_venta
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoLongitudPLU"
                With frmArchivos_parametros_longitud_codigo_pesables
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoUnidadesNegocio"
                With frmArchivos_metadatos_unidades_negocio
                    .ShowDialog()
                    .Dispose()
                End With

            Case "NodoEstablecimientos"
                With frmArchivos_parametros_establecimientos
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoDecimalesPreciosDesatendidos"
                With frmArchivos_parametros_decimales_precio_desatendido
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoLogotipo"
                With frmArchivos_parametros_logotipo
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoTipoFormatoLibroIVA"
                With frmArchivos_parametros_formato_libro_iva
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoFirmaDigitalRecibosX"
                With frmArchivos_parametros_firma_recibos
                    .ShowDialog()
                    .Dispose()
                End With
            Case "NodoTipoIngresosBrutos"
                With frmArchivos_parametros_tipo_ingresos_brutos
                    .ShowDialog()
                    .Dispose()
                End With
            ' When SELECT_NUMERO_LOCAL is nonzero, the error message tells the user to change
            ' these limits on the central server. The dialog still opens afterwards, because the
            ' message does not exit the handler.
            Case "NodoMaximosPorComprobante"
                With frmArchivos_parametros_tablas_constantes_maximos_por_comprobante
                    If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
                        MostrarError("Actualice estos parametros en el servidor (GT Central) y luego actualice las tablas en cada punto de venta.", "ARCHIVOS > PARAMETROS > PARAMETROS", "", Nothing)
                    End If
                    .ShowDialog()
                    .Dispose()
                End With

            ' Same nonzero check and message as the previous case, placed before the With block.
            ' The outcome is the same: the warning is shown first, then the dialog opens
            ' regardless.
            Case "NodoImportesMaximosSinIdentificarComprador"
                If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
                    MostrarError("Actualice estos parametros en el servidor (GT Central) y luego actualice las tablas en cada punto de venta.", "ARCHIVOS > PARAMETROS > PARAMETROS", "", Nothing)
                End If

                With frmArchivos_parametros_tablas_constantes_maximos_sin_identificar_comprador
                    .ShowDialog()
                    .Dispose()
                End With

            Case "NodoLocales"
                With frmArchivos_parametros_locales
                    .ShowDialog()
                    .Dispose()
                End With
        End Select
        ' Runs after every handled double-click, matched or not, so any dialog that saved a value
        ' is reflected in the tree before control returns.
        MostrarIconos()
    End Sub


    ''' <summary>
    ''' Handles every close path, including cmdSalir and the window's close box. With flag_reiniciar
    ''' True, the message is shown and End then terminates the application immediately, so nothing
    ''' after this handler in the close sequence runs.
    ''' </summary>
    Private Sub frmArchivosParametros_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If flag_reiniciar Then
            MessageBox.Show( _
            "Ha hecho modificaciones en los parámetros. Los cambios tendrán efecto la próxima vez que abra la aplicación." & _
            vbCrLf & vbCrLf & _
            "Haga click en Aceptar para cerrarla.", _
            "ATENCION", _
            MessageBoxButtons.OK, _
            MessageBoxIcon.Information)

            End
        End If
    End Sub

#End Region

#Region "TOOLBARS y BOTONES"

    ''' <summary>
    ''' Close raises FormClosing, so leaving through this button can also end the whole application
    ''' when flag_reiniciar is set.
    ''' </summary>
    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Recomputes every status icon from the database on each call, with one query per parameter.
    ''' Each query is keyed by mDB.REGISTRO_CUIT, except the two count queries. ImageIndex and
    ''' SelectedImageIndex are always set together so the icon does not change when a node is
    ''' selected. Index 1 marks a configured value. A missing value uses index 3 for points of sale,
    ''' certificate and web service, and index 2 for the others. Nodes are reached by fixed name
    ''' paths under tv.Nodes(0), so moving a node in the designer requires updating its path here.
    ''' </summary>
    Private Sub MostrarIconos()

        'Si hay puntos de venta cargados
        If oTABLA_PUNTOS_VENTA.SELECT_COUNT <> 0 Then
            ' Any nonzero count of points of sale counts as configured. For example, a count of 1
            ' gives index 1, and a count of 0 gives index 3.
            tv.Nodes(0).Nodes("NodoPuntosVenta").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoPuntosVenta").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoPuntosVenta").ImageIndex = 3
            tv.Nodes(0).Nodes("NodoPuntosVenta").SelectedImageIndex = 3
        End If

        'Si existe el certificado X.509
        If oTABLA_CUITS.SELECT_FE_CERTIFICADO_X509(mDB.REGISTRO_CUIT) IsNot Nothing Then
            ' The certificate counts as present when the lookup returns an object. Nothing for the
            ' current CUIT gives index 3.
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoFE").Nodes("NodoCertificadoDigital").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoFE").Nodes("NodoCertificadoDigital").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoFE").Nodes("NodoCertificadoDigital").ImageIndex = 3
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoFE").Nodes("NodoCertificadoDigital").SelectedImageIndex = 3
        End If

        'Si existe el webService 
        If oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT) <> 0 Then
            ' A web service type of 0 means none has been chosen, so it gets index 3. Any other
            ' type value gives index 1.
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoFE").Nodes("NodoWebServices").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoFE").Nodes("NodoWebServices").SelectedImageIndex = 1
        Else

            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoFE").Nodes("NodoWebServices").ImageIndex = 3
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoFE").Nodes("NodoWebServices").SelectedImageIndex = 3
        End If


        'Si hay configurado algun smtp
        If oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MAIL(mDB.REGISTRO_CUIT) <> "" Then
            ' The SMTP node counts as configured when the stored mail address is non-empty.
            ' Otherwise it gets index 2.
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoFE").Nodes("NodoSmtp").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoFE").Nodes("NodoSmtp").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoFE").Nodes("NodoSmtp").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoFE").Nodes("NodoSmtp").SelectedImageIndex = 2
        End If


        'Si hay perfiles de ventas
        If oTABLA_PERFILES_VENTA.SELECT_COUNT() <> 0 Then
            ' Any nonzero count of sales profiles gives index 1. Zero profiles give index 2.
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoPerfilesVentas").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoPerfilesVentas").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoPerfilesVentas").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoPerfilesVentas").SelectedImageIndex = 2
        End If

        'Si se imprimen facturas por triplicados
        'siempre esta seteado
        tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoTriplicaComprobantes").ImageIndex = 1
        ' These two nodes are painted with index 1 unconditionally, with no query, because their
        ' settings always hold a value.
        tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoTriplicaComprobantes").SelectedImageIndex = 1
        tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoDecimales").ImageIndex = 1
        tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoDecimales").SelectedImageIndex = 1


        'si hay plantillas de facturas A, B y C
        If oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_A(mDB.REGISTRO_CUIT) <> "" Then
            ' Each invoice template check treats a non-empty stored format as present. The A, B
            ' and C checks are independent, so each node can differ.
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoFacturaA").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoFacturaA").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoFacturaA").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoFacturaA").SelectedImageIndex = 2
        End If

        ' The B template follows the same rule as A: a non-empty format gives index 1, otherwise
        ' index 2.
        If oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_B(mDB.REGISTRO_CUIT) <> "" Then
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoFacturaB").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoFacturaB").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoFacturaB").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoFacturaB").SelectedImageIndex = 2
        End If

        ' The C template follows the same rule, under the same NodoCP branch.
        If oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_C(mDB.REGISTRO_CUIT) <> "" Then
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoFacturaC").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoFacturaC").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoFacturaC").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoFacturaC").SelectedImageIndex = 2
        End If

        'si hay plantillas de remitos x y r
        If oTABLA_CUITS.SELECT_FORMATO_REMITOS_R(mDB.REGISTRO_CUIT) <> "" Then
            ' The R and X delivery note templates use the same non-empty rule. These two nodes sit
            ' under NodoCP next to the invoice templates.
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoRemitosR").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoRemitosR").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoRemitosR").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoRemitosR").SelectedImageIndex = 2
        End If

        ' The X delivery note template is checked independently of R, so one can be set while the
        ' other is not.
        If oTABLA_CUITS.SELECT_FORMATO_REMITOS_X(mDB.REGISTRO_CUIT) <> "" Then
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoRemitosX").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoRemitosX").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoRemitosX").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoCP").Nodes("NodoFormatoRemitosX").SelectedImageIndex = 2
        End If

        'Si hay tipo de control de facturación de remitos
        If oTABLA_CUITS.SELECT_TIPO_CONTROL_FACTURACION_REMITO(mDB.REGISTRO_CUIT) <> 0 Then
            ' This node sits directly under NodoVentas, not under NodoFacturacion. A control type
            ' of 0 means none is set and gives index 2.
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoTipoControlFacturacionRemitos").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoTipoControlFacturacionRemitos").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoTipoControlFacturacionRemitos").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoTipoControlFacturacionRemitos").SelectedImageIndex = 2
        End If

        'SI HAY tipo de controL facturación de recoepcion de compras
        If oTABLA_CUITS.SELECT_TIPO_CONTROL_FACTURACION_RECEPCION_COMPRA(mDB.REGISTRO_CUIT) <> 0 Then
            ' This is the only status node under NodoCompras. A purchase reception control type of
            ' 0 gives index 2, and any other value gives index 1.
            tv.Nodes(0).Nodes("NodoCompras").Nodes("NodoTipoControlFacturacionRecepcionCompra").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoCompras").Nodes("NodoTipoControlFacturacionRecepcionCompra").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoCompras").Nodes("NodoTipoControlFacturacionRecepcionCompra").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoCompras").Nodes("NodoTipoControlFacturacionRecepcionCompra").SelectedImageIndex = 2
        End If

        'Si hay días de vigencia de presupuestos
        If oTABLA_CUITS.SELECT_DIAS_VIGENCIA_PRESUPUESTO(mDB.REGISTRO_CUIT) <> -32768 Then
            ' -32768 is the value read back when no validity period is stored. Any other number,
            ' including 0 days, counts as set and gives index 1.
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoDiasVigenciaPresupuesto").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoDiasVigenciaPresupuesto").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoDiasVigenciaPresupuesto").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoDiasVigenciaPresupuesto").SelectedImageIndex = 2
        End If

        'page "Facturacion": si hay una fecha de facturas electrónicas
        If oTABLA_CUITS.SELECT_FE_FECHA_COMPROBANTES(mDB.REGISTRO_CUIT) <> Date.MinValue Then
            ' Date.MinValue means no electronic invoice date is stored. Any real date gives index
            ' 1.
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoFechaFacturaFE").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoFechaFacturaFE").SelectedImageIndex = 1
        Else

            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoFechaFacturaFE").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoFechaFacturaFE").SelectedImageIndex = 2
        End If

        'Si hay lista precio de facturas A
        If oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_FACTURAS_A(mDB.REGISTRO_CUIT) <> Integer.MinValue Then
            ' Integer.MinValue means no price list code is stored. A list code of 0 is therefore
            ' treated as set and gives index 1.
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoCodigoListaPreciosFacturasA").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoCodigoListaPreciosFacturasA").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoCodigoListaPreciosFacturasA").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoCodigoListaPreciosFacturasA").SelectedImageIndex = 2
        End If


        'page "Facturacion": si hay una lista de precios de facturas B grabada
        If oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_FACTURAS_B(mDB.REGISTRO_CUIT) <> Integer.MinValue Then
            ' The B price list uses the same Integer.MinValue rule as the A list, so code 0 still
            ' counts as set.
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoCodigoListaPreciosFacturasB").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoCodigoListaPreciosFacturasB").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoCodigoListaPreciosFacturasB").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoCodigoListaPreciosFacturasB").SelectedImageIndex = 2
        End If

        'page "Facturacion": si hay una lista de precios de tiques grabada
        If oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_TIQUES(mDB.REGISTRO_CUIT) <> Integer.MinValue Then
            ' The tiques price list uses the same Integer.MinValue rule, independently of the
            ' invoice lists.
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoCodigoListaPreciosTiques").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoCodigoListaPreciosTiques").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoCodigoListaPreciosTiques").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoVentas").Nodes("NodoFacturacion").Nodes("NodoCodigoListaPreciosTiques").SelectedImageIndex = 2
        End If

        'Si hay un logotipo
        If oTABLA_CUITS.SELECT_LOGOTIPO(mDB.REGISTRO_CUIT) IsNot Nothing Then
            ' NodoLogotipo hangs directly off the root node. It is marked set whenever a logo
            ' object is returned for the current CUIT.
            tv.Nodes(0).Nodes("NodoLogotipo").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoLogotipo").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoLogotipo").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoLogotipo").SelectedImageIndex = 2
        End If

        ' The cost account node under NodoCostos uses Integer.MinValue as "no account". The
        ' sibling NodoContabilizaCostos has no icon update here, so it keeps its designer image.
        If oTABLA_CUITS.SELECT_REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA(mDB.REGISTRO_CUIT) <> Integer.MinValue Then
            tv.Nodes(0).Nodes("NodoCostos").Nodes("NodoCuentaCostoMercaderiaVendida").ImageIndex = 1
            tv.Nodes(0).Nodes("NodoCostos").Nodes("NodoCuentaCostoMercaderiaVendida").SelectedImageIndex = 1
        Else
            tv.Nodes(0).Nodes("NodoCostos").Nodes("NodoCuentaCostoMercaderiaVendida").ImageIndex = 2
            tv.Nodes(0).Nodes("NodoCostos").Nodes("NodoCuentaCostoMercaderiaVendida").SelectedImageIndex = 2
        End If
    End Sub
#End Region


End Class
