' Shows the purchases VAT book for the period typed in txtPeriodo. It lists that period's rows in
' grid dg, shows per-column totals, and can print or export the same rows to Excel. The screen
' button builds dsLIBRO_IVA through oLIBRO_IVA_COMPRAS and binds it. The print and Excel buttons
' call that handler again before using the dataset, so their output always matches the period
' currently typed. Every output action first checks PeriodoOk and VerificarConexionHARDKey.
' Periodo_mostrado tracks which period the grid holds, so editing the period and leaving the box
' unbinds stale rows.
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports FendeZa

Public Class frmListadosMovimientosComprasLibroIVA

    ''' <summary>
    ''' Period whose rows the grid currently shows. It stays empty until the first successful load
    ''' and is compared against the text box when it loses focus.
    ''' </summary>
    Dim Periodo_mostrado As String = ""
    ''' <summary>
    ''' Stays Nothing until the screen button has loaded data. The print and Excel handlers reload
    ''' it before reading it.
    ''' </summary>
    Dim dsLIBRO_IVA As DataSetListados_movimientos_compras_libroIVA

    Private Sub frmListadosMovimientosComprasLibroIVA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In MDI mode the form sits at the origin and may be maximized. Otherwise it gets a fixed
        ' size and opens 110 pixels below the menu form's top edge.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
        ' Only prefills the period. No data is loaded until one of the toolbar buttons is pressed.
        txtPeriodo.Text = PeriodoUnMesAtras()
    End Sub

    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click

        ' The period is validated before any data access. On failure the grid is left as it was
        ' and the cursor returns to the period box.
        If Not PeriodoOk(txtPeriodo.Text) Then
            MessageBox.Show("Período incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo.Focus()
            Exit Sub
        End If

        ' When this check returns False the handler simply does nothing more. No message is shown
        ' here.
        If VerificarConexionHARDKey() Then

            Cursor = Cursors.WaitCursor
            dsLIBRO_IVA = oLIBRO_IVA_COMPRAS.CREAR_DATASET_LIBRO_IVA_COMPRAS(txtPeriodo.Text)
            Cursor = Cursors.Default
            ' Turning off auto-generation makes the grid use only its designer-defined columns
            ' instead of one column per table field.
            dg.AutoGenerateColumns = False
            dg.DataSource = dsLIBRO_IVA.LIBRO_IVA

            Cursor = Cursors.WaitCursor
            Dim _MONTO_GRAVADO_ As Decimal
            Dim _MONTO_EXENTO_ As Decimal
            Dim _MONTO_NO_GRAVADO_ As Decimal
            Dim _MONTO_IVA_COMPUTABLE_ As Decimal
            Dim _MONTO_IVA_NO_COMPUTABLE_ As Decimal
            Dim _MONTO_PERCEPCION_IVA_ As Decimal
            Dim _MONTO_PERCEPCION_IIBB_ As Decimal
            Dim _MONTO_PERCEPCION_MUNICIPAL_ As Decimal
            Dim _MONTO_PERCEPCION_NACIONAL_ As Decimal
            Dim _MONTO_PAGO_A_CUENTA_IVA_ As Decimal
            Dim _MONTO_IMPUESTOS_INTERNOS_ As Decimal
            Dim _MONTO_IMPUESTO_ICLYGN_ As Decimal
            Dim _MONTO_IMPUESTO_TH_ As Decimal
            Dim _MONTO_OTROS_TRIBUTOS_ As Decimal
            Dim _MONTO_MONOTRIBUTO_ As Decimal
            Dim _MONTO_TOTAL_ As Decimal

            ' Each accumulator starts at zero, so a period with no rows shows 0.00 in every total
            ' box.
            _MONTO_GRAVADO_ = 0
            _MONTO_EXENTO_ = 0
            _MONTO_NO_GRAVADO_ = 0
            _MONTO_IVA_COMPUTABLE_ = 0
            _MONTO_IVA_NO_COMPUTABLE_ = 0
            _MONTO_PERCEPCION_IVA_ = 0
            _MONTO_PERCEPCION_IIBB_ = 0
            _MONTO_PERCEPCION_MUNICIPAL_ = 0
            _MONTO_PERCEPCION_NACIONAL_ = 0
            _MONTO_PAGO_A_CUENTA_IVA_ = 0
            _MONTO_IMPUESTOS_INTERNOS_ = 0
            _MONTO_IMPUESTO_ICLYGN_ = 0
            _MONTO_IMPUESTO_TH_ = 0
            _MONTO_OTROS_TRIBUTOS_ = 0
            _MONTO_MONOTRIBUTO_ = 0
            _MONTO_TOTAL_ = 0

            ' One pass over the table adds each row's amount into the matching accumulator. For
            ' example, two rows with MONTO_TOTAL 100.50 and 20 give 120.50.
            For Each _row_ As DataSetListados_movimientos_compras_libroIVA.LIBRO_IVARow In dsLIBRO_IVA.LIBRO_IVA
                _MONTO_GRAVADO_ = _MONTO_GRAVADO_ + _row_.MONTO_GRAVADO
                _MONTO_EXENTO_ = _MONTO_EXENTO_ + _row_.MONTO_EXENTO
                _MONTO_NO_GRAVADO_ = _MONTO_NO_GRAVADO_ + _row_.MONTO_NO_GRAVADO
                _MONTO_IVA_COMPUTABLE_ = _MONTO_IVA_COMPUTABLE_ + _row_.MONTO_IVA_COMPUTABLE
                _MONTO_IVA_NO_COMPUTABLE_ = _MONTO_IVA_NO_COMPUTABLE_ + _row_.MONTO_IVA_NO_COMPUTABLE
                _MONTO_PERCEPCION_IVA_ = _MONTO_PERCEPCION_IVA_ + _row_.MONTO_PERCEPCION_IVA
                _MONTO_PERCEPCION_IIBB_ = _MONTO_PERCEPCION_IIBB_ + _row_.MONTO_PERCEPCION_IIBB
                _MONTO_PERCEPCION_MUNICIPAL_ = _MONTO_PERCEPCION_MUNICIPAL_ + _row_.MONTO_PERCEPCION_MUNICIPAL
                _MONTO_PERCEPCION_NACIONAL_ = _MONTO_PERCEPCION_NACIONAL_ + _row_.MONTO_PERCEPCION_NACIONAL
                _MONTO_PAGO_A_CUENTA_IVA_ = _MONTO_PAGO_A_CUENTA_IVA_ + _row_.MONTO_PAGO_A_CUENTA_IVA
                _MONTO_IMPUESTOS_INTERNOS_ = _MONTO_IMPUESTOS_INTERNOS_ + _row_.MONTO_IMPUESTOS_INTERNOS
                _MONTO_IMPUESTO_ICLYGN_ = _MONTO_IMPUESTO_ICLYGN_ + _row_.MONTO_IMPUESTO_ICLYGN
                _MONTO_IMPUESTO_TH_ = _MONTO_IMPUESTO_TH_ + _row_.MONTO_IMPUESTO_TH
                _MONTO_OTROS_TRIBUTOS_ = _MONTO_OTROS_TRIBUTOS_ + _row_.MONTO_OTROS_TRIBUTOS
                _MONTO_MONOTRIBUTO_ = _MONTO_MONOTRIBUTO_ + _row_.MONTO_MONOTRIBUTO
                _MONTO_TOTAL_ = _MONTO_TOTAL_ + _row_.MONTO_TOTAL
            Next

            ' The pattern always shows two decimals and groups thousands. For example, 1234567.891
            ' becomes 1,234,567.89, with separators following the current culture.
            txtImporte_gravado.Text = Format(_MONTO_GRAVADO_, "#,###,##0.00")
            txtMonto_exento.Text = Format(_MONTO_EXENTO_, "#,###,##0.00")
            txtImporte_no_gravado.Text = Format(_MONTO_NO_GRAVADO_, "#,###,##0.00")
            txtImporte_iva_computable.Text = Format(_MONTO_IVA_COMPUTABLE_, "#,###,##0.00")
            txtImporte_iva_no_computable.Text = Format(_MONTO_IVA_NO_COMPUTABLE_, "#,###,##0.00")
            txtImporte_percepcion_iva.Text = Format(_MONTO_PERCEPCION_IVA_, "#,###,##0.00")
            txtImporte_percepcion_iibb.Text = Format(_MONTO_PERCEPCION_IIBB_, "#,###,##0.00")
            txtImporte_percepcion_municipal.Text = Format(_MONTO_PERCEPCION_MUNICIPAL_, "#,###,##0.00")
            txtImporte_percepcion_nacional.Text = Format(_MONTO_PERCEPCION_NACIONAL_, "#,###,##0.00")
            txtImporte_pago_a_cuenta_iva.Text = Format(_MONTO_PAGO_A_CUENTA_IVA_, "#,###,##0.00")
            txtImporte_impuestos_internos.Text = Format(_MONTO_IMPUESTOS_INTERNOS_, "#,###,##0.00")
            txtImporte_impuesto_iclygn.Text = Format(_MONTO_IMPUESTO_ICLYGN_, "#,###,##0.00")
            txtImporte_impuesto_th.Text = Format(_MONTO_IMPUESTO_TH_, "#,###,##0.00")
            txtImporte_otros_tributos.Text = Format(_MONTO_OTROS_TRIBUTOS_, "#,###,##0.00")
            txtImporte_monotributo.Text = Format(_MONTO_MONOTRIBUTO_, "#,###,##0.00")
            txtImporte_total.Text = Format(_MONTO_TOTAL_, "#,###,##0.00")

            ' The record count is read from the grid rather than from the table.
            RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count
            Cursor = Cursors.Default

            ' The period is stored only after loading and totalling finish, so the focus check
            ' knows the grid matches this value.
            Periodo_mostrado = txtPeriodo.Text

        End If

    End Sub

    Private Sub txtPeriodo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeriodo.GotFocus
        txtPeriodo.SelectAll()
    End Sub

    Private Sub txtPeriodo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPeriodo.KeyPress
        KeyPressed(e, KeyPressedENUM.PERIODO)
    End Sub

    Private Sub txtPeriodo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeriodo.LostFocus
        ' Leaving the box with a period different from the loaded one clears the grid binding, so
        ' rows from another period are never displayed under the new value.
        If Not (txtPeriodo.Text = Periodo_mostrado) Then
            dg.AutoGenerateColumns = False
            dg.DataSource = Nothing
        End If
    End Sub

    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click

        If Not PeriodoOk(txtPeriodo.Text) Then
            MessageBox.Show("Período incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo.Focus()
            Exit Sub
        End If

        If VerificarConexionHARDKey() Then

            ' Reloads the data for the current period, and repeats the validation and key check,
            ' so the report never uses a stale or Nothing dataset.
            PantallaToolStripButton_Click(sender, e)

            ' Uses the dialog's default instance. Its cancelado flag and controls are read after
            ' ShowDialog returns.
            With frmListadosMovimientosComprasLibroIVA_imprimir
                Dim _nro_pagina_ As Integer
                Dim _membrete_activo_ As Boolean
                .ShowDialog()
                If Not .cancelado Then
                    If .chkMembrete.Checked Then
                        _membrete_activo_ = True
                        ' The page number is parsed only when the letterhead is checked. Otherwise
                        ' it stays 0. Integer.Parse throws if the text is not a whole number.
                        _nro_pagina_ = Integer.Parse(.txtNumero_pagina.Text)
                    Else
                        _membrete_activo_ = False
                    End If
                Else
                    ' The dialog is disposed on both paths, so the next use of the default
                    ' instance starts from a fresh form.
                    .Dispose()
                    Exit Sub
                End If
                .Dispose()
                Dim _rp_ As crListados_movimientos_compras_libro_iva
                Dim _rp_resumen_ As crListados_movimientos_compras_libro_iva_resumen
                ' The detailed report is built from the loaded dataset. The summary report
                ' receives only the period and the letterhead flag.
                _rp_ = oLIBRO_IVA_COMPRAS.CREATE_REPORT_LIBRO_IVA_COMPRAS_DETALLADO(dsLIBRO_IVA, txtPeriodo.Text, _membrete_activo_, _nro_pagina_)
                _rp_resumen_ = oLIBRO_IVA_COMPRAS.CREATE_REPORT_LIBRO_IVA_COMPRAS_RESUMIDO(txtPeriodo.Text, _membrete_activo_)
                ' The one viewer dialog shows both reports, one per viewer control.
                frmReportesViewerConResumen.crv1.ReportSource = _rp_
                frmReportesViewerConResumen.crv2.ReportSource = _rp_resumen_
                frmReportesViewerConResumen.Text = Me.Text
                frmReportesViewerConResumen.ShowDialog()
                frmReportesViewerConResumen.Dispose()
            End With

        End If

    End Sub

    Private Sub ExcelToolStripButton_Click(sender As Object, e As EventArgs) Handles ExcelToolStripButton.Click

        If Not PeriodoOk(txtPeriodo.Text) Then
            MessageBox.Show("Período incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo.Focus()
            Exit Sub
        End If

        If VerificarConexionHARDKey() Then

            Dim _Path_ As String

            With New SaveFileDialog
                Dim _file_name_ As String
                _file_name_ = ""
                ' The default name reorders the period text. For example, 03/2024 gives
                ' Substring(3,4) = 2024 and Substring(0,2) = 03, producing LIBRO IVA COMPRAS
                ' PERIODO 2024-03.
                _file_name_ = "LIBRO IVA COMPRAS PERIODO " & txtPeriodo.Text.Substring(3, 4) & "-" & txtPeriodo.Text.Substring(0, 2)
                .Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
                .DefaultExt = "XLSX"
                .FileName = _file_name_
                .InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                ' Any result other than Cancel is treated as confirmation of the chosen path.
                If .ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
                    _Path_ = .FileName
                    ' The data is reloaded only after a path is chosen, so the exported table
                    ' matches the period currently typed.
                    PantallaToolStripButton_Click(sender, e)
                    Cursor = Cursors.WaitCursor
                    oExportaDataTableExcel.Exportar(dsLIBRO_IVA.LIBRO_IVA, _Path_, True, "LIBRO IVA COMPRAS", "PERIODO: " & txtPeriodo.Text, True, "")
                    Cursor = Cursors.Default
                End If
            End With

        End If

    End Sub

    ''' <summary>
    ''' The toolbar exit and the cmdSalir button both just close the form.
    ''' </summary>
    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
