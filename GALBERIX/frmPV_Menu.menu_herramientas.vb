' Menu handlers for the point-of-sale main form, covering tools, file tables, security and fiscal
' printer reports. Many handlers first call oSeguridad.INGRESO with the current user and a system,
' menu and module triple, and return when it answers False. They then either show a child form
' non-modally, attached to this form as MDI parent when INTERFAZ_MDI is set, or show a form
' modally and dispose it. A few handlers work on SQL Server directly: they rewrite item codes
' across related tables in one transaction, reset the remito counter and withdraw delete rights.
' Module-level objects such as mDB, oSeguridad and oMovimientosVentasFacturacion carry the user,
' connection and document state between these handlers and the forms they open.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix.oConfiguracionLocal
Imports ZenlaNix.oConfiguracionLocalEmpresa
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Encripta_Lib
Imports System.Data.SqlClient

Partial Public Class frmPV_Menu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts a new sales invoice from an existing budget. The sequence is a permission check,
    ''' clearing the references left by an earlier invoice, picking a budget, picking a voucher
    ''' type, and then Nuevo. Cancelling either picker ends the handler without creating anything.
    ''' </summary>
    Private Sub MovimientosFacturaPrespuestoToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles MovimientosFacturaPrespuestoToolStripMenuItem4.Click

        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") = False Then
            Return
        End If

        ' These resets happen before the budget search so that a new invoice never inherits the
        ' invoice number, record or order reference of a document opened earlier. Integer.MinValue
        ' is the "no value" marker used by these properties, while the local number uses 0.
        oMovimientosVentasFacturacion.NUMERO_LOCAL_FACTURA = 0
        oMovimientosVentasFacturacion.REGISTRO_FACTURA = Integer.MinValue
        oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PEDIDO = Integer.MinValue

        Try

            oBuscar_ventas_presupuestos.Buscar()

            ' A REGISTRO of 0 after Buscar is taken as "no budget chosen". This covers the user
            ' closing the search without a selection.
            If oBuscar_ventas_presupuestos.REGISTRO = 0 Then
                Return
            End If

            ' Both the local number and the record of the chosen budget are copied, so Nuevo can
            ' link the invoice back to its source budget.
            oMovimientosVentasFacturacion.REFERENCIA_NUMERO_LOCAL_PRESUPUESTO = oBuscar_ventas_presupuestos.NUMERO_LOCAL
            oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PRESUPUESTO = oBuscar_ventas_presupuestos.REGISTRO

            ' Buscar returns Short.MinValue when no voucher type was chosen. Any other value is
            ' read back through TIPO_COMPROBANTE and passed to Nuevo.
            If oMovimientos_ventas_facturas_dialogo_tipo_comprobante.Buscar() = Short.MinValue Then
                Return
            End If

            oMovimientosVentasFacturacion.Nuevo(oMovimientos_ventas_facturas_dialogo_tipo_comprobante.TIPO_COMPROBANTE)

        Catch ex As Exception
            ' Any exception from the search, the dialog or Nuevo lands here. The user sees the
            ' message together with a hint about a lost connection to the central server.
            oMessageBox.MostrarExepcion("No se pudo iniciar una nueva factura desde Presupuestos.", "MOVIMIENTOS > VENTAS > FACTURACION > Desde presupuestos", ex, "Es posible que se haya perdido conexión con el Servidor central.")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the voucher correlativity tool. Unlike most tool handlers, it runs no
    ''' oSeguridad.INGRESO check first.
    ''' </summary>
    Private Sub ControlECorrelatividadDeFacturasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasControlDeCorrelatividadDeComprobantesToolStripMenuItem.Click

        With frmHerramientasVentasCorrelatividadComprobanes
            ' With INTERFAZ_MDI set, the form becomes a child of this menu. Otherwise it opens as
            ' a free top-level window. Focus brings it forward when it was already open.
            If INTERFAZ_MDI = True Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub HerramientasVentasCanceladasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasVentasCanceladasToolStripMenuItem.Click

        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "HERRAMIENTAS", "VENTAS CANCELADAS") = False Then
            Return
        End If

        With frmHerramientas_ventas_canceladas
            If INTERFAZ_MDI = True Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub SeguridadCambiarContraseniaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeguridadCambiarContraseniaToolStripMenuItem.Click
        oSeguridad.CambiarPassword()
    End Sub

    ''' <summary>
    ''' Modal forms opened through their default instance are disposed after closing. The next click
    ''' then builds a new instance instead of reusing the old one's state.
    ''' </summary>
    Private Sub HerramientasTerminalDeConsultaDePreciosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasTerminalDeConsultaDePreciosToolStripMenuItem.Click

        With frmTerminalConsultaPrecios
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    Private Sub TablaFamiliasToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles TablaFamiliasToolStripMenuItem4.Click


        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "FAMILIAS DE ITEMS") = False Then
            Return
        End If

        With frmArchivos_familias
            If INTERFAZ_MDI = True Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub ConsultaAlWebSericeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConsultaAlWebSericeToolStripMenuItem.Click

        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "HERRAMIENTAS", "CONSULTAS AL WEB SERVICE") = False Then
            Return
        End If

        ' The web service query form needs a web service type configured for the current CUIT
        ' record. When SELECT_FE_TIPO_WEBSERVICE returns NINGUNO, the user is sent to the
        ' parameters screen and the form is not opened.
        If oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT) = TiposWebServicesEnum.NINGUNO Then
            MessageBox.Show("No ha configurado el Tipo de Web Service. Diríjase a Archivos->Parámetros->URL del Web Service", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return
        End If

        With frmHerramientas_consultas_web_service
            If INTERFAZ_MDI = True Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub

    ''' <summary>
    ''' Switches to the central menu. This form is hidden while frmMenu runs modally and is shown
    ''' again only after frmMenu closes and is disposed.
    ''' </summary>
    Private Sub GTCentralToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MovimientosGTCentralToolStripMenuItem.Click

        Me.Hide()

        With frmMenu

            ' The central menu's container mode follows INTERFAZ_MDI. In the non-MDI case its
            ' window state is also forced back to Normal.
            If INTERFAZ_MDI Then
                .IsMdiContainer = True
            Else
                .WindowState = FormWindowState.Normal
                .IsMdiContainer = False
            End If

            ' The final-consumer cash menu item is hidden in the central menu when it is reached
            ' from the point of sale.
            .CajaConsumidorFinalToolStripMenuItem8.Visible = False

            .ShowDialog()
            .Dispose()

        End With

        Me.Show()

    End Sub

    Private Sub RecuperarCAEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasRecuperarCAEToolStripMenuItem.Click

        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "HERRAMIENTAS", "RECUPERACION DE CAE") = False Then
            Return
        End If

        With frmHerramientas_recuperar_fe
            If INTERFAZ_MDI = True Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub NovedadesDeLaVersiónToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NovedadesDeLaVersiónToolStripMenuItem.Click

        With frmWebBrowser
            ' The web browser form receives the release notes location through
            ' PARAMETRO_ARCHIVO_TXT and opens maximized and modal.
            .PARAMETRO_ARCHIVO_TXT = "www.proveedor.example/archivos/GT/VERSIONES.htm"
            .WindowState = FormWindowState.Maximized
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    Private Sub ExplorarCierresZToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ExplorarCierresZToolStripMenuItem4.Click
        With frmMovimientos_pv_cierre_z
            If INTERFAZ_MDI = True Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ReportesSemanalHasarToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ReportesSemanalHASARToolStripMenuItem4.Click

        With frmHerramientas_Impresoras_fiscales_reporte_semanal_hasar
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Before the modal Z closing form opens, the sales invoice queue is checked for pending
    ''' entries. Any count above zero asks the user to confirm, with No as the default button.
    ''' </summary>
    Private Sub HerramientasCierreZToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles HerramientasCierreZToolStripMenuItem4.Click

        If oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES() > 0 Then
            If oMessageBox.MostrarPregunta("Existen comprobantes de venta en cola con estado indefinido que aún no han sido resueltos y pueden generar errores en el cierre Z..." & vbCrLf & "Se recomienda resolver la situación antes de continuar." & vbCrLf & vbCrLf & "Ignorar y continuar ?", "PUNTO DE VENTA > CIERRE Z", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Return
            End If
        End If

        With frmMovimientos_cierreZ
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Prints an X report on the fiscal printer. The driver object is created, started, cleared of
    ''' any open operation, and then asked for CierreX. Each stage has its own Try, so a failure can
    ''' report which stage went wrong.
    ''' </summary>
    Private Sub CierreXToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles CierreXToolStripMenuItem4.Click

        oMessageBox.MostrarInformacion("Recuerde que este reporte no cuenta como cierre Z.")

        Try
            ' GetObjectImpresoraFiscal builds the driver held in the shared
            ' oDriverImpresoraFiscal. If it throws, nothing has been opened yet, so the handler
            ' only reports the error and returns.
            oDriverImpresoraFiscal = GetObjectImpresoraFiscal()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo inicializar el controlador de la impresora fiscal.", "CierreZ", ex, Nothing)
            Return
        End Try

        Try
            oDriverImpresoraFiscal.Comenzar()
            ' CancelarTodo runs right after Comenzar, so the X report does not start while an
            ' earlier operation is still open on the printer.
            oDriverImpresoraFiscal.CancelarTodo()
        Catch ex As Exception
            ' Once Comenzar may have run, a failure calls Finalizar and Dispose and clears the
            ' shared reference. This keeps a broken driver from being left in
            ' oDriverImpresoraFiscal for later handlers.
            oDriverImpresoraFiscal.Finalizar()
            oDriverImpresoraFiscal.Dispose()
            oDriverImpresoraFiscal = Nothing
            oMessageBox.MostrarExepcion("No se pudo realizar el cierre Z.", "oHerramientasCierreZ", ex, Nothing)
            Return
        End Try

        Try
            oDriverImpresoraFiscal.CierreX()
        Catch ex As Exception
            oDriverImpresoraFiscal.Finalizar()
            oDriverImpresoraFiscal.Dispose()
            oDriverImpresoraFiscal = Nothing
            oMessageBox.MostrarExepcion("No se pudo realizar el cierre Z.", "CierreX", ex, Nothing)
            Return
        End Try

        ' On success the driver is disposed and the shared reference is cleared, so the next
        ' fiscal operation builds a fresh driver.
        oDriverImpresoraFiscal.Dispose()
        oDriverImpresoraFiscal = Nothing

        oMessageBox.MostrarInformacion("Proceso concluido.", "HARRAMIENTAS > CIERRE X")

    End Sub

    Private Sub AyudaLicenciaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AyudaLicenciaToolStripMenuItem.Click

        With frmAyudaInformacionSistema
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    Private Sub ImpresorasHasar2GToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpresorasHasar2GToolStripMenuItem.Click

        With frmHerramientas_impresoras_hasar2G
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    Private Sub ArchivosCotizacionesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArchviosCotizacionesToolStripMenuItem.Click

        With frmArchivos_tesoreria_cotizaciones
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Rewrites item codes of the current CUIT record using each item's CODIGO_VIEJO column. For
    ''' every item with a non-empty value, the matching rows in eleven related tables are updated.
    ''' </summary>
    Private Sub PasarACódigoNuméricoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PasarACódigoNuméricoToolStripMenuItem1.Click

        ' The warning asks for the central server to be updated and synced with the local database
        ' first, because the rewrite reads CODIGO_VIEJO from the local items table.
        Dim r As DialogResult = MessageBox.Show("ATENCION: Recuerde actualizar el central y sincronizar con base de datos local antes de proseguir." & vbCrLf & "Continúa?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

        If r = Windows.Forms.DialogResult.No Then
            Return
        End If

        Dim dt As New DataTable
        Dim cantCambios As Integer = 0

        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cn.Open()

            ' All items of the current CUIT record are read into memory, ordered by CODIGO, before
            ' the transaction starts. The adapter is disposed, but the connection stays open for
            ' the updates.
            Using da As New SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.Fill(dt)
            End Using

            ' One transaction covers every update for every item. Commit runs only after the loop
            ' finishes, so the changes of all items are applied together.
            Dim tran As SqlTransaction = cn.BeginTransaction

            For i = 0 To dt.Rows.Count - 1

                Dim codigo As String = dt.Rows(i).Item("CODIGO").ToString
                ' A DBNull CODIGO_VIEJO converts to an empty string through ToString, so items
                ' without that column filled are skipped by the test below. For example, CODIGO
                ' "A12" with CODIGO_VIEJO "1045" runs all eleven updates and raises cantCambios to
                ' 1, while an item with CODIGO_VIEJO empty changes nothing.
                Dim codigo_nvo As String = dt.Rows(i).Item("CODIGO_VIEJO").ToString

                If codigo_nvo <> "" Then

                    oTABLA_ITEMS_VENTA_PROVEEDORES.UPDATE_CODIGO_ITEM(tran, codigo_nvo, codigo)
                    oTABLA_ITEMS_VENTA_PRECIOS.UPDATE_CODIGO_ITEM(tran, codigo_nvo, codigo)
                    oVENTAS_PRESUPUESTOS_ITEMS.UPDATE_CODIGO_ITEM(tran, codigo_nvo, codigo)
                    oVENTAS_PEDIDOS_ITEMS.UPDATE_CODIGO_ITEM(tran, codigo_nvo, codigo)
                    oVENTAS_REMITOS_ITEMS.UPDATE_CODIGO_ITEM(tran, codigo_nvo, codigo)
                    oVENTAS_FACTURAS_ITEMS.UPDATE_CODIGO_ITEM(tran, codigo_nvo, codigo)
                    oTABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS.UPDATE_CODIGO_ITEM(tran, codigo_nvo, codigo)
                    oASIENTOS_STOCK_ITEMS.UPDATE_CODIGO_ITEM(tran, codigo_nvo, codigo)
                    ' The purchase receipt and purchase order tables take an extra concept
                    ' argument. INSUMO limits those two updates to rows of that concept.
                    oCOMPRAS_RECEPCION_ITEMS.UPDATE_CODIGO_ITEM(tran, TiposConceptoCompraENUM.INSUMO, codigo_nvo, codigo)
                    oCOMPRAS_ORDENES_COMPRA_ITEMS.UPDATE_CODIGO(tran, TiposConceptoCompraENUM.INSUMO, codigo_nvo, codigo)
                    oCOMPRAS_FACTURAS_ITEMS.UPDATE_CODIGO_ITEM(tran, codigo_nvo, codigo)

                    cantCambios += 1

                End If

            Next

            tran.Commit()

        End Using

        ' cantCambios counts items, not updated rows. A result of zero means no item had
        ' CODIGO_VIEJO filled, and the message again asks for the server update and table sync.
        If cantCambios > 0 Then
            MessageBox.Show("Proceso concluído.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("No hubo actualizaciones. Recuerde actualizar el servidor y sincronizar tablas antes locales antes de iniciar el procedimiento.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Only members of the SUPERVISORES group may run this. It removes the delete right from the
    ''' sales invoice module in both the module definitions and every stored permission row.
    ''' </summary>
    Private Sub HerramientasNuevoPerfilSeguridadBrimeRexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasNuevoPerfilSeguridadBrimeRexToolStripMenuItem.Click

        If Not oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
            oMessageBox.MostrarError("Acceso solo para usuarios SUPERVISORES", "HERRAMIENTAS > ESPECIALES CLIENTES > LA ESTRELLA > Impedir borrado de ventas.", "", Nothing)
            Return
        End If

        ' No is the default button, so pressing Enter by mistake leaves the security tables
        ' unchanged.
        If MessageBox.Show("Está seguro que quiere ejecutar Cambiar perfil de seguridad ?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Return
        End If

        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' Both updates use the same open connection without a transaction, each as its own
            ' statement. The first changes the module definition and the second changes every
            ' permission row for that module.
            Using cm As New SqlCommand("UPDATE SEGURIDAD_MODULOS SET BORRAR = 0 WHERE SISTEMA = 'GESTION' AND MENU = 'MOVIMIENTOS' AND MODULO = 'FACTURAS DE VENTA'", cn)
                cm.ExecuteNonQuery()
            End Using
            Using cm As New SqlCommand("UPDATE SEGURIDAD_PERMISOS SET BORRAR = 0 WHERE SISTEMA = 'GESTION' AND MENU = 'MOVIMIENTOS' AND MODULO = 'FACTURAS DE VENTA'", cn)
                cm.ExecuteNonQuery()
            End Using
        End Using

        ' After the message, End terminates the whole application. The user must log in again, so
        ' permissions loaded at login are read afresh with BORRAR set to 0.
        oMessageBox.MostrarInformacion("Proceso concluido." & vbCrLf & "El sistema será cerrado, vuelva a ingresar.", "HERRAMIENTAS > ESPECIALES CLIENTES > LA ESTRELLA > Impedir borrado de ventas.")

        End

    End Sub

    Private Sub FacturacionPresupuestosToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles FacturacionPresupuestosToolStripMenuItem4.Click

        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") = False Then
            Return
        End If

        With frmMovimientos_ventas_facturacion_de_presupuestos
            If INTERFAZ_MDI = True Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub ReportesSemanalEPSONToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ReportesSemanalEPSONToolStripMenuItem4.Click

        With frmHerramientas_impresoras_fiscales_reporte_semanal_epson
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    Private Sub TestMelriliaDriverIFToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles TestMelriliaDriverIFToolStripMenuItem7.Click

        With frmTestMelrilia_Driver_IF
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    Private Sub HerramientasRegistrarLocalGTCentralToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasRegistrarLocalGTCentralToolStripMenuItem.Click

        ' No is the default button. Only an explicit Yes proceeds to write this machine's
        ' connection data to the central server.
        If oMessageBox.MostrarErrorReintentoSiNo("Está por registrar la base de datos local en el servidor central." & vbCrLf & vbCrLf & "Continúa?", "HERRAMIENTAS > Registrar base de datos local.", MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Return
        End If

        ' The central locales table must already hold a row for P_NUMERO_LOCAL. This handler only
        ' updates that row and never inserts one, so an unregistered local gets an error that
        ' points to the central parameters.
        If oSERVIDOR_CENTRAL_TABLA_LOCALES.EXISTE(mDB.P_NUMERO_LOCAL) Then

            Try

                ' This records the computer name, the SQL Server instance, the database name and
                ' login, and the SQL Server password. The password is DES-encrypted with
                ' Fenix_Encripta_Lib.Module1.KeyDES used as both key and IV.
                oSERVIDOR_CENTRAL_TABLA_LOCALES.UPDATE(mDB.P_NUMERO_LOCAL, My.Computer.Name, mDB.INSTANCIA_SQLSERVER, mDB.NOMBRE_BASE_DATOS, "sa", Fenix_Encripta_Lib.Module1.EncriptaDES(mDB.PASSWORD_SQLSERVER, Fenix_Encripta_Lib.Module1.KeyDES, Fenix_Encripta_Lib.Module1.KeyDES))
                oMessageBox.MostrarInformacion("La base de datos del local ha sido registrada en el servidor central.", "HERRAMIENTAS > Registrar base de datos local.")

            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se ha podido completar la operación de registrar la base de datos local en el servidor central.", "HERRAMIENTAS > Registrar la base de datos local en la base central.", ex, "Restablezca la conexión con el servidor central.")
            End Try

        Else
            oMessageBox.MostrarError("Este local no está registrado en la base de datos central.", "HERRAMIENTAS > Registrar base de datos local.", "Ingrese a parámetros en GT CENTRAL para agregue el local luego reintente.", Nothing)
        End If

    End Sub

    Private Sub HerramientasSincronizarParámetrosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasSincronizarParámetrosToolStripMenuItem.Click

        With frmHerramientasSincronizarParametrosServidor
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' The fiscal receipt recovery form is guarded by the "COLA DE FACTURAS" permission, not by a
    ''' recovery-specific module name.
    ''' </summary>
    Private Sub HerramientasRecuperaTiqueFiscalToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles HerramientasRecuperaTiqueFiscalToolStripMenuItem4.Click

        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "HERRAMIENTAS", "COLA DE FACTURAS") = False Then
            Return
        End If

        With frmHerramientas_recuperar_tique_fiscal
            If INTERFAZ_MDI = True Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub CorregirÚltimoNúmeroRemitoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CorregirÚltimoNúmeroRemitoToolStripMenuItem.Click

        ' PUNTO_VENTA_OTROS equal to Integer.MinValue means the point of sale for other vouchers
        ' was never set. The correction would have no target, so it stops here.
        If PUNTO_VENTA_OTROS = Integer.MinValue Then
            oMessageBox.MostrarError("No ha establecido el número de punto de venta para otros comprobantes.", "HERRAMIENTAS > Corregir último número de remito", "", Nothing)
            Return
        End If

        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cn.Open()
            Dim tran As SqlTransaction = cn.BeginTransaction
            ' The highest remito number recorded for that point of sale is read and written as the
            ' counter in the points-of-sale table, inside a transaction that is committed right
            ' after. For example, if the last stored remito is 120, the counter becomes 120.
            oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_REMITO_R(tran, PUNTO_VENTA_OTROS, oVENTAS_REMITOS.SELECT_ULTIMO_NUMERO_R(PUNTO_VENTA_OTROS))
            tran.Commit()

        End Using

        oMessageBox.MostrarInformacion("Proceso concluido.", "HERRAMIENTAS > Corregir útlimo número remito.")

    End Sub

    Private Sub ALTERINDEXALLREBUILDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ALTERINDEXALLREBUILDToolStripMenuItem.Click

        If oMessageBox.MostrarPregunta("Se va a reconstruir los índices de toda la base de datos.", "ATENCION", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Return
        End If

        ' The index rebuild runs synchronously on the UI thread, so the wait cursor is the only
        ' feedback until it returns.
        Cursor = Cursors.WaitCursor
        oSQLServerManagement.ALTER_INDEX_ALL_REBUILD()
        Cursor = Cursors.Default

        oMessageBox.MostrarInformacion("El proceso ha concluído.", "HERRAMIENTAS > Reconstruir índices.")

    End Sub

    Private Sub ArchivosParametrosLocalesToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ArchivosParametrosLocalesToolStripMenuItem4.Click

        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "PARAMETROS") = False Then
            Return
        End If

        With frmArchivos_parametros_local
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    Private Sub ParametrosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ParametrosToolStripMenuItem.Click

        With frmPV_Archivos_parametros
            .ShowDialog()
            .Dispose()
        End With

        ' Parameters edited in the dialog can change what the status bar shows, so it is refreshed
        ' after the dialog closes.
        RefreshBarraEstado()


    End Sub

    Private Sub ArchivosParametrosSistemaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ArchivosParametrosSistemaToolStripMenuItem1.Click

        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "PARAMETROS") = False Then
            Return
        End If

        With frmArchivos_parametros_generales
            .ShowDialog()
            .Dispose()
            ' The refresh runs after Dispose but still within the handler, so general parameters
            ' saved in the dialog appear in the status bar at once.
            RefreshBarraEstado()
        End With

    End Sub
End Class
