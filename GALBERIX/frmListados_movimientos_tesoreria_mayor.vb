' Builds a ledger ("mayor") of treasury accounts for a date range. The user picks the range and an
' optional filter. The form then lists the accounts that have imputations in that range as checked
' ListView items, and shows the ledger of the checked accounts on screen, exports it to Excel or
' prints it. CargaLV reloads the list when both date boxes parse and the lvActualizados flag says
' the list is stale. Any text change in a date box clears that flag. SQL_WHERE is set by the
' filter dialog and is shared by the account list query, the screen form and the Excel detail
' query. The Excel export writes one worksheet per checked account, with a running balance that
' starts from the account's totals before the start date, and takes its column layout from
' dtEncabezadoXLSX.
Imports Fenix_Datos_GT

Imports System.Data.SqlClient
Imports ZenlaNix
Imports Microsoft.Office.Interop

Public Class frmListados_movimientos_tesoreria_mayor

#Region "SQL"

    Private SelectAsientosTesoreriaImputaciones As String = "SELECT ASIENTOS_TESORERIA.FECHA, ASIENTOS_TESORERIA.NUMERO_COMPROBANTE AS [NUMERO COMPROBANTE], ASIENTOS_TESORERIA.NOMBRE, ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE, ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER, ASIENTOS_TESORERIA.DESCRIPCION, ASIENTOS_TESORERIA_IMPUTACIONES.DETALLE " & _
                "FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO"

#End Region

#Region "Propiedades"

    ''' <summary>
    ''' Holds the WHERE expression from the filter dialog, starting as CONST_FILTRO_NULO. It is
    ''' pasted after "AND" in the list and Excel queries, so it must always be a complete boolean
    ''' SQL expression.
    ''' </summary>
    Private SQL_WHERE As String = CONST_FILTRO_NULO
    ''' <summary>
    ''' True while the account list matches the current date boxes. The TextChanged handlers set it
    ''' back to False, and the LostFocus handlers reload only while it is False, so leaving a date
    ''' box again does not query the database again.
    ''' </summary>
    Private lvActualizados As Boolean = False

#End Region

