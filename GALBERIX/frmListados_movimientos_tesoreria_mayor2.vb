' Builds a treasury ledger for a chosen date range and a chosen set of treasury accounts, with an
' optional extra filter. Changing either date, or applying a filter, reloads the account list
' (CargaLV) with every account checked. Screen and print output both go through Proceso, which
' rebuilds the typed dataset: one summary row per checked account plus a TOTAL row, then each
' account's detail rows with a running balance. The Excel export runs its own queries per checked
' account and writes one worksheet each, laid out by the column table dtEncabezadoXLSX. SQL_WHERE
' carries the filter condition into every period query, and both date boxes must parse before any
' output runs.
Option Explicit On
Imports Microsoft.Office.Interop

Imports System.Reflection.MethodBase
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Imports Fenix_Datos_GT.oMODULO
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTIPOS_TRANSACCIONES_DIARIO
Imports Fenix_Datos_GT.mrutinas_genericas

Imports Fenix_Datos_GT.mCONSTANTES

Imports Fenix_Datos_GT.TABLA_CUITS_ITEM
Imports Fenix_Datos_GT.TABLA_CUITS

Imports Fenix_Datos_GT.mTiposGeneral

Imports Fenix_Datos_GT.mTIPOS_PDF

Imports Fenix_Datos_GT.TABLA_CUENTAS_TESORERIA_ITEM
Imports Fenix_Datos_GT.TABLA_CUENTAS_TESORERIA


Imports Fenix_Datos_GT.DIARIO_TESORERIA
Imports Fenix_Datos_GT.DIARIO_TESORERIA_ITEM

Imports Fenix_Datos_GT.DIARIO_TESORERIA_IMPUTACIONES
Imports Fenix_Datos_GT.DIARIO_TESORERIA_IMPUTACIONES_ITEM

Imports ZenlaNix


