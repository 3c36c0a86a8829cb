' Collects a date range, a currency code and display options, then runs a calculation of customer
' current-account balances on the shared object oListados_movimientos_ventas_cuentas and lets the
' user view, print or export the result to Excel. The Calcular button validates the inputs and
' calls Calcular, which reports progress through EventoProgreso, handled here by EventoProceso.
' The screen, print and Excel buttons are enabled only after a calculation that was not cancelled.
' Changing any input calls ResetBotones, which disables them again so a result computed with the
' old options cannot be output.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Generador_Listados


Public Class frmListados_movimientos_ventas_saldos_cuenta

    'Eventos
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Starts with currency code 1, the same value the local-currency menu item sets; the
        ' Integer is converted implicitly to the text "1".
        txtTipo_moneda.Text = 1
        txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(1)

        ' The shared object keeps this handler until the Disposed event removes it, so each form
        ' instance subscribes once and unsubscribes once.
        AddHandler oListados_movimientos_ventas_cuentas.EventoProgreso, AddressOf Me.EventoProceso

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub
    ''' <summary>
    ''' In MDI mode the form goes to the origin and may be maximized; otherwise it gets a fixed size
    ''' and is placed 110 pixels below the top of the menu form.
    ''' </summary>
    Private Sub frmListados_movimientos_ventas_cuentas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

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

    End Sub
    ''' <summary>
    ''' The subtotal option is not passed to Calcular, but it is checked first because the print and
    ''' Excel outputs depend on it.
    ''' </summary>
    Private Sub CalcularToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcularToolStripButton.Click
        Dim FechaDesde As Date
        Dim FechaHasta As Date

        If Not (rbtMostrar_subtotales_concepto.Checked Or rbtNomostrar_subtotales_concepto.Checked) Then
            oMessageBox.MostrarError("Indique una opción para subtotales por concepto. Mostrar o no mostrar", "LISTADOS > MOVIMIENTOS > VENTAS > SALDOS DE CUENTA CORRIENTE")
            Return
        End If

        ' "  /  /" is the text of an empty date mask, meaning no date was entered.
        If Not txtFecha_desde.Text = "  /  /" Then
            If Not Date.TryParse(txtFecha_desde.Text, FechaDesde) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_desde.Focus()
                Exit Sub
            End If
        Else
            ' Nothing assigned to a Date gives its default value, 01/01/0001 00:00, which is what
            ' Calcular receives for an empty start date.
            FechaDesde = Nothing
        End If

        If Not txtFecha_hasta.Text = "  /  /" Then
            If Not Date.TryParse(txtFecha_hasta.Text, FechaHasta) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_hasta.Focus()
                Exit Sub
            End If
        Else
            FechaHasta = Nothing
        End If

        If chkResumenDeuda.Checked Then
            ' Comparing with Nothing skips the check when the end date is empty; a date equal to
            ' today passes, while yesterday is rejected because it is less than Date.Today.
            If Not FechaHasta = Nothing Then
                If FechaHasta < Date.Today Then
                    oMessageBox.MostrarError("No está permitido incluir una columna para el RESUMEN DE DEUDA si establece una fecha HASTA anterior a la actual.", "LISTADOS > MOVIMIENTOS > VENTAS > LISTADO DE SALDOS EN CTA CTE DE CLIENTES")
                    Exit Sub
                End If
            End If
        End If

        Cursor = Cursors.WaitCursor

        ' Calcular runs on the UI thread, so Cancelar is shown in its place; its click can be
        ' handled mid-calculation only because EventoProceso calls Application.DoEvents.
        CalcularToolStripButton.Visible = False
        CancelarToolStripButton1.Visible = True

        PantallaToolStripButton1.Enabled = False
        ImpresoraToolStripButton.Enabled = False
        ExcelToolStripButton.Enabled = False

        ' The currency code is read back from the text box, which only the constructor and the two
        ' currency menu handlers fill.
        oListados_movimientos_ventas_cuentas.Calcular(FechaDesde, FechaHasta, chkExcluirIncobrables.Checked, chkResumenDeuda.Checked, CByte(txtTipo_moneda.Text))

        ' After a cancelled run the output buttons stay disabled, because the data set may be
        ' incomplete.
        If Not oListados_movimientos_ventas_cuentas.CANCELAR Then
            PantallaToolStripButton1.Enabled = True
            ImpresoraToolStripButton.Enabled = True
            ExcelToolStripButton.Enabled = True
        End If

        CalcularToolStripButton.Visible = True
        CancelarToolStripButton1.Visible = False

        Cursor = Cursors.Default

        oMessageBox.MostrarInformacion("Cálculo concluído.", "LISTADOS > MOVIMIENTOS > VENTAS > CUENTAS")

    End Sub
    ''' <summary>
    ''' Shows the default instance modally and then disposes it, so the next click builds a new
    ''' instance from the current data.
    ''' </summary>
    Private Sub PantallaToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton1.Click

        With frmListados_movimientos_ventas_saldos_cuenta_pantalla
            .ShowDialog()
            .Dispose()
        End With

    End Sub
    Private Sub frmListados_movimientos_ventas_saldos_cuenta_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

        RemoveHandler oListados_movimientos_ventas_cuentas.EventoProgreso, AddressOf Me.EventoProceso

    End Sub
    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click

        Me.Close()

    End Sub
    Private Sub txtFecha_desde_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_desde.GotFocus

        txtFecha_desde.SelectAll()

    End Sub
    Private Sub txtFecha_hasta_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_hasta.GotFocus

        txtFecha_hasta.SelectAll()

    End Sub
    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp

        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")

    End Sub
    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp

        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")

    End Sub
    ''' <summary>
    ''' Validates the dates the same way Calcular does; here an empty end date becomes Date.MaxValue
    ''' instead of the default Date.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click

        Dim FechaDesde As Date
        Dim FechaHasta As Date

        If Not txtFecha_desde.Text = "  /  /" Then
            If Not Date.TryParse(txtFecha_desde.Text, FechaDesde) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            FechaDesde = Nothing
        End If

        If Not txtFecha_hasta.Text = "  /  /" Then
            If Not Date.TryParse(txtFecha_hasta.Text, FechaHasta) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            FechaHasta = Date.MaxValue
        End If

        If Not (rbtMostrar_subtotales_concepto.Checked Or rbtNomostrar_subtotales_concepto.Checked) Then
            oMessageBox.MostrarError("Indique una opción para subtotales por concepto. Mostrar o no mostrar", "LISTADOS > MOVIMIENTOS > VENTAS > SALDOS DE CUENTA CORRIENTE")
            Return
        End If

        ' CrearReport builds the report with or without per-concept subtotals, depending on which
        ' radio button is checked.
        Dim report As crListados_movimientos_ventas_saldos_cuenta = oListados_movimientos_ventas_cuentas.CrearReport(rbtMostrar_subtotales_concepto.Checked)

        With frmReportesViewer
            .crv.ReportSource = report
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With
        ' The report is closed and disposed only after the viewer dialog returns and has been
        ' disposed, because the viewer holds it as its source until then.
        report.Close()
        report.Dispose()

    End Sub
    ''' <summary>
    ''' Columns are added in display order: customer data, the optional debt summary, the eight
    ''' optional per-concept subtotals, then the four balance totals. A format of "###,###,##0.00"
    ''' shows 1234.5 as 1,234.50.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(sender As Object, e As EventArgs) Handles ExcelToolStripButton.Click

        If Not (rbtMostrar_subtotales_concepto.Checked Or rbtNomostrar_subtotales_concepto.Checked) Then
            oMessageBox.MostrarError("Indique una opción para subtotales por concepto. Mostrar o no mostrar", "LISTADOS > MOVIMIENTOS > VENTAS > SALDOS DE CUENTA CORRIENTE")
            Return
        End If

        Dim oExcel As New ClassExportarHojaExcel

        oExcel.AgregarCampo("NUMERO", "Nº CLIENTE", "IZQUIERDA", False)
        oExcel.AgregarCampo("NOMBRE", "NOMBRE", "IZQUIERDA", False)
        oExcel.AgregarCampo("NUMERO_DOCUMENTO", "NUMERO DOCUMENTO", "IZQUIERDA", False)

        ' The debt summary column is added only if the option is still checked; the option was
        ' also passed to Calcular, and any change to it disables this button until the next
        ' calculation.
        If chkResumenDeuda.Checked Then oExcel.AgregarCampo("OPCIONAL_RESUMEN_DEUDA", "RESUMEN DEUDA", "DERECHA", True, "###,###,##0.00")

        If rbtMostrar_subtotales_concepto.Checked Then
            oExcel.AgregarCampo("TOTAL_DEBE_FACTURAS_IMPORTE_TOTAL", "DEBE - FACTURAS", "DERECHA", True, "###,###,##0.00")
            oExcel.AgregarCampo("TOTAL_DEBE_VALES_COMPRA", "DEBE - ORDENES COMPRA", "DERECHA", True, "###,###,##0.00")
            oExcel.AgregarCampo("TOTAL_DEBE_RECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA", "DEBE - RECIBOS IMPUTACION ADELANTOS", "DERECHA", True, "###,###,##0.00")
            oExcel.AgregarCampo("TOTAL_HABER_RECIBOS_IMPORTE_FACTURAS", "HABER - RECIBOS IMPORTE FACTURA", "DERECHA", True, "###,###,##0.00")
            oExcel.AgregarCampo("TOTAL_HABER_RECIBOS_IMPORTE_VALES", "HABER - RECIBOS IMPORTE ORDENES COMPRA", "DERECHA", True, "###,###,##0.00")
            oExcel.AgregarCampo("TOTAL_HABER_RECIBOS_IMPORTE_PAGOS_A_CUENTA", "HABER - RECIBOS IMPORTE ADELANTOS", "DERECHA", True, "###,###,##0.00")
            oExcel.AgregarCampo("TOTAL_HABER_FACTURAS_IMPORTE_CONTADO", "HABER - FACTURAS IMPORTE CONTADO", "DERECHA", True, "###,###,##0.00")
            oExcel.AgregarCampo("TOTAL_HABER_FACTURAS_IMPORTE_OTROS_CREDITOS", "HABER - FACTURAS OTROS CREDITOS", "DERECHA", True, "###,###,##0.00")
        End If

        oExcel.AgregarCampo("SALDO_INICIAL", "SALDO INICIAL", "DERECHA", True, "###,###,##0.00")
        oExcel.AgregarCampo("TOTAL_DEBE", "TOTAL DEBE", "DERECHA", True, "###,###,##0.00")
        oExcel.AgregarCampo("TOTAL_HABER", "TOTAL HABER", "DERECHA", True, "###,###,##0.00")
        oExcel.AgregarCampo("TOTAL_SALDO", "TOTAL SALDO", "DERECHA", True, "###,###,##0.00")

        Dim sfd As New SaveFileDialog
        Dim ArchivoGuardadoExitoso As Boolean = True
        Dim NombreArchivo As String = ""

        NombreArchivo = "LISTADO DE SALDOS EN CUENTA CORRIENTE DE CLIENTES"

        sfd.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        sfd.DefaultExt = "XLSX"
        sfd.FileName = NombreArchivo
        sfd.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments)
        ' Nothing is exported if the save dialog is cancelled.
        If Not sfd.ShowDialog = DialogResult.Cancel Then

            NombreArchivo = sfd.FileName

            Cursor = Cursors.WaitCursor

            ' Excel is started through COM Interop, and a new workbook is created whose first
            ' sheet receives the data.
            Dim oApp As New Microsoft.Office.Interop.Excel.Application
            Dim oLIBRO As Microsoft.Office.Interop.Excel.Workbook = oApp.Workbooks.Add
            Dim oHOJA As Microsoft.Office.Interop.Excel.Worksheet = oLIBRO.Worksheets(1)
            Try

            ' Exports the CUENTAS_CORRIENTE table that the last Calcular left in the shared
            ' object's data set. The heading uses the raw date texts, so an empty date appears as
            ' its mask.
            oExcel.Exportar(oHOJA, "LISTADO DE SALDOS EN CUENTA CORRIENTE DE CLIENTES", "", "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text, oListados_movimientos_ventas_cuentas.ds.CUENTAS_CORRIENTE)

            Cursor = Cursors.Default

            Try
                ' A save failure is reported and only clears the success flag; the Finally block
                ' still closes the workbook and quits Excel.
                oLIBRO.SaveAs(NombreArchivo)
                ArchivoGuardadoExitoso = True
            Catch ex As Exception
                ArchivoGuardadoExitoso = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
            Cursor = Cursors.Default
            oLIBRO.Close()

            oApp.Quit()
            oApp = Nothing
            End Try

            If ArchivoGuardadoExitoso Then
                ' Opens the saved file with the program associated with its extension.
                Process.Start(NombreArchivo)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Returns to currency 1 and disables the outputs, since the last result belongs to the
    ''' previous currency.
    ''' </summary>
    Private Sub TipoMonedaPesosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TipoMonedaLocalToolStripMenuItem.Click

        txtTipo_moneda.Text = 1
        txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(1)

        ResetBotones()

    End Sub
    Private Sub TipoMonedaExtranjeraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TipoMonedaExtranjeraToolStripMenuItem.Click

        Dim tMoneda As TiposMonedaENUM = oBuscar_tipos_moneda.Buscar(True)

        ' A returned value of 0 leaves the current currency and the result unchanged.
        If Not CInt(tMoneda) = 0 Then

            txtTipo_moneda.Text = CByte(tMoneda)
            txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(CByte(tMoneda))

            ResetBotones()

        End If

    End Sub
    Private Sub CancelarToolStripButton1_Click(sender As Object, e As EventArgs) Handles CancelarToolStripButton1.Click

        ' Only sets the flag on the shared object, which the running Calcular reads; this click is
        ' delivered during the calculation through DoEvents.
        oListados_movimientos_ventas_cuentas.CANCELAR = True

    End Sub
    ''' <summary>
    ''' i is the current step and n the total; for i = 5 and n = 20 the bar shows a quarter. Maximum
    ''' is set before Value so that Value stays within the new range.
    ''' </summary>
    Private Sub EventoProceso(ByVal i As Integer, ByVal n As Integer)

        ' Processes pending messages so that the form repaints and the Cancelar click can be
        ' handled while Calcular is still running.
        Application.DoEvents()
        PVToolStripProgressBar1.Maximum = n
        PVToolStripProgressBar1.Value = i

    End Sub
    Private Sub rbtMostrar_subtotales_concepto_CheckedChanged(sender As Object, e As EventArgs) Handles rbtMostrar_subtotales_concepto.CheckedChanged
        ResetBotones()
    End Sub
    Private Sub rbtNomostrar_subtotales_concepto_CheckedChanged(sender As Object, e As EventArgs) Handles rbtNomostrar_subtotales_concepto.CheckedChanged
        ResetBotones()
    End Sub
    Private Sub chkExcluirIncobrables_CheckedChanged(sender As Object, e As EventArgs) Handles chkExcluirIncobrables.CheckedChanged
        ResetBotones()
    End Sub
    Private Sub chkResumenDeuda_CheckedChanged(sender As Object, e As EventArgs) Handles chkResumenDeuda.CheckedChanged
        ResetBotones()

    End Sub
    Private Sub txtFecha_hasta_TextChanged(sender As Object, e As EventArgs) Handles txtFecha_hasta.TextChanged
        ResetBotones()
    End Sub
    Private Sub txtFecha_desde_TextChanged(sender As Object, e As EventArgs) Handles txtFecha_desde.TextChanged
        ResetBotones()
    End Sub
    ''' <summary>
    ''' Uses the enabled state of the screen button as the sign that a result exists, so the warning
    ''' appears once per calculation and not on each later change. It also runs when the date
    ''' pickers write their text.
    ''' </summary>
    Private Sub ResetBotones()

        If PantallaToolStripButton1.Enabled Then
            PantallaToolStripButton1.Enabled = False
            ImpresoraToolStripButton.Enabled = False
            ExcelToolStripButton.Enabled = False
            oMessageBox.MostrarExclamacion("El cambio realizado implica la necesidad de recalcular.", "LISTADOS > MOVIMIENTOS > VENTAS > LISTADO DE SALDOS EN CTA CTE DE PROVEEDORES")
        End If
    End Sub

End Class