#Region "DataTables"

    ''' <summary>
    ''' One row per Excel column, in output order. CAMPO names a column of the detail DataTable,
    ''' LEYENDA is the header text, ALINEADO "DERECHA" right-aligns the column, TOTALIZA adds a SUM
    ''' cell under it, and FORMATO is an Excel number format, where empty means the default format.
    ''' </summary>
    Private dtEncabezadoXLSX As DataTable

#End Region

#Region "Inicio y Salir"
    Public Sub New()


        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        dtEncabezadoXLSX = New DataTable()
        ' Columns are created in upper case but the rows below address them in lower case; DataRow
        ' lookup by name falls back to a case-insensitive match, so both refer to the same column.
        dtEncabezadoXLSX.Columns.Add("CAMPO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", GetType(String))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", GetType(Boolean))
        dtEncabezadoXLSX.Columns.Add("FORMATO", GetType(String))

        Dim r As DataRow

        ' FORMATO is left unset here, so it stays DBNull. DBNull.ToString gives an empty string,
        ' so the Excel format loop treats this column as having no format.
        r = dtEncabezadoXLSX.NewRow
        r.Item("campo") = "FECHA"
        r.Item("leyenda") = "FECHA"
        r.Item("alineado") = "IZQUIERDA"
        r.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(r)

        r = dtEncabezadoXLSX.NewRow
        r.Item("campo") = "DESCRIPCION_TIPO_MOVIMIENTO"
        r.Item("leyenda") = "TIPO DE MOVIMIENTO"
        r.Item("alineado") = "IZQUIERDA"
        r.Item("totaliza") = False
        r.Item("formato") = ""
        dtEncabezadoXLSX.Rows.Add(r)

        r = dtEncabezadoXLSX.NewRow
        r.Item("campo") = "COMPROBANTE_TIPO"
        r.Item("leyenda") = "TIPO DE COMPROBANTE"
        r.Item("alineado") = "IZQUIERDA"
        r.Item("totaliza") = False
        r.Item("formato") = ""
        dtEncabezadoXLSX.Rows.Add(r)

        r = dtEncabezadoXLSX.NewRow
        r.Item("campo") = "COMPROBANTE_LETRA"
        r.Item("leyenda") = "LETRA"
        r.Item("alineado") = "IZQUIERDA"
        r.Item("totaliza") = False
        r.Item("formato") = ""
        dtEncabezadoXLSX.Rows.Add(r)

        ' "00000" zero-pads to five digits, so a point of sale 3 is written as 00003.
        r = dtEncabezadoXLSX.NewRow
        r.Item("campo") = "COMPROBANTE_NUMERO1"
        r.Item("leyenda") = "PUNTO VENTA"
        r.Item("alineado") = "IZQUIERDA"
        r.Item("totaliza") = False
        r.Item("formato") = "00000"
        dtEncabezadoXLSX.Rows.Add(r)

        ' Eight-digit padding, so number 125 becomes 00000125.
        r = dtEncabezadoXLSX.NewRow
        r.Item("campo") = "COMPROBANTE_NUMERO2"
        r.Item("leyenda") = "NUMERO"
        r.Item("alineado") = "IZQUIERDA"
        r.Item("totaliza") = False
        r.Item("formato") = "00000000"
        dtEncabezadoXLSX.Rows.Add(r)

        r = dtEncabezadoXLSX.NewRow
        r.Item("campo") = "NOMBRE"
        r.Item("leyenda") = "NOMBRE"
        r.Item("alineado") = "IZQUIERDA"
        r.Item("totaliza") = False
        r.Item("formato") = ""
        dtEncabezadoXLSX.Rows.Add(r)

        ' Three-section format for positive;negative;zero: 1234.5 shows as 1,234.50, -20 as
        ' -20.00, and zero as a blank space.
        r = dtEncabezadoXLSX.NewRow
        r.Item("campo") = "IMPORTE_DEBE"
        r.Item("leyenda") = "DEBE"
        r.Item("totaliza") = True
        r.Item("alineado") = "DERECHA"
        r.Item("totaliza") = True
        r.Item("formato") = "###,###,##0.00;-###,###,##0.00; "
        dtEncabezadoXLSX.Rows.Add(r)

        r = dtEncabezadoXLSX.NewRow
        r.Item("campo") = "IMPORTE_HABER"
        r.Item("leyenda") = "HABER"
        r.Item("totaliza") = True
        r.Item("alineado") = "DERECHA"
        r.Item("totaliza") = True
        r.Item("formato") = "###,###,##0.00;-###,###,##0.00; "
        dtEncabezadoXLSX.Rows.Add(r)

        ' This column does not come from the database; it is computed per row in the Excel export.
        ' It has no total because adding running balances gives no meaningful figure, and its
        ' single-section format shows zero as 0.00.
        r = dtEncabezadoXLSX.NewRow
        r.Item("campo") = "SALDO_ACUMULADO"
        r.Item("leyenda") = "SALDO ACUMULADO"
        r.Item("totaliza") = False
        r.Item("alineado") = "DERECHA"
        r.Item("totaliza") = False
        r.Item("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(r)

        r = dtEncabezadoXLSX.NewRow
        r.Item("campo") = "DESCRIPCION"
        r.Item("leyenda") = "DESCRIPCION DEL COMPROBANTE"
        r.Item("alineado") = "IZQUIERDA"
        r.Item("totaliza") = False
        r.Item("formato") = ""
        dtEncabezadoXLSX.Rows.Add(r)

        r = dtEncabezadoXLSX.NewRow
        r.Item("campo") = "DETALLE"
        r.Item("leyenda") = "DETALLE"
        r.Item("alineado") = "IZQUIERDA"
        r.Item("totaliza") = False
        r.Item("formato") = ""
        dtEncabezadoXLSX.Rows.Add(r)
    End Sub

    ''' <summary>
    ''' In MDI mode the form goes to the top-left corner and is maximized if the configuration asks
    ''' for it. Otherwise it takes the fixed window size and is placed 110 pixels below the top of
    ''' the menu form.
    ''' </summary>
    Private Sub frmListadosMovimientosTesoreriaCuentasMayorizadas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The toolbar exit button reuses the close handler so both buttons behave the same.
    ''' </summary>
    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Lists each account code and description with at least one imputation in the date range under
    ''' the current filter, once each through the GROUP BY. Every item has an empty first column for
    ''' the checkbox, the code in SubItems(1) and the description in SubItems(2), and the other
    ''' handlers read those positions. If either date fails to parse it does nothing and leaves the
    ''' flag unchanged.
    ''' </summary>
    Private Sub CargaLV()
        'resetear lista
        Dim d As DateTime
        ' d is only a throwaway target for the parse check; the query parses the text boxes again
        ' with DateTime.Parse.
        If DateTime.TryParse(txtFecha_desde.Text, d) AndAlso DateTime.TryParse(txtFecha_hasta.Text, d) Then
            Using oConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The start bound compares FECHA with midnight of the first day. The end bound
                ' casts FECHA to DATE first, so an entry at 15:00 on the last day still passes the
                ' <= test.
                Dim sql As String = "SELECT ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA AS CODIGO, TABLA_CUENTAS_TESORERIA.DESCRIPCION AS DESCRIPCION " & _
                    "FROM ASIENTOS_TESORERIA_IMPUTACIONES " & _
                    "INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO " & _
                    "INNER JOIN TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND TABLA_CUENTAS_TESORERIA.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA " & _
                    "WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = " & REGISTRO_CUIT & _
                    " AND ASIENTOS_TESORERIA.FECHA >= '" & Format(DateTime.Parse(txtFecha_desde.Text), "yyyyMMdd") & _
                    "' AND CAST(ASIENTOS_TESORERIA.FECHA AS DATE) <= '" & Format(DateTime.Parse(txtFecha_hasta.Text), "yyyyMMdd") & _
                    "' AND " & SQL_WHERE & _
                    " GROUP BY ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA, TABLA_CUENTAS_TESORERIA.DESCRIPCION ORDER BY ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA"

                Using da As New SqlClient.SqlDataAdapter(sql, oConexion)
                    Dim dt As New DataTable
                    da.Fill(dt)
                    'vuelco el datatable al listview
                    lv.Items.Clear()
                    ' The list is rebuilt from scratch, so checks the user made earlier are lost
                    ' and every account comes back checked.
                    Dim i As ListViewItem
                    For Each dr As DataRow In dt.Rows
                        i = lv.Items.Add("")
                        i.SubItems.Add(dr("CODIGO").ToString)
                        i.SubItems.Add(dr("DESCRIPCION").ToString)
                        i.Checked = True
                    Next
                End Using
            End Using

            ' Marks the list as current so the LostFocus handlers skip reloading until a date box
            ' changes again.
            lvActualizados = True
        End If
    End Sub

    ''' <summary>
    ''' Checks both dates and at least one checked account. It then copies the checked codes and
    ''' descriptions into a typed CUENTAS_CHECKED table and hands that table, the dates and the
    ''' current filter to the screen form, which opens modally.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
        Dim d As DateTime
        If Not DateTime.TryParse(txtFecha_desde.Text, d) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim h As DateTime
        If Not DateTime.TryParse(txtFecha_hasta.Text, h) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If lv.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione una o más cuentas.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        ' This uses the form's default instance; disposing it after the modal dialog closes means
        ' the next click gets a new instance with fresh parameters.
        With frmListados_movimientos_tesoreria_mayor_pantalla
            Dim dtChecked As New DataSetListados_movimientos_tesoreria_mayores.CUENTAS_CHECKEDDataTable
            For Each i As ListViewItem In lv.CheckedItems
                Dim dr As DataRow = dtChecked.NewRow
                ' The code comes from SubItems(1) as CargaLV wrote it and must parse as an
                ' Integer.
                dr.Item("CODIGO") = Integer.Parse(i.SubItems(1).Text)
                dr.Item("DESCRIPCION") = i.SubItems(2).Text
                dtChecked.Rows.Add(dr)
            Next
            .PARAMETRO_DATATABLE_CUENTAS = dtChecked
            .PARAMETRO_FECHA_DESDE = d
            .PARAMETRO_FECHA_HASTA = h
            .SQL_WHERE = SQL_WHERE
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Only changes the checkboxes; the list is not reloaded.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarTodoToolStripButton.Click
        For Each i As ListViewItem In lv.Items
            i.Checked = True
        Next
    End Sub

    Private Sub DeseleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        For Each i As ListViewItem In lv.Items
            i.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Key filtering for both date boxes goes through the shared KeyPressed routine in its date
    ''' mode.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Fecha)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Fecha)
    End Sub


#End Region

#Region "Excel"
    ''' <summary>
    ''' Validates the dates and the selection, asks for a file name, then fills one worksheet per
    ''' checked account: a company header, column titles, detail rows with a running balance, totals
    ''' and formatting. It saves the workbook, shuts Excel down and, if saving worked, opens the
    ''' file.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click

        Dim d As DateTime
        If Not DateTime.TryParse(txtFecha_desde.Text, d) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim h As DateTime
        If Not DateTime.TryParse(txtFecha_hasta.Text, h) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        'validaciones
        If lv.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione el contenido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Starts True and becomes False only when SaveAs fails; it decides whether the saved file
        ' is opened at the end.
        Dim todoOK = True
        Dim lvDescripcion As String = "" 'TEXTO DEL FILTRO
        lvDescripcion = "MAYOR DE TESORERIA"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = lvDescripcion
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        ' Any result other than Cancel continues with the export.
        If SaveDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Dim NombreArchivo As String = SaveDlg.FileName

            Me.Cursor = Cursors.WaitCursor 'Change the form to wait format
            ' Excel is started before the Try so that the Finally block can always quit it, even
            ' when a query or a cell write throws.
            Dim XcelApp As New Microsoft.Office.Interop.Excel.Application
            Try
            Dim XcelWorkBook As Microsoft.Office.Interop.Excel.Workbook = XcelApp.Workbooks.Add 'add a workbook
            ' Alerts are turned off so SaveAs over an existing file does not stop to ask the user.
            XcelApp.DisplayAlerts = False 'don't display alerts

            StatusStrip1.Refresh()

            Dim XcelWorkSheet As Microsoft.Office.Interop.Excel.Worksheet

            'por cada item del ListView
            For i As Integer = 0 To lv.CheckedItems.Count - 1
                Dim cuenta As ListViewItem = lv.CheckedItems(i)
                'agerga hoja de calculo si es que hace falta
                If XcelWorkBook.Worksheets.Count >= i + 1 Then
                    XcelWorkSheet = XcelWorkBook.Worksheets(i + 1)
                Else
                    XcelWorkSheet = XcelWorkBook.Worksheets.Add(, XcelWorkBook.Worksheets(i)) 'add a worksheet
                End If
                ' Sheets are named 1, 2, 3… in checked-item order, not by account code.
                XcelWorkSheet.Name = (i + 1).ToString 'name the worksheet
                'encabezado
                XcelWorkSheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
                XcelWorkSheet.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & _
                    oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " -  " & _
                    oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
                ' The leading apostrophe makes Excel store the CUIT as text instead of converting
                ' it to a number.
                XcelWorkSheet.Cells(3, 1) = "'CUIT " & _
                    oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
                XcelWorkSheet.Cells(5, 1) = "MAYOR DE TESORERIA"
                XcelWorkSheet.Range(XcelWorkSheet.Cells(5, 1), XcelWorkSheet.Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                XcelWorkSheet.Cells(6, 1) = cuenta.SubItems(2).Text
                XcelWorkSheet.Range(XcelWorkSheet.Cells(6, 1), XcelWorkSheet.Cells(6, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                XcelWorkSheet.Cells(8, 1) = "PERIODO: DESDE " & txtFecha_desde.Text & " - HASTA " & txtFecha_hasta.Text

                ' Column titles go on row 9, data starts on row 10, and the totals row follows the
                ' last data row.
                Dim fila_encabezado As Integer = 9

                Dim dtData As New DataTable

                ' Opening debit is the sum of non-annulled debits for this account dated before
                ' the start date d. SUM over no rows returns NULL, which arrives as DBNull and
                ' becomes 0.
                Dim IMPORTE_DEBE_INICIAL As Decimal
                Dim sql As String = "SELECT SUM(IMPORTE_DEBE) AS IMPORTE_DEBE_INICIAL " & _
                            "FROM ASIENTOS_TESORERIA_IMPUTACIONES " & _
                            "INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO " & _
                            "WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = " & REGISTRO_CUIT & _
                            " AND ASIENTOS_TESORERIA.ANULADO = 0" & _
                            " AND ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = " & cuenta.SubItems(1).Text & _
                            " AND ASIENTOS_TESORERIA.FECHA < '" & d.ToString("yyyyMMdd") & _
                            "'"
                Using da As New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim dt As New DataTable
                    da.Fill(dt)
                    If dt.Rows.Item(0).Item(0) IsNot DBNull.Value Then
                        IMPORTE_DEBE_INICIAL = dt.Rows.Item(0).Item(0)
                    Else
                        IMPORTE_DEBE_INICIAL = 0.0
                    End If
                End Using
                ' Same as the opening debit, but over credits; the two opening figures give the
                ' balance the running total starts from.
                Dim IMPORTE_HABER_INICIAL As Decimal
                sql = "SELECT SUM(IMPORTE_HABER) AS IMPORTE_HABER_INICIAL " & _
                            "FROM ASIENTOS_TESORERIA_IMPUTACIONES " & _
                            "INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO " & _
                            "WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = " & REGISTRO_CUIT & _
                            " AND ASIENTOS_TESORERIA.ANULADO = 0" & _
                            " AND ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = " & cuenta.SubItems(1).Text & _
                            " AND ASIENTOS_TESORERIA.FECHA < '" & d.ToString("yyyyMMdd") & _
                            "'"
                Using da As New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim dt As New DataTable
                    da.Fill(dt)
                    If dt.Rows.Item(0).Item(0) IsNot DBNull.Value Then
                        IMPORTE_HABER_INICIAL = dt.Rows.Item(0).Item(0)
                    Else
                        IMPORTE_HABER_INICIAL = 0.0
                    End If
                End Using

                'carga del asiento
                Using oConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The connection is opened here and the adapter below uses it as is.
                    oConexion.Open()
                    ' Fetches every non-annulled imputation of this account in the date range
                    ' under SQL_WHERE, ordered by date and then REGISTRO, so the running balance
                    ' follows the order of the entries. The LEFT JOINs keep rows that have no
                    ' matching movement type or payment medium.
                    sql = "SELECT  
        ASIENTOS_TESORERIA_IMPUTACIONES.*,  
        ASIENTOS_TESORERIA.DESCRIPCION,  
        ASIENTOS_TESORERIA.FECHA,  
        ASIENTOS_TESORERIA.COMPROBANTE_TIPO,  
        ASIENTOS_TESORERIA.COMPROBANTE_LETRA,  
        ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1,  
        ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2,  
        ASIENTOS_TESORERIA.NOMBRE,  
        TIPOS_MOVIMIENTO_TESORERIA.DESCRIPCION AS DESCRIPCION_TIPO_MOVIMIENTO,
        TIPOS_MEDIO_PAGO.DESCRIPCION AS DESCRIPCION_TIPO_MEDIO_PAGO
        FROM  
        ASIENTOS_TESORERIA_IMPUTACIONES  
        INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO  
        LEFT JOIN TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND TABLA_CUENTAS_TESORERIA.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA  
        LEFT JOIN TIPOS_MOVIMIENTO_TESORERIA ON TIPOS_MOVIMIENTO_TESORERIA.TIPO = ASIENTOS_TESORERIA.TIPO_MOVIMIENTO
        LEFT JOIN TIPOS_MEDIO_PAGO ON TIPOS_MEDIO_PAGO.TIPO = ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO" & _
                    " WHERE ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = " & REGISTRO_CUIT & _
                    " AND ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = " & cuenta.SubItems(1).Text & _
                    " AND ASIENTOS_TESORERIA.FECHA >= '" & Format(DateTime.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND CAST(ASIENTOS_TESORERIA.FECHA AS DATE) <= '" & Format(DateTime.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND ANULADO = 0 AND " & SQL_WHERE & _
                    " ORDER BY FECHA, ASIENTOS_TESORERIA.REGISTRO"
                    Using dr As New SqlClient.SqlDataAdapter(sql, oConexion)
                        dr.Fill(dtData)
                        'agrego la columna
                        dtData.Columns.Add("SALDO_ACUMULADO", GetType(Decimal))
                        'para cada fila calculo el valor del campo adicional
                        Dim importe_debe_acumulado As Decimal = 0
                        Dim importe_haber_acumulado As Decimal = 0
                        ' Each row's balance is opening debit minus opening credit plus the debits
                        ' minus the credits up to and including that row. Opening 1000 debit and
                        ' 400 credit gives 600; a first row with 200 debit gives 800; a second row
                        ' with 50 credit gives 750.
                        For j As Integer = 0 To dtData.Rows.Count - 1
                            Dim dr1 As DataRow = dtData.Rows(j)
                            importe_debe_acumulado += dr1.Item("IMPORTE_DEBE")
                            importe_haber_acumulado += dr1.Item("IMPORTE_HABER")
                            dr1.Item("SALDO_ACUMULADO") = IMPORTE_DEBE_INICIAL - IMPORTE_HABER_INICIAL + importe_debe_acumulado - importe_haber_acumulado
                        Next
                    End Using
                End Using
                'imprimo la grilla
                For c As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ' Titles come from LEYENDA, one column per layout row, starting at column 1.
                    XcelWorkSheet.Cells(fila_encabezado, c + 1) = dtEncabezadoXLSX.Rows(c).Item("leyenda")
                Next
                ' The title row gets a top and a bottom border.
                With XcelWorkSheet.Range(XcelWorkSheet.Cells(fila_encabezado, 1), XcelWorkSheet.Cells(fila_encabezado, dtEncabezadoXLSX.Rows.Count))
                    .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                    With .Borders(Excel.XlBordersIndex.xlEdgeTop)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                    With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                End With

                For f = 0 To dtData.Rows.Count - 1
                    Dim dr As DataRow = dtData.Rows(f)
                    For c = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        ' Every CAMPO in the layout must be a column of the detail result,
                        ' including SALDO_ACUMULADO added above, or the lookup throws.
                        XcelWorkSheet.Cells(fila_encabezado + 1 + f, c + 1) = dr(dtEncabezadoXLSX.Rows(c).Item("campo").ToString)
                    Next
                Next

                For c = 0 To dtEncabezadoXLSX.Rows.Count - 1 'por cada columna
                    If dtEncabezadoXLSX.Rows(c).Item("totaliza") Then
                        ' The total cell sits right below the data. Its relative R1C1 formula
                        ' reaches back over exactly the data rows: with 5 rows, the total on row
                        ' 15 is =SUM(R[-5]C:R[-1]C), which covers rows 10 to 14.
                        With XcelWorkSheet.Range(XcelWorkSheet.Cells(fila_encabezado + dtData.Rows.Count + 1, c + 1), XcelWorkSheet.Cells(fila_encabezado + dtData.Rows.Count + 1, c + 1))
                            .FormulaR1C1 = "=SUM(R[-" & dtData.Rows.Count & "]C:R[-1]C)"
                            .NumberFormat = dtEncabezadoXLSX.Rows(c).Item("formato").ToString
                        End With
                    End If
                Next
                For c = 0 To dtEncabezadoXLSX.Rows.Count - 1 'por cada columna
                    ' Number formats apply to the data rows only where FORMATO is non-empty; the
                    ' totals row already received its format above.
                    If dtEncabezadoXLSX.Rows(c).Item("formato").ToString <> "" Then
                        With XcelWorkSheet.Range(XcelWorkSheet.Cells(fila_encabezado + 1, c + 1), XcelWorkSheet.Cells(fila_encabezado + dtData.Rows.Count, c + 1))
                            .NumberFormat = dtEncabezadoXLSX.Rows(c).Item("formato").ToString
                        End With
                    End If
                Next
                'alineaciones
                For c = 0 To dtEncabezadoXLSX.Rows.Count - 1 'por cada columna
                    If dtEncabezadoXLSX.Rows(c).Item("alineado").ToString = "DERECHA" Then
                        ' Right alignment covers the title row and the data rows but not the
                        ' totals row.
                        XcelWorkSheet.Range(XcelWorkSheet.Cells(fila_encabezado, c + 1), XcelWorkSheet.Cells(fila_encabezado + dtData.Rows.Count, c + 1)).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    End If
                Next
                ' A bottom border under the last data row separates the data from the totals.
                With XcelWorkSheet.Range(XcelWorkSheet.Cells(fila_encabezado + dtData.Rows.Count, 1), XcelWorkSheet.Cells(fila_encabezado + dtData.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                End With
                ' AutoFit starts at the title row, so the long header texts in rows 1 to 8 do not
                ' set the column widths.
                XcelWorkSheet.Range(XcelWorkSheet.Cells(fila_encabezado, 1), XcelWorkSheet.Cells(fila_encabezado + dtData.Rows.Count + 1, XcelWorkSheet.Columns.Count)).Columns.AutoFit()
            Next
            Me.Cursor = Cursors.Default 'Change the form back to the normal format
            Try
                XcelWorkBook.SaveAs(NombreArchivo)
                todoOK = True
            Catch xx As Exception
                todoOK = False
                MessageBox.Show(xx.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            XcelWorkBook.Close()
            Finally
            Me.Cursor = Cursors.Default
            ' Runs whether or not an exception occurred, so no Excel process is left open by this
            ' method.
            XcelApp.Quit()
            XcelApp = Nothing
            End Try

            If todoOK Then
                ' Opens the saved workbook with the program associated with its file type.
                System.Diagnostics.Process.Start(NombreArchivo)
            End If
        End If
    End Sub

#End Region

#Region "Impresión sin DGV"

    ''' <summary>
    ''' Checks the dates and the selection, then passes the date range and the checked account codes
    ''' to oListados_movimientos_tesoreria_mayor.Mostrar.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        Dim d As DateTime
        If Not DateTime.TryParse(txtFecha_desde.Text, d) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim h As DateTime
        If Not DateTime.TryParse(txtFecha_hasta.Text, h) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If lv.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione el contenido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim cuentas() As Short
        Dim i As Integer = 0
        For Each item As ListViewItem In lv.CheckedItems
            ' The array grows by one element per checked item, so it ends with exactly as many
            ' codes as there are checked accounts.
            ReDim Preserve cuentas(i)
            ' The code is read from the column whose index lvcCodigo gives and must fit in a
            ' Short, or Short.Parse throws.
            cuentas(i) = Short.Parse(item.SubItems(lvcCodigo.Index).Text)
            i = i + 1
        Next

        Me.Cursor = Cursors.WaitCursor
        oListados_movimientos_tesoreria_mayor.Mostrar(d, h, cuentas)
        Me.Cursor = Cursors.Default
    End Sub
#End Region
 

#Region "filtro"

    ''' <summary>
    ''' Setting the text fires TextChanged, which marks the list stale. Focus does not move, so the
    ''' LostFocus logic is called directly to reload the list.
    ''' </summary>
    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
        txtFecha_desde_LostFocus(sender, e)
    End Sub

    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
        txtFecha_hasta_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Reloads only when the list is stale and both boxes hold valid dates, so half-typed dates
    ''' cause no query.
    ''' </summary>
    Private Sub txtFecha_desde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.LostFocus
        Dim d As DateTime
        If Not lvActualizados Then
            If DateTime.TryParse(txtFecha_desde.Text, d) AndAlso DateTime.TryParse(txtFecha_hasta.Text, d) Then
                CargaLV()
            End If
        End If
    End Sub

    Private Sub txtFecha_hasta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.LostFocus
        Dim d As DateTime
        If Not lvActualizados Then
            If DateTime.TryParse(txtFecha_desde.Text, d) AndAlso DateTime.TryParse(txtFecha_hasta.Text, d) Then
                CargaLV()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Shows the search dialog. If the user accepts with a real filter, a second dialog asks for a
    ''' title to show in the status bar; a null filter restores the button's regular font and clears
    ''' the title. The dialog's dates are copied over, the WHERE is stored, and the list is
    ''' reloaded.
    ''' </summary>
    Private Sub FiltrosToolStripDropDownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltrosToolStripDropDownButton.Click
        With frmBuscar_asientos_tesoreria1
            .ShowDialog()
            If Not .cancelado Then
                If .WHERE <> CONST_FILTRO_NULO Then
                    With frmTituloFiltro
                        .ShowDialog()
                        If Not .cancelado Then
                            TituloToolStripStatusLabel.Text = .txtTituloFiltro.Text
                        Else
                            TituloToolStripStatusLabel.Text = ""
                        End If
                        .Dispose()
                    End With
                Else
                    FiltrosToolStripDropDownButton.Font = New Font(FiltrosToolStripDropDownButton.Font, Drawing.FontStyle.Regular)
                    TituloToolStripStatusLabel.Text = ""
                End If

                'selecciono las fechas en base al where resultante
                If .txtFecha_desde.Text <> "  /  /" Then txtFecha_desde.Text = .txtFecha_desde.Text
                ' Both date copies skip the dialog's value when it is the empty mask text, so the
                ' form keeps its current date in that case.
                If .txtFecha_hasta.Text <> "  /  /" Then txtFecha_hasta.Text = .txtFecha_hasta.Text

                ' CargaLV is called directly so the list reflects the new filter even when the
                ' dates did not change and the list was not stale.
                SQL_WHERE = .WHERE
                CargaLV()
            End If
            .Dispose()
        End With
    End Sub

#End Region

    ''' <summary>
    ''' Any edit, typed or set in code, marks the account list as stale.
    ''' </summary>
    Private Sub txtFecha_desde_TextChanged(sender As Object, e As EventArgs) Handles txtFecha_desde.TextChanged
        lvActualizados = False
    End Sub

    Private Sub txtFecha_hasta_TextChanged(sender As Object, e As EventArgs) Handles txtFecha_hasta.TextChanged
        lvActualizados = False
    End Sub
End Class
