' Turns billing lists into draft sales invoices, shows the current company's drafts in a grid, and
' moves selected drafts on: authorization through the oWSFEV1 web service for lettered invoices,
' direct recording for the tique type, deletion, date change and printing. Drafts live in
' BORRADOR_VENTAS_FACTURAS, and dtREGISTROS mirrors them keyed by REGISTRO so handlers can drop or
' mark rows after each database change before TOTALIZA refreshes the status bar. Authorization and
' tique recording both read FECHA_COMPROBANTE, which their click handlers fill from a date dialog
' before looping. Both also take the next number from the list punto de venta counter and write it
' back once the invoice is stored.
Imports System.Data.SqlClient
Imports System.Math
Imports FE

Public Class frmMovimientos_ventas_facturas_listas
    ''' <summary>
    ''' Draft headers shown in the grid. Load adds an ERROR column after the first fill and a
    ''' primary key on registro, which the Rows.Find calls in the delete and authorization handlers
    ''' depend on. MostrarComprobantes clears and refills this same table, so the grid binding and
    ''' the extra column survive a reload.
    ''' </summary>
    Private dtREGISTROS As New DataTable
    ''' <summary>
    ''' Sits between dtREGISTROS and the grid and keeps the rows sorted by REGISTRO whatever order a
    ''' refill delivers.
    ''' </summary>
    Private bs As New BindingSource
    ''' <summary>
    ''' Set to True by SolicitarCAE only when the web service call throws. The authorization loop
    ''' resets it before starting, checks it after each draft and stops at the first failure, so
    ''' later drafts are not sent while the service is unreachable.
    ''' </summary>
    Private error_solicitando_cae As Boolean
    Private dsVENTAS_FACTURAS As New DataSetVENTAS_FACTURAS
    ''' <summary>
    ''' Receives the tax rows built by TOTALIZA_VENTAS_FACTURAS_IMPUESTOS. Each new row's RENGLON is
    ''' the table's row count plus one, so rows are numbered in the order they are added.
    ''' </summary>
    Private dsMovimientos_ventas_facturas_impuestos As New DataSetMovimientos_ventas_facturas_impuestos
    ''' <summary>
    ''' Invoice date chosen in the date dialog by the authorization or tique-recording click
    ''' handler. SolicitarCAE formats it as yyyyMMdd for the web service and GrabarTipo1001 writes
    ''' it into the draft. Nothing (Date.MinValue) means the dialog was cancelled, and both handlers
    ''' stop on it before any draft is touched.
    ''' </summary>
    Private FECHA_COMPROBANTE As Date

    ''' <summary>
    ''' Positions the window, loads the drafts, shows the list punto de venta in the status bar,
    ''' then prepares the dynamically compiled tax collection that the tax calculation relies on. If
    ''' the configured punto de venta does not exist, the method exits early and the tax preparation
    ''' below never runs.
    ''' </summary>
    Private Sub frmMovimientos_ventas_facturas_listas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' In MDI mode the form sits at the top-left of its parent; otherwise it takes the shared
        ' window size and opens 110 pixels below the main menu.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0

            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA

            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnn.Open()

            ' Only drafts of the current company (REGISTRO_CUIT) are loaded, ordered by REGISTRO;
            ' MostrarComprobantes uses the same query so a reload shows the same set.
            Dim str As String = CONST_SELECT_BORRADOR_VENTAS_FACTURAS & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY REGISTRO"
            Using da As New SqlDataAdapter(str, cnn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.Fill(dtREGISTROS)

                'AGREGO LA COLUMNA ERROR
                dtREGISTROS.Columns.Add("ERROR", GetType(String))

                ' The key on registro lets Rows.Find locate a draft by its number; Find would fail
                ' without it. It is set after the ERROR column is added so both are in place
                ' before the grid binds.
                dtREGISTROS.PrimaryKey = New DataColumn() {dtREGISTROS.Columns("registro")}

                bs.DataSource = dtREGISTROS
                bs.Sort = "REGISTRO"

                ' Only the designer's columns are shown, so a table column such as ERROR appears
                ' only if a designer column is bound to it.
                dg.AutoGenerateColumns = False
                dg.DataSource = bs

                ' Sums importe_total over the freshly filled rows and counts the grid rows for the
                ' status bar.
                Call TOTALIZA()
            End Using
        End Using

        ' Integer.MinValue marks an unset punto de venta, and then the label is left alone. A
        ' value that is set but missing from the punto de venta table shows an error and leaves
        ' Load here.
        If oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS <> Integer.MinValue Then
            If oTABLA_PUNTOS_VENTA.EXISTE(oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS) = False Then
                oMessageBox.MostrarError("Punto de venta " & oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS & " para facturación por lista inexistente.", "MOVIMIENOTS > VENTAS > FACTURACION POR LISTA")
                Exit Sub
            Else
                If oTABLA_PUNTOS_VENTA.EXISTE(oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS) = True Then
                    ' The number is padded to five digits, so punto de venta 3 shows as 00003,
                    ' followed by the description of its invoice emission form.
                    Me.PuntoVentaToolStripStatusLabel2.Text = "PUNTO DE VENTA: " & Format(oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS, "00000") & " - " & oTIPOS_FORMA_EMISION_FACTURAS.SELECT_DESCRIPCION(oTABLA_PUNTOS_VENTA.SELECT_TIPO_FORMA_EMISION_FACTURA(oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS))
                End If
            End If
        End If

        'INICIO LAS COLECCIONES DE IMPUESTOS DINAMICOS
        oImpuestos.IniciaCompilador()
        ' The four calls must run in this order: start the compiler, generate the tax code,
        ' compile it, then build ColeccionImpuestos. TOTALIZA_VENTAS_FACTURAS_IMPUESTOS later
        ' iterates that collection.
        oImpuestos.GenerarCodigoDinamico()

        ' A compile failure only shows the collected compiler errors; execution still reaches
        ' IniciarColeccionImpuestos.
        If oImpuestos.CompilarCodigoDinamico() = False Then
            oMessageBox.MostrarError(oImpuestos.sbErroresCompilacion.ToString, "MOVIMIENOTS > VENTAS > FACTURACION POR LISTA")
        End If

        oImpuestos.IniciarColeccionImpuestos()
    End Sub

    ''' <summary>
    ''' Collects everything a batch of drafts needs before creating any: permission, configuration
    ''' checks, business unit, establishment, the list to bill and the invoice parameters from two
    ''' dialogs. It then hands them to GenerarBorradores and reloads the grid. Any failed check or
    ''' cancelled dialog leaves before GenerarBorradores, so nothing is written.
    ''' </summary>
    Private Sub GenerarDesdeListaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerarDesdeListaToolStripButton.Click
        If oSeguridad.AGREGAR(USUARIO, "GESTION", "MOVIMIENTOS", "FACTURACION POR LISTA") = False Then
            Exit Sub
        End If

        ' Two sentinels mark an unset list punto de venta, Short.MinValue here and
        ' Integer.MinValue further down, and each is rejected by its own check.
        If oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS = Short.MinValue Then
            oMessageBox.MostrarError("No estableció el punto de venta para facturación por lista.", "MOVIMIENTOS > FACTURACION POR LISTA > Generar")
            Exit Sub
        End If

        ' TIPO_ACTIVIDAD compared with Nothing is a comparison with the enum's zero value, which
        ' is treated as not configured.
        If oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD = Nothing Then
            oMessageBox.MostrarError("Tipo de actividad del puesto de trabajo inválido.", "MOVIMIENTOS > FACTURACION POR LISTA", "Ingrese a los parámetros locales para corregir el problema.")
            Exit Sub
        End If

        If oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS = Integer.MinValue Then
            oMessageBox.MostrarError("Aún no se estableció el número de punto de venta para facturación por lista.", "MOVIMIENTOS > FACTURACION POR LISTA", "Ingrese a los parámetros locales y configure el número de punto de venta para facturación por lista.")
            Exit Sub
        End If

        If oTABLA_PUNTOS_VENTA.EXISTE(oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS) = False Then
            oMessageBox.MostrarError("Número de punto de venta para facturación por lista inexistente.", "MOVIMIENTOS > FACTURACION POR LISTA", "Ingrese a parámetros para corregir el problema.")
            Exit Sub
        End If

        ' Declared as Byte, so Nothing and zero are the same value here.
        Dim numero_unidad_negocio As Byte

        ' A zero business unit on the punto de venta makes the user pick one. If the search
        ' returns zero (Nothing), the generation is abandoned.
        If oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS) <> Nothing Then
            numero_unidad_negocio = oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS)
        Else
            oMessageBox.MostrarInformacion("Debe indicar el número de unidad de negocio.
Para evitar futuros mensajes así debe establecer la pertenencia a una undiad de negocio en el punto de venta de factruación por listas.", "MOVIMIENTOS > VENTAS > Facturación por lista.")
            Call oBuscar_numero_unidad_negocio.Buscar(Nothing)
            If oBuscar_numero_unidad_negocio.NUMERO = Nothing Then Exit Sub
            numero_unidad_negocio = oBuscar_numero_unidad_negocio.NUMERO
        End If

        Dim numero_establecimiento As Short

        ' Short.MinValue from the punto de venta means no establishment is assigned, so the user
        ' picks one. A zero (Nothing) result from the search ends the generation.
        If oTABLA_PUNTOS_VENTA.SELECT_NUMERO_ESTABLECIMIENTO(oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS) <> Short.MinValue Then
            numero_establecimiento = oTABLA_PUNTOS_VENTA.SELECT_NUMERO_ESTABLECIMIENTO(oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS)
        Else
            oMessageBox.MostrarInformacion("Debe indicar el número de establecimiento.
Para evitar futuros mensajes así debe establecer la pertenencia a un establecimiento en el punto de venta de factruación por listas.", "MOVIMIENTOS > VENTAS > Facturación por lista.")
            Call oBuscar_numero_establecimiento.Buscar(Short.MinValue)
            If oBuscar_numero_establecimiento.NUMERO = Nothing Then Exit Sub
            numero_establecimiento = oBuscar_numero_establecimiento.NUMERO
        End If

        Dim tipo_actividad As TiposActividadENUM = oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD
        ' Stays 0 unless the first dialog is confirmed, and 0 is then taken as cancelled by the
        ' check below.
        Dim registro_lista As Integer = Nothing

        With frmMovimientos_ventas_facturas_listas_dialogo_generar_desde_lista1
            .ShowDialog()
            If .cancelado = False Then
                registro_lista = .registro
            End If
            .Dispose()
        End With

        If Nothing = registro_lista Then
            Exit Sub
        End If

        Dim tipo_concepto As TiposConceptoFacturaVentaENUM
        Dim fecha As Date
        Dim fecha_desde As Date
        Dim fecha_hasta As Date
        Dim fecha_vencimiento_pago As Date
        Dim tipo_control_entrega As TiposControlEntregaFacturaVentaENUM
        Dim tipo_actualizacion_stock As TiposActualizacionStockENUM
        Dim numero_vendedor As Integer
        Dim controles_errores As Boolean
        Dim mensaje_error As String = ""

        ' The second dialog gets the chosen list and returns the invoice date, description,
        ' concept, period dates, seller, delivery control and stock update mode. Date.Parse reads
        ' the text boxes with the current culture.
        With frmMovimientos_ventas_facturas_listas_dialogo_generar_desde_lista2
            .registro_lista = registro_lista
            .ShowDialog()
            If .cancelado = False Then
                fecha = Date.Parse(.txtFecha.Text)
                ' The description text travels in mensaje_error and is passed to GenerarBorradores
                ' as its descripcion argument.
                mensaje_error = .txtDescripcion.Text
                tipo_concepto = .txtConcepto.SelectedValue

                ' VB evaluates (tipo_concepto = PRODUCTOS) = False, so the period and payment due
                ' dates are read only for concepts other than products. For products they are left
                ' as Nothing (Date.MinValue).
                If tipo_concepto = TiposConceptoFacturaVentaENUM.PRODUCTOS = False Then
                    fecha_desde = Date.Parse(.txtFecha_desde.Text)
                    fecha_hasta = Date.Parse(.txtFecha_hasta.Text)
                    fecha_vencimiento_pago = Date.Parse(.txtFecha_vencimiento_pago.Text)
                Else
                    fecha_desde = Nothing
                    fecha_hasta = Nothing
                    fecha_vencimiento_pago = Nothing
                End If

                numero_vendedor = .txtNumero_vendedor.SelectedValue
                tipo_control_entrega = .txtTipo_control_entrega.SelectedValue
                tipo_actualizacion_stock = .txtTipo_actualizacion_stock.SelectedValue

                controles_errores = False
            Else
                controles_errores = True
            End If
            .Dispose()
        End With

        If controles_errores = True Then
            Exit Sub
        End If

        ' GenerarBorradores shows its own summary and error dialogs. The drafts are then reloaded
        ' from the database, because new drafts are not added to dtREGISTROS directly.
        Call GenerarBorradores(registro_lista, tipo_concepto, fecha, fecha_desde, fecha_hasta, fecha_vencimiento_pago, mensaje_error, numero_vendedor, tipo_control_entrega, tipo_actualizacion_stock, tipo_actividad, numero_unidad_negocio, numero_establecimiento)

        Call MostrarComprobantes()
        Call TOTALIZA()
    End Sub

    ''' <summary>
    ''' Reloads dtREGISTROS in place instead of replacing it, so the binding source, sort, primary
    ''' key and ERROR column stay attached. Clear comes first because Fill would otherwise merge
    ''' into the existing rows by key and keep stale ones, including any ERROR text set by the
    ''' authorization handler.
    ''' </summary>
    Private Sub MostrarComprobantes()
        Me.dtREGISTROS.Clear()

        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnn.Open()
            Dim str As String = CONST_SELECT_BORRADOR_VENTAS_FACTURAS & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY REGISTRO"
            Using da As New SqlDataAdapter(str, cnn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.Fill(dtREGISTROS)
                Call TOTALIZA()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Builds one draft invoice per voucher of the chosen billing list. Vouchers whose validity
    ''' period does not cover the billed range, or whose generation fails, are collected in an error
    ''' table and shown at the end instead of stopping the batch. The progress bar advances once per
    ''' voucher whether it succeeded or not.
    ''' </summary>
    Private Sub GenerarBorradores(ByVal registro_lista As Integer, ByVal tipo_concepto As TiposConceptoFacturaVentaENUM, ByVal fecha As Date, ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal fecha_vencimiento_pago As Date, ByVal descripcion As String, ByVal numero_vendedor As Integer, ByVal tipo_control_entrega As TiposControlEntregaFacturaVentaENUM, ByVal tipo_actualizacion_stock As TiposActualizacionStockENUM, ByVal tipo_actividad As TiposActividadENUM, ByVal numero_unidad_negocio As Byte, ByVal numero_establecimiento As Short)
        Dim dt As New DataTable
        Dim dsListados_movimientos_facturas_listas_errores_ws As DataSetListados_movimientos_facturas_listas_errores_ws
        Dim contador As Integer
        Dim contador_errores As Integer

        'buscar todos los clientes de la lista
        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnn.Open()
            ' Returns only voucher numbers, ordered by client name. The inner join drops any
            ' voucher whose client is not in TABLA_CLIENTES for this company, so such vouchers are
            ' neither generated nor reported as errors.
            Dim sql As String = "
            SELECT 
            TABLA_LISTAS_FACTURACION_COMPROBANTES.REGISTRO_COMPROBANTE 
            FROM TABLA_LISTAS_FACTURACION_COMPROBANTES 
            INNER JOIN TABLA_CLIENTES ON 
            TABLA_CLIENTES.REGISTRO_CUIT = TABLA_LISTAS_FACTURACION_COMPROBANTES.REGISTRO_CUIT AND 
            TABLA_CLIENTES.NUMERO = TABLA_LISTAS_FACTURACION_COMPROBANTES.NUMERO_CLIENTE 
            WHERE 
            TABLA_LISTAS_FACTURACION_COMPROBANTES.REGISTRO_CUIT =  @REGISTRO_CUIT AND 
            TABLA_LISTAS_FACTURACION_COMPROBANTES.REGISTRO_LISTA = @REGISTRO_LISTA 
            ORDER BY 
            TABLA_CLIENTES.NOMBRE"

            Using sda As New SqlDataAdapter(sql, cnn)
                sda.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                sda.SelectCommand.Parameters.AddWithValue("@REGISTRO_LISTA", registro_lista)
                sda.Fill(dt)
            End Using
        End Using

        ' An empty list shows a message and returns before the cursor or progress bar change, so
        ' nothing needs restoring.
        If dt.Rows.Count = 0 Then
            MessageBox.Show("No hay comprobantes en la lista.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        dsListados_movimientos_facturas_listas_errores_ws = New DataSetListados_movimientos_facturas_listas_errores_ws
        Me.Cursor = Cursors.WaitCursor

        BarraProgresoToolStripProgressBar.Minimum = 0
        BarraProgresoToolStripProgressBar.Maximum = dt.Rows.Count
        BarraProgresoToolStripProgressBar.Visible = True

        contador = 0
        contador_errores = 0

        'para cada cliente validar que la fecha de vencimiento sea entre los períodos facturada y generar un borrador
        For Each dr As DataRow In dt.Rows
            ' Each voucher's validity bounds are read as period strings, split into year and
            ' month, and compared with the billed range before anything is generated.
            Dim registro_comprobante As Integer = dr("REGISTRO_COMPROBANTE")

            Dim vigencia_desde As String = oTABLA_LISTAS_FACTURACION_COMPROBANTES.SELECT_VIGENCIA_DESDE(registro_lista, registro_comprobante)
            Dim vigencia_hasta As String = oTABLA_LISTAS_FACTURACION_COMPROBANTES.SELECT_VIGENCIA_HASTA(registro_lista, registro_comprobante)


            Dim vigencia_desde_anio As Short = GetAnioPeriodo(vigencia_desde)
            Dim vigencia_desde_mes As Short = GetMesPeriodo(vigencia_desde)

            Dim vigencia_hasta_anio As Short = GetAnioPeriodo(vigencia_hasta)
            Dim vigencia_hasta_mes As Short = GetMesPeriodo(vigencia_hasta)

            ' A zero year or month on the start side falls back to fecha_desde's. On the end side
            ' a year of 9999 or a month of 99 falls back to fecha_hasta's, which makes that bound
            ' match the billed range.
            If vigencia_desde_anio = Nothing Then vigencia_desde_anio = fecha_desde.Year
            If vigencia_desde_mes = Nothing Then vigencia_desde_mes = fecha_desde.Month
            If vigencia_hasta_anio = 9999 Then vigencia_hasta_anio = fecha_hasta.Year
            If vigencia_hasta_mes = 99 Then vigencia_hasta_mes = fecha_hasta.Month

            ' Counts every voucher, including those that end up in the error table, so the final
            ' message's total covers both.
            contador += 1

            Dim error_comprobante As String = ""
            ' The billed range must lie inside the validity window, from day 1 of the start month
            ' to DateSerial(year, month + 1, 0), the last day of the end month. For example, a
            ' validity from month 1 to month 6 with a billed range inside month 3 passes, since
            ' month 7 day 0 rolls back to the last day of month 6. Month 12 works too:
            ' DateSerial(y, 13, 0) becomes December 31 of y.
            If fecha_desde >= DateSerial(vigencia_desde_anio, vigencia_desde_mes, 1) And fecha_hasta <= DateSerial(vigencia_hasta_anio, vigencia_hasta_mes + 1, 0) Then
                If Me.GenerarBorradorVentasFactura(registro_lista, registro_comprobante, fecha, tipo_concepto, fecha_desde, fecha_hasta, fecha_vencimiento_pago, descripcion, numero_vendedor, tipo_control_entrega, tipo_actualizacion_stock, tipo_actividad, numero_unidad_negocio, numero_establecimiento) = False Then
                    error_comprobante = "No se pudo generar el comprobante borrador."
                End If
            Else
                error_comprobante = "Vigencia entre " & vigencia_desde & "-" & vigencia_hasta & " fura del período facturado."
            End If
            'si no se pudo generar el borrador o la fecha de vencimeinto está fuera de los períodos facturados grabo un registro en errores
            If error_comprobante <> "" Then
                ' Each error row carries the voucher number, the client number and the client
                ' name, looked up again from the list tables because dt holds only
                ' REGISTRO_COMPROBANTE.
                contador_errores += 1
                Dim row As DataSetListados_movimientos_facturas_listas_errores_ws.ERRORESRow = dsListados_movimientos_facturas_listas_errores_ws.ERRORES.NewERRORESRow
                row.REGISTRO = registro_comprobante
                row.NUMERO_CLIENTE = oTABLA_LISTAS_FACTURACION_COMPROBANTES.SELECT_NUMERO_CLIENTE(registro_lista, registro_comprobante)
                row.NOMBRE = oTABLA_CLIENTES.SELECT_NOMBRE(oTABLA_LISTAS_FACTURACION_COMPROBANTES.SELECT_NUMERO_CLIENTE(registro_lista, registro_comprobante))
                row.ERRORES = error_comprobante
                dsListados_movimientos_facturas_listas_errores_ws.ERRORES.AddERRORESRow(row)
            End If

            ' The progress bar's Maximum is the voucher count, so the last iteration fills it
            ' exactly.
            BarraProgresoToolStripProgressBar.Value = contador
        Next

        BarraProgresoToolStripProgressBar.Visible = False
        Me.Cursor = Cursors.Default

        ' The message reports contador as generated drafts even when some of them are counted in
        ' contador_errores. The error dialog lists those separately.
        If contador_errores = 0 Then
            MessageBox.Show("Se generaron " & contador & " comprobantes borrador.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Se generaron " & contador & " comprobantes borrador y " & contador_errores.ToString & " continenen errores.
Ha ga click en aceptar para ver los detalles.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If dsListados_movimientos_facturas_listas_errores_ws.ERRORES.Count > 0 Then
                With frmMovimientos_ventas_facturas_listas_dialogo_generar_errores
                    .dg.DataSource = dsListados_movimientos_facturas_listas_errores_ws.ERRORES
                    .ShowDialog()
                    .Dispose()
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Decides which taxes apply to one client at the list punto de venta for the current month,
    ''' then evaluates each applicable tax and appends a rounded row to
    ''' dsMovimientos_ventas_facturas_impuestos. Inclusion is built in three passes over
    ''' ColeccionImpuestos: taxes tied to the client's IVA condition, taxes tied to the client's
    ''' IIBB condition, then exclusions registered for the client. The exclusion pass runs last, so
    ''' it overrides the first two. It returns False as soon as the tax engine reports a calculation
    ''' failure, after showing its message.
    ''' </summary>
    Private Function TOTALIZA_VENTAS_FACTURAS_IMPUESTOS(ByVal numero_cliente As Integer, ByVal letra As String, ByVal tipo_condicion_iva_cliente As TiposCondicionIVAClientesENUM, ByVal dsVENTAS_FACTURAS As DataSetVENTAS_FACTURAS) As Boolean
        ' Every tax starts excluded, so only taxes matched by the queries below become included
        ' for this client.
        For Each oImpuesto As ClassImpuesto In oImpuestos.ColeccionImpuestos
            oImpuesto._inclusion_estatica = False
        Next

        'DETERMINO CUALES SON LOS IMPUESTOS A CARGO DE FERRETER7IA POR TIPO DE CONDICION IVA
        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnn.Open()

            For Each oImpuesto As ClassImpuesto In oImpuestos.ColeccionImpuestos
                ' Each stored period is rebuilt as its last four characters, a slash, and its
                ' first two, so a period stored as MM/yyyy, for example, becomes yyyy/MM. In that
                ' form it compares as text in the same order as the yyyy/MM parameters.
                Dim sql As String = "SELECT TABLA_PUNTOS_VENTA_IMPUESTOS.* 
                                 FROM TABLA_PUNTOS_VENTA_IMPUESTOS 
                                 INNER JOIN TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA ON
                                 TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA.REGISTRO_CUIT = TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT AND 
                                 TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA.CODIGO = TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO
                                 WHERE 
                                 TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                 TABLA_PUNTOS_VENTA_IMPUESTOS.NUMERO = @NUMERO AND 
                                 TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO = @CODIGO_IMPUESTO AND 
                                 RIGHT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_DESDE, 4) + '/' + LEFT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_DESDE, 2) <= @PERIODO_DESDE AND
                                 RIGHT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_HASTA, 4) + '/' + LEFT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_HASTA, 2) >= @PERIODO_HASTA AND
                                 TIPO_CONDICION_IVA = @TIPO_CONDICION_IVA"

                Using cmd As New SqlCommand(sql, cnn)
                    ' Both bounds are the current month, so a configuration row matches only when
                    ' its period range contains today's month. The DateSerial call rebuilds
                    ' today's date unchanged.
                    cmd.Parameters.AddWithValue("@PERIODO_DESDE", Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day), "yyyy/MM"))
                    cmd.Parameters.AddWithValue("@PERIODO_HASTA", Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day), "yyyy/MM"))
                    cmd.Parameters.AddWithValue("@TIPO_CONDICION_IVA", CByte(oTABLA_CLIENTES.SELECT_CONDICION_IVA(numero_cliente)))
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    cmd.Parameters.AddWithValue("@NUMERO", oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS)
                    cmd.Parameters.AddWithValue("@CODIGO_IMPUESTO", oImpuesto.codigo)

                    Dim dr As SqlDataReader = cmd.ExecuteReader

                    If dr.Read Then
                        ' ColeccionImpuestos is keyed by "K" followed by the tax code, so the code
                        ' read back from the row selects the tax to mark as included.
                        oImpuestos.ColeccionImpuestos("K" & dr("CODIGO_IMPUESTO").ToString)._inclusion_estatica = True
                    End If

                    dr.Close()
                End Using
            Next
        End Using

        'DETERMINO CUALES SON LOS IMPUESTOS DE INGRESOS BRUTOS QUE CORRESPONDEN A FERRETERIA Y CUALES DEBEN COBRARSE
        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnn.Open()

            For Each oImpuesto As ClassImpuesto In oImpuestos.ColeccionImpuestos
                ' Same lookup as the IVA pass but joined to the IIBB condition table and filtered
                ' by the client's IIBB condition. A tax matched by either pass ends up included.
                Dim sql As String = "SELECT TABLA_PUNTOS_VENTA_IMPUESTOS.* 
                                 FROM TABLA_PUNTOS_VENTA_IMPUESTOS 
                                 INNER JOIN TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB ON
                                 TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB.REGISTRO_CUIT = TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT AND 
                                 TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB.CODIGO = TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO
                                 WHERE 
                                 TABLA_PUNTOS_VENTA_IMPUESTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                 TABLA_PUNTOS_VENTA_IMPUESTOS.NUMERO = @NUMERO AND 
                                 TABLA_PUNTOS_VENTA_IMPUESTOS.CODIGO_IMPUESTO = @CODIGO_IMPUESTO AND 
                                 RIGHT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_DESDE, 4) + '/' + LEFT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_DESDE, 2) <= @PERIODO_DESDE AND
                                 RIGHT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_HASTA, 4) + '/' + LEFT(TABLA_PUNTOS_VENTA_IMPUESTOS.PERIODO_HASTA, 2) >= @PERIODO_HASTA AND
                                 TIPO_CONDICION_IIBB = @TIPO_CONDICION_IIBB"

                Using cmd As New SqlCommand(sql, cnn)
                    cmd.Parameters.AddWithValue("@PERIODO_DESDE", Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day), "yyyy/MM"))
                    cmd.Parameters.AddWithValue("@PERIODO_HASTA", Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day), "yyyy/MM"))
                    cmd.Parameters.AddWithValue("@TIPO_CONDICION_IIBB", oTABLA_CLIENTES.SELECT_CONDICION_IIBB(numero_cliente))
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    cmd.Parameters.AddWithValue("@NUMERO", oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS)
                    cmd.Parameters.AddWithValue("@CODIGO_IMPUESTO", oImpuesto.codigo)
                    Dim dr As SqlDataReader = cmd.ExecuteReader
                    If dr.Read Then
                        oImpuestos.ColeccionImpuestos("K" & dr("CODIGO_IMPUESTO").ToString)._inclusion_estatica = True
                    End If

                    dr.Close()
                End Using
            Next
        End Using

        'DETERMINO CUALES SON LOS IMPUESTOS A EXCLUIR POR CLIENTE (POSEE REGIMEN DE EXENCION)
        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnn.Open()

            For Each oImpuesto As ClassImpuesto In oImpuestos.ColeccionImpuestos
                ' A row here for the client and tax code switches that tax off again, regardless
                ' of what the two previous passes decided.
                Dim sql As String = "SELECT * FROM TABLA_CLIENTES_EXCLUSION_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_IMPUESTO = @CODIGO_IMPUESTO AND NUMERO = @NUMERO"
                Using cmd As New SqlCommand(sql, cnn)
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    cmd.Parameters.AddWithValue("@CODIGO_IMPUESTO", CInt(oImpuesto.codigo))
                    cmd.Parameters.AddWithValue("@NUMERO", numero_cliente)
                    Dim dr As SqlDataReader = cmd.ExecuteReader

                    If dr.Read Then
                        oImpuestos.ColeccionImpuestos("K" & dr("CODIGO_IMPUESTO").ToString)._inclusion_estatica = False
                    End If

                    dr.Close()
                End Using
            Next
        End Using

        ' The tax engine is handed the client's IVA condition and the invoice items before any tax
        ' property is read, because the property values below are computed from these parameters.
        oImpuestos.IniciarParametros(1, Nothing, tipo_condicion_iva_cliente, dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS)

        ' Cleared before evaluation so that any failure seen below belongs to this run. Each
        ' property read (PORCIVA, BASE, ALIC, IMPORTE, INCLUIR) may set the flag, which is why it
        ' is checked after every single read.
        oImpuestos.FALLA_CALCULO = False

        For Each oImpuesto As ClassImpuesto In oImpuestos.ColeccionImpuestos
            ' Taxes marked for exclusion from calculation, or left out by the three inclusion
            ' passes, are skipped without evaluating any of their properties.
            If oImpuesto._excluir_calculo Then Continue For
            If oImpuesto._inclusion_estatica = False Then Continue For

            Dim PORCENTAJE_IVA As Single = oImpuesto.PORCIVA

            If oImpuestos.FALLA_CALCULO Then
                MessageBox.Show(oImpuestos.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            Dim BASE_IMPONIBLE As Decimal = oImpuesto.BASE

            If oImpuestos.FALLA_CALCULO Then
                MessageBox.Show(oImpuestos.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            Dim ALICUOTA As Single = oImpuesto.ALIC

            If oImpuestos.FALLA_CALCULO Then
                MessageBox.Show(oImpuestos.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            Dim IMPORTE As Decimal = oImpuesto.IMPORTE

            If oImpuestos.FALLA_CALCULO Then
                MessageBox.Show(oImpuestos.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            Dim INCLUIR As Boolean = CBool(oImpuesto.INCLUIR)

            If oImpuestos.FALLA_CALCULO Then
                MessageBox.Show(oImpuestos.FALLA_MENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' A row is added only for a nonzero amount whose INCLUIR result is true. A zero amount
            ' adds nothing even when INCLUIR is true.
            If IMPORTE <> 0 Then
                If INCLUIR = True Then
                    Dim impuesto_row As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow = Me.dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow

                    impuesto_row.RENGLON = Me.dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.Count + 1
                    impuesto_row.TIPO_DETERMINACION = TiposDeterminacionImpuestoENUM.CODIGO_INTERNO_SISTEMA
                    impuesto_row.CODIGO = oImpuesto.codigo
                    impuesto_row.DESCRIPCION = oImpuesto.descripcion
                    impuesto_row.TIPO_IMPUESTO = oImpuesto.tipo_impuesto
                    impuesto_row.TIPO_JURISDICCION_IIBB = oImpuesto.tipo_jurisdiccion_iibb
                    impuesto_row.JURISDICCION_MUNICIPAL = oImpuesto.jurisdiccion_municipal
                    impuesto_row.PORCENTAJE_IVA = PORCENTAJE_IVA
                    impuesto_row.BASE_IMPONIBLE = BASE_IMPONIBLE
                    impuesto_row.ALICUOTA = ALICUOTA
                    ' Only the amount is rounded, to two decimals; the base and rate are stored as
                    ' the engine returned them.
                    impuesto_row.IMPORTE = Redondeo(IMPORTE, 2)
                    impuesto_row.CODIGO_REGIMEN = oImpuesto.codigo_regimen
                    impuesto_row.BORRADO = False

                    Me.dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(impuesto_row)
                End If
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Creates one draft for one voucher of a billing list. It loads the voucher's items into the
    ''' generator's dataset and dispatches on the voucher type to the matching A, B, C or tique
    ''' generator. It returns that generator's result. Any other voucher type returns False, which
    ''' GenerarBorradores reports as a failed draft.
    ''' </summary>
    Private Function GenerarBorradorVentasFactura(ByVal registro_lista As Integer, ByVal registro_comprobante As Integer, ByVal fecha As Date, ByVal tipo_concepto_fe As TiposConceptoFacturaVentaENUM, ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal fecha_vence As Date, ByVal descripcion As String, ByVal numero_vendedor As Integer, ByVal tipo_control_entrega As TiposControlEntregaFacturaVentaENUM, ByVal tipo_actualizacion_stock As TiposActualizacionStockENUM, ByVal tipo_actividad As TiposActividadENUM, ByVal numero_unidad_negocio As Byte, ByVal numero_establecimiento As Short) As Boolean
        Dim dsGenerarFacturasBorrador As New Fenix_Generacion_Factuas_Borrador_GT.DataSetGenerarFacturasBorrador
        Dim numero_punto_venta As Integer
        Dim numero_cliente As Integer
        Dim tipo_comprobante As TiposComprobanteENUM
        Dim generacion_borrador_satisfactoria As Boolean

        ' The punto de venta always comes from the local company configuration, never from the
        ' list.
        numero_punto_venta = oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS
        numero_cliente = oTABLA_LISTAS_FACTURACION_COMPROBANTES.SELECT_NUMERO_CLIENTE(registro_lista, registro_comprobante)
        tipo_comprobante = oTABLA_LISTAS_FACTURACION_COMPROBANTES.SELECT_TIPO_COMPROBANTE(registro_lista, registro_comprobante)
        ' The concept passed in is replaced here by the concept stored on the billing list, so the
        ' generators receive the list's concept, not the one picked in the dialog.
        tipo_concepto_fe = oTABLA_LISTAS_FACTURACION.SELECT_TIPO_CONCEPTO_FE(registro_lista)

        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnn.Open()

            ' The adapter receives a connection string, so it opens and closes its own connection
            ' for the fill instead of using cnn.
            Using da As New SqlDataAdapter("SELECT * FROM TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_LISTA = @REGISTRO_LISTA AND REGISTRO_COMPROBANTE = @REGISTRO_COMPROBANTE", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_LISTA", registro_lista)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_COMPROBANTE", registro_comprobante)
                da.Fill(dsGenerarFacturasBorrador.ITEMS)
            End Using

            Select Case tipo_comprobante
                Case TiposComprobanteENUM.FACTURACION_CLASE_A_FACTURA
                    generacion_borrador_satisfactoria = Fenix_Generacion_Factuas_Borrador_GT.oGenerarFacturasBorrador.GenerarBorradorVentasFacturasA(numero_punto_venta, fecha, numero_cliente, tipo_concepto_fe, fecha_desde, fecha_hasta, fecha_vence, descripcion, numero_vendedor, tipo_control_entrega, tipo_actualizacion_stock, tipo_actividad, numero_unidad_negocio, numero_establecimiento, dsGenerarFacturasBorrador)
                Case TiposComprobanteENUM.FACTURACION_CLASE_B_FACTURA
                    generacion_borrador_satisfactoria = Fenix_Generacion_Factuas_Borrador_GT.oGenerarFacturasBorrador.GenerarBorradorVentasFacturasB(numero_punto_venta, fecha, numero_cliente, tipo_concepto_fe, fecha_desde, fecha_hasta, fecha_vence, descripcion, numero_vendedor, tipo_control_entrega, tipo_actualizacion_stock, tipo_actividad, numero_unidad_negocio, numero_establecimiento, dsGenerarFacturasBorrador)
                Case TiposComprobanteENUM.FACTURACION_CLASE_C_FACTURA
                    generacion_borrador_satisfactoria = Fenix_Generacion_Factuas_Borrador_GT.oGenerarFacturasBorrador.GenerarBorradorVentasFacturasC(numero_punto_venta, fecha, numero_cliente, tipo_concepto_fe, fecha_desde, fecha_hasta, fecha_vence, descripcion, numero_vendedor, tipo_control_entrega, tipo_actualizacion_stock, tipo_actividad, numero_unidad_negocio, numero_establecimiento, dsGenerarFacturasBorrador)
                Case TiposComprobanteENUM.FACTURACION_CLASE_TIQUE_FACTURA
                    generacion_borrador_satisfactoria = Fenix_Generacion_Factuas_Borrador_GT.oGenerarFacturasBorrador.GenerarBorradorVentas1001(numero_punto_venta, fecha, numero_cliente, tipo_concepto_fe, fecha_desde, fecha_hasta, fecha_vence, descripcion, numero_vendedor, tipo_control_entrega, tipo_actualizacion_stock, tipo_actividad, numero_unidad_negocio, numero_establecimiento, dsGenerarFacturasBorrador)
            End Select
        End Using

        Return generacion_borrador_satisfactoria
    End Function

    ''' <summary>
    ''' Deletes the selected drafts one by one, first from the database and then from dtREGISTROS
    ''' via the primary key, and refreshes the totals once at the end. Nothing happens without
    ''' permission, a selection and an explicit Yes; the default button is No.
    ''' </summary>
    Private Sub BorrarComprobantesToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarComprobantesToolStripButton.Click
        If oSeguridad.BORRAR(USUARIO, "GESTION", "MOVIMIENTOS", "FACTURACION POR LISTA") = False Then
            Exit Sub
        End If

        If dg.SelectedRows.Count = 0 Then
            MessageBox.Show("No ha seleccionado los registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If MessageBox.Show("Está seguro de desea borrar los registros seleccionados?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        BarraProgresoToolStripProgressBar.Visible = True
        BarraProgresoToolStripProgressBar.Maximum = dg.SelectedRows.Count
        Me.Cursor = Cursors.WaitCursor

        Dim registro_borrador As Integer
        Dim contador As Integer = 0

        For Each row As DataGridViewRow In dg.SelectedRows
            registro_borrador = Convert.ToInt32(row.Cells(dgcRegistro.Name).Value)

            Call oBORRADOR_VENTAS_FACTURAS.DELETE(registro_borrador)
            ' Rows.Remove drops the row from the table outright rather than marking it deleted.
            ' TOTALIZA can therefore read every remaining row without an AcceptChanges call.
            Call dtREGISTROS.Rows.Remove(dtREGISTROS.Rows.Find(registro_borrador))

            contador += 1
            BarraProgresoToolStripProgressBar.Value = contador
        Next

        Call TOTALIZA()

        BarraProgresoToolStripProgressBar.Visible = False
        Me.Cursor = Cursors.Default

        MessageBox.Show("Los registros fueron borrados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Requests authorization for each selected non-tique draft. An authorized draft is deleted
    ''' from the drafts and removed from the grid. A rejected draft stays, with the service's
    ''' message in its ERROR column and in an error table the user may open at the end. Before the
    ''' loop, the configuration, the invoice date, the web service connection and the certificate
    ''' are all checked. Any failure there exits without touching a draft.
    ''' </summary>
    Private Sub SolicitarCAEToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolicitarCAEToolStripButton.Click
        If oSeguridad.AGREGAR(USUARIO, "GESTION", "MOVIMIENTOS", "FACTURACION POR LISTA") = False Then
            Exit Sub
        End If

        If dg.SelectedRows.Count = 0 Then
            MessageBox.Show("No ha seleccionado los registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Either sentinel value means the list punto de venta was never configured.
        If oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS = Short.MinValue OrElse oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS = Integer.MinValue Then
            oMessageBox.MostrarError("No ha configurado el punto de venta para facturación por listas.", "MOVIMIENTOS > VENTAS > FACTURACION POR LISTA", "Ingrese a parámetros y establezca el punto de venta para facturación por lista.")
            Exit Sub
        End If

        If oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD = Nothing Then
            oMessageBox.MostrarError("No ha establecido el tipo de actividad del punto de venta.", "MOVIMIENTOS > VENTAS > FACTURACION POR LISTA", "Ingrese a parámetros y establezca el tipo de actividad.")
            Exit Sub
        End If

        If MessageBox.Show("Está seguro de desea solicitar los CAE para los comprobantes seleccionados?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        With frmMovimientos_ventas_facturas_listas_fecha_cae
            ' The dialog opens with today's date. Its confirmed value becomes FECHA_COMPROBANTE,
            ' which SolicitarCAE reads for every draft in this run.
            .txtFecha.Text = Format(Date.Today, "dd/MM/yyyy")

            .ShowDialog()

            If .CANCELADO = False Then
                FECHA_COMPROBANTE = Date.Parse(.txtFecha.Text)
            Else
                FECHA_COMPROBANTE = Nothing
            End If

            .Dispose()
        End With

        If FECHA_COMPROBANTE = Nothing Then
            Exit Sub
        End If

        Try
            Me.Cursor = Cursors.WaitCursor
            ' A connectivity probe against the web service. Any exception here aborts the run with
            ' the exception message, before any draft is queued.
            oWSFEV1.FEDummy()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("Error al conectar con el Web Service. 
Detalles: " & ex.Message & vbCrLf & vbCrLf, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' The certificate check shows its own messages under the given caption, so this handler
        ' only restores the cursor and leaves.
        If ValidaCertificadoX509("MOVIMIENTOS > VENTAS > FACTURACIÓN POR LISTAS") = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        BarraProgresoToolStripProgressBar.Visible = True
        Me.Cursor = Cursors.WaitCursor

        Dim contador As Integer = 0
        Dim contador_solicitados As Integer = 0
        Dim contador_errores As Integer = 0
        Dim registro_borrador As Integer

        BarraProgresoToolStripProgressBar.Maximum = dg.SelectedRows.Count

        ' Reset at the start of every run so a failure in an earlier run does not stop this one.
        error_solicitando_cae = False

        Dim dsListados_movimientos_facturas_listas_errores_ws As New DataSetListados_movimientos_facturas_listas_errores_ws

        ' The selected rows are copied to an array first, because authorized rows are removed from
        ' the grid inside the loop and that removal changes dg.SelectedRows while it is being
        ' walked.
        Dim filas_seleccionadas(dg.SelectedRows.Count - 1) As DataGridViewRow
        dg.SelectedRows.CopyTo(filas_seleccionadas, 0)

        'tengo quer recorrer todos los registro seleccionado
        For i As Integer = 0 To filas_seleccionadas.Length - 1
            Dim row As DataGridViewRow = filas_seleccionadas(i)
            registro_borrador = Convert.ToInt32(row.Cells(dgcRegistro.Name).Value)
            Dim mensaje_error As String = ""

            'pregunto si no es tipo 1001
            If oBORRADOR_VENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(registro_borrador) <> TiposComprobanteENUM.FACTURACION_CLASE_TIQUE_FACTURA Then
                If SolicitarCAE(registro_borrador, mensaje_error) = True Then
                    'el cae fue obtenido satsfactoriamente
                    If mensaje_error <> "" Then
                        ' A True result with a message means partial approval. The message is kept
                        ' in the error table even though the invoice was accepted and the draft is
                        ' deleted.
                        Dim error_rs As DataSetListados_movimientos_facturas_listas_errores_ws.ERRORESRow = dsListados_movimientos_facturas_listas_errores_ws.ERRORES.NewERRORESRow
                        error_rs.REGISTRO = registro_borrador
                        error_rs.NUMERO_CLIENTE = Convert.ToInt32(row.Cells(dgcNumero_cliente.Name).Value)
                        error_rs.NOMBRE = row.Cells(dgcNombre.Name).Value.ToString
                        error_rs.ERRORES = mensaje_error
                        dsListados_movimientos_facturas_listas_errores_ws.ERRORES.AddERRORESRow(error_rs)
                    End If
                    ' The draft is deleted only after SolicitarCAE has committed the invoice.
                    ' Removing the grid row marks the underlying table row deleted until
                    ' AcceptChanges below.
                    oBORRADOR_VENTAS_FACTURAS.DELETE(registro_borrador)
                    dg.Rows.Remove(row)
                    contador_solicitados += 1
                Else
                    'el cae fue rechazado
                    contador_errores += 1

                    Dim row_error As DataSetListados_movimientos_facturas_listas_errores_ws.ERRORESRow = dsListados_movimientos_facturas_listas_errores_ws.ERRORES.NewERRORESRow
                    row_error.REGISTRO = registro_borrador
                    row_error.NUMERO_CLIENTE = Convert.ToInt32(row.Cells("dgcNumero_cliente").Value)
                    row_error.NOMBRE = row.Cells("dgcNombre").Value.ToString
                    row_error.ERRORES = mensaje_error
                    dsListados_movimientos_facturas_listas_errores_ws.ERRORES.AddERRORESRow(row_error)
                    ' Writes the rejection text into the ERROR column of the draft's table row,
                    ' found through the primary key set in Load.
                    dtREGISTROS.Rows.Find(registro_borrador).Item("error") = mensaje_error
                End If
            End If

            contador += 1
            BarraProgresoToolStripProgressBar.Value = contador

            ' Only an exception from the web service call sets this flag. Rejections do not stop
            ' the loop.
            If error_solicitando_cae = True Then
                Exit For
            End If
        Next

        ' Must run before TOTALIZA. Rows removed through the grid are only marked deleted until
        ' now, and TOTALIZA reads importe_total from every row, which a deleted row refuses.
        dtREGISTROS.AcceptChanges()

        Call TOTALIZA()

        Me.Cursor = Cursors.Default

        If contador_solicitados > 0 Then
            oMessageBox.MostrarInformacion(contador_solicitados & " comprobantes han sido autorizados.", "MOVIMIENTOS > FACTURACION POR LISTAS")
        End If

        ' The error dialog is offered only when at least one draft was rejected, so messages kept
        ' for partial approvals appear only in that case.
        If contador_errores > 0 Then
            oMessageBox.MostrarError(contador_errores & " comprobantes han sido rechazados.", "MOVIMIENTOS > FACTURACION POR LISTAS")

            If MessageBox.Show("Desea ver los errores que informó el Web Service?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                With frmMovimientos_ventas_facturas_listas_dialogo_errores
                    .dg.DataSource = dsListados_movimientos_facturas_listas_errores_ws.ERRORES
                    .ShowDialog()
                    .Dispose()
                End With
            End If
        End If

        BarraProgresoToolStripProgressBar.Visible = False
    End Sub

    ''' <summary>
    ''' Authorizes one draft and turns it into a stored invoice. It reads the draft header, items
    ''' and taxes, builds the IVA, tax and optional arrays, and queues the voucher. It then calls
    ''' FECAESolicitar and reads the outcome from dtErroresFECAEResponse and ResultadoFECAEResponse.
    ''' On approval, one transaction stores the invoice with its CAE, marks the queue entry
    ''' validated and advances the counter. mensaje_error returns the reason on rejection and a note
    ''' on partial approval, and is empty on full approval.
    ''' </summary>
    Private Function SolicitarCAE(ByVal registro_borrador As Integer, ByRef mensaje_error As String) As Boolean
        Dim tipo_comprobante As Short = oBORRADOR_VENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(registro_borrador)
        Dim tipo_comprobante_afip As Short = oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(tipo_comprobante)
        ' The number comes from the local counter plus one: if the counter holds 41, the request
        ' is sent as 42 and the final transaction writes 42 back. The counter only moves on
        ' approval, so a rejected voucher leaves the same number for the next attempt.
        Dim numero_comprobante As Integer = oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS, tipo_comprobante) + 1
        Dim dtITEMS As New DataTable
        Dim dtIMPUESTOS As New DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSDataTable
        Dim NUMERO_CBU As String
        Dim tipo_condicion_iva_cliente As TiposCondicionIVAClientesENUM = oBORRADOR_VENTAS_FACTURAS.SELECT_CONDICION_IVA(P_NUMERO_LOCAL, registro_borrador)
        Dim oFECAEResponse As FE.Wsfev1v4.FECAEResponse = Nothing

        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnn.Open()

            ' This first read only takes NUMERO_CBU. The header is read again further down for the
            ' amounts and dates.
            Using cmd As New SqlCommand("SELECT * FROM BORRADOR_VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cnn)
                Dim dr As SqlDataReader

                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@REGISTRO", registro_borrador)

                dr = cmd.ExecuteReader

                dr.Read()

                NUMERO_CBU = dr("NUMERO_CBU").ToString()

                dr.Close()
            End Using

            Using cmd1 As New SqlDataAdapter("SELECT * FROM BORRADOR_VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cnn)
                cmd1.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd1.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro_borrador)
                cmd1.Fill(dtITEMS)
            End Using

            Using cmd2 As New SqlDataAdapter("SELECT * FROM BORRADOR_VENTAS_FACTURAS_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cnn)
                cmd2.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd2.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro_borrador)
                cmd2.Fill(dtIMPUESTOS)
            End Using
        End Using

        ' The IVA array starts empty and grows by one entry per distinct rate found among the
        ' items, with cantidadAlicIva holding its length.
        Dim AlicIva() As FE.Wsfev1v4.AlicIva = Nothing
        Dim cantidadAlicIva As Integer = 0
        Dim tributos() As FE.Wsfev1v4.Tributo = Nothing
        Dim opcionales() As FE.Wsfev1v4.Opcional = Nothing
        Dim tipo_condicion_iva_cliente_afip As Integer = oTIPOS_CONDICION_IVA_CLIENTE.SELECT_TIPO_AFIP(tipo_condicion_iva_cliente)
        Dim pos As Integer

        Dim numero_punto_venta As Integer = oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS
        ' The AFIP voucher type looked up from the local type is what the web service receives.
        Dim tipo_comprobante_2 As Short = tipo_comprobante_afip
        Dim tipo_concepto As Integer
        Dim tipo_num_cliente As Integer
        Dim num_cliente As Long
        Dim numero_comprobante_hasta As Long
        Dim fecha_comprobante_ws As String
        Dim importe_total As Decimal
        Dim importe_neto_no_gravado As Decimal
        Dim importe_neto_gravado As Decimal
        Dim importe_neto_exento As Decimal
        Dim importe_tributos As Decimal
        Dim importe_iva As Decimal
        Dim fecha_desde As String
        Dim fecha_hasta As String
        Dim fecha_vencimiento_pago As String
        Dim moneda_id As String
        Dim moneda_ctz As Double
        ' An empty CBTESASOC table is passed to the call unchanged.
        Dim concepto As New FE.DataSetLotes.CBTESASOCDataTable

        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnn.Open()

            Using cmd As New SqlCommand("SELECT * FROM BORRADOR_VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cnn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@REGISTRO", registro_borrador)
                Dim dr As SqlDataReader = cmd.ExecuteReader
                dr.Read()
                ' The header's concept, not the one chosen when generating, decides below whether
                ' period dates are sent.
                tipo_concepto = CByte(dr("tipo_concepto_fe"))
                tipo_num_cliente = oTIPOS_DOCUMENTO.SELECT_TIPO_AFIP(dr("TIPO_DOCUMENTO"))
                If dr("numero_documento").ToString <> "" Then
                    num_cliente = Convert.ToInt64(dr("numero_documento"))
                Else
                    ' An empty document number is sent as 0.
                    num_cliente = Nothing
                End If
                ' The requested range is a single voucher: the computed number is used as the
                ' range end.
                numero_comprobante_hasta = numero_comprobante
                ' Every draft in a run is sent with the same FECHA_COMPROBANTE chosen in the date
                ' dialog, not with the date stored on the draft.
                fecha_comprobante_ws = Format(FECHA_COMPROBANTE, "yyyyMMdd")
                importe_total = dr("IMPORTE_TOTAL")
                importe_neto_no_gravado = dr("IMPORTE_NO_GRAVADO")
                importe_neto_gravado = dr("IMPORTE_GRAVADO")
                importe_neto_exento = dr("IMPORTE_EXENTO")
                ' The tributos total is the sum of eight header columns: internal taxes, the IVA,
                ' IIBB and municipal perceptions, ICLYGN, TH, forestal rate and other taxes.
                importe_tributos = CDec(dr("IMPORTE_IMPUESTOS_INTERNOS")) + CDec(dr("IMPORTE_PERCEPCION_IVA")) + CDec(dr("IMPORTE_PERCEPCION_IIBB")) + CDec(dr("IMPORTE_PERCEPCION_MUNICIPAL")) + CDec(dr("IMPORTE_IMPUESTO_ICLYGN")) + CDec(dr("IMPORTE_IMPUESTO_TH")) + CDec(dr("IMPORTE_TASA_FORESTAL")) + CDec(dr("IMPORTE_OTROS_TRIBUTOS"))
                importe_iva = dr("IMPORTE_IVA")
                ' For concept 1 the period and payment due dates are sent as empty strings. Any
                ' other concept sends the header's fecha_desde, fecha_hasta and fecha_vence as
                ' yyyyMMdd.
                If CByte(dr("tipo_concepto_fe")) = 1 Then
                    fecha_desde = ""
                    fecha_hasta = ""
                    fecha_vencimiento_pago = ""
                Else
                    fecha_desde = Format(dr("fecha_desde"), "yyyyMMdd")
                    fecha_hasta = Format(dr("fecha_hasta"), "yyyyMMdd")
                    fecha_vencimiento_pago = Format(dr("fecha_vence"), "yyyyMMdd")
                End If
                dr.Close()
            End Using
        End Using

        ' Amounts are always sent in pesos at a rate of 1.
        moneda_id = "PES"
        moneda_ctz = 1

        'recorrer los iems para obtener el el array de iva del item
        For i As Integer = 0 To dtITEMS.Rows.Count - 1
            ' Internal, non-taxed and exempt items add nothing to the IVA array. Every other item
            ' is added to the entry for its AFIP rate.
            Dim tipo_porcentaje_iva As TiposPorcentajeIvaENUM = dtITEMS.Rows(i).Item("TIPO_PORCENTAJE_IVA")

            Select Case tipo_porcentaje_iva
                Case TiposPorcentajeIvaENUM._COMPROBANTE_INTERNO, TiposPorcentajeIvaENUM.NO_GRAVADA, TiposPorcentajeIvaENUM.EXENTA
                Case Else
                    ' Linear search by AFIP rate id. When nothing matches, the For loop leaves pos
                    ' at cantidadAlicIva + 1, including when the array is empty and the loop does
                    ' not run at all, and a new entry is appended at that position. Example: items
                    ' with rates x, y, x produce two entries; the third item finds x at position 1
                    ' and adds to it.
                    For pos = 1 To cantidadAlicIva
                        If AlicIva(pos - 1).Id = oTIPOS_PORCENTAJE_IVA.SELECT_TIPO_AFIP(tipo_porcentaje_iva) Then Exit For
                    Next

                    If pos > cantidadAlicIva Then       'no encontró la alícuota 
                        cantidadAlicIva = pos
                        ReDim Preserve AlicIva(pos - 1)
                        AlicIva(pos - 1) = New FE.Wsfev1v4.AlicIva
                    End If

                    AlicIva(pos - 1).Id = oTIPOS_PORCENTAJE_IVA.SELECT_TIPO_AFIP(tipo_porcentaje_iva)
                    ' Base and IVA amounts are summed unrounded per rate and rounded to two
                    ' decimals only after all items are added.
                    AlicIva(pos - 1).BaseImp += CDec(dtITEMS.Rows(i).Item("importe_gravado"))
                    AlicIva(pos - 1).Importe += CDec(dtITEMS.Rows(i).Item("importe_iva"))
            End Select
        Next

        'redondear los resultados
        For pos = 1 To cantidadAlicIva
            AlicIva(pos - 1).BaseImp = Redondeo(AlicIva(pos - 1).BaseImp, 2)
            AlicIva(pos - 1).Importe = Redondeo(AlicIva(pos - 1).Importe, 2)
        Next

        'DETERMINO SI HAY TRIBUTOS POR JURISDICCCION
        If dtIMPUESTOS.Rows.Count > 0 Then
            ' One tributo per stored tax row: AFIP tax type, description, base, rate rounded to
            ' two decimals and amount. With no tax rows tributos stays Nothing.
            ReDim Preserve tributos(dtIMPUESTOS.Rows.Count - 1) 'el array arranca en cero

            For i As Integer = 0 To dtIMPUESTOS.Rows.Count - 1
                Dim row As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow = CType(dtIMPUESTOS.Rows(i), DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow)
                tributos(i) = New FE.Wsfev1v4.Tributo
                tributos(i).Id = oTIPOS_IMPUESTO.SELECT_TIPO_TRIBUTO_AFIP(row.TIPO_IMPUESTO)
                tributos(i).Desc = row.DESCRIPCION
                tributos(i).BaseImp = row.BASE_IMPONIBLE
                tributos(i).Alic = Redondeo(row.ALICUOTA, 2)
                tributos(i).Importe = row.IMPORTE
            Next
        Else
            tributos = Nothing
        End If

        'DETERMINO SI EXISTE EL NUMERO DE CBU PARA INFORMAR
        If NUMERO_CBU <> "" Then
            ' A single optional entry carrying the draft's CBU is sent only when the draft has
            ' one; otherwise opcionales stays Nothing.
            ReDim Preserve opcionales(0)
            opcionales(0) = New FE.Wsfev1v4.Opcional
            opcionales(0).Id = "2101"
            opcionales(0).Valor = NUMERO_CBU
        End If

        'encolar el comprobante para procecarlo
        Dim registro_cola As Integer = oCOLA_VENTAS_FACTURAS.INSERT_FROM_BORRADOR_VENTAS_FACTURAS(registro_borrador, oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS, numero_comprobante, oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD)

        ' The voucher is queued before the call so every outcome can be recorded against
        ' registro_cola. Exception, rejection and approval each close that queue entry with a
        ' different state.
        Try
            oFECAEResponse = oWSFEV1.FECAESolicitar(numero_punto_venta, tipo_comprobante_2, tipo_concepto, tipo_num_cliente, num_cliente, numero_comprobante_hasta, fecha_comprobante_ws, importe_total, importe_neto_no_gravado, importe_neto_gravado, importe_neto_exento, importe_tributos, importe_iva, fecha_desde, fecha_hasta, fecha_vencimiento_pago, moneda_id, moneda_ctz, tipo_condicion_iva_cliente_afip, concepto, AlicIva, tributos, opcionales)
        Catch ex As Exception
            ' An exception marks the queue entry with an internal-error state in its own
            ' transaction, passes the exception text back and raises error_solicitando_cae so the
            ' caller stops the whole run.
            error_solicitando_cae = True
            mensaje_error = ex.Message
            Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
                cnn.Open()
                Dim tran As SqlTransaction = cnn.BeginTransaction
                oCOLA_VENTAS_FACTURAS.UPDATE_BORRADO_TRUE(tran, P_NUMERO_LOCAL, registro_cola, TiposEstadoColaENUM.DDJJIVA_ERROR_INTERNO)
                tran.Commit()
            End Using
            Return False
        End Try

        ' These rows are read right after the call and are recorded whatever the result is. The
        ' queue entry is marked rejected here, so an approved response that also carries rows is
        ' marked rejected first and validated later in the final transaction.
        If dtErroresFECAEResponse.Rows.Count > 0 Then
            'inserto los errores de FECAEResponse
            Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
                cnn.Open()

                Dim tran As SqlTransaction = cnn.BeginTransaction
                oCOLA_VENTAS_FACTURAS.UPDATE_BORRADO_TRUE(tran, P_NUMERO_LOCAL, registro_cola, TiposEstadoColaENUM.DDJJIVA_RECHAZADAS)

                For i As Integer = 0 To dtErroresFECAEResponse.Rows.Count - 1
                    oCOLA_VENTAS_FACTURAS_ERRORES.INSERT(tran, P_NUMERO_LOCAL, registro_cola, dtErroresFECAEResponse.Rows(i).Item("TIPO").ToString, dtErroresFECAEResponse.Rows(i).Item("CODIGO"), dtErroresFECAEResponse.Rows(i).Item("DESCRIPCION").ToString)
                Next

                tran.Commit()
            End Using
        End If

        Dim aprobado As Boolean
        Dim CAE As String

        ' A and P count as approved, with P also returning a note. R, an empty result and any
        ' other value count as rejected, each with its own opening line for mensaje_error.
        Select Case ResultadoFECAEResponse
            Case "A"
                aprobado = True
                mensaje_error = ""
            Case "P"
                aprobado = True
                mensaje_error = "El comprobante fue aprobando pero parcialmente." & Chr(13) & Chr(10)
            Case "R"
                aprobado = False
                mensaje_error = "El comprobante fue rechazado." & Chr(13) & Chr(10)
            Case ""
                aprobado = False
                mensaje_error = "No hubo respuesta." & Chr(13) & Chr(10)
            Case Else
                aprobado = False
                mensaje_error = "Respuesta inesperada en ResultadoFECAEResponse." & Chr(13) & Chr(10)
        End Select

        ' The service's type, code and description rows are appended to the message. With no rows
        ' a generic line is added and the queue entry is marked rejected here, since the block
        ' above ran only when rows were present.
        If aprobado = False Then
            If dtErroresFECAEResponse.Rows.Count > 0 Then
                For i As Integer = 0 To dtErroresFECAEResponse.Rows.Count - 1
                    mensaje_error += "Tipo: " & dtErroresFECAEResponse.Rows(i).Item("tipo").ToString & Chr(13) & Chr(10)
                    mensaje_error += "Codigo: " & dtErroresFECAEResponse.Rows(i).Item("codigo").ToString & Chr(13) & Chr(10)
                    mensaje_error += "Descripcion: " & dtErroresFECAEResponse.Rows(i).Item("descripcion").ToString & Chr(13) & Chr(10)
                Next
            Else
                mensaje_error += "El comprobante fue rechazado por el Web Service pero no devolvió información detallda sobre el error." & Chr(13) & Chr(10)
                Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
                    cnn.Open()
                    Dim tran As SqlTransaction = cnn.BeginTransaction
                    oCOLA_VENTAS_FACTURAS.UPDATE_BORRADO_TRUE(tran, P_NUMERO_LOCAL, registro_cola, TiposEstadoColaENUM.DDJJIVA_RECHAZADAS)
                    tran.Commit()
                End Using
            End If

            Return False
        End If

        ' Only the first detail response is read, matching the single voucher sent.
        CAE = oFECAEResponse.FeDetResp(0).CAE

        ' The CAE expiry arrives as yyyyMMdd text: characters 0 to 3 give the year, 4 and 5 the
        ' month, and 6 and 7 the day.
        Dim anio As Integer = Integer.Parse(oFECAEResponse.FeDetResp(0).CAEFchVto.Substring(0, 4))
        Dim mes As Integer = Integer.Parse(oFECAEResponse.FeDetResp(0).CAEFchVto.Substring(4, 2))
        Dim dia As Integer = Integer.Parse(oFECAEResponse.FeDetResp(0).CAEFchVto.Substring(6, 2))
        Dim cae_fecha_vence As Date = DateSerial(anio, mes, dia)

        '-----------------------------
        'iniciar la transccion
        '-----------------------------
        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            ' The invoice insert, the queue state and the counter update share one transaction, so
            ' the counter advances only when the invoice with its CAE is stored.
            cnn.Open()
            Dim tran As SqlTransaction = cnn.BeginTransaction

            'INGRESAR EL COMPROBANTE VALIDADO A CONTABILIDAD ANALITICA
            oVENTAS_FACTURAS.INSERT_FROM_COLA_VENTAS_FACTURAS(tran, P_NUMERO_LOCAL, registro_cola, CAE, cae_fecha_vence, Application.ProductVersion)

            'pasar a la tabla de historial_movimientos el cae solcitado
            oCOLA_VENTAS_FACTURAS.UPDATE_BORRADO_TRUE(tran, P_NUMERO_LOCAL, registro_cola, TiposEstadoColaENUM.DDJJIVA_VALIDADAS)

            'actualizar el contador en puntos de venta
            oTABLA_PUNTOS_VENTA.UPDATE_CONTADOR_FACTURAS(tran, oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS, tipo_comprobante, numero_comprobante)
            tran.Commit()
        End Using

        Return True
    End Function

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prints the single draft under the cursor with the report for its letter. The letter comes
    ''' from the draft's voucher type. Letters other than A, B and C, such as the tique type's,
    ''' print nothing and show no message.
    ''' </summary>
    Private Sub ImprimirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirToolStripButton.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If dg.SelectedRows.Count > 1 Then
            MessageBox.Show("Seleccione un único comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The current row, not the selection, decides which draft is printed, once the count check
        ' has ruled out multiple selections.
        Dim registro As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        Select Case oTIPOS_COMPROBANTE.SELECT_LETRA(oBORRADOR_VENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(registro))
            Case "A"
                Call Me.ImprimirA(registro)
            Case "B"
                Call Me.ImprimirB(registro)
            Case "C"
                Call Me.ImprimirC(registro)
        End Select
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Call Me.cmdSalir_Click(sender, e)
    End Sub

#Region "IMPRIMIR"
    ''' <summary>
    ''' Opens the A draft report for one draft. The connection and logon are set before
    ''' VerifyDatabase so the report reads the configured server and database.
    ''' </summary>
    Private Sub ImprimirA(ByVal registro As Long)
        Dim Rp As New crFacturaFE_A_borrador

        Rp.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        Rp.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)


        Rp.VerifyDatabase()

        Rp.SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)
        Rp.SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)
        Rp.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        ' The formula is built by concatenation and restricts the report to this company's draft
        ' with this number.
        Rp.RecordSelectionFormula = "{BORRADOR_VENTAS_FACTURAS.REGISTRO_CUIT} = " & REGISTRO_CUIT & " AND {BORRADOR_VENTAS_FACTURAS.REGISTRO} = " & registro

        With frmReportesViewer
            .crv.ReportSource = Rp
            .Text = "BORRADORES DE FACTURAS ELECTRONICAS"
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Same as ImprimirA but with the B draft report.
    ''' </summary>
    Private Sub ImprimirB(ByVal registro As Long)
        Dim Rp As New crFacturaFE_B_borrador

        Rp.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        Rp.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        Rp.VerifyDatabase()

        Rp.SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)
        Rp.SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)
        Rp.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        Rp.RecordSelectionFormula = "{BORRADOR_VENTAS_FACTURAS.REGISTRO_CUIT} = " & REGISTRO_CUIT & " AND {BORRADOR_VENTAS_FACTURAS.REGISTRO} = " & registro

        With frmReportesViewer
            .crv.ReportSource = Rp
            .Text = "BORRADORES DE FACTURAS ELECTRONICAS"
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Same as ImprimirA but with the C draft report.
    ''' </summary>
    Private Sub ImprimirC(ByVal registro As Long)
        Dim Rp As New crFacturaFE_C_borrador

        Rp.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        Rp.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        Rp.VerifyDatabase()

        Rp.SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)
        Rp.SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)
        Rp.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        Rp.RecordSelectionFormula = "{BORRADOR_VENTAS_FACTURAS.REGISTRO_CUIT} = " & REGISTRO_CUIT & " AND {BORRADOR_VENTAS_FACTURAS.REGISTRO} = " & registro

        With frmReportesViewer
            .crv.ReportSource = Rp
            .Text = "BORRADORES DE FACTURAS ELECTRONICAS"
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Sums importe_total over every row of dtREGISTROS and shows it grouped with two decimals,
    ''' using the current culture's separators. Any row still marked deleted must be committed with
    ''' AcceptChanges before this runs, because its values cannot be read.
    ''' </summary>
    Private Sub TOTALIZA()
        Dim importe_total As Decimal = Nothing

        For Each row As DataRow In dtREGISTROS.Rows
            importe_total += CDec(row.Item("importe_total"))
        Next

        Me.TotalFacturasToolStripStatusLabel2.Text = "TOTAL: " & Format(importe_total, "###,###,##0.00")
        ' The count comes from the grid, not from the table.
        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count
    End Sub

    ''' <summary>
    ''' Sets a new date on every selected draft in one transaction and reloads the grid. With no row
    ''' selected the current row is selected first, so at least that draft is updated.
    ''' </summary>
    Private Sub CambiarFechaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If oSeguridad.MODIFICAR(USUARIO, "GESTION", "MOVIMIENTOS", "FACTURACION POR LISTA") = False Then
            Exit Sub
        End If

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' SelectedRows.Count compared with Nothing is a comparison with 0.
        If dg.SelectedRows.Count = Nothing Then dg.CurrentRow.Selected = True

        Dim fecha As Date

        'AQUI VOY A PEDIR LA FECHA NUEVA --------------------------------------------------------------------


        With frmMovimientos_ventas_facturas_lista_actaulizar_fecha
            .ShowDialog()
            If .CANCELADO = False Then
                fecha = Date.Parse(.txtFecha.Text)
            Else
                fecha = Nothing
            End If
            .Dispose()
        End With

        If fecha = Nothing Then
            Exit Sub
        End If

        'recoorer todos los registros seleccioados y cambiar la fecha
        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnn.Open()
            ' All date updates commit together, so a failure before Commit leaves every selected
            ' draft unchanged.
            Dim tran As SqlTransaction = cnn.BeginTransaction

            For i As Integer = 0 To dg.SelectedRows.Count - 1
                Dim registro As Integer = dg.SelectedRows(i).Cells(dgcRegistro.Name).Value
                Call oBORRADOR_VENTAS_FACTURAS.UPDATE_FECHA(tran, registro, fecha)
            Next

            tran.Commit()
        End Using

        oMessageBox.MostrarInformacion("Los registros han sido actualizados.", "MOVIMIENTOS > FACTURACION POR LISTA")
        ' Reloads from the database, because the new dates are not written into dtREGISTROS.
        Call MostrarComprobantes()
    End Sub

#End Region

    ''' <summary>
    ''' Records the selected tique drafts as invoices without the web service, using the date chosen
    ''' in the dialog. Selected drafts of any other type are left untouched but still advance the
    ''' progress bar. The grid is reloaded from the database at the end.
    ''' </summary>
    Private Sub GrabarTipo1001ToolStripButton2_Click(sender As Object, e As EventArgs) Handles GrabarTipo1001ToolStripButton2.Click
        If oSeguridad.AGREGAR(USUARIO, "GESTION", "MOVIMIENTOS", "FACTURACION POR LISTA") = False Then
            Exit Sub
        End If

        If dg.SelectedRows.Count = 0 Then
            MessageBox.Show("No ha seleccionado los registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Only the Integer.MinValue sentinel is rejected here.
        If oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS = Integer.MinValue Then
            oMessageBox.MostrarError("No ha configurado el punto de venta para facturación por listas.", "MOVIMIENTOS > VENTAS > FACTURACION POR LISTA", "Ingrese a parámetros y establezca el punto de venta para facturación por lista.")
            Exit Sub
        End If

        If oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD = Nothing Then
            oMessageBox.MostrarError("No ha establecido el tipo de actividad del puesto de trabajo.", "MOVIMIENTOS > VENTAS > FACTURACION POR LISTA", "Ingrese a parámetros y establezca el tipo de actividad.")
            Exit Sub
        End If

        With frmMovimientos_ventas_facturas_listas_fecha_cae
            .txtFecha.Text = Format(Date.Today, "dd/MM/yyyy")

            .ShowDialog()

            If .CANCELADO = False Then
                FECHA_COMPROBANTE = Date.Parse(.txtFecha.Text)
            Else
                FECHA_COMPROBANTE = Nothing
            End If

            .Dispose()
        End With

        If FECHA_COMPROBANTE = Nothing Then
            Exit Sub
        End If

        If oMessageBox.MostrarPregunta("Está seguro de desea grabar las facturas seleccionadas?", "MOVIMIENTOS > VENTAS > BORRADORES > Grabar") = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        BarraProgresoToolStripProgressBar.Visible = True
        Me.Cursor = Cursors.WaitCursor

        Dim contador As Integer = 0

        Dim registro_borrador As Integer
        Dim tipo_comprobante As Short

        BarraProgresoToolStripProgressBar.Maximum = dg.SelectedRows.Count

        ' A snapshot of the selection is taken because processed rows are removed from the grid
        ' inside the loop.
        Dim filas_seleccionadas(dg.SelectedRows.Count - 1) As DataGridViewRow
        dg.SelectedRows.CopyTo(filas_seleccionadas, 0)

        For i As Integer = 0 To filas_seleccionadas.Length - 1
            Dim row As DataGridViewRow = filas_seleccionadas(i)
            registro_borrador = Convert.ToInt32(row.Cells(dgcRegistro.Name).Value)
            ' The voucher type is taken from the grid cell, not reread from the database.
            tipo_comprobante = row.Cells(dgcTipo_comprobante.Name).Value

            If tipo_comprobante = TiposComprobanteENUM.FACTURACION_CLASE_TIQUE_FACTURA Then
                Call GrabarTipo1001(registro_borrador)
                ' The draft is deleted after GrabarTipo1001 returns; its result is not checked.
                Call oBORRADOR_VENTAS_FACTURAS.DELETE(registro_borrador)
                dg.Rows.Remove(row)
            End If

            contador += 1
            BarraProgresoToolStripProgressBar.Value = contador
        Next

        BarraProgresoToolStripProgressBar.Visible = False

        ' Commits the grid removals in dtREGISTROS before the reload clears the table.
        dtREGISTROS.AcceptChanges()

        Me.Cursor = Cursors.Default
        Call MostrarComprobantes()

        oMessageBox.MostrarInformacion("Los registros han sido actualizados.", "MOVIMIENTOS > FACTURACION POR LISTA")
    End Sub

    ''' <summary>
    ''' Records one tique draft as an invoice. It stamps the draft with FECHA_COMPROBANTE, copies
    ''' the draft into the invoices with the counter value plus one, then stores that number as the
    ''' new counter. Each of the three steps opens its own connection and commits on its own. It
    ''' returns True whenever it finishes without an exception.
    ''' </summary>
    Private Function GrabarTipo1001(ByVal registro_borrador As Integer) As Boolean
        Dim tipo_comprobante As Short = oBORRADOR_VENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(registro_borrador)
        Dim tipo_comprobante_afip As Short = oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(tipo_comprobante)
        Dim numero_comprobante As Integer = oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS, tipo_comprobante) + 1
        Dim dtITEMS As New DataTable
        Dim dtIMPUESTOS As New DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSDataTable

        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnn.Open()

            ' The draft's date is overwritten first so that the copy below takes FECHA_COMPROBANTE
            ' as the invoice date.
            Using cmd As New SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS SET FECHA = @FECHA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cnn)
                cmd.Parameters.AddWithValue("@FECHA", FECHA_COMPROBANTE)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@REGISTRO", registro_borrador)
                cmd.ExecuteNonQuery()
            End Using
        End Using

        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnn.Open()
            Dim tran As SqlTransaction = cnn.BeginTransaction

            ' The insert receives no transaction argument.
            oVENTAS_FACTURAS.INSERT_FROM_BORRADOR_VENTAS_FACTURAS(registro_borrador, oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS, numero_comprobante, oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD)
            tran.Commit()
        End Using

        'actualizar el contador en puntos de venta
        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnn.Open()
            Dim tran As SqlTransaction = cnn.BeginTransaction
            ' Writes the number just used back as the punto de venta counter for this voucher
            ' type, so the next recorded tique takes the following number.
            oTABLA_PUNTOS_VENTA.UPDATE_CONTADOR_FACTURAS(tran, oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS, tipo_comprobante, numero_comprobante)
            tran.Commit()
        End Using

        Return True
    End Function

End Class
