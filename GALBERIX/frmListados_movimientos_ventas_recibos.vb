' Turns a date range into one SQL subquery string and passes it to a child screen or an Excel
' export. Pantalla and Excel first parse both dates through FechasValidas and then build the
' subquery with SubconsultaSQL. On the customer tab, CargaLV refills lvClientes whenever that tab
' is selected or either date box loses focus. The per-customer screen receives lvClientes itself
' rather than a copy of its checked items.
Imports Fenix_Datos_GT
Imports ZenlaNix

''' <summary>
''' Receipts listing of a date range. Pantalla shows every receipt of the range (first tab) or the
''' totals of the customers checked in the list (second tab); Excel saves the receipts of the range.
''' Both screens and the export read the same subquery, where a voided receipt keeps its row with
''' zero amounts, and MONTO_x is IMPORTE_x in local currency.
''' </summary>
Public Class frmListados_movimientos_ventas_recibos

    ''' <summary>
    ''' In MDI mode the form is moved to the top-left corner, and it is maximized only when the
    ''' local configuration also asks for it.
    ''' </summary>
    Private Sub frmListados_movimientos_ventas_recibos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub

    ''' <summary>
    ''' The receipts of the company between the two dates, both days included. The dates go into the
    ''' text as yyyyMMdd literals because the screens add their own parameters to this subquery.
    ''' </summary>
    Friend Function SubconsultaSQL(ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As String
        ' Each of the six amount kinds yields two columns, twelve in all. For TOTAL with ANULADO
        ' 0, IMPORTE_TOTAL 100 and COTIZACION_MONEDA 3, MONTO_TOTAL is 300. With ANULADO 1, both
        ' are 0, and a null rate counts as 1.
        Dim importes As New List(Of String)
        For Each c As String In {"FACTURAS", "VALES_COMPRA", "PAGO_A_CUENTA", "IMPUTACIONES_PAGOS_A_CUENTA", "OTROS", "TOTAL"}
            Dim importe As String = "CASE WHEN ISNULL(ANULADO, 0) = 1 THEN 0 ELSE IMPORTE_" & c & " END"
            importes.Add(importe & " AS IMPORTE_" & c)
            importes.Add(importe & " * ISNULL(COTIZACION_MONEDA, 1) AS MONTO_" & c)
        Next
        ' CAST(FECHA AS DATE) drops the time of day, so a receipt late on the end date still
        ' passes the <= test. NOMBRE is exposed a second time as NOMBRE_CLIENTE, which CargaLV
        ' reads.
        Return "SELECT REGISTRO, FECHA, NUMERO1, NUMERO2, NUMERO_CLIENTE, NOMBRE, NOMBRE AS NOMBRE_CLIENTE, DESCRIPCION_TIPO_DOCUMENTO, NUMERO_DOCUMENTO, DESCRIPCION, " &
               "ISNULL(ANULADO, 0) AS ANULADO, ISNULL(COTIZACION_MONEDA, 1) AS COTIZACION_MONEDA, " & String.Join(", ", importes) & " " &
               "FROM (" & oRECIBOS.SQL() & ") AS RECIBOS " &
               "WHERE REGISTRO_CUIT = " & CStr(mDB.REGISTRO_CUIT) & " AND CAST(FECHA AS DATE) >= '" & Format(fecha_desde, "yyyyMMdd") & "' AND CAST(FECHA AS DATE) <= '" & Format(fecha_hasta, "yyyyMMdd") & "'"
    End Function

    ''' <summary>
    ''' Parsed dates come back through the ByRef arguments. The end date is parsed only when the
    ''' start date parses, and the first bad box gets the focus.
    ''' </summary>
    Private Function FechasValidas(ByRef fecha_desde As Date, ByRef fecha_hasta As Date) As Boolean
        If Not Date.TryParse(txtFecha_desde.Text, fecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtFecha_desde.Focus()
            Return False
        End If
        If Not Date.TryParse(txtFecha_hasta.Text, fecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtFecha_hasta.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Fills the customer list with those having receipts in the range, all checked; receipts
    ''' without a customer are listed as number 0.
    ''' </summary>
    Friend Sub CargaLV()
        ' The list is cleared before the dates are checked, so an unparsable date leaves it empty
        ' instead of showing customers of an older range.
        lvClientes.Items.Clear()
        Dim fecha_desde, fecha_hasta As Date
        If Not Date.TryParse(txtFecha_desde.Text, fecha_desde) OrElse Not Date.TryParse(txtFecha_hasta.Text, fecha_hasta) Then Exit Sub

        Dim dt As New DataTable
        ' Receipts with a null customer number are grouped together as 0, and MAX picks a single
        ' name for each number.
        Using da As New SqlClient.SqlDataAdapter("SELECT ISNULL(NUMERO_CLIENTE, 0) AS NUMERO, MAX(ISNULL(NOMBRE_CLIENTE, ' NO REGISTRADO')) AS NOMBRE FROM (" & SubconsultaSQL(fecha_desde, fecha_hasta) & ") AS SQL " &
                                                 "GROUP BY ISNULL(NUMERO_CLIENTE, 0) ORDER BY MAX(ISNULL(NOMBRE_CLIENTE, ' NO REGISTRADO'))", mDB.CADENA_CONEXION_SQLSERVER())
            da.Fill(dt)
        End Using
        For Each fila As DataRow In dt.Rows
            ' The first column is left blank. The customer number goes in SubItems(1) and the name
            ' in SubItems(2).
            Dim item As ListViewItem = lvClientes.Items.Add("")
            item.SubItems.Add(fila("NUMERO").ToString)
            item.SubItems.Add(fila("NOMBRE").ToString)
            item.Checked = True
        Next
    End Sub

    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
        Dim fecha_desde, fecha_hasta As Date
        If Not FechasValidas(fecha_desde, fecha_hasta) Then Exit Sub

        ' Tab 0 lists every receipt of the range. Tab 1 needs at least one checked customer.
        Select Case tc.SelectedIndex
            Case 0
                With frmListados_movimientos_ventas_recibos_pantalla_no_agrupado
                    .PARAMETRO_SUBCONSULTA_SQL = SubconsultaSQL(fecha_desde, fecha_hasta)
                    .ShowDialog()
                    ' These are default form instances, so disposing after the modal dialog makes
                    ' the next access create a fresh form.
                    .Dispose()
                End With
            Case 1
                If lvClientes.CheckedItems.Count = 0 Then
                    MessageBox.Show("Marque uno o más clientes.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Exit Sub
                End If
                With frmListados_movimientos_ventas_recibos_pantalla_por_cliente
                    .lv = lvClientes
                    .PARAMETRO_SUBCONSULTA_SQL = SubconsultaSQL(fecha_desde, fecha_hasta)
                    .ShowDialog()
                    .Dispose()
                End With
        End Select
    End Sub

    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click
        Dim fecha_desde, fecha_hasta As Date
        If Not FechasValidas(fecha_desde, fecha_hasta) Then Exit Sub

        Using SaveDlg As New SaveFileDialog
            SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
            SaveDlg.DefaultExt = "XLSX"
            SaveDlg.FileName = "LISTADO DE RECIBOS " & Format(fecha_desde, "yyyy-MM-dd") & " " & Format(fecha_hasta, "yyyy-MM-dd")
            SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            ' Cancel returns before any query runs or the cursor changes.
            If SaveDlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

            Me.Cursor = Cursors.WaitCursor
            Dim dt As New DataTable
            ' The export keeps every subquery column, including voided receipts with zero amounts,
            ' ordered by date and then REGISTRO.
            Using da As New SqlClient.SqlDataAdapter("SELECT * FROM (" & SubconsultaSQL(fecha_desde, fecha_hasta) & ") AS SQL ORDER BY FECHA, REGISTRO", mDB.CADENA_CONEXION_SQLSERVER())
                da.Fill(dt)
            End Using
            ' The subtitle shows the date boxes' text as typed, not the parsed dates.
            FendeZa.oExportaDataTableExcel.Exportar(dt, SaveDlg.FileName, True, "LISTADO DE RECIBOS", "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text, True, "")
            Me.Cursor = Cursors.Default
        End Using
    End Sub

    Private Sub tc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tc.SelectedIndexChanged
        ' The list reloads only while the customer tab is showing.
        If tc.SelectedIndex = 1 Then CargaLV()
    End Sub

    Private Sub txtFecha_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.LostFocus, txtFecha_hasta.LostFocus
        ' Both date boxes share this handler, so changing either date refreshes the customer list
        ' on leaving the box.
        If tc.SelectedIndex = 1 Then CargaLV()
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub
End Class