Public Class frmListados_movimientos_tesoreria_mayor2
    ''' <summary>
    ''' Shared result of Proceso, which replaces it on each run. The screen form receives it and the
    ''' printed reports read it as their data source, so Proceso must run before either of them.
    ''' </summary>
    Private dsListados_movimientos_tesoreria_mayores2 As New DataSetListados_movimientos_tesoreria_mayores2

    Private SQL As String = "SELECT " & _
    "DIARIO_TESORERIA.FECHA, " & _
    "DIARIO_TESORERIA.NUMERO_COMPROBANTE AS [NUMERO COMPROBANTE], " & _
    "DIARIO_TESORERIA.NOMBRE, " & _
    "DIARIO_TESORERIA_IMPUTACIONES.IMPORTE_DEBE, " & _
    "DIARIO_TESORERIA_IMPUTACIONES.IMPORTE_HABER, " & _
    "DIARIO_TESORERIA.DESCRIPCION, " & _
    "DIARIO_TESORERIA_IMPUTACIONES.DETALLE " & _
    "FROM DIARIO_TESORERIA_IMPUTACIONES INNER JOIN DIARIO_TESORERIA ON DIARIO_TESORERIA.REGISTRO_CUIT = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO_CUIT " & _
    "AND DIARIO_TESORERIA.NUMERO_LOCAL = DIARIO_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND DIARIO_TESORERIA.REGISTRO = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO"

    ''' <summary>
    ''' Starts as CONST_FILTRO_NULO and is later replaced by the filter dialog's WHERE text. Every
    ''' query that uses it adds it after a literal "AND", so it must always hold a complete SQL
    ''' boolean expression.
    ''' </summary>
    Private SQL_WHERE As String = CONST_FILTRO_NULO

    ''' <summary>
    ''' Column layout for the Excel sheets, one row per sheet column in order. CAMPO names the
    ''' result column to read, LEYENDA is the header text, ALINEADO "DERECHA" right-aligns the
    ''' column, TOTALIZA adds a SUM row below the data, and a non-empty FORMATO becomes the Excel
    ''' number format.
    ''' </summary>
    Private dtEncabezadoXLSX As DataTable


    Public Sub New()

        ' Llamada necesaria para el diseñador.
        Me.InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        dtEncabezadoXLSX = New DataTable
        ' Columns are declared in upper case while the rows below use lower-case keys. This works
        ' because DataRow lookup by column name falls back to a case-insensitive match.
        dtEncabezadoXLSX.Columns.Add("CAMPO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", GetType(String))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", GetType(Boolean))
        dtEncabezadoXLSX.Columns.Add("FORMATO", GetType(String))

        Dim r As DataRow
        ' FECHA leaves FORMATO unset, so it stays DBNull. ToString then yields an empty string and
        ' the export skips number formatting for this column.
        r = dtEncabezadoXLSX.NewRow
        r("campo") = "FECHA"
        r("leyenda") = "FECHA"
        r("alineado") = "IZQUIERDA"
        r("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(r)

        r = dtEncabezadoXLSX.NewRow
        r("campo") = "DESCRIPCION_TIPO_MOVIMIENTO"
        r("leyenda") = "TIPO DE MOVIMIENTO"
        r("alineado") = "IZQUIERDA"
        r("totaliza") = False
        r("formato") = ""
        dtEncabezadoXLSX.Rows.Add(r)

        r = dtEncabezadoXLSX.NewRow
        r("campo") = "COMPROBANTE_TIPO"
        r("leyenda") = "TIPO DE COMPROBANTE"
        r("alineado") = "IZQUIERDA"
        r("totaliza") = False
        r("formato") = ""
        dtEncabezadoXLSX.Rows.Add(r)

        r = dtEncabezadoXLSX.NewRow
        r("campo") = "COMPROBANTE_LETRA"
        r("leyenda") = "LETRA"
        r("alineado") = "IZQUIERDA"
        r("totaliza") = False
        r("formato") = ""
        dtEncabezadoXLSX.Rows.Add(r)

        r = dtEncabezadoXLSX.NewRow
        r("campo") = "COMPROBANTE_NUMERO1"
        r("leyenda") = "PUNTO VENTA"
        r("alineado") = "IZQUIERDA"
        r("totaliza") = False
        ' Pads the point of sale with zeros to five digits, so 3 is written as 00003. NUMERO below
        ' pads the same way to eight digits.
        r("formato") = "00000"
        dtEncabezadoXLSX.Rows.Add(r)

        r = dtEncabezadoXLSX.NewRow
        r("campo") = "COMPROBANTE_NUMERO2"
        r("leyenda") = "NUMERO"
        r("alineado") = "IZQUIERDA"
        r("totaliza") = False
        r("formato") = "00000000"
        dtEncabezadoXLSX.Rows.Add(r)

        r = dtEncabezadoXLSX.NewRow
        r("campo") = "NOMBRE"
        r("leyenda") = "NOMBRE"
        r("alineado") = "IZQUIERDA"
        r("totaliza") = False
        r("formato") = ""
        dtEncabezadoXLSX.Rows.Add(r)

        r = dtEncabezadoXLSX.NewRow
        r("campo") = "IMPORTE_DEBE"
        r("leyenda") = "DEBE"
        r("totaliza") = True
        r("alineado") = "DERECHA"
        r("totaliza") = True
        ' Three-section format: positives with thousands separators and two decimals, negatives
        ' with a minus sign, and zero shown as a blank space. For example, 1234.5 appears as
        ' 1,234.50.
        r("formato") = "###,###,##0.00;-###,###,##0.00; "
        dtEncabezadoXLSX.Rows.Add(r)

        r = dtEncabezadoXLSX.NewRow
        r("campo") = "IMPORTE_HABER"
        r("leyenda") = "HABER"
        r("totaliza") = True
        r("alineado") = "DERECHA"
        r("totaliza") = True
        r("formato") = "###,###,##0.00;-###,###,##0.00; "
        dtEncabezadoXLSX.Rows.Add(r)

        r = dtEncabezadoXLSX.NewRow
        ' SALDO_ACUMULADO is not read from the database. The export adds this column to its result
        ' table and fills it row by row, and it is not totaled.
        r("campo") = "SALDO_ACUMULADO"
        r("leyenda") = "SALDO ACUMULADO"
        r("totaliza") = False
        r("alineado") = "DERECHA"
        r("totaliza") = False
        r("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(r)

        r = dtEncabezadoXLSX.NewRow
        r("campo") = "DESCRIPCION"
        r("leyenda") = "DESCRIPCION DEL COMPROBANTE"
        r("alineado") = "IZQUIERDA"
        r("totaliza") = False
        r("formato") = ""
        dtEncabezadoXLSX.Rows.Add(r)

        r = dtEncabezadoXLSX.NewRow
        r("campo") = "DETALLE"
        r("leyenda") = "DETALLE"
        r("alineado") = "IZQUIERDA"
        r("totaliza") = False
        r("formato") = ""
        dtEncabezadoXLSX.Rows.Add(r)
    End Sub

    ''' <summary>
    ''' In MDI mode the window is pinned to the top-left corner and maximized only when configured.
    ''' Otherwise it gets the standard size and sits 110 pixels below the main menu, aligned to its
    ''' left edge.
    ''' </summary>
    Private Sub frmListadosMovimientosTesoreriaCuentasMayorizadas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0

            If oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA

            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

    ''' <summary>
    ''' The toolbar's exit button calls this handler, so closing logic lives in one place.
    ''' </summary>
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Call cmdSalir_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Refills the account checklist and returns silently if either date does not parse. The query
    ''' groups by account code and description, so each account that has imputations for the current
    ''' company in the range, and matches SQL_WHERE, appears once in code order. Proceso and the
    ''' Excel export read SubItems(1) as the code and SubItems(2) as the description.
    ''' </summary>
    Private Sub CargaLV()

        Dim fec_desde As DateTime
        Dim fec_hasta As DateTime

        If DateTime.TryParse(txtFecha_desde.Text, fec_desde) = False Then Exit Sub
        If DateTime.TryParse(txtFecha_hasta.Text, fec_hasta) = False Then Exit Sub

        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER())

            Dim SQL As String = "SELECT DIARIO_TESORERIA_IMPUTACIONES.CODIGO AS CODIGO, TABLA_CUENTAS_TESORERIA.DESCRIPCION AS DESCRIPCION " &
                                 "FROM DIARIO_TESORERIA_IMPUTACIONES " &
                                 "INNER JOIN DIARIO_TESORERIA ON DIARIO_TESORERIA.REGISTRO_CUIT = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND DIARIO_TESORERIA.NUMERO_LOCAL = DIARIO_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND DIARIO_TESORERIA.REGISTRO = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO " &
                                 "INNER JOIN TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND TABLA_CUENTAS_TESORERIA.CODIGO = DIARIO_TESORERIA_IMPUTACIONES.CODIGO" &
                                 " WHERE DIARIO_TESORERIA.REGISTRO_CUIT = " & REGISTRO_CUIT & " " &
                                 "AND CONVERT(DATE, DIARIO_TESORERIA.FECHA) >= '" & DateTime.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "' " &
                                 "AND CONVERT(DATE, DIARIO_TESORERIA.FECHA) <= '" & DateTime.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") & "' " &
                                 "AND " & SQL_WHERE &
                                 " GROUP BY DIARIO_TESORERIA_IMPUTACIONES.CODIGO, TABLA_CUENTAS_TESORERIA.DESCRIPCION ORDER BY DIARIO_TESORERIA_IMPUTACIONES.CODIGO"

            Using da As New SqlDataAdapter(SQL, cn)

                Dim dt As New DataTable

                da.Fill(dt)

                lv.Items.Clear()

                For Each r As DataRow In dt.Rows

                    ' The item text stays empty and only holds the checkbox. This places the code
                    ' at subitem index 1 and the description at index 2.
                    Dim lvi As ListViewItem = lv.Items.Add("")

                    lvi.SubItems.Add(r("CODIGO").ToString)
                    lvi.SubItems.Add(r("DESCRIPCION").ToString)

                    ' Every reloaded account starts checked, so any earlier selection is lost when
                    ' the dates or the filter change.
                    lvi.Checked = True

                Next

            End Using
        End Using

    End Sub

    ''' <summary>
    ''' On-screen output: validates both dates and the selection, rebuilds the dataset through
    ''' Proceso, then passes it to the display form, which is shown modally.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton.Click


        Dim fec_desde As DateTime
        Dim fec_hasta As DateTime

        If DateTime.TryParse(txtFecha_desde.Text, fec_desde) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If DateTime.TryParse(txtFecha_hasta.Text, fec_hasta) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' With no checked account, Proceso would produce only the TOTAL row and no detail, so the
        ' action stops here.
        If lv.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione una o más cuentas.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Call Proceso()

        With frmListados_movimientos_tesoreria_mayor2_pantalla

            .PARAMETRO_dsListados_movimientos_tesoreria_mayores = dsListados_movimientos_tesoreria_mayores2
            .ShowDialog()
            ' Disposing the default form instance makes the next access create a fresh form, not
            ' reuse the closed one.
            .Dispose()

        End With

    End Sub

    Private Sub SeleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles SeleccionarTodoToolStripButton.Click
        For Each lvi As ListViewItem In lv.Items
            lvi.Checked = True
        Next
    End Sub

    Private Sub DeseleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        For Each lvi As ListViewItem In lv.Items
            lvi.Checked = False
        Next
    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        ' Both date boxes pass their keystrokes to the shared KeyPressed routine in date mode.
        Call KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    ''' <summary>
    ''' Excel export: writes one worksheet per checked account, in list order, with the company
    ''' header, the column headers, the detail rows with a running balance, and SUM totals. It then
    ''' saves to the chosen path and opens the file. This path does not use Proceso or the dataset.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(sender As Object, e As EventArgs) Handles ExcelToolStripButton.Click

        Dim fec_desde As DateTime
        Dim fec_hasta As DateTime

        If DateTime.TryParse(txtFecha_desde.Text, fec_desde) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If DateTime.TryParse(txtFecha_hasta.Text, fec_hasta) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If lv.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione el contenido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim bAux As Boolean = True
        Dim wAux As String = ""

        ' Proposed file name in the save dialog; after the dialog it is replaced by the full
        ' chosen path.
        wAux = "MAYOR DE TESORERIA"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = wAux

        SaveDlg.InitialDirectory = Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments)

        ' Any result other than Cancel goes ahead with the export.
        If SaveDlg.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
            wAux = SaveDlg.FileName

            Cursor = Cursors.WaitCursor

            ' A separate Excel instance is started for this export. The Finally block below quits
            ' it whether building the sheets succeeds or fails.
            Dim oExcel As New Excel.Application
            Dim oBook As Excel.Workbook
            Dim oSheet As Excel.Worksheet

            Try
            oBook = oExcel.Workbooks.Add

            ' With alerts off, SaveAs overwrites an existing file without prompting.
            oExcel.DisplayAlerts = False

            StatusStrip1.Refresh()

            ' n is zero-based while Excel sheet indexes start at 1. The workbook's existing sheets
            ' are reused first, then each new sheet is added after sheet n, the one just filled,
            ' so sheet order follows the checked list.
            For n = 0 To lv.CheckedItems.Count - 1
                Dim lvi As ListViewItem = lv.CheckedItems(n)

                If oBook.Worksheets.Count >= n + 1 Then
                    oSheet = DirectCast(oBook.Worksheets(n + 1), Microsoft.Office.Interop.Excel.Worksheet)
                Else
                    oSheet = DirectCast(oBook.Worksheets.Add(After:=oBook.Worksheets(n)), Microsoft.Office.Interop.Excel.Worksheet)
                End If



                ' Sheets are named 1, 2, 3 and so on; the account description goes in cell A6, not
                ' in the sheet name.
                oSheet.Name = (n + 1).ToString

                ' Fixed header block: company name, address line and CUIT on rows 1 to 3, the
                ' title on row 5, the account on row 6 and the period on row 8.
                oSheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
                oSheet.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " -  " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
                ' The leading apostrophe makes Excel store the CUIT as text rather than convert it
                ' to a number.
                oSheet.Cells(3, 1) = "'CUIT " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

                oSheet.Cells(5, 1) = "MAYOR DE TESORERIA"

                oSheet.Range(oSheet.Cells(5, 1), oSheet.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                oSheet.Cells(6, 1) = lvi.SubItems(2).Text

                oSheet.Range(oSheet.Cells(6, 1), oSheet.Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                oSheet.Cells(8, 1) = "PERIODO: DESDE " & txtFecha_desde.Text & " - HASTA " & txtFecha_hasta.Text


                ' Row 9 holds the column headers, so data starts on row 10 and the total row falls
                ' at r + rows + 1.
                Dim r As Integer = 9

                Dim dt As New DataTable


                ' Opening debit: all non-annulled debits for this account dated before the "desde"
                ' date. SUM over no rows returns NULL, which is turned into 0 below.
                Dim SQL_acum As String = "SELECT SUM(IMPORTE_DEBE) AS IMPORTE_DEBE_INICIAL FROM DIARIO_TESORERIA_IMPUTACIONES " & _
                    "INNER JOIN DIARIO_TESORERIA ON DIARIO_TESORERIA.REGISTRO_CUIT = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND DIARIO_TESORERIA.NUMERO_LOCAL = DIARIO_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND DIARIO_TESORERIA.REGISTRO = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO " & _
                    "WHERE DIARIO_TESORERIA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND DIARIO_TESORERIA.ANULADO = 0 " & _
                    "AND DIARIO_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = " & lvi.SubItems(1).Text & " " & _
                    "AND CONVERT(DATE, DIARIO_TESORERIA.FECHA) < '" & fec_desde.ToString("yyyyMMdd") & "'"

                Dim dec_debe As Decimal
                Using da As New SqlDataAdapter(SQL_acum, CADENA_CONEXION_SQLSERVER())
                    Dim dt_aux As New DataTable
                    da.Fill(dt_aux)
                    If dt_aux.Rows(0).Item(0) IsNot DBNull.Value Then
                        dec_debe = dt_aux.Rows(0).Item(0)
                    Else
                        dec_debe = 0
                    End If

                End Using

                ' Opening credit, built the same way as the opening debit but summing
                ' IMPORTE_HABER.
                SQL_acum = "SELECT SUM(IMPORTE_HABER) AS IMPORTE_HABER_INICIAL FROM DIARIO_TESORERIA_IMPUTACIONES " & _
                    "INNER JOIN DIARIO_TESORERIA ON DIARIO_TESORERIA.REGISTRO_CUIT = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND DIARIO_TESORERIA.NUMERO_LOCAL = DIARIO_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND DIARIO_TESORERIA.REGISTRO = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO " & _
                    "WHERE DIARIO_TESORERIA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND DIARIO_TESORERIA.ANULADO = 0 " & _
                    "AND DIARIO_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = " & lvi.SubItems(1).Text & " " & _
                    "AND CONVERT(DATE, DIARIO_TESORERIA.FECHA) < '" & fec_desde.ToString("yyyyMMdd") & "'"

                Dim dec_haber As Decimal
                Using dtAUX As New SqlDataAdapter(SQL_acum, CADENA_CONEXION_SQLSERVER())
                    Dim dt_aux2 As New DataTable
                    dtAUX.Fill(dt_aux2)
                    If dt_aux2.Rows(0).Item(0) IsNot DBNull.Value Then
                        dec_haber = dt_aux2.Rows(0).Item(0)
                    Else
                        dec_haber = 0
                    End If
                End Using

                Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER())

                    cn.Open()

                    ' Period detail for the account, ordered by date and then entry register, so
                    ' the running balance follows posting order.
                    Dim SQL As String = "SELECT DIARIO_TESORERIA_IMPUTACIONES.*, DIARIO_TESORERIA.DESCRIPCION, DIARIO_TESORERIA.FECHA, DIARIO_TESORERIA.COMPROBANTE_TIPO, DIARIO_TESORERIA.COMPROBANTE_LETRA, DIARIO_TESORERIA.COMPROBANTE_NUMERO1, DIARIO_TESORERIA.COMPROBANTE_NUMERO2, DIARIO_TESORERIA.NOMBRE, DIARIO_TESORERIA.DESCRIPCION AS DESCRIPCION_ASIENTO " & _
                                        "FROM DIARIO_TESORERIA_IMPUTACIONES INNER JOIN DIARIO_TESORERIA ON DIARIO_TESORERIA.REGISTRO_CUIT = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO_CUIT " & _
                                        "AND DIARIO_TESORERIA.NUMERO_LOCAL = DIARIO_TESORERIA_IMPUTACIONES.NUMERO_LOCAL " & _
                                        "AND DIARIO_TESORERIA.REGISTRO = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO " & _
                                        "INNER JOIN TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO_CUIT " & _
                                        "AND TABLA_CUENTAS_TESORERIA.CODIGO = DIARIO_TESORERIA_IMPUTACIONES.CODIGO " & _
                                        "WHERE DIARIO_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND DIARIO_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = " & lvi.SubItems(1).Text & _
                                        " AND CONVERT(DATE, DIARIO_TESORERIA.FECHA) >= '" & DateTime.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "'" & _
                                        " AND CONVERT(DATE, DIARIO_TESORERIA.FECHA) <= '" & DateTime.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") & "' AND ANULADO = 0 AND " & SQL_WHERE & _
                                        " ORDER BY FECHA, DIARIO_TESORERIA.REGISTRO"


                    Using da As New SqlDataAdapter(SQL, cn)

                        da.Fill(dt)

                        'CALCULO DE SALDO INICIAL
                        dt.Columns.Add("SALDO_ACUMULADO", GetType(Decimal))

                        ' Running totals within the period, started at zero for each sheet because
                        ' they are declared inside the per-account loop.
                        Dim dec_debe_ant As Decimal = 0
                        Dim dec_haber_ant As Decimal = 0

                        For i As Integer = 0 To dt.Rows.Count - 1

                            Dim r_aux As DataRow
                            r_aux = dt.Rows(i)


                            dec_debe_ant += CDec(r_aux("IMPORTE_DEBE"))
                            dec_haber_ant += CDec(r_aux("IMPORTE_HABER"))

                            ' Balance = (opening debit − opening credit) + period debits − period
                            ' credits so far. For example, with an opening of 1000 and 400 the
                            ' start is 600; a row with debit 200 gives 800, and a following row
                            ' with credit 50 gives 750.
                            r_aux("SALDO_ACUMULADO") = (dec_debe - dec_haber) + dec_debe_ant - dec_haber_ant
                        Next

                    End Using
                End Using

                ' Header texts go across row r in layout order, so column x + 1 always matches
                ' layout row x.
                For nx = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    oSheet.Cells(r, nx + 1) = dtEncabezadoXLSX.Rows(nx).Item("leyenda")
                Next

                ' The header row gets top and bottom borders across exactly as many columns as the
                ' layout has.
                With oSheet.Range(oSheet.Cells(r, 1), oSheet.Cells(r, dtEncabezadoXLSX.Rows.Count))
                    .VerticalAlignment = Excel.XlVAlign.xlVAlignTop

                    With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                    With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                End With

                ' Each cell is read by the layout's CAMPO name, so every CAMPO must be a column of
                ' dt, either from the query or SALDO_ACUMULADO; otherwise the lookup throws.
                For y = 0 To dt.Rows.Count - 1
                    For x = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        oSheet.Cells(r + 1 + y, x + 1) = dt.Rows(y).Item(dtEncabezadoXLSX.Rows(x).Item("campo").ToString)

                    Next
                Next

                ' Total row formula in R1C1 relative form. With 5 data rows the cell at r + 6 gets
                ' =SUM(R[-5]C:R[-1]C), which covers rows r + 1 to r + 5 of the same column.
                For x = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If dtEncabezadoXLSX.Rows(x).Item("totaliza") Then
                        With oSheet.Range(oSheet.Cells(r + dt.Rows.Count + 1, x + 1), oSheet.Cells(r + dt.Rows.Count + 1, x + 1))
                            .FormulaR1C1 = "=SUM(R[-" & dt.Rows.Count & "]C:R[-1]C)"
                            .NumberFormat = dtEncabezadoXLSX.Rows(x).Item("formato").ToString
                        End With
                    End If
                Next
                ' Data cells are formatted only where FORMATO is not empty; the total cells were
                ' formatted in the previous loop.
                For x = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If Not dtEncabezadoXLSX.Rows(x).Item("formato").ToString = "" Then
                        With oSheet.Range(oSheet.Cells(r + 1, x + 1), oSheet.Cells(r + dt.Rows.Count, x + 1))
                            .NumberFormat = dtEncabezadoXLSX.Rows(x).Item("formato").ToString
                        End With
                    End If
                Next
                ' Right alignment runs from the header row to the last data row, so headers line
                ' up with their amounts.
                For x = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If dtEncabezadoXLSX.Rows(x).Item("alineado").ToString = "DERECHA" Then
                        With oSheet.Range(oSheet.Cells(r, x + 1), oSheet.Cells(r + dt.Rows.Count, x + 1))
                            .HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        End With
                    End If
                Next
                ' Bottom border under the last data row; when there are no rows this falls on the
                ' header row itself.
                With oSheet.Range(oSheet.Cells(r + dt.Rows.Count, 1), oSheet.Cells(r + dt.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With

                ' Autofit covers the block from the header down to the total row, across the
                ' sheet's columns.
                oSheet.Range(oSheet.Cells(r, 1), oSheet.Cells(r + dt.Rows.Count + 1, oSheet.Columns.Count)).Columns.AutoFit()

            Next

            Cursor = Cursors.Default

            ' A failed SaveAs, for example when the file is open elsewhere, is shown to the user
            ' and clears bAux so the file is not opened afterwards.
            Try
                oBook.SaveAs(wAux)

                bAux = True
            Catch ex As Exception
                bAux = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' The workbook is closed before Excel quits in the Finally block.
            oBook.Close()

            Finally
            ' The outer Try has no Catch, so an error while building the sheets still propagates
            ' after the cursor is reset and Excel is quit.
            Cursor = Cursors.Default
            oExcel.Quit()
            oExcel = Nothing
            End Try

            ' Opens the saved workbook with the program associated with the file type.
            If bAux Then Process.Start(wAux)

        End If

    End Sub

    ''' <summary>
    ''' Printed output: validates the inputs, rebuilds the dataset through Proceso, then feeds two
    ''' reports. One is detailed and uses the summary table and the detail rows; the other is a
    ''' summary and uses only the summary table. Both are shown together in one viewer form.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click

        Dim fec_desde As DateTime
        Dim fec_hasta As DateTime

        If DateTime.TryParse(txtFecha_desde.Text, fec_desde) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If DateTime.TryParse(txtFecha_hasta.Text, fec_hasta) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If lv.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione el contenido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        Call Proceso()


        Dim saldo_inicial_global As Decimal = 0

        Dim orpt As New crListados_movimientos_tesoreria_mayores_detallado2


        ' The first data source gets the server and login settings. Its tables are then bound to
        ' the in-memory tables from Proceso, so the report reads those rows.
        orpt.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        orpt.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        orpt.Database.Tables("CUENTAS_RESUMIDO").SetDataSource(DirectCast(dsListados_movimientos_tesoreria_mayores2.CUENTAS_RESUMIDO, DataTable))
        orpt.Database.Tables("REGISTROS_DIARIO_TESORERIA_IMPUTACIONES").SetDataSource(DirectCast(dsListados_movimientos_tesoreria_mayores2.REGISTROS_DIARIO_TESORERIA_IMPUTACIONES, DataTable))

        ' Checks the report's database definition against the tables just bound, before the
        ' parameters are set.
        orpt.VerifyDatabase()
        orpt.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        orpt.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        orpt.SetParameterValue("FECHA_DESDE", CDate(txtFecha_desde.Text))
        orpt.SetParameterValue("FECHA_HASTA", CDate(txtFecha_hasta.Text))
        orpt.SetParameterValue("SALDO_INICIAL_TOTAL", saldo_inicial_global)
        ' The title comes from the filter title label, which is empty when no filter title was
        ' given.
        orpt.SetParameterValue("TITULO", TituloToolStripStatusLabel.Text)
        orpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Dim orpt2 As New crListados_movimientos_tesoreria_mayores_resumido2

        orpt2.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        orpt2.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        ' The summary report binds only CUENTAS_RESUMIDO, which includes the TOTAL row added by
        ' Proceso.
        orpt2.Database.Tables("CUENTAS_RESUMIDO").SetDataSource(DirectCast(dsListados_movimientos_tesoreria_mayores2.CUENTAS_RESUMIDO, DataTable))

        orpt2.VerifyDatabase()
        orpt2.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        orpt2.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        orpt2.SetParameterValue("FECHA_DESDE", CDate(txtFecha_desde.Text))
        orpt2.SetParameterValue("FECHA_HASTA", CDate(txtFecha_hasta.Text))
        orpt2.SetParameterValue("TITULO", TituloToolStripStatusLabel.Text)
        orpt2.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        frmReportesViewerConResumen.crv1.ReportSource = orpt
        frmReportesViewerConResumen.crv2.ReportSource = orpt2

        ' The viewer copies this form's caption.
        frmReportesViewerConResumen.Text = Text

        frmReportesViewerConResumen.ShowDialog()
        ' Disposing after the modal close makes the next print create a new viewer, with no
        ' leftover report sources.
        frmReportesViewerConResumen.Dispose()

        Cursor = Cursors.Default

    End Sub

    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp
        ' The picked date is written as dd/MM/yyyy. The LostFocus handler is then called directly
        ' so the account list reloads, since closing the picker does not move focus out of the
        ' text box.
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
        Call txtFecha_desde_LostFocus(sender, e)
    End Sub

    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
        Call txtFecha_hasta_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Reloads the account list only when both dates parse, so a half-typed range leaves the
    ''' current list unchanged.
    ''' </summary>
    Private Sub txtFecha_desde_LostFocus(sender As Object, e As EventArgs) Handles txtFecha_desde.LostFocus
        Dim fec_desde As DateTime
        Dim fec_hasta As DateTime

        If DateTime.TryParse(txtFecha_desde.Text, fec_desde) = False Then Exit Sub
        If DateTime.TryParse(txtFecha_hasta.Text, fec_hasta) = False Then Exit Sub

        CargaLV()

    End Sub

    Private Sub txtFecha_hasta_LostFocus(sender As Object, e As EventArgs) Handles txtFecha_hasta.LostFocus
        Dim fec_desde As DateTime
        Dim fec_hasta As DateTime

        If DateTime.TryParse(txtFecha_desde.Text, fec_desde) = False Then Exit Sub
        If DateTime.TryParse(txtFecha_hasta.Text, fec_hasta) = False Then Exit Sub

        CargaLV()
    End Sub


    ''' <summary>
    ''' Filter dialog flow. On accept with a real filter, it asks for a title for the status bar;
    ''' with the null filter, it resets the button font and clears the title. In both cases it
    ''' copies any non-blank dates, stores the WHERE text and reloads the list. The dialog is
    ''' disposed whether or not it was cancelled.
    ''' </summary>
    Private Sub FiltrosToolStripDropDownButton_Click(sender As Object, e As EventArgs) Handles FiltrosToolStripDropDownButton.Click

        With frmBuscar_asientos_tesoreria1
            .ShowDialog()
            If Not .cancelado Then

                If Not .WHERE = CONST_FILTRO_NULO Then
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
                    FiltrosToolStripDropDownButton.Font = New System.Drawing.Font(FiltrosToolStripDropDownButton.Font, FontStyle.Regular)
                    TituloToolStripStatusLabel.Text = ""
                End If

                ' "  /  /" is the text of an empty date mask, so only dates actually entered in
                ' the dialog replace this form's dates.
                If Not .txtFecha_desde.Text = "  /  /" Then txtFecha_desde.Text = .txtFecha_desde.Text
                If Not .txtFecha_hasta.Text = "  /  /" Then txtFecha_hasta.Text = .txtFecha_hasta.Text

                ' Stored before CargaLV runs, so the reloaded list already reflects the new
                ' filter.
                SQL_WHERE = .WHERE

                Call CargaLV()

            End If
            .Dispose()
        End With

    End Sub


    ''' <summary>
    ''' Rebuilds the report dataset in three passes. First, one summary row per checked account with
    ''' opening balance, period debits and credits, and closing balance. Next, a TOTAL row summing
    ''' them. Last, the period detail rows of each account with a running balance.
    ''' </summary>
    Private Sub Proceso()

        ' A new instance discards rows from any earlier run, because the detail table is filled by
        ' appending.
        dsListados_movimientos_tesoreria_mayores2 = New DataSetListados_movimientos_tesoreria_mayores2

        For Each lvi As ListViewItem In lv.CheckedItems

            Dim row As DataSetListados_movimientos_tesoreria_mayores2.TABLA_CUENTASRow

            row = dsListados_movimientos_tesoreria_mayores2.TABLA_CUENTAS.NewTABLA_CUENTASRow
            ' The code text must parse as a 16-bit integer, in the range −32768 to 32767, or Parse
            ' throws.
            row.CODIGO = Int16.Parse(lvi.SubItems(1).Text)
            row.DESCRIPCION = lvi.SubItems(2).Text

            dsListados_movimientos_tesoreria_mayores2.TABLA_CUENTAS.AddTABLA_CUENTASRow(row)

        Next

        For Each row As DataSetListados_movimientos_tesoreria_mayores2.TABLA_CUENTASRow In dsListados_movimientos_tesoreria_mayores2.TABLA_CUENTAS
            ' The opening balance is the net of all entries before the "desde" date, taken as
            ' debits minus credits. SQL_WHERE is not applied here, so the filter only restricts
            ' the period movements.
            Dim SQL_SALDO_INICIAL As String = "SELECT SUM(IMPORTE_DEBE - IMPORTE_HABER) " & _
                        "FROM DIARIO_TESORERIA_IMPUTACIONES " & _
                        "INNER JOIN DIARIO_TESORERIA ON DIARIO_TESORERIA.REGISTRO_CUIT = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO_CUIT " & _
                        "AND DIARIO_TESORERIA.NUMERO_LOCAL = DIARIO_TESORERIA_IMPUTACIONES.NUMERO_LOCAL " & _
                        "AND DIARIO_TESORERIA.REGISTRO = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO " & _
                        "WHERE DIARIO_TESORERIA.REGISTRO_CUIT = " & REGISTRO_CUIT & " " & _
                        "AND DIARIO_TESORERIA_IMPUTACIONES.CODIGO = " & row.CODIGO & " " & _
                        "AND CONVERT(DATE, DIARIO_TESORERIA.FECHA) < '" & DateTime.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "'"

            ' An aggregate query without GROUP BY always returns exactly one row. Rows(0) below
            ' therefore exists even when nothing matches, and the sums then come back as NULL.
            Dim SQL As String = "SELECT " & _
                        "(" & SQL_SALDO_INICIAL & ") AS SUM_SALDO_INICIAL, " & _
                        "SUM(IMPORTE_DEBE) AS SUM_DEBE, " & _
                        "SUM(IMPORTE_HABER) AS SUM_HABER " & _
                        "FROM DIARIO_TESORERIA_IMPUTACIONES " & _
                        "INNER JOIN DIARIO_TESORERIA ON DIARIO_TESORERIA.REGISTRO_CUIT = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO_CUIT " & _
                        "AND DIARIO_TESORERIA.NUMERO_LOCAL = DIARIO_TESORERIA_IMPUTACIONES.NUMERO_LOCAL " & _
                        "AND DIARIO_TESORERIA.REGISTRO = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO " & _
                        "INNER JOIN TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO_CUIT " & _
                        "AND TABLA_CUENTAS_TESORERIA.CODIGO = DIARIO_TESORERIA_IMPUTACIONES.CODIGO " & _
                        "WHERE DIARIO_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = " & REGISTRO_CUIT & " " & _
                        "AND CONVERT(DATE, DIARIO_TESORERIA.FECHA) >= '" & DateTime.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "' " & _
                        "AND CONVERT(DATE, DIARIO_TESORERIA.FECHA) <= '" & DateTime.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") & "' " & _
                        "AND DIARIO_TESORERIA_IMPUTACIONES.CODIGO = " & row.CODIGO & " " & _
                        "AND " & SQL_WHERE

            Using da As New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER)

                Dim dt As New DataTable
                da.Fill(dt)

                Dim r As DataRow = dt.Rows(0)

                Dim sum_debe As Decimal
                Dim sum_haber As Decimal
                Dim ImporteSaldoInicial As Decimal

                ' NULL sums, meaning no movements, are treated as zero for the debit, the credit
                ' and the opening balance.
                If r.Item("SUM_DEBE") IsNot DBNull.Value Then
                    sum_debe = CDec(r.Item("SUM_DEBE"))
                Else
                    sum_debe = 0
                End If

                If r.Item("SUM_HABER") IsNot DBNull.Value Then
                    sum_haber = CDec(r.Item("SUM_HABER"))
                Else
                    sum_haber = 0
                End If

                If r.Item("SUM_SALDO_INICIAL") IsNot DBNull.Value Then
                    ImporteSaldoInicial = CDec(r.Item("SUM_SALDO_INICIAL"))
                Else
                    ImporteSaldoInicial = 0
                End If

                Dim row_cr As DataSetListados_movimientos_tesoreria_mayores2.CUENTAS_RESUMIDORow
                row_cr = dsListados_movimientos_tesoreria_mayores2.CUENTAS_RESUMIDO.NewCUENTAS_RESUMIDORow

                row_cr.CODIGO = CShort(row("CODIGO"))
                row_cr.DESCRIPCION = row("DESCRIPCION").ToString

                row_cr.IMPORTE_DEBE = sum_debe
                row_cr.IMPORTE_HABER = sum_haber
                row_cr.IMPORTE_SALDO_INICIAL = ImporteSaldoInicial
                ' Closing balance = opening + debits − credits. For example, 500 + 300 − 100 =
                ' 700.
                row_cr.IMPORTE_SALDO = ImporteSaldoInicial + sum_debe - sum_haber

                dsListados_movimientos_tesoreria_mayores2.CUENTAS_RESUMIDO.AddCUENTAS_RESUMIDORow(row_cr)

            End Using

        Next

        ' The TOTAL row keeps CODIGO null. The detail pass below uses that null to skip it.
        Dim r_CR As DataSetListados_movimientos_tesoreria_mayores2.CUENTAS_RESUMIDORow
        r_CR = dsListados_movimientos_tesoreria_mayores2.CUENTAS_RESUMIDO.NewCUENTAS_RESUMIDORow
        r_CR.DESCRIPCION = "TOTAL"
        r_CR.IMPORTE_DEBE = 0
        r_CR.IMPORTE_HABER = 0
        r_CR.IMPORTE_SALDO = 0
        r_CR.IMPORTE_SALDO_INICIAL = 0

        ' The sum runs before the TOTAL row is added, so the total does not count itself.
        For Each row_cr As DataSetListados_movimientos_tesoreria_mayores2.CUENTAS_RESUMIDORow In dsListados_movimientos_tesoreria_mayores2.CUENTAS_RESUMIDO

            r_CR.IMPORTE_SALDO_INICIAL += row_cr.IMPORTE_SALDO_INICIAL
            r_CR.IMPORTE_DEBE += row_cr.IMPORTE_DEBE
            r_CR.IMPORTE_HABER += row_cr.IMPORTE_HABER
            r_CR.IMPORTE_SALDO += row_cr.IMPORTE_SALDO

        Next

        dsListados_movimientos_tesoreria_mayores2.CUENTAS_RESUMIDO.AddCUENTAS_RESUMIDORow(r_CR)

        ' The loop goes over the summary rows including TOTAL; only rows with a code get detail
        ' rows.
        For Each row_cr As DataSetListados_movimientos_tesoreria_mayores2.CUENTAS_RESUMIDORow In dsListados_movimientos_tesoreria_mayores2.CUENTAS_RESUMIDO
            If Not row_cr.IsCODIGONull Then

                Dim importe_saldo_inicial As Decimal = 0

                importe_saldo_inicial = row_cr.IMPORTE_SALDO_INICIAL

                Dim SQL As String = "SELECT DIARIO_TESORERIA_IMPUTACIONES.*, DIARIO_TESORERIA.DESCRIPCION, DIARIO_TESORERIA.FECHA, DIARIO_TESORERIA.COMPROBANTE_TIPO, DIARIO_TESORERIA.COMPROBANTE_LETRA, DIARIO_TESORERIA.COMPROBANTE_NUMERO1, DIARIO_TESORERIA.COMPROBANTE_NUMERO2, DIARIO_TESORERIA.NOMBRE, DIARIO_TESORERIA.DESCRIPCION AS DESCRIPCION_ASIENTO " & _
                                                "FROM DIARIO_TESORERIA_IMPUTACIONES INNER JOIN DIARIO_TESORERIA ON DIARIO_TESORERIA.REGISTRO_CUIT = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO_CUIT " & _
                                                "AND DIARIO_TESORERIA.NUMERO_LOCAL = DIARIO_TESORERIA_IMPUTACIONES.NUMERO_LOCAL " & _
                                                "AND DIARIO_TESORERIA.REGISTRO = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO " & _
                                                "INNER JOIN TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = DIARIO_TESORERIA_IMPUTACIONES.REGISTRO_CUIT " & _
                                                "AND TABLA_CUENTAS_TESORERIA.CODIGO = DIARIO_TESORERIA_IMPUTACIONES.CODIGO " & _
                                                "WHERE DIARIO_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = " & REGISTRO_CUIT & " " & _
                                                "AND DIARIO_TESORERIA_IMPUTACIONES.CODIGO = " & row_cr.CODIGO & " " & _
                                                "AND CONVERT(DATE, DIARIO_TESORERIA.FECHA) >= '" & DateTime.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "' " & _
                                                "AND CONVERT(DATE, DIARIO_TESORERIA.FECHA) <= '" & DateTime.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") & "' " & _
                                                "AND " & SQL_WHERE & " ORDER BY DIARIO_TESORERIA.FECHA, DIARIO_TESORERIA.REGISTRO"

                Using da As New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER)
                    ' Each account's rows are appended to the same detail table, so after the loop
                    ' it holds the rows of every checked account.
                    da.Fill(dsListados_movimientos_tesoreria_mayores2.REGISTROS_DIARIO_TESORERIA_IMPUTACIONES)
                End Using

                Dim importe_debe As Decimal = 0
                Dim importe_haber As Decimal = 0

                Dim rows As DataRow()
                ' Because the table mixes accounts, Select takes only this account's rows, sorted
                ' by FECHA, before the running balance is computed.
                rows = dsListados_movimientos_tesoreria_mayores2.REGISTROS_DIARIO_TESORERIA_IMPUTACIONES.Select("CODIGO = " & row_cr.CODIGO, "FECHA")

                For i As Integer = 0 To rows.Count - 1

                    Dim row As DataRow = rows(i)

                    importe_debe += CDec(row("importe_debe"))
                    importe_haber += CDec(row("importe_haber"))

                    ' Starts from the account's opening balance and applies each row's movement.
                    ' For example, opening 600, then a debit of 200 gives 800, then a credit of 50
                    ' gives 750.
                    rows(i).Item("SALDO_ACUMULADO") = importe_saldo_inicial + importe_debe - importe_haber

                Next

            End If

        Next

    End Sub

End Class
