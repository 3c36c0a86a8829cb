' Lists third-party cheque treasury movements and sends them to a screen form, a Crystal report or
' an Excel workbook. The screen, printer and Excel paths each call VALIDA first and then build the
' same nested query. The inner query is the base SQL of oASIENTOS_TESORERIA_CHEQUES_TERCEROS
' restricted by FILTRO_SQL. It is wrapped as T and narrowed by SQL_WHERE, which reads the form's
' date boxes, account code and the two state check boxes at query time. FILTRO_SQL is form state
' set only by the parametrized search and kept for every later run. The quick date menus fill the
' movement date boxes and then run the screen path.
Imports Fenix_Datos_GT.mDB
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmListados_movimientos_tesoreria_cheques_terceros1

    ''' <summary>
    ''' Reused for every Excel export; its filter, default extension, file name and folder are set
    ''' again before each ShowDialog, so nothing from an earlier export carries over except what the
    ''' dialog itself keeps.
    ''' </summary>
    Private SaveDlg As New SaveFileDialog

    ''' <summary>
    ''' Inserted verbatim after WHERE in the inner query, so it must always hold a complete boolean
    ''' SQL expression. It starts as CONST_FILTRO_NULO and changes only when the parametrized search
    ''' returns a non-empty Where.
    ''' </summary>
    Private FILTRO_SQL As String = CONST_FILTRO_NULO 'Filtro parametrizado

    ''' <summary>
    ''' In MDI mode the form is pinned to the top-left corner and is maximized when configured.
    ''' Otherwise it gets the fixed window size and sits 110 pixels below the menu form's top edge,
    ''' aligned to its left edge.
    ''' </summary>
    Private Sub frmListadosMovimientosTesoreriaChequesTerceros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI = True Then
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED = True Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

    Private Sub PantallaToolStripButton_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton.Click
        If Not VALIDA() Then Exit Sub
        Dim ds As New DataSetListados_movimientos_tesoreria_cheques_terceros

        Using CN As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            ' The base SQL gets " WHERE " appended, so it must not already end in its own WHERE
            ' clause. It must also expose every column SQL_WHERE names through alias T. Rows come
            ' back ordered by movement date and then by F_ALTA.
            Dim SQL As String = "SELECT * FROM (" & oASIENTOS_TESORERIA_CHEQUES_TERCEROS.SQL & " WHERE " & FILTRO_SQL & ") AS T WHERE " & SQL_WHERE() & " ORDER BY FECHA_MOVIMIENTO, F_ALTA"

            Using DA As New SqlDataAdapter(SQL, CN)
                DA.Fill(ds.ASIENTOS_TESORERIA_CHEQUES_TERCEROS)
            End Using
        End Using

        ' The dataset is handed over before ShowDialog so the screen form can bind it on load.
        ' Dispose afterwards makes the next use of the default instance build a fresh form.
        With frmListados_movimientos_tesoreria_cheques_terceros1_pantalla
            .PARAMETRO_DATASET = ds
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub


    Private Sub FiltroHoyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        ' Both bounds get the same day. SQL_WHERE casts FECHA_MOVIMIENTO to DATE, so every
        ' movement of that day matches whatever its time of day.
        txtFecha_desde.Text = Format(Date.Today, "dd/MM/yyyy")
        txtFecha_hasta.Text = Format(Date.Today, "dd/MM/yyyy")
        PantallaToolStripButton_Click(sender, e)
    End Sub

    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp
        ' Writes the picked date as dd/MM/yyyy, the layout that the empty-mask check "  /  /" and
        ' the later Date.Parse calls both expect.
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
        txtFecha_desde.Focus()
    End Sub

    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
        txtFecha_hasta.Focus()
    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        ' KeyPressed filters keystrokes with the same mode for every date box and for the account
        ' code box.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumeros_y_BARRA_INVERTIDA)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumeros_y_BARRA_INVERTIDA)
    End Sub

    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click
        If Not VALIDA() Then Exit Sub
        Dim ds As New DataSetListados_movimientos_tesoreria_cheques_terceros

        Using CN As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            ' Same query as the screen path but without ORDER BY; row order here is not set by
            ' this SQL.
            Dim SQL As String = "SELECT * FROM (" & oASIENTOS_TESORERIA_CHEQUES_TERCEROS.SQL & " WHERE " & FILTRO_SQL & ") As T WHERE " & SQL_WHERE()

            Using DA As New SqlDataAdapter(SQL, CN)
                DA.Fill(ds.ASIENTOS_TESORERIA_CHEQUES_TERCEROS)
            End Using
        End Using

        Dim rpt As New crListados_movimientos_tesoreria_cheques_terceros
        ' The report table is bound to the filled DataTable and then given server and logon
        ' details. A VerifyDatabase failure is only shown, and the report is still filled and
        ' displayed.
        rpt.Database.Tables("ASIENTOS_TESORERIA_CHEQUES_TERCEROS").SetDataSource(ds.ASIENTOS_TESORERIA_CHEQUES_TERCEROS)
        rpt.DataSourceConnections.Item(1).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        rpt.DataSourceConnections.Item(1).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        Try
            rpt.VerifyDatabase()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' "  /  /" is the text of an empty masked date box; in that case an empty string goes to
        ' the parameter. Date.Parse here depends on VALIDA having already accepted the text.
        If txtFecha_desde.Text <> "  /  /" Then
            rpt.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        Else
            rpt.SetParameterValue("FECHA_DESDE", "")
        End If
        If txtFecha_hasta.Text <> "  /  /" Then
            rpt.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        Else
            rpt.SetParameterValue("FECHA_HASTA", "")
        End If
        ' TITULO carries the title chosen in the parametrized search, or an empty string when the
        ' title dialog was cancelled or the filter was reset.
        rpt.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        With frmReportesViewer
            .WindowState = FormWindowState.Maximized
            .crv.ReportSource = rpt
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    Private Sub ExcelToolStripButton_Click(sender As Object, e As EventArgs) Handles ExcelToolStripButton.Click
        If Not VALIDA() Then Exit Sub
        ' Stays True unless SaveAs throws. Only a True value opens the file at the end.
        Dim RESPONDE As Boolean = True
        Dim NOMBRE_ARCHIVO As String = ""

        NOMBRE_ARCHIVO = "CHEQUES DE TERCEROS"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = NOMBRE_ARCHIVO
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        If SaveDlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            NOMBRE_ARCHIVO = SaveDlg.FileName
            Me.Cursor = Cursors.WaitCursor
            Dim oExportarExcel As New ClassExportarHojaExcel

            ' The arguments are source column, header text, alignment, a flag that is True only
            ' for MONTO, and a display format. Masks such as 00000 zero-pad, so a point of sale 12
            ' shows as 00012.
            oExportarExcel.AgregarCampo("FECHA_COMPROBANTE", "FECHA COMPROBANTE", "IZQUIERDA", False, "dd/MM/yyyy")
            oExportarExcel.AgregarCampo("BANCO", "BANCO", "IZQUIERDA", False, "")
            oExportarExcel.AgregarCampo("NUMERO_CHEQUE", "NUMERO CHEQUE", "IZQUIERDA", False, "")
            oExportarExcel.AgregarCampo("FECHA_EMISION", "FECHA EMISION", "IZQUIERDA", False, "dd/MM/yyyy")
            oExportarExcel.AgregarCampo("FECHA_COBRO", "FECHA COBRO", "IZQUIERDA", False, "dd/MM/yyyy")
            oExportarExcel.AgregarCampo("NOMBRE_COMPROBANTE", "NOMBRE EMISOR", "IZQUIERDA", False, "")
            oExportarExcel.AgregarCampo("MONTO", "IMPORTE", "DERECHA", True, "###,###,##0.00")
            oExportarExcel.AgregarCampo("ESTADO", "ESTADO", "IZQUIERDA", False, "")
            oExportarExcel.AgregarCampo("DESCRIPCION_TIPO_MOVIMIENTO", "TIPO MOVIMIENTO", "IZQUIERDA", False, "")
            oExportarExcel.AgregarCampo("COMPROBANTE_TIPO", "TIPO COMPROBANTE", "IZQUIERDA", False, "")
            oExportarExcel.AgregarCampo("COMPROBANTE_NUMERO1", "PUNTO DE VENTA", "IZQUIERDA", False, "00000")
            oExportarExcel.AgregarCampo("COMPROBANTE_NUMERO2", "NUMERO", "IZQUIERDA", False, "00000000")
            oExportarExcel.AgregarCampo("DESCRIPCION_COMPROBANTE", "DESCRIPCION COMPROBANTE", "IZQUIERDA", False, "")
            oExportarExcel.AgregarCampo("NUMERO_COMPROBANTE_RECEPTOR_CHEQUE_PASADO", "Nº CBTE DE PAGO", "IZQUIERDA", False, "")
            oExportarExcel.AgregarCampo("NOMBRE_RECEPTOR_CHEQUE_PASADO", "NOMBRE RECEPTOR", "IZQUIERDA", False, "")

            Dim appXL As Microsoft.Office.Interop.Excel.Application
            Dim Wb As Microsoft.Office.Interop.Excel.Workbook
            Dim Ws As Microsoft.Office.Interop.Excel.Worksheet

            ' Excel is started before the Try so the Finally block can always quit it.
            ' DisplayAlerts is turned off so SaveAs does not stop on prompts such as overwriting
            ' an existing file.
            appXL = New Microsoft.Office.Interop.Excel.Application
            Try
            Wb = appXL.Workbooks.Add
            appXL.DisplayAlerts = False
            Ws = Wb.Sheets(1)

            Dim dt As New DataTable

            ' The connection is never opened explicitly; SqlDataAdapter.Fill opens a closed
            ' connection itself and closes it again when done.
            Using CN As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Dim SQL As String = "Select * FROM (" & oASIENTOS_TESORERIA_CHEQUES_TERCEROS.SQL & " WHERE " & FILTRO_SQL & ") As T WHERE " & SQL_WHERE() & " ORDER BY T.FECHA_MOVIMIENTO, T.F_ALTA"
                Using DA As New SqlDataAdapter(SQL, CN)
                    DA.Fill(dt)
                End Using
            End Using

            ' The subtitle uses the raw text of the date boxes, so an empty bound appears as the
            ' mask text rather than a date.
            oExportarExcel.Exportar(Ws, "LISTADO DE CHEQUES DE TERCEROS", "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text, TituloFiltroToolStripStatusLabel.Text, dt, False)
            Me.Cursor = Cursors.Default

            ' A failed save, for example when the target file is open elsewhere, is reported and
            ' leaves RESPONDE False so no file is launched.
            Try
                Wb.SaveAs(NOMBRE_ARCHIVO)
                RESPONDE = True
            Catch exs As Exception
                RESPONDE = False
                MessageBox.Show(exs.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
                ' Runs even when the query or export throws, so the wait cursor never stays on.
                Me.Cursor = Cursors.Default
                ' COM objects are released innermost first: the sheet, then the workbook after
                ' closing it, then the application after Quit. This lets the Excel process end. Ws
                ' or Wb can still be Nothing if Workbooks.Add failed.
                If Ws IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(Ws) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(Ws)
                If Wb IsNot Nothing Then
                    Wb.Close()
                    If System.Runtime.InteropServices.Marshal.IsComObject(Wb) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(Wb)
                End If
                appXL.Quit()
                If System.Runtime.InteropServices.Marshal.IsComObject(appXL) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(appXL)
                appXL = Nothing
            End Try

            ' Opens the saved workbook with whatever application the system associates with the
            ' file.
            If RESPONDE = True Then Process.Start(NOMBRE_ARCHIVO)
        End If
    End Sub

    ''' <summary>
    ''' Builds the outer filter for alias T. The fixed part keeps rows that are not annulled and
    ''' that belong to the current REGISTRO_CUIT. The date and account conditions collected in msSQL
    ''' each begin with " AND", so they append directly after it.
    ''' </summary>
    Private Function SQL_WHERE() As String
        Dim msSQL As String = ""

        If txtFecha_desde.Text <> "  /  /" Then
            ' Dates are rewritten from dd/MM/yyyy to yyyyMMdd, a literal form SQL Server reads the
            ' same way under any language setting. Casting the column to DATE makes both bounds
            ' inclusive for whole days.
            msSQL &= " AND CAST(FECHA_MOVIMIENTO AS DATE) >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "'"
        End If
        If txtFecha_hasta.Text <> "  /  /" Then
            msSQL &= " AND CAST(FECHA_MOVIMIENTO AS DATE) <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "'"
        End If
        If txtFecha_endoso_desde.Text <> "  /  /" Then
            ' ISNULL maps a missing FECHA_ENDOSO to 9999-12-31, so cheques with no endorsement
            ' date pass any lower bound. The upper bound below has no ISNULL, so those rows fail
            ' it because comparing with NULL is not true.
            msSQL &= " AND ISNULL(CAST(FECHA_ENDOSO AS DATE), CAST('99991231' AS DATETIME)) >= '" & Format(Date.Parse(txtFecha_endoso_desde.Text), "yyyyMMdd") & "'"
        End If
        If txtFecha_endoso_hasta.Text <> "  /  /" Then
            msSQL &= " AND CAST(FECHA_ENDOSO AS DATE) <= '" & Format(Date.Parse(txtFecha_endoso_hasta.Text), "yyyyMMdd") & "'"
        End If
        If txtFecha_emision_desde.Text <> "  /  /" Then
            msSQL &= " AND CAST(FECHA_EMISION AS DATE) >= '" & Format(Date.Parse(txtFecha_emision_desde.Text), "yyyyMMdd") & "'"
        End If
        If txtFecha_emision_hasta.Text <> "  /  /" Then
            msSQL &= " AND CAST(FECHA_EMISION AS DATE) <= '" & Format(Date.Parse(txtFecha_emision_hasta.Text), "yyyyMMdd") & "'"
        End If
        If txtFecha_cobro_desde.Text <> "  /  /" Then
            msSQL &= " AND CAST(FECHA_COBRO AS DATE) >= '" & Format(Date.Parse(txtFecha_cobro_desde.Text), "yyyyMMdd") & "'"
        End If
        If txtFecha_cobro_hasta.Text <> "  /  /" Then
            msSQL &= " AND CAST(FECHA_COBRO AS DATE) <= '" & Format(Date.Parse(txtFecha_cobro_hasta.Text), "yyyyMMdd") & "'"
        End If
        ' A code that does not parse as Long, such as "1/2" (the key filter allows slashes), adds
        ' "1 = 0". The result is an empty list rather than a SQL error.
        If txtCodigo_cuenta.Text <> "" Then
            Dim CodigoCuenta As Long
            If Long.TryParse(txtCodigo_cuenta.Text, CodigoCuenta) Then
                msSQL &= " AND CODIGO_CUENTA = " & CodigoCuenta.ToString
            Else
                msSQL &= " AND 1 = 0"
            End If
        End If

        ' Each check box becomes "1 = 1" or "1 = 0" in front of its EXISTS branch, and AND binds
        ' tighter than OR. With only chkCobroEnCartera ticked the group reduces to NOT EXISTS,
        ' which keeps cheques with no matching PASADOS row on CUIT, local number and internal
        ' record. With only chkCobroPasado ticked it reduces to EXISTS. Both ticked keeps all
        ' rows, and neither keeps none.
        SQL_WHERE = "T.ANULADO = 0 AND T.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND (" & IIf(chkCobroEnCartera.Checked = True, "1 = 1", "1 = 0").ToString & " AND NOT EXISTS (SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS WHERE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.REGISTRO_CUIT = T.REGISTRO_CUIT AND ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.NUMERO_LOCAL_CHEQUE = T.NUMERO_LOCAL AND ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.REGISTRO_INTERNO_CHEQUE = T.REGISTRO_INTERNO)" & " OR " & IIf(chkCobroPasado.Checked = True, "1 = 1", "1 = 0").ToString & " AND EXISTS (SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS WHERE ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.REGISTRO_CUIT = T.REGISTRO_CUIT AND ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.NUMERO_LOCAL_CHEQUE = T.NUMERO_LOCAL AND ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.REGISTRO_INTERNO_CHEQUE = T.REGISTRO_INTERNO) ) " & msSQL
    End Function

    ''' <summary>
    ''' A cancelled search changes nothing and does not refresh. Otherwise a non-empty Where
    ''' replaces FILTRO_SQL, while an empty one keeps the previous filter. In both cases the screen
    ''' listing is rerun. Both dialogs are default instances and are disposed so they start fresh
    ''' next time.
    ''' </summary>
    Private Sub BuscarParametrizadoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click
        With frmBuscar_cheques_terceros
            .ShowDialog()

            If Not .cancelado Then
                If .Where <> "" Then
                    FILTRO_SQL = .Where
                    If FILTRO_SQL <> CONST_FILTRO_NULO Then
                        With frmTituloFiltro
                            .ShowDialog()
                            If Not .cancelado Then
                                ' The search form's emission date bounds are copied into this
                                ' form's movement date boxes, not its emission boxes, so SQL_WHERE
                                ' applies them to FECHA_MOVIMIENTO.
                                If frmBuscar_cheques_terceros.txtFecha_emision_desde.Text <> "  /  /" Then
                                    Me.txtFecha_desde.Text = frmBuscar_cheques_terceros.txtFecha_emision_desde.Text
                                End If

                                If frmBuscar_cheques_terceros.txtFecha_emision_hasta.Text <> "  /  /" Then
                                    Me.txtFecha_hasta.Text = frmBuscar_cheques_terceros.txtFecha_emision_hasta.Text
                                End If

                                ' Cancelling the title dialog only blanks the title; the new
                                ' FILTRO_SQL still applies.
                                TituloFiltroToolStripStatusLabel.Text = .txtTituloFiltro.Text
                            Else
                                TituloFiltroToolStripStatusLabel.Text = ""
                            End If

                            .Dispose()
                        End With
                    Else
                        TituloFiltroToolStripStatusLabel.Text = ""
                    End If
                End If
                Call PantallaToolStripButton_Click(sender, e)
            End If

            .Dispose()
        End With
    End Sub

    Private Sub FiltroEsteMesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
        ' Day 0 of the next month is the last day of the current one. In December the month 13
        ' rolls into January of the next year, and day 0 of it gives 31 December.
        txtFecha_desde.Text = Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "dd/MM/yyyy")
        txtFecha_hasta.Text = Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "dd/MM/yyyy")
        PantallaToolStripButton_Click(sender, e)
    End Sub
    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
        ' DayOfWeek is 0 on Sunday. For a Wednesday the 10th it is 3, so the range is Sunday the
        ' 7th to Saturday the 13th, seven days inclusive. DateSerial carries day
        ' values below 1 or past month end into the adjacent month.
        txtFecha_desde.Text = Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "dd/MM/yyyy")
        txtFecha_hasta.Text = Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6), "dd/MM/yyyy")
        PantallaToolStripButton_Click(sender, e)
    End Sub


    Private Sub FiltroEsteAñoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        ' Covers the whole current calendar year, both ends inclusive through the DATE cast in
        ' SQL_WHERE.
        txtFecha_desde.Text = Format(DateSerial(Date.Today.Year, 1, 1), "dd/MM/yyyy")
        txtFecha_hasta.Text = Format(DateSerial(Date.Today.Year, 12, 31), "dd/MM/yyyy")
        PantallaToolStripButton_Click(sender, e)
    End Sub

    Private Sub dtpFecha_cobro_desde_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_cobro_desde.CloseUp
        ' Same as the movement pickers: the chosen date becomes dd/MM/yyyy text and focus returns
        ' to the box.
        txtFecha_cobro_desde.Text = Format(dtpFecha_cobro_desde.Value, "dd/MM/yyyy")
        txtFecha_cobro_desde.Focus()
    End Sub

    Private Sub dtpFecha_cobro_hasta_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_cobro_hasta.CloseUp
        txtFecha_cobro_hasta.Text = Format(dtpFecha_cobro_hasta.Value, "dd/MM/yyyy")
        txtFecha_cobro_hasta.Focus()
    End Sub

    Private Sub dtpFecha_emision_desde_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_emision_desde.CloseUp
        txtFecha_emision_desde.Text = Format(dtpFecha_emision_desde.Value, "dd/MM/yyyy")
        txtFecha_emision_desde.Focus()
    End Sub

    Private Sub dtpFecha_emision_hasta_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_emision_hasta.CloseUp
        txtFecha_emision_hasta.Text = Format(dtpFecha_emision_hasta.Value, "dd/MM/yyyy")
        txtFecha_emision_hasta.Focus()
    End Sub

    ''' <summary>
    ''' Checks every non-empty date box with Date.TryParse under the current culture and stops at
    ''' the first failure, focusing that box. The account code is not checked here; SQL_WHERE
    ''' handles a bad code on its own.
    ''' </summary>
    Private Function VALIDA() As Boolean
        If txtFecha_desde.Text <> "  /  /" Then
            Dim Fec As Date
            If Date.TryParse(txtFecha_desde.Text, Fec) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_desde.Focus()
                Return False
            End If
        End If

        If txtFecha_hasta.Text <> "  /  /" Then
            Dim Fec As Date
            If Date.TryParse(txtFecha_hasta.Text, Fec) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_hasta.Focus()
                Return False
            End If
        End If

        If txtFecha_emision_desde.Text <> "  /  /" Then
            Dim Fec As Date
            If Date.TryParse(txtFecha_emision_desde.Text, Fec) = False Then
                oMessageBox.MostrarError("Fecha de emisión desde inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla", "", Nothing)
                txtFecha_emision_desde.Focus()
                Return False
            End If
        End If

        If txtFecha_emision_hasta.Text <> "  /  /" Then
            Dim Fec As Date
            If Date.TryParse(txtFecha_emision_hasta.Text, Fec) = False Then
                oMessageBox.MostrarError("Fecha de emisión hasta inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla", "", Nothing)
                txtFecha_emision_hasta.Focus()
                Return False
            End If
        End If

        If txtFecha_cobro_desde.Text <> "  /  /" Then
            Dim Fec As Date
            If Date.TryParse(txtFecha_cobro_desde.Text, Fec) = False Then
                oMessageBox.MostrarError("Fecha de cobro inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla", "", Nothing)
                txtFecha_cobro_desde.Focus()
                Return False
            End If
        End If

        If txtFecha_cobro_hasta.Text <> "  /  /" Then
            Dim Fec As Date
            If Date.TryParse(txtFecha_cobro_hasta.Text, Fec) = False Then
                oMessageBox.MostrarError("Fecha de cobro inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla", "", Nothing)
                txtFecha_cobro_hasta.Focus()
                Return False
            End If
        End If

        If txtFecha_endoso_desde.Text <> "  /  /" Then
            Dim Fec As Date
            If Date.TryParse(txtFecha_endoso_desde.Text, Fec) = False Then
                oMessageBox.MostrarError("Fecha de egreso desde inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla", "", Nothing)
                txtFecha_endoso_desde.Focus()
                Return False
            End If
        End If

        If txtFecha_endoso_hasta.Text <> "  /  /" Then
            Dim Fec As Date
            If Date.TryParse(txtFecha_endoso_hasta.Text, Fec) = False Then
                oMessageBox.MostrarError("Fecha de egreso hasta inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla", "", Nothing)
                txtFecha_endoso_hasta.Focus()
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub cmdBuscarCuentaTesoreria_Click(sender As Object, e As EventArgs) Handles cmdBuscarCuentaTesoreria.Click
        ' Buscar returns a Short, and 0 is treated as no selection, leaving both boxes unchanged.
        Dim codigo_cuenta As Short = oBuscar_tabla_cuentas_tesoreria.Buscar()
        If codigo_cuenta <> 0 Then
            txtCodigo_cuenta.Text = codigo_cuenta.ToString
            txtDescripcion_cuenta.Text = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(codigo_cuenta)
            txtCodigo_cuenta.Focus()
        End If
    End Sub

    Private Sub txtCodigo_cuenta_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo_cuenta.GotFocus
        ' Selecting all on focus lets typed input replace the previous code instead of being
        ' appended to it.
        txtCodigo_cuenta.SelectAll()
    End Sub

    Private Sub txtCodigo_cuenta_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo_cuenta.LostFocus
        ' Descriptions are looked up only for codes that fit a Short. SQL_WHERE parses the same
        ' text as Long, so a code above 32767 blanks the description yet still filters the
        ' listing.
        Dim c As Short
        If Short.TryParse(txtCodigo_cuenta.Text, c) = False Then
            txtDescripcion_cuenta.Text = ""

        Else
            txtDescripcion_cuenta.Text = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(c)
        End If
    End Sub

    Private Sub txtCodigo_cuenta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_cuenta.KeyPress
        ' Uses the date key filter, so slashes are accepted here too and end up producing the "1 =
        ' 0" condition in SQL_WHERE.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumeros_y_BARRA_INVERTIDA)
    End Sub

    Private Sub txtFecha_endoso_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_endoso_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumeros_y_BARRA_INVERTIDA)
    End Sub

    Private Sub txtFecha_endoso_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_endoso_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumeros_y_BARRA_INVERTIDA)
    End Sub

    Private Sub txtFecha_cobro_desde_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_cobro_desde.GotFocus
        ' Same select-on-focus behaviour as the other date boxes, so typing over a date replaces
        ' it entirely.
        txtFecha_cobro_desde.SelectAll()
    End Sub

    Private Sub txtFecha_cobro_hasta_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_cobro_hasta.GotFocus
        txtFecha_cobro_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_desde_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_desde.GotFocus
        txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_emision_desde_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_emision_desde.GotFocus
        txtFecha_emision_desde.SelectAll()
    End Sub

    Private Sub txtFecha_emision_hasta_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_emision_hasta.GotFocus
        txtFecha_emision_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_endoso_desde_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_endoso_desde.GotFocus
        txtFecha_endoso_desde.SelectAll()
    End Sub

    Private Sub txtFecha_endoso_hasta_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_endoso_hasta.GotFocus
        txtFecha_endoso_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_cobro_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_cobro_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumeros_y_BARRA_INVERTIDA)
    End Sub

    Private Sub txtFecha_cobro_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_cobro_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumeros_y_BARRA_INVERTIDA)
    End Sub

    Private Sub txtFecha_emision_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_emision_desde.KeyPress
        ' Emission date boxes share the numeric-and-slash key filter with the other date boxes.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumeros_y_BARRA_INVERTIDA)
    End Sub
End Class
