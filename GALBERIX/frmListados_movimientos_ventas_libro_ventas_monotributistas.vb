' Builds a monthly sales book for one CUIT registry from VENTAS_FACTURAS, covering every
' comprobante type except 1001, and offers it three ways: an on-screen grid, a Crystal report and
' an Excel workbook. Each button first validates txtPeriodo with PeriodoOk and then reads the
' month from characters 0–1 and the year from characters 3–6 of that text. The grid and the report
' query independently. The Excel export is driven entirely by dtEncabezadoXLSX, built once in the
' constructor, whose row order fixes the sheet's column order, headers, number formats, alignment
' and which columns get a total.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports ZenlaNix

Public Class frmListados_movimientos_ventas_libro_ventas_monotributistas
    ''' <summary>
    ''' Column layout for the Excel export: one row per sheet column, in left-to-right order. CAMPO
    ''' must match a column name returned by oVENTAS_FACTURAS.SQL, or the detail loop fails when it
    ''' looks the value up.
    ''' </summary>
    Private dtEncabezadoXLSX As DataTable
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        dtEncabezadoXLSX = New DataTable
        ' FORMATO is left unset (DBNull) for text columns; ToString then yields an empty string,
        ' which the body-format loop treats as "no format".
        dtEncabezadoXLSX.Columns.Add("CAMPO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", GetType(String))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", GetType(Boolean))
        dtEncabezadoXLSX.Columns.Add("FORMATO", GetType(String))

        Dim rwEnc As DataRow
        rwEnc = dtEncabezadoXLSX.NewRow
        rwEnc("campo") = "CARACTER_ANULADO"
        rwEnc("leyenda") = "ANULADO"
        rwEnc("alineado") = "IZQUIERDA"
        rwEnc("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(rwEnc)

        rwEnc = dtEncabezadoXLSX.NewRow
        rwEnc("campo") = "FECHA"
        rwEnc("leyenda") = "FECHA"
        rwEnc("alineado") = "IZQUIERDA"
        rwEnc("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(rwEnc)

        rwEnc = dtEncabezadoXLSX.NewRow
        rwEnc("campo") = "DESCRIPCION_CORTA_TIPO_COMPROBANTE"
        rwEnc("leyenda") = "TIPO DE COMPROBANTE"
        rwEnc("alineado") = "IZQUIERDA"
        rwEnc("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(rwEnc)

        rwEnc = dtEncabezadoXLSX.NewRow
        rwEnc("campo") = "LETRA"
        rwEnc("leyenda") = "LETRA"
        rwEnc("alineado") = "IZQUIERDA"
        rwEnc("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(rwEnc)

        rwEnc = dtEncabezadoXLSX.NewRow
        rwEnc("campo") = "NUMERO1"
        rwEnc("leyenda") = "PUNTO DE VENTA"
        rwEnc("alineado") = "IZQUIERDA"
        rwEnc("totaliza") = False
        ' Zero-padded mask, so a point of sale stored as 3 shows as 00003 in the sheet; NUMERO2
        ' below pads to eight digits the same way.
        rwEnc("formato") = "00000"
        dtEncabezadoXLSX.Rows.Add(rwEnc)

        rwEnc = dtEncabezadoXLSX.NewRow
        rwEnc("campo") = "NUMERO2"
        rwEnc("leyenda") = "NUMERO DE COMPROBANTE"
        rwEnc("alineado") = "IZQUIERDA"
        rwEnc("totaliza") = False
        rwEnc("formato") = "00000000"
        dtEncabezadoXLSX.Rows.Add(rwEnc)

        rwEnc = dtEncabezadoXLSX.NewRow
        rwEnc("campo") = "NOMBRE"
        rwEnc("leyenda") = "NOMBRE"
        rwEnc("alineado") = "IZQUIERDA"
        rwEnc("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(rwEnc)

        rwEnc = dtEncabezadoXLSX.NewRow
        rwEnc("campo") = "DESCRIPCION_TIPO_DOCUMENTO"
        rwEnc("leyenda") = "TIPO DE DOCUMENTO"
        rwEnc("alineado") = "IZQUIERDA"
        rwEnc("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(rwEnc)

        rwEnc = dtEncabezadoXLSX.NewRow
        rwEnc("campo") = "NUMERO_DOCUMENTO"
        rwEnc("leyenda") = "NUMERO DE DOCUMENTO"
        rwEnc("alineado") = "IZQUIERDA"
        rwEnc("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(rwEnc)

        rwEnc = dtEncabezadoXLSX.NewRow
        rwEnc("campo") = "DESCRIPCION_CONDICION_IVA"
        rwEnc("leyenda") = "CONDICION IVA"
        rwEnc("alineado") = "IZQUIERDA"
        rwEnc("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(rwEnc)

        rwEnc = dtEncabezadoXLSX.NewRow
        ' The last three rows (sheet columns 11–13) are the only ones with TOTALIZA True, so only
        ' they receive a SUM formula under the data, formatted with this thousands mask.
        rwEnc("campo") = "MONTO_NO_GRAVADO"
        rwEnc("leyenda") = "NETO"
        rwEnc("alineado") = "DERECHA"
        rwEnc("totaliza") = True
        rwEnc("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(rwEnc)

        rwEnc = dtEncabezadoXLSX.NewRow
        rwEnc("campo") = "MONTO_PERCEPCION_IIBB"
        rwEnc("leyenda") = "PERCEPCION IIBB"
        rwEnc("alineado") = "DERECHA"
        rwEnc("totaliza") = True
        rwEnc("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(rwEnc)

        rwEnc = dtEncabezadoXLSX.NewRow
        rwEnc("campo") = "MONTO_TOTAL"
        rwEnc("leyenda") = "TOTAL"
        rwEnc("alineado") = "DERECHA"
        rwEnc("totaliza") = True
        rwEnc("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(rwEnc)

    End Sub

    Private Sub frmListados_movimientos_ventas_libro_ventas_monotributistas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In MDI mode the form docks at the top-left corner and may be maximized; otherwise it
        ' takes the shared window size and opens 110 pixels below frmMenu, aligned to its left
        ' edge.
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

    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
        ' Nothing is queried unless the period passes PeriodoOk, because the Substring calls below
        ' rely on the month/year layout it accepts.
        If PeriodoOk(txtPeriodo.Text) = False Then
            MessageBox.Show("Período incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo.Focus()
            Exit Sub
        End If

        Dim dtVenta As New DataTable
        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cnn.Open()
            ' Grid query: the same filter as the Excel export, but ordered by date, point of sale,
            ' comprobante type and number, so the two outputs can list rows in a different order.
            Using adp As New SqlDataAdapter(oVENTAS_FACTURAS.SQL & " WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " AND VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND YEAR(VENTAS_FACTURAS.FECHA)= " & GetAnioPeriodo(txtPeriodo.Text) & " AND MONTH(VENTAS_FACTURAS.FECHA) = " & GetMesPeriodo(txtPeriodo.Text) & " ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2", cnn)
                adp.Fill(dtVenta)
            End Using
        End Using
        ' With AutoGenerateColumns off, only the designer-defined grid columns are shown, each
        ' bound by its own DataPropertyName to dtVenta.
        dg.AutoGenerateColumns = False
        dg.DataSource = dtVenta

        Me.Cursor = Cursors.WaitCursor
        Dim ImporteTotal As Decimal = 0
        For Each oRow As DataRow In dtVenta.Rows
            ' Cancelled rows are listed but left out of the total. For example, rows of 100, 50
            ' (anulado) and 25 give 125.
            If Not CBool(oRow("anulado")) Then ImporteTotal += CDec(oRow("monto_total"))
        Next

        txtImporte_total.Text = Format$(ImporteTotal, "#,###,##0.00")
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Selecting the whole text lets the user overwrite the period by typing straight away.
    ''' </summary>
    Private Sub txtPeriodo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeriodo.GotFocus
        txtPeriodo.SelectAll()
    End Sub

    Private Sub txtPeriodo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPeriodo.KeyPress
        KeyPressed(e, KeyPressedENUM.SoloNumeros)
    End Sub

    ''' <summary>
    ''' Leaving the period field empties the grid, so rows from an earlier period are not shown
    ''' under a newly typed one until Pantalla is pressed again.
    ''' </summary>
    Private Sub txtPeriodo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeriodo.LostFocus
        dg.AutoGenerateColumns = False
        dg.DataSource = Nothing
    End Sub

    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        If PeriodoOk(txtPeriodo.Text) = False Then
            MessageBox.Show("Período incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo.Focus()
            Exit Sub
        End If

        Dim NroPagina As Long
        ' The report fetches its own data; this method only points its first data source at the
        ' configured server and supplies parameters.
        Dim R As New crListados_movimientos_ventas_libro_ventas_monotributistas
        R.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        R.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        ' VerifyDatabase runs after the connection and logon are set, so the report's schema is
        ' checked against the target database before parameters are assigned.
        R.VerifyDatabase()
        R.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        ' Year and month go to the report as Short, taken from the same character positions used
        ' elsewhere in this form.
        R.SetParameterValue("ANIO", CShort(txtPeriodo.Text.Substring(3, 4)))
        R.SetParameterValue("MES", CShort(txtPeriodo.Text.Substring(0, 2)))
        R.SetParameterValue("NOMBRE_MES", UCase(oTIPOS_MES.SELECT_DESCRIPCION(Short.Parse(txtPeriodo.Text.Substring(0, 2)))))
        R.SetParameterValue("MEMBRETE", True)
        R.SetParameterValue("PAGINA", NroPagina)
        ' ShowDialog blocks until the viewer closes. Only then are the viewer and the report
        ' disposed; with a VB default form instance, the next access creates a fresh viewer.
        frmReportesViewer.crv.ReportSource = R
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        R.Close()
        R.Dispose()
    End Sub

    ''' <summary>
    ''' Kept at form level and reused on every export, but InitialDirectory and FileName are reset
    ''' on each click.
    ''' </summary>
    Dim SaveDlg As New SaveFileDialog

    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click
        If PeriodoOk(txtPeriodo.Text) = False Then
            MessageBox.Show("Período incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo.Focus()
            Exit Sub
        End If
        Dim resTransfer As Boolean = True

        Dim ArchivoXLSX As String = ""
        ' The suggested file name puts the year before the month so that saved files sort by
        ' period.
        ArchivoXLSX = "LIBRO IVA PERIODO " & txtPeriodo.Text.Substring(3, 4) & "-" & txtPeriodo.Text.Substring(0, 2)
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = ArchivoXLSX
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        ' Closing the dialog with Cancel ends the export without starting Excel.
        If SaveDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            ArchivoXLSX = SaveDlg.FileName
            Me.Cursor = Cursors.WaitCursor

            Dim xlsApp As New Microsoft.Office.Interop.Excel.Application
            Dim xlsWorkbook As Microsoft.Office.Interop.Excel.Workbook = xlsApp.Workbooks.Add
            ' With alerts off, SaveAs overwrites an existing file without asking, and Close in the
            ' Finally block discards the workbook without a save prompt.
            xlsApp.DisplayAlerts = False
            ' The Finally block closes the workbook and quits Excel even if filling the sheet
            ' throws. That exception still propagates after cleanup, so Process.Start below is not
            ' reached.
            Try

            Dim xlsWorksheet As Excel.Worksheet = xlsWorkbook.Sheets(1)

            xlsWorksheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
            xlsWorksheet.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
            ' The leading apostrophe makes Excel store the CUIT as text instead of reading it as a
            ' number or formula.
            xlsWorksheet.Cells(3, 1) = "'" & "CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

            xlsWorksheet.Cells(5, 1) = "LISTADO DE COMPROBANTES"
            xlsWorksheet.Range(xlsWorksheet.Cells(5, 1), xlsWorksheet.Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle
            xlsWorksheet.Cells(6, 1) = "PERIODO: " & txtPeriodo.Text
            xlsWorksheet.Range(xlsWorksheet.Cells(6, 1), xlsWorksheet.Cells(6, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            ''CABECERA
            Dim FilaEnc As Integer = 7
            ' Header captions go in row 7, one per layout row. Data then occupies rows 8 to 7+n,
            ' and totals go in row 8+n.
            For ColEnc As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                xlsWorksheet.Cells(FilaEnc, ColEnc + 1) = dtEncabezadoXLSX.Rows(ColEnc).Item("leyenda")
            Next
            With xlsWorksheet.Range(xlsWorksheet.Cells(FilaEnc, 1), xlsWorksheet.Cells(FilaEnc, dtEncabezadoXLSX.Rows.Count))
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

            ''DETALLE
            Dim oData As New DataTable

            Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
                cnn.Open()
                ' Same filter as the grid query, but year and month are passed as parameters and
                ' rows are ordered by date and REGISTRO.
                Using adp As New SqlDataAdapter(oVENTAS_FACTURAS.SQL & " WHERE VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " AND VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND YEAR(VENTAS_FACTURAS.FECHA) = @ANIO AND MONTH(VENTAS_FACTURAS.FECHA) = @MES ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.REGISTRO", cnn)
                    adp.SelectCommand.Parameters.AddWithValue("@ANIO", txtPeriodo.Text.Substring(3, 4))
                    adp.SelectCommand.Parameters.AddWithValue("@MES", txtPeriodo.Text.Substring(0, 2))
                    adp.Fill(oData)
                End Using
            End Using

            For oDataFila As Integer = 0 To oData.Rows.Count - 1
                For ColEnc As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ' Each cell is fetched by the layout row's CAMPO name, so adding a layout row
                    ' adds a sheet column with no other change.
                    xlsWorksheet.Cells(FilaEnc + oDataFila + 1, ColEnc + 1) = oData.Rows(oDataFila).Item(dtEncabezadoXLSX.Rows(ColEnc).Item("campo").ToString)
                Next
            Next

            ''PIE TOTALIZACION
            For ColEnc As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If CBool(dtEncabezadoXLSX.Rows(ColEnc).Item("totaliza")) Then
                    ' R1C1 relative range from n rows up to one row up, i.e. every data row. With
                    ' 5 rows and the total in row 13, it sums rows 8–12. With no rows it writes
                    ' =0, since R[-0] would refer to the formula's own cell.
                    xlsWorksheet.Range(xlsWorksheet.Cells(FilaEnc + oData.Rows.Count + 1, ColEnc + 1), xlsWorksheet.Cells(FilaEnc + oData.Rows.Count + 1, ColEnc + 1)).FormulaR1C1 = If(oData.Rows.Count = 0, "=0", "=SUM(R[-" & CStr(oData.Rows.Count) & "]C:R[-1]C)")
                    xlsWorksheet.Range(xlsWorksheet.Cells(FilaEnc + oData.Rows.Count + 1, ColEnc + 1), xlsWorksheet.Cells(FilaEnc + oData.Rows.Count + 1, ColEnc + 1)).NumberFormat = dtEncabezadoXLSX.Rows(ColEnc).Item("formato").ToString
                End If
            Next

            ''CUERPO
            For ColEnc As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                ' Only columns with a FORMATO get a body number format. This range spans rows 8 to
                ' 7+n, so with no data it falls back onto the header row.
                If dtEncabezadoXLSX.Rows(ColEnc).Item("formato").ToString <> "" Then
                    xlsWorksheet.Range(xlsWorksheet.Cells(FilaEnc + 1, ColEnc + 1), xlsWorksheet.Cells(FilaEnc + oData.Rows.Count, ColEnc + 1)).NumberFormat = dtEncabezadoXLSX.Rows(ColEnc).Item("formato").ToString
                End If
            Next

            For ColEnc As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                ' DERECHA columns are right-aligned from the header through the last data row; the
                ' total row keeps Excel's default alignment.
                If dtEncabezadoXLSX.Rows(ColEnc).Item("alineado").ToString = "DERECHA" Then
                    xlsWorksheet.Range(xlsWorksheet.Cells(FilaEnc, ColEnc + 1), xlsWorksheet.Cells(FilaEnc + oData.Rows.Count, ColEnc + 1)).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                End If
            Next

            ' Draws a rule under the last data row, which is also the header row when there are no
            ' rows.
            With xlsWorksheet.Range(xlsWorksheet.Cells(FilaEnc + oData.Rows.Count, 1), xlsWorksheet.Cells(FilaEnc + oData.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            ' AutoFit is applied from the header down to the total row across every worksheet
            ' column, so the company lines in rows 1–6 do not widen column A.
            xlsWorksheet.Range(xlsWorksheet.Cells(FilaEnc, 1), xlsWorksheet.Cells(FilaEnc + oData.Rows.Count + 1, xlsWorksheet.Columns.Count)).Columns.AutoFit()

            Me.Cursor = Cursors.Default

            ' A save failure is reported here and clears resTransfer, so the file is not opened,
            ' while the outer Finally still closes Excel.
            Try
                xlsWorkbook.SaveAs(ArchivoXLSX)
                resTransfer = True
            Catch ex As Exception
                resTransfer = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
                xlsWorkbook.Close()
                xlsApp.Quit()
            End Try

            xlsApp = Nothing

            If resTransfer Then
                ' Opens the saved workbook with whatever program the system associates with .XLSX.
                Process.Start(ArchivoXLSX)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The toolbar Salir button and cmdSalir both just close the form.
    ''' </summary>
    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
End Class
