' Lets the user choose a provider by number and a date range, then lists that provider's
' non-voided receipts with commission totals on screen, as a printed report or as an Excel file.
' The screen and printer buttons check the provider number, that it exists, and both dates. They
' then call PROCESO to refill the form's shared dataset before handing it on. The Excel button
' runs the same checks but does not call PROCESO; it passes the number, dates and chosen file path
' to the export routine. The lookup button and F3 fill in the number and name, and leaving the
' number box reloads the name.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oTABLA_PROVEEDORES
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.oRECIBOS
Imports Fenix_Datos_GT.oLISTADOS_GENERAL
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_recibos_por_comisionista

    ''' <summary>
    ''' Created once per form instance and reused by every run. PROCESO clears only its RECIBOS
    ''' table before filling it, so each run replaces the previous rows.
    ''' </summary>
    Private dsMovimientos_tesoreria_adelantos_comisiones As DataSetListados_movimientos_recibos_por_comisionista_imprimir = New DataSetListados_movimientos_recibos_por_comisionista_imprimir
    ''' <summary>
    ''' In MDI mode the form sits at the parent's top-left and is maximized only if configured.
    ''' Otherwise it gets the fixed window size and is placed 110 pixels below the menu form's top,
    ''' aligned with its left edge.
    ''' </summary>
    Private Sub frmMovimientos_tesoreria_recibos_liquidacion_comisiones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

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
    Private Sub cmdBuscarProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarProveedor.Click
        ' A result of 0 is treated as no selection: the fields stay unchanged and focus returns to
        ' the number box.
        Dim N As Integer = oBuscar_proveedor.Buscar
        If N = 0 Then
            txtNumero_proveedor.Focus()
        Else
            txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(N)
            txtNumero_proveedor.Text = N.ToString
            txtNumero_proveedor.Focus()
            ' Moving focus past the number box also raises its LostFocus handler, which looks up
            ' the name again from the typed number.
            SendKeys.Send("{TAB}")
        End If

    End Sub
    Private Sub txtNumero_proveedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_proveedor.KeyDown
        ' F3 in the number box opens the same lookup as the search button.
        If e.KeyCode = Keys.F3 Then cmdBuscarProveedor_Click(sender, e)
    End Sub
    Private Sub txtNumero_proveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_ENTEROS)
    End Sub
    Private Sub txtNumero_proveedor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.LostFocus
        ' Trimming first means " 25 " parses as 25. Empty or non-numeric text clears the name
        ' instead of querying.
        txtNumero_proveedor.Text = txtNumero_proveedor.Text.Trim
        Dim N As Integer
        If Not Integer.TryParse(txtNumero_proveedor.Text, N) Then
            txtNombre_proveedor.Text = ""
        Else
            txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(N)
        End If
    End Sub
    ''' <summary>
    ''' Selecting all on focus makes typing replace the whole date.
    ''' </summary>
    Private Sub txtFecha_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.GotFocus
        txtFecha_desde.SelectAll()
    End Sub
    Private Sub txtFecha_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.GotFocus
        txtFecha_hasta.SelectAll()
    End Sub
    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_ENTEROS)
    End Sub
    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_ENTEROS)
    End Sub
    Private Sub dtpHasta_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        ' The picker's value reaches the text box only when its drop-down closes, as
        ' day/month/year. The buttons parse the text box, not the picker.
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
    End Sub
    Private Sub dtpDesde_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
    End Sub
    ''' <summary>
    ''' Checks run in order: number format, existence, from date, to date. The first failure shows a
    ''' message and stops before any query. Only the number checks return focus to the box.
    ''' </summary>
    Private Sub CalcularToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
        Dim N As Integer
        If Not Integer.TryParse(txtNumero_proveedor.Text, N) Then
            MessageBox.Show("Número proveedor incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If
        If Not EXISTE(N) Then
            MessageBox.Show("Número proveedor inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If
        Dim FD As Date
        If Not Date.TryParse(txtFecha_desde.Text, FD) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim FH As Date
        If Not Date.TryParse(txtFecha_hasta.Text, FH) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' PROCESO parses the text boxes again itself, so it relies on the checks above having just
        ' passed. It must run before the dataset is handed over, because it loads the rows for the
        ' current inputs.
        PROCESO()
        ' The form's default instance is shown modally, then disposed, so the next use gets a
        ' fresh instance.
        With frmListados_movimientos_recibos_por_comisionista_pantalla
            .PARAMETRO_DATASET_LISTADOS_MOVIMIENTOS_TESORERIA_ADELANTOS_COMISIONES = dsMovimientos_tesoreria_adelantos_comisiones
            .ShowDialog()
            .Dispose()
        End With
    End Sub
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        Dim N As Integer
        If Not Integer.TryParse(txtNumero_proveedor.Text, N) Then
            MessageBox.Show("Número proveedor incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If
        If Not EXISTE(N) Then
            MessageBox.Show("Número proveedor inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If
        Dim FD As Date
        If Not Date.TryParse(txtFecha_desde.Text, FD) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim FH As Date
        If Not Date.TryParse(txtFecha_hasta.Text, FH) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        PROCESO()
        Dim R As crListados_movimientos_recibos_por_comisionista
        ' The report gets the validated number and dates plus the freshly filled dataset.
        R = oListados_movimientos_recibos_por_comisionista.Reporte(N, FD, FH, dsMovimientos_tesoreria_adelantos_comisiones)
        frmReportesViewer.crv.ReportSource = R
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        ' The report is closed and disposed only after the modal viewer returns, so it stays
        ' usable while shown.
        R.Close()
        R.Dispose()
    End Sub
    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Wraps the unconverted receipts query and adds VENDEDOR_COMISION_TOTAL = invoice commission +
    ''' advance commission − imputed advances, e.g. 500 + 200 − 150 = 550. Rows are kept only for
    ''' the current REGISTRO_CUIT, not voided, matching the salesperson's provider number, with
    ''' FECHA within the range including both ends.
    ''' </summary>
    Private Sub PROCESO()
        '
        dsMovimientos_tesoreria_adelantos_comisiones.RECIBOS.Clear()
        '
        Dim SQL As String
        SQL = "
         SELECT RECIBOS.*,
         RECIBOS.VENDEDOR_COMISION_FACTURAS + RECIBOS.VENDEDOR_COMISION_ADELANTO - RECIBOS.VENDEDOR_COMISION_IMPUTACION_ADELANTOS AS VENDEDOR_COMISION_TOTAL 
         FROM (" + Fenix_Datos_GT.oRECIBOS.get_SQL(TiposConversionMonetariaENUM.SIN_CONVERSION) + ") AS RECIBOS 
         WHERE 
         RECIBOS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
         RECIBOS.ANULADO = 0 AND 
         RECIBOS.VENDEDOR_NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR AND 
         RECIBOS.FECHA >= @FECHA_DESDE AND 
         RECIBOS.FECHA <= @FECHA_HASTA
         "
        '
        Using DA As New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER)
            ' Values go in as parameters, not text in the query. Integer.Parse and Date.Parse
            ' throw on bad text, which is why every caller validates the same boxes first.
            DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            DA.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", Integer.Parse(txtNumero_proveedor.Text))
            DA.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
            DA.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
            ' The adapter opens and closes the connection itself and fills the table that was
            ' cleared above.
            DA.Fill(dsMovimientos_tesoreria_adelantos_comisiones.RECIBOS)
        End Using
        '
    End Sub
    Private Sub ComoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComoToolStripButton1.Click
        ' Shows the form's how-it-works help text in a modal browser window, then disposes it.
        With frmWebBrowserComoTrabaja
            .PARAMETRO_ARCHIVO_TXT = "http://ayuda.example/ayudas/gt/como trabaja/frmListados_movimientos_recibos_por_comisionista.txt"
            .ShowDialog()
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Runs the same four checks as the other buttons, but no rows are loaded here; the export
    ''' routine gets only the number, dates and path.
    ''' </summary>
    Private Sub ExcelToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton1.Click
        Dim NP As Integer
        If Not Integer.TryParse(txtNumero_proveedor.Text, NP) Then
            MessageBox.Show("Número proveedor incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If
        If Not EXISTE(NP) Then
            MessageBox.Show("Número proveedor inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If
        Dim FD As Date
        If Not Date.TryParse(txtFecha_desde.Text, FD) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim FH As Date
        If Not Date.TryParse(txtFecha_hasta.Text, FH) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        '
        Dim D As New SaveFileDialog
        ' Suggested name for provider 42 is "COMISIONES PROVEEDOR 42", starting in the user's
        ' Documents folder.
        Dim NA As String = "COMISIONES PROVEEDOR " + NP.ToString.Trim
        D.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        D.DefaultExt = "XLSX"
        D.FileName = NA
        D.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Dim R As DialogResult = D.ShowDialog
        ' Cancel ends without exporting; any other result uses the chosen path.
        If R = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        NA = D.FileName
        '
        oListados_movimientos_recibos_por_comisionista.Excel(NP, FD, FH, NA)
        '
    End Sub

End Class
