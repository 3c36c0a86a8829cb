' Runs a calculation of supplier current-account balances over an optional date range, then offers
' the result on screen, as a report or as an Excel sheet. The calculate button checks the masked
' date fields and runs the shared oListados_movimientos_compras_cuentas object, which fills the
' progress bar. It enables the three output buttons only when that run was not cancelled. Any
' later change to the dates, the debt-summary checkbox or the subtotal options disables those
' buttons again through ResetBotones, so they stay off until Calcular runs again. The print and
' export handlers read the data already held in that shared object.
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmListados_movimientos_compras_saldos_cuenta
    ''' <summary>
    ''' In MDI mode the form sits at the top-left corner and is maximized if configured. Otherwise
    ''' it gets a fixed size and is placed 110 pixels below the top of the main menu form.
    ''' </summary>
    Private Sub frmListados_movimientos_compras_cuentas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
    Private Sub CalcularToolStripButton_Click(sender As Object, e As EventArgs) Handles CalcularToolStripButton.Click
        Dim dFecha_desde As Date
        Dim dFecha_hasta As Date
        ' "  /  /" is the text of the empty date mask, so an empty field means no bound. The Date
        ' is then left as Nothing, which is the default Date value.
        If txtFecha_desde.Text <> "  /  /" Then
            If Date.TryParse(txtFecha_desde.Text, dFecha_desde) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_desde.Focus()
                Exit Sub
            End If
        Else
            dFecha_desde = Nothing
        End If

        If txtFecha_hasta.Text <> "  /  /" Then
            If Date.TryParse(txtFecha_hasta.Text, dFecha_hasta) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_hasta.Focus()
                Exit Sub
            End If
        Else
            dFecha_hasta = Nothing
        End If

        ' A debt-summary column is refused when HASTA is earlier than today. For example, HASTA
        ' set to yesterday shows the error and stops. An empty HASTA is Nothing, so it fails the
        ' <> Nothing test and passes.
        If chkResumenDeuda.Checked Then
            If dFecha_hasta <> Nothing Then
                If dFecha_hasta < Date.Today Then
                    oMessageBox.MostrarError("No está permitido incluir una columna para el RESUMEN DE DEUDA si establece una fecha HASTA anterior a la actual.", "LISTADOS > MOVIMIENTOS > COMPRAS > LISTADO DE SALDOS EN CTA CTE DE PROVEEDORES", "", Nothing)
                    Exit Sub
                End If
            End If

        End If


        ' The Calcular button is swapped for Cancelar during the run and restored afterwards,
        ' whether the run finished or was cancelled.
        Cursor = Cursors.WaitCursor
        Me.CalcularToolStripButton.Visible = False
        Me.CancelarToolStripButton1.Visible = True

        oListados_movimientos_compras_cuentas.Calcular(dFecha_desde, dFecha_hasta, chkResumenDeuda.Checked, PVToolStripProgressBar1)
        ' CANCELAR is set by CancelarToolStripButton1, so a cancelled run leaves the output
        ' buttons disabled.
        If Not oListados_movimientos_compras_cuentas.CANCELAR Then
            Me.PantallaToolStripButton1.Enabled = True
            Me.ImpresoraToolStripButton.Enabled = True
            Me.ExcelToolStripButton.Enabled = True
        End If

        Me.CalcularToolStripButton.Visible = True
        Me.CancelarToolStripButton1.Visible = False
        Cursor = Cursors.Default

        ' This message is shown after a cancelled run too.
        oMessageBox.MostrarInformacion("Cálculo concluído.", "LISTADOS > MOVIMIENTOS > VENTAS > CUENTAS")

    End Sub

    Private Sub PantallaToolStripButton1_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton1.Click
        ' The debt-summary choice is passed to the screen form through its property before the
        ' form opens. The form is disposed once its dialog closes.
        With frmListados_movimientos_compras_saldos_cuenta_pantalla
            .PARAMETRO_OPCIONAL_RESUMEN_DEUDA = chkResumenDeuda.Checked
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub


    Private Sub txtFecha_desde_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_desde.GotFocus
        txtFecha_desde.SelectAll()

    End Sub

    Private Sub txtFecha_hasta_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_hasta.GotFocus
        txtFecha_hasta.SelectAll()
    End Sub

    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp
        ' Copies the picked date into the masked box as dd/MM/yyyy. This raises TextChanged and so
        ' also calls ResetBotones.
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' Repeats the date checks from Calcular with two differences: no field gets focus on error,
    ''' and an empty HASTA becomes Date.MaxValue instead of Nothing, so the report has no upper
    ''' limit.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click

        Dim dFecha_desde As Date
        Dim dFecha_hasta As Date
        If txtFecha_desde.Text <> "  /  /" Then
            If Date.TryParse(txtFecha_desde.Text, dFecha_desde) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            dFecha_desde = Nothing
        End If

        If txtFecha_hasta.Text <> "  /  /" Then
            If Date.TryParse(txtFecha_hasta.Text, dFecha_hasta) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            dFecha_hasta = Date.MaxValue
        End If

        ' Neither option is assumed, so the user must tick one of the two subtotal radio buttons
        ' before printing.
        If Not (rbtMostrar_subtotales_concepto.Checked Or rbtNomostrar_subtotales_concepto.Checked) Then
            oMessageBox.MostrarError("Indique una opción para subtotales por concepto. Mostrar o no mostrar", "LISTADOS > MOVIMIENTOS > VENTAS > SALDOS DE CUENTA CORRIENTE", "", Nothing)
            Exit Sub
        End If

        ' The report object is built from the calculated data and handed to the shared viewer
        ' form, which is shown modally and then disposed.
        Dim daux As crListados_movimientos_compras_saldos_cuenta = oListados_movimientos_compras_cuentas.CrearReport(dFecha_desde, dFecha_hasta, rbtMostrar_subtotales_concepto.Checked)

        frmReportesViewer.crv.ReportSource = daux
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
    End Sub

    Private Sub ExcelToolStripButton_Click(sender As Object, e As EventArgs) Handles ExcelToolStripButton.Click
        ' The same subtotal choice is required for the export as for the printed report.
        If Not (rbtMostrar_subtotales_concepto.Checked Or rbtNomostrar_subtotales_concepto.Checked) Then
            oMessageBox.MostrarError("Indique una opción para subtotales por concepto. Mostrar o no mostrar", "LISTADOS > MOVIMIENTOS > VENTAS > SALDOS DE CUENTA CORRIENTE", "", Nothing)
            Exit Sub
        End If
        ' Columns are added in display order. Each first argument names a column of
        ' ds.CUENTAS_CORRIENTE. The debt-summary column and the five concept subtotal columns
        ' appear only when chosen. With the format mask, 1234.5 is shown as 1,234.50.
        Dim dau As New ClassExportarHojaExcel

        dau.AgregarCampo("NUMERO", "Nº CLIENTE", "IZQUIERDA", False, "")
        dau.AgregarCampo("NOMBRE", "NOMBRE", "IZQUIERDA", False, "")
        dau.AgregarCampo("NUMERO_DOCUMENTO", "NUMERO DOCUMENTO", "IZQUIERDA", False, "")


        If chkResumenDeuda.Checked Then
            dau.AgregarCampo("OPCIONAL_RESUMEN_DEUDA", "RESUMEN DEUDA", "DERECHA", True, "###,###,##0.00")
        End If

        If rbtMostrar_subtotales_concepto.Checked Then
            dau.AgregarCampo("TOTAL_DEBE_FACTURAS_IMPORTE_TOTAL", "DEBE - FACTURAS", "DERECHA", True, "###,###,##0.00")
            dau.AgregarCampo("TOTAL_DEBE_ORDENES_PAGO_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA", "DEBE - ORDENES PAGO IMPUTACION ADELANTOS", "DERECHA", True, "###,###,##0.00")
            dau.AgregarCampo("TOTAL_HABER_ORDENES_PAGO_IMPORTE_FACTURAS", "HABER - ORDENES PAGO IMPORTE FACTURAS", "DERECHA", True, "###,###,##0.00")
            dau.AgregarCampo("TOTAL_HABER_ORDENES_PAGO_IMPORTE_PAGOS_A_CUENTA", "HABER - ORDENES PAGO IMPORTE ADELANTOS", "DERECHA", True, "###,###,##0.00")
            dau.AgregarCampo("TOTAL_HABER_FACTURAS_IMPORTE_OTROS_CREDITOS", "HABER - FACTURAS IMPORTE OTROS CREDITOS", "DERECHA", True, "###,###,##0.00")
        End If


        dau.AgregarCampo("SALDO_INICIAL", "SALDO INICIAL", "DERECHA", True, "###,###,##0.00")
        dau.AgregarCampo("TOTAL_DEBE", "TOTAL DEBE", "DERECHA", True, "###,###,##0.00")
        dau.AgregarCampo("TOTAL_HABER", "TOTAL HABER", "DERECHA", True, "###,###,##0.00")
        dau.AgregarCampo("TOTAL_SALDO", "TOTAL SALDO", "DERECHA", True, "###,###,##0.00")


        Dim SaveFileDialog1 As New SaveFileDialog
        Dim Exportado As Boolean = True
        Dim sArchivo As String = ""


        sArchivo = "LISTADO DE SALDOS EN CUENTA CORRIENTE DE PROVEEDORES"

        'Configuro para que se abra en la carpeta Mis Documentos
        SaveFileDialog1.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveFileDialog1.DefaultExt = "XLSX"
        SaveFileDialog1.FileName = sArchivo
        ' Personal is the user's documents folder, which the dialog opens in.
        Dim carpetaDefecto As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        SaveFileDialog1.InitialDirectory = carpetaDefecto


        ' Any dialog result other than Cancel goes on to the export.
        If SaveFileDialog1.ShowDialog <> DialogResult.Cancel Then
            sArchivo = SaveFileDialog1.FileName 'Nombre completo del archivo con toda la ruta
            Me.Cursor = Cursors.WaitCursor

            ' Starts a new Excel instance through Office interop, adds a workbook and writes into
            ' its first worksheet.
            Dim aplicacion As New Microsoft.Office.Interop.Excel.Application
            Dim libro_trabajo As Microsoft.Office.Interop.Excel.Workbook = aplicacion.Workbooks.Add ' Creamos referencia al libro de trabajo.
            Dim hoja_trabajo As Microsoft.Office.Interop.Excel.Worksheet = DirectCast(libro_trabajo.Worksheets(1), Microsoft.Office.Interop.Excel.Worksheet)


            ' The subtitle uses the raw text of the date boxes, so an empty field shows the bare
            ' mask characters.
            dau.Exportar(hoja_trabajo, "LISTADO DE SALDOS EN CUENTA CORRIENTE DE PROVEEDORES", "", "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text, oListados_movimientos_compras_cuentas.ds.CUENTAS_CORRIENTE, False)

            Me.Cursor = Cursors.Default
            ' If saving fails, the error is shown, but the workbook is still closed and Excel is
            ' still quit. Exportado then stays False, so the file is not opened.
            Try

                libro_trabajo.SaveAs(sArchivo)
                Exportado = True
            Catch ex As Exception
                Exportado = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

            'Cerrar el libro de trabajo
            libro_trabajo.Close()
            'Cerrar la instancia de Excel
            aplicacion.Quit()
            aplicacion = Nothing
            If Exportado Then
                ' Opens the saved file with the application associated with .XLSX files.
                System.Diagnostics.Process.Start(sArchivo)
            End If
        End If
    End Sub

    Private Sub CancelarToolStripButton1_Click(sender As Object, e As EventArgs) Handles CancelarToolStripButton1.Click
        ' Only sets the shared flag. The running calculation is expected to read it and stop, and
        ' Calcular then checks it to decide whether to enable the outputs.
        oListados_movimientos_compras_cuentas.CANCELAR = True
    End Sub

    Private Sub chkResumenDeuda_CheckedChanged(sender As Object, e As EventArgs) Handles chkResumenDeuda.CheckedChanged
        ResetBotones()
    End Sub

    ''' <summary>
    ''' This handler fires on a tab-order change, not on typing. Edits to the DESDE text are handled
    ''' by txtFecha_desde_TextChanged.
    ''' </summary>
    Private Sub txtFecha_desde_TabIndexChanged(sender As Object, e As EventArgs) Handles txtFecha_desde.TabIndexChanged
        ResetBotones()
    End Sub

    Private Sub rbtMostrar_subtotales_concepto_CheckedChanged(sender As Object, e As EventArgs) Handles rbtMostrar_subtotales_concepto.CheckedChanged
        ResetBotones()
    End Sub

    Private Sub rbtNomostrar_subtotales_concepto_CheckedChanged(sender As Object, e As EventArgs) Handles rbtNomostrar_subtotales_concepto.CheckedChanged
        ResetBotones()
    End Sub

    Private Sub txtFecha_hasta_TextChanged(sender As Object, e As EventArgs) Handles txtFecha_hasta.TextChanged
        ResetBotones()
    End Sub

    Private Sub txtFecha_desde_TextChanged(sender As Object, e As EventArgs) Handles txtFecha_desde.TextChanged
        ResetBotones()
    End Sub
    ''' <summary>
    ''' Acts only while the output buttons are enabled, so the warning appears once after each
    ''' calculation rather than on every keystroke. For example, after Calcular, typing in HASTA
    ''' disables the three buttons and warns. Further typing does nothing until the next
    ''' calculation.
    ''' </summary>
    Private Sub ResetBotones()
        If PantallaToolStripButton1.Enabled Then
            PantallaToolStripButton1.Enabled = False
            ImpresoraToolStripButton.Enabled = False
            ExcelToolStripButton.Enabled = False
            oMessageBox.MostrarExclamacion("El cambio realizado implica la necesidad de recalcular.", "LISTADOS > MOVIMIENTOS > COMPRAS > LISTADO DE SALDOS EN CTA CTE DE PROVEEDORES")
        End If
    End Sub
End Class
